' Adds Word menu commands to the form: showing the related-document panels, making a PDF,
' inserting named fields into the open Word document, reloading or deleting the file list, and
' closing on a timer. Field insertion gets a base name from the combo's text before the first
' dash, resolves it through ClsOffice and then branches on its prefix. Some branches open
' FrmOmissis, and its confirmed value becomes the field's content. Reloading and deleting first
' quit Word or Excel by the selected file's extension, close all files and then rebuild LstFile
' through CaricaListaFile. A second class reads and checks printers.
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    Private Sub CmdDocCorrelati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocCorrelati.Click
        Try

            ' Both related-document buttons reuse the same panel at the same position; only the
            ' caption and the tree-filling routine differ.
            lblMieiDoc.Text = "Documenti Correlati"
            PnlMieiDoc.Left = 10
            PnlMieiDoc.Top = 70

            PnlMieiDoc.Visible = True

            PopolaTVWDocCorrelati()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdDocCorrelati_Click", 0)
        End Try
    End Sub

    ' Creazione PDF da MENU
    Private Sub CreaPDFOriginaleCopia(ByVal pOriginale As Boolean)
        Dim LocPath As String
        Dim LocPathTestoWEB As String
        Dim LocIDDocFile As Long
        Dim LocTipoTesto As Integer
        Try

            LocPath = PathFileAperto
            LocPathTestoWEB = PathTestoWEB
            LocIDDocFile = IDDocFile
            LocTipoTesto = TipoTesto

            ChiudiDocFileAperto()

            PathFileAperto = LocPath
            PathTestoWEB = LocPathTestoWEB
            IDDocFile = LocIDDocFile
            TipoTesto = LocTipoTesto

            ApriGestioneFile()

            Dim FrmStampaVenere As New FrmStampaVenere

            FrmStampaVenere.LinkWS = LinkProceduraWEB
            FrmStampaVenere.IDSessionLogin = IDSessionLogin
            FrmStampaVenere.TipoProcedura = TipoProcedura
            FrmStampaVenere.IDDocumento = IDDocumento
            FrmStampaVenere.IDDocFile = IDDocFile
            FrmStampaVenere.CodEnte = CodEnte
            FrmStampaVenere.CodAmbiente = CodAmbiente
            FrmStampaVenere.TipoTesto = TipoTesto
            ' TipoStampa is 0 for the original and 1 for a copy.
            If pOriginale = True Then
                FrmStampaVenere.TipoStampa = 0
            Else
                FrmStampaVenere.TipoStampa = 1
            End If
            FrmStampaVenere.UserWs = UserWs
            FrmStampaVenere.PasswordWs = PasswordWs

            ' The dialog is modal, so the menu waits until printing is done.
            FrmStampaVenere.ShowDialog()
            FrmStampaVenere = Nothing
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CreaPDFOriginaleCopia", 0)
        End Try
    End Sub

    Private Sub CmdAggiungiCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAggiungiCampo.Click
        Dim locStep As String = ""
        Dim LocValoreDafault As String
        Dim LocValoreOmissis As String
        Dim LocDoInsert As Boolean

        Try

            locStep = "Controllo Nome Campo Selezionato"

            ' With an empty list it returns before the wait cursor is set, so no reset is needed
            ' here.
            If CmbElencoCampi.Items.Count = 0 Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before the slower Word calls.
            System.Windows.Forms.Application.DoEvents()

            If Trim(CmbElencoCampi.SelectedIndex) < 0 Then
                Call MsgBox("ATTENZIONE! SELEZIONARE IL CAMPO DA INSERIRE !", vbExclamation, ProcPerMsg)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If PnlWord.Visible = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim LocDescrizione As String

            LocDescrizione = RTrim(CmbElencoCampi.SelectedItem.ToString())

            Dim LocNomeCampo As String

            Dim LocCursore As Integer

            ' The field name is the text before the first dash, trimmed: "Oggetto - Descrizione"
            ' gives position 9, Mid(1, 8) gives "Oggetto " and Trim gives "Oggetto". An entry with
            ' no dash gives an empty name.
            LocCursore = InStr(LocDescrizione, "-")

            If LocCursore > 0 Then

                LocNomeCampo = Trim(Mid(LocDescrizione, 1, LocCursore - 1))

            Else

                LocNomeCampo = ""

            End If

            ' The comparison is case- and space-insensitive, so " venere" also takes this path.
            If Trim(UCase(TipoProcedura)) = "VENERE" Then

                ' Determino il nome programmatico
                LocNomeCampo = ClsOffice.wrd_FindFreeNameForFormField(LocNomeCampo)
                locStep = "Attivazione Documento Word"
                ' The document is activated before the empty-name check, so it gets focus even
                ' when nothing is inserted.
                AttivaDoc()

                If LocNomeCampo = "" Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                'Task #[00381337]
                If (InStr(LocNomeCampo, "TestoNascosto") Or InStr(LocNomeCampo, "TestoCopiaST") Or _
                   InStr(LocNomeCampo, "TestoCopiaAlbo")) <> 0 Then

                    locStep = "Inserimento Campo Nascosto"

                    LocValoreDafault = ""
                    LocDoInsert = False

                    ' A name starting with a lowercase "n" skips the dialog, and LocDoInsert stays
                    ' False, so no field is inserted.
                    If Mid(LocNomeCampo, 1, 1) <> "n" Then

                        FrmOmissis.TipoSegnalibro = 2
                        FrmOmissis.NomeSegnalibro = LocNomeCampo
                        FrmOmissis.ShowDialog()

                        If FrmOmissis.ConfermaInserimento = True Then
                            LocValoreDafault = FrmOmissis.ValoreCampo
                            LocDoInsert = True
                        End If

                    End If

                    If LocDoInsert = True Then
                        ' The hidden-text branches pass True as the third argument, while the
                        ' visible, omissis and plain branches pass False.
                        ClsOffice.wrd_InsertFormField(LocNomeCampo, LocValoreDafault, True)
                    End If

                ElseIf Mid(LocNomeCampo, 1, 12) = "TestoImpegni" Then

                    'Task #[00381337]
                    locStep = "Inserimento Campo Nascosto TestoImpegni"

                    LocValoreDafault = ""
                    LocDoInsert = False

                    ' TipoSegnalibro tells FrmOmissis which kind of field is asked for: 0 omissis,
                    ' 1 visible, 2 hidden, 3 TestoImpegni.
                    FrmOmissis.TipoSegnalibro = 3
                    FrmOmissis.NomeSegnalibro = LocNomeCampo
                    FrmOmissis.ShowDialog()

                    If FrmOmissis.ConfermaInserimento = True Then
                        LocValoreDafault = FrmOmissis.ValoreCampo
                        LocDoInsert = True
                    End If

                    If LocDoInsert = True Then
                        ClsOffice.wrd_InsertFormField(LocNomeCampo, LocValoreDafault, True)
                    End If

                ElseIf InStr(LocNomeCampo, "TestoVisibile") Then

                    locStep = "Inserimento Campo Visibile"

                    ' "TestoVisibile_Lin" is 17 characters. Those names get a fixed underscore
                    ' line with no dialog, and every other visible name asks for its text.
                    If Mid(LocNomeCampo, 1, 17) = "TestoVisibile_Lin" Then

                        LocValoreDafault = "______________________"
                        LocDoInsert = True

                    Else

                        LocValoreDafault = ""
                        LocDoInsert = False

                        FrmOmissis.TipoSegnalibro = 1
                        FrmOmissis.NomeSegnalibro = LocNomeCampo
                        FrmOmissis.ShowDialog()

                        If FrmOmissis.ConfermaInserimento = True Then
                            LocValoreDafault = FrmOmissis.ValoreCampo
                            LocDoInsert = True
                        End If

                    End If

                    If LocDoInsert = True Then
                        ClsOffice.wrd_InsertFormField(LocNomeCampo, LocValoreDafault, False)
                    End If

                ElseIf Mid(LocNomeCampo, 1, 9) = "Omissis_O" Then

                    LocValoreDafault = ""
                    LocValoreOmissis = ""
                    LocDoInsert = False

                    FrmOmissis.TipoSegnalibro = 0
                    FrmOmissis.NomeSegnalibro = LocNomeCampo
                    ' The last omissis text is offered as the default, so repeated omissis pairs
                    ' need not be retyped.
                    FrmOmissis.ValoreOmissisDefault = UltimoTestoOmissis

                    FrmOmissis.ShowDialog()

                    If FrmOmissis.ConfermaInserimento = True Then
                        LocValoreDafault = FrmOmissis.ValoreCampo
                        LocValoreOmissis = FrmOmissis.ValoreOmissis
                        LocDoInsert = True
                    End If

                    ' LocValoreOmissis is only non-blank after a confirmed dialog, so a cancel or
                    ' a blank entry keeps the previous remembered text.
                    If Trim(LocValoreOmissis) <> "" Then
                        UltimoTestoOmissis = LocValoreOmissis
                    End If

                    If LocDoInsert = True Then

                        ' An omissis is inserted as a pair: an opening field with the dialog
                        ' value, then a matching closing field holding the omissis text.
                        ClsOffice.wrd_InsertFormField(LocNomeCampo, LocValoreDafault, False)

                        ' Sposto il cursore tra i tag
                        Try
                            ' The opening field is selected and the cursor moved right so the
                            ' closing field lands after it. If this fails, the error is ignored
                            ' and the closing field goes wherever the cursor is.
                            ClsOffice.ObjWordDoc.FormFields(LocNomeCampo).Select()
                            ClsOffice.wrd_MoveCursorRight()
                        Catch ex As Exception
                        End Try

                        ' The whole name is uppercased before the replace, so "Omissis_O1" becomes
                        ' "OMISSIS_O1" and then "Omissis_C1". Any lowercase suffix also comes out
                        ' uppercased, so "Omissis_Oab" gives "Omissis_CAB".
                        ClsOffice.wrd_InsertFormField(Replace(UCase(LocNomeCampo), "OMISSIS_O", "Omissis_C"), LocValoreOmissis, False)

                    End If

                Else

                    locStep = "Inserimento Campo"
                    ' A name with no recognised prefix is inserted with no value and no dialog.
                    ClsOffice.wrd_InsertFormField(LocNomeCampo, Nothing, False)

                End If

            Else

                'Avviso: Con gli Altri Applicativi si Utilizza il Nome Campo Digitato nel File

                LocNomeCampo = ClsOffice.wrd_FindFreeNameForFormField(LocNomeCampo)

                locStep = "Attivazione Documento Word"
                AttivaDoc()

                locStep = "Inserimento Campo"
                ClsOffice.wrd_InsertFormField(LocNomeCampo, Nothing, False)
                ' Only the non-VENERE path shrinks the insertion panel and shows the alert label.
                PnlInserimentoCampi.Height = 38
                lbAlert.Visible = True
            End If

            locStep = "Attivazione Documento Word"

            ' The document is activated again after every branch, because FrmOmissis may have
            ' taken focus.
            AttivaDoc()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdAggiungiCampo_Click", 0, locStep)
        End Try

    End Sub

    Private Sub CmdDocProcesso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocProcesso.Click
        Try

            lblMieiDoc.Text = "Documenti Correlati al Processo"
            PnlMieiDoc.Left = 10
            PnlMieiDoc.Top = 70

            PnlMieiDoc.Visible = True

            PopolaTVWDocProcessi()

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "CmdDocProcesso_Click", 0)
        End Try
    End Sub

    Private Sub VediFileGenerico(ByVal MioNomeFile As String)
        Dim LocStep As String

        ' With On Error, a failing step is reported with LocStep and Resume Next continues at the
        ' following statement, not at the caller.
        On Error GoTo Errore

        LocStep = ""

        PnlAltriFile.Visible = True

        If Trim(MioNomeFile) <> "" Then

            LocStep = "Test Esistenza '" & MioNomeFile & "'"

            ' Dir returns an empty string for a missing file. In that case the list is not
            ' cleared, so the panel shows whatever it held before.
            If Dir(MioNomeFile) <> "" Then

                LocStep = "Caricamento Lista Altri File "

                LstAltriFile.Items.Clear()
                LstAltriFile.Items.Add(NomeFileDaPercorso(MioNomeFile))
                ' Column 1 holds the full path next to the display name, and the new row is
                ' selected.
                LstAltriFile.Items(LstAltriFile.Items.Count() - 1).SubItems.Add(MioNomeFile)
                LstAltriFile.Items(LstAltriFile.Items.Count() - 1).Selected = True

            End If
        End If

        Exit Sub

Errore:

        VisualizzaErrori(Me.Name, "VediFileGenerico", Nothing, LocStep)

        Resume Next
    End Sub

    Private Sub btnRicaricaFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicaricaFile.Click

        If IDDocFile > 0 Then

            Try
                ' Reading SelectedItems(0) throws when nothing is selected. The Catch then selects
                ' the rows whose column 2 holds IDDocFile, and the If body is empty on purpose.
                If LstFile.SelectedItems(0).SubItems(1).Text = "" Then
                End If
            Catch ex As Exception
                For i As Integer = 0 To LstFile.Items.Count - 1
                    If LstFile.Items(i).SubItems.Count > 0 Then
                        If Val(LstFile.Items(i).SubItems(2).Text) = Val(IDDocFile) Then
                            LstFile.Items(i).Selected = True
                            LstFile.Items(i).EnsureVisible()
                        End If
                    End If
                Next
            End Try

        Else

            ' With no current document, the first row is selected instead.
            If LstFile.Items.Count > 0 Then
                LstFile.Items(0).Selected = True
            End If
        End If

        If LstFile.SelectedItems.Count > 0 Then
            ' The application for the selected file is quit by extension (.DOC and .RTF for Word,
            ' .XLS for Excel) before all files are closed and the list is rebuilt.
            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".DOC" Or UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".RTF" Then
                QuitWord()
            End If

            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".XLS" Then
                QuitExcel()
            End If
        End If

        ChiudiTuttiFile()
        CaricaListaFile(IDDocumento)

    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' The timer is stopped first so the close routine runs only once, not on every tick.
        Timer.Stop()
        CmdChiudi_Click(Nothing, Nothing)
    End Sub

    Private Sub MenuElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuElimina.Click
        Dim LocStep As String
        Dim LocIdModulo As Long = 0

        ' LocoggService is declared without a type, so the web-service call further down is
        ' late-bound.
        Dim LocoggService
        Dim LocXMLSessione As String
        Dim LocRstVerifica As String = ""

        Try

            LocStep = "Chiusura Documenti Aperti"
            ' With no row selected, SelectedItems(0) throws and the outer Catch reports it under
            ' this step.
            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".DOC" Or UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".RTF" Then
                QuitWord()
            End If
            If UCase(EstensioneFile(LstFile.SelectedItems(0).SubItems(1).Text)) = ".XLS" Then
                QuitExcel()
            End If
            ChiudiTuttiFile()

            ' The file's identifier comes from column 2 of the selected row. A non-numeric or
            ' empty value gives 0 and the method returns without calling the service.
            If LocIdModulo = 0 Then LocIdModulo = Val(LstFile.SelectedItems(0).SubItems(2).Text)

            If LocIdModulo = 0 Then
                Application.UseWaitCursor = False
                Exit Sub
            End If

            LocStep = "Inizializzazione Web Service " & TipoProcedura
            LocoggService = InizializzaWebService(TipoProcedura, LinkProceduraWEB + "/WebService.asmx", lblAttesaDett, UserWs, PasswordWs)

            ' A service that cannot be initialised ends the method silently.
            If LocoggService Is Nothing Then Exit Sub

            LocStep = "Lancio Routine 'EliminaFile' da Web Service"


            Try
                ' The request is built as XML, encrypted, and sent without its first character.
                LocXMLSessione = CreaXml("ELIMINAFILE", IDSessionLogin, LocIdModulo, CodEnte, CodAmbiente)
                LocXMLSessione = CryptStringa(LocXMLSessione)
                LocXMLSessione = Mid(LocXMLSessione, 2)

                LocRstVerifica = LocoggService.GartevexConnecting(LocXMLSessione, Nothing)

            Catch ex As Exception
                ' A failed call is turned into a "0|" reply, so it falls through to the error
                ' branch below like any refused deletion.
                LocRstVerifica = "0|Chiamata ELIMINAFILE non riuscita. Verificare con l'assistenza l'aggiornamento della procedura Web!"
            End Try

            Dim ArrRst() As String
            ' The reply has the form "code|value". A code of 1 means success, and the value is the
            ' file identifier to reselect.
            ArrRst = Split(LocRstVerifica, "|", -1, CompareMethod.Text)

            If Val(ArrRst(0)) = 1 Then

                LocStep = "Ricarica Lista File"

                CaricaListaFile(IDDocumento)

                For ViaGriglia As Integer = 0 To LstFile.Items.Count - 1

                    Try

                        ' Rows are matched on column 2 text against the returned identifier. A
                        ' reply with no second part throws here, the error is swallowed, and no
                        ' row is selected.
                        If LstFile.Items(ViaGriglia).SubItems(2).Text = ArrRst(1) Then

                            LocStep = "Selezione File Corrente"

                            LstFile.Items(ViaGriglia).Selected = True
                            LstFile.Focus()
                            Exit For

                        End If

                    Catch ex As Exception
                    End Try

                Next

            Else

                ScriviLogErrori("Problemi nella eliminazione del documento.", "", LocStep, False, 0)
                MsgBox("Problemi nella eliminazione del documento.", vbCritical)

            End If


        Catch ex As Exception
            VisualizzaErrori(Me.Name, "MenuElimina_Click", 0, LocStep)
        End Try
    End Sub
End Class

Public Class GestioneStampante

    ''' <summary>
    ''' Auto lets the platform choose the string character set when calling the winspool.drv export.
    ''' </summary>
    Public Declare Auto Function SetDefaultPrinter Lib "winspool.drv" (ByVal Name As String) As Boolean

    ''' <summary>
    ''' A new PrinterSettings starts on the system default printer, so its PrinterName is the
    ''' default printer's name, and any error gives an empty string.
    ''' </summary>
    Public Shared Function DefaultPrinterName() As String
        Dim LocImpostazioni As New System.Drawing.Printing.PrinterSettings
        Try
            Return LocImpostazioni.PrinterName
        Catch ex As Exception
            Return ""
        Finally
            LocImpostazioni = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The name is compared case-insensitively against each installed printer. The result is False
    ''' when there is no match, or after an enumeration error has been reported.
    ''' </summary>
    Public Shared Function StampanteEsiste(ByVal nomeStampante As String) As Boolean
        Try
            For Each StampanteInstallata As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If UCase(nomeStampante) = UCase(StampanteInstallata) Then
                    Return True
                End If
            Next
        Catch ex As Exception
            VisualizzaErrori("FrmMenuWord", "StampanteEsiste", 0)
        End Try
        Return False
    End Function

End Class
