' Lets the user sign a list of documents, either through a signing device or remote service driven
' from code, or by dragging, copying or importing files for an external signing application, and
' then hands the signed paths back to the caller. Before showing the form, the caller sets the
' public input fields to pipe-separated lists. Load turns those lists into ListFileDoc rows, and
' ImpostaForm picks the layout from global signing flags. A row counts as signed once column 6
' holds a signed path: FirmaFile writes it directly, or ControllaFileFirmati, polled through
' Timer1, writes it when it finds a new signed file on disk. Conferma collects column 6 into the
' Result fields, uploads them in bulk web mode, and sets PremutoConferma so that closing skips the
' warning.
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Security
Imports GartevexCrypt
Imports Microsoft.Win32
Imports System.Diagnostics

Partial Public Class frmFirmaEsterna
    ''' <summary>
    ''' Pipe-separated input lists read in Load. Entry q of each list describes the same document,
    ''' so the description and ID lists need at least as many entries as the path list.
    ''' </summary>
    Public FilePathDaFirmare As String
    Public FileDescrDaFirmare As String
    Public FileIDDaFirmare As String
    Public FileTipoDaFirmare As String
    ''' <summary>
    ''' When True, a row may be dragged whatever its extension, not only PDF, P7M or XML.
    ''' </summary>
    Public FirmaAllegatoVenere As Boolean
    ''' <summary>
    ''' Any value above zero selects remote signing when no device flag is set. FormClosing puts it
    ''' back to 0.
    ''' </summary>
    Public FirmaRemota As Integer
    ''' <summary>
    ''' When True, Load ticks ckMultiSelect so every row starts selected and the whole list is
    ''' handled at once.
    ''' </summary>
    Public ProponiFirmaMassiva As Boolean
    ''' <summary>
    ''' Outputs filled by cmdConferma_Click with paths, descriptions and IDs joined by "|" in row
    ''' order. Load clears them each time the form opens.
    ''' </summary>
    Public ResultPathFileFirmati As String
    Public ResultDescrFileFirmati As String
    Public ResultIDDocFileFirmati As String
    ''' <summary>
    ''' Bulk web mode: Shown builds the list from Parametri, the form stays on top, signed files are
    ''' uploaded on Conferma and the temporary folder is emptied on close.
    ''' </summary>
    Public FirmaMassivaDaWeb As Boolean
    ''' <summary>
    ''' Row data for bulk web mode, consumed once in Shown and then cleared.
    ''' </summary>
    Public Parametri As String
    Private LinkProceduraWEB As String = ""
    Private TipoProcedura As String = ""
    Private TipoFunzione As String = ""
    Private IDSessionLogin As String = ""
    Private CodEnte As String = ""
    Private CodAmbiente As String = ""
    Private RespLink As String = ""
    Private Firmatario As String = ""
    ''' <summary>
    ''' Folder under PathSiClient used in bulk web mode. FormClosing deletes every file found
    ''' beneath it.
    ''' </summary>
    Private PathFirmaMassivaTemp As String
    Private UserWs As String = ""
    Private PasswordWs As String = ""
    Private DragDropPathFileSelServer As String
    Private DragDropPathFileSelClient As String
    ''' <summary>
    ''' Time the form finished loading, as "dd/MM/yyyy HH:mm:ss". A signed file modified after this
    ''' instant counts as newly signed.
    ''' </summary>
    Private DataOraEntrata As String
    ''' <summary>
    ''' Set only on the EsciForm exit of cmdConferma_Click. While it is False, closing the form asks
    ''' the user for confirmation first.
    ''' </summary>
    Private PremutoConferma As Boolean
    ''' <summary>
    ''' True only in drag mode, as set by ImpostaForm. A left mouse press starts a drag only when
    ''' this is True.
    ''' </summary>
    Private FirmaConTrascinamento As Boolean
    ''' <summary>
    ''' Set after importing externally signed files. ControllaFileFirmati then compares each .p7m
    ''' date with column 7 instead of with DataOraEntrata.
    ''' </summary>
    Private ImportaTestoFirmato As Boolean

    Private Sub frmFirmaEsterna_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' Focus returns to the list on every activation, so keyboard selection works straight
            ' away.
            ListFileDoc.Focus()
        Catch ex As Exception
            ' Handlers here report exceptions through VisualizzaErrori, with the form and method
            ' name, instead of letting them propagate.
            VisualizzaErrori(Me.Name, "frmFirmaEsterna_Activated", 0, "")
        End Try
    End Sub

    Private Sub frmFirmaEsterna_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Starts unconfirmed, so closing before Conferma triggers the warning in FormClosing.
            PremutoConferma = False
            ListFileDoc.SmallImageList = ImageList1
            ResultPathFileFirmati = ""
            ResultDescrFileFirmati = ""
            ResultIDDocFileFirmati = ""

            ' In bulk web mode the list stays empty and the list, Conferma and import stay
            ' disabled here. Shown fills the list and enables the list and import.
            If FirmaMassivaDaWeb = True Then
                Me.TopMost = True

                ' The temporary folder is created when it is missing, so the bulk web code always
                ' finds it.
                PathFirmaMassivaTemp = (PathSiClient & "\FirmaMassivaTmp")

                If Not Directory.Exists(PathFirmaMassivaTemp) Then
                    Directory.CreateDirectory(PathFirmaMassivaTemp)
                End If

                ListFileDoc.Enabled = False
                cmdConferma.Enabled = False
                CmdImportaP7M.Enabled = False

                MnuRimuoviFile.Visible = True
            Else
                Me.TopMost = False
                LinkProceduraWEB = ""
                TipoProcedura = ""
                TipoFunzione = ""
                IDSessionLogin = ""
                CodEnte = ""
                CodAmbiente = ""
                RespLink = ""
                Firmatario = ""
                MnuRimuoviFile.Visible = False

                ' Each input list is split on "|", and the length of the path list decides how
                ' many rows are built.
                Dim ArrFilePathDaFirmare() As String = Split(FilePathDaFirmare, "|", , CompareMethod.Text)
                Dim ArrFileDescrDaFirmare() As String = Split(FileDescrDaFirmare, "|", , CompareMethod.Text)
                Dim ArrFileIDDaFirmare() As String = Split(FileIDDaFirmare, "|", , CompareMethod.Text)
                Dim ArrFileTipoDaFirmare() As String = Split(FileTipoDaFirmare, "|", , CompareMethod.Text)
                ListFileDoc.Items.Clear()
                ' For example, FilePathDaFirmare "a.pdf|b.doc" builds two rows, the first with
                ' icon key "Pdf" and the second with "Word".
                For q As Integer = 0 To UBound(ArrFilePathDaFirmare)
                    Dim mimetype As String = "Altro"
                    Dim DammiEstensionefile As String = EstensioneFile(ArrFilePathDaFirmare(q), True)
                    Dim DataFileStr As String
                    ' The upper-cased extension chooses the ImageList1 key used as the row icon.
                    ' Extensions not listed keep "Altro".
                    Select Case UCase(DammiEstensionefile)
                        Case ".DOC", ".RTF"
                            mimetype = "Word"
                        Case ".PDF"
                            mimetype = "Pdf"
                        Case ".HTM", ".HTML"
                            mimetype = "Htm"
                        Case ".XLS"
                            mimetype = "Excel"
                        Case ".XML"
                            mimetype = "Xml"
                        Case ".GIF", ".JPG", ".TIF", ".BMP"
                            mimetype = "Image"
                        Case ".MSG", ".EML"
                            mimetype = "Mail"
                        Case ".M7M"
                            mimetype = "Tim eStamp"
                        Case Else
                            ' Any other extension whose trimmed last four characters start with
                            ' ".P7", such as ".P7M" or ".P7S", gets the signed-document icon.
                            If Strings.Left(Trim(Strings.Right(UCase(DammiEstensionefile), 4)), 3) = ".P7" Then
                                mimetype = "DigitalSign"
                            End If
                    End Select

                    ' Row layout: the item text is the description, then 1 = file name, 2 =
                    ' current path, 3 = document ID, 4 = type, 5 = status, 6 = signed path, 7 =
                    ' file date and 8 = empty. The rest of the form reads these columns by index,
                    ' so the order of the adds below must stay as it is.
                    ListFileDoc.Items.Add("", ArrFileDescrDaFirmare(q), mimetype)
                    ListFileDoc.Items(q).SubItems.Add(NomeFileDaPercorso(ArrFilePathDaFirmare(q), False))
                    ListFileDoc.Items(q).SubItems.Add(ArrFilePathDaFirmare(q))
                    ListFileDoc.Items(q).SubItems.Add(ArrFileIDDaFirmare(q))

                    ' The type list may be shorter than the path list, and missing entries become
                    ' empty strings.
                    If UBound(ArrFileTipoDaFirmare) >= q Then
                        ListFileDoc.Items(q).SubItems.Add(ArrFileTipoDaFirmare(q))
                    Else
                        ListFileDoc.Items(q).SubItems.Add("")
                    End If


                    ' Column 5 shows the drag prompt only when no device or remote mode is active.
                    If FirmaConDigitalSign = True Or FirmaConElmeNia = True Or FirmaConWindows = True Or FirmaRemota > 0 Then
                        ListFileDoc.Items(q).SubItems.Add("")
                    Else
                        ListFileDoc.Items(q).SubItems.Add("trascina e firma..")
                    End If

                    ' Column 6 stays empty until the row is signed. cmdConferma_Click treats an
                    ' empty column 6 as an unsigned row.
                    ListFileDoc.Items(q).SubItems.Add("")

                    ' Column 7 keeps the file's last-modified time, or the current time if none
                    ' can be read. Import mode spots a replaced .p7m by a change from this value.
                    DataFileStr = LeggiDataFile(ArrFilePathDaFirmare(q), True)
                    If IsDate(DataFileStr) Then : DataFileStr = Format(CDate(DataFileStr), "dd/MM/yyyy HH:mm:ss")
                    Else : DataFileStr = Format(Now, "dd/MM/yyyy HH:mm:ss")
                    End If
                    ListFileDoc.Items(q).SubItems.Add(DataFileStr)
                    ListFileDoc.Items(q).SubItems.Add("")


                    ' Every built row starts selected.
                    ListFileDoc.Items(q).Selected = True
                Next
            End If

            ' The first global flag that is set wins: the three device flags in order, then
            ' remote. Only when none is set does drag mode apply, and it also launches the
            ' external signing application.
            If FirmaConDigitalSign = True Then
                ImpostaForm("DigitalSign")
            ElseIf FirmaConElmeNia = True Then
                ImpostaForm("Elmenia")
            ElseIf FirmaConWindows = True Then
                ImpostaForm("Windows")
            ElseIf FirmaRemota > 0 Then
                ImpostaForm("Remota")
            Else
                ImpostaForm("Trascinamento")
                LanciaDike6()
            End If

            ' Without a bulk proposal, the first row gets selection and focus. With one,
            ' ckMultiSelect is ticked and its handler is called directly, so every row is selected
            ' even if the tick raised no event.
            If ListFileDoc.Items.Count > 0 And Not ProponiFirmaMassiva Then
                ListFileDoc.Items(0).Selected = True
                ListFileDoc.Items(0).Focused = True
            End If
            If ProponiFirmaMassiva Then
                ckMultiSelect.Checked = True
                ckMultiSelect_CheckedChanged(Nothing, Nothing)
            End If
            ListFileDoc.Focus()

            ' Conferma starts enabled only in the three device modes. Otherwise it stays disabled
            ' until ControllaFileFirmati finds a signed file.
            If FirmaConDigitalSign = True Or FirmaConElmeNia = True Or FirmaConWindows = True Then
                cmdConferma.Enabled = True
            Else : cmdConferma.Enabled = False
            End If

            ' Taken after the list is built, so files already on disk before this moment are not
            ' treated as newly signed.
            DataOraEntrata = Format(Now, "dd/MM/yyyy HH:mm:ss")
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "frmFirmaEsterna_Load", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Each call first restores the shared layout and clears drag and import mode, then applies the
    ''' chosen mode, with unknown names falling to drag mode. Calling it again therefore discards an
    ''' earlier import state.
    ''' </summary>
    Private Sub ImpostaForm(pTipoFirma As String)
        Try
            ToolTip1.SetToolTip(ListFileDoc, "")
            ListFileDoc.ContextMenuStrip = Nothing
            FirmaConTrascinamento = False
            ImportaTestoFirmato = False
            PnlTitolo.Height = 84
            LblInfo.Visible = True
            ListFileDoc.Top = 95
            CmdImportaP7M.Visible = True
            ListFileDoc.ContextMenuStrip = MnuLista
            cmdConferma.Image = My.Resources.OkNew
            cmdConferma.Text = "     Conferma"
            cmdConferma.ImageAlign = ContentAlignment.BottomLeft

            ' The three device modes and remote mode share the short list, the visible status bar
            ' and a "Firma Documento" button. They differ only in titles, notes and window
            ' caption.
            Select Case UCase(Trim(pTipoFirma))
                Case "DIGITALSIGN"
                    LblTitolo.Text = "Firma Mediante DigitalSign"
                    LblInfo.Text = "Attenzione: accertarsi che la chiavetta/smartcard sia inserita e che Digital Sign Pro" & Chr(13) & Chr(10) & "sia installato e registrato"
                    LblInfo.Height = 29
                    LblInfo2.Visible = False
                    ckMultiSelect.Visible = False
                    Me.HelpButton = False
                    ListFileDoc.Height = 146
                    PnlDownloadDike.Visible = False
                    StatusBar.Visible = True
                    LblStato.Text = ""
                    PnlPulsanti.Top = 246
                    ToolTip1.SetToolTip(ListFileDoc, "Premi il tasto conferma per firmare oppure clicca con il tasto destro per poter copiare il file")
                    cmdConferma.Image = ImageList2.Images.Item("Firma")
                    cmdConferma.Text = "     Firma Documento"
                    cmdConferma.ImageAlign = ContentAlignment.MiddleLeft
                    Me.Text = "Firma con DigitalSign"
                Case "ELMENIA"
                    LblTitolo.Text = "Firma Mediante i Componenti ElmeNia"
                    LblInfo.Text = "Attenzione: accertarsi che la chiavetta/smartcard sia inserita e che i componenti siano stati installati"
                    LblInfo2.Visible = False
                    ckMultiSelect.Visible = False
                    Me.HelpButton = False
                    ListFileDoc.Height = 146
                    PnlDownloadDike.Visible = False
                    StatusBar.Visible = True
                    LblStato.Text = ""
                    PnlPulsanti.Top = 246
                    ToolTip1.SetToolTip(ListFileDoc, "Premi il tasto conferma per firmare oppure clicca con il tasto destro per poter copiare il file")
                    cmdConferma.Image = ImageList2.Images.Item("Firma")
                    cmdConferma.Text = "     Firma Documento"
                    cmdConferma.ImageAlign = ContentAlignment.MiddleLeft
                    Me.Text = "Firma con Elmenia"
                Case "WINDOWS"
                    LblTitolo.Text = "Firma Mediante la videata di Windows"
                    LblInfo.Text = "Attenzione: accertarsi che la chiavetta/smartcard sia inserita"
                    LblInfo2.Visible = False
                    ckMultiSelect.Visible = False
                    Me.HelpButton = False
                    ListFileDoc.Height = 146
                    PnlDownloadDike.Visible = False
                    StatusBar.Visible = True
                    LblStato.Text = ""
                    PnlPulsanti.Top = 246
                    ToolTip1.SetToolTip(ListFileDoc, "Premi il tasto conferma per firmare oppure clicca con il tasto destro per poter copiare il file")
                    cmdConferma.Image = ImageList2.Images.Item("Firma")
                    cmdConferma.Text = "     Firma Documento"
                    cmdConferma.ImageAlign = ContentAlignment.MiddleLeft
                    Me.Text = "Firma con Windows"
                Case "REMOTA"
                    LblTitolo.Text = "Firma Mediante la firma remota di Aruba"
                    LblInfo.Text = "Verranno richieste le credenziali del firmatario e l'OTP"
                    LblInfo2.Visible = False
                    ckMultiSelect.Visible = False
                    Me.HelpButton = False
                    ListFileDoc.Height = 146
                    PnlDownloadDike.Visible = False
                    StatusBar.Visible = True
                    LblStato.Text = ""
                    PnlPulsanti.Top = 246
                    ToolTip1.SetToolTip(ListFileDoc, "Premi il tasto conferma per firmare oppure clicca con il tasto destro per poter copiare il file")
                    cmdConferma.Image = ImageList2.Images.Item("Firma")
                    cmdConferma.Text = "     Firma Documento"
                    cmdConferma.ImageAlign = ContentAlignment.MiddleLeft
                    Me.Text = "Firma con Firma Remota Aruba"
                Case Else
                    ' Drag mode uses a taller list, hides the status bar, and shows the
                    ' multi-select box and the help button that opens the drag guide.
                    FirmaConTrascinamento = True
                    LblTitolo.Text = "Firma Trascinando il Testo su Dike GoSign, ArubaSign, ..."
                    LblInfo.Text = "Attenzione: per una firma ottimale selezionare Firma Cades su Dike"
                    LblInfo2.Visible = True
                    ckMultiSelect.Visible = True
                    Me.HelpButton = True
                    ListFileDoc.Height = 156
                    PnlDownloadDike.Visible = False
                    StatusBar.Visible = False
                    PnlPulsanti.Top = 257
                    ListFileDoc.ContextMenuStrip = MnuLista
                    ToolTip1.SetToolTip(ListFileDoc, "Trascina il file su Dike oppure clicca con il tasto destro per poter copiare il file")
                    Me.Text = "Firma con Dike"
            End Select

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ImpostaForm", 0, "")
        End Try

    End Sub

    ''' <summary>
    ''' Starts the first external signing application that a lookup finds and returns at once. The
    ''' download panel stays visible only when neither lookup returns a path.
    ''' </summary>
    Private Sub LanciaDike6()
        Dim NomeDike As String
        Dim PathArubaSign As String
        Dim TracciaOperazione As String = ""

        Try

            ' TracciaOperazione records the current step, so an error report says which lookup or
            ' launch failed.
            TracciaOperazione = "Ricerca Aruba Sign"
            PathArubaSign = DammiPathArubaSign()
            If Trim(PathArubaSign) <> "" Then
                TracciaOperazione = "Apertura '" & PathArubaSign & "'"
                PnlDownloadDike.Visible = False
                System.Diagnostics.Process.Start(PathArubaSign)
                ' Once the first application has started, the second lookup is skipped.
                Exit Sub
            Else
                PnlDownloadDike.Visible = True
            End If

            TracciaOperazione = "Ricerca Dike GoSign"
            NomeDike = DammiPathDike()
            If Trim(NomeDike) <> "" Then
                TracciaOperazione = "Apertura '" & NomeDike & "'"
                PnlDownloadDike.Visible = False
                System.Diagnostics.Process.Start(NomeDike)
            Else
                PnlDownloadDike.Visible = True
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LanciaDike6", 0, TracciaOperazione)
        End Try

    End Sub

    Private Sub cmdEsci_Click(sender As System.Object, e As System.EventArgs) Handles cmdEsci.Click
        Try
            ' Close goes through FormClosing, which asks for confirmation unless Conferma was
            ' pressed.
            Me.Close()
            Exit Sub
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdEsci_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' In device and remote modes this first signs every row through FirmaFile; in drag or import
    ''' mode it only collects what ControllaFileFirmati found. Each early exit restores the buttons,
    ''' cursor and wait panel itself, because only the EsciForm path closes the form.
    ''' </summary>
    Private Sub cmdConferma_Click(sender As System.Object, e As System.EventArgs) Handles cmdConferma.Click
        Try
            Dim q As Integer
            Dim Messaggio As String
            Dim falliFirmati As Boolean

            ' Polling stops here, so ControllaFileFirmati cannot run in the middle of signing.
            Timer1.Enabled = False
            cmdConferma.Enabled = False
            CmdImportaP7M.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            PnlAttesa.Visible = True
            lblAttesaCaricamento.Text = "Firma digitale in corso..."

            ' FirmaFile runs only when neither drag mode nor import mode is active.
            If FirmaConTrascinamento = False And ImportaTestoFirmato = False Then
                LblStato.Text = ""
                ' DoEvents lets the cleared status and the wait panel paint before the modal
                ' prompt appears.
                Application.DoEvents()

                ' An empty list jumps to EsciForm, which still marks the form confirmed and closes
                ' it with empty results.
                If ListFileDoc.Items.Count = 0 Then
                    MsgBox("Selezionare almeno un file da Firmare!", MsgBoxStyle.Exclamation, ProcPerMsg)
                    GoTo EsciForm
                Else
                    If ListFileDoc.Items.Count = 1 Then
                        Messaggio = "Si vuole apporre la firma digitale sul file selezionato?"
                    Else
                        Messaggio = "Si vuole apporre la firma digitale sui " & ListFileDoc.Items.Count & " file selezionati?"
                    End If
                End If

                If MsgBox(Messaggio, MsgBoxStyle.YesNo + MsgBoxStyle.Question, ProcPerMsg) = MsgBoxResult.Yes Then
                    If FirmaFile() = False Then
                        ' A cancelled login only re-enables the buttons and leaves the rows as
                        ' they are, so the user can try again.
                        If SmartCard_AnnullaLogin = True Then
                            cmdConferma.Enabled = True
                            CmdImportaP7M.Enabled = True
                            Me.Cursor = Cursors.Default
                            PnlAttesa.Visible = False
                            lblAttesaCaricamento.Text = "Firma digitale terminata."
                            Exit Sub
                        Else
                            ' Any other failure switches the form to drag mode. Rows with no
                            ' status get the drag prompt, and the external application is
                            ' launched.
                            MsgBox("Firma del documento Fallita!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "È comunque possibile firmare con il trascinamento o tramite firma esterna", MsgBoxStyle.Exclamation, ProcPerMsg)
                            ' With several rows, this first gives the rows FirmaFile had already
                            ' signed their time in column 5, so the loop below leaves them without
                            ' the drag prompt.
                            If ListFileDoc.Items.Count > 1 Then : ControllaFileFirmati()
                            End If
                            For q = 0 To ListFileDoc.Items.Count - 1
                                If ListFileDoc.Items(q).SubItems(5).Text = "" Then : ListFileDoc.Items(q).SubItems(5).Text = "trascina e firma.."
                                End If
                            Next
                            ImpostaForm("Trascinamento")
                            LanciaDike6()
                            ' Conferma stays disabled until ControllaFileFirmati finds a signed
                            ' file.
                            cmdConferma.Enabled = False
                            CmdImportaP7M.Enabled = True
                            Me.Cursor = Cursors.Default
                            PnlAttesa.Visible = False
                            lblAttesaCaricamento.Text = "Firma digitale terminata."
                            Exit Sub
                        End If
                    End If
                Else
                    cmdConferma.Enabled = True
                    CmdImportaP7M.Enabled = True
                    Me.Cursor = Cursors.Default
                    PnlAttesa.Visible = False
                    lblAttesaCaricamento.Text = "Firma digitale terminata."
                    Exit Sub
                End If
            End If

            ' A last scan catches files signed outside the form just before confirming, and it
            ' re-arms Timer1 if it finds nothing new.
            ControllaFileFirmati()

            ResultPathFileFirmati = ""
            ResultDescrFileFirmati = ""
            ResultIDDocFileFirmati = ""

            ' In multi-select or bulk web mode, only rows with a non-empty column 6 are joined, in
            ' order. For example, if rows 1 and 3 of three are signed, the result is "p1|p3" and
            ' falliFirmati becomes True.
            If ckMultiSelect.Checked = True Or FirmaMassivaDaWeb = True Then
                falliFirmati = False
                For q = 0 To ListFileDoc.Items.Count - 1
                    If ListFileDoc.Items(q).SubItems(6).Text <> "" Then
                        If ResultPathFileFirmati = "" Then
                            ResultPathFileFirmati = ListFileDoc.Items(q).SubItems(6).Text
                            ResultDescrFileFirmati = ListFileDoc.Items(q).Text
                            ResultIDDocFileFirmati = ListFileDoc.Items(q).SubItems(3).Text
                        Else
                            ResultPathFileFirmati &= "|" & ListFileDoc.Items(q).SubItems(6).Text
                            ResultDescrFileFirmati &= "|" & ListFileDoc.Items(q).Text
                            ResultIDDocFileFirmati &= "|" & ListFileDoc.Items(q).SubItems(3).Text
                        End If
                    Else
                        falliFirmati = True
                    End If
                Next

                ' Bulk web mode warns about unsigned rows. Answering No resumes polling in drag or
                ' import mode and leaves the form open.
                If FirmaMassivaDaWeb = True Then
                    If (falliFirmati = True) Then
                        If (MsgBox("Attenzione!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Non tutti i documenti sono stati firmati!" &
                                                     Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Si desidera continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, ProcPerMsg) = MsgBoxResult.No) Then
                            If FirmaConTrascinamento = True Or ImportaTestoFirmato = True Then
                                Timer1.Start()
                            End If
                            cmdConferma.Enabled = True
                            CmdImportaP7M.Enabled = True
                            Me.Cursor = Cursors.Default
                            PnlAttesa.Visible = False
                            lblAttesaCaricamento.Text = "Firma digitale terminata."
                            Me.Cursor = Cursors.Default
                            PnlAttesa.Visible = False
                            lblAttesaCaricamento.Text = "Firma digitale terminata."
                            Me.Cursor = Cursors.Default
                            PnlAttesa.Visible = False
                            lblAttesaCaricamento.Text = "Firma digitale terminata."
                            Exit Sub
                        End If
                    End If

                    ' A failed upload keeps the form open with polling resumed, so the user can
                    ' confirm again.
                    If UploadFileFirmati() = False Then
                        If FirmaConTrascinamento = True Or ImportaTestoFirmato = True Then
                            Timer1.Start()
                        End If
                        cmdConferma.Enabled = True
                        CmdImportaP7M.Enabled = True
                        Me.Cursor = Cursors.Default
                        PnlAttesa.Visible = False
                        lblAttesaCaricamento.Text = "Firma digitale terminata."
                        Me.Cursor = Cursors.Default
                        PnlAttesa.Visible = False
                        lblAttesaCaricamento.Text = "Firma digitale terminata."
                        Exit Sub
                    End If

                    MsgBox("Operazione di Firma Completata!", MsgBoxStyle.Information, ProcPerMsg)
                End If
            Else
                ' Otherwise every row is joined, signed or not, so an unsigned row leaves an empty
                ' slot between separators. ResultIDDocFileFirmati is overwritten on each row and
                ' ends with the last row's ID.
                For q = 0 To ListFileDoc.Items.Count - 1
                    If q > 0 Then
                        ResultPathFileFirmati &= "|"
                    End If
                    ResultPathFileFirmati &= ListFileDoc.Items(q).SubItems(6).Text
                    ResultIDDocFileFirmati = ListFileDoc.Items(q).SubItems(3).Text
                Next
            End If
' PremutoConferma is set before Close, so FormClosing skips its warning.
EsciForm:
            cmdConferma.Enabled = True
            CmdImportaP7M.Enabled = True
            PremutoConferma = True
            Me.Cursor = Cursors.Default
            PnlAttesa.Visible = False
            lblAttesaCaricamento.Text = "Firma digitale terminata."
            Me.Close()

        Catch ex As Exception
            ' An exception re-enables the buttons but leaves the form open.
            cmdConferma.Enabled = True
            CmdImportaP7M.Enabled = True

            VisualizzaErrori(Me.Name, "cmdConferma_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a file drag of the selected rows toward the external signing application. This
    ''' happens only for the left button and only in drag mode.
    ''' </summary>
    Private Sub ListFileDoc_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListFileDoc.MouseDown
        Dim PathFileSel As String = ""

        Dim q As Integer
        Dim DatiDrag As DataObject
        Dim listaFile As Specialized.StringCollection

        Try
            Dim DDD As Boolean
            If e.Button = Windows.Forms.MouseButtons.Left Then

                If FirmaConTrascinamento = False Then
                    Exit Sub
                End If

                PathFileSel = "Controllo Doc Selezionati"
                ' With nothing selected, SelectedItems(0) throws, and the inner Catch ends the
                ' handler without a message.
                Try
                    If ListFileDoc.SelectedItems(0).SubItems(2).Text = "" Then DDD = True
                Catch ex As Exception
                    Exit Sub
                End Try

                If ListFileDoc.Items.Count > 0 Then
                    ' A row whose path column reads "Firma esterna" is never dragged.
                    If ListFileDoc.SelectedItems(0).SubItems(2).Text = "Firma esterna" Then
                        Exit Sub
                    End If

                    PathFileSel = "Controllo Estensione Doc Selezionati"
                    ' Only PDF, P7M and XML files may be dragged unless FirmaAllegatoVenere allows
                    ' every type. The check looks only at the first selected row, even when
                    ' several are selected.
                    If (UCase(EstensioneFile((ListFileDoc.SelectedItems(0).SubItems(2).Text), False)) = ".PDF") Or (UCase(EstensioneFile(ListFileDoc.SelectedItems(0).SubItems(2).Text, True)) = ".P7M") Or UCase(EstensioneFile(ListFileDoc.SelectedItems(0).SubItems(2).Text, True)) = ".XML" Or FirmaAllegatoVenere = True Then

                        DatiDrag = New DataObject()
                        listaFile = New System.Collections.Specialized.StringCollection()

                        PathFileSel = "Imposto Drag&Drop"

                        ' With multi-select ticked, every selected row goes into the drop list;
                        ' otherwise only the first selected row does.
                        If ckMultiSelect.Checked = True Then
                            q = 0
                            For q = 0 To ListFileDoc.Items.Count - 1
                                If ListFileDoc.Items(q).Selected = True Then
                                    listaFile.Add(ListFileDoc.Items(q).SubItems(2).Text.ToString())
                                End If
                            Next
                            DatiDrag.SetFileDropList(listaFile)
                        Else
                            listaFile.Add(ListFileDoc.SelectedItems(0).SubItems(2).Text.ToString())
                            DatiDrag.SetFileDropList(listaFile)

                        End If

                        ' DoDragDrop returns only when the drop ends. Polling then starts, to
                        ' notice the signed file the application writes next to the original.
                        ListFileDoc.DoDragDrop(DatiDrag, DragDropEffects.All)

                        Timer1.Enabled = True
                    End If

                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ListFileDoc_MouseDown", 0, PathFileSel)

        End Try
    End Sub

    ''' <summary>
    ''' Each tick disables the timer before scanning, and ControllaFileFirmati re-enables it only
    ''' while nothing has changed, so scans never overlap.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            Timer1.Enabled = False
            ControllaFileFirmati()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "Timer1_Tick", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks each row's file on disk for a signed version. When one is found, it points columns 1,
    ''' 2 and 6 at that file, writes the signing time in column 5 and sets the signed icon. A find
    ''' enables Conferma, except in bulk web mode outside drag mode.
    ''' </summary>
    Private Sub ControllaFileFirmati()
        Dim PathFileFirmatoEst As String = ""
        Dim PathFileFirmatoAuto As String
        Dim BlnUscita As Boolean
        Dim FileCambiati As Boolean
        Dim DataFileEntrata As String
        Dim PathFilePadesNew As String = ""

        Dim PathFileRastroTrace As String = ""
        Dim q As Integer

        Try
            For q = 0 To ListFileDoc.Items.Count - 1
                BlnUscita = False
                ' A row already pointing at a .p7m counts as signed in any of the three cases
                ' checked below.
                If LCase(Strings.Right(ListFileDoc.Items(q).SubItems(2).Text, 4)) = ".p7m" Then
                    PathFileFirmatoAuto = ListFileDoc.Items(q).SubItems(2).Text

                    PathFileRastroTrace = "Test Esistenza '" & PathFileFirmatoAuto & "'"
                    If Dir((PathFileFirmatoAuto)) <> "" Then
                        PathFileRastroTrace = "Lettura Data Ultima modifica di '" & PathFileFirmatoAuto & "'"
                        DataFileEntrata = LeggiDataFile(PathFileFirmatoAuto, True)
                        ' Case 1, outside import mode: the .p7m was modified after the form
                        ' finished loading.
                        If DateDiff("s", DataOraEntrata, DataFileEntrata) > 0 And ImportaTestoFirmato = False Then
                            BlnUscita = True : FileCambiati = True
                            If FirmaMassivaDaWeb = False Or FirmaConTrascinamento = True Then : cmdConferma.Enabled = True
                            End If
                        Else
                            ' Case 2, in import mode: its date differs from column 7 by at least a
                            ' second, meaning an imported copy replaced it.
                            If DateDiff("s", ListFileDoc.Items(q).SubItems(7).Text, DataFileEntrata) <> 0 And ImportaTestoFirmato = True Then
                                BlnUscita = True : FileCambiati = True
                                If FirmaMassivaDaWeb = False Or FirmaConTrascinamento = True Then : cmdConferma.Enabled = True
                                End If
                            Else
                                ' Case 3 looks for a further copy, either with ".P7M" appended or
                                ' matching a pattern with "(*)" before the extension, so Dir can
                                ' find a numbered copy. Dir returns only the file name, so the
                                ' folder is put back in front.
                                PathFileFirmatoEst = PathFileFirmatoAuto & ".P7M"
                                PathFileRastroTrace = "Test Esistenza '" & PathFileFirmatoEst & "'"
                                If Dir(PathFileFirmatoEst) = "" Then
                                    PathFileFirmatoEst = CartellaSuperiore(PathFileFirmatoAuto) & "\" & NomeFileDaPercorso(PathFileFirmatoAuto, True) & "(*)" & EstensioneFile(PathFileFirmatoAuto, False)
                                    PathFileRastroTrace = "Test Esistenza '" & PathFileFirmatoEst & "'"
                                    PathFileFirmatoEst = Dir(PathFileFirmatoEst)
                                    If Trim(PathFileFirmatoEst) <> "" Then : PathFileFirmatoEst = CartellaSuperiore(PathFileFirmatoAuto) & "\" & PathFileFirmatoEst
                                    End If
                                End If
                                If Trim(PathFileFirmatoEst) <> "" Then
                                    PathFileFirmatoAuto = PathFileFirmatoEst
                                    BlnUscita = True : FileCambiati = True
                                    If FirmaMassivaDaWeb = False Or FirmaConTrascinamento = True Then : cmdConferma.Enabled = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' A plain file counts as signed when the same path with ".p7m" appended
                    ' exists. For example, "a.pdf" is signed once "a.pdf.p7m" is present.
                    PathFileRastroTrace = "Test Esistenza '" & ListFileDoc.Items(q).SubItems(2).Text & ".p7m'"
                    PathFileFirmatoAuto = ListFileDoc.Items(q).SubItems(2).Text & ".p7m"
                    If Dir(PathFileFirmatoAuto) <> "" Then
                        BlnUscita = True : FileCambiati = True
                        If FirmaMassivaDaWeb = False Or FirmaConTrascinamento = True Then : cmdConferma.Enabled = True
                        End If
                    End If
                    ' With PAdES ticked, a PDF also counts as signed when a "_signed.pdf" file
                    ' beside it was modified after the form loaded. Its description then gets " -
                    ' Pades" appended.
                    If ckFirmaPades.Checked Then
                        If LCase(Strings.Right(ListFileDoc.Items(q).SubItems(2).Text, 4)) = ".pdf" Then
                            PathFilePadesNew = NomeFileDaPercorso(ListFileDoc.Items(q).SubItems(2).Text, True) & "_signed.pdf"
                            PathFileFirmatoAuto = CartellaSuperiore(ListFileDoc.Items(q).SubItems(2).Text) + "\" + PathFilePadesNew
                            If Dir(PathFileFirmatoAuto) <> "" Then
                                DataFileEntrata = LeggiDataFile(PathFileFirmatoAuto, True)
                                If DateDiff("s", DataOraEntrata, DataFileEntrata) > 0 And ImportaTestoFirmato = False Then
                                    BlnUscita = True : FileCambiati = True
                                    If FirmaMassivaDaWeb = False Or FirmaConTrascinamento = True Then : cmdConferma.Enabled = True
                                    End If
                                    ListFileDoc.Items(q).SubItems(0).Text = ListFileDoc.Items(q).SubItems(0).Text + " - Pades"
                                End If
                            End If
                        End If
                    End If
                End If

                ' Mid(…, 12, 5) takes characters 12 to 16 of "dd/MM/yyyy HH:mm:ss", which is the
                ' "HH:mm" part, so column 5 reads "alle HH:mm".
                If Trim(PathFileFirmatoAuto) <> "" And BlnUscita = True Then
                    PathFileRastroTrace = "Lettura Data Ultima modifica di '" & PathFileFirmatoAuto & "'"
                    ListFileDoc.Items(q).SubItems(5).Text = "alle " & Mid(LeggiDataFile(PathFileFirmatoAuto, True), 12, 5)

                    PathFileRastroTrace = "Aggiornamento Lista File'"
                    ListFileDoc.Items(q).SubItems(6).Text = PathFileFirmatoAuto
                    ListFileDoc.Items(q).SubItems(1).Text = NomeFileDaPercorso(ListFileDoc.Items(q).SubItems(6).Text, False)
                    ' Column 2 moves to the signed file, so the next scan handles this row in the
                    ' .p7m branch.
                    ListFileDoc.Items(q).SubItems(2).Text = ListFileDoc.Items(q).SubItems(6).Text
                    ListFileDoc.Items(q).ImageKey = "DigitalSign"
                End If

                ' Each row waits 300 ms while the UI keeps painting, so a ten-row list takes about
                ' three seconds per scan.
                If q < ListFileDoc.Items.Count Then
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(300)
                End If
            Next

            ' Any change stops polling, and a scan with no change re-arms Timer1 for another pass.
            If FileCambiati = True Then
                Timer1.Enabled = False
            Else
                Timer1.Enabled = True
            End If
            Exit Sub
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ControllaFileFirmati", 0, PathFileRastroTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a file's last-modified time as text, adding the time part only when DammiAncheOra is
    ''' True. An empty name, a file Dir cannot find, or an error each give "". The file object is
    ''' reached through late-bound Scripting.FileSystemObject, so its members are resolved at run
    ''' time.
    ''' </summary>
    Public Function LeggiDataFile(MioNomeFile As String, Optional DammiAncheOra As Boolean = False) As String
        Dim FSO As Object
        Dim f As Object

        Try
            LeggiDataFile = ""
            If Trim(MioNomeFile) = "" Then Exit Function
            If Dir(MioNomeFile) = "" Then Exit Function

            FSO = CreateObject("Scripting.FileSystemObject")
            f = FSO.GetFile(MioNomeFile)

            If DammiAncheOra = True Then
                LeggiDataFile = Format(f.DateLastModified, "dd/MM/yyyy HH:mm:ss")
            Else
                LeggiDataFile = Format(f.DateLastModified, "dd/MM/yyyy")
            End If

            f = Nothing
        Catch ex As Exception
            LeggiDataFile = ""
            VisualizzaErrori(Me.Name, "LeggiDataFile", 0, "")
        End Try
        Exit Function

    End Function

    Private Sub frmFirmaEsterna_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Dim PathFileRicevutaRicSped As String
        Try
            ' The guide is expected beside the executable and opens with the default PDF viewer.
            ' When it is missing, the problem is logged and shown to the user.
            PathFileRicevutaRicSped = Application.StartupPath & "\Help_FirmaDigitaleTrascinamento.pdf"
            If File.Exists(PathFileRicevutaRicSped) Then
                Process.Start(PathFileRicevutaRicSped)
            Else
                Call ScriviLogErrori("Impossibile trovare la guida '" & NomeFileDaPercorso(PathFileRicevutaRicSped, False) & "'", "", "", True, 0)
                MsgBox("Impossibile trovare la guida '" & NomeFileDaPercorso(PathFileRicevutaRicSped, False) & "'", MsgBoxStyle.Information, ProcPerMsg)
            End If

        Catch ex As Exception
            Call VisualizzaErrori(Me.Name, "frmFirmaEsterna_HelpButtonClicked", 0, "")
        End Try
    End Sub

    Private Sub CmdDownloadDike_Click(sender As System.Object, e As System.EventArgs) Handles CmdDownloadDike.Click
        Try
            ' Opens the download page in the default browser.
            System.Diagnostics.Process.Start("https://www.firma.infocert.it/installazione/installazione_DiKe.php")
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdDownloadDike_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ticking enables multi-selection and selects every row; unticking limits selection to one row
    ''' and clears it. Load calls this directly with Nothing arguments, which it never reads.
    ''' </summary>
    Private Sub ckMultiSelect_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckMultiSelect.CheckedChanged
        Dim q As Integer = 0

        Try
            If ckMultiSelect.Checked = True Then
                ListFileDoc.MultiSelect = True
                For q = 0 To ListFileDoc.Items.Count - 1
                    ListFileDoc.Items(q).Selected = True
                Next
            Else
                ListFileDoc.MultiSelect = False
                For q = 0 To ListFileDoc.Items.Count - 1
                    ListFileDoc.Items(q).Selected = False
                Next
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ckMultiSelect_CheckedChanged", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closing without Conferma asks the user first, and answering No cancels the close and
    ''' keeps the signing data and temporary files.
    ''' </summary>
    Private Sub frmFirmaEsterna_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not PremutoConferma Then
                If MsgBox("Attenzione!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Se si esce senza confermare, i documenti firmati non saranno memorizzati!" & Chr(13) & Chr(10) &
                          Chr(13) & Chr(10) & "Si vuole uscire comunque?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, ProcPerMsg) = MsgBoxResult.No Then

                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Inputs and web-session fields are reset only after closing is certain.
            FirmaAllegatoVenere = False
            FirmaRemota = 0

            LinkProceduraWEB = ""
            TipoProcedura = ""
            TipoFunzione = ""
            IDSessionLogin = ""
            CodEnte = ""
            CodAmbiente = ""
            RespLink = ""
            Firmatario = ""

            If FirmaMassivaDaWeb = True Then
                Dim Files() As String

                Dim PathFileRasto As String = ""

                PathFileRasto = "Pulizia FirmaMassivaTmp - Ricerca File in '" & PathFirmaMassivaTemp & "'"
                ' Every file under the temporary folder, subfolders included, is deleted one at a
                ' time. Each deletion has its own Try, so a file that cannot be removed is only
                ' logged and the rest are still deleted.
                Files = Directory.GetFiles(PathFirmaMassivaTemp, "*.*", SearchOption.AllDirectories)
                For q As Integer = 0 To Files.Length - 1
                    Try
                        PathFileRasto = "Pulizia FirmaMassivaTmp - Eliminazione file '" & Files(q) & "'"
                        File.Delete(Files(q))
                    Catch ex As Exception
                        Call ScriviLogErrori(ex.Message, Err.Number, PathFileRasto, True, 0)
                    End Try
                Next
            End If

            ' Web-service credentials are cleared on every completed close.
            UserWs = ""
            PasswordWs = ""
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "frmFirmaEsterna_FormClosing", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Signs every listed file with the active device or remote method. It returns False on a
    ''' cancelled login, an error code, an empty signed path or an unknown mode. The signing helpers
    ''' return a code in the first character: "1" means success with the signed path after it, "2"
    ''' asks for a retry, and anything else carries an error message after it.
    ''' </summary>
    Private Function FirmaFile() As Boolean
        Dim q As Integer
        Dim FilePathDaFirmareFile As String
        Dim FilePathFirmatoFile As String
        Dim FirmaMassiva As Boolean = False
        Dim ReturnValue As String
        Dim AskPin As Boolean
        Dim UsaLastMem As Boolean
        Dim LastUserDike As String
        Dim LastPswDike As String
        Dim LastDomainDike As String
        Dim LastSessioneDike As String
        Dim PinInChiaro As String = ""

        Try
            FirmaFile = True
            ' More than one row makes this a bulk run. The cached PIN, certificate data and remote
            ' credentials are cleared, so values from an earlier run do not carry into this batch.
            If ListFileDoc.Items.Count > 1 Then : FirmaMassiva = True
                SmartCard_LastCodicePin = ""
                SmartCard_LastNominativo = ""
                SmartCard_LastCodFiscale = ""
                SmartCard_LastCertNome = ""
                SmartCard_LastCertSerialNumber = ""
                SmartCard_LastTipoCSP = ""

                FirmaRemota_LastSessione = ""
                FirmaRemota_LastUtente = ""
                FirmaRemota_LastPSW = ""
                FirmaRemota_LastDominio = ""
                FirmaRemota_SalvaCredenziali = False
            Else
                ' A single file keeps the cached PIN only when SmartCard_MemorizzaPin is set and
                ' the last signing was at most 10 minutes ago. For example, a last signing at
                ' 10:00 with now at 10:11 gives 11 > 10 and clears the PIN, while at 10:10 it is
                ' kept. Remote credentials are always cleared for a single file.
                If SmartCard_MemorizzaPin = True Then
                    'Se sono passati piu' di 10 minuti dall'ultima firma, richiedo il Pin
                    If Trim(SmartCard_LastOraFirma) <> "" Then
                        If DateDiff(DateInterval.Minute, CDate(SmartCard_LastOraFirma), Now) > 10 Then
                            SmartCard_LastCodicePin = ""
                            SmartCard_LastNominativo = ""
                            SmartCard_LastCodFiscale = ""
                            SmartCard_LastCertNome = ""
                            SmartCard_LastCertSerialNumber = ""
                            SmartCard_LastTipoCSP = ""
                        End If
                    End If
                Else
                    SmartCard_LastCodicePin = ""
                    SmartCard_LastNominativo = ""
                    SmartCard_LastCodFiscale = ""
                    SmartCard_LastCertNome = ""
                    SmartCard_LastCertSerialNumber = ""
                    SmartCard_LastTipoCSP = ""
                End If

                FirmaRemota_LastSessione = ""
                FirmaRemota_LastUtente = ""
                FirmaRemota_LastPSW = ""
                FirmaRemota_LastDominio = ""
                FirmaRemota_SalvaCredenziali = False
            End If

            ' Called once, before any file in the loop is signed.
            Call Elmenia_CopiaDorviRioInLocale()

            For q = 0 To ListFileDoc.Items.Count - 1
                FilePathDaFirmareFile = ListFileDoc.Items(q).SubItems(2).Text

                LblStato.Text = "Firma '" & NomeFileDaPercorso(FilePathDaFirmareFile, False) & "'"

                ' Selecting the current row, scrolling to it and calling DoEvents shows progress
                ' while signing runs on the UI thread.
                ListFileDoc.Items(q).Selected = True
                ListFileDoc.EnsureVisible(q)

                System.Windows.Forms.Application.DoEvents()

                ' A file missing from disk is skipped, and the return value does not change.
                If File.Exists(FilePathDaFirmareFile) Then
                    ' A .p7m is signed again in place, while any other file gets ".p7m" appended,
                    ' so "a.pdf" becomes "a.pdf.p7m". A path returned after code "1" replaces this
                    ' one.
                    If LCase(Strings.Right(ListFileDoc.Items(q).SubItems(2).Text, 4)) = ".p7m" Then
                        FilePathFirmatoFile = FilePathDaFirmareFile
                    Else
                        FilePathFirmatoFile = FilePathDaFirmareFile & ".p7m"
                    End If

                    If FirmaConDigitalSign = True Then
                        ' The loop repeats only when a single-file run gets code "2". In a bulk
                        ' run, "2" falls to the error branch and stops the batch. Each attempt
                        ' checks SmartCard_AnnullaLogin first, so a cancelled login leaves without
                        ' any message.
                        Do
                            ReturnValue = DigitalSign_FirmaFile(FilePathDaFirmareFile, FilePathFirmatoFile, True, LblStato, FirmaMassiva, SmartCard_LastCodicePin, SmartCard_LastNominativo, True, SmartCard_LastCodFiscale, SmartCard_LastErrore, SmartCard_LastCertNome, SmartCard_LastCertSerialNumber, SmartCard_LastTipoCSP)
                            If SmartCard_AnnullaLogin = True Then : GoTo EsciSenzaFirma
                            End If
                            If Mid(ReturnValue, 1, 1) = "1" Then : FilePathFirmatoFile = Mid(ReturnValue, 2) : GoTo FineFirma
                            ElseIf Mid(ReturnValue, 1, 1) = "2" And FirmaMassiva = False Then
                            Else
                                MsgBox(Mid(ReturnValue, 2), MsgBoxStyle.Critical, ProcPerMsg)
                                If FirmaMassiva = False Then : GoTo EsciSenzaFirma
                                Else
                                    MsgBox("Firma Massiva Interrotta", MsgBoxStyle.Information, ProcPerMsg)
                                    GoTo EsciSenzaFirma
                                End If
                            End If

                        Loop Until (Mid(ReturnValue, 1, 1) <> "2") Or FirmaMassiva = True

                    ElseIf FirmaConElmeNia = True Then
                        ' Same code handling as the loop above, with AskPin set to True before
                        ' every attempt.
                        Do
                            AskPin = True
                            ReturnValue = Elmenia_FirmaFile_DotNet(FilePathDaFirmareFile, FilePathFirmatoFile, True, LblStato, FirmaMassiva, SmartCard_LastCodicePin, SmartCard_LastNominativo, AskPin, SmartCard_LastCodFiscale, SmartCard_LastErrore, SmartCard_LastCertNome, SmartCard_LastCertSerialNumber, SmartCard_LastTipoCSP)
                            If SmartCard_AnnullaLogin = True Then : GoTo EsciSenzaFirma
                            End If
                            If Mid(ReturnValue, 1, 1) = "1" Then : FilePathFirmatoFile = Mid(ReturnValue, 2) : GoTo FineFirma
                            ElseIf Mid(ReturnValue, 1, 1) = "2" And FirmaMassiva = False Then
                            Else
                                MsgBox(Mid(ReturnValue, 2), MsgBoxStyle.Critical, ProcPerMsg)
                                If FirmaMassiva = False Then : GoTo EsciSenzaFirma
                                Else
                                    MsgBox("Firma Massiva Interrotta", MsgBoxStyle.Information, ProcPerMsg)
                                    GoTo EsciSenzaFirma
                                End If
                            End If
                        Loop Until (Mid(ReturnValue, 1, 1) <> "2") Or FirmaMassiva = True
                    ElseIf FirmaConWindows = True Then
                        ' Same code handling again, with AskPin set to True before every attempt.
                        Do
                            AskPin = True
                            ReturnValue = DSS_FirmaFile(FilePathDaFirmareFile, FilePathFirmatoFile, True, LblStato, FirmaMassiva, SmartCard_LastCodicePin, SmartCard_LastNominativo, AskPin, SmartCard_LastCodFiscale, SmartCard_LastErrore, SmartCard_LastCertNome, SmartCard_LastCertSerialNumber, SmartCard_LastTipoCSP)
                            If SmartCard_AnnullaLogin = True Then : GoTo EsciSenzaFirma
                            End If
                            If Mid(ReturnValue, 1, 1) = "1" Then : FilePathFirmatoFile = Mid(ReturnValue, 2) : GoTo FineFirma
                            ElseIf Mid(ReturnValue, 1, 1) = "2" And FirmaMassiva = False Then
                            Else
                                MsgBox(Mid(ReturnValue, 2), MsgBoxStyle.Critical, ProcPerMsg)
                                If FirmaMassiva = False Then : GoTo EsciSenzaFirma
                                Else
                                    MsgBox("Firma Massiva Interrotta", MsgBoxStyle.Information, ProcPerMsg)
                                    GoTo EsciSenzaFirma
                                End If
                            End If
                        Loop Until (Mid(ReturnValue, 1, 1) <> "2") Or FirmaMassiva = True
                    ElseIf FirmaRemota > 0 Then
                        'Aruba
                        LastUserDike = ""
                        LastPswDike = ""
                        LastDomainDike = ""
                        LastSessioneDike = ""
                        ' Remote credentials carry over only within a bulk run. They are stored
                        ' back after each call, so the next file in the batch receives what the
                        ' previous call left in them.
                        If FirmaMassiva = True Then
                            LastUserDike = FirmaRemota_LastUtente
                            LastPswDike = FirmaRemota_LastPSW
                            LastDomainDike = FirmaRemota_LastDominio
                            LastSessioneDike = FirmaRemota_LastSessione

                        End If
                        If Trim(LastUserDike) = "" Or Trim(LastPswDike) = "" Then
                            UsaLastMem = False
                        Else : UsaLastMem = True
                        End If
                        ReturnValue = FirmaRemota_FirmaFile(FilePathDaFirmareFile, FilePathFirmatoFile, True, LblStato, FirmaMassiva, LastUserDike, LastPswDike, LastDomainDike, LastSessioneDike, FirmaRemota_SalvaCredenziali, PinInChiaro, SmartCard_LastErrore)

                        If FirmaMassiva = True Then
                            FirmaRemota_LastUtente = LastUserDike
                            FirmaRemota_LastPSW = LastPswDike
                            FirmaRemota_LastDominio = LastDomainDike
                            FirmaRemota_LastSessione = LastSessioneDike
                        End If
                        If SmartCard_AnnullaLogin = True Then : GoTo EsciSenzaFirma
                        End If
                        ' Remote mode has no retry, and anything but "1" is treated as an error.
                        ' After a success the save-credentials flag is cleared, so it applies to
                        ' only one successful call.
                        If Mid(ReturnValue, 1, 1) = "1" Then : FilePathFirmatoFile = Mid(ReturnValue, 2)
                            If FirmaRemota_SalvaCredenziali = True Then : FirmaRemota_SalvaCredenziali = False
                            End If
                            GoTo FineFirma
                        Else
                            MsgBox(Mid(ReturnValue, 2), MsgBoxStyle.Critical, ProcPerMsg)
                            If FirmaMassiva = False Then : GoTo EsciSenzaFirma
                            Else
                                MsgBox("Firma Massiva Interrotta", MsgBoxStyle.Information, ProcPerMsg)
                                GoTo EsciSenzaFirma
                            End If
                        End If

                    Else
                        MsgBox("Attenzione!" & Chr(13) & Chr(10) & "Tipo di firma non riconosciuto, impossibile proseguire!", MsgBoxStyle.Exclamation, ProcPerMsg)
                        GoTo EsciSenzaFirma
                    End If
' Every method lands here on success. An empty signed path counts as failure and stops the loop,
' leaving later rows untouched.
FineFirma:
                    If Trim(FilePathFirmatoFile) = "" Then : GoTo EsciSenzaFirma
                    Else
                        ListFileDoc.Items(q).SubItems(6).Text = FilePathFirmatoFile
                        ListFileDoc.Items(q).SubItems(1).Text = NomeFileDaPercorso(ListFileDoc.Items(q).SubItems(6).Text, False)
                        ListFileDoc.Items(q).SubItems(2).Text = ListFileDoc.Items(q).SubItems(6).Text
                        ListFileDoc.Items(q).ImageKey = "DigitalSign"
                    End If
                End If

            Next

            ' The number reported is the row count, which includes rows skipped because their file
            ' was missing.
            If FirmaFile = True Then
                If ListFileDoc.Items.Count = 1 Then
                    MsgBox("Firma Completata" & Chr(13) & Chr(10) & "Documento Firmato Correttamente!", MsgBoxStyle.Information, ProcPerMsg)
                Else
                    MsgBox("Firma Completata" & Chr(13) & Chr(10) & ListFileDoc.Items.Count & " Documenti Firmati Correttamente!", MsgBoxStyle.Information, ProcPerMsg)
                End If

            End If

            Exit Function

' All failure paths jump here. Rows signed before the failure keep their updated columns.
EsciSenzaFirma:
            FirmaFile = False
            Exit Function

        Catch ex As Exception
            FirmaFile = False
            VisualizzaErrori(Me.Name, "frmFirmaEsterna_FormClosing", 0, "")
        End Try

    End Function

    ''' <summary>
    ''' Brings in files signed outside the form by copying each one over the .p7m path a row
    ''' expects. It then turns on import mode and polling, so ControllaFileFirmati notices the
    ''' changed file date.
    ''' </summary>
    Private Sub CmdImportaP7M_Click(sender As Object, e As EventArgs) Handles CmdImportaP7M.Click
        Dim dlgOpen As New OpenFileDialog
        Dim FilePathFirmatoFile As String

        Try
            dlgOpen.FilterIndex = 0
            If ListFileDoc.Items.Count = 0 Then
                MsgBox("Nessun File da Firmare!", MsgBoxStyle.Exclamation, ProcPerMsg)
            Else
                If ListFileDoc.Items.Count = 1 Then
                    ' With a single row, the dialog filter accepts only the expected file name,
                    ' for example "a.pdf.p7m" for "a.pdf".
                    FilePathFirmatoFile = ListFileDoc.Items(0).SubItems(2).Text
                    If LCase(Strings.Right(ListFileDoc.Items(0).SubItems(2).Text, 4)) <> ".p7m" Then
                        FilePathFirmatoFile &= ".p7m"
                    End If


                    dlgOpen.Filter = NomeFileDaPercorso(FilePathFirmatoFile, False) & "|" & NomeFileDaPercorso(FilePathFirmatoFile, False)
                    dlgOpen.Multiselect = False
                    dlgOpen.Title = "Selezionare il File firmato Esternamente"
                    ' A cancelled dialog leaves FileName empty, and nothing changes.
                    dlgOpen.ShowDialog()
                    If dlgOpen.FileName <> "" Then
                        'Copio il file facendogli sovrascrivere quello precedentemente selezionato
                        ' A file chosen at the expected path itself is already in place.
                        If UCase(Path.GetFullPath(dlgOpen.FileName)) <> UCase(Path.GetFullPath(FilePathFirmatoFile)) Then
                            ' The expected file is deleted first because File.Copy without the
                            ' overwrite argument fails when the target exists.
                            If File.Exists(FilePathFirmatoFile) Then : File.Delete(FilePathFirmatoFile)
                            End If
                            File.Copy(dlgOpen.FileName, FilePathFirmatoFile)
                        End If
                        ImportaTestoFirmato = True
                        Timer1.Enabled = True
                    End If
                Else
                    Dim NomeFileMod As String
                    Dim NumFileScartati As Integer = 0
                    Dim Messaggio As String
                    Dim ScartatoFile As Boolean

                    ' With several rows, any .p7m may be picked, and each file is matched to a row
                    ' by its cleaned-up name.
                    dlgOpen.Multiselect = True
                    dlgOpen.Filter = "File Firmati (*.p7m)|*.p7m"
                    dlgOpen.Title = "Selezionare i Files firmati Esternamente"
                    dlgOpen.ShowDialog()


                    If dlgOpen.FileNames.Count > 0 Then
                        For q As Integer = 0 To dlgOpen.FileNames.Count - 1
                            NomeFileMod = NomeFileDaPercorso(dlgOpen.FileNames(q), False)
                            ' PulisciNomeFileSfogliato removes copy markers, so a renamed copy of
                            ' a signed file still matches its row.
                            NomeFileMod = PulisciNomeFileSfogliato(NomeFileMod)

                            ScartatoFile = False

                            For i As Integer = 0 To ListFileDoc.Items.Count - 1
                                FilePathFirmatoFile = ListFileDoc.Items(i).SubItems(2).Text

                                If LCase(Strings.Right(ListFileDoc.Items(i).SubItems(2).Text, 4)) <> ".p7m" Then
                                    FilePathFirmatoFile &= ".p7m"
                                End If
                                ' Names are compared case-insensitively after trimming. The first
                                ' matching row takes the file, and the search for that file stops.
                                If UCase(Trim(NomeFileMod)) = UCase(Trim(NomeFileDaPercorso(FilePathFirmatoFile, False))) Then
                                    ScartatoFile = True
                                    If UCase(Path.GetFullPath(dlgOpen.FileNames(q))) <> UCase(Path.GetFullPath(FilePathFirmatoFile)) Then
                                        If File.Exists(FilePathFirmatoFile) Then : File.Delete(FilePathFirmatoFile)
                                        End If
                                        File.Copy(dlgOpen.FileNames(q), FilePathFirmatoFile)
                                    End If
                                    Exit For

                                End If

                            Next
                            ' Files that match no row are counted and reported but never copied.
                            If Not ScartatoFile Then : NumFileScartati += 1
                            End If
                        Next


                        If NumFileScartati > 0 Then
                            Messaggio = "ATTENZIONE!" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            If NumFileScartati = 1 Then
                                Messaggio &= "Un file tra quelli selezionati è stato scartato"
                            Else
                                If NumFileScartati > 1 Then
                                    Messaggio &= NumFileScartati & " file tra quelli selezionati sono stati scartati"
                                End If
                            End If
                            Messaggio &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Verificare che il nome del file firmato esternamente corrisponda al file da firmare in elenco!"
                            MsgBox(Messaggio, MsgBoxStyle.Exclamation, ProcPerMsg)
                        End If

                        ' Import mode and polling start even when every chosen file was discarded.
                        ImportaTestoFirmato = True
                        Timer1.Enabled = True
                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdImportaP7M_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds a chosen file name without repeated ".p7m.p7m" and without " - copia" or bracketed
    ''' parts in the piece EstensioneFile returns, then joins that piece back after the name. Empty
    ''' input returns "". After an error, the input as it stood at that point is returned.
    ''' </summary>
    Private Function PulisciNomeFileSfogliato(pNomeFile As String) As String
        Dim CartellaTmp As String
        Dim NomeFileTmp As String
        Dim PosSx As Integer
        Dim PosDx As Integer

        Try
            PulisciNomeFileSfogliato = ""
            If Trim(pNomeFile) = "" Then Exit Function

            ' Repeats until no pair remains, so "x.p7m.p7m.p7m" becomes "x.p7m.p7m" and then
            ' "x.p7m".
            Do While InStr(pNomeFile, ".p7m.p7m", CompareMethod.Text) > 0
                pNomeFile = Replace(pNomeFile, ".p7m.p7m", ".p7m", , , CompareMethod.Text)
            Loop

            CartellaTmp = EstensioneFile(pNomeFile, False)
            NomeFileTmp = NomeFileDaPercorso(pNomeFile, True)

            If InStr(CartellaTmp, " - copia", CompareMethod.Text) > 0 Then : CartellaTmp = Replace(CartellaTmp, " - copia", "", , , CompareMethod.Text)
            End If
            PosSx = InStr(CartellaTmp, "(")

            ' Each pass keeps text up to the first "(" and from the first ")" on, then drops the
            ' empty brackets and any space before them. For example, ".p7m (1)" becomes ".p7m ()"
            ' and then ".p7m". The loop ends when no "(" is left or a ")" comes before it.
            Do While PosSx > 0
                PosDx = InStr(CartellaTmp, ")")
                If PosDx > PosSx Then
                    CartellaTmp = Mid(CartellaTmp, 1, PosSx) & Mid(CartellaTmp, PosDx)
                    CartellaTmp = Replace(CartellaTmp, " ()", "", , , CompareMethod.Binary)
                    CartellaTmp = Replace(CartellaTmp, "()", "", , , CompareMethod.Binary)
                    PosSx = InStr(CartellaTmp, "(")
                Else : Exit Do
                End If
            Loop
            PulisciNomeFileSfogliato = NomeFileTmp & CartellaTmp
        Catch ex As Exception
            PulisciNomeFileSfogliato = pNomeFile
            VisualizzaErrori(Me.Name, "CmdImportaP7M_Click", 0, "")
        End Try
    End Function

    ''' <summary>
    ''' Puts a selected row's file on the clipboard as a file drop, so it can be pasted onto the
    ''' desktop. Each selected row replaces the earlier clipboard content, so with several selected
    ''' only the last remains. Polling then starts to detect the signed copy.
    ''' </summary>
    Private Sub MnuCopia_Click(sender As Object, e As EventArgs) Handles MnuCopia.Click
        Dim DatiClip As New DataObject
        Dim d(0) As String


        Try

            Clipboard.Clear()


            For i As Integer = 0 To ListFileDoc.Items.Count - 1
                If ListFileDoc.Items(i).Selected Then
                    Dim dtObj As New DataObject
                    d(0) = ListFileDoc.Items(i).SubItems(2).Text
                    dtObj.SetData(DataFormats.FileDrop, True, d)
                    ' Passing True keeps the data on the clipboard after the application exits.
                    Clipboard.SetDataObject(dtObj, True)

                End If


            Next
            Timer1.Enabled = True
            MsgBox("File Copiato!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Ora è possibile incollarlo sul desktop per poterlo firmare esternamente!", MsgBoxStyle.Information, ProcPerMsg)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "MnuCopia_Click", 0, "")
        End Try
    End Sub

    Private Sub frmFirmaEsterna_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim ListaFileStr As String
            ' In bulk web mode the list is built here, after the form is visible. Parametri is
            ' cleared before the call, so the rows are added only once.
            If Trim(Parametri) <> "" Then
                ListaFileStr = Parametri
                Parametri = ""
                ImpostaGestioneFirmaMassiva(ListaFileStr)
                ListFileDoc.Enabled = True
                CmdImportaP7M.Enabled = True
                ' As in Load, Conferma is enabled here only for the three device modes.
                If FirmaConDigitalSign = True Or FirmaConElmeNia = True Or FirmaConWindows = True Then : cmdConferma.Enabled = True
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "frmFirmaEsterna_Shown", 0, "")
        End Try
    End Sub

    Private Sub ListFileDoc_DoubleClick(sender As Object, e As EventArgs) Handles ListFileDoc.DoubleClick
        Try
            Dim PathFile As String = ""
            Dim NomeFile As String = ""
            If ListFileDoc.SelectedItems.Count > 0 Then
                If ListFileDoc.SelectedItems(0) IsNot Nothing Then
                    PathFile = Trim(ListFileDoc.SelectedItems(0).SubItems(2).Text)
                    NomeFile = Trim(ListFileDoc.SelectedItems(0).SubItems(1).Text)
                End If
            End If
            ' A row opens with its default program only when both its path and its file name are
            ' non-empty.
            If Trim(PathFile) = "" Or Trim(NomeFile) = "" Then Exit Sub
            Process.Start(PathFile)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ListFileDoc_DoubleClick", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first selected row after a warning, and is shown only in bulk web mode. If the
    ''' file name contains ".P7", the warning says the signature will be lost; otherwise it says the
    ''' file will not be signed.
    ''' </summary>
    Private Sub MnuRimuoviFile_Click(sender As Object, e As EventArgs) Handles MnuRimuoviFile.Click
        Dim IndexList As Long
        Dim NomeFile As String = ""
        Dim Messaggio As String
        Try

            NomeFile = ""
            If ListFileDoc.SelectedItems.Count > 0 Then
                If ListFileDoc.SelectedItems(0) IsNot Nothing Then
                    IndexList = ListFileDoc.SelectedItems(0).Index
                    NomeFile = Trim(ListFileDoc.SelectedItems(0).SubItems(1).Text)
                End If
            End If
            If Trim(NomeFile) = "" Then Exit Sub
            Dim EstensioneSel As String = EstensioneFile(NomeFile, False)

            Messaggio = "Attenzione!" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
            If InStr(EstensioneSel, ".P7", CompareMethod.Text) <= 0 Then
                Messaggio &= "Rimuovendo questo file dall'elenco non verrà firmato digitalmente!"
            Else
                Messaggio &= "Rimuovendo questo file dall'elenco la firma non verrà salvata!"
            End If
            Messaggio &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Continuare?"

            If MsgBox(Messaggio, MsgBoxStyle.YesNo + MsgBoxStyle.Question, ProcPerMsg) = MsgBoxResult.No Then : Exit Sub
            End If

            ' The removed row is also left out of the Result lists that Conferma builds.
            ListFileDoc.Items.RemoveAt(IndexList)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "MnuRimuoviFile_Click", 0, "")
        End Try
    End Sub

    Private Sub ckFirmaPades_CheckedChanged(sender As Object, e As EventArgs) Handles ckFirmaPades.CheckedChanged
        ' Ticking PAdES switches the form to drag mode, which also clears import mode. Unticking
        ' changes nothing.
        If (ckFirmaPades.Checked) Then
            ImpostaForm("Trascinamento")
        End If
    End Sub
End Class
