' Stand-in for the web application's back end, as Archivio.vb: the commands that the buttons of
' PeldeRel's document window send (protocol, copy, details and order, fields, PDF, letters for
' each recipient, draft of the proposal, signature check and removal, glossary and deed search,
' print PDFs, SESAMO's pages, the SIOPE+ plug-in), done on the same folder. A document's text is
' its file read as TalveTo's Word stand-in keeps it: fields are Chr(19) "FORMTEXT name" Chr(20)
' value Chr(21). Beside the files of Archivio.vb:
'   protocollo.txt              year|last protocol number given
'   <IDDoc>\documento.ini       Protocollo=id|number|date, PropBozza=IDDocFile of the draft; as a
'                               deed Stato (DEF final, PROP proposal), Organo, Anno, Numero, Data, Oggetto
'   <IDDoc>\<IDDocFile>.ini     Pagina=D or S, a page of a deed of SESAMO
'   <IDDoc>\stampe\<name>_A4.pdf, <name>_A3.pdf   the print PDFs of a deed
'   organi.txt                  the bodies, "id|body"
'   glossario\argomenti.txt     the glossary's topics, "id|topic"; glossario\<id>\<text> their texts
'   siopeplus\                  siscsiopeplus.exe, FirmaXadesNet.dll, Microsoft.Xades.dll, SiopePlus.xslt
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class Archivio

    Private Shared ReadOnly RegCampo As New Regex(ChrW(19) & "FORMTEXT (?<nome>[^ " & ChrW(20) & "]+)[^" & ChrW(20) & "]*" & ChrW(20) & "(?<valore>[^" & ChrW(19) & ChrW(21) & "]*)" & ChrW(21))

    ''' <summary>Does P(0) when it is a command of the document window's buttons; False when it is none of them.</summary>
    Private Function EseguiComandoFinestra(ByVal P As List(Of String), ByVal Binario As Byte(), ByRef Risposta As Object) As Boolean
        Dim f As Dictionary(Of String, String)
        Select Case P(0)
            Case "PROTOCOLLA"
                ' session, IDDoc, IDDocFile: "1|id|number|date", once per document.
                Dim PathDoc As String = Path.Combine(CartellaDoc(Val(P(2))), "documento.ini")
                If Not Directory.Exists(CartellaDoc(Val(P(2)))) Then
                    Risposta = "0|Il documento " & P(2) & " non esiste"
                ElseIf LeggiIni(PathDoc, "Protocollo")("Protocollo") <> "" Then
                    Risposta = "0|Documento già protocollato: " & LeggiIni(PathDoc)("Protocollo")
                Else
                    Dim Ultimo() As String = Split(If(File.Exists(Path.Combine(Radice, "protocollo.txt")), File.ReadAllText(Path.Combine(Radice, "protocollo.txt")), "") & "||", "|")
                    Dim Numero As Long = If(Val(Ultimo(0)) = Now.Year, Val(Ultimo(1)), 0) + 1
                    File.WriteAllText(Path.Combine(Radice, "protocollo.txt"), Now.Year & "|" & Numero)
                    Dim Doc As Dictionary(Of String, String) = LeggiIni(PathDoc)
                    Doc("Protocollo") = NuovoId() & "|" & Numero & "|" & Now.ToString("dd/MM/yyyy")
                    ScriviIni(PathDoc, Doc)
                    Risposta = "1|" & Doc("Protocollo")
                End If
            Case "DUPLICADOCFILEESISTENTEINDOCUMENTO"
                ' session, IDDoc, IDDocFile, ente, ambiente, TipoTesto: "1|id of the copy".
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nel documento " & P(2)
                Else
                    Dim Copia As Dictionary(Of String, String) = NuovoFile(Val(P(2)), Path.GetFileNameWithoutExtension(f("NomeFile")) & "_copia" & Path.GetExtension(f("NomeFile")), f("Tipo"), f("TipoTesto"))
                    File.Copy(PercorsoDi(f("PathWeb")), PercorsoDi(Copia("PathWeb")))
                    Risposta = "1|" & Copia("ID")
                End If
            Case "SETDETTAGLIFILEAPERTO"
                ' session, IDDocFile, description, order, TipoTesto, name, path ...: the order is ORDINAFILE's.
                f = DatiFile(Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(2) & " non esiste"
                ElseIf Trim(P(3)) = "" Then
                    Risposta = "0|Descrizione del file mancante"
                Else
                    ImpostaFile(f, "Descrizione", Trim(P(3)))
                    If Trim(P(5)) <> "" Then ImpostaFile(f, "TipoTesto", Trim(P(5)))
                    Risposta = "1|"
                End If
            Case "ORDINAFILE"
                ' session, IDDocFile, IDDoc, new order: the file moves there, the others follow 1, 2, 3 ...
                f = DatiFile(Val(P(2)), Val(P(3)))
                Dim Nuovo As Integer = CInt(Val(P(4)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(2) & " non è nel documento " & P(3)
                ElseIf Nuovo < 1 Then
                    Risposta = "0|Progressivo non valido: " & P(4)
                Else
                    Dim Altri As List(Of Dictionary(Of String, String)) = FileDi(Val(P(3))).Where(Function(x) x("ID") <> f("ID")).ToList()
                    Altri.Insert(Math.Min(Nuovo - 1, Altri.Count), f)
                    Rinumera(Altri)
                    Risposta = "1|"
                End If
            Case "AGGIORNACAMPI"
                ' session, IDDoc, IDDocFile, ente, ambiente, every recipient, propose the signer, signer, TipoTesto.
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nel documento " & P(2)
                Else
                    Dim Valori As Dictionary(Of String, String) = CampiDoc(Val(P(2)))
                    Dim Destinatari() As String = DestinatariDi(f)
                    If Destinatari.Length > 0 Then Valori("DESTINATARIO") = If(CBool(P(6)), String.Join(vbLf, Destinatari), Destinatari(0))
                    If CBool(If(P(7) = "", "False", P(7))) AndAlso Trim(P(8)) <> "" Then Valori("FIRMATARIO") = Trim(P(8))
                    Dim Aggiornati As Integer = 0
                    ScriviTesto(PercorsoDi(f("PathWeb")), RiempiCampi(LeggiTesto(PercorsoDi(f("PathWeb"))), Valori, Aggiornati))
                    Risposta = "1|" & Aggiornati
                End If
            Case "CREAPDF"
                ' session, IDDoc, IDDocFile, ente, ambiente, TipoTesto, replace, authenticated: "1|id of the PDF".
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nel documento " & P(2)
                Else
                    Dim Testo As String = RegCampo.Replace(LeggiTesto(PercorsoDi(f("PathWeb"))), "${valore}")
                    If P(8) <> "" AndAlso CBool(P(8)) Then Testo &= vbLf & vbLf & "Copia conforme all'originale, autenticata il " & Now.ToString("dd/MM/yyyy")
                    Risposta = "1|" & ScriviPdf(Val(P(2)), Path.GetFileNameWithoutExtension(f("NomeFile")) & ".pdf", Testo, P(7) = "" OrElse CBool(P(7)), f("TipoTesto"))
                End If
            Case "GENERALETTEREDESTINATARISINGOLI", "GENERAPDFDESTINATARISINGOLI"
                ' session, IDDoc, IDDocFile: a letter (or a PDF) for each recipient of the file.
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nel documento " & P(2)
                ElseIf DestinatariDi(f).Length = 0 Then
                    Risposta = "0|Il file non ha destinatari"
                Else
                    Dim Valori As Dictionary(Of String, String) = CampiDoc(Val(P(2)))
                    Dim Nomi As New List(Of String)
                    For Each Destinatario As String In DestinatariDi(f)
                        Valori("DESTINATARIO") = Destinatario
                        Dim Testo As String = RiempiCampi(LeggiTesto(PercorsoDi(f("PathWeb"))), Valori, 0)
                        Dim Nome As String = Path.GetFileNameWithoutExtension(f("NomeFile")) & "_" & Regex.Replace(Destinatario, "[^\w]+", "_")
                        If P(0) = "GENERAPDFDESTINATARISINGOLI" Then
                            ScriviPdf(Val(P(2)), Nome & ".pdf", RegCampo.Replace(Testo, "${valore}"), True, f("TipoTesto"))
                        Else
                            Dim Lettera As Dictionary(Of String, String) = NuovoFile(Val(P(2)), Nome & Path.GetExtension(f("NomeFile")), f("Tipo"), f("TipoTesto"))
                            ImpostaFile(Lettera, "Destinatari", Destinatario)
                            ScriviTesto(PercorsoDi(Lettera("PathWeb")), Testo)
                        End If
                        Nomi.Add(Nome)
                    Next
                    Risposta = "1|" & String.Join(",", Nomi)
                End If
            Case "DAMMITESTOPROPBOZZA"
                ' session, IDAtto, TipoTesto: "1|web path" of the draft named in documento.ini.
                f = DatiFile(Val(LeggiIni(Path.Combine(CartellaDoc(Val(P(2))), "documento.ini"), "PropBozza")("PropBozza")), Val(P(2)))
                Risposta = If(f Is Nothing, "0|Nessuna proposta di bozza per l'atto " & P(2), "1|" & f("PathWeb"))
            Case "FIRMAFILE_CONTROLLAITERDOCUMENTO"
                ' session, IDDoc, IDDocFile, IDRifDoc, TipoTesto: the file may be signed when it is in the document.
                Risposta = If(DatiFile(Val(P(3)), Val(P(2))) Is Nothing, "0|Il file " & P(3) & " non è nel documento " & P(2), "1|")
            Case "FIRMAFILE_RIMUOVIFIRMADIGITALE"
                ' session, IDDoc, IDDocFile, TipoTesto: the signed copies beside the file and their record go.
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nel documento " & P(2)
                Else
                    Dim Firmati() As String = Directory.GetFiles(Path.GetDirectoryName(PercorsoDi(f("PathWeb"))), f("NomeFile") & ".p7*")
                    Dim PathFirme As String = Path.Combine(Radice, "firme.txt")
                    Dim Registrate() As String = If(File.Exists(PathFirme), File.ReadAllLines(PathFirme), New String() {})
                    If Firmati.Length = 0 And Not Registrate.Any(Function(r) Split(r & "||", "|")(2) = f("ID")) Then
                        Risposta = "0|Il file " & f("NomeFile") & " non è firmato"
                    Else
                        For Each Firmato As String In Firmati : File.Delete(Firmato) : Next
                        File.WriteAllLines(PathFirme, Registrate.Where(Function(r) Split(r & "||", "|")(2) <> f("ID")))
                        Risposta = "1|"
                    End If
                End If
            Case "GETARGOMENTILIST"
                ' The topics of the glossary, "id|topic" (glossario\argomenti.txt).
                Risposta = Righe(Path.Combine(Radice, "glossario", "argomenti.txt"))
            Case "GETARGOMENTOTESTI"
                ' session, topic id (0 every topic): "text|web path" rows joined by "§" (glossario\<id>\<text>).
                Dim Cartelle As IEnumerable(Of String) = Righe(Path.Combine(Radice, "glossario", "argomenti.txt")).Select(Function(r) CStr(Val(r))).Where(Function(id) Val(P(2)) = 0 Or id = CStr(Val(P(2))))
                Risposta = String.Join("§", Cartelle.Where(Function(id) Directory.Exists(Path.Combine(Radice, "glossario", id))) _
                    .SelectMany(Function(id) Directory.GetFiles(Path.Combine(Radice, "glossario", id)).OrderBy(Function(x) x).Select(Function(x) Path.GetFileNameWithoutExtension(x) & "|glossario\" & id & "\" & Path.GetFileName(x))))
            Case "GETORGANILIST"
                ' The bodies that pass deeds, "id|body" (organi.txt).
                Risposta = Righe(Path.Combine(Radice, "organi.txt"))
            Case "GETANNILIST"
                ' session, DEF or PROP: the years of the deeds of that kind, latest first.
                Risposta = Documenti().Select(Function(d) DatiAtto(d)).Where(Function(a) a("Stato") = P(2)).Select(Function(a) a("Anno")).Distinct().OrderByDescending(Function(x) x).ToArray()
            Case "GETATTIDEFINITIVILIST", "GETPROPOSTEBOZZELIST"
                ' The deeds of a body by year, from a number, dates and subject: "file|particulars|subject|web path".
                Dim Def As Boolean = P(0) = "GETATTIDEFINITIVILIST"
                Dim Stati() As String = If(Def, {"DEF"}, If(CBool(P(6)), {"PROP", "DEF"}, {"PROP"}))
                Dim Anno As Integer = CInt(Val(P(3))), DaNumero As Long = CLng(Val(P(4))), IDOrgano As String = CStr(Val(P(If(Def, 8, 9))))
                Dim DaData As String = P(If(Def, 6, 7)), AData As String = P(If(Def, 7, 8)), Oggetto As String = P(10)
                Risposta = Documenti().Select(Function(d) DatiAtto(d)).Where(Function(a) Stati.Contains(a("Stato")) AndAlso a("Organo") = IDOrgano _
                        AndAlso (Anno = 0 OrElse Val(a("Anno")) = Anno) AndAlso Val(a("Numero")) >= DaNumero _
                        AndAlso (DaData = "" OrElse (IsDate(a("Data")) AndAlso CDate(a("Data")) >= CDate(DaData))) AndAlso (AData = "" OrElse (IsDate(a("Data")) AndAlso CDate(a("Data")) <= CDate(AData))) _
                        AndAlso InStr(a("Oggetto"), Oggetto, CompareMethod.Text) > 0 AndAlso FileDi(Val(a("ID"))).Count > 0) _
                    .Select(Function(a) FileDi(Val(a("ID")))(0)("NomeFile") & "|N. " & a("Numero") & " del " & a("Data") & "|" & a("Oggetto") & "|" & FileDi(Val(a("ID")))(0)("PathWeb")).ToArray()
            Case "CREAPDFSTAMPA"
                ' session, IDAtto, IDDocFile, ente, ambiente, TipoTesto, 0 original / 1 copy, A4 | COPERTINA A3 | A3,
                ' first inner page in A3, last inner page in A3, single inner page SX/DX: "1|A4 web path|A3 web path".
                f = DatiFile(Val(P(3)), Val(P(2)))
                If f Is Nothing Then
                    Risposta = "0|Il file " & P(3) & " non è nell'atto " & P(2)
                ElseIf Not {"A4", "COPERTINA A3", "A3"}.Contains(P(8)) Then
                    Risposta = "0|Formato di stampa non valido: " & P(8)
                Else
                    Dim Pagine As List(Of String) = Split(RegCampo.Replace(LeggiTesto(PercorsoDi(f("PathWeb"))), "${valore}"), ChrW(12)).ToList()
                    Dim Titolo As String = If(Val(P(7)) = 1, "COPIA CONFORME", "ORIGINALE") & " - " & f("Descrizione")
                    Dim A3 As New List(Of String), A4 As New List(Of String)(Pagine)
                    If P(8) = "A3" Then
                        A3.AddRange(Pagine) : A4.Clear()
                    ElseIf P(8) = "COPERTINA A3" Then
                        A3.Add("Copertina - " & Titolo & vbLf & "Interno unico: " & P(11))
                        If CBool(P(9)) AndAlso A4.Count > 0 Then A3.Add(A4(0)) : A4.RemoveAt(0)
                        If CBool(P(10)) AndAlso A4.Count > 0 Then A3.Add(A4.Last()) : A4.RemoveAt(A4.Count - 1)
                    End If
                    Dim Cartella As String = f("IDDoc") & "\stampe\" & Path.GetFileNameWithoutExtension(f("NomeFile"))
                    Directory.CreateDirectory(Path.GetDirectoryName(PercorsoDi(Cartella & "_A4.pdf")))
                    Dim Web(1) As String
                    For Each Parte As KeyValuePair(Of String, List(Of String)) In {New KeyValuePair(Of String, List(Of String))("_A4.pdf", A4), New KeyValuePair(Of String, List(Of String))("_A3.pdf", A3)}
                        If Parte.Value.Count = 0 Then Continue For
                        OfficeStandIn.PdfFile.Scrivi(Titolo & vbLf & vbLf & String.Join(ChrW(12), Parte.Value), PercorsoDi(Cartella & Parte.Key))
                        Web(If(Parte.Key = "_A4.pdf", 0, 1)) = Cartella & Parte.Key
                    Next
                    Risposta = "1|" & Web(0) & "|" & Web(1)
                End If
            Case "CREANUOVAPAGINAATTO"
                ' session, IDDoc, web path of the deed's text, page (D right, S left): a new page from that text, "1|its id".
                f = FileDi(Val(P(2))).FirstOrDefault(Function(x) String.Equals(x("PathWeb"), Trim(P(3)), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    Risposta = "0|Il testo '" & P(3) & "' non è nell'atto " & P(2)
                Else
                    Dim Pagina As Dictionary(Of String, String) = NuovoFile(Val(P(2)), Path.GetFileNameWithoutExtension(f("NomeFile")) & "_pagina" & (FileDi(Val(P(2))).Count + 1) & Path.GetExtension(f("NomeFile")), f("Tipo"), f("TipoTesto"))
                    File.Copy(PercorsoDi(f("PathWeb")), PercorsoDi(Pagina("PathWeb")))
                    ImpostaFile(Pagina, "Pagina", If(P(4) = "S", "S", "D"))
                    Risposta = "1|" & Pagina("ID")
                End If
            Case "ELIMINAPAGINAATTO"
                ' session, web path of the page, IDDoc, pages in the list, page: the deed keeps one page at least.
                f = FileDi(Val(P(3))).FirstOrDefault(Function(x) String.Equals(x("PathWeb"), Trim(P(2)), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    Risposta = "0|La pagina '" & P(2) & "' non è nell'atto " & P(3)
                ElseIf FileDi(Val(P(3))).Count <= 1 Then
                    Risposta = "0|L'atto deve avere almeno una pagina"
                Else
                    Directory.Delete(Path.GetDirectoryName(PercorsoDi(f("PathWeb"))), True)
                    File.Delete(Path.Combine(CartellaDoc(Val(P(3))), f("ID") & ".ini"))
                    Rinumera(FileDi(Val(P(3))))
                    Risposta = "1|"
                End If
            Case "DAMMIDATAFILESISCSIOPEPLUS"
                ' The date of the SIOPE+ plug-in the server gives (siopeplus\siscsiopeplus.exe), empty when it has none.
                Dim Plugin As String = Path.Combine(Radice, "siopeplus", "siscsiopeplus.exe")
                Risposta = If(File.Exists(Plugin), File.GetLastWriteTime(Plugin).ToString("dd/MM/yyyy"), "")
            Case "SCARICAFILESISCSIOPEPLUS", "SCARICAFILEFIRMAXADESNETDLL", "SCARICAFILEMICROSOFTXADESDLL", "SCARICAFILESIOPEPLUSXSLT"
                ' The SIOPE+ plug-in, its two signing libraries and its style sheet (siopeplus\).
                Dim Nome As String = New Dictionary(Of String, String) From {{"SCARICAFILESISCSIOPEPLUS", "siscsiopeplus.exe"}, {"SCARICAFILEFIRMAXADESNETDLL", "FirmaXadesNet.dll"},
                                                                            {"SCARICAFILEMICROSOFTXADESDLL", "Microsoft.Xades.dll"}, {"SCARICAFILESIOPEPLUSXSLT", "SiopePlus.xslt"}}(P(0))
                Dim PathFile As String = Path.Combine(Radice, "siopeplus", Nome)
                Risposta = If(File.Exists(PathFile), File.ReadAllBytes(PathFile), Nothing)
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>The lines of a "id|name" list, none when it is missing.</summary>
    Private Shared Function Righe(ByVal pPath As String) As String()
        Return If(File.Exists(pPath), File.ReadAllLines(pPath).Where(Function(r) Trim(r) <> "").ToArray(), New String() {})
    End Function

    ''' <summary>A document as a deed (documento.ini: Stato DEF or PROP, Organo, Anno, Numero, Data, Oggetto).</summary>
    Private Function DatiAtto(ByVal pIDDoc As Long) As Dictionary(Of String, String)
        Dim Atto As Dictionary(Of String, String) = LeggiIni(Path.Combine(CartellaDoc(pIDDoc), "documento.ini"), "Stato", "Organo", "Anno", "Numero", "Data", "Oggetto")
        Atto("ID") = CStr(pIDDoc)
        Return Atto
    End Function

    ''' <summary>Numbers the files 1, 2, 3 ... in the order given.</summary>
    Private Sub Rinumera(ByVal pFile As List(Of Dictionary(Of String, String)))
        For i As Integer = 0 To pFile.Count - 1
            ImpostaFile(pFile(i), "Progressivo", CStr(i + 1))
        Next
    End Sub

    ''' <summary>Sets one key of a file's .ini.</summary>
    Private Sub ImpostaFile(ByVal f As Dictionary(Of String, String), ByVal pChiave As String, ByVal pValore As String)
        Dim PathIni As String = Path.Combine(CartellaDoc(Val(f("IDDoc"))), f("ID") & ".ini")
        Dim Valori As Dictionary(Of String, String) = LeggiIni(PathIni)
        Valori(pChiave) = pValore
        ScriviIni(PathIni, Valori)
    End Sub

    ''' <summary>The fields of the document (campi.txt, "name|value"), names in capitals.</summary>
    Private Function CampiDoc(ByVal pIDDoc As Long) As Dictionary(Of String, String)
        Dim Valori As New Dictionary(Of String, String)
        Dim PathCampi As String = Path.Combine(CartellaDoc(pIDDoc), "campi.txt")
        If File.Exists(PathCampi) Then
            For Each Riga As String In File.ReadAllLines(PathCampi).Where(Function(r) InStr(r, "|") > 0)
                Valori(UCase(Trim(Split(Riga, "|", 2)(0)))) = Split(Riga, "|", 2)(1)
            Next
        End If
        Return Valori
    End Function

    Private Shared Function DestinatariDi(ByVal f As Dictionary(Of String, String)) As String()
        Return Split(f("Destinatari"), ";").Select(Function(d) Trim(d)).Where(Function(d) d <> "").ToArray()
    End Function

    ''' <summary>The text with each field that has a value in pValori set to it; pAggiornati counts them.</summary>
    Private Shared Function RiempiCampi(ByVal pTesto As String, ByVal pValori As Dictionary(Of String, String), ByRef pAggiornati As Integer) As String
        Dim n As Integer = 0
        Dim Testo As String = RegCampo.Replace(pTesto, Function(m)
                                                             If Not pValori.ContainsKey(UCase(m.Groups("nome").Value)) Then Return m.Value
                                                             n += 1
                                                             Return m.Value.Substring(0, m.Groups("valore").Index - m.Index) & pValori(UCase(m.Groups("nome").Value)) & ChrW(21)
                                                         End Function)
        pAggiornati = n
        Return Testo
    End Function

    ''' <summary>The PDF of a text as a file of the document, in place of one of the same name when pSostituisci; its id.</summary>
    Private Function ScriviPdf(ByVal pIDDoc As Long, ByVal pNome As String, ByVal pTesto As String, ByVal pSostituisci As Boolean, ByVal pTipoTesto As String) As String
        Dim Pdf As Dictionary(Of String, String) = If(pSostituisci, FileDi(pIDDoc).FirstOrDefault(Function(x) String.Equals(x("NomeFile"), pNome, StringComparison.OrdinalIgnoreCase)), Nothing)
        If Pdf Is Nothing Then Pdf = NuovoFile(pIDDoc, pNome, "A", pTipoTesto)
        OfficeStandIn.PdfFile.Scrivi(pTesto, PercorsoDi(Pdf("PathWeb")))
        Return Pdf("ID")
    End Function

    ''' <summary>A file's text, UTF-8 when it is valid UTF-8, else Latin-1 (as TalveTo's Word stand-in reads it).</summary>
    Private Shared Function LeggiTesto(ByVal pPath As String) As String
        Dim Byte_() As Byte = File.ReadAllBytes(pPath)
        Try
            Return New UTF8Encoding(False, True).GetString(Byte_)
        Catch ex As DecoderFallbackException
            Return Encoding.GetEncoding(28591).GetString(Byte_)
        End Try
    End Function

    Private Shared Sub ScriviTesto(ByVal pPath As String, ByVal pTesto As String)
        File.WriteAllText(pPath, pTesto, New UTF8Encoding(False))
    End Sub

End Class
