' Handles the toolbar buttons of the word-processing and spreadsheet menu form: preview, save,
' original and copy PDF, glossary insertion, text search and signature removal. Every handler
' reads the form's shared state (TipoProcedura, TipoTesto, TipoOffice, session and entity codes,
' document identifiers) and passes it on to dialogs, web service calls or ClsOffice helpers. Each
' handler wraps its work in Try and reports any failure through VisualizzaErrori with the form and
' handler name, so no error reaches the caller. Panel visibility, PnlWord or PnlExcel, decides
' which office path is taken.
Imports System.IO
Imports TalveTo

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    '***VARIABILI DI GESTIONE COLLEGAMENTO
    '****DEVONO assolutamente essere nominate con gli stessi nomi!!!!!

    ' variabili del programma

#Region "Events"

    ''' <summary>
    ''' Preview acts on the Word panel. For SESAMO with STAMPAATTO it first picks the default
    ''' printer and prepares the text, unless the key starts with "5" or BozzaProposta is "BOZZA".
    ''' </summary>
    Private Sub CmdAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAnteprima.Click
        Try
            If PnlWord.Visible = True Then

                If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then

                    'Stampante NAtti originale a laser
                    If Chiave.StartsWith("5") = False AndAlso BozzaProposta <> "BOZZA" Then
                        ' TipoTesto 2 selects the A4 printer. Any other value selects the other
                        ' printer and also runs ControlloTestoAtto_Sesamo, which the A4 case
                        ' skips.
                        Select Case TipoTesto
                            Case 2
                                GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI A4 STATO CIVILE")
                            Case Else
                                GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI STATO CIVILE")

                                Call ControlloTestoAtto_Sesamo()
                        End Select


                    End If

                    ' Runs for every SESAMO/STAMPAATTO preview, including keys starting with "5"
                    ' and drafts, which leave the default printer unchanged.
                    Call Anteprima_Sesamo(1)
                End If

                ClsOffice.wrd_PreviewDocument()
            ElseIf PnlExcel.Visible = True Then

                Select Case TipoOffice
                    Case 2

                End Select

            End If

            ' Runs after any branch, even when neither panel is visible: a main form 1200 pixels
            ' wide becomes 600.
            FrmMain.Width = FrmMain.Width / 2
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAnteprima_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalva.Click
        Try
            ' For these four procedure types, saving also closes the form by calling the close
            ' handler directly with Nothing arguments. For any other type the form stays open.
            If TipoProcedura = "GIOVE" Or TipoProcedura = "IO" Or TipoProcedura = "CALLISTO" Or TipoProcedura = "ANANKE" Then
                Call SalvaFileDoc()
                CmdChiudi_Click(Nothing, Nothing)
            Else
                Call SalvaFileDoc()
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdSalva_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdStampaOriginale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdStampaOriginale.Click
        Try
            ' True asks for the original; the copy button passes False to the same routine.
            CreaPDFOriginaleCopia(True)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdStampaOriginale_Click", 0, "")
        End Try
    End Sub
    Private Sub CmdStampaCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdStampaCopia.Click
        Try
            CreaPDFOriginaleCopia(False)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdStampaCopia_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdInsGlossario_Click(sender As System.Object, e As System.EventArgs) Handles CmdInsGlossario.Click
        Dim PathTemp As String

        Try
            'INSERISCO TESTO DA GLOSSARIO
            If PnlWord.Visible = False Then Exit Sub

            ' The glossary is only offered for VENERE, compared after trimming and upper-casing.
            ' Any other procedure type makes the button do nothing.
            If UCase(Trim(TipoProcedura)) = "VENERE" Then
                ' The dialog receives the session and document state it needs, with IDDocFile
                ' passed as IDAtto. It is shown modally, so PathTemp is read only after it closes.
                With FrmArgomenti
                    .TipoProcedura = TipoProcedura
                    .LinkProceduraWEB = LinkProceduraWEB
                    .IDSessionLogin = IDSessionLogin
                    .CodEnte = CodEnte
                    .CodAmbiente = CodAmbiente
                    .TipoTesto = TipoTesto
                    .IDAtto = IDDocFile
                    .TipoOffice = TipoOffice
                    .UserWs = UserWs
                    .PasswordWs = PasswordWs

                    .ShowDialog()

                    PathTemp = .PathTemp
                End With

                ' A blank path means no text was chosen.
                If Trim(PathTemp) = "" Then Exit Sub

                If TipoOffice = 1 Then
                    'WORD
                    Call wrd_InsertDocument(ClsOffice.ObjWordApp, ClsOffice.ObjWordDoc, PathTemp, TipoOffice)

                    ' After insertion, pending messages are processed and a 200 ms pause is taken
                    ' before the temporary file is deleted.
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(200)

                    ' A failed deletion is only logged, so the insertion still counts as done and
                    ' no error is shown.
                    Try
                        System.IO.File.Delete(PathTemp)
                    Catch ex As Exception
                        ScriviLogErrori(ex.Message, "", "Eliminazione File Temporaneo", False, 0)
                    End Try
                Else
                    'EXCEL
                    System.Windows.Forms.Application.DoEvents()

                    ' For Excel the chosen file is opened with its associated application and is
                    ' not deleted.
                    System.Diagnostics.Process.Start(PathTemp)
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdInsGlossario_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdCercaTesti_Click(sender As System.Object, e As System.EventArgs) Handles CmdCercaTesti.Click
        Try
            ' Only connection and session data are passed here, with no document identifiers.
            With FrmElencoTesti
                .TipoProcedura = TipoProcedura
                .LinkProceduraWEB = LinkProceduraWEB
                .IDSessionLogin = IDSessionLogin
                .CodEnte = CodEnte
                .CodAmbiente = CodAmbiente
                .UserWs = UserWs
                .PasswordWs = PasswordWs
                .ShowDialog()
            End With
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdCercaTesti_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdRimuoviFirma_Click(sender As System.Object, e As System.EventArgs) Handles CmdRimuoviFirma.Click
        ' Removes the digital signature of the open file (FIRMAFILE_RIMUOVIFIRMADIGITALE) and reloads the list.
        Try
            Dim Risposta As String = ChiamaWebService("GartevexConnecting", CreaXml("FIRMAFILE_RIMUOVIFIRMADIGITALE", IDSessionLogin, IDDocumento, IDDocFile, TipoTesto, Trim(CodEnte), Trim(CodAmbiente)))
            ' Val reads the leading number of the reply, so "1" or "1|..." counts as success but
            ' "12" does not. On failure the message shows the reply from its third character on.
            If Val(Risposta) <> 1 Then MsgBox("ATTENZIONE: Rimozione della firma non riuscita." & vbCr & vbCr & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
            ' The file list is reloaded whether or not removal succeeded.
            CaricaListaFile(IDDocumento)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdRimuoviFirma_Click", 0, "")
        End Try
    End Sub


#End Region

End Class
