Imports System.Reflection
Imports System.Windows.Forms
Imports PeldeRel

''' <summary>
''' The document window's commands (protocol, copy, details, fields, PDF, letters per recipient),
''' each clicked on a FrmMenuWord that FrmMain opens from a launch string, against the DocServer
''' stand-in started here on a folder of its own; the server's folder shows the result.
''' </summary>
<Collection("FinestraDocumento")>
Public Class CommandsTests
    Implements IClassFixture(Of CommandsTests.FineServer), IDisposable

    ''' <summary>Ends the stand-in started for these tests once they are done.</summary>
    Public Class FineServer
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            If Server IsNot Nothing Then Server.Stop()
        End Sub
    End Class

    ''' <summary>Closes the windows a test opened (their documents taken as saved), as the user would, and stops closing message boxes.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' FormMenuWord can hold Nothing entries, and those are skipped. ToList fixes the set of
        ' windows before any of them is closed.
        For Each Finestra As FrmMenuWord In CType(FormMenuWord, FrmMenuWord()).Where(Function(x) x IsNot Nothing).ToList()
            ' ClsOffice is a non-public instance field, so it is read by reflection. Marking its
            ' document saved lets Close go ahead without a pending change to handle.
            Dim Office As TalveTo.ClsGartevexOffice = GetType(FrmMenuWord).GetField("ClsOffice", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Finestra)
            If Office IsNot Nothing Then Office.wrd_SetDocSaved(True)
            Finestra.Close()
        Next
        ' About one second (20 rounds of DoEvents with 50 ms pauses) lets the closes and any work
        ' they queued finish before the next test starts.
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        ' The timer stops and the Yes mode resets, so one test's answer mode never carries into
        ' the next. CreaDocumento starts the timer again.
        Chiudi.Stop()
        RispondiSi = False
    End Sub

    ''' <summary>
    ''' Porta is computed once per process. Both the server and every launch string that
    ''' ApriFinestra builds use it.
    ''' </summary>
    Private Shared ReadOnly Porta As Integer = PortaLibera()
    ''' <summary>
    ''' Server stays Nothing until the first CreaDocumento, then is shared by every later test of
    ''' the class.
    ''' </summary>
    Private Shared Server As Net.HttpListener
    ''' <summary>The messages the window showed (each message box is closed as it opens, so that a run never waits).</summary>
    Private Shared ReadOnly Messaggi As New List(Of String)
    ''' <summary>
    ''' Chiudi is a Windows Forms timer, so its ticks run only while the UI thread pumps messages.
    ''' That happens inside DoEvents and inside the modal loop of a dialog or message box a click
    ''' opens.
    ''' </summary>
    Private Shared WithEvents Chiudi As New Timer With {.Interval = 300}
    ''' <summary>What to do in a dialog the window opens, by the dialog's class, once.</summary>
    Private Shared ReadOnly Azioni As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Visti records every form a tick has seen. Chiudi_Tick runs a dialog's action only from a
    ''' later tick than the first one that saw the form.
    ''' </summary>
    Private Shared ReadOnly Visti As New HashSet(Of Form)
    ''' <summary>Message boxes are answered Yes (OK) instead of closed.</summary>
    Private Shared RispondiSi As Boolean
    ''' <summary>
    ''' Dati is the root folder of this test process: srv holds the server's data, siclient the
    ''' client folder, and carta the card used for signing.
    ''' </summary>
    Private Shared ReadOnly Dati As String = Path.Combine(Path.GetTempPath(), "PeldeRelComandi" & Process.GetCurrentProcess().Id)

    ''' <summary>
    ''' Campo builds a field as char 19, "FORMTEXT ", the name, char 20, the value, char 21. The
    ''' tests later look for name, char 20, value, char 21 to tell that the program filled a field.
    ''' For example, Campo("NOME", "") leaves nothing between the 20 and the 21.
    ''' </summary>
    Private Shared Function Campo(ByVal pNome As String, ByVal pValore As String) As String
        Return ChrW(19) & "FORMTEXT " & pNome & ChrW(20) & pValore & ChrW(21)
    End Function

    ''' <summary>A document pIDDoc on the server with the files given as (id, name, recipients), the first of them a letter with two fields.</summary>
    Private Shared Sub CreaDocumento(ByVal pIDDoc As Long, ParamArray pFile As Object())
        ' The timer is started for each test, so the message boxes that test's clicks open are
        ' closed instead of blocking the run.
        Chiudi.Start()
        ' Server setup runs only for the first test of the process. Later tests add their
        ' documents to the same running server and folders.
        If Server Is Nothing Then
            ' The web-service proxies make Mono hand the configuration to System.Web's, which reads
            ' the test host's file: the settings of this test's file are put back into it.
            Dim Impostazioni As New Specialized.NameValueCollection(Configuration.ConfigurationManager.AppSettings)
            ' The proxy itself is never used; building it is the step the comment above describes.
            Dim Proxy As New WebServiceOlimpo.WebService()
            Dim Attuali As Specialized.NameValueCollection = Configuration.ConfigurationManager.AppSettings
            ' The collection's non-public IsReadOnly is cleared so that its indexer accepts the
            ' writes below.
            GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Attuali, False)
            ' Each copied key is written back. Keys that exist only in the current collection are
            ' left in place.
            For Each Chiave As String In Impostazioni.AllKeys
                Attuali(Chiave) = Impostazioni(Chiave)
            Next
            ' Avvia returns the HttpListener serving Dati\srv on Porta, and Dispose of FineServer
            ' stops it.
            Server = DocServer.Programma.Avvia(Porta, Path.Combine(Dati, "srv"))
            ' PathSiClient is set once, to Dati\siclient. Other tests below replace it with
            ' folders of their own.
            PathSiClient = Path.Combine(Dati, "siclient")
            Directory.CreateDirectory(Path.Combine(Dati, "siclient"))
        End If
        Dim Cartella As String = Path.Combine(Dati, "srv", CStr(pIDDoc))
        Directory.CreateDirectory(Cartella)
        File.WriteAllText(Path.Combine(Cartella, "documento.ini"), "Descrizione=Documento " & pIDDoc)
        ' campi.txt holds name|value lines separated by LF. NOME here is the field Campo writes
        ' into every file.
        File.WriteAllText(Path.Combine(Cartella, "campi.txt"), "NOME|Mario Rossi" & vbLf & "DATA|14/12/2026")
        ' pFile is read in triples (id, name, recipients), so i runs 0, 3, 6 and Progressivo is i
        ' \ 3 + 1. CreaDocumento(130, 131, "lettera.doc", "", 132, "allegato.doc", "") gives
        ' 131.ini Progressivo=1 and 132.ini Progressivo=2. A length that is not a multiple of
        ' three throws on pFile(i + 1) or pFile(i + 2).
        For i As Integer = 0 To pFile.Length - 1 Step 3
            File.WriteAllLines(Path.Combine(Cartella, pFile(i) & ".ini"), New String() {"NomeFile=" & pFile(i + 1), "Descrizione=" & pFile(i + 1), "Progressivo=" & (i \ 3 + 1), "Tipo=A", "Destinatari=" & pFile(i + 2)})
            ' The file's content goes in a subfolder named by its id, next to its .ini. FileDelDoc
            ' searches all subfolders to find it.
            Directory.CreateDirectory(Path.Combine(Cartella, CStr(pFile(i))))
            ' Every file in the triples, not only the first, gets the same text with empty
            ' DESTINATARIO and NOME fields.
            File.WriteAllText(Path.Combine(Cartella, CStr(pFile(i)), CStr(pFile(i + 1))), "Gentile " & Campo("DESTINATARIO", "") & "," & vbLf & "firmato " & Campo("NOME", "") & vbLf)
        Next
    End Sub

    ''' <summary>The window FrmMain opens for the launch string of a file of a document, as the port hands it on.</summary>
    Private Shared Function ApriFinestra(ByVal pProcedura As String, ByVal pIDDoc As Long, ByVal pIDDocFile As Long, ByVal pNomeFile As String, Optional ByVal pTipoTesto As Integer = 1, Optional ByVal pFunzione As String = "GESTIONEDOC") As FrmMenuWord
        ' The fields are joined with ";": the address with Porta, the procedure, the function, an
        ' empty field, the path id\fileid\name, session S1, both ids, ente, ambiente, and the text
        ' type. Fixed fields follow, with "wsuser" as user, and the suffix is appended to the last
        ' field.
        Dim Stringa As String = String.Join(";", {"127.0.0.1:" & Porta, pProcedura, pFunzione, "", pIDDoc & "\" & pIDDocFile & "\" & pNomeFile, "S1", CStr(pIDDoc), CStr(pIDDocFile), "ENTE", "AMB", CStr(pTipoTesto),
                                                  "", "", "", "", "", "0", "", "1", "", "", "wsuser", "", "", "", "", "", "", "", ""}) & "456!pw!654"
        ' My.Forms returns the same default FrmMain on every call, so all tests share one main
        ' window.
        Dim Principale As FrmMain = Global.PeldeRel.My.MyProject.Forms.FrmMain
        Principale.Parametri = ""
        Principale.Show()
        ' The launch string goes through CryptStringa and then DecriptaStringaParametri. Mid(...,
        ' 2) drops the first character of the encrypted text and again of the decrypted one before
        ' ApriNuovaGestioneDoc reads it.
        Principale.ApriNuovaGestioneDoc(Mid(DecriptaStringaParametri(Mid(CryptStringa(Stringa), 2)), 2))
        Application.DoEvents()
        ' The window just opened is taken to be the last entry of FormMenuWord.
        Return CType(FormMenuWord, FrmMenuWord()).Last()
    End Function

    ''' <summary>
    ''' The first pass closes or answers every open message box, recognised by the class name
    ''' MessageBoxForm. Its text comes from the non-public msgbox_text field when that exists, or
    ''' else from the caption. Every text is kept in Messaggi for the assertions.
    ''' </summary>
    Private Shared Sub Chiudi_Tick() Handles Chiudi.Tick
        For Each Finestra As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
            Dim Testo As FieldInfo = Finestra.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Messaggi.Add(If(Testo Is Nothing, Finestra.Text, CStr(Testo.GetValue(Finestra))))
            Console.WriteLine("MSG " & Messaggi.Last())
            ' Setting DialogResult to Yes ends the box's modal loop with Yes, where Close would
            ' end it without an answer.
            If RispondiSi Then Finestra.DialogResult = DialogResult.Yes Else Finestra.Close()
        Next
        ' The second pass handles visible dialogs whose class name has an action waiting, as
        ' registered by Quando.
        For Each Finestra As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Azioni.ContainsKey(x.GetType().Name)).ToList()
            ' From the tick after the one that first sees it: under Mono a tick can come while
            ' ShowDialog still maps the window, before its loop runs, and a Close then is lost.
            If Visti.Add(Finestra) Then Continue For
            Dim Nome As String = Finestra.GetType().Name
            Dim Azione As Action(Of Form) = Azioni(Nome)
            ' The action is removed before it runs so it runs once. The Catch below puts it back
            ' if it fails.
            Azioni.Remove(Nome)
            ' Done after this tick, so that the message boxes and dialogs it opens are handled by the
            ' next ones; tried again at the next tick while the dialog is not ready for it.
            Finestra.BeginInvoke(Sub()
                                     Try
                                         Azione(Finestra)
                                     Catch ex As Exception
                                         Messaggi.Add(ex.Message)
                                         Azioni(Nome) = Azione
                                     End Try
                                 End Sub)
        Next
    End Sub

    ''' <summary>What to do, once, in the next dialog of class T the window opens.</summary>
    Private Shared Sub Quando(Of T As Form)(ByVal pAzione As Action(Of T))
        ' The key is the class name of T, so only one action per dialog class can wait. A second
        ' Quando for the same class replaces the first. Registration has to happen before the
        ' click, because Clicca does not return until the modal dialog closes.
        Azioni(GetType(T).Name) = Sub(d) pAzione(CType(d, T))
    End Sub

    ''' <summary>Selects the row of a list with that text and double-clicks it.</summary>
    Private Shared Sub DoppioClic(ByVal pLista As ListView, ByVal pTesto As String)
        ' Reading Handle creates the list's window if it does not exist yet, so the selection
        ' below applies to a real control.
        Assert.NotEqual(IntPtr.Zero, pLista.Handle)
        ' First throws when no row has that text, which fails the test.
        pLista.Items.Cast(Of ListViewItem)().First(Function(r) r.Text = pTesto).Selected = True
        ' OnDoubleClick, invoked by reflection, raises DoubleClick as a user's double-click would.
        pLista.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pLista, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Controls declared WithEvents are properties in Visual Basic, so they are looked up as
    ''' properties, public or not. An unknown name leaves GetProperty with Nothing and the call
    ''' fails.
    ''' </summary>
    Private Shared Function Ctl(ByVal pForm As Form, ByVal pNome As String) As Object
        Return pForm.GetType().GetProperty(pNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(pForm)
    End Function

    ''' <summary>Clicks a control the window shows (a button, or an item of its file menu).</summary>
    Private Shared Sub Clicca(ByVal pForm As Form, ByVal pNome As String)
        Dim c As Object = Ctl(pForm, pNome)
        ' OnClick raises Click on a Button or a menu item alike. DoEvents then lets work the
        ' handler posted run before the assertions.
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function IniFile(ByVal pIDDoc As Long, ByVal pIDDocFile As Long) As String
        Return File.ReadAllText(Path.Combine(Dati, "srv", CStr(pIDDoc), pIDDocFile & ".ini"))
    End Function

    Private Shared Function FileDelDoc(ByVal pIDDoc As Long, ByVal pNome As String) As String
        ' Single requires exactly one match anywhere under the document's folder, so a missing or
        ' duplicated file fails the test.
        Return Directory.GetFiles(Path.Combine(Dati, "srv", CStr(pIDDoc)), pNome, SearchOption.AllDirectories).Single()
    End Function

    <Fact>
    Public Sub Protocolla_MostraNumeroEAnno()
        CreaDocumento(110, 111, "lettera.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 110, 111, "lettera.doc")
        Dim Bottone As Button = f.CmdProtocolla
        Assert.True(Bottone.Visible)
        Clicca(f, "CmdProtocolla")
        ' After the click the Protocollo line of documento.ini holds |-separated parts. Part 0
        ' must become the button's Tag, and part 1 the number in "Prot.<n> / <current year>".
        Dim Prot() As String = Split(Split(File.ReadAllText(Path.Combine(Dati, "srv", "110", "documento.ini")), "Protocollo=")(1).Trim(), "|")
        Assert.Equal("Prot." & Prot(1) & " / " & Now.Year, Bottone.Text)
        Assert.Equal(Prot(0), Bottone.Tag)
        ' A successful protocol disables the button. The last test checks the opposite case.
        Assert.False(Bottone.Enabled)
    End Sub

    <Fact>
    Public Sub Duplica_CopiaIlFileSelezionato()
        CreaDocumento(120, 121, "lettera.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 120, 121, "lettera.doc")
        Dim Lista As ListView = f.LstFile
        ' The handle must exist before an item's Selected is set.
        Assert.NotEqual(IntPtr.Zero, Lista.Handle)
        Lista.Items(0).Selected = True
        Clicca(f, "MenuDuplica")
        ' The copy is named with a _copia suffix, holds the same text as the original, and becomes
        ' the selected row.
        Assert.Equal(File.ReadAllText(FileDelDoc(120, "lettera.doc")), File.ReadAllText(FileDelDoc(120, "lettera_copia.doc")))
        Assert.Equal("lettera_copia.doc", f.LstFile.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub ConfermaDettagli_DescrizioneEOrdine()
        CreaDocumento(130, 131, "lettera.doc", "", 132, "allegato.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 130, 132, "allegato.doc")
        f.TxtDescrizioneFile.Text = "Allegato tecnico"
        f.CmbProgrFile.Text = "1"
        Clicca(f, "CmdConfermaDettagli")
        Assert.Contains("Descrizione=Allegato tecnico", IniFile(130, 132))
        Assert.Contains("Progressivo=1", IniFile(130, 132))
        ' Giving allegato progressive 1 moves lettera from 1 to 2, and the list shows allegato
        ' first.
        Assert.Contains("Progressivo=2", IniFile(130, 131))
        Assert.Equal("allegato.doc", f.LstFile.Items(0).Text)
    End Sub

    <Fact>
    Public Sub AggiornaCampi_RiempieIlTestoERiapre()
        CreaDocumento(140, 141, "lettera.doc", "Comune di Prova")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 140, 141, "lettera.doc")
        Clicca(f, "cmdAggiornaCampi")
        Dim Testo As String = File.ReadAllText(FileDelDoc(140, "lettera.doc"))
        ' NOME is filled from campi.txt and DESTINATARIO from the file's recipients, written as
        ' name, char 20, value, char 21.
        Assert.Contains("NOME" & ChrW(20) & "Mario Rossi" & ChrW(21), Testo)
        Assert.Contains("DESTINATARIO" & ChrW(20) & "Comune di Prova" & ChrW(21), Testo)
        ' After reopening, the window is still on file 141.
        Assert.Equal(141, f.IDDocFile)
    End Sub

    <Fact>
    Public Sub CreaPdf_AggiungeIlPdfAllaLista()
        CreaDocumento(150, 151, "lettera.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 150, 151, "lettera.doc")
        Clicca(f, "CmdCreaPDF")
        ' The converted file must start with %PDF and appear as a new row of the list.
        Assert.StartsWith("%PDF", File.ReadAllText(FileDelDoc(150, "lettera.pdf")))
        Assert.Contains("lettera.pdf", f.LstFile.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub GeneraDoc_UnaLetteraPerDestinatario()
        CreaDocumento(160, 161, "lettera.doc", "Rossi;Bianchi")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 160, 161, "lettera.doc")
        Clicca(f, "btnGeneraDoc")
        ' The recipients "Rossi;Bianchi" are separated by ";" and each gets its own copy,
        ' lettera_<recipient>.doc, with DESTINATARIO filled.
        Assert.Contains("DESTINATARIO" & ChrW(20) & "Bianchi" & ChrW(21), File.ReadAllText(FileDelDoc(160, "lettera_Bianchi.doc")))
        ' Three rows: the original letter and one letter per recipient.
        Assert.Equal(3, f.LstFile.Items.Count)
        Assert.False(f.pnDettaglioLetteraOlimpo.Visible)
    End Sub

    <Fact>
    Public Sub Glossario_InserisceIlTestoNelDocumento()
        CreaDocumento(170, 171, "atto.doc", "")
        ' The glossary sits under srv\glossario: argomenti.txt maps topic 5 to its title, and
        ' folder 5 holds the texts offered for that topic.
        Directory.CreateDirectory(Path.Combine(Dati, "srv", "glossario", "5"))
        File.WriteAllText(Path.Combine(Dati, "srv", "glossario", "argomenti.txt"), "5|Premesse")
        File.WriteAllText(Path.Combine(Dati, "srv", "glossario", "5", "visto.doc"), "Visto lo statuto comunale")
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 170, 171, "atto.doc")
        Quando(Of FrmArgomenti)(Sub(d) DoppioClic(d.LstGlossario, "visto"))
        Clicca(f, "CmdInsGlossario")
        ' Saving and closing send the edited text back, so the server's atto.doc shows the
        ' inserted passage.
        f.SalvaFileDoc()
        f.ChiudiTuttiFile()
        Assert.Contains("Visto lo statuto comunale", File.ReadAllText(FileDelDoc(170, "atto.doc")))
    End Sub

    <Fact>
    Public Sub CercaTesti_ScaricaLAttoPerLaLettura()
        CreaDocumento(180, 181, "delibera.doc", "")
        ' These lines make document 180 one the search can find. The tree key DEF3 pairs the Stato
        ' and Organo written here, and organi.txt names organ 3.
        File.AppendAllText(Path.Combine(Dati, "srv", "180", "documento.ini"), vbLf & "Stato=DEF" & vbLf & "Organo=3" & vbLf & "Anno=2026" & vbLf & "Numero=12" & vbLf & "Data=01/12/2026" & vbLf & "Oggetto=Bilancio")
        File.WriteAllText(Path.Combine(Dati, "srv", "organi.txt"), "3|Giunta")
        CreaDocumento(185, 186, "lettera.doc", "")
        ' The window is opened on document 185, so 180 is reached only through the search dialog.
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 185, 186, "lettera.doc")
        Quando(Of FrmElencoTesti)(Sub(d)
                                       Dim Albero As TreeView = d.TvwOrgani
                                       Albero.SelectedNode = Albero.Nodes.Find("DEF3", True).Single()
                                       Albero.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Albero, {EventArgs.Empty})
                                       DoppioClic(d.LstElencoTesti, "delibera.doc")
                                       ' The double-click may already have closed the dialog,
                                       ' hence the IsDisposed check.
                                       If Not d.IsDisposed Then d.Close()
                                   End Sub)
        Clicca(f, "CmdCercaTesti")
        ' The act found is downloaded for reading into siclient\VENERELetturaTmp with the server's
        ' content.
        Assert.Equal(File.ReadAllText(FileDelDoc(180, "delibera.doc")), File.ReadAllText(Path.Combine(Dati, "siclient", "VENERELetturaTmp", "delibera.doc")))
    End Sub

    <Fact>
    Public Sub StampaOriginale_CreaEScaricaIPdf()
        CreaDocumento(190, 191, "atto.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 190, 191, "atto.doc")
        Dim PathA3 As String = Path.Combine(Dati, "siclient", "VENERELetturaTmp", "atto_A3.pdf")
        ' Both values are captured inside the dialog's action, because the A3 file no longer
        ' exists once the dialog has closed.
        Dim Mostrati As Boolean, Scaricato As String = ""
        Quando(Of FrmStampaVenere)(Sub(d)
                                        d.OptCopertinaA3.Checked = True
                                        Clicca(d, "CmdConferma")
                                        ' And, not AndAlso: both controls are read and both must
                                        ' be visible.
                                        Mostrati = d.PnlApriPDF.Visible And d.CmdApriA3.Visible
                                        Scaricato = File.ReadAllText(PathA3)
                                        d.Close()
                                    End Sub)
        Clicca(f, "CmdStampaOriginale")
        Assert.True(Mostrati)
        Assert.StartsWith("%PDF", Scaricato)
        ' InfoStampa.ini in the client folder records the chosen print type.
        Assert.Contains("Tipo Stampa: COPERTINA A3", File.ReadAllText(Path.Combine(Dati, "siclient", "InfoStampa.ini")))
        Assert.False(File.Exists(PathA3))
    End Sub

    <Fact>
    Public Sub ApriPropBozza_ScaricaLaPropostaPerLaLettura()
        CreaDocumento(200, 201, "atto.doc", "", 202, "proposta.doc", "")
        ' PropBozza=202 points the document at file 202. Opening with text type 2 is what the
        ' visibility assertion expects.
        File.AppendAllText(Path.Combine(Dati, "srv", "200", "documento.ini"), vbLf & "PropBozza=202")
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 200, 201, "atto.doc", 2)
        Assert.True(f.CmdApriPropBozza.Visible)
        Clicca(f, "CmdApriPropBozza")
        Assert.Equal(File.ReadAllText(FileDelDoc(200, "proposta.doc")), File.ReadAllText(Path.Combine(Dati, "siclient", "VENERELetturaTmp", "proposta.doc")))
    End Sub

    <Fact>
    Public Sub CreaPdf_VenereConvertiIFileScelti()
        CreaDocumento(210, 211, "atto.doc", "", 212, "allegato.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 210, 211, "atto.doc")
        ' The first click converts atto.doc with no dialog. The second click opens the selection
        ' dialog that Quando answers.
        Clicca(f, "CmdCreaPDF")
        Assert.StartsWith("%PDF", File.ReadAllText(FileDelDoc(210, "atto.pdf")))
        Quando(Of frmSelezioneFileFirma)(Sub(d)
                                              For Each Riga As ListViewItem In d.ListFileDoc.Items
                                                  ' Only the row whose sub-item 1 is allegato.doc
                                                  ' stays checked.
                                                  Riga.Checked = Riga.SubItems(1).Text = "allegato.doc"
                                              Next
                                              Clicca(d, "cmdLanciaConversione")
                                          End Sub)
        Clicca(f, "CmdCreaPDF")
        Assert.StartsWith("%PDF", File.ReadAllText(FileDelDoc(210, "allegato.pdf")))
        ' Four rows: the two documents and their two PDFs.
        Assert.Equal(4, f.LstFile.Items.Count)
    End Sub

    <Fact>
    Public Sub Firma_DueFileOgnunoCaricatoAccantoAlProprio()
        CreaDocumento(220, 221, "atto.doc", "", 222, "allegato.doc", "")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 220, 221, "atto.doc")
        ' DigitalSign, chosen in InfoFirma.ini, through the client folder's DorviRio40 and the stand-in's card.
        File.WriteAllText(Path.Combine(PathSiClient, "InfoFirma.ini"), "Firma DigitalSign:1")
        LeggiMetodoFirma()
        FileIO.FileSystem.CopyDirectory(SigningTests.Uscita("003_DorviRio/src", "DorviRio40.exe"), Path.Combine(PathSiClient, "DorviRio"), True)
        Dim Carta As String = Directory.CreateDirectory(Path.Combine(Dati, "carta")).FullName
        ' The card's certificate is created with the PIN typed below, and the environment variable
        ' points to the card folder.
        SigningTests.Certificato(Carta, "card", "ROSSI MARIO", "12345678")
        Environment.SetEnvironmentVariable("CCYPHER_DIGEST_CARD", Carta)
        ' From here on message boxes are answered Yes, so the signing's confirmations go ahead.
        RispondiSi = True
        Quando(Of frmSelezioneFileFirma)(Sub(d)
                                              d.ListFileDoc.Items(0).Checked = True
                                              d.ListFileDoc.Items(1).Checked = True
                                              Clicca(d, "cmdConferma")
                                          End Sub)
        Quando(Of frmFirmaEsterna)(Sub(d) Clicca(d, "cmdConferma"))
        Quando(Of FrmPinSmartCard)(Sub(d)
                                        d.TxtPin.Text = "12345678"
                                        Clicca(d, "CmdConferma")
                                    End Sub)
        Try
            Clicca(f, "CmdFirma")
        Finally
            FirmaConDigitalSign = False
        End Try
        For Each Nome As String In {"atto.doc", "allegato.doc"}
            ' Each .p7m must lie in the same folder as the file it signs.
            Assert.Equal(Path.GetDirectoryName(FileDelDoc(220, Nome)), Path.GetDirectoryName(FileDelDoc(220, Nome & ".p7m")))
        Next
        Assert.Equal(2, Directory.GetFiles(Path.Combine(Dati, "srv", "220"), "*.p7m", SearchOption.AllDirectories).Length)
    End Sub

    <Fact>
    Public Sub AggiungiCampo_OmissisNelTesto()
        CreaDocumento(230, 231, "atto.doc", "")
        ' The Omissis_O1 line makes the field appear in the window's field list.
        File.AppendAllText(Path.Combine(Dati, "srv", "230", "campi.txt"), vbLf & "Omissis_O1|Dati personali")
        Dim f As FrmMenuWord = ApriFinestra("VENERE", 230, 231, "atto.doc")
        Dim Campi As ComboBox = f.CmbElencoCampi
        ' The list's items start with the field's name, so the one for Omissis_O1 is picked by
        ' prefix.
        Campi.SelectedItem = Campi.Items.Cast(Of Object)().First(Function(c) CStr(c).StartsWith("Omissis_O1"))
        Quando(Of FrmOmissis)(Sub(d)
                                   d.TxtValore1.Text = "Mario Rossi"
                                   d.TxtValore2.Text = "M.R."
                                   Clicca(d, "cmdConferma")
                               End Sub)
        Clicca(f, "CmdAggiungiCampo")
        f.SalvaFileDoc()
        f.ChiudiTuttiFile()
        Dim Testo As String = File.ReadAllText(FileDelDoc(230, "atto.doc"))
        ' Both values typed in the dialog end up as field values in the saved text.
        Assert.Contains(ChrW(20) & "Mario Rossi" & ChrW(21), Testo)
        Assert.Contains(ChrW(20) & "M.R." & ChrW(21), Testo)
    End Sub

    <Fact>
    Public Sub Sesamo_NuovaPaginaEEliminazione()
        CreaDocumento(240, 241, "atto.doc", "")
        ' SESAMO is opened with function STAMPAATTO instead of GESTIONEDOC.
        Dim f As FrmMenuWord = ApriFinestra("SESAMO", 240, 241, "atto.doc", 1, "STAMPAATTO")
        Clicca(f, "CmdNuovaPaginaAtto")
        Dim Lista As ListView = f.LstFile
        Assert.Equal({"atto.doc", "atto_pagina2.doc"}, Lista.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text).ToArray())
        Assert.NotEqual(IntPtr.Zero, Lista.Handle)
        For Each Riga As ListViewItem In Lista.Items
            Riga.Selected = Riga.Text = "atto_pagina2.doc"
        Next
        ' OnKeyDown with Delete acts as the key pressed on the selected new page.
        Lista.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Lista, {New KeyEventArgs(Keys.Delete)})
        Application.DoEvents()
        Assert.Empty(Directory.GetFiles(Path.Combine(Dati, "srv", "240"), "atto_pagina2.doc", SearchOption.AllDirectories))
        Assert.Equal(1, Lista.Items.Count)
    End Sub

    <Fact>
    Public Sub Protocolla_RifiutoDelServerLasciaIlPulsante()
        CreaDocumento(250, 251, "lettera.doc", "")
        ' An existing Protocollo line makes the server refuse. The message quotes number 9 and the
        ' button keeps its text and stays enabled.
        File.AppendAllText(Path.Combine(Dati, "srv", "250", "documento.ini"), vbLf & "Protocollo=9|7|01/12/2026")
        Dim f As FrmMenuWord = ApriFinestra("OLIMPO", 250, 251, "lettera.doc")
        Dim Testo As String = f.CmdProtocolla.Text
        Clicca(f, "CmdProtocolla")
        Assert.Contains(Messaggi, Function(m) m.Contains("protocollato: 9"))
        Assert.Equal(Testo, f.CmdProtocolla.Text)
        Assert.True(f.CmdProtocolla.Enabled)
    End Sub

End Class
