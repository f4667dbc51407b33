' Drives the document-editing form's side panel, its context menu, the paste command and the
' preview mode used when TipoProcedura is "SESAMO" and TipoFunzione is "STAMPAATTO".
' Anteprima_Sesamo is the core: action 1 opens the page view and action 2 closes it. Each branch
' splits on TipoOffice, using Word objects (Shapes, Selection.Find, ClosePrintPreview) for 1 and
' text frames for 2. Frame_Height and Frame_Width carry frame sizes from a close to the following
' open. Every handler catches its own exceptions and reports them through VisualizzaErrori with
' its method name.
Imports TalveTo

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''


    Private Sub btnAggiornaCampiPluri_Click(sender As Object, e As EventArgs) Handles btnAggiornaCampiPluri.Click
        Try

            ' Reuses the existing field-update handler with no sender or arguments, then hides the
            ' properties panel so it does not stay open over the refreshed document.
            cmdAggiornaCampi_Click(Nothing, Nothing)
            pnDettaglioLetteraOlimpo.Visible = False

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnAggiornaCampiPluri_Click", 0, "")
        End Try
    End Sub

    Private Sub btnProprieta_Click(sender As Object, e As EventArgs) Handles btnProprieta.Click
        Try

            ' The button acts as a toggle: a second click on an open panel only hides it.
            If pnDettaglioLetteraOlimpo.Visible Then
                pnDettaglioLetteraOlimpo.Visible = False
                Exit Sub
            End If
            pnDettaglioLetteraOlimpo.Top = btnProprieta.Top
            pnDettaglioLetteraOlimpo.Visible = True
            ' Anchors the panel to the right edge, 15 pixels left of PnlComandiRight; with a form
            ' 1200 wide, a panel 300 wide and a command strip 100 wide, Left = 1200 - 415 = 785.
            pnDettaglioLetteraOlimpo.Left = Me.Width - (pnDettaglioLetteraOlimpo.Width + PnlComandiRight.Width + 15)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnProprieta_Click", 0, "")
        End Try
    End Sub

    Private Sub btnCloseProprieta_Click(sender As Object, e As EventArgs) Handles btnCloseProprieta.Click
        Try

            pnDettaglioLetteraOlimpo.Visible = False

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnCloseProprieta_Click", 0, "")
        End Try
    End Sub

    Private Sub btnCreaPdfPluri_Click(sender As Object, e As EventArgs) Handles btnCreaPdfPluri.Click
        Try

            ' Delegates to the existing PDF command, passing no sender or arguments.
            CmdCreaPDF_Click(Nothing, Nothing)

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "btnCreaPdfPluri_Click", 0, "")
        End Try
    End Sub

    Private Sub LstFile_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstFile.MouseUp
        Try

            ' The document list's context menu is disabled entirely in the SESAMO procedure.
            If TipoProcedura = "SESAMO" Then Exit Sub

            If LstFile.Items.Count = 0 Then
                Exit Sub
            End If

            If e.Button = MouseButtons.Right Then
                MenuDocumento.Show(MousePosition)
            End If


            ' Runs after any mouse button, not only the right one, so the paste item always
            ' matches whether files are currently on the clipboard.
            MenuIncolla.Enabled = False
            If ClipboardAreFilesCopied() Then
                MenuIncolla.Enabled = True
            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "LstFile_MouseUp", 0, "")
        End Try
    End Sub

    Private Sub Anteprima_Sesamo(ByVal TipoAzione As Integer)
        Try
            If ClsOffice Is Nothing Then Exit Sub
            If ClsOffice.ObjWordApp Is Nothing Then Exit Sub

            If ClsOffice.ObjWordApp.documents.count = 0 Then Exit Sub

            ' Multi-column layouts and any paper size other than 7 force TipoTesto to 0, so the
            ' act-formatting branches below (TipoTesto 2) run only for single-column documents of
            ' that size.
            If ClsOffice.ObjWordApp.ActiveDocument.PageSetup.TextColumns.count > 1 _
                OrElse ClsOffice.ObjWordApp.ActiveDocument.PageSetup.PaperSize <> 7 Then
                TipoTesto = 0
            End If

            Select Case TipoAzione
                Case 1
                    'apro pagina Word
                    cmdChiudiAnteprima.Visible = True
                    CmdAnteprima.Visible = False
                    Select Case TipoTesto
                        Case 2
                            ' The wait panel is shown and DoEvents lets it repaint before the long
                            ' Word formatting calls block the UI thread.
                            lblAttesaCaricamento.Text = "ATTENDERE! Formattazione documento in corso..."
                            lblAttesaDett.Text = ""
                            PnlAttesa.Visible = True
                            Application.DoEvents()

                            ' Row filling runs only while the end-of-body page has not fallen
                            ' before the active act page; formatting runs in every case.
                            If PaginaFINECORPO_Sesamo >= PaginaAttoAttiva_Sesamo Then
                                wrd_ImpostaRiempimentoRigaAttoA4(ClsOffice.ObjWordApp, ClsOffice.ObjwordDoc, TipoOffice)
                            End If
                            wrd_FormattaAttoA4(ClsOffice.ObjWordApp, ClsOffice.ObjwordDoc, TipoOffice)

                            PnlAttesa.Visible = False
                            Application.DoEvents()
                        Case Else
                            If TipoOffice = 1 Then
                                If ClsOffice.ObjWordApp.ActiveDocument.Shapes.Count > 0 Then
                                    ClsOffice.ObjWordApp.ActiveDocument.Shapes(1).Visible = True
                                End If
                            ElseIf TipoOffice = 2 Then
                                ' Restores the first two text frames to the sizes saved by the
                                ' last action 2; without a prior close, whatever the arrays
                                ' currently hold is applied.
                                For i As Integer = 0 To 1
                                    With ClsOffice.ObjWordDoc.getTextFrames.getByIndex(i)
                                        Dim mySize As Object = .getSize()
                                        mySize.Height = Frame_Height(i)
                                        mySize.Width = Frame_Width(i)
                                        .setSize(mySize)

                                    End With
                                Next i
                            End If
                    End Select
                Case 2
                    'chiudo Pagina Word 
                    cmdChiudiAnteprima.Visible = False
                    CmdAnteprima.Visible = True

                    Select Case TipoTesto
                        Case 2
                            'casi di formattazione atto
                            If TipoOffice = 1 Then
                                With ClsOffice.ObjWordApp.Selection
                                    'REGOLA STANDARD PER EVITARE PROBLEMI CON FORMATTAZIONE CARATTERI
                                    .Find.ClearFormatting()
                                    .Find.Replacement.ClearFormatting()
                                    .Find.text = vbTab
                                    .Find.Replacement.text = ""
                                    .Find.Forward = True
                                    .Find.Wrap = 1
                                    .Find.Execute(Replace:=2)
                                End With
                                ' Any exception from closing print preview is discarded, so the
                                ' close still completes and does not reach the outer error
                                ' handler.
                                Try
                                    ClsOffice.ObjWordApp.ActiveDocument.ClosePrintPreview()
                                Catch ex As Exception

                                End Try
                            Else
                                ' For TipoOffice values other than 1, preview closing is handed to
                                ' the ClsOffice wrapper instead.
                                ClsOffice.wrd_PreviewDocument()
                            End If
                        Case Else
                            If TipoOffice = 1 Then
                                ' Mirrors action 1, which makes this first shape visible again.
                                If ClsOffice.ObjWordApp.ActiveDocument.Shapes.Count > 0 Then
                                    ClsOffice.ObjWordApp.ActiveDocument.Shapes(1).Visible = False
                                End If

                                Try
                                    ClsOffice.ObjWordApp.ActiveDocument.ClosePrintPreview()
                                Catch ex As Exception

                                End Try
                            ElseIf TipoOffice = 2 Then
                                For i As Integer = 0 To 1
                                    With ClsOffice.ObjWordDoc.getTextFrames.getByIndex(i)
                                        Dim mySize As Object = .getSize()
                                        ' Sizes are saved only when the width is above 1000. A
                                        ' frame already shrunk to 10 by an earlier close therefore
                                        ' cannot overwrite the stored size, and a later open still
                                        ' restores the real dimensions.
                                        If mySize.Width > 1000 Then
                                            Frame_Height(i) = mySize.Height
                                            Frame_Width(i) = mySize.Width
                                        End If
                                        mySize.Height = 10
                                        mySize.Width = 10
                                        .setSize(mySize)
                                        ' The document is flagged as modified after each resize.
                                        ClsOffice.ObjWordDoc.Modified = True
                                    End With

                                Next i
                                ClsOffice.wrd_PreviewDocument()
                            End If
                    End Select


            End Select

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "Anteprima_Sesamo", 0, "")
        End Try
    End Sub
    Private Sub cmdChiudiAnteprima_Click(sender As Object, e As EventArgs) Handles cmdChiudiAnteprima.Click
        Try
            ' The button does nothing outside SESAMO act printing.
            If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                Anteprima_Sesamo(2)
                ' Puts back the default printer recorded in StampantePredefinitaAvvio, but only
                ' when one was recorded; an empty value leaves the current default as it is.
                If StampantePredefinitaAvvio <> "" Then
                    GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
                End If

            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdChiudiAnteprima_Click", 0, "")
        End Try
    End Sub

    Private Sub IncollaTesto()
        Try
            ' This local variable shadows the Clipboard class, which is why the next statement
            ' uses the fully qualified name.
            Dim Clipboard As Object
            Dim MyText As String

            ' 1. Ottiene i dati negli appunti.
            Clipboard = System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text, False)

            If Clipboard IsNot Nothing Then
                MyText = Clipboard.ToString

                ' Empty clipboard text is skipped rather than writing an empty string into the
                ' document.
                If MyText <> "" Then
                    ClsOffice.wrd_WriteText(MyText)

                    '''''''''''''''INTEGRAZIONE STANDALONE SESAMO '''''''''
                    If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                        ' After pasted text is inserted, an act-type document is reformatted and
                        ' then checked by ControlloTestoAtto_Sesamo, so the layout is rebuilt
                        ' around the new text.
                        If TipoTesto = 2 Then
                            wrd_FormattaAttoA4(ClsOffice.ObjWordApp, ClsOffice.ObjwordDoc, TipoOffice)
                        End If
                        '''''''''' controlla se stampo l'atto senza layout '
                        ControlloTestoAtto_Sesamo()
                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    End If

                End If
            End If
            ' Runs even when nothing was pasted, so the document is reactivated after every paste
            ' attempt.
            AttivaDoc()


        Catch ex As Exception
            VisualizzaErrori(Me.Name, "IncollaTesto", 0, "")
        End Try


    End Sub


    Private Sub CmdIncolla_Click(sender As Object, e As EventArgs) Handles CmdIncolla.Click
        Try

            ' The toolbar paste command simply forwards to IncollaTesto, which does its own error
            ' reporting.
            IncollaTesto()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdIncolla_Click", 0, "")
        End Try
    End Sub

End Class
