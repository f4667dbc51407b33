' Stand-in for the web application's document archive (the work behind the commands that PeldeRel
' sends, see Programma.vb), on a folder of its own:
'   contatore.txt              the last id given (documents and files share the counter)
'   server.ini                 TipoOffice=1 (Word) or 2 (OpenOffice); EstensioniAccettate=.doc .pdf ...
'   clientavviati.txt          one line per client-started notice
'   <IDDoc>\documento.ini      Descrizione, Data, Processo, Fascicolo, Correlati (ids, comma separated)
'   <IDDoc>\campi.txt          the fields of the document's text, a "name|value" per line
'   <IDDoc>\<IDDocFile>.ini    NomeFile, Descrizione, Progressivo, Tipo, Destinatari, Stato, TipoTesto, SoloLettura
'   <IDDoc>\<IDDocFile>\<NomeFile>  the file; its web path is "<IDDoc>\<IDDocFile>\<NomeFile>"
'   scansioni\<name>           the scans uploaded
' A file put straight into a document's folder is taken in as a new file of that document.
Imports System.Data
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions

Partial Public Class Archivio

    Private ReadOnly Radice As String

    Public Sub New(ByVal pCartella As String)
        Radice = Path.GetFullPath(pCartella)
        Directory.CreateDirectory(Radice)
        For Each IDDoc As Long In Documenti()
            FileDi(IDDoc)
        Next
    End Sub

    ''' <summary>Does one command (P(0)) with its parameters P(1)..P(30) and the bytes sent; returns its answer.</summary>
    Public Function Esegui(ByVal P As List(Of String), ByVal Binario As Byte(), ByVal PercorsoUrl As String) As Object
        While P.Count < 31 : P.Add("") : End While
        Console.WriteLine(Now.ToString("HH:mm:ss") & " " & P(0) & " " & String.Join("|", P.Skip(1).Take(9)))
        Dim f As Dictionary(Of String, String)
        Select Case P(0)
            Case "IMPOSTASTATOCLIENTAVVIATO"
                ' The old form: the session stands in the path, .../(S(session))/WebService.asmx.
                Return RegistraAvvio(Regex.Match(PercorsoUrl, "\(S\(([^)]*)\)\)").Groups(1).Value, "", "")
            Case "IMPOSTASTATOCLIENTAVVIATO_INI"
                Return RegistraAvvio(P(1), P(2), P(3))
            Case "GETTIPOOFFICE"
                Return "1|" & Impostazione("TipoOffice", "1")
            Case "DIMMISEESTENSIONEACCETTATA"
                Return Split(LCase(Impostazione("EstensioniAccettate", ".doc .docx .rtf .xls .xlsx .odt .pdf .xml .txt .p7m .jpg .tif .png")), " ").Contains(LCase(Path.GetExtension(P(1))))
            Case "GETDOCFILELIST"
                Return FileDi(Val(P(2))).Select(Function(x) x("NomeFile") & "|" & x("PathWeb") & "|" & x("ID") & "|" & x("Destinatari") & "|" & x("Stato")).ToArray()
            Case "TESTADOCFILEAPERTO"
                f = DatiFile(Val(P(2)))
                If f Is Nothing Then Return "0|Il file " & P(2) & " non esiste"
                If f("SoloLettura") <> "" Then Return "0|" & f("SoloLettura")
                Return "1|"
            Case "DOWNLOADFILESUAMBIENTELETTURATEMP"
                Return Leggi(P(2), 0)
            Case "DOWNLOADFILESUAMBIENTELAVOROTEMP"
                Return Leggi(P(2), Val(P(3)))
            Case "GETDETTAGLIFILEAPERTO"
                f = DatiFile(Val(P(2)))
                If f Is Nothing Then Return Nothing
                Return New String() {f("Descrizione"), f("Progressivo"), f("TipoTesto"), f("NomeFile"), f("PathWeb")}
            Case "GETCAMPITESTOBASELIST"
                ' The fields of the document (P4), else those of the base texts.
                Dim PathCampi As String = If(Val(P(4)) > 0, Path.Combine(CartellaDoc(Val(P(4))), "campi.txt"), Path.Combine(Radice, "testibase", "campi.txt"))
                If Not File.Exists(PathCampi) Then Return New String() {}
                Return File.ReadAllLines(PathCampi).Where(Function(r) Trim(r) <> "").ToArray()
            Case "UPLOADFILESUAMBIENTEPROTETTO"
                Return Carica(P(2), Val(P(3)), P(4), P(5), Binario)
            Case "UPLOADFILESCANSIONISUAMBIENTEPROTETTO"
                Return Carica("scansioni\" & NomeDa(P(2)), 0, P(3), P(4), Binario)
            Case "INSERTNEWDOC"
                ' The document is P2; the scan upload sends 0 there and the document as P8.
                Dim IDDoc As Long = If(Val(P(2)) > 0, Val(P(2)), Val(P(8)))
                If Not Directory.Exists(CartellaDoc(IDDoc)) Then Return "0|Il documento " & IDDoc & " non esiste"
                If NomeDa(P(3)) = "" Then Return "0|Nome del file mancante"
                f = NuovoFile(IDDoc, NomeDa(P(3)), P(4), "")
                Return "1|" & f("ID") & "|" & f("PathWeb")
            Case "AGGIUNGIDOCFILEESISTENTEADOCUMENTO"
                f = DatiFile(Val(P(3)))
                If f Is Nothing OrElse Not Directory.Exists(CartellaDoc(Val(P(2)))) Then Return "0|Il file " & P(3) & " o il documento " & P(2) & " non esiste"
                Dim Nuovo As Dictionary(Of String, String) = NuovoFile(Val(P(2)), f("NomeFile"), f("Tipo"), P(6))
                File.Copy(PercorsoDi(f("PathWeb")), PercorsoDi(Nuovo("PathWeb")))
                Return "1|" & Nuovo("ID")
            Case "ELIMINAFILE"
                f = DatiFile(Val(P(2)))
                If f Is Nothing Then Return "0|Il file " & P(2) & " non esiste"
                Directory.Delete(Path.Combine(CartellaDoc(Val(f("IDDoc"))), f("ID")), True)
                File.Delete(Path.Combine(CartellaDoc(Val(f("IDDoc"))), f("ID") & ".ini"))
                Return "1|" & FileDi(Val(f("IDDoc"))).Select(Function(x) x("ID")).FirstOrDefault()
            Case "AGGIORNADATADOCUMENTO"
                Dim PathDoc As String = Path.Combine(CartellaDoc(Val(P(2))), "documento.ini")
                If Not Directory.Exists(CartellaDoc(Val(P(2)))) Then Return False
                Dim Doc As Dictionary(Of String, String) = LeggiIni(PathDoc)
                Doc("Data") = Now.ToString("dd/MM/yyyy HH:mm:ss")
                ScriviIni(PathDoc, Doc)
                Return True
            Case "ELENCODOCUMENTICORRELATI", "ELENCODOCUMENTIPROCESSO", "ELENCOFASCICOLIDIGITALI"
                Return Elenco(Val(P(2)), P(0))
            Case "GETTESTIBASELIST", "FIRMAFILE_SALVAINFODB"
                Return EseguiTestiBaseFirme(P)
        End Select
        Dim Risposta As Object = Nothing
        If EseguiComandoFinestra(P, Binario, Risposta) Then Return Risposta
        Throw New NotSupportedException("Comando '" & P(0) & "' non gestito dal DocServer")
    End Function

    Private Function RegistraAvvio(ByVal pSessione As String, ByVal pCodEnte As String, ByVal pCodAmbiente As String) As String
        File.AppendAllText(Path.Combine(Radice, "clientavviati.txt"), Now.ToString("dd/MM/yyyy HH:mm:ss") & "|" & pSessione & "|" & pCodEnte & "|" & pCodAmbiente & vbLf)
        Return "1|Client avviato"
    End Function

    ''' <summary>Writes the bytes sent at the web path (or, with none, at the file's own), once their size and SHA (SHA-256, or SHA-1) agree.</summary>
    Private Function Carica(ByVal pPathWeb As String, ByVal pIDDocFile As Long, ByVal pDimensione As String, ByVal pSha As String, ByVal Binario As Byte()) As String
        If Binario Is Nothing Then Return "0|Nessun file ricevuto"
        If Binario.Length <> Val(pDimensione) Then Return "0|Dimensione del file errata: " & pDimensione & " dichiarati, " & Binario.Length & " ricevuti"
        Dim Alg As HashAlgorithm = If(Len(Trim(pSha)) = 40, CType(SHA1.Create(), HashAlgorithm), SHA256.Create())
        If Not String.Equals(BitConverter.ToString(Alg.ComputeHash(Binario)).Replace("-", ""), Trim(pSha), StringComparison.OrdinalIgnoreCase) Then Return "0|Impronta SHA del file errata"
        If Trim(pPathWeb) = "" AndAlso DatiFile(pIDDocFile) IsNot Nothing Then pPathWeb = DatiFile(pIDDocFile)("PathWeb")
        Dim Destinazione As String = PercorsoDi(pPathWeb)
        If Destinazione Is Nothing Then Return "0|Percorso del file non valido: " & pPathWeb
        Directory.CreateDirectory(Path.GetDirectoryName(Destinazione))
        File.WriteAllBytes(Destinazione, Binario)
        Return "1|" & pPathWeb
    End Function

    Private Function Leggi(ByVal pPathWeb As String, ByVal pIDDocFile As Long) As Byte()
        Dim Origine As String = PercorsoDi(pPathWeb)
        If (Origine Is Nothing OrElse Not File.Exists(Origine)) AndAlso DatiFile(pIDDocFile) IsNot Nothing Then Origine = PercorsoDi(DatiFile(pIDDocFile)("PathWeb"))
        If Origine Is Nothing OrElse Not File.Exists(Origine) Then Return Nothing
        Return File.ReadAllBytes(Origine)
    End Function

    ''' <summary>
    ''' The files of the other documents in the list asked for: those named in Correlati, or those
    ''' with the same Processo, or in the same Fascicolo; a row per file (IDPadre, DescrizionePadre,
    ''' IDDocFile, NomeFile, PathFile).
    ''' </summary>
    Private Function Elenco(ByVal pIDDoc As Long, ByVal pComando As String) As DataSet
        Dim Ds As New DataSet("Elenco")
        Dim T As DataTable = Ds.Tables.Add("File")
        T.Columns.Add("IDPadre", GetType(Long)) : T.Columns.Add("DescrizionePadre") : T.Columns.Add("IDDocFile", GetType(Long))
        T.Columns.Add("NomeFile") : T.Columns.Add("PathFile")
        Dim Doc As Dictionary(Of String, String) = DatiDoc(pIDDoc)
        Dim Altri As IEnumerable(Of Long)
        Select Case pComando
            Case "ELENCODOCUMENTICORRELATI"
                Altri = Split(Doc("Correlati"), ",").Where(Function(s) Val(s) > 0).Select(Function(s) CLng(Val(s)))
            Case "ELENCODOCUMENTIPROCESSO"
                Altri = Documenti().Where(Function(d) Doc("Processo") <> "" AndAlso DatiDoc(d)("Processo") = Doc("Processo"))
            Case Else
                Altri = Documenti().Where(Function(d) Doc("Fascicolo") <> "" AndAlso DatiDoc(d)("Fascicolo") = Doc("Fascicolo"))
        End Select
        For Each IDAltro As Long In Altri.Where(Function(d) d <> pIDDoc AndAlso Directory.Exists(CartellaDoc(d)))
            For Each f As Dictionary(Of String, String) In FileDi(IDAltro)
                T.Rows.Add(IDAltro, DatiDoc(IDAltro)("Descrizione"), CLng(f("ID")), f("NomeFile"), f("PathWeb"))
            Next
        Next
        Return Ds
    End Function

    Private Function Documenti() As IEnumerable(Of Long)
        Return Directory.GetDirectories(Radice).Select(Function(d) Path.GetFileName(d)).Where(Function(n) Regex.IsMatch(n, "^\d+$")).Select(Function(n) CLng(n)).OrderBy(Function(n) n).ToList()
    End Function

    Private Function CartellaDoc(ByVal pIDDoc As Long) As String
        Return Path.Combine(Radice, CStr(pIDDoc))
    End Function

    Private Function DatiDoc(ByVal pIDDoc As Long) As Dictionary(Of String, String)
        Dim Doc As Dictionary(Of String, String) = LeggiIni(Path.Combine(CartellaDoc(pIDDoc), "documento.ini"), "Descrizione", "Data", "Processo", "Fascicolo", "Correlati")
        If Doc("Descrizione") = "" Then Doc("Descrizione") = "Documento " & pIDDoc
        Return Doc
    End Function

    ''' <summary>The files of a document by Progressivo, after taking in any file put loose into its folder.</summary>
    Private Function FileDi(ByVal pIDDoc As Long) As List(Of Dictionary(Of String, String))
        Dim Cartella As String = CartellaDoc(pIDDoc)
        If Not Directory.Exists(Cartella) Then Return New List(Of Dictionary(Of String, String))
        For Each Sciolto As String In Directory.GetFiles(Cartella)
            Dim Nome As String = Path.GetFileName(Sciolto)
            If Nome = "documento.ini" Or Nome = "campi.txt" Or Regex.IsMatch(Nome, "^\d+\.ini$") Then Continue For
            File.Move(Sciolto, PercorsoDi(NuovoFile(pIDDoc, Nome, "A", "")("PathWeb")))
        Next
        Return Directory.GetFiles(Cartella, "*.ini").Where(Function(p) Regex.IsMatch(Path.GetFileName(p), "^\d+\.ini$")) _
            .Select(Function(p) DatiFile(CLng(Path.GetFileNameWithoutExtension(p)), pIDDoc)).OrderBy(Function(x) Val(x("Progressivo"))).ToList()
    End Function

    ''' <summary>The details of a file (its .ini, with ID, IDDoc and PathWeb); Nothing when there is none.</summary>
    Private Function DatiFile(ByVal pIDDocFile As Long, Optional ByVal pIDDoc As Long = 0) As Dictionary(Of String, String)
        If pIDDoc = 0 Then pIDDoc = Documenti().FirstOrDefault(Function(d) File.Exists(Path.Combine(CartellaDoc(d), pIDDocFile & ".ini")))
        Dim PathIni As String = Path.Combine(CartellaDoc(pIDDoc), pIDDocFile & ".ini")
        If pIDDocFile <= 0 OrElse Not File.Exists(PathIni) Then Return Nothing
        Dim f As Dictionary(Of String, String) = LeggiIni(PathIni, "NomeFile", "Descrizione", "Progressivo", "Tipo", "Destinatari", "Stato", "TipoTesto", "SoloLettura")
        f("ID") = CStr(pIDDocFile) : f("IDDoc") = CStr(pIDDoc)
        f("PathWeb") = pIDDoc & "\" & pIDDocFile & "\" & f("NomeFile")
        Return f
    End Function

    Private Function NuovoFile(ByVal pIDDoc As Long, ByVal pNome As String, ByVal pTipo As String, ByVal pTipoTesto As String) As Dictionary(Of String, String)
        Dim ID As Long = NuovoId()
        Dim Progressivo As Integer = Directory.GetFiles(CartellaDoc(pIDDoc), "*.ini").Count(Function(p) Regex.IsMatch(Path.GetFileName(p), "^\d+\.ini$")) + 1
        ScriviIni(Path.Combine(CartellaDoc(pIDDoc), ID & ".ini"), New Dictionary(Of String, String) From {
            {"NomeFile", pNome}, {"Descrizione", Path.GetFileNameWithoutExtension(pNome)}, {"Progressivo", CStr(Progressivo)}, {"Tipo", pTipo}, {"TipoTesto", pTipoTesto}})
        Directory.CreateDirectory(Path.Combine(CartellaDoc(pIDDoc), CStr(ID)))
        Return DatiFile(ID, pIDDoc)
    End Function

    ''' <summary>The next id from contatore.txt (at the first, past every id already in the folder).</summary>
    Private Function NuovoId() As Long
        Dim PathContatore As String = Path.Combine(Radice, "contatore.txt")
        Dim Ultimo As Long
        If File.Exists(PathContatore) Then
            Ultimo = CLng(Val(File.ReadAllText(PathContatore)))
        Else
            Ultimo = Directory.GetFileSystemEntries(Radice, "*", SearchOption.AllDirectories).Select(Function(p) Path.GetFileNameWithoutExtension(p)) _
                .Where(Function(n) Regex.IsMatch(n, "^\d+$")).Select(Function(n) CLng(n)).DefaultIfEmpty(0).Max()
        End If
        File.WriteAllText(PathContatore, CStr(Ultimo + 1))
        Return Ultimo + 1
    End Function

    ''' <summary>The full path of a web path, only inside the folder; Nothing otherwise.</summary>
    Private Function PercorsoDi(ByVal pPathWeb As String) As String
        If Trim(pPathWeb) = "" Then Return Nothing
        Dim Pieno As String = Path.GetFullPath(Path.Combine(Radice, pPathWeb.Replace("\", "/").TrimStart("/"c)))
        Return If(Pieno.StartsWith(Radice & Path.DirectorySeparatorChar), Pieno, Nothing)
    End Function

    Private Shared Function NomeDa(ByVal pPath As String) As String
        Return Trim(pPath.Replace("\", "/").Split("/"c).Last())
    End Function

    Private Function Impostazione(ByVal pChiave As String, ByVal pPredefinita As String) As String
        Dim Valore As String = LeggiIni(Path.Combine(Radice, "server.ini"), pChiave)(pChiave)
        Return If(Valore = "", pPredefinita, Valore)
    End Function

    ''' <summary>The "key=value" lines of a file; the keys named are there, empty, when missing.</summary>
    Private Shared Function LeggiIni(ByVal pPath As String, ParamArray pChiavi As String()) As Dictionary(Of String, String)
        Dim Valori As New Dictionary(Of String, String)
        For Each k As String In pChiavi : Valori(k) = "" : Next
        If File.Exists(pPath) Then
            For Each Riga As String In File.ReadAllLines(pPath)
                If InStr(Riga, "=") > 0 Then Valori(Trim(Split(Riga, "=", 2)(0))) = Trim(Split(Riga, "=", 2)(1))
            Next
        End If
        Return Valori
    End Function

    Private Shared Sub ScriviIni(ByVal pPath As String, ByVal pValori As Dictionary(Of String, String))
        File.WriteAllLines(pPath, pValori.Select(Function(kv) kv.Key & "=" & kv.Value))
    End Sub

End Class
