' Lays out the form each time it is resized and not minimized. It centres the waiting, scan and
' other-file panels, stretches the client area and the top and right command panels, and sizes the
' Word, Excel and P7M viewer panels. Those sizes are worked out in twips using the VB6
' compatibility conversions and the minimums held on ClsOffice. It then sets which command buttons
' are shown, enabled and where they sit, based on TipoProcedura and, for some values, TipoTesto,
' TipoFunzione and the opened file's extension. sBuffer names the step in progress so that a
' failure is reported to VisualizzaErrori with that step's label.
Imports System.Data.Sql
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the form's Resize event. All the work sits inside one Try, so a failure in any
    ''' layout step is reported through VisualizzaErrori and does not propagate out of the event.
    ''' </summary>
    Public Sub FrmMenuWord_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Each step overwrites this label before it starts, so the text handed to VisualizzaErrori
        ' names the last step begun before an exception.
        Dim sBuffer As String = ""
        ' lWidth and lHeight hold twip values while the viewer panels are sized, and are converted
        ' back to pixels only when assigned to controls.
        Dim lWidth As Long
        Dim lHeight As Long

        Try

            ' When the form is minimized, nothing is moved or resized and the panels' Enabled
            ' states stay as they were.
            If Me.WindowState <> FormWindowState.Minimized Then

                sBuffer = "Posizionamento Pannello Attesa"

                ' The three viewer panels are disabled for the duration of the layout and
                ' re-enabled together at the end of this branch.
                PnlWord.Enabled = False
                PnlExcel.Enabled = False
                PnlP7M.Enabled = False

                'pannello Attesa
                PnlAttesa.Left = ((Me.DisplayRectangle.Width - PnlComandiRight.Width) \ 2) - PnlAttesa.Width \ 2
                ' The panel is centred in the area left of PnlComandiRight and, vertically, in the
                ' height left after the status bar and PnlComandiUP, using integer division.
                ' Example: a display of 1000x700, right panel width 200, status bar 20, top panel
                ' 60 and PnlAttesa 300x100 give Left = 800\2 - 150 = 250 and Top = 620\2 - 50 =
                ' 260.
                PnlAttesa.Top = ((Me.DisplayRectangle.Height - Me.StatusBar1.Height - PnlComandiUP.Height) \ 2) - PnlAttesa.Height \ 2

                sBuffer = "Posizionamento Pannello Scansione"
                ' The offsets use PnlAttesa's width and height, not the scan panel's own, so its
                ' top-left corner always matches PnlAttesa's position whatever its size.
                pnlScansioneGartevexScan.Left = ((Me.DisplayRectangle.Width - PnlComandiRight.Width) \ 2) - PnlAttesa.Width \ 2
                pnlScansioneGartevexScan.Top = ((Me.DisplayRectangle.Height - Me.StatusBar1.Height - PnlComandiUP.Height) \ 2) - PnlAttesa.Height \ 2

                sBuffer = "Posizionamento Pannello Altri File"
                ' Same formula as above, again offset by PnlAttesa's size, so the three panels
                ' share one top-left corner.
                PnlAltriFile.Left = ((Me.DisplayRectangle.Width - PnlComandiRight.Width) \ 2) - PnlAttesa.Width \ 2
                PnlAltriFile.Top = ((Me.DisplayRectangle.Height - Me.StatusBar1.Height - PnlComandiUP.Height) \ 2) - PnlAttesa.Height \ 2

                sBuffer = "Ridimensionamento PnlAreaClient"
                ' The client area first takes the whole display rectangle. Its height is then
                ' reduced by the status bar only when that bar is shown.
                PnlAreaClient.Width = Me.DisplayRectangle.Width
                PnlAreaClient.Height = Me.DisplayRectangle.Height

                ' The client area must be final before the command panels below, because their
                ' width, left and height are derived from it.
                If StatusBar1.Visible = True Then
                    PnlAreaClient.Height -= Me.StatusBar1.Height
                End If

                sBuffer = "Posizionamento PnlComandiUP"
                ' PnlComandiUP is pinned to the top-left corner and spans the full client width.
                PnlComandiUP.Top = 0
                PnlComandiUP.Left = 0
                'outl12.0
                PnlComandiUP.Width = PnlAreaClient.Width

                sBuffer = "Posizionamento PnlComandiRight"

                ' The right panel starts just under the top panel.
                PnlComandiRight.Top = PnlComandiUP.Height
                ' Left is updated only when the client area is wider than the panel. In a narrower
                ' window it keeps its previous Left, so it never gets a negative value.
                If PnlAreaClient.Width > PnlComandiRight.Width Then
                    PnlComandiRight.Left = PnlAreaClient.Width - PnlComandiRight.Width
                End If
                ' The height is updated only when there is room below the top panel; otherwise the
                ' previous height is kept.
                If PnlAreaClient.Height > PnlComandiUP.Height Then
                    PnlComandiRight.Height = PnlAreaClient.Height - PnlComandiUP.Height
                End If

                'outlfirmapres
                CmdChiudi.Top = PnlComandiRight.Height - CmdChiudi.Height - 3
                ' Buttons are stacked upward from the bottom of the right panel, so this must
                ' follow the height set above. Example: a panel height of 600 and 30-pixel buttons
                ' put CmdChiudi at 567, CmdProprieta at 537 and CmdNuovoAllegato at 507.
                CmdProprieta.Top = CmdChiudi.Top - CmdProprieta.Height
                'BISOGNA ANCORARLO A CmdProprieta
                CmdNuovoAllegato.Top = CmdProprieta.Top - CmdNuovoAllegato.Height

                ' The checkbox is right-aligned in the top panel with a 2-pixel margin.
                CkComandiRight.Left = PnlComandiUP.Width - CkComandiRight.Width - 2

                sBuffer = "Posizionamento Pannelli Visualizzazione Doc"
                'outl12.0
                'posizionamento
                PnlWord.Left = 0
                ' The browser, Excel and P7M panels share PnlWord's Left and, further down, its
                ' Top, width and height, so they overlap exactly.
                WebBrowser1.Left = PnlWord.Left
                PnlExcel.Left = PnlWord.Left
                PnlP7M.Left = PnlWord.Left

                ' When the details panel is shown, the viewers start under it, and its width
                ' excludes the right command panel. The close-document button then sits 8 pixels
                ' from its right edge.
                If PnlDettagli.Visible = True Then

                    PnlDettagli.Width = Me.DisplayRectangle.Width - PnlComandiRight.Width
                    CmdChiudiDocAperto.Left = PnlDettagli.Width - CmdChiudiDocAperto.Width - 8

                    PnlWord.Top = PnlDettagli.Top + PnlDettagli.Height

                Else
                    ' Without the details panel, the viewers start directly under the top command
                    ' panel.
                    PnlWord.Top = PnlComandiUP.Height
                End If

                ' Must follow the If above, which decides PnlWord.Top.
                WebBrowser1.Top = PnlWord.Top
                PnlExcel.Top = PnlWord.Top
                PnlP7M.Top = PnlWord.Top

                ' When the right panel is shown, this overrides the button position set in the
                ' details branch, placing it 13 pixels left of the right panel.
                If PnlComandiRight.Visible Then
                    'outlfirmapres
                    CmdChiudiDocAperto.Left = PnlComandiRight.Left - 13
                End If

                'Pannello Word

                sBuffer = "Ridimensionamento Pannello Word"

                ' Without a ClsOffice instance, the viewer panels keep their previous size; only
                ' the button layout below still runs.
                If Not (ClsOffice Is Nothing) Then

                    'and posizionamento
                    If PnlComandiRight.Visible Then
                        ' mfraWdist holds the right panel's width in twips, or 0 when the panel is
                        ' hidden. It is subtracted from the available width below.
                        ClsOffice.mfraWdist = VB6.PixelsToTwipsX(PnlComandiRight.Width)
                    Else
                        ClsOffice.mfraWdist = 0
                    End If

                    ' Example at 96 DPI, where one pixel is 15 twips: a 1000-pixel display with a
                    ' 200-pixel right panel gives 15000 - 3000 = 12000 twips, which converts back
                    ' to 800 pixels.
                    lWidth = VB6.PixelsToTwipsX(Me.DisplayRectangle.Width) - ClsOffice.mfraWdist

                    ' Clamps the width to ClsOffice's minimum, so a very narrow window still gets
                    ' a viewer of that width rather than a smaller or negative one.
                    If lWidth < ClsOffice.FRAME_MIN_WIDTH Then
                        lWidth = ClsOffice.FRAME_MIN_WIDTH
                    End If

                    ' The clamped width is converted once and copied to all four viewers.
                    PnlWord.Width = VB6.TwipsToPixelsX(lWidth)
                    WebBrowser1.Width = PnlWord.Width
                    PnlExcel.Width = PnlWord.Width
                    PnlP7M.Width = PnlWord.Width

                    ' The height available runs from PnlWord's Top to the bottom of the display
                    ' rectangle, in twips.
                    lHeight = VB6.PixelsToTwipsY(DisplayRectangle.Height) - VB6.PixelsToTwipsY(PnlWord.Top)

                    ' The status bar and, when visible, PnlDettagli are taken off the available
                    ' height.
                    If StatusBar1.Visible = True Then
                        lHeight -= VB6.PixelsToTwipsY(Me.StatusBar1.Height)
                    End If


                    If PnlDettagli.Visible = True Then
                        lHeight -= VB6.PixelsToTwipsY(PnlDettagli.Height)
                    End If

                    ' Same clamping as for the width, using ClsOffice's minimum height.
                    If lHeight < ClsOffice.FRAME_MIN_HEIGHT Then
                        lHeight = ClsOffice.FRAME_MIN_HEIGHT
                    End If

                    ' For OLIMPO, 40 pixels are added after conversion, so the panel extends that
                    ' far beyond the computed height.
                    If UCase(TipoProcedura) = "OLIMPO" Then
                        PnlWord.Height = VB6.TwipsToPixelsY(lHeight) + 40
                    Else
                        PnlWord.Height = VB6.TwipsToPixelsY(lHeight)
                    End If

                    ' The four viewers share the final height.
                    WebBrowser1.Height = PnlWord.Height
                    PnlExcel.Height = PnlWord.Height
                    PnlP7M.Height = PnlWord.Height

                    'and posizionamento
                    PnlDettagliP7M.Left = 0
                    ' The P7M details strip is docked to the bottom of PnlP7M across its full
                    ' width. The signatures list is 10 pixels narrower than the strip.
                    PnlDettagliP7M.Top = PnlP7M.Height - PnlDettagliP7M.Height
                    PnlDettagliP7M.Width = PnlP7M.Width
                    'outlfirmapres
                    LstFirmeFile.Width = PnlDettagliP7M.Width - 10

                    ' The P7M browser fills the space above the details strip, leaving a 3-pixel
                    ' gap.
                    WBP7M.Top = 0
                    WBP7M.Left = 0
                    WBP7M.Height = (PnlP7M.Height - PnlDettagliP7M.Height) - 3
                    WBP7M.Width = PnlP7M.Width

                    ' PnlWordP7M is placed exactly over WBP7M, with the same bounds.
                    PnlWordP7M.Top = WBP7M.Top
                    PnlWordP7M.Left = WBP7M.Left
                    PnlWordP7M.Height = WBP7M.Height
                    PnlWordP7M.Width = WBP7M.Width

                End If


                ' The button layout runs whether or not ClsOffice exists. A TipoProcedura value
                ' matching no Case leaves every button as it was.
                sBuffer = "Posizionamento Pulsanti"

                ' TipoProcedura is uppercased before matching, so the comparison ignores case.
                Select Case UCase(TipoProcedura)

                    ' SIOPEPLUS hides most document commands and gives the whole width left of the
                    ' right panel to the SIOPE+ browser.
                    Case "SIOPEPLUS"

                        sBuffer = "Posizionamento Pulsanti SiopePlus"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdCreaPDF.Visible = False
                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        ' Unlike TipoProcedura, TipoFunzione is compared here without uppercasing,
                        ' so only the exact text "CERTIFICATI" hides the signing button.
                        If Not TipoFunzione = "CERTIFICATI" Then

                            CmdFirma.Visible = True
                        Else
                            CmdFirma.Visible = False

                        End If

                        CmdStampa.Visible = False
                        CmdNuovoAllegato.Visible = False
                        cmdAggiornaCampi.Visible = False
                        CmdSalva.Visible = False
                        CmdAnteprima.Visible = False

                        'Pannello SIOPE+
                        PanelSiopePLUS.Top = 0
                        PanelSiopePLUS.Left = 0

                        ' The SIOPE+ browser sits at the panel's origin and takes the panel's
                        ' width and height.
                        WebBrowserSiopePLUS.Top = 0
                        WebBrowserSiopePLUS.Left = 0

                        ' lWidth is reused, now holding the full display width in twips.
                        ' Converting it back gives the display width in pixels, minus the right
                        ' panel.
                        lWidth = VB6.PixelsToTwipsX(Me.DisplayRectangle.Width)

                        ' The top command panel is hidden, which is why the SIOPE+ panel starts at
                        ' Top 0.
                        PnlComandiUP.Visible = False

                        PanelSiopePLUS.Top = 0
                        PanelSiopePLUS.Width = VB6.TwipsToPixelsX(lWidth) - PnlComandiRight.Width

                        WebBrowserSiopePLUS.Width = PanelSiopePLUS.Width

                        ' The height runs from the panel's Top to the bottom, less the status bar
                        ' and details panel when they are visible.
                        lHeight = VB6.PixelsToTwipsY(Me.DisplayRectangle.Height) - VB6.PixelsToTwipsY(PanelSiopePLUS.Top)

                        If Me.StatusBar1.Visible = True Then
                            lHeight = lHeight - VB6.PixelsToTwipsY(Me.StatusBar1.Height)
                        End If


                        If PnlDettagli.Visible = True Then
                            lHeight = lHeight - VB6.PixelsToTwipsY(PnlDettagli.Height)
                        End If


                        ' As with the OLIMPO viewer, 40 pixels are added after conversion.
                        PanelSiopePLUS.Height = VB6.TwipsToPixelsY(lHeight) + 40
                        WebBrowserSiopePLUS.Height = PanelSiopePLUS.Height

                        CmdDocFasDig.Visible = False

                    ' VENERE first hides a broad set of commands, then shows some of them again
                    ' according to TipoTesto and the file extension.
                    Case "VENERE"

                        sBuffer = "Posizionamento Pulsanti Venere"

                        'outlfirmapres
                        cmdAggiornaCampi.Visible = False
                        CmdAnteprima.Visible = False
                        CmdSalva.Visible = False
                        CmdDocFasDig.Visible = False
                        CmdProtocolla.Visible = False
                        CmdDocCorrelati.Visible = False
                        CmdCreaPDF.Visible = False
                        CmdDocProcesso.Visible = False
                        CmdFirma.Visible = False
                        CmdRimuoviFirma.Visible = False
                        Label2.Visible = False

                        pnlSolaLettura.Top = PnlComandiUP.Top
                        ' The "/" operator gives a Double, which is rounded to an Integer on
                        ' assignment. Example: a PnlWord width of 801 and a panel width of 200
                        ' give 400.5 - 100 = 300.5, which rounds to even as 300.
                        pnlSolaLettura.Left = PnlWord.Width / 2 - pnlSolaLettura.Width / 2

                        'puoi salvare il documento anche se è solo lettura
                        CmdSalva.Enabled = True
                        ' These are enabled unconditionally here, and disabled again further down
                        ' when the file is open read-only.
                        CmdCercaTesti.Enabled = True

                        'pannelloInserimento
                        PnlInserimentoCampi.Top = PnlComandiUP.Top
                        PnlInserimentoCampi.Left = PnlComandiUP.Left

                        ' TipoTesto values matching neither Case keep the visibility set above, so
                        ' signing and preview stay hidden.
                        Select Case TipoTesto

                            ' For codes 0 and 99, signing is always offered. Preview and save
                            ' depend on whether the extension is one of the listed office formats.
                            Case 0, 99

                                'Errore tipo testo sconosciuto

                                'se selezioni un testo web(.asp) puoi modificarlo, mandarli in stampa
                                'e poi riportarli in word

                                CmdFirma.Visible = True


                                ' The returned extension includes the leading dot and is
                                ' uppercased, so ".docx" matches ".DOCX".
                                Select Case UCase(EstensioneFile(PathTestoWEB, False))

                                    Case ".DOC", ".DOCX", ".RTF", ".ODT", ".XLS", ".XLSX"

                                        'Texteditor, anteprima e salva
                                        CmdAnteprima.Visible = True
                                        CmdSalva.Visible = True

                                    Case Else

                                        'Texteditor
                                        CmdAnteprima.Visible = False
                                        CmdSalva.Visible = False

                                End Select

                            ' For these codes, the file's extension decides between the
                            ' signed-file path and the editable path.
                            Case 1, 2, 3, 8, 38, 9, 11, 39, 14, 15, 22, 25, 36

                                ' A text-mode InStr finds ".P7" anywhere in the extension, so any
                                ' extension starting with that text takes the signed-file path.
                                If InStr(1, UCase(EstensioneFile(PathTestoWEB, False)), ".P7", CompareMethod.Text) > 0 Then


                                    ' Among the codes in this Case, only 1, 2, 3, 9, 22 and 39
                                    ' still offer signing on a ".P7" file.
                                    If (TipoTesto = 2) Or (TipoTesto = 3) Or (TipoTesto = 22) Or (TipoTesto = 9) Or (TipoTesto = 39) Or (TipoTesto = 1) Then
                                        'Le proposta deliberazioni, le determine di liquidazione e le ordinanze possono essere firmate
                                        CmdFirma.Visible = True
                                    Else
                                        'file firmato non può essere firmato
                                        CmdFirma.Visible = False
                                    End If

                                Else
                                    'Selezionatore Modello e testo web(.asp)
                                    CmdFirma.Visible = True
                                    ' Non-".P7" files for these codes get the field update,
                                    ' preview, save and sign commands.
                                    cmdAggiornaCampi.Visible = True
                                    CmdAnteprima.Visible = True
                                    CmdSalva.Visible = True

                                End If

                        End Select

                        ' This method shows CmdApriPropBozza for codes 2, 3, 22 and 39 but never
                        ' hides it, so other codes keep whatever visibility it already had.
                        If (TipoTesto = 2) Or (TipoTesto = 3) Or (TipoTesto = 22) Or (TipoTesto = 39) Then
                            CmdApriPropBozza.Visible = True
                        End If

                        ' Read-only files override the Enabled settings made earlier in this Case.
                        If FileApertoSolaLettura = True Then
                            CmdSalva.Enabled = False
                            CmdCercaTesti.Enabled = False
                            CmdAnteprima.Enabled = False
                        End If

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False
                        PnlFile.Visible = False
                        CmdNuovoAllegato.Visible = False
                        CmdStampa.Visible = False

                        ' Preview, save, sign and remove-signature are stacked from
                        ' cmdAggiornaCampi's Top. Example: with Top 100 and 30-pixel buttons they
                        ' land at 100, 130, 160 and 190. Because CmdRimuoviFirma was hidden above,
                        ' PnlPulsantiVenere lands at 190.
                        CmdAnteprima.Top = cmdAggiornaCampi.Top
                        CmdSalva.Top = CmdAnteprima.Top + CmdAnteprima.Height
                        CmdFirma.Top = CmdSalva.Top + CmdSalva.Height
                        'outlfirmapres
                        CmdRimuoviFirma.Top = CmdFirma.Top + CmdFirma.Height
                        ' The panel follows the last visible button in the stack.
                        If CmdRimuoviFirma.Visible = True Then
                            PnlPulsantiVenere.Top = CmdRimuoviFirma.Top + CmdRimuoviFirma.Height
                        Else
                            PnlPulsantiVenere.Top = CmdFirma.Top + CmdFirma.Height
                        End If
                        PnlPulsantiVenere.Left = 0

                        ' Codes 0, 36 and 38 leave the VENERE print panel and the text info labels
                        ' untouched. Every other code hides them first.
                        If TipoTesto <> 36 And TipoTesto <> 38 And TipoTesto <> 0 Then

                            sBuffer = "Pannello pulsante Venere"

                            PnlPulsantiVenere.Visible = False
                            Label4.Visible = False
                            CmdStampaOriginale.Visible = False
                            CmdStampaCopia.Visible = False

                            LblInfoTesto.Visible = False
                            LblStatoTesto.Visible = False

                            ' The print-original and print-copy commands return only for codes 1,
                            ' 2, 3, 22 and 39, and only when the extension does not contain ".P7".
                            If ((TipoTesto = 1) Or (TipoTesto = 2) Or (TipoTesto = 3) Or (TipoTesto = 22) Or (TipoTesto = 39)) _
                                And InStr(1, UCase(EstensioneFile(PathTestoWEB, False)), ".P7", CompareMethod.Text) <= 0 Then

                                Label4.Visible = True
                                CmdStampaOriginale.Visible = True
                                CmdStampaCopia.Visible = True
                                PnlPulsantiVenere.Visible = True

                            End If

                        End If

                    ' SATURNPUBBL always offers signing. Only TipoTesto 0 gets extension-based
                    ' preview, save and print; other codes keep their previous visibility for
                    ' those buttons.
                    Case "SATURNPUBBL"

                        sBuffer = "Posizionamento Pulsanti SaturnPubbl"

                        cmdAggiornaCampi.Visible = False
                        CmdDocFasDig.Visible = False
                        CmdProtocolla.Visible = False
                        CmdDocCorrelati.Visible = False
                        CmdCreaPDF.Visible = False
                        CmdDocProcesso.Visible = False
                        CmdFirma.Visible = True
                        CmdRimuoviFirma.Visible = False
                        Label2.Visible = False

                        pnlSolaLettura.Top = PnlComandiUP.Top
                        pnlSolaLettura.Left = PnlWord.Width / 2 - pnlSolaLettura.Width / 2

                        'puoi salvare il documento anche se è solo lettura
                        CmdSalva.Enabled = True
                        ' Text search is disabled regardless of read-only state, and the
                        ' field-insertion panel is hidden.
                        CmdCercaTesti.Enabled = False
                        PnlInserimentoCampi.Visible = False

                        Select Case TipoTesto

                            Case 0

                                Select Case UCase(EstensioneFile(PathTestoWEB, False))

                                    Case ".DOC", ".DOCX", ".RTF", ".ODT", ".XLS", ".XLSX"

                                        'Texteditor, anteprima e salva
                                        CmdAnteprima.Visible = True
                                        CmdSalva.Visible = True
                                        CmdStampa.Visible = True


                                    Case Else

                                        'Texteditor
                                        CmdAnteprima.Visible = False
                                        CmdSalva.Visible = False
                                        CmdStampa.Visible = False


                                End Select


                        End Select

                        ' For read-only files, only save and preview are disabled here.
                        If FileApertoSolaLettura = True Then
                            CmdSalva.Enabled = False
                            CmdAnteprima.Enabled = False
                        End If

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False
                        PnlFile.Visible = False
                        CmdNuovoAllegato.Visible = False

                        ' Same stack as VENERE, but PnlPulsantiVenere always goes under
                        ' CmdRimuoviFirma even though that button is hidden.
                        CmdAnteprima.Top = cmdAggiornaCampi.Top
                        CmdSalva.Top = CmdAnteprima.Top + CmdAnteprima.Height
                        CmdFirma.Top = CmdSalva.Top + CmdSalva.Height
                        CmdRimuoviFirma.Top = CmdFirma.Top + CmdFirma.Height
                        PnlPulsantiVenere.Top = CmdRimuoviFirma.Top + CmdRimuoviFirma.Height

                    ' OLIMPO changes no visibility of the sign, preview or print commands. It
                    ' enables the three document buttons and repositions controls.
                    Case "OLIMPO"

                        sBuffer = "Posizionamento Pulsanti Olimpo"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdNuovoAllegato.Visible = False

                        CmdDocFasDig.Enabled = True
                        CmdDocCorrelati.Enabled = True
                        CmdDocProcesso.Enabled = True

                        ' The field-insertion panel sits 20 pixels to the right of
                        ' CmdConfermaDettagli, level with the details panel.
                        PnlInserimentoCampi.Left = CmdConfermaDettagli.Left + CmdConfermaDettagli.Width + 20
                        PnlInserimentoCampi.Top = PnlDettagli.Top

                        Try
                            Dim bVisibile As Boolean = pnDettaglioLetteraOlimpo.Visible
                        Catch ex As Exception

                        End Try

                        ' The authenticate-PDF check, the sign button and the bulk-sign check are
                        ' chained below CmdCreaPDF with 2-pixel gaps, so each depends on the one
                        ' before.
                        ckAutenticaPdf.Top = CmdCreaPDF.Top + CmdCreaPDF.Height + 2
                        ckAutenticaPdf.Visible = True
                        CmdFirma.Top = ckAutenticaPdf.Top + ckAutenticaPdf.Height + 2

                        ckFirmaMassiva.Top = CmdFirma.Top + CmdFirma.Height + 2

                    ' The three values share one layout; only the error label differs.
                    Case "GIOVE", "ANANKE", "CALLISTO"

                        'ridondante
                        If UCase(TipoProcedura) = "GIOVE" Then
                            sBuffer = "Posizionamento Pulsanti Giove"
                        ElseIf UCase(TipoProcedura) = "ANANKE" Then
                            sBuffer = "Posizionamento Pulsanti Ananke"
                        Else
                            sBuffer = "Posizionamento Pulsanti Callisto"
                        End If
                        'ridondante

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdCreaPDF.Visible = False
                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        CmdFirma.Visible = False
                        cmdAggiornaCampi.Visible = False
                        CmdAnteprima.Visible = False
                        CmdStampa.Visible = False

                        CmdDocFasDig.Visible = False

                    ' IO applies the same hiding as the GIOVE group.
                    Case "IO"

                        sBuffer = "Posizionamento Pulsanti Io"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdCreaPDF.Visible = False
                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        CmdFirma.Visible = False
                        cmdAggiornaCampi.Visible = False
                        CmdAnteprima.Visible = False
                        CmdStampa.Visible = False

                        CmdDocFasDig.Visible = False

                    ' SESAMO hides the top and details panels and builds a short print, save and
                    ' paste stack, unless the function is index printing.
                    Case "SESAMO"

                        sBuffer = "Posizionamento Pulsanti Sesamo"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdCreaPDF.Visible = False
                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        CmdFirma.Visible = False
                        PnlComandiUP.Visible = False
                        PnlDettagli.Visible = False
                        cmdAggiornaCampi.Visible = False

                        ' Here TipoFunzione is uppercased before comparing, unlike the SIOPEPLUS
                        ' check.
                        If Not UCase(TipoFunzione) = "STAMPAINDICI" Then

                            CmdStampa.Visible = True
                            CmdStampa.Enabled = True
                            'outlexcel
                            CmdSalva.Top = cmdAggiornaCampi.Top
                            CmdSalva.Visible = True

                            ' CmdSalva takes cmdAggiornaCampi's slot, and CmdIncolla goes directly
                            ' under CmdStampa.
                            CmdIncolla.Top = CmdStampa.Top + CmdStampa.Height
                            CmdIncolla.Visible = True

                            CmdNuovaPaginaAtto.Visible = False

                            'outl14.0, outlfirmapres
                            If (Chiave = "1IIB" Or Chiave = "2IIC" Or Chiave = "3IIC" Or Trim(Chiave) = "4" Or Chiave = "9II" Or TipoTesto = 2) And TipoFunzione = "STAMPAATTO" And BozzaProposta <> "BOZZA" Then
                                'È una LG (2IIC) la nuova pagina appare solo per delibere e proposte no determine
                                CmdNuovaPaginaAtto.Top = CmdIncolla.Top + CmdIncolla.Height
                                ' This is placed under CmdIncolla and shown only when Chiave
                                ' matches one of the listed codes (only "4" is compared after
                                ' Trim) or TipoTesto is 2. TipoFunzione must also be exactly
                                ' "STAMPAATTO" and BozzaProposta not "BOZZA".
                                CmdNuovaPaginaAtto.Visible = True
                            End If

                            'outl14.0, outlfirmapres
                            CmdAnteprima.Visible = True

                        Else

                            ' For index printing, the print, save, paste, new-page and preview
                            ' commands are all hidden.
                            CmdStampa.Visible = False
                            CmdSalva.Visible = False
                            CmdIncolla.Visible = False

                            CmdNuovaPaginaAtto.Visible = False
                            CmdAnteprima.Visible = False

                        End If

                        ' Runs on every SESAMO resize, in both branches, copying AltriTest into
                        ' PaginaAtto_Sesamo.
                        PaginaAtto_Sesamo = AltriTest
                        CmdDocFasDig.Visible = False

                    ' SEQUOIA moves CmdSalva to cmdAggiornaCampi's slot but does not change its
                    ' visibility here.
                    Case "SEQUOIA"

                        sBuffer = "Posizionamento Pulsanti Sequoia"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        PnlComandiUP.Visible = False
                        PnlDettagli.Visible = False
                        cmdAggiornaCampi.Visible = False

                        CmdStampa.Visible = True
                        CmdStampa.Enabled = True

                        CmdCreaPDF.Visible = False
                        CmdFirma.Visible = False

                        'outlexcel
                        CmdSalva.Top = cmdAggiornaCampi.Top

                        CmdDocFasDig.Visible = False

                    ' SELENE leaves only printing among the document commands handled here.
                    Case "SELENE"

                        sBuffer = "Posizionamento Pulsanti Selene"

                        OptRedazione.Visible = False
                        OptFineredazione.Visible = False
                        PnlFineRedaz.Visible = False

                        CmdCreaPDF.Visible = False
                        CmdProtocolla.Visible = False
                        CmdNuovoAllegato.Visible = False

                        CmdFirma.Visible = False

                        PnlComandiUP.Visible = False
                        PnlDettagli.Visible = False
                        cmdAggiornaCampi.Visible = False

                        CmdStampa.Visible = True
                        CmdStampa.Enabled = True

                        CmdSalva.Visible = False
                        CmdIncolla.Visible = False

                        CmdNuovaPaginaAtto.Visible = False
                        CmdAnteprima.Visible = False

                        CmdDocFasDig.Visible = False

                End Select

                ' The Excel handling runs after the button layout, whatever TipoProcedura is.
                sBuffer = "Ridimensionamento Pannello Excel"
                If PnlExcel.Visible = True Then

                    If ClsOffice IsNot Nothing Then
                        ' When the Excel panel is shown and ClsOffice exists, the form's handle is
                        ' passed as a 32-bit integer to bring this window to the foreground.
                        ClsOffice.APISetForegroundWindow(Me.Handle.ToInt32)
                    End If

                End If

                If PnlExcel.Visible = True Then
                    ' RidimensionaExcel runs after the foreground call and after PnlExcel has been
                    ' sized above.
                    Call RidimensionaExcel()
                End If

                ' Re-enables the viewers disabled at the start of the layout.
                PnlWord.Enabled = True
                PnlExcel.Enabled = True
                PnlP7M.Enabled = True

            End If


        Catch ex As Exception

            ' Reports the form name, this method's name, 0 and the last step label. The exception
            ' is not rethrown, so the layout stops at the failing step.
            Call VisualizzaErrori(Me.Name, "FrmMenuWord_Resize", 0, sBuffer)

        End Try

    End Sub

End Class
