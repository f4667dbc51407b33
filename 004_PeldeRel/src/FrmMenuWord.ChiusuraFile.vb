' Closes the document open in the form's Word, Excel or browser panel, saves it if the user asks,
' uploads the file and then deletes the local copy. ChiudiTuttiFile drives the sequence. It walks
' the open documents of the active office automation, taking the enumeration path when TipoOffice
' is 2 and the Word or Excel collections otherwise, and passes each document to CloseWordDoc or
' CloseExcelDoc. Those two ask whether to save and send a Yes to SalvaFileDoc, which first calls
' AggiornaDataSeDocModificato so a modified document can be reported to a web service. A cancelled
' close stops the whole sequence with False before any upload, and ChiudiDocFileAperto quits the
' office applications only when the sequence returns True. The visibility of PnlWord, PnlExcel and
' WebBrowser1 decides which branches run.
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes all Word or Excel documents, resets the browser, then uploads and deletes the edited
    ''' file; returns False if the user cancelled a close, the upload failed or an error occurred.
    ''' </summary>
    Public Function ChiudiTuttiFile() As Boolean

        ' ret is set True at the start of the Try and drops to False on a cancelled or failed
        ' close, a failed upload or any caught exception. It reaches the caller through the
        ' function name at the end.
        Dim ret As Boolean

        'WordApp -> Siscoffice.ClsGartevexOffice
        Dim objWordDoc As Object

        'ExcelApp -> Siscoffice.ClsGartevexOffice
        Dim objExcelWorkB As Object

        ' Holds the enumeration returned by getComponents in the OpenOffice branches. The same
        ' variable is reused for both the text-document loop and the spreadsheet loop.
        Dim wrdTypeLib As Object = Nothing

        ' StrErr is overwritten before each risky step, so the outer Catch reports the step that
        ' was running when the exception was thrown.
        Dim StrErr As String = ""

        Try

            ret = True

            '********************************************************************************************
            'Attiva Documento
            '********************************************************************************************
            StrErr = "Attivazione Documento"
            ' Called first, before any saved-state check or close below.
            AttivaDoc()


            '********************************************************************************************
            'WORD
            '********************************************************************************************
            If PnlWord.Visible Then

                Dim ModificheNonSalvate As Boolean

                ' Captured before the preview or any close runs. Both later SESAMO branches
                ' therefore decide whether to save again from the state the document had on entry.
                ModificheNonSalvate = Not ClsOffice.wrd_IsDocSaved

                'Procedura Sesamo:
                '--------------------------------------------------------------------------------------------
                If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then

                    StrErr = "Sesamo - Test Se Doc Salvato"

                    StrErr = "Sesamo - Lancio Anteprima_Sesamo"
                    ' In the SESAMO/STAMPAATTO case, preview mode 1 runs before closing. If a
                    ' close is later cancelled, mode 2 runs, and the document is saved again when
                    ' it had unsaved changes on entry.
                    Call Anteprima_Sesamo(1)

                    If ModificheNonSalvate Then
                        StrErr = "Sesamo - Salva Doc"
                        ClsOffice.wrd_SaveDocument()
                    End If

                End If


                'OPENOFFICE
                '--------------------------------------------------------------------------------------------
                If TipoOffice = 2 Then

                    Try

                        StrErr = "Chiusura Documenti OpenOffice"

                        ' The OpenOffice documents are read through an enumeration, and the loop
                        ' continues until hasMoreElements is false.
                        wrdTypeLib = ClsOffice.ObjWordApp.getComponents.createEnumeration

                        Do While wrdTypeLib.hasMoreElements
                            objWordDoc = wrdTypeLib.nextElement

                            'chiude il singolo documento
                            If Not CloseWordDoc(objWordDoc) Then

                                ' A False from CloseWordDoc means the user cancelled or the close
                                ' failed. The routine stops here, so the remaining documents stay
                                ' open and no upload happens.
                                ret = False

                                'Procedura Sesamo:
                                '------------------------------------------
                                If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                                    StrErr = "Sesamo - Lancio Anteprima_Sesamo(2)"
                                    Call Anteprima_Sesamo(2)

                                    If ModificheNonSalvate Then
                                        StrErr = "Sesamo - Salva Doc"
                                        ClsOffice.wrd_SaveDocument()
                                    End If
                                End If

                                ' Jumps past the browser reset, the upload and the CkComandiRight
                                ' update. The label is inside the Try, so ret keeps False and no
                                ' error is reported.
                                GoTo Uscita
                            End If
                        Loop

                    Catch ex As Exception
                    End Try

                Else  'MICROSOFT WORD
                    '--------------------------------------------------------------------------------------------

                    'apertura del ciclo fino alla chiusura di tutti i file word
                    If ClsOffice.GetServerStatus(ClsOffice.ObjWordApp) = TalveTo.ServerStatus.ServerIsReady Then

                        ' The Documents collection is 1-based and is walked from the end, so
                        ' closing document i does not shift the indices still to visit. With three
                        ' open documents the loop visits 3, then 2, then 1.
                        StrErr = "Chiusura Documenti Word"

                        'apertura ciclo inverso per chiudere i file inverso per gestire documenti protetti dall’utente
                        For i As Integer = ClsOffice.ObjWordApp.Documents.Count To 1 Step -1

                            'chiude il singolo documento
                            If Not CloseWordDoc(ClsOffice.ObjWordApp.Documents(i)) Then

                                ' Re-enables Word's screen redraw before control goes back to the
                                ' user who cancelled.
                                ClsOffice.ObjWordApp.ScreenUpdating = True

                                ret = False

                                'Procedura Sesamo:
                                '------------------------------------------
                                If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                                    StrErr = "Sesamo - Lancio Anteprima_Sesamo(2)"
                                    Call Anteprima_Sesamo(2)

                                    If ModificheNonSalvate Then
                                        StrErr = "Sesamo - Salva Doc"
                                        ClsOffice.wrd_SaveDocument()
                                    End If
                                End If

                                ' Same exit as in the OpenOffice loop: the rest of the sequence is
                                ' skipped and False is returned without an error message.
                                GoTo Uscita
                            End If

                        Next

                    End If

                End If

            End If

            '********************************************************************************************
            'EXCEL
            '********************************************************************************************
            If PnlExcel.Visible Then

                'OPENOFFICE
                '--------------------------------------------------------------------------------------------
                If TipoOffice = 2 Then

                    StrErr = "Chiusura Fogli di calcolo OpenOffice"

                    Try

                        ' The same enumeration pattern is used for spreadsheets, reusing
                        ' wrdTypeLib.
                        wrdTypeLib = ClsOffice.ObjExcelApp.getComponents.createEnumeration

                        Do While wrdTypeLib.hasMoreElements
                            objExcelWorkB = wrdTypeLib.nextElement

                            'chiude il singolo documento
                            If Not CloseExcelDoc(objExcelWorkB) Then
                                ret = False

                                ' Unlike the Word branch, a cancelled spreadsheet close runs no
                                ' SESAMO preview or re-save before leaving.
                                GoTo Uscita
                            End If

                        Loop

                    Catch ex As Exception
                    End Try

                Else
                    'MICROSOFT EXCEL
                    '--------------------------------------------------------------------------------------------

                    'Termina l'eventuale modifica in corso in Excel
                    '(PER CONSENTIRE POI LA CHIUSURA DEL DOCUMENTO)
                    If TipoOffice = 1 Then
                        StrErr = "Ricerca Processo Excel"
                        ' Searches for the Excel process by the bare file name of PathFileAperto.
                        ' A result of 0 or less means no match, and the edit-termination step is
                        ' skipped. This branch runs only when TipoOffice is exactly 1.
                        Dim IDProc As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))

                        If IDProc > 0 Then
                            StrErr = "Termina Edit Excel"
                            Call Excel_TerminaEdit(IDProc)
                        End If

                        'apertura del ciclo fino alla chiusura di tutti i file excel

                        StrErr = "Chiusura Documenti Excel"

                        Try
                            ' If an exception is thrown while iterating Workbooks, it is caught
                            ' below and only beeps. ret is left unchanged and the sequence
                            ' continues to the browser and upload steps.
                            For Each objExcelWorkB In ClsOffice.ObjExcelApp.Workbooks

                                'chiude il singolo documento
                                If Not CloseExcelDoc(objExcelWorkB) Then

                                    ClsOffice.ObjExcelApp.ScreenUpdating = True

                                    ret = False

                                    GoTo Uscita
                                End If

                            Next

                        Catch ex As Exception
                            Beep()
                        End Try
                    End If

                End If

            End If


            '********************************************************************************************
            'BROWSER
            '********************************************************************************************
            If WebBrowser1.Visible Then

                'NELLA APPLICAZIONE DOC->TESTO, 
                'UNA VOLTA CHE IL DOCUMENTO VIENE IMPORTATO, 
                'VIENE APERTO IN VIS:
                'QUESTO VIENE FATTO CON WebBrowser1.Navigate(url)
                'PER CHIUDERE IL DOCUMENTO DOC E ANNULLARE L'OGGETTO
                'IN MEMORIA, SI DOVREBBE QUINDI NAVIGARE IN WebBrowser1
                'SULL'URL (about:blank)

                StrErr = "Impostazione pagina bianca"

                WebBrowser1.Navigate("about:blank")
                'pausa di 200ms per respirare
                Call Application.DoEvents()
                ' DoEvents lets the control process the blank-page navigation, and the 200 ms
                ' sleep follows before the file is uploaded and deleted.
                Call System.Threading.Thread.Sleep(200)

            End If

            '********************************************************************************************
            'UPLOAD FILE
            '********************************************************************************************
            If Not FileApertoSolaLettura And Trim(PathFileAperto) <> "" Then

                ' The upload is skipped for read-only files, for an empty path, or when
                ' NonPortareFileSulWeb is set. In these cases the local file is kept.
                If Not NonPortareFileSulWeb Then

                    StrErr = "Upload File '" & NomeFileDaPercorso(PathFileAperto, False) & "'"

                    ' The two branches differ only in the id passed to UploadFile: VENERE uploads
                    ' under IDDocumento, and every other procedure uses IDDocFile.
                    If Trim(UCase(TipoProcedura)) = "VENERE" Then

                        '18/06/2010: Modifica Venere
                        If UploadFile(PathTestoWEB, IDDocumento, PathFileAperto, 0L, "", False, False, "") Then

                            'Cancella il file appena cooncluso l'invio
                            StrErr = "Eliminazione File '" & PathFileAperto & "'"
                            ' The file is deleted only after UploadFile returns True. Clearing the
                            ' paths and IDDocFile afterwards means a second call finds an empty
                            ' path and skips the upload.
                            Call System.IO.File.Delete(PathFileAperto)

                            PathFileAperto = ""
                            PathTestoWEB = ""

                            IDDocFile = 0

                        Else
                            ' On a failed upload the local file and its paths are left in place,
                            ' so a later call can try again.
                            ret = False
                        End If
                    Else
                        If UploadFile(PathTestoWEB, IDDocFile, PathFileAperto, 0L, "", False, False, "") Then

                            'Cancella il file appena concluso l'invio
                            StrErr = "Eliminazione File '" & PathFileAperto & "'"
                            Call System.IO.File.Delete(PathFileAperto)

                            PathFileAperto = ""
                            PathTestoWEB = ""

                            IDDocFile = 0

                        Else
                            ret = False
                        End If
                    End If
                End If

            End If

            ' Reached only when no close was cancelled or failed; an exception or any GoTo Uscita
            ' skips it.
            CkComandiRight.Checked = True

' The label sits inside the Try, so jumps to it bypass the Catch and ret keeps whatever value was
' set before the jump.
Uscita:

        Catch ex As Exception
            ret = False
            VisualizzaErrori(Me.Name, "ChiudiTuttiFile", 0L, StrErr)
        End Try

        ChiudiTuttiFile = ret

    End Function

    'Ciclo e chiusura di ogni singola sessione di word
    Private Function CloseWordDoc(ByVal wrdDoc As Object) As Boolean

        ' ret stays False until the final close call. An Exit Function on Cancel therefore returns
        ' False, which stops ChiudiTuttiFile.
        Dim ret As Boolean
        Dim StrErr As String = ""

        Try

            ret = False

            StrErr = "Test se Documento in sola lettura"

            ' The read-only and saved checks go through ClsOffice, while the wrdDoc argument is
            ' used only for the prompt's name and for setting Saved. A read-only document is
            ' marked saved, so the prompt below is skipped for it.
            If ClsOffice.wrd_IsDocReadOnly Then
                ClsOffice.wrd_SetDocSaved(True)
            End If

            'test se il documento è stato salvato
            StrErr = "Test se Documento salvato"

            If Not ClsOffice.wrd_IsDocSaved() Then

                Dim s As Integer

                If TipoOffice = 1 Then
                    ' For TipoOffice 1 the user chooses Yes, No or Cancel. For any other type s is
                    ' set to 6, the value of MsgBoxResult.Yes, but the Select below runs only for
                    ' type 1, so no save happens on that path before the close.
                    s = MsgBox("SI VOGLIONO SALVARE LE MODIFICHE EFFETTUATE AL TESTO " & wrdDoc.Name & "?", MsgBoxStyle.YesNoCancel, ProcPerMsg)
                Else
                    s = 6
                End If

                If TipoOffice = 1 Then
                    Select Case s

                        Case MsgBoxResult.Yes 'SI
                            StrErr = "Salvataggio Documento"
                            Call SalvaFileDoc()

                        Case MsgBoxResult.No 'NO
                            StrErr = "Impostazione Documento salvato"
                            ' No marks the document as saved, so the close that follows treats it
                            ' as unchanged.
                            wrdDoc.Saved = True

                        Case Else 'ANNULLA
                            ' Cancel, or dismissing the box, leaves ret False.
                            Exit Function

                    End Select

                End If

            End If


            StrErr = "Chiusura Documento Aperto"
            ' The close result becomes the function's result, so a failed close also stops
            ' ChiudiTuttiFile.
            ret = ClsOffice.wrd_CloseDocument(TalveTo.GartevexTipoSalvataggio.EffettuaDomanda)


        Catch ex As Exception
            ret = False
            VisualizzaErrori(Me.Name, "CloseWordDoc", 0L, StrErr)

        End Try

        CloseWordDoc = ret

    End Function

    'Chiusura di ogni singola sessione di excel
    Private Function CloseExcelDoc(ByVal ExcelWorkB As Object) As Boolean

        Dim ret As Boolean

        Try

            ' As in CloseWordDoc, any early Exit Function returns False.
            ret = False

            'OPENOFFICE

            If TipoOffice = 2 Then
                ' For OpenOffice the prompt is always shown, whatever the saved state. Yes saves,
                ' No goes straight to the close, and any other result returns False.
                Dim ris As MsgBoxResult = MsgBox("SI VOGLIONO SALVARE LE MODIFICHE EFFETTUATE AL TESTO?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)

                Select Case ris

                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        Call SalvaFileDoc()

                    Case Else
                        Exit Function
                End Select

            Else
                'EXCEL

                If Not ExcelWorkB.Saved Then
                    Dim ris As MsgBoxResult = MsgBox("SI VOGLIONO SALVARE LE MODIFICHE EFFETTUATE AL TESTO " & ExcelWorkB.Name & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)

                    Select Case ris
                        Case MsgBoxResult.Yes
                            Call SalvaFileDoc()

                        Case MsgBoxResult.No
                            ' No marks the workbook as saved, so the close treats it as unchanged.
                            ExcelWorkB.Saved = True

                        Case Else
                            Exit Function
                    End Select
                End If
            End If

            ' TipoOffice 0 or 1 closes with EffettuaDomanda. Any higher type closes with
            ' NonSalvare, because the save choice was already made in the prompt above.
            If TipoOffice <= 1 Then
                ret = ClsOffice.xls_CloseDocument(TalveTo.GartevexTipoSalvataggio.EffettuaDomanda)
            Else
                ret = ClsOffice.xls_CloseDocument(TalveTo.GartevexTipoSalvataggio.NonSalvare)
            End If

        Catch ex As Exception
            ret = False
            ' No step text is tracked here, so the report carries an empty description.
            VisualizzaErrori(Me.Name, "CloseExcelDoc", 0L, "")
        End Try

        CloseExcelDoc = ret

    End Function


    ''' <summary>
    ''' Saves the document in the visible panel, and Word takes precedence when both panels are
    ''' visible. It is also called from the close prompts when the user answers Yes.
    ''' </summary>
    Public Sub SalvaFileDoc()

        Dim nome As String
        Dim StrErr As String = ""

        Try

            ' nome stays empty throughout, so each save below takes its no-argument form.
            nome = ""

            'WORD-----------------------------------------------------------------------------
            If PnlWord.Visible Then

                StrErr = "Controllo se Doc Aperto"

                ' With Word automation the method exits when the server is not ready or no
                ' document is open. The OpenOffice path skips this check.
                If TipoOffice = 1 Then
                    If ClsOffice.GetServerStatus(ClsOffice.ObjWordApp) <> TalveTo.ServerStatus.ServerIsReady OrElse
                       ClsOffice.ObjWordApp.Documents.Count = 0 Then
                        Exit Sub
                    End If
                End If

                StrErr = "Lancio routine 'AggiornaDataSeDocModificato'"
                ' Must run before the save, because it reads the unsaved state. Once saved, the
                ' document would report no changes and the date update would be skipped.
                Call AggiornaDataSeDocModificato()

                'salva il documento word
                StrErr = "Salvataggio Documento Word"

                If Trim(nome) <> "" Then
                    ClsOffice.wrd_SaveDocument(nome, 0)
                Else
                    ClsOffice.wrd_SaveDocument()
                End If

            ElseIf PnlExcel.Visible Then
                'EXCEL-----------------------------------------------------------------------------

                If TipoOffice = 1 Then
                    StrErr = "Ricerca processo Excel"
                    ' Ends any pending cell edit in the Excel process before the sheet count and
                    ' the save.
                    Dim IDProc As Integer = Excel_CercaIDProcesso(TipoOffice, NomeFileDaPercorso(PathFileAperto, False))

                    If IDProc > 0 Then
                        StrErr = "Termina Edit Excel"
                        Call Excel_TerminaEdit(IDProc)
                    End If
                End If

                StrErr = "Conta Fogli Excel"
                ' A count of zero means there is no workbook to save.
                If ClsOffice.xls_GetSheetsCount = 0 Then
                    Exit Sub
                End If

                StrErr = "Lancio routine 'AggiornaDataSeDocModificato'"
                Call AggiornaDataSeDocModificato()

                'salva il documento excel
                StrErr = "Salvataggio Documento Excel"

                If Trim(nome) <> "" Then
                    If TipoOffice = 1 Then
                        ClsOffice.ObjExcelApp.ActiveWorkbook.Activate()
                    End If
                    ClsOffice.xls_SaveDocument(nome)
                Else
                    If TipoOffice = 1 Then
                        ClsOffice.ObjExcelApp.ActiveWorkbook.Activate()
                    End If
                    ClsOffice.xls_SaveDocument()
                End If

                Call AttivaExcel()

            End If

            Call AttivaDoc()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "SalvaFileDoc", 0L, StrErr)

        End Try

    End Sub

    ''' <summary>
    ''' Reports a modified document to the web service, and only for procedure OLIMPO. It acts only
    ''' when the visible document is writable and unsaved, and does nothing further once
    ''' SalvataggioDataDocGiàEffettuato is True.
    ''' </summary>
    Private Sub AggiornaDataSeDocModificato()

        Dim Modifiche As Boolean
        Dim StrErr As String = ""
        Dim WebSrv As Object

        Try
            Modifiche = False

            ' Once the flag is set, every later save skips this whole check.
            If SalvataggioDataDocGiàEffettuato Then
                Exit Sub
            End If

            Modifiche = False

            If PnlWord.Visible Then
                'WORD---------------------------------------

                StrErr = "Documento Word: Testo se Sola Lettura"
                If Not ClsOffice.wrd_IsDocReadOnly Then

                    StrErr = "Documento Word: Testo se Salvato"
                    If Not ClsOffice.wrd_IsDocSaved Then
                        Modifiche = True
                    End If
                End If

            ElseIf PnlExcel.Visible Then
                'EXCEL--------------------------------------

                StrErr = "Documento Excel: Testo se Sola Lettura"
                If Not ClsOffice.xls_IsDocReadOnly Then

                    StrErr = "Documento Excel: Testo se Salvato"
                    If Not ClsOffice.xls_IsDocSaved Then
                        Modifiche = True
                    End If
                End If


            Else
                Modifiche = False
                GoTo Uscita

            End If

            ' An unchanged or read-only document, or no visible panel, leaves the flag unset, so a
            ' later save that does have changes tries again.
            If Not Modifiche Then
                GoTo Uscita
            End If

            'Richiama il Ws per effettuare il salvataggio della data del documento
            If TipoProcedura = "OLIMPO" Then

                StrErr = "Inizializzazione WebService " & TipoProcedura

                ' The endpoint is LinkProceduraWEB with /WebService.asmx appended. If
                ' initialization returns Nothing, the jump skips setting the flag, so a later save
                ' retries.
                WebSrv = InizializzaWebService(TipoProcedura, LinkProceduraWEB & "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)
                If WebSrv Is Nothing Then
                    GoTo Uscita
                End If

                StrErr = "Lancio Routine 'AggiornaDataDocumento' da WebService"

                'Porta data su DB se è Procedura OLIMPO
                Dim ret As Boolean

                Try
                    Dim XD As String
                    ' Builds the request from the command name, session id, numeric document id
                    ' (Val gives 0 for non-numeric text), entity and environment codes, with the
                    ' remaining fields empty. The XML is then encrypted and its first character
                    ' dropped before it is sent.
                    XD = CreaXml("AGGIORNADATADOCUMENTO", Trim(IDSessionLogin), Val(IDDocumento), Trim(CodEnte), Trim(CodAmbiente), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    XD = CryptStringa(XD)
                    XD = Mid(XD, 2)
                    ret = WebSrv.GartevexConnecting_1(XD, Nothing)

                Catch ex As Exception

                    ' Oltre la data limite blocco la funzionalita'
                    If (DateDiff("d", Now.Date, "01/03/2022") < 0) Then
                        ret = False
                    Else

                        'Chiamata obsoleta
                        ret = WebSrv.AggiornaDataDocumento(Trim(IDSessionLogin), Val(IDDocumento), Trim(CodEnte), Trim(CodAmbiente)) = False
                    End If

                End Try

                ' A failed update is logged and shown, but the flag below is still set, so the
                ' update is not retried.
                If Not ret Then
                    ScriviLogErrori("Aggiornamento data del documento non riuscito.", "", StrErr, True, 0)
                    MsgBox("Aggiornamento data del documento non riuscito.", MsgBoxStyle.Exclamation)
                End If

            End If

            ' Set whenever a modified document reaches this point, including procedures other than
            ' OLIMPO, where no call is made.
            SalvataggioDataDocGiàEffettuato = True


Uscita:

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "AggiornaDataSeDocModificato", 0L, StrErr)
        End Try

    End Sub


    Private Sub CmdChiudiDocAperto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChiudiDocAperto.Click
        Try

            ' When the file list shows more than one item, only the current document is closed
            ' through ChiudiDocFileAperto. With one item, or with the list hidden, CmdChiudi_Click
            ' runs instead.
            If LstFile.Visible Then
                If LstFile.Items.Count > 1 Then
                    ChiudiDocFileAperto()
                Else
                    CmdChiudi_Click(Nothing, Nothing)
                End If
            Else
                CmdChiudi_Click(Nothing, Nothing)
            End If

            ' The detail panel is hidden on both paths.
            pnDettaglioLetteraOlimpo.Visible = False

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdChiudiDocAperto_Click", 0L, "")
        End Try
    End Sub

    Public Function ChiudiDocFileAperto() As Object
        Try

            ' The office applications are quit only when every close and the upload succeeded. A
            ' cancel leaves them running with their documents open.
            If ChiudiTuttiFile() Then

                If PnlWord.Visible Then
                    QuitWord()
                End If

                If PnlExcel.Visible Then
                    QuitExcel()
                End If

                If PnlP7M.Visible Then
                    QuitFirma()
                End If

                ' Checked after the quit calls, so it reads whatever panel visibility they leave
                ' behind.
                If Not PnlWord.Visible And Not PnlExcel.Visible Then
                    PnlDettagli.Visible = False
                End If

            End If

            ' The taskbar icon is reset even when the close was cancelled.
            FrmMain.CambiaIconaTaskBar("", "")

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ChiudiDocFileAperto", 0L, "")
        End Try
    End Function

    Private Sub CkComandiRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkComandiRight.Click
        Try

            ' Checked has already changed when Click fires, so unchecked means hide the panel.
            ' Both branches differ only in the tooltip and the panel visibility; the layout
            ' handlers are then called directly and the document is activated again.
            If Not CkComandiRight.Checked Then

                ToolTip1.SetToolTip(CkComandiRight, "Visualizza il Menù a Destra")
                PnlComandiRight.Visible = False
                Call FrmMenuWord_Resize(Nothing, Nothing)
                Call FrmMenuWord_SizeChanged(Nothing, Nothing, False)
                Call AttivaDoc()

            Else
                ToolTip1.SetToolTip(CkComandiRight, "Nasconde il Menù a Destra")
                PnlComandiRight.Visible = True
                Call FrmMenuWord_Resize(Nothing, Nothing)
                Call FrmMenuWord_SizeChanged(Nothing, Nothing, False)
                Call AttivaDoc()
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CkComandiRight_Click", 0L, "")
        End Try
    End Sub


End Class
