' Handles printing and act pages on the Word menu form for the two procedures chosen by
' TipoProcedura, SESAMO and SELENE. For a SESAMO act, ControlloTestoAtto_Sesamo walks the lines of
' the active Word document to reset their shading. The print button refuses multi-page documents,
' runs the preview and closes it after printing, while new pages and page deletion go through
' CreaNuovaPagina_Sesamo and EliminaPaginaAtto_Sesamo. For SELENE, printing switches the default
' printer to one named after TipoFunzione and later restores the printer kept in
' StampantePredefinitaAvvio. Every handler reports exceptions through VisualizzaErrori.
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    'CASE SESAMO-SELENE


    ''' <summary>
    ''' Funzione che controlla che la pagina del documento sia di a due colonne o ad una colonna e allinea il testo correttamente
    ''' </summary>
    ''' <remarks>Utilizzato dal Nuovo Atto di Stato Civile (Procedura di Sesamo)</remarks>
    Private Sub ControlloTestoAtto_Sesamo()
        Dim npRighe As Integer
        Dim ContaRighe As Integer
        Dim ControlloAltezzaRighe As Boolean

        Try
            ' Returns at once, leaving the document and PaginaAtto_Sesamo unchanged, when
            ' TipoOffice or TipoTesto is 2.
            If TipoOffice = 2 Then
                Exit Sub
            End If

            If TipoTesto = 2 Then
                Exit Sub
            End If

            ControlloAltezzaRighe = True

            ' An empty side defaults to D, and a single-column layout keeps whatever value was
            ' already stored.
            If PaginaAtto_Sesamo = "" Then PaginaAtto_Sesamo = "D"


            ' With two or more text columns, the side comes from the first two column widths: a
            ' wider first column gives D, an equal or narrower one gives S. For example, widths
            ' 300 and 200 give D, and 200 and 200 give S.
            If ClsOffice.ObjWordApp.ActiveDocument.PageSetup.TextColumns.count > 1 Then
                If ClsOffice.ObjWordApp.ActiveDocument.PageSetup.TextColumns(1).Width > ClsOffice.ObjWordApp.ActiveDocument.PageSetup.TextColumns(2).Width Then
                    PaginaAtto_Sesamo = "D"
                Else
                    PaginaAtto_Sesamo = "S"
                End If
            End If

            If InStr(PaginaAtto_Sesamo, "D") > 0 Then
                ClsOffice.ObjWordApp.Selection.HomeKey(6)
                ClsOffice.ObjWordApp.Selection.Find.ClearFormatting()
                ClsOffice.ObjWordApp.Selection.Find.Text = "^n"
                ClsOffice.ObjWordApp.Selection.Find.Execute()

                If ClsOffice.ObjWordApp.Selection.Information(10) > 1 Then
                    ControlloAltezzaRighe = False
                End If
            Else
                ' Otherwise it starts at the end of the document and jumps up 100 lines at a time
                ' until a jump leaves the line number unchanged, then moves to the start of that
                ' line.
                ClsOffice.ObjWordApp.Selection.EndKey(6)
                Do
                    npRighe = ClsOffice.ObjWordApp.Selection.Information(10)
                    ClsOffice.ObjWordApp.Selection.MoveUp(5, 100)
                Loop Until ClsOffice.ObjWordApp.Selection.Information(10) = npRighe

                ClsOffice.ObjWordApp.Selection.HomeKey(5)
            End If


            ' For each line, it selects up to the line end minus one character, sets the
            ' background shading to 16777215 (&HFFFFFF, white), then steps one line down or up as
            ' ControlloAltezzaRighe says. ContaRighe grows whenever a step leaves the line number
            ' unchanged and is never reset, so the loop ends after the second such step, not
            ' necessarily in a row.
            ContaRighe = 0
            Do
                npRighe = ClsOffice.ObjWordApp.Selection.Information(10)
                ClsOffice.ObjWordApp.Selection.EndKey(5, 1)
                ClsOffice.ObjWordApp.Selection.MoveLeft(1, 1, 1)
                ClsOffice.ObjWordApp.Selection.Font.Shading.BackgroundPatternColor = 16777215

                If ControlloAltezzaRighe = True Then
                    ClsOffice.ObjWordApp.Selection.MoveDown(5, 1)
                Else
                    ClsOffice.ObjWordApp.Selection.MoveUp(5, 1)
                End If

                ClsOffice.ObjWordApp.Selection.HomeKey(5)

                If ClsOffice.ObjWordApp.Selection.Information(10) = npRighe Then
                    ContaRighe = ContaRighe + 1
                End If
            Loop Until ContaRighe > 1


            ' Leaves the cursor at the start of the document for D and at its end otherwise.
            If InStr(PaginaAtto_Sesamo, "D") > 0 Then
                ClsOffice.ObjWordApp.Selection.HomeKey(6)
            Else
                ClsOffice.ObjWordApp.Selection.EndKey(6)
            End If

        Catch Errore As Exception
            ' Any automation error is shown to the user and the routine ends without rethrowing.
            VisualizzaErrori(Me.Name, "ControlloTestoAtto_Sesamo", 0, "")
        End Try
    End Sub


    Private Sub CmdStampa_Click(sender As Object, e As EventArgs) Handles CmdStampa.Click
        Dim NomePrinter As String

        Try
            'CONTROLLA CHE LA PAGINA SIA UNA
            If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                ' A SESAMO act must fit on one page; more pages are refused with a pointer to the
                ' Nuova Pagina button, and the document is reactivated.
                If ClsOffice.wrd_GetPagesCount() > 1 Then
                    MsgBox("ATTENZIONE! Il documento corrente è formato da più pagine!" & vbCrLf & "Per una stampa corretta delle pagine successive alla prima dell'atto, è necessario utilizzare il pulsante 'Nuova Pagina' disponibile tra gli strumenti in alto a destra.", MsgBoxStyle.Exclamation, ProcPerMsg)
                    Call AttivaDoc()
                    Exit Sub
                End If

                If MsgBox("Stampa atto di stato civile: caricare il modulo di stampa nella stampante predisposta per la stampa degli atti." & vbCrLf & vbCrLf & "Premere OK per avviare la stampa!", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Stampa") = vbCancel Then Exit Sub

                ' The flag is cleared before the preview handler runs, so only a value set during
                ' this preview can cancel the print.
                InterrompiStampa = False
                Call CmdAnteprima_Click(Nothing, Nothing)
                If InterrompiStampa Then
                    Exit Sub
                End If

            End If

            ' Each SELENE print function maps to a fixed printer name; an unlisted TipoFunzione
            ' leaves the name empty and the current default printer is used.
            If TipoProcedura = "SELENE" Then
                NomePrinter = ""

                Select Case TipoFunzione
                    Case "STAMPA_CDI"
                        NomePrinter = "STAMPANTE TALVAZO CDI"
                    Case "STAMPA_SCHEDA_INDIVIDUALE"
                        NomePrinter = "STAMPANTE SCHEDA INDIVIDUALE"
                    Case "STAMPA_FOGLIO_FAMIGLIA"
                        NomePrinter = "STAMPANTE FOGLIO FAMIGLIA"
                    Case "STAMPA_ETICHETTE"
                        NomePrinter = "STAMPANTE TALVAZO ETICHETTE"
                    Case "STAMPA_AP10"
                        NomePrinter = "STAMPANTE TALVAZO AP10"
                    Case "STAMPA_LISTE"
                        NomePrinter = "STAMPANTE TALVAZO LISTE"
                    Case "STAMPA_LISTE_GENERALI"
                        NomePrinter = "STAMPANTE LISTE GENERALI"
                    Case "STAMPA_FASCICOLI"
                        NomePrinter = "STAMPANTE TALVAZO FASCICOLI"
                    Case "STAMPA_SCHEDE"
                        NomePrinter = "STAMPANTE TALVAZO SCHEDE"
                    Case "STAMPA_TESSERE"
                        NomePrinter = "STAMPANTE TALVAZO CERTIFICATI"
                    Case "STAMPA_ETICHETTE_TESSERE"
                        NomePrinter = "STAMPANTE ETICHETTE TESSERA"
                End Select

                If NomePrinter <> "" Then
                    ' A missing printer is reported, but if the user chooses to continue, its name
                    ' is still passed to SetDefaultPrinter.
                    If GestioneStampante.StampanteEsiste(NomePrinter) = False Then
                        MsgBox("ATTENZIONE! Impossibile trovare '" & NomePrinter & "'!" & vbCrLf & vbCrLf & "SOLUZIONE: installare sul proprio computer una stampante nominata '" & NomePrinter & "' con il formato di stampa corretto.", MsgBoxStyle.Exclamation, ProcPerMsg)

                        If MsgBox("Continuare comunque con la stampa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, ProcPerMsg) = vbNo Then
                            Exit Sub
                        End If
                    End If

                    GestioneStampante.SetDefaultPrinter(NomePrinter)

                    ' Messages are pumped and 200 ms allowed around the default-printer switch
                    ' before Word prints.
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(200)
                    Application.DoEvents()
                End If
            End If


            'STAMPA IL DOCUMENTO
            ClsOffice.wrd_PrintOutDocument(1, 0, 0, False, 0, 0, False, Nothing)


            ' Closes the preview that was opened before printing.
            If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                Call cmdChiudiAnteprima_Click(Nothing, Nothing)
            End If

            If TipoProcedura = "SELENE" Then
                ' The startup default is put back only when one was recorded and the current
                ' default differs; the comparison ignores letter case, so names that differ only
                ' in case count as equal.
                If UCase(GestioneStampante.DefaultPrinterName()) <> UCase(StampantePredefinitaAvvio) And StampantePredefinitaAvvio <> "" Then
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(200)
                    Application.DoEvents()

                    'RIPRISTINA LA STAMPANTE PREDEFINITA RILEVATA ALL'AVVIO DEL PROGRAMMA
                    GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
                End If
            End If

            ' Reached only on the path that actually printed; the cancel and abort exits above
            ' skip it.
            Call AttivaDoc()


        Catch Errore As Exception
            VisualizzaErrori(Me.Name, "CmdStampa_Click", 0, "")
            If TipoProcedura = "SELENE" Then
                ' The restore in the error handler has its own Try with an empty Catch, so a
                ' second failure cannot escape the handler.
                Try
                    'RIPRISTINA LA STAMPANTE PREDEFINITA RILEVATA ALL'AVVIO DEL PROGRAMMA
                    If UCase(GestioneStampante.DefaultPrinterName()) <> UCase(StampantePredefinitaAvvio) And StampantePredefinitaAvvio <> "" Then
                        GestioneStampante.SetDefaultPrinter(StampantePredefinitaAvvio)
                    End If
                Catch
                End Try
            End If
        End Try
    End Sub


    ''' <summary>
    ''' FUNZIONE DI CREAZIONE DEL NUOVO ATTO AL DI SOTTO DELL'ATTO PRECEDENTEMENTE INSERITO
    ''' </summary>
    ''' <remarks>Utilizzato dal Nuovo Atto di Stato Civile (Procedura di Sesamo)</remarks>
    Private Sub CmdNuovaPaginaAtto_Click(sender As Object, e As EventArgs) Handles CmdNuovaPaginaAtto.Click
        Try
            If TipoProcedura = "SESAMO" And TipoFunzione = "STAMPAATTO" Then
                ' Active only in SESAMO act printing; passes the current act text name and the
                ' side held in PaginaAtto_Sesamo.
                CreaNuovaPagina_Sesamo(NomeTestoAtto_Sesamo, PaginaAtto_Sesamo)
            End If

        Catch Errore As Exception
            VisualizzaErrori(Me.Name, "CmdNuovaPaginaAtto_Click", 0, "")
        End Try
    End Sub

    Private Sub LstFile_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles LstFile.KeyDown
        Try
            If TipoProcedura = "SESAMO" Then
                ' Delete removes one page, chosen by the index of the first selected item, even
                ' when several items are selected.
                If e.KeyCode = Keys.Delete AndAlso LstFile.SelectedItems.Count > 0 Then
                    Call EliminaPaginaAtto_Sesamo(LstFile.SelectedItems(0).Index)
                End If
            End If

        Catch Errore As Exception
            VisualizzaErrori(Me.Name, "LstFile_KeyDown", 0, "")
        End Try
    End Sub

End Class
