' Manages the office documents shown inside the form: it opens a base text, downloads it from the
' web service into the working temp folder, saves and closes Word or Excel documents, and shuts
' the office applications down. ApriTestoBase drives the opening path. It closes the open files,
' quits Word or Excel depending on the extension, gets a local copy from DownloadFile into
' PathFileAperto, swaps the form icon, then shows and activates the document. CloseWordDoc and
' CloseExcelDoc ask about unsaved changes and call SalvaFileDoc before closing. TipoOffice decides
' which prompts, automation calls and process names are used, and DescOperazione records the
' current step so the error handler reports where a failure happened.
Imports System.IO
Imports TalveTo

Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when wrd_CloseDocument succeeds; a cancelled prompt or an exception
    ''' returns False and leaves the document open.
    ''' </summary>
    Private Function CloseWordDoc(wrdDoc As Object) As Boolean
        Dim Ris As Boolean
        Dim DescOperazione As String = ""
        Try
            Ris = False
            DescOperazione = "Test se Documento in sola lettura"
            ' Read-only documents are flagged as saved first, so closing them never triggers the
            ' save question.
            If ClsOffice.wrd_IsDocReadOnly() Then ClsOffice.wrd_SetDocSaved(True)
            DescOperazione = "Test se Documento salvato"
            If Not ClsOffice.wrd_IsDocSaved Then
                Dim ValRisposta As Integer
                ' When TipoOffice is not 1, an unsaved document gets vbYes without a prompt, but
                ' the Select below is skipped too, so it goes straight to the close call without
                ' being saved here.
                If TipoOffice = 1 Then
                    ValRisposta = MsgBox("SI VOGLIONO SALVARE LE MODIFICHE EFFETTUATE AL TESTO " & wrdDoc.Name & "?", MsgBoxStyle.YesNoCancel, ProcPerMsg)
                Else
                    ValRisposta = vbYes
                End If

                If TipoOffice = 1 Then
                    ' MsgBox returns 6 for Yes and 7 for No. Yes saves through SalvaFileDoc, No
                    ' marks the document saved so the close does not ask again, and any other
                    ' answer returns False without closing.
                    Select Case ValRisposta
                        Case 6
                            DescOperazione = "Salvataggio Documento"
                            SalvaFileDoc()
                        Case 7
                            DescOperazione = "Impostazione Documento salvato"
                            wrdDoc.Saved = True
                        Case Else
                            Return Ris
                    End Select
                End If
            End If
            DescOperazione = "Chiusura Documento Aperto"
            Ris = ClsOffice.wrd_CloseDocument(GartevexTipoSalvataggio.EffettuaDomanda)
        Catch ex As Exception
            Ris = False
            VisualizzaErrori(Me.Name, "CloseWordDoc", 0, DescOperazione)
        End Try
        Return Ris
    End Function

    ''' <summary>
    ''' Same flow as CloseWordDoc for a workbook, except that the prompt runs for any TipoOffice
    ''' other than 2 and errors are reported without a step description.
    ''' </summary>
    Private Function CloseExcelDoc(ExcelWorkB As Object) As Boolean
        Dim Ris As Boolean
        Try
            Ris = False
            If TipoOffice <> 2 Then
                If Not ExcelWorkB.Saved Then
                    Dim ValRisposta As Integer
                    ValRisposta = MsgBox("SI VOGLIONO SALVARE LE MODIFICHE EFFETTUATE AL TESTO " & ExcelWorkB.Name & "?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)
                    ' 6 saves through SalvaFileDoc, 7 flags the workbook as saved, and any other
                    ' result returns False so the workbook stays open.
                    Select Case ValRisposta
                        Case 6
                            SalvaFileDoc()
                        Case 7
                            ExcelWorkB.Saved = True
                        Case Else
                            Return Ris
                    End Select
                End If
            End If
            Ris = ClsOffice.xls_CloseDocument(GartevexTipoSalvataggio.EffettuaDomanda)
        Catch ex As Exception
            Ris = False
            VisualizzaErrori(Me.Name, "CloseExcelDoc", 0, "")
        End Try
        Return Ris
    End Function

    ''' <summary>
    ''' Saves whichever document is visible, with PnlWord checked before PnlExcel; if neither panel
    ''' is visible, only AttivaDoc runs.
    ''' </summary>
    Private Sub SalvaFileDoc()
        Dim DescOperazione As String = ""
        Try
            Dim NomeFile As String = ""
            If PnlWord.Visible Then
                DescOperazione = "Controllo se Doc Aperto"
                If TipoOffice = 1 Then
                    ' With TipoOffice 1, the save is skipped when the Word server is not ready or
                    ' holds no documents, so no automation call is made against an empty instance.
                    If ClsOffice.GetServerStatus(ClsOffice.ObjWordApp) <> ServerStatus.ServerIsReady OrElse ClsOffice.ObjWordApp.Documents.Count = 0 Then
                        Exit Sub
                    End If
                End If

                DescOperazione = "Salvataggio Documento Word"
                If (Trim(NomeFile) <> "") Then
                    ClsOffice.wrd_SaveDocument(NomeFile, False)
                Else
                    ClsOffice.wrd_SaveDocument(Nothing, False)
                End If
            ElseIf PnlExcel.Visible Then
                If TipoOffice = 1 Then
                    DescOperazione = "Ricerca processo Excel"
                    ' The Excel process is looked up by the file name of PathFileAperto; only an
                    ' ID greater than zero is passed to Excel_TerminaEdit before the sheets are
                    ' counted and saved.
                    Dim IDProcesso As Integer = ModOffice.Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))
                    If IDProcesso > 0 Then
                        DescOperazione = "Termina Edit Excel"
                        ModOffice.Excel_TerminaEdit(IDProcesso)
                    End If
                End If
                DescOperazione = "Conta Fogli Excel"
                ' A workbook with zero sheets is not saved, and the early exit also skips
                ' AttivaExcel and AttivaDoc.
                If ClsOffice.xls_GetSheetsCount() = 0 Then Exit Sub
                DescOperazione = "Salvataggio Documento Excel"
                If (Trim(NomeFile) <> "") Then
                    If TipoOffice = 1 Then ClsOffice.ObjExcelApp.ActiveWorkbook.Activate()
                    ClsOffice.xls_SaveDocument(NomeFile)
                Else
                    If TipoOffice = 1 Then ClsOffice.ObjExcelApp.ActiveWorkbook.Activate()
                    ClsOffice.xls_SaveDocument(Nothing)
                End If
                AttivaExcel()
            End If
            AttivaDoc()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "SalvaFileDoc", 0, DescOperazione)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a local copy was obtained and PathFileAperto is not blank; if
    ''' ChiudiTuttiFile fails it returns False at once, before the cursor changes.
    ''' </summary>
    Private Function ApriTestoBase(pPathTestoBase As String) As Boolean
        Dim Ris As Boolean
        Dim DescOperazione As String = ""
        Try
            Ris = False
            DescOperazione = "Chiusura File Aperti"
            If Not ChiudiTuttiFile() Then Return Ris
            Me.Cursor = Cursors.WaitCursor
            ' The comparison is done in upper case. For "contratto.xlsx" the extension is neither
            ' .DOC nor .RTF, so Word is quit, and it is not .XLS, so Excel keeps running; for
            ' "lettera.doc" neither application is quit.
            If UCase(EstensioneFile(pPathTestoBase, False)) <> ".DOC" And UCase(EstensioneFile(pPathTestoBase, False)) <> ".RTF" Then
                DescOperazione = "Chiusura Word"
                QuitWord()
            End If
            If UCase(EstensioneFile(pPathTestoBase, False)) = ".XLS" Then
                DescOperazione = "Chiusura Excel"
                QuitExcel()
            End If

            DescOperazione = "Download File da Web"
            ' DownloadFile returns an empty string on failure. In that case VisualizzaFile is not
            ' called and PathTestoWEB is cleared, while the icon change and activation still run;
            ' the empty extension then falls to the default image.
            PathFileAperto = DownloadFile(pPathTestoBase)
            DescOperazione = "Impostazione Icona"
            Dim DescIcona As String = EstensioneFile(PathFileAperto, False)
            CambiaIconaTaskBar(DescIcona, "")
            If Trim(PathFileAperto) <> "" Then
                DescOperazione = "Apertura Documento"
                Call VisualizzaFile()
            Else
                PathTestoWEB = ""
            End If

            DescOperazione = "Attivazione Documento"
            Call AttivaDoc()

            DescOperazione = "Ricerca Campi Speciali"

            DescOperazione = "Resize FrmMenuWord"
            ' The resize handlers are called directly with Nothing arguments to force a relayout
            ' for the newly opened document.
            Call FrmTestiBase_Resize(Nothing, Nothing)
            Call FrmTestiBase_SizeChanged(Nothing, Nothing)
            Me.Cursor = Cursors.Default
            If Trim(PathFileAperto) <> "" Then Ris = True
        Catch ex As Exception
            Ris = False
            ' The cursor is also reset here, so an exception does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
            VisualizzaErrori(Me.Name, "ApriTestoBase", 0, DescOperazione)
        End Try
        Return Ris
    End Function

    ''' <summary>
    ''' Picks an ImageList1 image by extension, ignoring case, and turns it into the form icon.
    ''' ".p7m" matches no Case but contains ".P7", so it gets image 23, while ".txt" falls to image
    ''' 19. Errors are only logged.
    ''' </summary>
    Private Sub CambiaIconaTaskBar(Estensione As String, Optional ByVal Testo As String = "")
        Dim MyImg As Image
        Dim GHdlTask As IntPtr
        Dim objBitMap As Bitmap

        Try
            Estensione = UCase(Estensione)

            Select Case Estensione
                Case ".DOC", ".DOCX", ".RTF"
                    MyImg = ImageList1.Images(20)
                Case ".XLS", ".XLSX"
                    MyImg = ImageList1.Images(21)
                Case ".PDF"
                    MyImg = ImageList1.Images(18)
                Case ".XML"
                    MyImg = ImageList1.Images(24)
                Case Else
                    If InStr(Estensione, ".P7", vbTextCompare) > 0 Then
                        MyImg = ImageList1.Images(23)
                    Else
                        MyImg = ImageList1.Images(19)
                    End If
            End Select

            objBitMap = MyImg
            ' GetHicon creates an unmanaged icon handle. The Icon is cloned before DestroyIcon
            ' frees that handle in the Finally block, so the form keeps its own copy and the
            ' handle is released even if the assignment throws.
            GHdlTask = objBitMap.GetHicon()

            Try
                Me.Icon = CType(Icon.FromHandle(GHdlTask).Clone(), Icon)
            Finally
                DestroyIcon(GHdlTask)
            End Try
        Catch ex As Exception
            ScriviLogErrori(ex.Message, Err.Number, "CambioIconaTaskBar", True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The waiting panel is shown and DoEvents lets it paint before the blocking quit call. The
    ''' function returns True whenever no exception occurs, because the quit call's own result is
    ''' replaced.
    ''' </summary>
    Private Function QuitWord() As Boolean
        Dim Ris As Boolean
        Try
            lblAttesaCaricamento.Text = "Chiusura di Word in Corso...."
            PnlAttesa.Visible = True
            Application.DoEvents()
            Ris = ClsOffice.wrd_QuitApplication(GartevexTipoSalvataggio.EffettuaDomanda)
            ClsOffice.ObjWordApp = Nothing
            PnlWord.Visible = False
            PnlAttesa.Visible = False
            Application.DoEvents()
            Ris = True
        Catch ex As Exception
            Ris = False
            VisualizzaErrori(Me.Name, "QuitWord", 0, "")
        End Try
        Return Ris
    End Function

    ''' <summary>
    ''' Quits Excel through ClsOffice, then kills leftover spreadsheet processes that have no
    ''' window. It returns True whenever no exception occurs, whatever xls_QuitApplication returned.
    ''' </summary>
    Private Function QuitExcel() As Boolean
        Dim Ris As Boolean
        Dim DescOperazione As String = ""
        Try
            lblAttesaCaricamento.Text = "Chiusura di Excel in Corso...."
            PnlAttesa.Visible = True
            Application.DoEvents()
            DescOperazione = "Chiusura Excel"
            Ris = ClsOffice.xls_QuitApplication(GartevexTipoSalvataggio.EffettuaDomanda)
            ClsOffice.ObjExcelApp = Nothing
            Dim K As Integer
            Dim ProcessiExcel() As System.Diagnostics.Process
            DescOperazione = "Ricerca Processo Excel Appeso"
            ' TipoOffice 0 or 1 searches for EXCEL processes; any higher value searches for
            ' SOFFICE processes.
            If TipoOffice <= 1 Then
                ProcessiExcel = System.Diagnostics.Process.GetProcessesByName("EXCEL")
            Else
                ProcessiExcel = System.Diagnostics.Process.GetProcessesByName("SOFFICE")
            End If
            For K = 0 To ProcessiExcel.Length - 1
                ' Only processes whose main window title is blank are killed; instances that show
                ' a window are left running.
                If Trim(ProcessiExcel(K).MainWindowTitle) = "" Then
                    DescOperazione = "Chiusura Processo Excel Appeso"
                    ProcessiExcel(K).Kill()
                End If
            Next
            PnlExcel.Visible = False
            PnlAttesa.Visible = False
            Application.DoEvents()
            Ris = True
        Catch ex As Exception
            Ris = False
            VisualizzaErrori(Me.Name, "QuitExcel", 0, DescOperazione)
        End Try
        Return Ris
    End Function

    'SCARICA FILE 
    Private Function DownloadFile(pWebPathFile As String) As String
        ' Returns the local path of the copy in PathProceduraTempLavoro. It returns "" for blank
        ' input, for an existing copy that cannot be renamed, when no web service object is
        ' obtained, or on any error. The lists and the field panel are disabled after the blank
        ' check and re-enabled on every later return path.
        Dim Ris As String
        Dim ValRis As Byte()
        Dim ObjResult As Object
        Dim TipoAccesso As String = ""
        Dim Msg As String
        Dim PathFile As String
        Dim PathFileRename As String
        Dim DescOper As String = ""
        Try
            Ris = ""
            If Trim(pWebPathFile) = "" Then Return Ris

            DescOper = "Impostazione Parametri Iniziali"
            LstTestiBase.Enabled = False
            LstCampi.Enabled = False
            PnlCampi.Enabled = False
            Dim NomeFile As String = NomeFileDaPercorso(pWebPathFile, False)
            PathFile = PathProceduraTempLavoro & "\" & NomeFile
            DescOper = "Test Esistenza '" & PathFile & "'"
            ' An existing copy is renamed to its name plus ".REC" and a yyyyMMddHHmmss timestamp,
            ' so "a.doc" becomes "a.doc.REC" followed by fourteen digits. If the rename throws,
            ' the file is treated as open on this PC and the download is abandoned with an
            ' extension-specific message.
            If File.Exists(PathFile) Then
                DescOper = "Rinomina '" & NomeFileDaPercorso(PathFile, False) & "' in '" & NomeFileDaPercorso(PathFile, False) & ".REC" & Format(Now, "yyyyMMddHHmmss") & "'"
                PathFileRename = PathFile & ".REC" & Format(Now, "yyyyMMddHHmmss")
                Dim Errore As Boolean = False
                Try
                    Rename(PathFile, PathFileRename)
                Catch ex As Exception
                    Errore = True
                    ScriviLogErrori(ex.Message, Err.Number, DescOper, False, 0)
                End Try
                If Errore Then
                    Msg = "ATTENZIONE: Impossibile scaricare il file '" & NomeFileDaPercorso(pWebPathFile, False) & "'" & vbCr & vbCr & "Questo file risulta già aperto su questo PC"
                    Select Case Trim(UCase(EstensioneFile(PathFile, False)))
                        Case ".DOC", ".DOCX", ".RTF"
                            Msg = Msg & "; chiudere tutte le istanze di word e riprovare ad aprire il file dalla procedura Web!"
                        Case ".ODT"
                            Msg = Msg & "; chiudere tutte le istanze di open office e riprovare ad aprire il file dalla procedura Web!"
                        Case ".XLS", ".XLSX"
                            Msg = Msg & "; chiudere tutte le istanze di excel e riprovare ad aprire il file dalla procedura Web!"
                        Case Else
                            Msg = Msg & "; chiudere il file e provare a riaprirlo dalla procedura Web!"
                    End Select
                    MsgBox(Msg, MsgBoxStyle.Exclamation, ProcPerMsg)
                    LstTestiBase.Enabled = True
                    LstCampi.Enabled = True
                    PnlCampi.Enabled = True
                    Return Ris
                End If
            End If

            DescOper = "Inizializzazione WebService " & TipoProcedura
            lblAttesaCaricamento.Text = "DOWNLOAD IN CORSO.."
            lblAttesaDett.Text = NomeFile
            PnlAttesa.Visible = True
            Application.DoEvents()
            ObjResult = InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
            ' If InizializzaWebService returns Nothing, no file is written and the function
            ' returns an empty string.
            If Not ObjResult Is Nothing Then
                DescOper = "DownloadFile-Lavoro"
                TipoAccesso = "DownloadFile-Lavoro"
                lblAttesaDett.Text = NomeFile
                Application.DoEvents()
                Try
                    Dim Xml As String
                    ' The request is an XML string built by CreaXml and encrypted by CryptStringa;
                    ' its first character is dropped before it is sent through
                    ' GartevexConnecting_2, which returns the file bytes.
                    Xml = CreaXml("DOWNLOADFILESUAMBIENTELAVOROTEMP", IDSessionLogin, pWebPathFile, 0, Trim(CodEnte), Trim(CodAmbiente),
                                  , , , , , , , , , , , , , , , , , , , , , , , , )
                    Xml = CryptStringa(Xml)
                    Xml = Mid(Xml, 2)
                    ValRis = ObjResult.GartevexConnecting_2(Xml, Nothing)
                Catch ex As Exception
                    ' If that call throws, DownloadFileSuAmbienteLavoroTemp is tried as a fallback
                    ' only while DateDiff against the fixed cutoff is zero or positive, that is,
                    ' on or before that day.
                    If DateDiff("d", Now.Date, "01/03/2022") >= 0 Then
                        ValRis = ObjResult.DownloadFileSuAmbienteLavoroTemp(IDSessionLogin, pWebPathFile, 0, Trim(CodEnte), Trim(CodAmbiente))
                    End If
                End Try
                ObjResult = Nothing
                DescOper = "Salvataggio '" & PathFile & "'"
                TipoAccesso = "SaveFile"
                ' FileMode.Create truncates any file already at the path. Close runs in Finally,
                ' so the handle is released even if Write fails.
                Dim MyFileWriter = New FileStream(PathFile, FileMode.Create, FileAccess.ReadWrite)
                Try
                    MyFileWriter.Write(ValRis, 0, ValRis.Length)
                Finally
                    MyFileWriter.Close()
                End Try
                DescOper = "Test Esistenza '" & PathFile & "'"
                ' Success is confirmed by Dir finding the written file, not by the write call
                ' itself.
                If Dir(PathFile, FileAttribute.Normal) <> "" Then
                    Ris = PathFile
                End If
            End If
            DescOper = "Operazioni Finali"
            LstTestiBase.Enabled = True
            LstCampi.Enabled = True
            PnlCampi.Enabled = True
            ObjResult = Nothing
            PnlAttesa.Visible = False
            lblAttesaDett.Text = ""
            ValRis = Nothing
        Catch ex As Exception
            LstTestiBase.Enabled = True
            LstCampi.Enabled = True
            PnlCampi.Enabled = True
            PnlAttesa.Visible = False
            Ris = ""
            ' Failures during the web download are logged and shown as a download error naming the
            ' requested path; failures in any other step go to the generic error display with
            ' DescOper.
            If TipoAccesso = "DownloadFile-Lavoro" Or TipoAccesso = "DownloadFile-Lettura" Then
                ScriviLogErrori(ex.Message, Err.Number, DescOper, False, 0)
                MsgBox("ATTENZIONE: Errore durante il Download del File" + vbCr + vbCr + pWebPathFile, MsgBoxStyle.Information, ProcPerMsg)
            Else
                VisualizzaErrori(Me.Name, "DownloadFile", 0, DescOper)
            End If
        End Try
        Return Ris
    End Function

End Class
