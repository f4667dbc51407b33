Imports System.Reflection
Imports PeldeRel

' The document window against the document-server stand-in (stubs/DocServer), started by each test
' on a folder of its own: document 100 (Atto.doc, Allegato.pdf) and 200 (Delibera.doc), both of
' process P1.
Public Class ServerDocumenti
    Implements IDisposable
    ''' <summary>
    ''' Each instance gets its own new data folder and free port, so every test starts from the same
    ''' files.
    ''' </summary>
    Public ReadOnly Dati As String = NuovaCartella()
    Public ReadOnly Porta As Integer = PortaLibera()
    Private ReadOnly Ascolto As Net.HttpListener

    ' Under Mono the first web-service proxy puts System.Web's configuration system in place, and
    ' the test's appSettings (the AES key) are no longer read: one proxy is made first and the
    ' configuration system put back.
    Shared Sub New()
        ' configSystem is a private static field. When it does not exist, Sistema is Nothing,
        ' Prima is Nothing, and nothing is put back.
        Dim Sistema = GetType(Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.Static Or BindingFlags.NonPublic)
        Dim Prima = Sistema?.GetValue(Nothing)
        ' The proxy is built between the read and the restore, so any change it makes to
        ' configSystem is undone.
        Dim Proxy As New WebServiceOlimpo.WebService()
        If Sistema IsNot Nothing Then Sistema.SetValue(Nothing, Prima)
    End Sub

    Public Sub New()
        ' Each entry is id|name|content|name|content: c(0) is the folder, and pairs from index 1
        ' give each file's name and text. Both documents get Processo=P1, which puts them in the
        ' same process for the tree test.
        For Each d In {"100|Atto.doc|testo dell'atto|Allegato.pdf|%PDF-1.4", "200|Delibera.doc|testo della delibera"}
            Dim c = d.Split("|"c)
            Directory.CreateDirectory(Path.Combine(Dati, c(0)))
            File.WriteAllText(Path.Combine(Dati, c(0), "documento.ini"), "Descrizione=Documento " & c(0) & vbLf & "Processo=P1" & vbLf)
            For i = 1 To c.Length - 1 Step 2
                File.WriteAllText(Path.Combine(Dati, c(0), c(i)), c(i + 1))
            Next
        Next
        ' The server starts only after all its files are in place.
        Ascolto = Global.DocServer.Programma.Avvia(Porta, Dati)
    End Sub

    ''' <summary>The server's file of that name in the document's folder.</summary>
    Public Function FileDi(idDoc As Integer, nome As String) As String
        Return Directory.GetFiles(Path.Combine(Dati, CStr(idDoc)), nome, SearchOption.AllDirectories).Single()
    End Function

    ''' <summary>A launch string for this server (fields as FrmMain.ApriNuovaGestioneDoc reads them).</summary>
    Public Function Lancio(procedura As String, sessione As String, idDoc As Integer, nome As String) As String
        ' id is the name of the folder that holds the file, which is what FileDi finds under the
        ' server's data.
        Dim id = Path.GetFileName(Path.GetDirectoryName(FileDi(idDoc, nome)))
        ' The fields are in the order ApriNuovaGestioneDoc reads them, with ente E1, ambiente A1
        ' and text type 1. The link carries the procedure in lower case after the port.
        Return "127.0.0.1:" & Porta & "/" & LCase(procedura) & ";" & procedura & ";GESTIONEDOCUMENTO;1;" & idDoc & "\" & id & "\" & nome & ";" & sessione & ";" & idDoc & ";" & id & ";E1;A1;1;;;;;;0;;1;;;wsuser;456!psw!654"
    End Function

    ''' <summary>A document window as FrmMain fills it, not shown, its work folders in a new client folder.</summary>
    Public Function Finestra(procedura As String, idDoc As Integer) As FrmMenuWord
        ' A new client folder per window keeps the files one window downloads apart from
        ' another's.
        PathSiClient = NuovaCartella()
        Dim f As New FrmMenuWord With {.TipoProcedura = procedura, .LinkProceduraWEB = "http://127.0.0.1:" & Porta & "/" & LCase(procedura),
            .IDSessionLogin = "S1", .IDDocumento = idDoc, .CodEnte = "E1", .CodAmbiente = "A1", .TipoTesto = 1}
        ' The work and reading folders are non-public fields and are both set to the same client
        ' folder.
        Interno.Imposta(f, "PathProceduraTempLavoro", PathSiClient)
        Interno.Imposta(f, "PathProceduraTempLettura", PathSiClient)
        Return f
    End Function

    ''' <summary>FrmMain as the program names it (My.Forms), shown, with the document of the launch string open.</summary>
    Public Function Principale(lancio As String) As FrmMain
        PathSiClient = NuovaCartella()
        ' My.Forms gives the shared default instance, so Parametri is cleared before each use.
        Dim main = Global.PeldeRel.My.MyProject.Forms.FrmMain
        main.Parametri = ""
        main.Show()
        main.ApriNuovaGestioneDoc(lancio)
        Return main
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener ends the server this instance started.
        Ascolto.Close()
    End Sub
End Class

' The form's members that the program reaches from its own events, called as those events do.
Public Module Interno
    Private Const Tutti As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Function Leggi(o As Object, nome As String) As Object
        Dim p = o.GetType().GetProperty(nome, Tutti)
        ' A property is looked for first, then a field. If neither exists, GetField returns
        ' Nothing and the call fails.
        Return If(p IsNot Nothing, p.GetValue(o), o.GetType().GetField(nome, Tutti).GetValue(o))
    End Function

    Public Sub Imposta(o As Object, nome As String, valore As Object)
        ' Imposta reaches fields only, public or not.
        o.GetType().GetField(nome, Tutti).SetValue(o, valore)
    End Sub

    Public Function Chiama(o As Object, nome As String, ParamArray argomenti As Object()) As Object
        ' Methods are found by name alone. Event handlers are called with Nothing for sender and
        ' arguments, as the tests do.
        Return o.GetType().GetMethod(nome, Tutti).Invoke(o, argomenti)
    End Function

    ''' <summary>Lets the window's queued work (closing, BeginInvoke) run.</summary>
    Public Sub Attendi()
        ' About one second of pumping: 20 rounds of DoEvents with 50 ms pauses.
        For i = 1 To 20 : Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(50) : Next
    End Sub

    Public Function Righe(f As FrmMenuWord) As String()
        ' Each row becomes its sub-items joined with "|", for example
        ' "Atto.doc|100\<id>\Atto.doc|<id>||".
        Return f.LstFile.Items.Cast(Of Windows.Forms.ListViewItem)() _
            .Select(Function(i) String.Join("|", i.SubItems.Cast(Of Windows.Forms.ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function
End Module

Public Class FinestraDocumento

    <Fact>
    Public Sub LancioApreIlDocumentoEAvvisaIlServer()
        Using s As New ServerDocumenti(), p As New Programma()
            ' The launch string is encrypted with Cripta and sent through p.Invia, and the reply
            ' must acknowledge it.
            Assert.Contains("COMUNICAZIONE OK", p.Invia(Cripta(s.Lancio("OLIMPO", "S2", 200, "Delibera.doc"))))
            Dim lavoro = Path.Combine(p.SiClient, "OLIMPOLavoroTmp", "Delibera.doc")
            Dim limite = Date.Now.AddSeconds(30)
            ' The download runs on its own, so the work file is polled every 300 ms for up to 30
            ' seconds.
            Do Until File.Exists(lavoro) OrElse Date.Now > limite : Threading.Thread.Sleep(300) : Loop
            Assert.Equal("testo della delibera", File.ReadAllText(lavoro))
            ' The server logs the started client in clientavviati.txt with session S2, ente and
            ' ambiente.
            Assert.Contains("|S2|E1|A1", File.ReadAllText(Path.Combine(s.Dati, "clientavviati.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub UnaSchedaPerDocumento_LaChiusuraRiportaIlFileEToglieLaScheda()
        Using s As New ServerDocumenti()
            Dim main = s.Principale(s.Lancio("OLIMPO", "S2", 200, "Delibera.doc"))
            ' A second launch of the same document opens no second tab, so TabCount stays 1.
            main.ApriNuovaGestioneDoc(s.Lancio("OLIMPO", "S2", 200, "Delibera.doc"))
            Assert.Equal(1, main.SSTab1.TabCount)
            Dim lavoro = Path.Combine(PathSiClient, "OLIMPOLavoroTmp", "Delibera.doc")
            Assert.Equal("testo della delibera", File.ReadAllText(lavoro))
            ' After the local copy is changed, closing the window must upload it, remove the
            ' window from FormMenuWord, and hide the main window once none is left.
            File.WriteAllText(lavoro, "testo cambiato")
            FormMenuWord(0).Close()
            Attendi()
            Assert.Equal("testo cambiato", File.ReadAllText(s.FileDi(200, "Delibera.doc")))
            Assert.Empty(FormMenuWord)
            Assert.False(main.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SalvataggioOlimpo_DataDelDocumentoSulServer()
        Using s As New ServerDocumenti()
            s.Principale(s.Lancio("OLIMPO", "S2", 200, "Delibera.doc"))
            Dim f = FormMenuWord(0)
            ' Word has changed the document.
            CType(Leggi(f, "ClsOffice"), TalveTo.ClsGartevexOffice).wrd_SetDocSaved(False)
            ' With the document marked unsaved, CmdSalva_Click saves, and the server writes the
            ' date into documento.ini.
            Chiama(f, "CmdSalva_Click", Nothing, Nothing)
            ' The date must be dd/mm/yyyy followed by a space.
            Assert.Matches("Data=\d\d/\d\d/\d{4} ", File.ReadAllText(Path.Combine(s.Dati, "200", "documento.ini")))
            f.Close()
            Attendi()
        End Using
    End Sub

    <Fact>
    Public Sub ListaFile_NomePercorsoIdDestinatariStato_VisibileTranneVenere()
        Using s As New ServerDocumenti()
            Dim main = s.Principale(s.Lancio("OLIMPO", "S2", 100, "Atto.doc"))
            Dim f = FormMenuWord(0)
            Dim id = Path.GetFileName(Path.GetDirectoryName(s.FileDi(100, "Atto.doc")))
            Assert.Contains("Atto.doc|100\" & id & "\Atto.doc|" & id & "||", Righe(f))
            Assert.Equal(2, Righe(f).Length)
            Assert.True(f.PnlFile.Visible)
            ' VENERE has no list, also when a command loads it again.
            main.ApriNuovaGestioneDoc(s.Lancio("VENERE", "S3", 200, "Delibera.doc"))
            ' VENERE hides the file panel even when CaricaListaFile is called again on an open
            ' window.
            Chiama(FormMenuWord(1), "CaricaListaFile", 200L)
            Assert.False(FormMenuWord(1).PnlFile.Visible)
            ' ToList is needed because closing removes windows from FormMenuWord, as the second
            ' test shows.
            For Each w In FormMenuWord.ToList() : w.Close() : Next
            Attendi()
        End Using
    End Sub

    <Fact>
    Public Sub FileIncollato_RegistratoCaricatoERicaricato()
        Using s As New ServerDocumenti()
            Dim f = s.Finestra("VENERE", 200)
            Dim nuovo = Path.Combine(NuovaCartella(), "Nota.txt")
            File.WriteAllText(nuovo, "nota aggiunta")
            ' Setting PathFileIncollato makes btnSfoglia_Click take that file as the one to add,
            ' with no file dialog.
            Imposta(f, "PathFileIncollato", nuovo)
            Chiama(f, "btnSfoglia_Click", Nothing, Nothing)
            Assert.Equal("nota aggiunta", File.ReadAllText(s.FileDi(200, "Nota.txt")))
            Assert.Contains(Righe(f), Function(r) r.StartsWith("Nota.txt|200\"))
        End Using
    End Sub

    <Fact>
    Public Sub EliminaFile_TolteDalServerERiselezionato()
        Using s As New ServerDocumenti()
            Dim f = s.Finestra("OLIMPO", 100)
            Chiama(f, "CaricaListaFile", 100L)
            f.LstFile.Items.Cast(Of Windows.Forms.ListViewItem)().Single(Function(i) i.Text = "Allegato.pdf").Selected = True
            Chiama(f, "MenuElimina_Click", Nothing, Nothing)
            Assert.Empty(Directory.GetFiles(Path.Combine(s.Dati, "100"), "Allegato.pdf", SearchOption.AllDirectories))
            Assert.Equal("Atto.doc", f.LstFile.SelectedItems(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TipoDiFileNonAccettato_RifiutatoSenzaInserirlo()
        Using s As New ServerDocumenti(), Chiusore As New Windows.Forms.Timer With {.Interval = 500}
            Dim f = s.Finestra("OLIMPO", 200)
            Dim nuovo = Path.Combine(NuovaCartella(), "Programma.exe")
            File.WriteAllText(nuovo, "MZ")
            Imposta(f, "PathFileIncollato", nuovo)
            ' The refusal is a message box: closed as the user would.
            Dim Messaggi As New List(Of String)
            ' This test uses its own timer, which records each message box's caption and closes
            ' it.
            AddHandler Chiusore.Tick, Sub()
                                          For Each m In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                              Messaggi.Add(m.Text) : m.Close()
                                          Next
                                      End Sub
            Chiusore.Start()
            Chiama(f, "btnSfoglia_Click", Nothing, Nothing)
            ' Exactly one message is expected, and no file is stored on the server.
            Assert.Single(Messaggi)
            Assert.Empty(Directory.GetFiles(Path.Combine(s.Dati, "200"), "Programma.exe", SearchOption.AllDirectories))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentiDelProcesso_RiportaUnFileNelDocumento()
        Using s As New ServerDocumenti()
            Dim f = s.Finestra("OLIMPO", 200)
            ' The tree lists the documents of the same process under keys "Doc" & id.
            Chiama(f, "PopolaTVWDocProcessi")
            Dim albero = f.TvwMieiDoc
            Dim nodo = albero.Nodes("Doc100").Nodes.Cast(Of Windows.Forms.TreeNode)().Single(Function(n) n.Text = "Allegato.pdf")
            ' Mid(..., 5) drops the tag's first four characters, and the rest is passed as the
            ' file's id.
            Chiama(f, "AggiungiFilePresenteNelFascicolo", CLng(Mid(nodo.Tag, 5)))
            Assert.Equal("%PDF-1.4", File.ReadAllText(s.FileDi(200, "Allegato.pdf")))
            Assert.Contains(Righe(f), Function(r) r.StartsWith("Allegato.pdf|200\"))
        End Using
    End Sub

    <Fact>
    Public Sub ChiusuraFile_SoloIlFileCambiatoTornaAlServer()
        Using s As New ServerDocumenti()
            Dim f = s.Finestra("OLIMPO", 200)
            Chiama(f, "CaricaListaFile", 200L)
            Dim riga = Righe(f).Single().Split("|"c)
            Dim locale = Path.Combine(PathSiClient, "Delibera.doc")
            ' The file is downloaded as the window would, and the window's fields are set as if it
            ' had been opened.
            File.WriteAllBytes(locale, CType(ChiamaGartevexConnecting("OLIMPO", f.LinkProceduraWEB, "", "", "GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELAVOROTEMP", "S1", riga(1), riga(2), "E1", "A1")), Byte()))
            ' ShaFileAperto holds the hash of the unchanged file, which is compared on closing.
            Imposta(f, "PathFileAperto", locale) : Imposta(f, "ShaFileAperto", CalcolaSHA1(locale)) : f.PathTestoWEB = riga(1) : f.IDDocFile = CLng(riga(2))
            ' An old timestamp on the server's copy shows whether closing uploaded it.
            File.SetLastWriteTime(s.FileDi(200, "Delibera.doc"), New Date(2020, 1, 1))
            Assert.True(f.ChiudiTuttiFile())
            Assert.Equal(New Date(2020, 1, 1), File.GetLastWriteTime(s.FileDi(200, "Delibera.doc")))
            File.WriteAllText(locale, "cambiato")
            ' ShaFileAperto still holds the first hash and the content has changed, so this close
            ' must upload.
            Imposta(f, "PathFileAperto", locale) : f.PathTestoWEB = riga(1) : f.IDDocFile = CLng(riga(2))
            Assert.True(f.ChiudiTuttiFile())
            Assert.Equal("cambiato", File.ReadAllText(s.FileDi(200, "Delibera.doc")))
        End Using
    End Sub

End Class
