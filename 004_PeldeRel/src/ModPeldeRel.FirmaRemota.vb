' Signs a file through an external helper executable that works by exchanging files, and finds the
' desktop folder and the install paths of signing applications. The signing function writes a
' request file of positional lines into the helper's folder, starts the helper, waits for it and
' reads the helper's reply file. Credentials come either from the caller's ByRef arguments or from
' a login dialog. In batch mode a remote session is opened first and its token is handed back, so
' later calls can reuse it. Results are strings whose first character is "1" for success or "0"
' for failure, followed by a path or a message; the path helpers return an empty string when
' nothing is found.
Imports System.IO
Imports System.Security
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Text
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail
Imports System.Drawing.Printing

Partial Module ModPeldeRel

#Region "Variabili Trasversali"

#Region "SMART CARD - FIRMA DIGITALE"

#End Region

#End Region

#Region "Funzioni Trasversali"

    ''' <summary>
    ''' Returns "1" followed by the signed file's path, or "0" followed by a message; a bare "0"
    ''' means no signed file was confirmed, for example after a cancelled login. The ByRef arguments
    ''' carry credentials and a session token in both directions, so a batch caller can pass back
    ''' what an earlier call returned and skip the dialog.
    ''' </summary>
    Function FirmaRemota_FirmaFile(MioNomeFileIn As String, MioNomeFileOut As String, Criptare As Boolean, TextStato As Object, Optional pFirmaMassiva As Boolean = False, Optional ByRef pUserFR As String = "", Optional ByRef pPswFR As String = "", Optional ByRef pDominioFR As String = "", Optional ByRef pSessioneAperta As String = "", Optional ByRef pReturnSalvaCredenzialiSuDB As Boolean = False, Optional pUtenteLoggato As String = "", Optional ByRef pSmartCard_Errore As String = "") As String

        Dim RetFuction As String = ""

        Dim WriteDebug_LastStep As String = ""

        Dim MyNomeFileFirmatoOut As String = ""

        Try

            ' Starts as a failure, so every exit that does not reach the signer check returns "0".
            RetFuction = "0"

            Dim NomeFileIn As String
            Dim NomeFileOut As String

            NomeFileIn = MioNomeFileIn
            NomeFileOut = MioNomeFileOut

            System.Windows.Forms.Cursor.Current = Cursors.Arrow

            '*** 20141007 - FIRMA DIGITALE
            WriteDebug_LastStep = "Firma Remota - Controllo Percorsi File da Firmare"
            If Trim(MioNomeFileIn) = "" Then
                ScriviLogErrori("Nome File da Firmare non specificato!", "", WriteDebug_LastStep, True, 1)
                RetFuction = "0Nome File da Firmare non specificato!"
                Return RetFuction
            End If
            If Not File.Exists(MioNomeFileIn) Then
                ScriviLogErrori("Attenzione! File da Firmare non trovato!", "", WriteDebug_LastStep, True, 1)
                RetFuction = "0Attenzione!" & vbCrLf & "File da Firmare non trovato!"
                Return RetFuction
            End If
            If Trim(MioNomeFileOut) = "" Then
                ScriviLogErrori("Nome File Firmato non specificato!", "", WriteDebug_LastStep, True, 1)
                RetFuction = "0Nome File Firmato non specificato!"
                Return RetFuction
            End If
            ' An existing output file is removed only when its path differs from the input,
            ' compared trimmed and case-insensitively, so signing in place never deletes the
            ' source file before it is read.
            If File.Exists(MioNomeFileOut) And Trim(UCase(NomeFileOut)) <> Trim(UCase(NomeFileIn)) Then
                File.Delete(MioNomeFileOut)
            End If

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim DorviRio40_Path As String = PathSiClient & "\DorviRio"

            WriteDebug_LastStep = "Firma Remota - Controllo DorviRio40.exe"
            If Not File.Exists(DorviRio40_Path & "\DorviRio40.exe") Then
                ScriviLogErrori("'" & DorviRio40_Path & "\DorviRio40.exe' non trovato!", "", WriteDebug_LastStep, True, 1)
                RetFuction = "0Attenzione!" & vbCrLf & "DorviRio40 non trovato!"
                Return RetFuction
            End If

            WriteDebug_LastStep = "Firma Remota - Eliminazione eventuali DorviRioResult.ini"
            ' Removes a stale reply file first, so that a reply left over from an earlier run is
            ' never read as this run's outcome.
            If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then File.Delete(DorviRio40_Path & "\DorviRioResult.ini")

            'Chiedo le credenziali di Firma Remota
            WriteDebug_LastStep = "Firma Remota - Richiesta Credenziali"
            Dim FRUser As String = ""
            Dim FRPsw As String = ""
            Dim FRDominio As String = ""
            Dim FROTP As String = ""

            Dim SessioneAperta As String = ""
            Dim SessioneApertaDati As String = ""

            Dim returnValueForm As String = ""

            ' With a session token, user and password all supplied, the dialog is skipped and the
            ' OTP stays empty; the stored session is expected to authorise the signing.
            If Trim(pSessioneAperta) <> "" And Trim(pUserFR) <> "" And Trim(pPswFR) <> "" Then
                FRUser = pUserFR
                FRPsw = pPswFR
                FRDominio = pDominioFR

                SessioneAperta = pSessioneAperta
            Else
                ' The loop runs once unless a wrong-credentials reply during session opening sends
                ' it round again with Continue Do; the sign step's own retry jumps back to the
                ' label inside it.
                Do

RichiestaCredenziali:
                    FRUser = ""
                    FRPsw = ""
                    FRDominio = ""
                    FROTP = ""

                    SessioneAperta = ""

                    ' The dialog is prefilled from the caller's values, which after an earlier
                    ' pass hold the saved credentials or empty strings.
                    FRUser = pUserFR
                    FRPsw = pPswFR
                    FRDominio = pDominioFR


                    TextStato.Text = "Login Firma Remota in Corso..."
                    Application.DoEvents()

                    SmartCard_AnnullaLogin = False
                    Dim myForm As New FrmPinSmartCard
                    myForm.FirmaRemota = True
                    myForm.FRUser = FRUser
                    myForm.FRPsw = FRPsw
                    myForm.FRDominio = FRDominio
                    myForm.FROTP = ""
                    myForm.FRUtenteLoggato = pUtenteLoggato
                    ' Carries the helper's last error text into the dialog on a retry; it is empty
                    ' on the first pass.
                    myForm.ErroreCredenziali = SessioneApertaDati
                    myForm.NomeProceduraFirma = "FirmaRemota"

                    myForm.ShowDialog()
                    ' The cancel flag is copied to the module-level variable so callers can tell a
                    ' cancellation from a failed signature; a cancel jumps to the final checks,
                    ' which return "0".
                    SmartCard_AnnullaLogin = myForm.AnnullaLogin
                    If myForm.AnnullaLogin = True Then
                        myForm.Dispose()
                        myForm = Nothing
                        GoTo ContinueNewCredentials
                    Else

                        SessioneApertaDati = ""

                        FROTP = myForm.FROTP

                        FRUser = myForm.FRUser
                        FRPsw = myForm.FRPsw
                        FRDominio = myForm.FRDominio

                        ' When the save box is ticked, the typed credentials are returned to the
                        ' caller and flagged for storage; otherwise the caller's copies and any
                        ' session token are cleared.
                        If myForm.CkSalvaCredenziali.Checked = True Then
                            pReturnSalvaCredenzialiSuDB = True

                            pUserFR = FRUser
                            pPswFR = FRPsw
                            pDominioFR = FRDominio
                        Else
                            pReturnSalvaCredenzialiSuDB = False

                            pUserFR = ""
                            pPswFR = ""
                            pDominioFR = ""
                            pSessioneAperta = ""
                        End If

                        myForm.Dispose()
                        myForm = Nothing
                    End If

                    ' SessioneAperta was emptied at the top of this pass, so in batch mode a
                    ' session is opened every time the dialog is shown.
                    If pFirmaMassiva = True And Trim(SessioneAperta) = "" Then

                        WriteDebug_LastStep = "Firma Remota - Eliminazione eventuali DorviRioResult.ini"
                        If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then File.Delete(DorviRio40_Path & "\DorviRioResult.ini")

                        WriteDebug_LastStep = "Firma Remota - Apertura Sessione Firma Remota Massiva"

                        Dim StFR As New StreamWriter(DorviRio40_Path & "\DorviRio.ini", False, Encoding.ASCII)

                        StFR.WriteLine("[Talvazo Firma Remota]")
                        StFR.WriteLine(DorviRio40_Path)
                        StFR.WriteLine("33")          '***** Codice Singola Function:    33 -> Apertura Sessione Firma Massiva
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine("")
                        StFR.WriteLine(FRUser)
                        StFR.WriteLine(FRPsw)
                        StFR.WriteLine(FROTP)
                        StFR.WriteLine(FRDominio)
                        StFR.Flush()
                        StFR.Close()

                        Dim myProcessSessione As System.Diagnostics.Process = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
                        Application.DoEvents()
                        ' Waits at most 180000 ms (three minutes); on timeout execution continues
                        ' and reads whatever reply file exists.
                        myProcessSessione.WaitForExit(180000)
                        myProcessSessione.Dispose()

                        '*** Lettura Output DorviRio40
                        WriteDebug_LastStep = "Firma Remota - Lettura esito DorviRio40"
                        ' Reply layout: an echo of the function code, an outcome where Val equal
                        ' to 1 means success, then either the session token or an error message. A
                        ' non-numeric outcome gives Val 0 and counts as failure.
                        If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then

                            Dim StOutSignFR As New StreamReader(DorviRio40_Path & "\DorviRioResult.ini")

                            Dim CodRitorno As String = ""
                            Dim LinRet As String = ""

                            '***** Codice Ritorno
                            If Not StOutSignFR.EndOfStream Then

                                LinRet = StOutSignFR.ReadLine
                                CodRitorno = LinRet

                                If CodRitorno = "33" Then

                                    If Not StOutSignFR.EndOfStream Then
                                        '***** Esito
                                        LinRet = StOutSignFR.ReadLine
                                        If Val(LinRet) <> 1 Then
                                            If Not StOutSignFR.EndOfStream Then
                                                LinRet = StOutSignFR.ReadLine
                                                ' Only these two messages, compared in upper case,
                                                ' count as bad credentials and lead to a new prompt;
                                                ' any other failure ends the attempt.
                                                If UCase(LinRet) = "NOME UTENTE O PASSWORD DI FIRMA REMOTA ERRATI" Or UCase(LinRet) = "CODICE OTP NON VALIDO" Then
                                                    '*** Credenziali Firma Remota Errate 
                                                    '*** Ritento la richiesta delle credenziali
                                                    FRUser = ""
                                                    FRPsw = ""
                                                    FROTP = ""
                                                    FRDominio = ""

                                                    '*** 20150325 - FIRMA DIGITALE GRAFOMETRICA
                                                    SessioneAperta = ""

                                                    ' Stores the message so that the next dialog shows
                                                    ' why the login was refused.
                                                    SessioneApertaDati = LinRet

                                                    StOutSignFR.Close()

                                                    Continue Do

                                                Else

                                                    StOutSignFR.Close()

                                                    ScriviLogErrori("Sessione Firma Remota non Aperta: " & LinRet, "", WriteDebug_LastStep, True, 0)
                                                    pSmartCard_Errore = "Sessione Firma Remota non Aperta"

                                                    ' Other session errors skip signing; with no signed
                                                    ' file reported, the function returns "0".
                                                    GoTo ContinueNewCredentials
                                                End If
                                            End If
                                        Else
                                            If Not StOutSignFR.EndOfStream Then

                                                ' The third reply line is the session token; it and
                                                ' the credentials go back to the caller, overriding
                                                ' the clearing done when the save box was not
                                                ' ticked.
                                                SessioneAperta = StOutSignFR.ReadLine

                                            End If

                                            ' The OTP is single-use, so it is not sent again once
                                            ' the session exists.
                                            FROTP = ""

                                            pSessioneAperta = SessioneAperta

                                            pUserFR = FRUser
                                            pPswFR = FRPsw
                                            pDominioFR = FRDominio
                                        End If

                                    End If
                                End If
                            End If

                            StOutSignFR.Close()
                        End If

                    End If

                    ' Leaves the loop after one successful or non-retryable pass.
                    Exit Do
                Loop
            End If

            WriteDebug_LastStep = "Firma Remota - Eliminazione eventuali DorviRioResult.ini"
            ' Removes both the request and the reply from the session step, so the sign step
            ' starts from an empty exchange.
            If File.Exists(DorviRio40_Path & "\DorviRio.ini") Then File.Delete(DorviRio40_Path & "\DorviRio.ini")
            If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then File.Delete(DorviRio40_Path & "\DorviRioResult.ini")

            WriteDebug_LastStep = "Firma Remota - Firma Digitale Tramite DorviRio40"

            '*** Scrittura file DorviRio.ini
            Dim StIniSignFR As New StreamWriter(DorviRio40_Path & "\DorviRio.ini", False, Encoding.ASCII)

            StIniSignFR.WriteLine("[Talvazo Firma Remota]")
            StIniSignFR.WriteLine(DorviRio40_Path)
            StIniSignFR.WriteLine("32")         '***** Codice Singola Function:    32 -> Firma cFR
            StIniSignFR.WriteLine(NomeFileIn) '***** PercorsoFile da Firmare
            StIniSignFR.WriteLine(NomeFileOut) '***** PercorsoFile Firmato
            StIniSignFR.WriteLine("")
            StIniSignFR.WriteLine("")
            StIniSignFR.WriteLine("")
            StIniSignFR.WriteLine("")

            StIniSignFR.WriteLine("")
            StIniSignFR.WriteLine(FRUser)
            StIniSignFR.WriteLine(FRPsw)
            StIniSignFR.WriteLine(FROTP)
            StIniSignFR.WriteLine(FRDominio)
            StIniSignFR.WriteLine(SessioneAperta)
            StIniSignFR.Flush()
            StIniSignFR.Close()

            Dim myProcessSign As System.Diagnostics.Process = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
            Application.DoEvents()
            myProcessSign.WaitForExit(180000)
            myProcessSign.Dispose()

            '*** Lettura Output DorviRio40
            WriteDebug_LastStep = "Firma Remota - Lettura esito DorviRio40"
            ' Reply layout for signing: an echo of code 32, the path of the signed file, the
            ' outcome, then an error message on failure.
            If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then

                Dim StOutSignFR As New StreamReader(DorviRio40_Path & "\DorviRioResult.ini")

                Dim CodRitorno As String = ""
                Dim LinRet As String = ""

                '***** Codice Ritorno
                If Not StOutSignFR.EndOfStream Then

                    LinRet = StOutSignFR.ReadLine
                    CodRitorno = LinRet

                    If CodRitorno = "32" Then
                        If Not StOutSignFR.EndOfStream Then
                            '***** Informazioni:    Nome File
                            LinRet = StOutSignFR.ReadLine
                            ' The signer check below uses the path the helper reports, not
                            ' NomeFileOut, so a helper that renames the output is still followed.
                            MyNomeFileFirmatoOut = LinRet
                        End If

                        If Not StOutSignFR.EndOfStream Then
                            '***** Esito
                            LinRet = StOutSignFR.ReadLine
                            If Val(LinRet) <> 1 Then
                                If Not StOutSignFR.EndOfStream Then
                                    LinRet = StOutSignFR.ReadLine
                                    ' Bad credentials here jump back into the login loop, even
                                    ' when the dialog was skipped at first; the user is prompted,
                                    ' a batch session is reopened and the whole sign request is
                                    ' sent again.
                                    If UCase(LinRet) = "NOME UTENTE O PASSWORD DI FIRMA REMOTA ERRATI" Or UCase(LinRet) = "CODICE OTP NON VALIDO" Then
                                        '*** Credenziali Firma Remota Errate 
                                        '*** Ritento la richiesta delle credenziali
                                        FRUser = ""
                                        FRPsw = ""
                                        FROTP = ""
                                        FRDominio = ""

                                        pSmartCard_Errore = LinRet

                                        '*** 20150325 - FIRMA DIGITALE GRAFOMETRICA
                                        SessioneAperta = ""

                                        SessioneApertaDati = LinRet

                                        StOutSignFR.Close()

                                        GoTo RichiestaCredenziali

                                    Else

                                        StOutSignFR.Close()

                                        ScriviLogErrori("Errore: " & LinRet, "", WriteDebug_LastStep, True, 1)

                                        ' Any other signing error skips the status update, but the
                                        ' signer check still runs if the helper already reported a
                                        ' file name.
                                        GoTo ContinueNewCredentials
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                StOutSignFR.Close()
            End If

            WriteDebug_LastStep = "Firma Remota - Eliminazione eventuali DorviRioResult.ini"
            If File.Exists(DorviRio40_Path & "\DorviRioResult.ini") Then File.Delete(DorviRio40_Path & "\DorviRioResult.ini")

            TextStato.Text = "Firma Completata, Chiusura in Corso..."
            Application.DoEvents()

            '*** Fine Firma Digitale

ContinueNewCredentials:

            ' The request file holds the user name and password in plain text; deleting it here
            ' also covers the cancel and error jumps.
            If File.Exists(DorviRio40_Path & "\DorviRio.ini") Then File.Delete(DorviRio40_Path & "\DorviRio.ini")

            WriteDebug_LastStep = "Firma Remota - Test Esistenza File Firmato"

            '*** Verifica Esistenza File
            If Trim(MyNomeFileFirmatoOut) <> "" Then
                ' With no reported path, or no file at that path, RetFuction stays "0".
                If File.Exists(MyNomeFileFirmatoOut) Then

                    '*** 20141126 - aggiunta controllo su firmatari
                    WriteDebug_LastStep = "Firma Remota - Controllo Firmatari"
                    TextStato.Text = "Controllo Firmatari in Corso..."
                    Application.DoEvents()
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    ' The signer string is read as a "1" or "0" status character, then entries
                    ' separated by "§", each with fields separated by "|". For example "1A|x§B|y"
                    ' gives "A", the first field of the first entry.
                    Dim AllFirmatariFile As String = LeggiFirmatariFile(MyNomeFileFirmatoOut, "")
                    Dim MyMaxFirmatariFile As String = ""

                    If Mid(AllFirmatariFile, 1, 1) <> "1" Then
                        ScriviLogErrori("Errore: " & Mid(AllFirmatariFile, 2), "", WriteDebug_LastStep, True, 1)
                        RetFuction = "0" & Mid(AllFirmatariFile, 2)
                    Else
                        Dim allcwFirmatariFile As String() = Split(Mid(AllFirmatariFile, 2), "§")
                        Dim lung As Integer = allcwFirmatariFile.Length

                        ' Stops at the first entry whose first field is not blank; a file with no
                        ' such entry counts as not correctly signed.
                        For X As Integer = 0 To allcwFirmatariFile.Length - 1
                            If Trim(allcwFirmatariFile(X)) <> "" Then
                                Dim cwFirmatario() As String = allcwFirmatariFile(X).Split("|")
                                If Trim(UCase(cwFirmatario(0))) <> "" Then
                                    MyMaxFirmatariFile = cwFirmatario(0)
                                    Exit For
                                End If
                            End If
                        Next
                        System.Windows.Forms.Cursor.Current = Cursors.Arrow
                        If MyMaxFirmatariFile = "" Then
                            TextStato.Text = "Testo Non Firmato Correttamente..."
                            Application.DoEvents()
                            ScriviLogErrori("Testo non firmato correttamente: Firmatario non trovato", "", WriteDebug_LastStep, True, 0)
                            RetFuction = "0" & "TESTO NON FIRMATO CORRETTAMENTE!"
                        Else
                            TextStato.Text = "Controllo Effettuato Correttamente..."
                            Application.DoEvents()
                            ' Success returns "1" plus the signed path and records the time as
                            ' dd/MM/yyyy HH:mm:ss in a module-level variable.
                            RetFuction = "1" & MyNomeFileFirmatoOut
                            '*** 20150413 - FIRMA DIGITALE GRAFOMETRICA
                            SmartCard_LastOraFirma = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                        End If

                        If MyMaxFirmatariFile <> "" Then TextStato.Text = ""

                    End If

                End If
            End If

            If Mid(RetFuction, 1, 1) = "1" Then
                TextStato.Text = ""
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Arrow

        Catch ex As Exception
            ' Any exception, including a failed file write or a failed process start, becomes "0"
            ' plus the exception message.
            RetFuction = "0" & ex.Message
            ScriviLogErrori("Errore: " & ex.Message, "", WriteDebug_LastStep, True, 1)
        End Try

        Return RetFuction

    End Function

    Public Function DammiPathDesktop() As String
        Try
            ' The configured PathDesktop is used only if it names an existing directory; otherwise
            ' the user's desktop folder is tried.
            Dim MyPathDesktop As String = Trim(System.Configuration.ConfigurationSettings.AppSettings.Item("PathDesktop"))

            If Trim(MyPathDesktop) <> "" Then
                If Not Directory.Exists(MyPathDesktop) Then
                    MyPathDesktop = ""
                End If
            End If

            If Trim(MyPathDesktop) = "" Then
                MyPathDesktop = My.Computer.FileSystem.SpecialDirectories.Desktop
                If Not Directory.Exists(MyPathDesktop) Then
                    MyPathDesktop = ""
                End If
            End If

            ' Gives an empty string when neither folder exists or when reading fails.
            DammiPathDesktop = MyPathDesktop
        Catch ex As Exception
            DammiPathDesktop = ""
        End Try
    End Function

    '*** 20150701 
    Public Function DammiPathDike() As String
        Try
            '*** Modifica Gestione SmartCard per Utilizzo di Dike
            Dim MyPathDike As String = Trim(ConfigurationSettings.AppSettings.Item("PathDike"))
            '*** 20170704 manutenzione evolutiva
            If Trim(MyPathDike) <> "" Then
                ' A configured value ending in ".EXE" (case-insensitive) must be an existing file
                ' and is returned as the executable path itself.
                If Strings.Right(Strings.UCase(Trim(MyPathDike)), 4) = ".EXE" Then
                    If Not File.Exists(MyPathDike) Then
                        MyPathDike = ""
                    End If
                Else
                    ' Any other value is taken as a folder; a trailing backslash is added and the
                    ' folder is kept if either named executable exists in it. The return is then a
                    ' folder ending in "\", not an executable path, e.g. "C:\X" becomes "C:\X\".
                    If Strings.Right(Trim(MyPathDike), 1) <> "\" Then
                        MyPathDike = MyPathDike & "\"
                    End If
                    If Not File.Exists(MyPathDike & "dike.exe") AndAlso Not File.Exists(MyPathDike & "GoSignDesktop.exe") Then
                        MyPathDike = ""
                    End If
                End If
            End If
            If Trim(MyPathDike) = "" Then

                '**** NUOVA CARTELLA GOSIGN DESKTOP - TEMP
                MyPathDike = CartellaSuperiore(My.Computer.FileSystem.SpecialDirectories.Temp) & "\GoSign-Desktop\gosigndesktop.exe"
                ' Without a usable setting, fixed candidate executables are tried in order under
                ' the path CartellaSuperiore returns for the temp folder, then under Program
                ' Files; the first that exists wins.
                If Not File.Exists(MyPathDike) Then
                    MyPathDike = CartellaSuperiore(My.Computer.FileSystem.SpecialDirectories.Temp) & "\GoSign-Desktop\app-2.0.2\gosigndesktop.exe"
                    If Not File.Exists(MyPathDike) Then
                        MyPathDike = CartellaSuperiore(My.Computer.FileSystem.SpecialDirectories.Temp) & "\Apps\Infocert\Dike GoSign\Dike.exe"
                        '**** NUOVA CARTELLA GOSIGN DESKTOP - PROGRAM FILES
                        If Not File.Exists(MyPathDike) Then
                            MyPathDike = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Infocert\Dike GoSign\Dike.exe"
                            If Not File.Exists(MyPathDike) Then
                                '*** Vecchia cartella 
                                MyPathDike = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Infocert\Dike 6\Dike.exe"
                                If Not File.Exists(MyPathDike) Then
                                    MyPathDike = ""
                                End If
                            End If
                        End If
                    End If
                End If

                ' One more candidate under the same temp-derived folder is checked last; if it is
                ' missing the result is empty.
                If Trim(MyPathDike) = "" Then
                    MyPathDike = CartellaSuperiore(My.Computer.FileSystem.SpecialDirectories.Temp) & "\InfoCert\GoSign Desktop\GoSignDesktop.exe"
                    If Not File.Exists(MyPathDike) Then
                        MyPathDike = ""
                    End If
                End If
            End If
            DammiPathDike = MyPathDike
        Catch ex As Exception
            DammiPathDike = ""
        End Try
    End Function

    Public Function DammiPathArubaSign() As String
        Dim MyPathArubaSign As String = ""
        Try
            ' MyPathArubaSign is always empty here, so the single fixed candidate under the
            ' temp-derived folder is always tested.
            If Trim(MyPathArubaSign) = "" Then
                '**** NUOVA CARTELLA ARUBA
                MyPathArubaSign = CartellaSuperiore(My.Computer.FileSystem.SpecialDirectories.Temp) & "\ArubaSign\users\apps\ArubaSign64.exe"
                ' Returns an empty string when the candidate executable does not exist or an
                ' exception occurs.
                If Not File.Exists(MyPathArubaSign) Then
                    MyPathArubaSign = ""
                End If
            End If
            DammiPathArubaSign = MyPathArubaSign
        Catch ex As Exception
            DammiPathArubaSign = ""
        End Try
    End Function

#End Region

End Module
