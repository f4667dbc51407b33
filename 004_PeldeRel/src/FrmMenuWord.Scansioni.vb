' Collects scanned files into the ListFileDoc list and uploads them through the web service, and
' also handles copying and pasting document files via the clipboard and showing XML files in the
' embedded browser. Files come either from a list of paths read from an .ini file in PathSiClient
' or from every file in a typed folder. Each list item carries its type as the image key and its
' full path in sub-item 1, and both upload routines read the path from there. The single-document
' upload registers each file with a request and then sends it, closing the document only when no
' upload failed. The folder upload sends each file directly, marks it "Ok" or "Ko", and moves sent
' files into an "Uploadati" folder.
Imports System.Collections.Specialized
Imports System.IO
Imports System.Xml

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the list from the .ini file, one path per line, keeping only lines that name an
    ''' existing file, then starts the upload at once if anything was listed.
    ''' </summary>
    Private Sub btnCaricaScansioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaricaScansioni.Click
        Dim NumItemCorr As Integer
        Dim NomeFileScan As Object
        Dim MioNomeFile As String
        Dim MioPathFile As String
        Dim TipoFile As String
        Dim MioErrLocFunzione As String = "" 'Errore Function Locale

        Try

            ' The image list must be attached before items are added, so that type keys such as
            ' "Pdf" or "Word" resolve to icons.
            ListFileDoc.SmallImageList = ImageList1 'Spinge il Passaggio dell'ImageList1 come SmallImageList all'interno della ListView ListFileDoc

            MioErrLocFunzione = "Test Esistenza File '" & PathSiClient & "\GartevexScanOutput.ini'"
            ' Dir returns an empty string when the file is missing; in that case the list is not
            ' cleared, and any items already in it stay and are uploaded below.
            If Dir(PathSiClient & "\GartevexScanOutput.ini", FileAttribute.Normal) <> "" Then

                MioErrLocFunzione = "Lettura File '" & PathSiClient & "\GartevexScanOutput.ini'"
                ListFileDoc.Items.Clear()
                ' The reader is held in an Object variable, so EndOfStream, ReadLine and Close are
                ' bound at run time.
                NomeFileScan = New System.IO.StreamReader(PathSiClient & "\GartevexScanOutput.ini")
                Do While Not NomeFileScan.EndOfStream
                    MioNomeFile = NomeFileScan.ReadLine
                    If Dir(MioNomeFile, FileAttribute.Normal) <> "" Then   'Scrittura dei File presenti sulla ListView

                        ' "altrofile" is the fallback key for any extension the Select does not
                        ' recognise.
                        TipoFile = "altrofile"
                        MioPathFile = EstensioneFile(MioNomeFile, True)
                        Select Case UCase(MioPathFile)
                            Case ".PDF"
                                TipoFile = "Pdf"
                            Case ".DOC", ".RTF"
                                TipoFile = "Word"
                            Case ".XLS"
                                TipoFile = "Excel"
                            Case ".XML"
                                TipoFile = "Xml"
                            Case ".HTM", ".HTML"
                                TipoFile = "Htm"
                            Case ".GIF", ".JPG", ".TIF", ".BMP"
                                TipoFile = "Image"
                            Case ".MSG", ".EML"
                                TipoFile = "Mail"
                            Case ".M7M"
                                TipoFile = "Tim eStamp"
                            Case Else
                                ' Catches extensions starting with .P7 of three or four
                                ' characters: ".P7M" gives Right 4 ".P7M", then Left 3 ".P7", so
                                ' it is a match; ".P7" alone also gives ".P7".
                                If Microsoft.VisualBasic.Left(Trim(Microsoft.VisualBasic.Right(UCase(MioPathFile), 4)), 3) = ".P7" Then
                                    TipoFile = "DigitalSign"
                                End If
                        End Select

                        ' The item has empty text and key, and only the type as its image key; the
                        ' path goes into the sub-item added next.
                        ListFileDoc.Items.Add("", "", TipoFile)
                        ' NumItemCorr matches the new item's index because the list was cleared
                        ' before the loop and the counter counts up from zero.
                        ListFileDoc.Items(NumItemCorr).SubItems.Add(MioNomeFile)
                        NumItemCorr = NumItemCorr + 1
                    End If
                Loop
                NomeFileScan.Close()
                NomeFileScan = Nothing
            End If
            ' The upload button is enabled even when the .ini file was missing.
            btnUploadScansioni.Enabled = True
            If ListFileDoc.Items.Count > 0 Then
                btnUploadScansioni_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnCaricaScansioni_Click", 0, MioErrLocFunzione)
        Finally
            ' Covers a failure part-way through reading; on the normal path the reader was already
            ' closed and set to Nothing, so this is skipped.
            If NomeFileScan IsNot Nothing Then NomeFileScan.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For each listed file that still exists, obtains a server reply carrying an ID and a target,
    ''' uploads the file with them, and closes the document if no error was flagged.
    ''' </summary>
    Private Sub btnUploadScansioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadScansioni.Click

        Dim TestoRisp As String
        Dim MioPathFile As String
        Dim MioOggWebServ As Object
        Dim MyArray() As String
        Dim I As Integer
        Dim ErroreInUpload As Boolean = False

        Dim MioErrLocFunzione As String = "" 'Errore Function Locale

        Try

            btnUploadScansioni.Enabled = False
            For I = 0 To ListFileDoc.Items.Count - 1
                MioPathFile = ListFileDoc.Items(I).SubItems(1).Text
                MioErrLocFunzione = "Test Esistenza '" & MioPathFile & "'"
                If Dir(MioPathFile, FileAttribute.Normal) <> "" Then
                    MioErrLocFunzione = "Inizializzazione WebService " & TipoProcedura
                    ' The web service is set up again for every file; if that returns Nothing, the
                    ' whole routine exits, the remaining files are skipped, and the document is
                    ' not closed.
                    MioOggWebServ = InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                    If MioOggWebServ Is Nothing Then
                        Exit Sub  'Si e' verificato un'errore
                    End If
                    MioErrLocFunzione = "Lancio Routine 'InsertNewDoc' WebService"

                    Dim StrInput As String
                    TestoRisp = ""
                    Try
                        ' Builds the request for the "INSERTNEWDOC" operation with the session,
                        ' the file name without its folder, the trimmed entity and environment
                        ' codes and the numeric document ID; the many trailing empty strings fill
                        ' the unused parameters.
                        StrInput = CreaXml("INSERTNEWDOC", IDSessionLogin, 0, NomeFileDaPercorso(MioPathFile, False), "A", 0, Trim(CodEnte), Trim(CodAmbiente), Val(IDDocumento), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        StrInput = CryptStringa(StrInput)
                        ' The first character of the encrypted text is dropped, and only the rest
                        ' is sent to GartevexConnecting.
                        StrInput = Microsoft.VisualBasic.Mid(StrInput, 2)
                        TestoRisp = MioOggWebServ.GartevexConnecting(StrInput, Nothing)
                    Catch ex As Exception
                        ' If the encrypted call fails, the older direct InsertNewDoc call is tried
                        ' only while today is on or before the fixed date literal (DateDiff in
                        ' days is zero or more); after that the file is just flagged as an error.
                        If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                            TestoRisp = MioOggWebServ.InsertNewDoc(IDSessionLogin, 0, NomeFileDaPercorso(MioPathFile, False), "A", 0, Trim(CodEnte), Trim(CodAmbiente), Val(IDDocumento))
                        Else
                            ErroreInUpload = True
                        End If
                    End Try

                    ' The reply is pipe-separated: for "1|57|abc", field 0 is 1, so UploadFile
                    ' gets "abc" (trimmed field 2) and 57 (field 1).
                    MyArray = Split(TestoRisp, "|", -1, CompareMethod.Text)

                    ' An empty reply splits into a single "" element whose Val is 0, so the file
                    ' is skipped here without being flagged as an error by this check.
                    If Val(MyArray(0)) = 1 Then
                        MioErrLocFunzione = "Upload File '" & MioPathFile & "'"
                        If UploadFile(Trim(MyArray(2)), Val(MyArray(1)), MioPathFile, 0, "A", True, False, "") = False Then
                            ErroreInUpload = True
                        End If
                    End If
                End If
            Next
            ' Closing through CmdChiudi_Click happens only when no file was flagged; a failed
            ' upload keeps the document open.
            If ErroreInUpload = False Then
                MioErrLocFunzione = "Chiusura Documento"
                CmdChiudi_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "btnUploadScansioni_Click", 0, MioErrLocFunzione)
        End Try
    End Sub

    ''' <summary>
    ''' When the folder box has text, rebuilds the list from the files directly inside that folder
    ''' (GetFiles does not search subfolders) and enables the multiple upload button if any were
    ''' found.
    ''' </summary>
    Private Sub txtCartellaScansioni_LostFocus(sender As Object, e As EventArgs) Handles txtCartellaScansioni.LostFocus

        Dim x As Integer
        Dim NumItemCorr As Integer
        Dim MyarrListaFile As Object()
        Dim TipoFile As String
        Dim NomeFilePiccoli As String

        Dim MioErrLocFunzione As String = "" 'Errore Function Locale

        Try

            If txtCartellaScansioni.Text <> "" Then
                ' The list is cleared whenever the box is not empty, even if the folder turns out
                ' not to exist.
                ListFileDoc.Items.Clear()
                ListFileDoc.SmallImageList = ImageList1 'Spinge il Passaggio dell'ImageList1 come SmallImageList all'interno della ListView ListFileDoc
                If Dir(txtCartellaScansioni.Text, FileAttribute.Directory) <> "" Then
                    ' The String array from GetFiles is stored in an Object array; for an empty
                    ' folder UBound is -1 and the loop does not run.
                    MyarrListaFile = System.IO.Directory.GetFiles(txtCartellaScansioni.Text)
                    For x = 0 To UBound(MyarrListaFile)   'Scrittura dei File presenti sulla ListView
                        TipoFile = "altrofile"
                        NomeFilePiccoli = EstensioneFile(MyarrListaFile(x), True)
                        Select Case UCase(NomeFilePiccoli)
                            Case ".PDF"
                                TipoFile = "Pdf"
                            Case ".DOC", ".RTF"
                                TipoFile = "Word"
                            Case ".XLS"
                                TipoFile = "Excel"
                            Case ".XML"
                                TipoFile = "Xml"
                            Case ".HTM", ".HTML"
                                TipoFile = "Htm"
                            Case ".GIF", ".JPG", ".TIF", ".BMP"
                                ' Image extensions get the "Tif" key here, while the .ini loader
                                ' uses "Image" for the same extensions.
                                TipoFile = "Tif"
                            Case ".MSG", ".EML"
                                TipoFile = "Mail"
                            Case ".M7M"
                                TipoFile = "Tim eStamp"
                            Case Else
                                If Microsoft.VisualBasic.Left(Trim(Microsoft.VisualBasic.Right(UCase(NomeFilePiccoli), 4)), 3) = ".P7" Then
                                    TipoFile = "DigitalSign"
                                End If
                        End Select
                        ListFileDoc.Items.Add("", "", TipoFile)
                        ListFileDoc.Items(NumItemCorr).SubItems.Add(MyarrListaFile(x))
                        NumItemCorr = NumItemCorr + 1
                    Next
                End If
            End If
            If ListFileDoc.Items.Count > 0 Then
                btnUploadScansioniMultiple.Enabled = True
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "btnUploadScansioni_Click", 0, MioErrLocFunzione)
        End Try
    End Sub

    Private Sub btnSfogliaCartellaScansioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfogliaCartellaScansioni.Click
        ' Re-runs the folder scan using the text already in the box; no folder dialog is shown.
        txtCartellaScansioni_LostFocus(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Uploads each listed file that still exists directly, marks its row "Ok" or "Ko", and moves
    ''' each sent file into an "Uploadati" folder.
    ''' </summary>
    Private Sub btnUploadScansioniMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadScansioniMultiple.Click

        Dim MioPathFile As String
        Dim I As Integer
        Dim ErroreCheSegnala As Boolean = False

        Dim MioErrLocFunzione As String = "" 'Errore Function Locale
        Dim CartellaUploadati As String = ""

        Try

            btnUploadScansioni.Enabled = False
            For I = 0 To ListFileDoc.Items.Count - 1
                MioPathFile = ListFileDoc.Items(I).SubItems(1).Text
                MioErrLocFunzione = "Test Esistenza '" & MioPathFile & "'"
                If Dir(MioPathFile, FileAttribute.Normal) <> "" Then
                    MioErrLocFunzione = "Inizializzazione WebService " & TipoProcedura
                    If InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs) Is Nothing Then
                        Exit Sub  'Si e' verificato un'errore
                    End If

                    MioErrLocFunzione = "UploadFileScansioniSuAmbienteProtetto File '" & MioPathFile & "'"
                    ' Unlike the single-document upload, no request is sent first: the target and
                    ' ID are empty and zero, and the file name is passed as the last argument.
                    If UploadFile("", 0, MioPathFile, 0, "", True, True, NomeFileDaPercorso(MioPathFile, False)) = True Then   'Il File e' stato Inviato
                        ListFileDoc.Items(I).ImageKey = "Ok"
                        'Sposta il File Inviato nella cartella Uploadati
                        Try
                            ' The destination is an "Uploadati" folder under the path
                            ' CartellaSuperiore returns for the file, created on first use.
                            CartellaUploadati = CartellaSuperiore(MioPathFile) & "\Uploadati"
                            If Dir(CartellaUploadati, vbDirectory) = "" Then
                                MkDir(CartellaUploadati)
                            End If
                            ' Copy then delete: if the copy fails the original stays in place, and
                            ' if Kill fails the file exists in both folders; either way the error
                            ' is shown and the loop goes on.
                            FileCopy(MioPathFile, CartellaUploadati & "\" & NomeFileDaPercorso(MioPathFile, False))
                            Kill(MioPathFile)
                        Catch ex As Exception
                            Call VisualizzaErrori(Me.Name, "btnUploadScansioniMultiple_Click", 0, "Spostamento File '" & MioPathFile & "'")
                        End Try
                    Else
                        ListFileDoc.Items(I).ImageKey = "Ko"
                        ErroreCheSegnala = True
                    End If
                End If
            Next
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "btnUploadScansioni_Click", 0, MioErrLocFunzione)
        End Try
    End Sub

    Private Sub btnCercaCodiceBarre_Click(sender As Object, e As EventArgs) Handles btnCercaCodiceBarre.Click
    End Sub

    ''' <summary>
    ''' Puts the selected document's file on the clipboard as a file drop list, first opening it if
    ''' it is not the one already loaded, so that LblPathFile holds its path.
    ''' </summary>
    Private Sub MenuCopia_Click(sender As Object, e As EventArgs) Handles MenuCopia.Click
        Dim MioIDFile As Long = 0
        Dim MioErrLocFunzione As String = "" 'Errore Function Locale
        Dim FileStessoWord As Boolean = False

        Try

            MioErrLocFunzione = "Chiusura Documenti Aperti"
            ' The selected row's sub-item 2 holds the file ID; if it matches IDDocFile, the file
            ' is already open and closing and reopening are skipped.
            If IDDocFile > 0 Then
                ' SelectedItems(0) throws when nothing is selected; the outer Catch reports it.
                If IDDocFile = Val(LstFile.SelectedItems(0).SubItems(2).Text) Then
                    FileStessoWord = True
                End If
            End If
            If FileStessoWord = False Then   'chiudo solo se e' un altro file
                ' Word is quit only for .DOC or .RTF files and Excel only for .XLS, before all
                ' open files are closed.
                If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text, False)) = ".DOC" Or UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text, False)) = ".RTF" Then
                    QuitWord()
                End If
                If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text, False)) = ".XLS" Then
                    QuitExcel()
                End If
                ChiudiTuttiFile()
                ' MioIDFile is still 0 here, so it always takes the ID from the selected row.
                If MioIDFile = 0 Then
                    MioIDFile = Val(LstFile.SelectedItems(0).SubItems(2).Text)
                End If
                ' A row with ID 0 cannot be opened, so the wait cursor is reset and nothing is
                ' copied.
                If MioIDFile = 0 Then : System.Windows.Forms.Application.UseWaitCursor = False : Exit Sub : End If
                ' Opening through the double-click handler is what sets LblPathFile, which is read
                ' right after.
                LstFile_DoubleClick(Nothing, Nothing)
            End If
            Dim fileListToCopy As New StringCollection()
            fileListToCopy.Add(LblPathFile.Text)
            Clipboard.SetFileDropList(fileListToCopy)
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "MenuCopia_Click", 0, MioErrLocFunzione)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the clipboard holds a file drop list with at least one entry.
    ''' </summary>
    Public Function ClipboardAreFilesCopied() As Boolean
        Dim isCopied As Boolean = False
        Dim files As New StringCollection
        If Clipboard.GetFileDropList IsNot Nothing AndAlso Clipboard.GetFileDropList.Count > 0 Then
            isCopied = True
        End If
        Return isCopied
    End Function

    ''' <summary>
    ''' Feeds each existing file path from the clipboard through the browse handler one at a time,
    ''' passing it via PathFileIncollato.
    ''' </summary>
    Private Sub MenuIncolla_Click(sender As Object, e As EventArgs) Handles MenuIncolla.Click
        Dim I As Integer
        Dim MioFiletoPaste As String
        Dim MyStringCollect As New StringCollection

        MyStringCollect = Clipboard.GetFileDropList
        ' Exits when the clipboard holds no file drop list.
        If MyStringCollect Is Nothing Then : Exit Sub : End If

        For I = 0 To MyStringCollect.Count - 1
            MioFiletoPaste = MyStringCollect.Item(I).ToString
            ' Paths that are not existing files, such as folders, are skipped.
            If Dir(MioFiletoPaste, FileAttribute.Normal) <> "" Then
                PathFileIncollato = MioFiletoPaste
                btnSfoglia_Click(Nothing, Nothing)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows an XML file in WebBrowser1, first by navigating to it directly and, if it does not
    ''' load with default settings, by reparsing it with looser settings and passing the result as a
    ''' stream.
    ''' </summary>
    Private Sub VediXML(ByVal MioNomeFile As String)

        Dim OggXml As New XmlDocument
        Dim myXmlReader As XmlReader
        Dim myXmlReaderSettings As XmlReaderSettings
        Dim myMemoryStream As MemoryStream

        Dim MioErrLocFunzione As String = "" 'Errore Function Locale
        Dim FileAperto As Boolean = False

        Try

            If Trim(MioNomeFile) <> "" Then
                MioErrLocFunzione = "Test Esistenza '" & MioNomeFile & "'"
                If Dir(MioNomeFile, FileAttribute.Normal) <> "" Then
                    MioErrLocFunzione = "Azzeramento WebBrowser"
                    ' The browser is set to a blank page and DoEvents runs so the blank page is
                    ' processed before the real content is loaded.
                    Me.WebBrowser1.Navigate("about:blank")
                    Me.WebBrowser1.Visible = True
                    System.Windows.Forms.Application.DoEvents()

                    FileAperto = False
                    MioErrLocFunzione = "Test Apertura File '" & MioNomeFile & "'"
                    Try
                        ' This load only tests whether the file parses with default settings; the
                        ' document is then discarded.
                        OggXml.Load(MioNomeFile)
                        FileAperto = True
                        OggXml = Nothing
                    Catch ex As Exception
                        FileAperto = False
                    End Try
                    If FileAperto = True Then
                        MioErrLocFunzione = "Apertura File '" & MioNomeFile & "'"
                        Me.WebBrowser1.Navigate(MioNomeFile)
                    Else
                        'Se non riesce ad Aprire il File Prova con Altri Settaggi
                        MioErrLocFunzione = "Settaggio Impostazioni di lettura XML"
                        OggXml = New XmlDocument()
                        myXmlReaderSettings = New XmlReaderSettings()
                        ' The second attempt allows a DTD and keeps comments and processing
                        ' instructions, while a Nothing resolver stops external DTDs and entities
                        ' from being fetched.
                        myXmlReaderSettings.ProhibitDtd = False
                        myXmlReaderSettings.IgnoreComments = False
                        myXmlReaderSettings.IgnoreProcessingInstructions = False
                        myXmlReaderSettings.XmlResolver = Nothing
                        MioErrLocFunzione = "Impostazione Oggetto XMLReader"
                        myXmlReader = XmlReader.Create(MioNomeFile, myXmlReaderSettings)
                        MioErrLocFunzione = "Apertura Oggetto XmlDocument"
                        Try
                            ' If the looser parse also fails, the browser is sent to the raw file
                            ' anyway and the routine ends.
                            OggXml.Load(myXmlReader)
                        Catch ex As Exception
                            MioErrLocFunzione = "Apertura File '" & MioNomeFile & "'"
                            Me.WebBrowser1.Navigate(MioNomeFile)
                            myXmlReader.Close()
                            myXmlReader = Nothing
                            OggXml = Nothing
                            Exit Sub
                        End Try
                        MioErrLocFunzione = "Caricamento Oggetto MemoryStream"
                        myMemoryStream = New MemoryStream()
                        ' The reparsed document is saved to memory, and ToArray copies the whole
                        ' buffer into a new stream for the browser, whatever Position is set to.
                        OggXml.Save(myMemoryStream)
                        myMemoryStream.Flush()
                        myMemoryStream.Position = 0
                        MioErrLocFunzione = "Visualizzazione File '" & MioNomeFile & "'"
                        Me.WebBrowser1.DocumentStream = New MemoryStream(myMemoryStream.ToArray())
                        System.Windows.Forms.Application.DoEvents()
                        myXmlReader.Close()
                        myXmlReader = Nothing
                        myMemoryStream.Close()
                        myMemoryStream = Nothing
                        OggXml = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "VediXML", 0, MioErrLocFunzione)
        End Try
    End Sub

End Class
