Imports System.Resources
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports GartevexCrypt

Partial Module ModPeldeRel

    'VARIABILI GLOBALI DI INTEREZZE


    ' WINDOWS NT AND WINDOWS XP,2000, AND LATER

    'variabili private


    'Metodo di firma automatico

    Public Function CalcolaSHA1(ByVal pPathFile As String, Optional ByVal pTipoSHA As Integer = 0) As String
        ' Hashes each file listed in a pipe-separated path string and returns the hashes joined by
        ' "|", using the clHash helper for the digest itself; pTipoSHA 1 selects SHA-1 and any
        ' other value selects SHA-256.
        Dim mysha As New clHash

        Try
            Dim i As Integer
            Dim sFile As String()

            CalcolaSHA1 = ""

            '---------------
            'pTipoSHA = 0 ---> SHA-256
            'pTipoSHA = 1 ---> SHA-1
            '---------------

            sFile = pPathFile.Split("|")

            ' Split always yields at least one element, so an empty pPathFile still runs the loop
            ' once and takes the empty-path branch.
            Dim nElem As Long = sFile.Length

            ' Shows the wait cursor while the files are read; the default cursor is restored once
            ' the result has been built.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim MioCalcoloHashFiles As String = ""

            'Calcolo lo SHA per tutti i file
            For i = 0 To nElem - 1
                Dim MioPathFile As String = sFile(i)

                ' An empty entry still adds a "|" so that its position is kept. A non-empty path
                ' that doesn't exist on disk adds neither a hash nor a separator, so the result
                ' then has fewer fields than the input.
                If MioPathFile.Trim <> "" Then
                    If IO.File.Exists(MioPathFile) Then
                        If pTipoSHA = 1 Then
                            MioCalcoloHashFiles = MioCalcoloHashFiles & mysha.GetSHA1_Hash(MioPathFile)
                        Else
                            MioCalcoloHashFiles = MioCalcoloHashFiles & mysha.GetSHA256_Hash(MioPathFile)
                        End If

                        ' Each hash is followed by "|", so the string ends with one extra
                        ' separator that the final Mid removes.
                        MioCalcoloHashFiles = MioCalcoloHashFiles & "|"
                    End If
                Else
                    'Se il path dell'allegato è vuoto significa che è la mail, quindi
                    'mettiamo | come separatore poi il worker maitre toglie là il numero di ALLEGATI + 1
                    MioCalcoloHashFiles = MioCalcoloHashFiles & "|"
                End If
            Next

            ' Drops the trailing separator. For example, "a.pdf||b.pdf" builds "Ha|", then "|",
            ' then "Hb|", giving "Ha||Hb|", which is returned as "Ha||Hb". If nothing was
            ' appended, the length passed to Mid is -1, Mid throws, and the Catch returns "".
            CalcolaSHA1 = Mid(MioCalcoloHashFiles, 1, (Len(MioCalcoloHashFiles) - 1))

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            ' On any failure the caller gets an empty string and the error is shown through
            ' VisualizzaErrori.
            CalcolaSHA1 = ""
            VisualizzaErrori("ModPeldeRel", "CalcolaSHA1", 0, "")
        End Try
    End Function

    ''' <summary>
    ''' Decides whether an update is available by reading verPeldeRel.txt in PathSiClient, a cached
    ''' copy of the file downloaded from the UrlVerPeldeRel app setting. It returns True as soon as
    ''' one listed file is missing from the startup folder or is older than the date listed for it.
    ''' </summary>
    Public Function TestNuoviAggiornamenti() As Boolean
        Dim Miafile As IO.FileInfo
        Dim myStreamReader As IO.StreamReader
        ' MyPassaggio holds the current step, so the error shown by the Catch says where the
        ' failure happened.
        Dim MyPassaggio As String = ""

        Try
            'di base torno falso, se trovo alm una risposta positiva torno True
            '------------------------------------------------------------------
            TestNuoviAggiornamenti = False

            MyPassaggio = "Controllo File di informazioni"

            If IO.File.Exists(PathSiClient & "\verPeldeRel.txt") Then
                'primaa togliamo il file se risale ad oltre un giorno fa
                Miafile = New IO.FileInfo(PathSiClient & "\verPeldeRel.txt")

                ' A cache last written on an earlier calendar day is deleted, so the file is
                ' downloaded again at most once per day. Only dates are compared, so a file
                ' written late yesterday already counts as old.
                If DateDiff(DateInterval.Day, Miafile.LastWriteTime.Date, Date.Today) > 0 Then
                    MyPassaggio = "Eliminazione File di informazioni"
                    IO.File.Delete(PathSiClient & "\verPeldeRel.txt")
                End If

                Miafile = Nothing
            End If

            'se ha eliminato il file o non era presente, lo ricerchiamo sul sito
            If (IO.File.Exists(PathSiClient & "\verPeldeRel.txt") = False) AndAlso (IsNetConnectOnline() = True) Then
                MyPassaggio = "Download File di informazioni"
                ScaricaHTTP(System.Configuration.ConfigurationSettings.AppSettings("UrlVerPeldeRel"), PathSiClient & "\verPeldeRel.txt")

                ' ScaricaHTTP deletes the target before downloading, so a missing file here means
                ' the download failed. An empty file is written so that later calls on the same
                ' day neither retry the download nor find updates, because an empty file yields
                ' False.
                If IO.File.Exists(PathSiClient & "\verPeldeRel.txt") = False Then
                    MyPassaggio = "Scrittura File di informazioni Vuoto"
                    Dim myStreamWriter As New IO.StreamWriter(PathSiClient & "\verPeldeRel.txt")
                    myStreamWriter.Close()
                End If
            End If

            If IO.File.Exists(PathSiClient & "\verPeldeRel.txt") Then
                MyPassaggio = "Apertura File di informazioni"
                myStreamReader = New IO.StreamReader(PathSiClient & "\verPeldeRel.txt")

                MyPassaggio = "Lettura File di informazioni"
                Dim riga As String
                Dim parametri() As String

                ' Each non-blank line must hold exactly three pipe-separated fields: a file name
                ' relative to the startup folder, then a date that CDate can read; the third field
                ' isn't read here.
                Do Until myStreamReader.EndOfStream
                    riga = myStreamReader.ReadLine

                    If Trim(riga) <> "" Then
                        parametri = riga.Split("|")
                        'vediamo di spulciarlo per bene
                        If parametri.Length <> 3 Then
                            myStreamReader.Close()
                            myStreamReader = Nothing

                            'Eliminiamo il file di informazioni
                            '----------------------------------
                            IO.File.Delete(PathSiClient & "\verPeldeRel.txt")

                            MsgBox("Impossibile testare l'esistenza di nuovi aggiornamenti!" & vbCrLf & vbCrLf & "Se il problema persiste verificare che il sito Talvazo non sia bloccato dal firewall o dall'antivirus!", MsgBoxStyle.Information, ProcPerMsg)

                            Exit Try
                        End If

                        'Controllo se è presente lo zip download da effettuare
                        '-----------------------------------------------------
                        If Trim(parametri(0)) <> "" Then
                            ' A listed file that is not present in the startup folder means an
                            ' update is due.
                            If IO.File.Exists(Application.StartupPath & "\" & parametri(0)) = False Then
                                TestNuoviAggiornamenti = True
                                Exit Do
                            End If
                        End If

                        'Controlliamo la data dell'exe
                        '-----------------------------
                        If (Trim(parametri(0)) <> "") And (Trim(parametri(1)) <> "") Then
                            'controlliamo la data dell'exe se è minore di quello sullo zip scateniamo il picche
                            Miafile = New IO.FileInfo(Application.StartupPath & "\" & parametri(0))

                            ' DateDiff is positive when the listed date is later than the local
                            ' file's write date. For example, a file written on the 10th against a
                            ' listed date of the 12th gives 2 and returns True; the same day gives
                            ' 0 and the next line is checked.
                            If DateDiff(DateInterval.Day, Miafile.LastWriteTime.Date, CDate(parametri(1))) > 0 Then
                                Miafile = Nothing
                                TestNuoviAggiornamenti = True
                                Exit Do
                            End If

                            Miafile = Nothing
                        End If
                    End If
                Loop

                myStreamReader.Close()
                myStreamReader = Nothing
            End If

        Catch ex As Exception
            ' Any failure, including a date that CDate can't parse, reports no update and shows
            ' the step held in MyPassaggio.
            TestNuoviAggiornamenti = False
            VisualizzaErrori("ModPeldeRel", "TestNuoviAggiornamenti - " & MyPassaggio, 0, "")
        End Try
    End Function

    Private Function IsNetConnectOnline() As Boolean
        Dim dwFlags As Long = 0
        ' True when InternetGetConnectedState returns anything other than zero; the flags it
        ' receives aren't examined.
        IsNetConnectOnline = (Not (InternetGetConnectedState(dwFlags, 0) = 0))
    End Function

    Private Sub ScaricaHTTP(ByVal MioURL As String, ByVal MiaDestinazione As String)
        ' Downloads MioURL to MiaDestinazione with a WebClient. Errors are shown, not rethrown, so
        ' callers learn of a failure only by checking whether the file exists.
        Dim myWebClient As New Net.WebClient()

        Try
            ' Lets the UI process pending messages before the blocking download starts.
            Application.DoEvents()

            ' Removing the old file first means a failed download leaves no file rather than a
            ' stale one, which TestNuoviAggiornamenti relies on.
            If IO.File.Exists(MiaDestinazione) = True Then
                IO.File.Delete(MiaDestinazione)
            End If

            myWebClient.DownloadFile(MioURL, MiaDestinazione)

        Catch ex As Exception
            VisualizzaErrori("ModPeldeRel", "ScaricaHTTP", 0, "")
        End Try
    End Sub

    Public Sub LanciaGartevexUpdate()
        Try
            ' Starts the updater: RentaTo.exe is copied from the startup folder into PathSiClient
            ' and that copy is launched with the startup folder in its arguments, so the running
            ' updater isn't located inside the folder it is given.
            If IO.File.Exists(Application.StartupPath & "\RentaTo.exe") = True Then
                ' File.Copy below is called without overwrite, so an existing copy must be deleted
                ' first or the copy throws.
                If IO.File.Exists(PathSiClient & "\RentaTo.exe") Then
                    IO.File.Delete(PathSiClient & "\RentaTo.exe")
                End If

                IO.File.Copy(Application.StartupPath & "\RentaTo.exe", PathSiClient & "\RentaTo.exe")
                ' Its settings (the update server's address) go with it.
                If IO.File.Exists(Application.StartupPath & "\RentaTo.exe.config") Then
                    IO.File.Copy(Application.StartupPath & "\RentaTo.exe.config", PathSiClient & "\RentaTo.exe.config", True)
                End If

                'Lanciamo l'aggiornamento
                '------------------------
                Dim MioProc As New ProcessStartInfo
                MioProc.FileName = IO.Path.Combine(PathSiClient, "RentaTo.exe")
                ' The arguments form one pipe-separated token: a switch, the program name and the
                ' startup folder.
                MioProc.Arguments = "/UpdateDiretto|PeldeRel|" & Application.StartupPath
                MioProc.Verb = ""
                MioProc.WindowStyle = ProcessWindowStyle.Normal

                Process.Start(MioProc)
            Else
                ' Without the updater in the startup folder nothing is launched and the user is
                ' told.
                MsgBox(Application.StartupPath & "\RentaTo.exe non trovato!" & vbCrLf & vbCrLf & "Impossibile effettuare l'aggiornamento", MsgBoxStyle.Exclamation, ProcPerMsg)
            End If
        Catch ex As Exception
            VisualizzaErrori("ModPeldeRel", "LanciaGartevexUpdate", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Verifica se il sistema operativo di questa macchina è >= di Windows Vista
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SonoSuWindowsVista() As Boolean
        Dim myOS As OperatingSystem

        Try
            SonoSuWindowsVista = False

            myOS = Environment.OSVersion

            ' Only NT-family platforms reporting major version 6 or higher give True; other
            ' platforms and any exception give False.
            If myOS.Platform = PlatformID.Win32NT Then
                If myOS.Version.Major >= 6 Then
                    SonoSuWindowsVista = True
                End If
            End If

            myOS = Nothing
        Catch ex As Exception
            SonoSuWindowsVista = False
        End Try
    End Function

    Public Sub ComunicaAvvioClient(ByVal pNomeProcedura As String, ByVal pLinkWebService As String, ByVal pIDSessionLogin As String, Optional ByVal pIDSessioneProcedura As String = "", Optional ByVal pCodEnte As String = "", Optional ByVal pCodAmbiente As String = "", Optional ByVal pUserWs As String = "", Optional ByVal pPasswordWs As String = "")
        Dim MyPassaggio As String
        Dim WSLogin As Object
        Dim MioRisposta As String

        Try
            ' Tells the web service that the client has started. With a login session ID, the ID
            ' is embedded in the URL as an ASP.NET cookieless session segment, so link L and ID
            ' abc give L/(S(abc))/WebService.asmx, and ImpostaStatoClientAvviato is called.
            ' Without an ID, ImpostaStatoClientAvviato_INI receives the session, ente and ambiente
            ' codes instead. With no name or no link, nothing is sent.
            If (Trim(pNomeProcedura) <> "") And (Trim(pLinkWebService) <> "") And (Trim(pIDSessionLogin) <> "") Then
                MyPassaggio = "Comunicazione client avviato - Modo vecchio"

                ' WSLogin is typed Object, so the service methods are resolved late, at run time,
                ' on whatever InizializzaWebService returns.
                WSLogin = InizializzaWebService(pNomeProcedura, pLinkWebService & "/(S(" & pIDSessionLogin & "))/WebService.asmx", Nothing, pUserWs, pPasswordWs)

                ' The inner Try logs a failed call and carries on. Every error here goes to
                ' ScriviLogErrori with pAlert True, producing "alert" lines, and nothing is shown
                ' to the user.
                Try
                    MioRisposta = WSLogin.ImpostaStatoClientAvviato()
                Catch ex As Exception
                    ScriviLogErrori(ex.Message, CStr(Err.Number), MyPassaggio, True)
                End Try
            Else
                If (Trim(pNomeProcedura) <> "") And (Trim(pLinkWebService) <> "") Then
                    MyPassaggio = "Comunicazione client avviato - Modo nuovo"

                    WSLogin = InizializzaWebService(pNomeProcedura, pLinkWebService & "/WebService.asmx", Nothing, pUserWs, pPasswordWs)

                    Try
                        MioRisposta = WSLogin.ImpostaStatoClientAvviato_INI(pIDSessioneProcedura, pCodEnte, pCodAmbiente)
                    Catch ex As Exception
                        ScriviLogErrori(ex.Message, CStr(Err.Number), MyPassaggio, True)
                    End Try
                End If
            End If

            WSLogin = Nothing
        Catch ex As Exception
            WSLogin = Nothing
            ScriviLogErrori(ex.Message, CStr(Err.Number), MyPassaggio, True)
        End Try
    End Sub

    Public Function TrustAllCertificateCallback(ByVal sender As Object, ByVal cert As X509Certificate, ByVal chain As X509Chain, ByVal errors As SslPolicyErrors) As Boolean
        ' Has the RemoteCertificateValidationCallback signature and accepts a server certificate
        ' only when SslPolicyErrors reports no problem, so it accepts nothing the default
        ' validation would reject.
        Return errors = SslPolicyErrors.None
    End Function

    Public Function ScriviLogErrori(ByVal pDescrizioneErrore As String, Optional ByVal pCodErrore As String = "", Optional ByVal pAzioneInCorso As String = "", Optional ByVal pAlert As Boolean = False, Optional ByVal pTipoLog As Integer = 0) As String
        ' Appends one tab-separated line to a daily log in PathSiClient\Log. It returns "1" on
        ' success, or "0" followed by the reason on failure, so callers can test the first
        ' character.
        Try
            Dim nomefile As String, righ As String, codice As String

            '---------------
            'pTipoLog = 0 --> errori generici
            'pTipoLog = 1 --> LogErroriFirmaDigitale
            '---------------

            ScriviLogErrori = "0"

            'Eventuale creazione cartella Log
            '--------------------------------
            Dim myPath As String = PathSiClient & "\Log"

            If Directory.Exists(myPath) = False Then
                Try
                    Directory.CreateDirectory(myPath)
                Catch ex As Exception
                    ScriviLogErrori = "0" & "Impossibile creare la cartella '" & myPath & "'"
                    Exit Function
                End Try
            End If

            ' pTipoLog 1 writes to the LogErroriFirmaDigitale file and every other value goes to
            ' LogErrori. The day is part of the file name, so a new file starts each day.
            Select Case pTipoLog
                Case 1
                    nomefile = "LogErroriFirmaDigitale-" & Format(System.DateTime.Today, "ddMMyyyy") & ".log"
                Case Else
                    nomefile = "LogErrori-" & Format(System.DateTime.Today, "ddMMyyyy") & ".log"
            End Select

            righ = Format(DateTime.Now, "dd/MM/yyyy HH:mm:ss") & vbTab
            ' pAlert False marks the line "1 critical" and True marks it "0 alert"; the default is
            ' critical.
            If pAlert = False Then
                righ = righ & "1" & vbTab & "critical" & vbTab
            Else
                righ = righ & "0" & vbTab & "alert" & vbTab
            End If

            codice = ""
            If Trim(pCodErrore) <> "" Then codice = Trim(pCodErrore) & " - "
            codice = codice & Trim(pAzioneInCorso)
            ' Padding to 80 keeps the description column aligned, and longer codes are kept whole.
            ' For example, pCodErrore "5" and pAzioneInCorso "Invio" give "5 - Invio" followed by
            ' 71 spaces.
            If Len(codice) < 80 Then
                ' allarga a min 80 col i codici
                codice = codice.PadRight(80, CChar(" "))
            End If

            righ = righ & codice & vbTab & Trim(pDescrizioneErrore)

            Try
                ' The file is opened in append mode, and created if missing, with ASCII encoding,
                ' so characters outside ASCII, such as accented letters, are written as "?".
                Dim objWriter As New StreamWriter(myPath & "\" & nomefile, True, System.Text.Encoding.ASCII)

                objWriter.WriteLine(righ)
                objWriter.Flush()
                objWriter.Close()
            Catch ex As Exception
                ScriviLogErrori = "0" & "Impossibile aprire o salvare '" & myPath & "\" & nomefile & "'"
                Exit Function
            End Try

            ScriviLogErrori = "1"

        Catch ex As Exception
            ScriviLogErrori = "0" & ex.Message
        End Try
    End Function

    Public Sub Elmenia_CopiaDorviRioInLocale()
        Try
            ' Mirrors the files lying directly in the startup folder's DorviRio folder into
            ' PathSiClient\DorviRio, creating the target if needed; subfolders aren't copied, and
            ' nothing happens if the source folder is absent.
            Dim MioPathDorviRioServer As String = Application.StartupPath & "\DorviRio"

            If Directory.Exists(MioPathDorviRioServer) = False Then Exit Sub

            Dim MioPathDorviRioLocale As String = PathSiClient & "\DorviRio"

            If Directory.Exists(MioPathDorviRioLocale) = False Then
                Directory.CreateDirectory(MioPathDorviRioLocale)
            End If

            'Controllo ed eventuale sostituzione dei files (domò.exe, domò.ini, ecc)
            '-----------------------------------------------------------------------
            Dim MyDirFiles() As String = Directory.GetFiles(MioPathDorviRioServer)

            For i As Integer = 0 To (MyDirFiles.Length - 1)
                If Trim(MyDirFiles(i)) <> "" Then
                    ' A file is copied when it is missing locally, or when the minute difference
                    ' from the server's write time to the local one is negative, meaning the local
                    ' copy was written earlier; newer or equal local copies are left alone.
                    If File.Exists(MioPathDorviRioLocale & "\" & NomeFileDaPercorso(MyDirFiles(i), False)) Then
                        'Controlliamo la data del file
                        '-----------------------------
                        If DateDiff(DateInterval.Minute, File.GetLastWriteTime(MyDirFiles(i)), File.GetLastWriteTime(MioPathDorviRioLocale & "\" & NomeFileDaPercorso(MyDirFiles(i), False))) < 0 Then
                            File.Copy(MyDirFiles(i), MioPathDorviRioLocale & "\" & NomeFileDaPercorso(MyDirFiles(i), False), True)
                        End If
                    Else
                        File.Copy(MyDirFiles(i), MioPathDorviRioLocale & "\" & NomeFileDaPercorso(MyDirFiles(i), False), True)
                    End If
                End If
            Next i

        Catch ex As Exception
            VisualizzaErrori("ModPeldeRel", "Elmenia_CopiaDorviRioInLocale", 0, "")
        End Try
    End Sub

    Public Sub LeggiMetodoFirma()
        Dim myStreamRead As StreamReader
        Dim MyRiga As String
        ' Loads the signing choices from PathSiClient\InfoFirma.ini into the global flags. Without
        ' the file, it probes DigitalSign and writes a fresh file through ScriviMetodoFirma, with
        ' MioRit carrying the DigitalSign value to write.
        Dim MioRit As Integer = 0

        Try
            ' The flags are reset first, so a key missing from the file leaves its method off.
            FirmaConDigitalSign = False
            FirmaConElmeNia = False
            FirmaConWindows = False
            SmartCard_MemorizzaPin = False

            If File.Exists(PathSiClient & "\InfoFirma.ini") Then
                myStreamRead = New StreamReader(PathSiClient & "\InfoFirma.ini")
                MyRiga = ""
                Dim MyAppoggio As String = ""

                Do Until myStreamRead.EndOfStream
                    MyRiga = myStreamRead.ReadLine

                    ' Keys are matched case-insensitively on a fixed-length prefix, and Val reads
                    ' the number after the colon; "Firma DigitalSign:1" gives "1" from position
                    ' 19. The key texts match what ScriviMetodoFirma writes.
                    If Trim(UCase(Mid(MyRiga, 1, 18))) = "FIRMA DIGITALSIGN:" Then
                        ' Value 1 turns DigitalSign on, and 0 ("not specified") triggers a live
                        ' check through DigitalSignAttivo; any other value, such as 2, leaves it
                        ' off. Text that Val can't read counts as 0 and is therefore checked.
                        If Val(Mid(MyRiga, 19)) = 1 Then
                            FirmaConDigitalSign = True
                            MyAppoggio = MyAppoggio & ", DigitalSign: SI"
                        ElseIf Val(Mid(MyRiga, 19)) = 0 Then
                            'Protrebbe aver disistallato e installato, verifichiamo
                            If DigitalSignAttivo() = True Then
                                FirmaConDigitalSign = True
                            End If

                            If FirmaConDigitalSign = True Then
                                MyAppoggio = MyAppoggio & ", DigitalSign: SI (verificato)"
                            Else
                                MyAppoggio = MyAppoggio & ", DigitalSign: NO (verificato)"
                            End If
                        Else
                            MyAppoggio = MyAppoggio & ", DigitalSign: NO"
                        End If

                    ElseIf Trim(UCase(Mid(MyRiga, 1, 14))) = "FIRMA ELMENIA:" Then
                        ' For the other methods only 1 turns them on; 0 and 2 both leave them off.
                        If Val(Mid(MyRiga, 15)) = 1 Then
                            FirmaConElmeNia = True
                        End If

                        If FirmaConElmeNia = True Then
                            MyAppoggio = MyAppoggio & ", ElmeNia: SI"
                        Else
                            MyAppoggio = MyAppoggio & ", ElmeNia: NO"
                        End If

                    ElseIf Trim(UCase(Mid(MyRiga, 1, 14))) = "FIRMA WINDOWS:" Then
                        If Val(Mid(MyRiga, 15)) = 1 Then
                            FirmaConWindows = True
                        End If

                        If FirmaConWindows = True Then
                            MyAppoggio = MyAppoggio & ", Windows: SI"
                        Else
                            MyAppoggio = MyAppoggio & ", Windows: NO"
                        End If

                    ElseIf Trim(UCase(Mid(MyRiga, 1, 14))) = "MEMORIZZA PIN:" Then
                        ' From position 15, "Memorizza PIN: SI" gives " SI", which Trim reduces to
                        ' "SI".
                        If Trim(UCase(Mid(MyRiga, 15))) = "SI" Then
                            SmartCard_MemorizzaPin = True
                        End If

                        If SmartCard_MemorizzaPin = True Then
                            MyAppoggio = MyAppoggio & ", PIN: SI"
                        Else
                            MyAppoggio = MyAppoggio & ", PIN: NO"
                        End If
                    End If
                Loop

                myStreamRead.Close()

                ' Mid from 2 drops the leading comma of the accumulated summary, which is then
                ' written to the digital-signature log as an alert line.
                ScriviLogErrori("Lettura Impostazioni Firma: " & Mid(MyAppoggio, 2), , "AperturaPeldeRel-LetturaFileIni", True, 1)
            Else
                ScriviLogErrori("File '" & PathSiClient & "\InfoFirma.ini' non trovato.", , "AperturaPeldeRel-RicercaFileIni", True, 1)

                ' The new file records DigitalSign as 1 when the COM check succeeds and 2
                ' otherwise; the other methods are written as 0 and the PIN as NO, from
                ' ScriviMetodoFirma's defaults.
                If DigitalSignAttivo() = True Then
                    'TestiamoLaPresenzaDiDigitalSign prima di procedere, sono all'inizio, è più facile trovarlo qua
                    MioRit = 1

                    FirmaConDigitalSign = True

                    ScriviLogErrori("DigitalSign installato, firma configurata automaticamente con DigitalSign", , "AperturaPeldeRel-RicercaDigitalSign", True, 1)
                Else
                    ScriviLogErrori("DigitalSign non registrato su questo PC", , "AperturaPeldeRel-RicercaDigitalSign", True, 1)
                    MioRit = 2
                End If

                'Salviamo il file InfoFirma.ini
                '-------------------------------
                ScriviMetodoFirma(MioRit)
            End If

        Catch ex As Exception
            VisualizzaErrori("ModPeldeRel", "LeggiMetodoFirma", 0, "")
        End Try
    End Sub

    Public Function ScriviMetodoFirma(Optional ByVal pFirmaDigitalSign As Integer = 0, Optional ByVal pFirmaElmenia As Integer = 0, Optional ByVal pFirmaWindows As Integer = 0, Optional ByVal pMemorizzaPIN As Boolean = False) As Boolean
        Dim myStreamWriter As StreamWriter

        Try
            ' Rewrites InfoFirma.ini from scratch in ASCII, with a legend line, one line per
            ' method and the PIN choice. Each method value must be 0, 1 or 2, and anything else
            ' becomes 0. Returns True once written, or False after showing the error.
            If (pFirmaDigitalSign < 0) Or (pFirmaDigitalSign > 2) Then pFirmaDigitalSign = 0
            If (pFirmaElmenia < 0) Or (pFirmaElmenia > 2) Then pFirmaElmenia = 0
            If (pFirmaWindows < 0) Or (pFirmaWindows > 2) Then pFirmaWindows = 0

            myStreamWriter = New StreamWriter(PathSiClient & "\InfoFirma.ini", False, System.Text.Encoding.ASCII)

            myStreamWriter.WriteLine("[Inizio File Info Firma] Legenda: 0=non specificato; 1=Usa questo metodo per la firma; 2=Non usare questo metodo per la firma")
            myStreamWriter.WriteLine("Firma DigitalSign:" & pFirmaDigitalSign)
            myStreamWriter.WriteLine("Firma Elmenia:" & pFirmaElmenia)
            myStreamWriter.WriteLine("Firma Windows:" & pFirmaWindows)

            If pMemorizzaPIN = True Then
                myStreamWriter.WriteLine("Memorizza PIN: SI")
            Else
                myStreamWriter.WriteLine("Memorizza PIN: NO")
            End If

            myStreamWriter.WriteLine("[Fine File Info Firma]")

            myStreamWriter.Flush()
            myStreamWriter.Close()

            ScriviMetodoFirma = True
        Catch ex As Exception
            ScriviMetodoFirma = False
            VisualizzaErrori("ModPeldeRel", "ScriviMetodoFirma", 0, "")
        End Try
    End Function

    Public Function DigitalSignAttivo() As Boolean
        'Controlliamo se DigitalSign è attivo
        '------------------------------------

        Try
            ' Creates the COM object registered as "CCypher.Digest" on the local machine and calls
            ' its IsActivated method late-bound; a class that isn't registered, or any error in
            ' the call, gives False.
            DigitalSignAttivo = False

            If CreateObject("CCypher.Digest", "").IsActivated() Then
                DigitalSignAttivo = True
            End If

        Catch ex As Exception
            DigitalSignAttivo = False
        End Try
    End Function

End Module
