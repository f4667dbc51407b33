' Prepares the form to show and edit a document's files, then switches it into the working mode
' that TipoProcedura and TipoFunzione ask for. While it runs, the command panel is disabled, the
' file panel is collapsed and SonoInApriGestioneFile is True. It loads and selects an entry in
' LstFile and opens it through the double-click handler, or opens PathTestoWEB directly when the
' list is empty. After the common controls are restored, one branch may configure the protocol
' button, rewrite scanner settings files, launch an external executable with a Timer, or set up
' printing. Posizione names the current step so that any failure is reported with that step.
Imports System.IO

Partial Public Class FrmMenuWord
    Inherits Form

#Region "Procedures"

    ''' <summary>
    ''' Returns False on the early exit and whenever the Catch runs. Otherwise it returns True,
    ''' which is assigned before the mode-specific steps so that a failure in them still falls into
    ''' the Catch and turns it back to False.
    ''' </summary>
    Private Function ApriGestioneFile() As Boolean
        ' Holds a short label for the step in progress. Both VisualizzaErrori and ScriviLogErrori
        ' receive it, so a report shows which phase failed.
        Dim Posizione As String = ""
        Try
            ApriGestioneFile = False
            ' Exits with False and leaves the UI untouched only when there is nothing to open:
            ' both ids are 0, PathTestoWEB is blank, and the function is not one of the five that
            ' work without a document. Example: ids 0, PathTestoWEB "  ", TipoFunzione "visure"
            ' becomes VISURE after UCase, so the method continues.
            If IDDocumento = 0 And IDDocFile = 0 And Trim(PathTestoWEB) = "" And UCase(TipoFunzione) <> "COLLEGAMENTODOC" And UCase(TipoFunzione) <> "PUNTII" And UCase(TipoFunzione) <> "PUNTIO" And UCase(TipoFunzione) <> "VISURE" And UCase(TipoFunzione) <> "VISUREPDF" Then Exit Function
            Posizione = "Impostazione Parametri Iniziali"
            Me.Cursor = Cursors.WaitCursor
            PnlComandiRight.Enabled = False
            CmdDocFasDig.Enabled = False
            PnlFile.Width = 2
            ' Stays True until one of the two exit paths below clears it.
            SonoInApriGestioneFile = True
            ' These are cleared so that the read-only flag, the open path and the saved-date
            ' marker of a previously opened file do not carry over.
            FileApertoSolaLettura = False
            PathFileAperto = ""
            SalvataggioDataDocGiàEffettuato = False

            ' For the five procedures listed here the list is not reloaded, so the check below
            ' depends on whatever LstFile already holds.
            If UCase(TipoProcedura) <> "VENERE" And UCase(TipoProcedura) <> "SEQUOIA" And UCase(TipoProcedura) <> "EGISTO" And UCase(TipoProcedura) <> "SELENE" And UCase(TipoProcedura) <> "SATURNPUBBL" Then
                Posizione = "Caricamento Lista File"
                CaricaListaFile(IDDocumento)
            End If
            ' With items present, a row is chosen and opened. With none, the file is loaded
            ' directly from PathTestoWEB and IDDocFile.
            If LstFile.Items.Count > 0 Then
                ' Row 0 is pre-selected. The search loops deselect each non-matching row they
                ' pass, including row 0, and leave untouched any rows after the match.
                LstFile.Items(0).Selected = True
                Dim DocPresente As Boolean = False
                Posizione = "Selezione DocFile Corrente"
                ' A positive IDDocFile is matched numerically against the third column. Example: a
                ' cell reading "0042" gives Val 42, which matches IDDocFile 42.
                If Val(IDDocFile) > 0 Then
                    For Riga As Integer = 0 To LstFile.Items.Count - 1
                        If LstFile.Items(Riga).SubItems.Count > 0 Then
                            If Val(LstFile.Items(Riga).SubItems(2).Text) = Val(IDDocFile) Then
                                LstFile.Items(Riga).Selected = True
                                LstFile.Items(Riga).EnsureVisible()
                                DocPresente = True
                                Exit For
                            Else
                                LstFile.Items(Riga).Selected = False
                            End If
                        End If
                    Next
                Else
                    ' Without an id, the row is matched by file name. Both sides go through
                    ' NomeFileDaPercorso and are uppercased, so the comparison ignores case.
                    If Trim(PathTestoWEB) <> "" Then
                        For Riga As Integer = 0 To LstFile.Items.Count - 1
                            If LstFile.Items(Riga).SubItems.Count > 0 Then
                                If NomeFileDaPercorso(UCase(LstFile.Items(Riga).SubItems(0).Text), False) = UCase(NomeFileDaPercorso(PathTestoWEB, False)) Then
                                    LstFile.Items(Riga).Selected = True
                                    LstFile.Items(Riga).EnsureVisible()
                                    DocPresente = True
                                    Exit For
                                Else
                                    LstFile.Items(Riga).Selected = False
                                End If
                            End If
                        Next
                    End If
                End If
                ' When no row matched, every row visited has been deselected, so the first row is
                ' selected again as the fallback.
                If Not DocPresente Then LstFile.Items(0).Selected = True
                Posizione = "Apertura DocFile Selezionato"
                ' Reuses the double-click open logic on the selected row, passing Nothing for both
                ' the sender and the event arguments.
                LstFile_DoubleClick(Nothing, Nothing)
            Else
                Posizione = "Apertura DocFile"
                CaricaFile(PathTestoWEB, IDDocFile, "")
            End If
            ' A non-empty BozzaProposta replaces the recipients label text; an empty one leaves
            ' the label as it is.
            If BozzaProposta <> "" Then
                lblDestinatari.Text = BozzaProposta
            End If
            If UCase(TipoProcedura) = "OLIMPO" Then
                CmdProtocolla.Visible = True
                CmdAnteprima.Visible = False
                cmdChiudiAnteprima.Visible = False
                ' StringaDatiProtocollo is pipe-separated: field 0 goes to Tag, field 1 is the
                ' number and field 2 a date whose year is shown. Example: "7|345|d", with d in
                ' year Y, gives "Prot.345 / Y" and a disabled button. Fewer than three fields, an
                ' empty string or "0" leave the button enabled.
                If StringaDatiProtocollo <> "" And StringaDatiProtocollo <> "0" Then
                    CmdProtocolla.Enabled = False
                    Dim DatiProt() As String = Split(StringaDatiProtocollo, "|", -1, CompareMethod.Text)
                    If UBound(DatiProt) > 1 Then
                        CmdProtocolla.Text = "Prot." & DatiProt(1) & " / " & Year(DatiProt(2))
                        CmdProtocolla.Tag = DatiProt(0)
                    Else
                        CmdProtocolla.Enabled = True
                    End If
                Else
                    CmdProtocolla.Enabled = True
                    CmdProtocolla.Visible = True
                    CmdAnteprima.Visible = False
                    cmdChiudiAnteprima.Visible = False
                End If
            End If
            ' The controls disabled and the panel narrowed at the start are restored here, and also
            ' in the Catch on error.
            SonoInApriGestioneFile = False
            ApriGestioneFile = True
            PnlComandiRight.Enabled = True
            CmdDocFasDig.Enabled = True
            ' 140 is the normal width, restoring the 2-pixel collapse made at the start. The Catch
            ' sets the same value.
            PnlFile.Width = 140
            ' Scan mode: editing, saving, PDF, signing and attachment commands are switched off
            ' before the scanning program's input file is prepared.
            If UCase(TipoProcedura) = "EGISTO" And UCase(TipoFunzione) = "SCANSIONEDOC" Then
                Posizione = "Attivazione GartevexScan - Disattivazione Videata"
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                Posizione = "Attivazione GartevexScan - Scrittura GartevexScanInput-New.ini"
                ' The settings are written to a "-New" file first and then renamed over the real
                ' name, so the final file name only ever holds a complete file. StreamWriter
                ' throws if the client folder does not exist, and the outer Catch handles it.
                Dim objW As Object = New StreamWriter(PathSiClient & "\GartevexScanInput-New.ini")
                ' Each key is padded or cut to exactly 25 characters, so every value starts at
                ' column 26. Example: "ImgNomeFile:" has 12 characters, so 13 spaces follow before
                ' the value.
                objW.WriteLine(Mid("ImgDirectory:" & Space(25), 1, 25) & ImgDirectory)
                objW.WriteLine(Mid("ImgNomeFile:" & Space(25), 1, 25) & ImgNomeFile)
                objW.WriteLine(Mid("MettiProgressivo:" & Space(25), 1, 25) & MettiProgressivo)
                objW.WriteLine(Mid("ImgQualità:" & Space(25), 1, 25) & ImgQualità)
                objW.WriteLine(Mid("ImgMultipagina:" & Space(25), 1, 25) & ImgMultipagina)
                objW.WriteLine(Mid("VediPropScansione:" & Space(25), 1, 25) & VediPropScansione)
                objW.WriteLine(Mid("AlimentazioneAutomatica:" & Space(25), 1, 25) & AlimentazioneAutomatica)
                objW.WriteLine(Mid("RisoluzioneDPI:" & Space(25), 1, 25) & RisoluzioneDPI)
                objW.WriteLine(Mid("ChiudiFormDopoScansione:" & Space(25), 1, 25) & ChiudiFormDopoScansione)
                objW.Close()
                ' Removing the previous file has its own Try. A failure, such as the file being
                ' absent, is only logged and execution goes on to the rename. Rename raises if the
                ' target still exists, which the outer Catch then handles.
                Try
                    Posizione = "Attivazione GartevexScan - Eliminazione GartevexScanInput.ini"
                    Kill(PathSiClient & "\GartevexScanInput.ini")
                Catch ex As Exception
                    ScriviLogErrori(ex.Message, Err.Number, Posizione, True, 0)
                End Try
                Posizione = "Attivazione GartevexScan - Rinomina 'GartevexScanInput-New.ini' in 'GartevexScanInput.ini'"
                Rename(PathSiClient & "\GartevexScanInput-New.ini", PathSiClient & "\GartevexScanInput.ini")
                ' Runs only when a phrase is set. Up to three driver ini files under twain_32, in
                ' the folder CartellaSuperiore returns for the system directory, are patched. Each
                ' file is skipped when Dir finds nothing.
                If FrasePerScannerProtocollatore <> "" Then
                    Dim NomeFileSorgente As String
                    Dim objFSo As Object
                    Dim RigaLeggi As String
                    NomeFileSorgente = CartellaSuperiore(System.Environment.SystemDirectory) & "\twain_32\Bancor\K2sXsrc32.ini"
                    If Dir(NomeFileSorgente) <> "" Then
                        objW = New System.IO.StreamWriter(NomeFileSorgente & ".New")
                        objFSo = New System.IO.StreamReader(NomeFileSorgente)
                        ' Each line is copied to the ".New" file, and prefixes are matched without
                        ' regard to case. "SaveOnScan=0" becomes "SaveOnScan=1", and a "String="
                        ' line or a commented ";String=" line becomes an active "String=" line
                        ' holding the phrase. All other lines stay unchanged.
                        Do While Not objFSo.EndOfStream
                            RigaLeggi = objFSo.ReadLine()
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 12)) = UCase("SaveOnScan=0") Then RigaLeggi = "SaveOnScan=1"
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 7)) = UCase("String=") Or UCase(Microsoft.VisualBasic.Left(RigaLeggi, 8)) = UCase(";String=") Then RigaLeggi = "String=" & FrasePerScannerProtocollatore
                            objW.WriteLine(RigaLeggi)
                        Loop
                        objFSo.Close()
                        objW.Close()
                        ' Swap order: a stale ".old" is removed, the original is moved to ".old",
                        ' the new file takes its name, then ".old" is deleted. The original
                        ' therefore exists under some name until the new file is in place.
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente, NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente & ".New", NomeFileSorgente)
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                    End If
                    NomeFileSorgente = CartellaSuperiore(System.Environment.SystemDirectory) & "\twain_32\Bancor\bancorSrc32.ini"
                    If Dir(NomeFileSorgente) <> "" Then
                        objW = New System.IO.StreamWriter(NomeFileSorgente & ".New")
                        objFSo = New System.IO.StreamReader(NomeFileSorgente)
                        Do While Not objFSo.EndOfStream
                            RigaLeggi = objFSo.ReadLine()
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 12)) = UCase("SaveOnScan=0") Then RigaLeggi = "SaveOnScan=1"
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 7)) = UCase("String=") Or UCase(Microsoft.VisualBasic.Left(RigaLeggi, 8)) = UCase(";String=") Then RigaLeggi = "String=" & FrasePerScannerProtocollatore
                            objW.WriteLine(RigaLeggi)
                        Loop
                        objFSo.Close()
                        objW.Close()
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente, NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente & ".New", NomeFileSorgente)
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                    End If
                    NomeFileSorgente = CartellaSuperiore(System.Environment.SystemDirectory) & "\twain_32\Microrei\Microrei.ini"
                    If Dir(NomeFileSorgente) <> "" Then
                        objW = New System.IO.StreamWriter(NomeFileSorgente & ".New")
                        objFSo = New System.IO.StreamReader(NomeFileSorgente)
                        Do While Not objFSo.EndOfStream
                            RigaLeggi = objFSo.ReadLine()
                            ' Any EndorserEnable value is forced to 1. In VB "\t" is a literal
                            ' backslash followed by t, not a tab, so only lines beginning with
                            ' those exact characters are matched and kept as the prefix.
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 15)) = UCase("EndorserEnable=") Then RigaLeggi = "EndorserEnable=1"
                            If UCase(Microsoft.VisualBasic.Left(RigaLeggi, 18)) = UCase("EndorserString0=\t") Then RigaLeggi = "EndorserString0=\t" & FrasePerScannerProtocollatore
                            objW.WriteLine(RigaLeggi)
                        Loop
                        objFSo.Close()
                        objW.Close()
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente, NomeFileSorgente & ".old")
                        Rename(NomeFileSorgente & ".New", NomeFileSorgente)
                        If Dir(NomeFileSorgente & ".old") <> "" Then Kill(NomeFileSorgente & ".old")
                    End If
                End If
                ' Shows the scan panel with the single-scan load and upload buttons, and hides the
                ' folder browser and the bulk upload controls.
                PnlAttesa.Visible = False
                lbTitoloScansioni.Text = "Collegamento con il software GartevexScan per scansioni."
                btnCaricaScansioni.Visible = True
                btnUploadScansioni.Visible = True
                btnSfogliaCartellaScansioni.Visible = False
                btnUploadScansioniMultiple.Visible = False
                pnlScansioneGartevexScan.Visible = True
                txtCartellaScansioni.Visible = False

            ElseIf UCase(TipoProcedura) = "EGISTO" And UCase(TipoFunzione) = "COLLEGAMENTODOC" Then
                Posizione = "Apertura form Collegamento Documenti, Upload - Disattivazione Videata"
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                lbTitoloScansioni.Text = "Importazione massiva dei documenti scansionati"
                PnlAttesa.Visible = False
                btnCaricaScansioni.Visible = False
                btnUploadScansioni.Visible = False
                btnSfogliaCartellaScansioni.Visible = True
                btnUploadScansioniMultiple.Visible = True
                pnlScansioneGartevexScan.Visible = True
                txtCartellaScansioni.Visible = True
            End If
            ' Both TipoProcedura and TipoFunzione must equal PUNTII. All commands and the scan
            ' panel are hidden, then an executable in a subfolder of the startup path is launched.
            If UCase(TipoProcedura) = "PUNTII" AndAlso UCase(TipoFunzione) = "PUNTII" Then
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                lbTitoloScansioni.Text = ""
                PnlAttesa.Visible = False
                btnCaricaScansioni.Visible = False
                btnUploadScansioni.Visible = False
                btnSfogliaCartellaScansioni.Visible = False
                btnUploadScansioniMultiple.Visible = False
                pnlScansioneGartevexScan.Visible = False
                txtCartellaScansioni.Visible = False
                Timer.Interval = 2000
                ' The single argument is pipe-separated: a launch token, UserPunti, the function
                ' name and FileBase64Punti. Shell is called with Wait False, so it returns at
                ' once. A missing executable raises into the outer Catch before the Timer starts.
                Shell(IO.Path.Combine(Application.StartupPath, "UranoMCTC", "UranoMCTC.exe") & " /LAUNCH_TOKEN_PLACEHOLDER|" & UserPunti & "|PUNTII|" & FileBase64Punti, AppWinStyle.NormalFocus, False, -1)
                ' The Timer is set to tick every 2000 ms and started only after the launch call
                ' returns.
                Timer.Start()
            End If
            If UCase(TipoProcedura) = "PUNTIO" AndAlso UCase(TipoFunzione) = "PUNTIO" Then
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                lbTitoloScansioni.Text = ""
                PnlAttesa.Visible = False
                btnCaricaScansioni.Visible = False
                btnUploadScansioni.Visible = False
                btnSfogliaCartellaScansioni.Visible = False
                btnUploadScansioniMultiple.Visible = False
                pnlScansioneGartevexScan.Visible = False
                txtCartellaScansioni.Visible = False
                Timer.Interval = 2000
                ' Same launch as PUNTII with no file field, so the argument has three fields.
                Shell(IO.Path.Combine(Application.StartupPath, "UranoMCTC", "UranoMCTC.exe") & " /LAUNCH_TOKEN_PLACEHOLDER|" & UserPunti & "|PUNTIO", AppWinStyle.NormalFocus, False, -1)
                Timer.Start()
            End If
            If UCase(TipoProcedura) = "VISURE" AndAlso UCase(TipoFunzione) = "VISURE" Then
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                lbTitoloScansioni.Text = ""
                PnlAttesa.Visible = False
                btnCaricaScansioni.Visible = False
                btnUploadScansioni.Visible = False
                btnSfogliaCartellaScansioni.Visible = False
                btnUploadScansioniMultiple.Visible = False
                pnlScansioneGartevexScan.Visible = False
                txtCartellaScansioni.Visible = False
                Timer.Interval = 2000
                ' Any "|" inside UserPunti or FileBase64Punti is replaced with "§" so that the
                ' value cannot add fields to the pipe-separated argument. Example: UserPunti "a|b"
                ' is sent as "a§b", which keeps exactly four fields.
                Shell(IO.Path.Combine(Application.StartupPath, "UranoMCTC", "UranoMCTC.exe") & " /LAUNCH_TOKEN_PLACEHOLDER|" & UserPunti.Replace("|", "§") & "|VISURE|" & FileBase64Punti.Replace("|", "§"), AppWinStyle.NormalFocus, False, -1)
                Timer.Start()
            End If
            If UCase(TipoProcedura) = "VISUREPDF" AndAlso UCase(TipoFunzione) = "VISUREPDF" Then
                CmdDocFasDig.Enabled = False
                cmdAggiornaCampi.Enabled = False
                CmdAnteprima.Enabled = False
                CmdStampa.Enabled = False
                PnlFineRedaz.Visible = False
                OptFineredazione.Visible = False
                OptRedazione.Visible = False
                CmdSalva.Enabled = False
                CmdCreaPDF.Enabled = False
                CmdFirma.Enabled = False
                CmdNuovoAllegato.Enabled = False
                lbTitoloScansioni.Text = ""
                PnlAttesa.Visible = False
                btnCaricaScansioni.Visible = False
                btnUploadScansioni.Visible = False
                btnSfogliaCartellaScansioni.Visible = False
                btnUploadScansioniMultiple.Visible = False
                pnlScansioneGartevexScan.Visible = False
                txtCartellaScansioni.Visible = False
                Timer.Interval = 2000
                ' Unlike the VISURE launch, the values here are passed without replacing "|".
                Shell(IO.Path.Combine(Application.StartupPath, "UranoMCTC", "UranoMCTC.exe") & " /LAUNCH_TOKEN_PLACEHOLDER|" & UserPunti & "|VISUREPDF|" & FileBase64Punti, AppWinStyle.NormalFocus, False, -1)
                Timer.Start()
            End If
            ' STAMPAINDICI changes the default printer by name: TipoTesto 2 selects the A4 printer
            ' and any other value selects the other one. STAMPAATTO resets both page counters to
            ' 1.
            If UCase(TipoProcedura) = "SESAMO" Then
                If UCase(TipoFunzione) = "STAMPAINDICI" Then
                    Select Case TipoTesto
                        Case 2
                            GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI A4 STATO CIVILE")
                        Case Else
                            GestioneStampante.SetDefaultPrinter("STAMPANTE ATTI STATO CIVILE")
                    End Select
                ElseIf UCase(TipoFunzione) = "STAMPAATTO" Then
                    PaginaAttoAttiva_Sesamo = 1
                    PaginaFINECORPO_Sesamo = 1
                End If
            End If
            ' The cursor is restored here only on the success path. The early exit never changed
            ' it, and the Catch restores it separately.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The UI is re-enabled here, then the error and Posizione are reported.
            ApriGestioneFile = False
            SonoInApriGestioneFile = False
            PnlComandiRight.Enabled = True
            CmdDocFasDig.Enabled = True
            PnlFile.Width = 140
            Me.Cursor = Cursors.Default
            ' The report carries the form name, the method name and the last Posizione reached,
            ' which identifies the step that threw.
            VisualizzaErrori(Me.Name, "ApriGestioneFile", 0, Posizione)
        End Try
    End Function

#End Region

End Class
