' Finds the client working folder, then, when launched with the /UPDATEDIRETTO switch, prepares a
' subfolder beside the executable and shows the direct-update dialog. ControlloSiclient resolves
' the folder from an INI file in the parent of the startup folder: it writes the file on first
' run, possibly after asking the user, and reads it on later runs. In terminal-server mode it
' appends a per-user subfolder, whose name comes from PCeUtenteInRete. The public fields are
' shared state set in Main and ControlloSiclient. Errors go to VisualizzaErrori, which reads the
' global Err object rather than the caught exception.
Imports System.IO

Module ModRentaTo

    ''' <summary>
    ''' Filled only by PCeUtenteInRete, which runs only when the INI file flags terminal-server
    ''' mode.
    ''' </summary>
    Public ComputerInRete, UtenteInRete As String
    Public TerminalServer As Boolean
    Public MsgBoxDisattivi As Boolean
    Public ProcPerMsg As String
    Public PathEXE As String
    Public PercorsoSiClient As String
    Public CommandDiLancio As String
    Public UpdateDiretto As Boolean
    Public UpdateDirettoProcedura As String
    Public UpdateDirettoProcPath As String
    Public Sub Main()
        Try
            ' Set before anything else, because every message box and input box uses it as its
            ' title, including those raised inside ControlloSiclient.
            ProcPerMsg = "Talvazo Update"
            ' Default folder; ControlloSiclient may replace it with the startup folder, the INI
            ' value or the user's answer.
            PercorsoSiClient = "C:\SICLIENT"
            ControlloSiclient()
            MsgBoxDisattivi = False

            CommandDiLancio = Command()
            UpdateDiretto = False
            ' Case-insensitive prefix test on the first 14 characters, so "/updatediretto xyz"
            ' also matches and any trailing text is ignored.
            If UCase(Left(CommandDiLancio, 14)) = "/UPDATEDIRETTO" Then
                UpdateDiretto = True
            End If
            PathEXE = Application.StartupPath
            If UpdateDiretto Then
                If Not Directory.Exists(PathEXE & "\GartevexUpdateDiretto") Then
                    CreaDirectory(PathEXE & "\GartevexUpdateDiretto")
                End If
                FrmUpdateDiretto.ShowDialog()
            End If
        Catch ex As Exception
            ' After the error is shown, End terminates the whole process.
            VisualizzaErrori()
            End
        End Try
    End Sub
    ''' <summary>
    ''' Creates at most two missing levels, the target and its parent; e.g. C:\A\B\C with only C:\A
    ''' present creates C:\A\B, then C:\A\B\C. Blank input does nothing.
    ''' </summary>
    Sub CreaDirectory(ByVal NuovaDir As String)
        Try
            If NuovaDir.Trim <> "" Then
                If Not Directory.Exists(NuovaDir) Then
                    If Directory.Exists(CartellaSuperiore(NuovaDir)) Then
                        Directory.CreateDirectory(NuovaDir)
                    ElseIf Directory.Exists(CartellaSuperiore(CartellaSuperiore(NuovaDir))) Then
                        Directory.CreateDirectory(CartellaSuperiore(NuovaDir))
                        Directory.CreateDirectory(NuovaDir)
                    Else
                        MsgBox("Update Non è Riuscito a Creare la Seguente Directory:" & vbCr & NuovaDir, vbInformation, ProcPerMsg)
                    End If
                End If
            End If
        Catch Err As Exception
            VisualizzaErrori()
        End Try
    End Sub

    ''' <summary>
    ''' Form and routine text is appended only when non-blank; the description and number always
    ''' come from the current Err state.
    ''' </summary>
    Public Sub VisualizzaErrori(Optional ByVal NomeForm As String = "", Optional ByVal NomeRoutine As String = "", Optional ByVal NumRiga As Integer = 0, Optional ByVal Istruzione As String = "", Optional ByVal pIDSessionLogin As Long = 0)
        Dim stmessaggio As String
        stmessaggio = "Si è verificato il seguente errore:" & vbCrLf & vbCrLf
        stmessaggio = stmessaggio & Err.Description & vbCrLf
        stmessaggio = stmessaggio & "Numero: " & Err.Number
        If Trim(NomeForm) <> "" Or Trim(NomeRoutine) <> "" Then
            stmessaggio = stmessaggio & vbCr & vbCr
        End If
        If Trim(NomeForm) <> "" Then
            stmessaggio = stmessaggio & "Form: " & NomeForm
        End If
        If Trim(NomeRoutine) <> "" Then
            stmessaggio = stmessaggio & " - " & "Routine: " & NomeRoutine
        End If
        Beep()
        MsgBox(stmessaggio, vbCritical, ProcPerMsg)
    End Sub

    ''' <summary>
    ''' Cuts at the last backslash, or at the last slash only if no backslash exists; e.g. "C:\A\B"
    ''' reversed finds "\" at 2, giving Mid(...,1,6-2) = "C:\A". A trailing backslash strips just
    ''' that backslash, and input with no separator comes back unchanged.
    ''' </summary>
    Public Function CartellaSuperiore(ByVal DirPath As String) As String
        On Error GoTo errori
        If Len(Trim(DirPath)) > 0 Then
            If InStr(1, StrReverse(DirPath), "\") > 0 Then
                CartellaSuperiore = Mid(DirPath, 1, Len(DirPath) - InStr(1, StrReverse(DirPath), "\"))
            ElseIf InStr(1, StrReverse(DirPath), "/") > 0 Then
                CartellaSuperiore = Mid(DirPath, 1, Len(DirPath) - InStr(1, StrReverse(DirPath), "/"))
            Else
                CartellaSuperiore = DirPath
            End If
        Else
            CartellaSuperiore = DirPath
        End If
        Exit Function
errori:
        VisualizzaErrori()
        Resume Next
    End Function

    ''' <summary>
    ''' Returns the text after the last separator; e.g. "C:\A\SICLIENT" gives "\" at reversed
    ''' position 9 and Right(...,8) = "SICLIENT". A trailing separator yields an empty string.
    ''' </summary>
    Public Function NomeFileDaPercorso(ByVal MioPathFile As String) As String
        On Error GoTo errori
        If Len(Trim(MioPathFile)) > 0 Then
            If InStr(1, StrReverse(MioPathFile), "\") > 0 Then
                NomeFileDaPercorso = Right(MioPathFile, InStr(1, StrReverse(MioPathFile), "\") - 1)
            ElseIf InStr(1, StrReverse(MioPathFile), "/") > 0 Then
                NomeFileDaPercorso = Right(MioPathFile, InStr(1, StrReverse(MioPathFile), "/") - 1)
            Else
                NomeFileDaPercorso = MioPathFile
            End If
        Else
            NomeFileDaPercorso = MioPathFile
        End If
        Exit Function
errori:
        VisualizzaErrori()
        Resume Next
    End Function
    ''' <summary>
    ''' Sets PercorsoSiClient and TerminalServer; Main calls it before reading the command line.
    ''' </summary>
    Sub ControlloSiclient()
        On Error GoTo errori
        Dim wrm As StreamWriter
        Dim wrl As StreamReader
        Dim MioIniPath As String
        Dim Linea As String
        Dim Risposta As String
        Dim contatore As Integer
        TerminalServer = False
        ' Running from a folder named SICLIENT (any case) uses that folder directly and skips the
        ' INI file; the path is then not uppercased and TerminalServer stays False.
        If NomeFileDaPercorso(Application.StartupPath).Trim.ToUpper = "SICLIENT" Then
            PercorsoSiClient = Application.StartupPath
            Exit Sub
        End If
        ' The INI file sits in the parent of the startup folder.
        MioIniPath = CartellaSuperiore(Application.StartupPath)
        If Not File.Exists(MioIniPath & "\InfoTALVAZO.INI") Then
            ' The user is asked only when the default folder is missing; otherwise the default is
            ' written to the INI file as is.
            If Not Directory.Exists(PercorsoSiClient) Then
                ' Repeats until the answer contains "\SICLIENT" anywhere (any case) or is empty;
                ' Cancel gives "", which exits without writing the INI file.
                Do
                    Risposta = InputBox("INSERIRE IL PERCORSO DELLA CARTELLA SICLIENT:", ProcPerMsg, PercorsoSiClient)
                Loop Until InStr(UCase(Risposta), "\SICLIENT") <> 0 Or Risposta = ""
                If Risposta = "" Then Exit Sub
                PercorsoSiClient = Risposta
                CreazioneSiclient()
            End If
            wrm = New StreamWriter(MioIniPath & "\InfoTALVAZO.INI")
            wrm.WriteLine("[INFO TALVAZO]")
            wrm.WriteLine(PercorsoSiClient)
            wrm.WriteLine("TerminalServer : NO")
            wrm.WriteLine("[FINE]")
            wrm.Close()
            wrm = Nothing
        Else
            wrl = New StreamReader(MioIniPath & "\InfoTALVAZO.INI")
            contatore = 0
            Do While wrl.EndOfStream = False
                contatore = contatore + 1
                Linea = wrl.ReadLine
                ' The path is taken strictly from the second line, whatever the header says.
                If contatore = 2 Then
                    PercorsoSiClient = Linea.Trim
                End If
                ' Any line containing "TERMINALSERVER : SI" in any case sets the flag; the spacing
                ' around the colon must match exactly.
                If InStr(Linea.ToUpper, UCase("TerminalServer : SI")) <> 0 Then
                    TerminalServer = True
                End If
            Loop
            wrl.Close()
            wrl = Nothing
            ' The user name must be known before CreazioneSiclient, which creates the per-user
            ' subfolder; the INI path is swapped for a SICLIENT folder beside the INI file.
            If TerminalServer Then
                PCeUtenteInRete()
                PercorsoSiClient = MioIniPath & "\SICLIENT"
            End If
            CreazioneSiclient()
        End If

        ' Reached only after the INI branch, so the early exits skip the uppercase conversion.
        PercorsoSiClient = UCase(PercorsoSiClient)
        If TerminalServer Then
            PercorsoSiClient = PercorsoSiClient & "\" & UtenteInRete
        End If
        Exit Sub
errori:
        VisualizzaErrori("ModVenere", "ControlloSiClient")
        Resume Next
    End Sub

    ''' <summary>
    ''' Probes the folder with ChDir; on errors 75/76 the handler creates it and Resume retries the
    ''' same ChDir. Finally it restores the current directory to the startup folder.
    ''' </summary>
    Public Sub CreazioneSiclient(Optional ByVal pPercorsoSiclient As String = "")
        On Error GoTo errori
        Dim miodir, Appo As String
        miodir = PercorsoSiClient
        If Trim(pPercorsoSiclient) <> "" Then
            miodir = pPercorsoSiclient
        End If
        Appo = Application.StartupPath
        ChDir(miodir)
        If TerminalServer Then
            ' A relative ChDir, so it checks the per-user folder inside miodir.
            ChDir(UtenteInRete)
        End If
        ChDir(Appo)
        Exit Sub
errori:
        Select Case Err.Number
            Case 75, 76 'cartella non trovata
                ' MkDir creates one level only, so the parent of miodir must already exist.
                If Dir(miodir, vbDirectory) = "" Then
                    MkDir(miodir)
                End If

                ' Runs even when miodir already existed, which is how a missing per-user folder
                ' gets created.
                If TerminalServer Then
                    ChDir(miodir)
                    MkDir(UtenteInRete)
                End If

                Resume

            Case Else
                VisualizzaErrori()
                Resume Next
        End Select
    End Sub

    ''' <summary>
    ''' Reads the Windows user and computer names through the ANSI API calls into 255-space buffers,
    ''' then filters their characters.
    ''' </summary>
    Public Sub PCeUtenteInRete()
        On Error GoTo errori
        Dim temp As String
        Dim Appoggio As String
        Dim i As Integer, rc As Long, BufLen As Integer

        '-----------------------------------------------------------------------------------------------------------------
        ' UTENTE
        '-----------------------------------------------------------------------------------------------------------------
        Appoggio = Space(255)
        BufLen = Len(Appoggio)
        ' BufLen is passed ByRef and updated by the call; for GetUserName it counts the
        ' terminating null, so Left keeps that null and the filter below removes it.
        rc = GetUserName(Appoggio, BufLen)

        ' Controllo se ho fatto un buon giro e prendo il nome buono, altrimenti VB rancia
        If BufLen > 0 Then
            UtenteInRete = Left$(Appoggio, BufLen)
        Else
            ' This text then becomes the per-user folder name in terminal-server mode.
            UtenteInRete = "Non Specificato"
        End If

        ' Ripulisco da eventuali carateri diversi da lettere e numeri e spazio
        '  che inserisco porchi lesti
        temp = UtenteInRete
        UtenteInRete = ""

        For i = 1 To Len(temp)
            Select Case Mid$(temp, i, 1)
                ' Keeps only characters that fall between space and "z" in string comparison,
                ' dropping nulls and control characters.
                Case " " To "z"
                    UtenteInRete = UtenteInRete & Mid$(temp, i, 1)
            End Select
        Next i
        '-----------------------------------------------------------------------------------------------------------------
        'FINE UTENTE
        '-----------------------------------------------------------------------------------------------------------------

        '-----------------------------------------------------------------------------------------------------------------
        ' COMPUTER NAME
        '-----------------------------------------------------------------------------------------------------------------
        Appoggio = Space(255)
        BufLen = Len(Appoggio)
        rc = GetComputerName(Appoggio, BufLen)

        ' Controllo se ho fatto un buon giro e prendo il nome buono, altrimenti VB rancia
        If BufLen > 0 Then
            ComputerInRete = Left$(Appoggio, BufLen)
        Else
            ComputerInRete = ""
        End If

        ' Ripulisco da eventuali carateri diversi da lettere e numeri e spazio
        '  che inserisco porchi lesti
        temp = ComputerInRete
        ComputerInRete = ""

        For i = 1 To Len(temp)
            Select Case Mid$(temp, i, 1)
                Case " " To "z"
                    ComputerInRete = ComputerInRete & Mid$(temp, i, 1)
            End Select
        Next i
        '-----------------------------------------------------------------------------------------------------------------
        'FINE COMPUTER NAME
        '-----------------------------------------------------------------------------------------------------------------

        Exit Sub
errori:
        VisualizzaErrori()
        Resume Next
    End Sub

    ''' <summary>
    ''' Legge Utente in Rete.
    ''' </summary>
    ''' <param name="lpbuffer">string buffer for username</param>
    ''' <param name="nSize">size of the buffer</param>
    ''' <returns>nonzero if successful or zero otherwise.
    ''' To get extended error information, call GetLastError.</returns>
    Private Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpbuffer As String, ByRef nSize As Integer) As Integer
    ''' <summary>
    ''' nSize is in/out: the buffer size goes in, and the copied length without the null comes back
    ''' on success.
    ''' </summary>
    Private Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpbuffer As String, ByRef nSize As Integer) As Integer

  
End Module
