' Opens the file chosen in the form's lists and shows it in the viewer its extension selects:
' Word-type files in PnlWord through ClsOffice, Excel files in PnlExcel, PDFs in WebBrowser1, and
' signed, XML and other files through their own viewers or the shell. LstFile_DoubleClick loads
' the selected row with CaricaFile, and VisualizzaFile works only from the PathFileAperto form
' field. Before one panel is shown, any other open viewer is closed with QuitWord, QuitExcel,
' QuitFirma or a blank page. The form's shared state includes TipoOffice, IDProcessoExcel and the
' tab at IDFormWord - 1 on FrmMain, whose caption and icon follow the opened file. Closing the
' form closes every file and viewer and puts back the default printer from the start.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the document of the double-clicked LstFile row: column 1 holds its path and column 2
    ''' its numeric id. Both go to CaricaFile and are then kept in IDDocFile and PathTestoWEB.
    ''' </summary>
    Private Sub LstFile_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFile.DoubleClick
        Try
            '------------------------------------
            'Verifica se ci sono elementi in lista
            '------------------------------------
            If LstFile.Items.Count <= 0 Then Exit Sub
            ' Rows whose Name is "Linea" are never loaded.
            If LstFile.SelectedItems(0).Name = "Linea" Then Exit Sub
            '------------------------------------
            'Test per accettare o meno il doppio click e caricare il file
            '------------------------------------
            If Trim(LstFile.SelectedItems(0).SubItems(0).Text) <> "" Then
                ' The wait cursor is reset to the default on both the normal path and the error
                ' path, so a failed load does not leave it showing.
                Cursor = Cursors.WaitCursor
                Dim MioIDDOC As Long
                Dim RITORNOCarico As String
                'Carica e passa
                MioIDDOC = Val(LstFile.SelectedItems(0).SubItems(2).Text)
                RITORNOCarico = LstFile.SelectedItems(0).SubItems(1).Text
                ' CaricaFile gets the path and id before IDDocFile and PathTestoWEB are updated,
                ' so those fields keep the previous document's values until the call returns.
                CaricaFile(RITORNOCarico, MioIDDOC, "")
                IDDocFile = MioIDDOC
                PathTestoWEB = RITORNOCarico
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            ' The handler name passed here is the name used in the error report, not the method's
            ' own name.
            VisualizzaErrori(Me.Name, "ListFile_DblClick", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows PathFileAperto in the viewer chosen by its upper-cased extension, after closing the
    ''' viewers that would overlap it. PrimoMsgBox is a breadcrumb of the current step: each phase
    ''' overwrites it, and the Catch appends it to the stack trace in the error report, so the
    ''' report shows the last step reached.
    ''' </summary>
    Private Sub VisualizzaFile()
        Dim RICERCALISTA As System.Diagnostics.Process()
        Dim MiaIconaMSO As String
        Dim MiaEstensione As String
        Dim MioRisultato As Long
        Dim ProcessExcel() As System.Diagnostics.Process
        Dim PrimoMsgBox As String = ""
        Try
            'Controllo esistenza file
            PrimoMsgBox = "Test Esistenza '" & PathFileAperto & "'"
            ' A blank or missing path returns without a message, and the wait panel is never
            ' shown; Dir$ returns an empty string when no file matches.
            If Trim(PathFileAperto) = "" Then Exit Sub
            If Dir$(PathFileAperto) = "" Then Exit Sub
            '*************************************************************************************************************************************
            'Cambia Caption alla Tab e carica la icona di MSO
            '*************************************************************************************************************************************
            PrimoMsgBox = "Impostazione PnlAttesa"
            ' The bare file name is shown in the wait panel and used as the first tab caption. It
            ' is replaced below by the selected list text whenever LstFile has items.
            MiaIconaMSO = NomeFileDaPercorso(PathFileAperto, False)
            Me.lblAttesaCaricamento.Text = "APERTURA IN CORSO.."
            Me.lblAttesaDett.Text = MiaIconaMSO
            Me.PnlAttesa.Visible = True
            ' DoEvents lets the wait panel paint before the slow Office calls that follow.
            Application.DoEvents()
            'Cambia Caption alla tab
            PrimoMsgBox = "Impostazione Caption Tab"
            ' IDFormWord is 1-based, so the form's tab is at index IDFormWord - 1 in the
            ' zero-based TabPages.
            FrmMain.SSTab1.TabPages(IDFormWord - 1).Text = " " & MiaIconaMSO
            If LstFile.Items.Count > 0 Then
                ' Captions over 15 characters are cut to 15 plus "..": for example,
                ' "RelazioneTecnicaFinale.docx" becomes " RelazioneTecnic..".
                If Len(LstFile.SelectedItems(0).Text) > 15 Then
                    FrmMain.SSTab1.TabPages(IDFormWord - 1).Text = " " & Mid(LstFile.SelectedItems(0).Text, 1, 15) & ".."
                Else
                    FrmMain.SSTab1.TabPages(IDFormWord - 1).Text = " " & LstFile.SelectedItems(0).Text
                End If
            End If
            '*************************************************************************************************************************************
            'Cerca estensione file = Seleziona Apri Word, Open Office o Apri Visualizzatore
            '*************************************************************************************************************************************
            PrimoMsgBox = "Lettura Estensione File"
            MiaEstensione = EstensioneFile(PathFileAperto, False)
            Me.lblAttesaCaricamento.Text = "Lettura estensione file... - " & PathFileAperto
            ' UCase makes the match case-insensitive, so ".Docx" and ".DOCX" take the same branch.
            Select Case UCase(MiaEstensione)
                ' Word-type files: Excel, the signed-file panel and the PDF browser are closed
                ' first, then PnlWord takes the place of PnlAltriFile.
                Case ".DOC", ".DOCX", ".RTF", ".ODT"
                    '----------------------------------------------------------------------
                    'Se sta visualizzando Excel, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Word: Chiusura Excel"
                    If Me.PnlExcel.Visible = True Then
                        QuitExcel()
                    End If
                    '----------------------------------------------------------------------
                    'Se sta visualizzando il Firmato, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Word: Chiusura Pannello Firma"
                    If Me.PnlP7M.Visible = True Then
                        QuitFirma()
                    End If
                    '----------------------------------------------------------------------
                    'Se sta visualizzando il PDF esterno, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Word: Chiusura Pannello PDF"
                    If Me.WebBrowser1.Visible = True Then
                        Me.WebBrowser1.Navigate("about:blank")
                        Me.WebBrowser1.Visible = False
                    End If

                    PnlAltriFile.Visible = False
                    PnlWord.Visible = True
                Dim Altezza As Long
                Dim Larghezza As Long
                    Me.lblAttesaCaricamento.Text = PathFileAperto & " - Avvio Word - ShowApplication..."
                    ' For ".ODT" under the two named TipoProcedura values, TipoOffice becomes 2
                    ' and is copied into ClsOffice before any application is started. With
                    ' TipoOffice 2, the dual-screen steps below are skipped and the failure
                    ' message names the other office suite.
                    If (TipoProcedura.Trim.ToUpper = "VENERE" Or TipoProcedura.Trim.ToUpper = "SATURNPUBBL") And UCase(MiaEstensione) = ".ODT" Then
                        TipoOffice = 2
                        ClsOffice.TipoOffice = TipoOffice
                    End If
                    'Apre Word
                    Dim ySscrivi As String
                    Dim EseguiRiprova As Boolean
                    Dim Errore As Integer

                    ' EseguiRiprova allows exactly one retry: it is False on the first attempt and
                    ' True after one failure, and a second failure goes to the error message.
                    EseguiRiprova = False
' Retry point used when opening the document fails and the server status is neither Ready nor
' Given. From here Word is shown again from scratch.
RipApriWord:
                    '----------------------------------------------------------------------
                    'Apre Word
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Word: Apertura Word"


                    ' PnlWord is hidden and fixed at 800x600 while the application is started in
                    ' its handle. Its old size is kept in Altezza and Larghezza and restored at
                    ' DoppioLoopUscita.
                    Me.PnlWord.Visible = False
                    'Aggiusta Dimensioni pannello
                    Altezza = PnlWord.Height
                    Larghezza = PnlWord.Width
                    PnlWord.Width = 800
                    PnlWord.Height = 600

                    Dim PrimoLoop As Boolean

                    ' PrimoLoop is reset on each pass through RipApriWord, so a retry can run the
                    ' dual-screen test again.
                    PrimoLoop = True

' ShowApplication is given the form's size converted from pixels to twips. If that call raises an
' error, a fixed twip size is used instead.
DoppioLoop:
                    'Esegue Word con parametri Masimizzati
                    Try
                        'Dimensioni massime della schermata è la form stessa
                        MioRisultato = ClsOffice.wrd_ShowApplication(VB6.PixelsToTwipsX(Me.Width), VB6.PixelsToTwipsY(Me.Height), True, True, True, PnlWord.Handle, False)
                    Catch ex As Exception
                        'Esegue Word con parametri fissi
                        PrimoMsgBox = "Documento Word: Apertura Word con dimensioni fisse"
                        MioRisultato = ClsOffice.wrd_ShowApplication(25380, 14625, True, True, True, PnlWord.Handle, False)

                    End Try
                    '------------------------------
                    'Inizio azione per doppio schermo
                    '------------------------------
                    If PrimoLoop = True And Screen.AllScreens.Count > 1 And TipoOffice = 1 Then
                        Try
                            '------------------------
                            'Faccio aprire un documento di test per
                            'farmi posizionare la barra multifunzione come si deve
                            'Apro un documento di test
                            'Me stesso lo chiudo
                            '------------------------
                            If IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                                ' PrimoLoop is cleared before the test document is opened. The
                                ' jump back to DoppioLoop then shows Word once more and skips this
                                ' block on the second pass.
                                PrimoLoop = False
                                PrimoMsgBox = "Doppio Schermo: Apertura documento di test"
                                'Apri Word passandogli il documento di test
                                ClsOffice.wrd_OpenDocument(Application.StartupPath & "\Test.doc", False, True, True, True, PnlWord.Handle, False)

                                'Chiudi subito word
                                PrimoMsgBox = "Doppio Schermo: Chiusura documento di test"
                                ' The test document is closed and Word is quit without saving, so
                                ' the second ShowApplication starts with a fresh instance.
                                ClsOffice.wrd_CloseDocument(TalveTo.GartevexTipoSalvataggio.NonSalvare)

                                PrimoMsgBox = "Doppio Schermo: Chiusura Word"
                                'Close Word
                                ClsOffice.wrd_QuitApplication(TalveTo.GartevexTipoSalvataggio.NonSalvare)

                            Else
                                ' If Test.doc is not in the startup folder, Word is left as the
                                ' first ShowApplication started it.
                                GoTo DoppioLoopUscita
                            End If
                        Catch ex As Exception
                            ScriviLogErrori("Error :" & ex.Message, "", PrimoMsgBox, False, 0)
                            GoTo DoppioLoopUscita
                        End Try
                        ' Reached only after the test open, close and quit have all succeeded.
                        GoTo DoppioLoop
                    End If
DoppioLoopUscita:

                    ' The panel gets back the size it had before the temporary 800x600, and is
                    ' shown again.
                    Me.PnlWord.Height = Altezza
                    Me.PnlWord.Width = Larghezza
                    Me.PnlWord.Visible = True

                    Me.lblAttesaCaricamento.Text = "Result: " & MioRisultato
                    ' A result of 0 from ClsOffice means success, both here and for every other
                    ' wrd_ and xls_ call.
                    If MioRisultato = 0 Then
                        'Apre Word passando per GartevexOffice
                        While True
                            PrimoMsgBox = "Documento Word: Apertura Documento '" & PathFileAperto & "'"
                            Me.lblAttesaCaricamento.Text = "Avvio Word - OpenDocument... - " & PathFileAperto
                            ' FileApertoSolaLettura decides whether the document is opened
                            ' read-only.
                            MioRisultato = ClsOffice.wrd_OpenDocument(PathFileAperto, FileApertoSolaLettura, True, True, True, PnlWord.Handle, "")
                            If MioRisultato = 0 Then
                                ' A success on the retry is logged, so the log shows whether the
                                ' first failure recovered.
                                If EseguiRiprova = True Then
                                    ScriviLogErrori("Nuovo Tentativo Andato a buon fine", MioRisultato, PrimoMsgBox, False, 0)
                                End If
                                '----------------------------------------
                                'Se doppio schermo, e word è totalmente sullo schermo di destra
                                'lo mando su schermo SX
                                '----------------------------------------
                                If Screen.AllScreens.Count > 1 And TipoOffice = 1 Then
                                    PrimoMsgBox = "Documento Word: Posizionamento word sul primo schermo"
                                    Try
                                        ' With more than one screen and Word under TipoOffice 1,
                                        ' the active window is moved to (0, 0). A failure here is
                                        ' only logged and does not stop the open.
                                        ClsOffice.ObjWordApp.ActiveWindow.Left = 0
                                        ClsOffice.ObjWordApp.ActiveWindow.Top = 0
                                    Catch ex As Exception
                                        ScriviLogErrori("Error :" & ex.Message, "", PrimoMsgBox, False, 0)
                                    End Try
                                End If

                                GoTo RipWordOTTIMO
                            Else
                                ' The log line is built from the failure code, the Word server
                                ' status and, for Word, the count of running winword processes.
                                ' The status also picks how the retry is done.
                                Errore = ClsOffice.GetServerStatus(ClsOffice.ObjWordApp)
                                ySscrivi = "Apertura documento non riuscita: Errore Generato da GartevexOffice = " & MioRisultato & ";"
                                Select Case Errore
                                    Case TalveTo.ServerStatus.Given
                                        ySscrivi = ySscrivi & " ObjWord Occupato;"

                                    Case TalveTo.ServerStatus.Ready
                                        ySscrivi = ySscrivi & " ObjWord Pronto;"

                                    Case Else
                                        ySscrivi = ySscrivi & " ObjWord Nothing;"

                                End Select
                                If TipoOffice = 1 Then
                                    Try
                                        Dim ProcessWord() As Process
                                        ' Counting winword processes is only a diagnostic. A
                                        ' failure to count is written into the same log line
                                        ' instead of being raised.
                                        ProcessWord = System.Diagnostics.Process.GetProcessesByName("winword")
                                        ySscrivi = ySscrivi & " WinWord aperti:" & ProcessWord.Count & ";"
                                        ProcessWord = Nothing
                                    Catch ex As Exception
                                        ySscrivi = ySscrivi & " WinWord aperti: Impossibile Conteggiare;"
                                    End Try
                                End If
                                If EseguiRiprova = False Then
                                    ySscrivi = ySscrivi & " Nuovo tentativo in corso..."
                                End If
                                ScriviLogErrori(ySscrivi, MioRisultato, PrimoMsgBox, False, 0)
                                ' The retry decision is made after the log is written, so both
                                ' failures are logged.
                                If EseguiRiprova = True Then
                                    GoTo RipWordErrore
                                Else
                                    'Riprova
                                    Application.DoEvents()
                                    EseguiRiprova = True
                                    Select Case Errore
                                        ' For a Ready or Given status, the While loop simply calls
                                        ' OpenDocument again on the same instance. Any other
                                        ' status sends control back to RipApriWord to start the
                                        ' application over. For example, a first failure with
                                        ' Ready retries the open once, and a second failure
                                        ' reaches RipWordErrore.
                                        Case TalveTo.ServerStatus.Ready, TalveTo.ServerStatus.Given
                                        Case Else
                                            GoTo RipApriWord
                                    End Select
                                End If
                            End If
                        End While

' Reached only after the retry has also failed. Control then falls through to RipWordOTTIMO, so
' the tab still gets the "Doc" icon.
RipWordErrore:
                        MsgBox("Apertura documento non riuscita: Errore Generato da GartevexOffice = " & MioRisultato, MsgBoxStyle.Exclamation, ProcPerMsg)
                    Else
                        'Errore open Word
                        ySscrivi = ""
                        ' Reached when ShowApplication itself failed, so no document open was
                        ' tried; the message names the suite selected by TipoOffice.
                        If TipoOffice = 2 Then
                            ySscrivi = "Apertura di Open Office"
                        Else
                            ySscrivi = "Apertura di Microsoft Word"
                        End If
                        ySscrivi = ySscrivi & " non riuscita. Errore Generato da GartevexOffice = " & MioRisultato
                        ScriviLogErrori(ySscrivi, MioRisultato, PrimoMsgBox, False, 0)
                        Me.lblAttesaCaricamento.Text = ySscrivi
                        MsgBox(ySscrivi, MsgBoxStyle.Exclamation, ProcPerMsg)
                    End If
' Both the success path and the failure paths come through here, so the icon is set whether or not
' the document opened.
RipWordOTTIMO:
                    PrimoMsgBox = "Documento Word: Cambio Icona Tab"
                    FrmMain.SSTab1.TabPages(IDFormWord - 1).ImageKey = "Doc"
                Case ".XLS", ".XLSX"
                    '----------------------------------------------------------------------
                    'Se sta visualizzando Word, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Excel: Chiusura Word"
                    ' Excel files: Word, the signed-file panel and the PDF browser are closed
                    ' first, then PnlExcel is shown.
                    If PnlWord.Visible = True Then
                        QuitWord()
                    End If
                    '----------------------------------------------------------------------
                    'Se sta visualizzando il Firmato, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Excel: Chiusura Pannello Firma"
                    If Me.PnlP7M.Visible = True Then
                        QuitFirma()
                    End If
                    '----------------------------------------------------------------------
                    'Se sta visualizzando il PDF esterno, lo chiude
                    '----------------------------------------------------------------------
                    PrimoMsgBox = "Documento Excel: Chiusura Pannello PDF"
                    If Me.WebBrowser1.Visible = True Then
                        Me.WebBrowser1.Navigate("about:blank")
                        Me.WebBrowser1.Visible = False
                    End If

                    PnlAltriFile.Visible = False
                    PnlExcel.Visible = True
                    PrimoMsgBox = "Documento Excel: Apertura Excel"
                    'Carica Excel attraverso LibGartevexOffice
                    If TipoOffice <= 1 Then
                        PrimoMsgBox = "Documento Excel: GetProcessesByName"
                        'EXCEL
                        RICERCALISTA = System.Diagnostics.Process.GetProcessesByName("excel")
                        PrimoMsgBox = "Documento Excel: Fatto GetProcessesByName"
                        'FINE EXCEL
                    End If
                    PrimoMsgBox = "Documento Excel: xls_ShowApplication"
                    Try
                        'Dimensioni massime della schermata è la form stessa
                        MioRisultato = ClsOffice.xls_ShowApplication(VB6.PixelsToTwipsX(Me.Width), VB6.PixelsToTwipsY(Me.Height), False, True, True, 0, False, False)
                    Catch ex As Exception
                        ' If showing Excel at the form's size raises an error, 300x300 pixels
                        ' converted to twips is used instead.
                        MioRisultato = ClsOffice.xls_ShowApplication(VB6.PixelsToTwipsX(300), VB6.PixelsToTwipsY(300), False, True, True, 0, False, False)
                    End Try
                    PrimoMsgBox = "Documento Excel : Fatto xls_ShowApplication"

                    If MioRisultato = 0 Then
                        'Apre Excel
                        PrimoMsgBox = "Documento Excel: Ricerca processo Excel"

                        ' IDProcessoExcel stays 0 unless exactly one Excel process appeared across
                        ' ShowApplication.
                        IDProcessoExcel = 0
                        If TipoOffice <= 1 Then
                            ProcessExcel = System.Diagnostics.Process.GetProcessesByName("excel")
                            Dim DaScartare As Boolean = False
                            ' Each current process whose Id is in the earlier list is skipped. The
                            ' first new one is kept, and a second new one clears the id and stops
                            ' the loop. For example, with {100, 200} before and {100, 200, 300}
                            ' after, the id is 300; with {100, 200, 300, 400} after, it is 0.
                            For I As Integer = 0 To ProcessExcel.Count - 1
                                DaScartare = False
                                For S As Integer = 0 To RICERCALISTA.Count - 1
                                    If ProcessExcel(I).Id = RICERCALISTA(S).Id Then
                                        DaScartare = True
                                        Exit For
                                    End If
                                Next
                                If DaScartare = False Then
                                    If IDProcessoExcel = 0 Then
                                        IDProcessoExcel = ProcessExcel(I).Id
                                    Else
                                        IDProcessoExcel = 0
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                        PrimoMsgBox = "Documento Excel: Apertura Documento Excel"
                        ' The document is opened only after ShowApplication returned 0, using the
                        ' same read-only flag as the Word branch.
                        MioRisultato = ClsOffice.xls_OpenDocument(PathFileAperto, FileApertoSolaLettura, False, True, True, 0, False)

                        If MioRisultato <> 0 Then
                            ScriviLogErrori("Error " & MioRisultato & ":" & Err.Description, Err.Number, PrimoMsgBox, False, 0)
                            MsgBox("Error " & MioRisultato & ":" & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, ProcPerMsg)
                        End If
                    Else
                        ' A failed ShowApplication is logged and shown, and the tab still gets the
                        ' "Xls" icon below.
                        ScriviLogErrori("Error " & MioRisultato & ":" & Err.Description, Err.Number, PrimoMsgBox, False, 0)
                        MsgBox("Error " & MioRisultato & ":" & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, ProcPerMsg)
                    End If
                    PrimoMsgBox = "Documento Excel: Cambio Icona Tab"
                    FrmMain.SSTab1.TabPages(IDFormWord - 1).ImageKey = "Xls"
                Case Else
                    '----------------------------------------------------------------------
                    'Se il file contine l'estensione .P7m, allora lo apre col visualizzatore
                    'di firme
                    '----------------------------------------------------------------------
                    If InStr(1, UCase(MiaEstensione), ".P7", CompareMethod.Text) > 0 Then
                        ' Every extension containing ".P7" takes this branch. Under "VENERE" the
                        ' file is marked not to be sent to the web and shown with VediPP7M;
                        ' otherwise the shell opens it.
                        If TipoProcedura.Trim.ToUpper = "VENERE" Then
                            NonPortareFileSulWeb = True 'FEQ13033, Chiesto di non portamelo sul FTP, è gia li
                            PrimoMsgBox = "Documento Firmato: Visualizzazione P7M"
                            VediPP7M(PathFileAperto)
                        Else
                            PrimoMsgBox = "Documento Firmato: Apertura Documento"
                            ' Process.Start with a file path opens it in the program associated
                            ' with its extension, outside this form.
                            System.Diagnostics.Process.Start(PathFileAperto)
                        End If
                    Else
                        ' PDFs are shown in WebBrowser1 for every TipoProcedura, and the tab gets
                        ' the "PDF" icon.
                        If InStr(1, UCase(MiaEstensione), ".PDF", CompareMethod.Text) > 0 Then
                            PrimoMsgBox = "Documento PDF: Visualizzazione PDF"
                            VediPDF(PathFileAperto)
                            PrimoMsgBox = "Documento PDF: Cambio Icona Tab"
                            FrmMain.SSTab1.TabPages(IDFormWord - 1).ImageKey = "PDF"
                        Else
                            ' XML files always go to VediXML; only under "VENERE" are they also
                            ' marked not to be sent to the web.
                            If InStr(1, UCase(MiaEstensione), ".XML", CompareMethod.Text) > 0 Then
                                If Me.TipoProcedura.Trim.ToUpper = "VENERE" Then
                                    NonPortareFileSulWeb = True 'FEQ13033, Chiesto di non portamelo sul FTP, è gia li
                                End If
                                PrimoMsgBox = "Documento XML: Visualizzazione XML"
                                VediXML(PathFileAperto)
                                PrimoMsgBox = "Documento XML: Cambio Icona Tab"
                                FrmMain.SSTab1.TabPages(IDFormWord - 1).ImageKey = "XML"
                            Else
                                ' Every other extension goes to VediFileGenerico under "VENERE",
                                ' and to the shell otherwise.
                                If TipoProcedura.Trim.ToUpper = "VENERE" Then
                                    NonPortareFileSulWeb = True 'FEQ13033, Chiesto di non portamelo sul FTP, è gia li
                                    '--------------------------------------------------------------------
                                    'Le liste hanno il loro form e non più comune a tutti
                                    '--------------------------------------------------------------------
                                    PrimoMsgBox = "Documento Generico: Visualizzazione Lista"
                                    VediFileGenerico(PathFileAperto)
                                Else
                                    PrimoMsgBox = "Documento Generico: Apertura Documento"
                                    System.Diagnostics.Process.Start(PathFileAperto)
                                End If
                            End If
                        End If
                    End If

            End Select
            ' The wait panel is hidden only when the method ends normally. On the error path it
            ' stays visible and its label shows the stack trace.
            Me.lblAttesaCaricamento.Text = "Fine di VisualizzaFile..."
            Me.PnlAttesa.Visible = False
            Me.lblAttesaDett.Text = ""

        Catch ex As Exception
            Me.lblAttesaCaricamento.Text = "Accesso a gestione errori" & ex.StackTrace
            ' The error report gets the stack trace followed by the last PrimoMsgBox step reached.
            VisualizzaErrori(Me.Name, "VisualizzaFile", 0, ex.StackTrace & PrimoMsgBox & " ")

        End Try
    End Sub
    ''' <summary>
    ''' Shows a file in WebBrowser1 if the name is not blank and Dir$ finds it; otherwise it does
    ''' nothing.
    ''' </summary>
    Private Sub VediPDF(ByVal MioNomeFile As String)
        Dim PrimoMsgBox As String = ""
        ' Errors are reported with the current step, and Resume Next continues with the statement
        ' after the one that failed.
        On Error GoTo ErrVediPDF

        If Trim(MioNomeFile) <> "" Then
            'Elemento apribile.. bene... Questo elemento appare sullo schermo di windows... allora apriamolo
            'Apri Internet Explorer passandogli il documento
            PrimoMsgBox = "Test Esistenza '" & MioNomeFile & "'"
            If Dir$(MioNomeFile) <> "" Then
                PrimoMsgBox = "Apertura File '" & MioNomeFile & "'"
                ' Loading a blank page first clears what the browser showed before the new file is
                ' loaded.
                Me.WebBrowser1.Navigate("about:blank")
                Me.WebBrowser1.Visible = True
                Me.WebBrowser1.Navigate(MioNomeFile)

            End If
        End If
        Exit Sub

ErrVediPDF:
        VisualizzaErrori(Me.Name, "VediPDF", 0, PrimoMsgBox)
        Resume Next
    End Sub
    ''' <summary>
    ''' Brings the Word window held in ClsOffice.MwrdHwnd to the foreground, but only while PnlWord
    ''' is shown. Any error is ignored.
    ''' </summary>
    Private Sub AttivaDoc()
        Try
            If PnlWord.Visible = True Then
                ClsOffice.APISetForegroundWindow(ClsOffice.MwrdHwnd)

            End If
        Catch ex As Exception
        End Try
    End Sub
#Region "Chiudi"
    ''' <summary>
    ''' Closing the document window: every file is closed and what changed goes up (a failure
    ''' cancels the close), Word, Excel and the signed-file viewer are quit, the default printer of
    ''' the start is put back, and the tab is taken off FrmMain.
    ''' </summary>
    Private Sub FrmMenuWord_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' If ChiudiTuttiFile reports a failure, the close is cancelled before any application
            ' is quit, so the form stays open with its viewers.
            If Not ChiudiTuttiFile() Then
                e.Cancel = True
                Exit Sub
            End If
            If PnlWord.Visible Then QuitWord()
            If PnlExcel.Visible Then QuitExcel()
            If PnlP7M.Visible Then QuitFirma()
            ' The printer names are compared case-insensitively, so the default is set again only
            ' when it really differs from StampantePredefinitaAvvio.
            If StampantePredefinitaAvvio <> "" AndAlso UCase(GestioneStampante.DefaultPrinterName()) <> UCase(StampantePredefinitaAvvio) Then
                GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
            End If
            ' After this window has closed (FrmMain may close with its last tab); FrmMain closing
            ' closes its windows again, and then the tab is gone already.
            If e.CloseReason <> CloseReason.MdiFormClosing Then FrmMain.BeginInvoke(New Action(Of Integer)(AddressOf FrmMain.ChiudiGestioneDoc), IDFormWord)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMenuWord_FormClosing", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Opens for reading the file of a node tagged "File" and its id (keyed by its web path, as
    ''' PopolaTVWMieiDoc makes it): downloaded into the reading folder and opened in its program.
    ''' </summary>
    Private Sub TvwMieiDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TvwMieiDoc.DoubleClick
        Try
            Dim Nodo As TreeNode = TvwMieiDoc.SelectedNode
            ' Only nodes whose Tag begins with "File" are opened. The node Name is the path sent
            ' to the web service and the source of the local file name.
            If Nodo Is Nothing OrElse Mid(Nodo.Tag, 1, 4) <> "File" Then Exit Sub
            ' The service request is built by CreaXml from the session, the node path and the
            ' trimmed CodEnte and CodAmbiente. It is sent to the service named
            ' "GartevexConnecting_2".
            Dim Contenuto() As Byte = ChiamaWebService("GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELETTURATEMP", IDSessionLogin, Nodo.Name, Trim(CodEnte), Trim(CodAmbiente)))
            ' A Nothing result means the download failed: the user is told and nothing is written
            ' to disk.
            If Contenuto Is Nothing Then
                MsgBox("ATTENZIONE: Errore durante il Download del File" & vbCr & vbCr & Nodo.Name, MsgBoxStyle.Information, ProcPerMsg)
                Exit Sub
            End If
            ' Only the file name of the web path is kept, so two nodes with the same name in
            ' different folders write to the same local file.
            Dim PathLettura As String = PathProceduraTempLettura & "\" & NomeFileDaPercorso(Nodo.Name, False)
            ' WriteAllBytes replaces any file already at this path.
            System.IO.File.WriteAllBytes(PathLettura, Contenuto)
            ' The file is opened in the program associated with its extension, not inside this
            ' form.
            System.Diagnostics.Process.Start(PathLettura)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "TvwMieiDoc_DoubleClick", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Quits Word, asking the user whether to save, then drops the ClsOffice reference and hides
    ''' PnlWord and btnProprieta. It returns False only when an exception is raised; otherwise the
    ''' final assignment sets the result to True.
    ''' </summary>
    Private Function QuitWord() As Boolean
        Try
            lblAttesaCaricamento.Text = "Chiusura di Word in Corso...."
            PnlAttesa.Visible = True
            Application.DoEvents()
            ' The wait panel is shown and painted with DoEvents before the quit call, because that
            ' call can wait on the user's save answer.
            QuitWord = ClsOffice.wrd_QuitApplication(TalveTo.GartevexTipoSalvataggio.EffettuaDomanda)
            'Close Word
            ClsOffice.ObjWordApp = Nothing

            PnlWord.Visible = False
            PnlAttesa.Visible = False
            Application.DoEvents()
            QuitWord = True
            btnProprieta.Visible = False
        Catch ex As Exception
            QuitWord = False
            VisualizzaErrori(Me.Name, "QuitWord", 0, "")
        End Try
    End Function
    ''' <summary>
    ''' Quits Excel, asking the user whether to save, drops the ClsOffice reference and kills any
    ''' Excel process still running under IDProcessoExcel. Like QuitWord, it returns False only on
    ''' an exception.
    ''' </summary>
    Private Function QuitExcel() As Boolean
        Dim PrimoMsgBox As String = ""
        Try
            lblAttesaCaricamento.Text = "Chiusura di Excel in Corso...."
            PnlAttesa.Visible = True
            Application.DoEvents()
            PrimoMsgBox = "Chiusura Excel"
            QuitExcel = ClsOffice.xls_QuitApplication(TalveTo.GartevexTipoSalvataggio.EffettuaDomanda)
            ClsOffice.ObjExcelApp = Nothing
            PrimoMsgBox = "Ricerca Processo Excel Appeso"
            ' IDProcessoExcel is the one new Excel process that VisualizzaFile found when it
            ' started Excel. When it is 0, no process is killed.
            If IDProcessoExcel > 0 Then
                Dim PROCESSO As System.Diagnostics.Process = Nothing
                Try
                    ' GetProcessById raises ArgumentException when no process has that id, which
                    ' here means Excel has already ended.
                    PROCESSO = System.Diagnostics.Process.GetProcessById(IDProcessoExcel)
                Catch exProcesso As ArgumentException
                    'Il processo è già terminato
                    PROCESSO = Nothing
                End Try
                If Not PROCESSO Is Nothing Then
                    PrimoMsgBox = "Chiusura Processo Excel Appeso"
                    ' Killing runs after xls_QuitApplication, so only a process left running after
                    ' the quit is ended.
                    PROCESSO.Kill()
                End If
            End If
            PnlExcel.Visible = False
            PnlAttesa.Visible = False
            Application.DoEvents()
            QuitExcel = True
        Catch ex As Exception
            QuitExcel = False
            VisualizzaErrori(Me.Name, "QuitExcel", 0, PrimoMsgBox)
        End Try
    End Function
    ''' <summary>
    ''' Closes the signed-file viewer: when PnlWordP7M is shown, its Word document is closed and
    ''' Word is quit without saving. The WBP7M browser is then blanked and PnlP7M hidden.
    ''' </summary>
    Private Function QuitFirma() As Boolean
        Try
            lblAttesaCaricamento.Text = "Chiusura del Documento in corso..."
            PnlAttesa.Visible = True
            Application.DoEvents()
            ' The Word calls run only when PnlWordP7M is shown; the browser is blanked in every
            ' case.
            If PnlWordP7M.Visible = True Then
                ClsOffice.wrd_CloseDocument(TalveTo.GartevexTipoSalvataggio.NonSalvare)
                ClsOffice.wrd_QuitApplication(TalveTo.GartevexTipoSalvataggio.NonSalvare)
            End If
            WBP7M.Navigate("about:blank")
            PnlP7M.Visible = False
            PnlAttesa.Visible = False
            Application.DoEvents()
            QuitFirma = True
        Catch ex As Exception
            QuitFirma = False
            VisualizzaErrori(Me.Name, "QuitFirma", 0, "")
        End Try
    End Function
#End Region
End Class
