Imports System.Math
Imports System.Security.Cryptography
Imports System.Configuration
Imports System.Net
Imports System.IO
Imports GartevexCrypt

Partial Module ModPeldeRel

    'Funzione che carica le impostazioni iniziali
    Public Sub CaricaImpostazioniIniziali()
        Dim ConteggioProc As Integer
        Dim Risp As String
        Try
            Dim VerificaScorciatoit As Boolean = False


            Dim AArray() As Process = Process.GetProcesses()
            ConteggioProc = 0
            For C = 0 To AArray.Length - 1
                ' InStr does a case-insensitive substring match, so any process whose name
                ' contains the product name is counted too.
                If InStr(AArray(C).ProcessName.ToUpper.Trim, Application.ProductName.Trim.ToUpper, CompareMethod.Text) > 0 Then
                    ConteggioProc = ConteggioProc + 1
                End If
            Next
            If Dir(Application.StartupPath & "\PeldeRel.exe.config") = "" AndAlso Dir(Application.StartupPath & "\PeldeRel_exe_config.xml") <> "" Then
                FileCopy(Application.StartupPath & "\PeldeRel_exe_config.xml", Application.StartupPath & "\PeldeRel.exe.config")
            End If
            ' The single-instance check runs only when NumPortaDefault is 8888 or 8887. The count
            ' includes this process itself, so more than one match means another copy is running.
            If (Trim(ConfigurationSettings.AppSettings("NumPortaDefault")) = "8888" Or Trim(ConfigurationSettings.AppSettings("NumPortaDefault")) = "8887") AndAlso ConteggioProc > 1 Then
                MsgBox("ATTENZIONE!" & vbCrLf & "Il programma è già in esecuzione, chiudere il programma aperto prima di aprire un'altra istanza!", MsgBoxStyle.Exclamation, Application.ProductName)
                End
            End If

            ' Restores the .exe.config from the XML copy shipped beside it, only when the config
            ' is missing. An existing config is never overwritten.
            If Dir(Application.StartupPath & "\RentaTo.exe.config") = "" AndAlso Dir(Application.StartupPath & "\RentaTo_exe_config.xml") <> "" Then
                FileCopy(Application.StartupPath & "\RentaTo_exe_config.xml", Application.StartupPath & "\RentaTo.exe.config")
            End If

            'DataBase
            PortaNum = ConfigurationSettings.AppSettings("NumPortaDefault")
            ' A zero value falls back to port 8888.
            If PortaNum = 0 Then PortaNum = 8888
            'Proxy
            ProxyServerName = "" : ProxyServerPort = 0 : ProxyServerUser = "" : ProxyServerPsw = ""
            ProxyServerName = Trim(ConfigurationSettings.AppSettings("ProxyServerName"))

            ' Val gives 0 for an empty or non-numeric setting and reads leading digits only, so
            ' "8080x" gives 8080.
            ProxyServerPort = Val(ConfigurationSettings.AppSettings("ProxyServerPort"))
            ProxyServerUser = Trim(ConfigurationSettings.AppSettings("ProxyServerUser"))
            ProxyServerPsw = Trim(ConfigurationSettings.AppSettings("ProxyServerPSW"))

            PathSiClient = Trim(ConfigurationSettings.AppSettings("PathSiclient"))
            ' A configured path is kept only if its parent folder exists. The folder itself may be
            ' missing and is created below.
            If Trim(PathSiClient) <> "" AndAlso Directory.Exists(CartellaSuperiore(PathSiClient)) = False Then PathSiClient = ""
            ' The default is "SiClient" under the user's Documents folder.
            If Trim(PathSiClient) = "" Then PathSiClient = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SiClient"
            If Directory.Exists(PathSiClient) = False Then
                ' A new working folder counts as a first run and triggers creation of the
                ' shortcuts. If the folder is deleted later, the shortcuts are made again on the
                ' next start.
                Directory.CreateDirectory(PathSiClient) : VerificaScorciatoit = True
            End If

            If VerificaScorciatoit = True Then
                ' An empty result means no startup folder was found, so only the desktop shortcut
                ' is attempted.
                Dim PathColleg As String = DammiPathEsecuzioneAutomatica()
                If PathColleg.Trim <> "" Then
                    Risp = CreaCollegamento(Application.StartupPath & "\PeldeRel.exe", PathColleg & "\PeldeRel.lnk")
                    ' CreaCollegamento reports through its first character: "1" means success, "0"
                    ' means failure and the rest of the string is the message.
                    If Val(Mid(Risp, 1, 1)) = 0 Then
                        MsgBox("Collegamento per Esecuzione Automatica non creato!" & vbCrLf & vbCrLf & Mid(Risp, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                    End If

                End If
                Dim PathDesktop As String = DammiPathDesktop()
                Risp = CreaCollegamento(Application.StartupPath & "\PeldeRel.exe", PathDesktop & "\PeldeRel.lnk")
                If Val(Mid(Risp, 1, 1)) = 0 Then
                    MsgBox("Collegamento sul Desktop non creato!" & vbCrLf & vbCrLf & Mid(Risp, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                End If
            End If

        Catch ex As Exception
            ' Any failure during startup shows the error and ends the program.
            VisualizzaErrori("ModPeldeRel", "CaricaImpostazioniIniziali", 0, "")
            End
        End Try
    End Sub

    ''' <summary>
    ''' Returns the configured folder if it exists. Otherwise it tries Programs\Startup, then
    ''' Programs\Esecuzione Automatica, and returns "" when none exists or on error.
    ''' </summary>
    Function DammiPathEsecuzioneAutomatica() As String
        Try
            Dim Cartella As String = Trim(ConfigurationSettings.AppSettings("PathEsecAuto"))
            If Trim(Cartella) <> "" AndAlso Directory.Exists(Cartella) = False Then Cartella = ""
            If Trim(Cartella) = "" Then
                Cartella = My.Computer.FileSystem.SpecialDirectories.Programs & "\Startup"
                If Directory.Exists(Cartella) = False Then
                    Cartella = My.Computer.FileSystem.SpecialDirectories.Programs & "\Esecuzione Automatica"
                    If Directory.Exists(Cartella) = False Then
                        Cartella = ""
                    End If
                End If
            End If
            DammiPathEsecuzioneAutomatica = Cartella
        Catch ex As Exception
            DammiPathEsecuzioneAutomatica = ""
        End Try
    End Function

    ''' <summary>
    ''' Builds a .lnk pointing at pPathFileOriginale. It returns "1" on success, or "0" followed by
    ''' the reason.
    ''' </summary>
    Function CreaCollegamento(ByVal pPathFileOriginale As String, ByVal pPathCollegamento As String) As String
        ' The shell object is created outside the Try, so a failure here goes to the caller
        ' instead of coming back as a "0" result.
        Dim wsh As Object = New IWshRuntimeLibrary.WshShell
        Try
            If pPathFileOriginale.Trim = "" Then
                Return "0Inserire il percorso del file al quale fare il collegamento!"
            End If
            If System.IO.File.Exists(pPathFileOriginale) = False Then
                Return "0Il file al quale fare il collegamento non è stato trovato!"
            End If
            If pPathCollegamento.Trim = "" Then
                Return "0Inserire il percorso del collegamento!"
            End If
            ' An existing shortcut is deleted first, so the saved one always replaces it.
            If System.IO.File.Exists(pPathCollegamento) = True Then
                System.IO.File.Delete(pPathCollegamento)
            End If

            Dim shortCut As IWshRuntimeLibrary.IWshShortcut = wsh.CreateShortcut(pPathCollegamento)
            shortCut.TargetPath = pPathFileOriginale
            shortCut.Save()

            CreaCollegamento = "1"
            wsh = Nothing
        Catch ex As Exception
            CreaCollegamento = "0" & ex.Message
        End Try
    End Function

    'Funzione che inizializza i WebServices
    Public Function InizializzaWebService(ByVal pProcedura As String, ByVal pLinkWS As String, ByRef lblStato As Object, Optional ByVal pUserWs As String = "", Optional ByVal pPswWs As String = "")
        Dim WSsicurezza As Object = Nothing, RIT As Boolean
        Dim ErrLocation As String = ""
        Try
            InizializzaWebService = Nothing : RIT = True
            If lblStato IsNot Nothing Then lblStato.Text = ""
            ' An empty link returns Nothing without showing any error.
            If Trim(pLinkWS) = "" Then Exit Function
            ErrLocation = "CreateObject"

            If lblStato IsNot Nothing Then lblStato.Text = "Inizializzazione WebService.."
            ' DoEvents lets the status label repaint before the next, possibly slow, step.
            Application.DoEvents()
            ' Upper-casing makes the procedure match case-insensitive.
            Dim VarPG As String = UCase(pProcedura)
            Select Case VarPG
                Case "VENERE"
                    InizializzaWebService = New WebServiceVenere.WebService
                    Try
                        WSsicurezza = New WebServiceVenere.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "OLIMPO"
                    InizializzaWebService = New WebServiceOlimpo.WebService
                    Try
                        WSsicurezza = New WebServiceOlimpo.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "CALLISTO"
                    InizializzaWebService = New WebServiceCallisto.WebService
                    Try
                        WSsicurezza = New WebServiceCallisto.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                ' GIOVE and SIOPEPLUS share the same client.
                Case "GIOVE", "SIOPEPLUS"
                    InizializzaWebService = New WebServiceGiove.WebService
                    Try
                        WSsicurezza = New WebServiceGiove.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "IO"
                    InizializzaWebService = New WebServiceIo.WebService
                    Try
                        WSsicurezza = New WebServiceIo.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "SESAMO"
                    Try
                        WSsicurezza = New WebServiceSesamo.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceSesamo.WebService
                Case "SEQUOIA"
                    Try
                        WSsicurezza = New WebServiceSequoia.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceSequoia.WebService
                Case "EGISTO"
                    Try
                        WSsicurezza = New WebServiceEgisto.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceEgisto.WebService
                Case "SELENE"
                    Try
                        WSsicurezza = New WebServiceSelene.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceSelene.WebService
                Case "TOMBAL"
                    Try
                        WSsicurezza = New WebServiceTombal.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceTombal.WebService
                Case "SATURNPUBBL"
                    Try
                        WSsicurezza = New WebServiceSaturnPubbl.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceSaturnPubbl.WebService
                Case "URANO", "PUNTII", "PUNTIO", "VISURE", "VISUREPDF" 'Servizio Visure - Il WebService si chiama PuntiO
                    Try
                        WSsicurezza = New WebServiceUrano.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                    InizializzaWebService = New WebServiceUrano.WebService
                Case "SATURNNOTI"
                    InizializzaWebService = New WebServiceSaturnNoti.WebService
                    Try
                        WSsicurezza = New WebServiceSaturnNoti.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "PIRANHA"
                    InizializzaWebService = New WebServicePiranha.WebService
                    Try
                        WSsicurezza = New WebServicePiranha.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "ESATUR"
                    InizializzaWebService = New WebServiceEsatur.WebService
                    Try
                        WSsicurezza = New WebServiceEsatur.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "GEOSIS"
                    InizializzaWebService = New WebServiceGeosis.WebService
                    Try
                        WSsicurezza = New WebServiceGeosis.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                Case "ANANKE"
                    InizializzaWebService = New WebServiceAnanke.WebService
                    Try
                        WSsicurezza = New WebServiceAnanke.Authentication
                    Catch ex As Exception
                        'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                    End Try
                ' An unknown procedure is reported and no client is returned.
                Case Else
                    RIT = False
                    VisualizzaErrori("ModPeldeRel", "InizializzaWebService: Procedura '" & pProcedura & "' non Gestita!", 0, "")
                    InizializzaWebService = Nothing : Exit Function
            End Select

            ' ErrLocation names the step in progress, so the message shown in the Catch points to
            ' the stage that failed.
            ErrLocation = "WSproperty"
            ' WSsicurezza stays Nothing when the client has no Authentication type, and then the
            ' credential step is skipped.
            If WSsicurezza IsNot Nothing Then
                If lblStato IsNot Nothing Then lblStato.Text = "Impostazione Credenziali WebService.."
                Application.DoEvents()
                Try
                    WSsicurezza.UserName = pUserWs
                    WSsicurezza.Password = pPswWs
                    ' With no user passed in, the empty credentials are replaced by the
                    ' per-procedure defaults, subject to the date check on this line.
                    If pUserWs = "" AndAlso DateDiff("d", Now.Date, "01/03/2022") >= 0 Then  'Utenza JWT di default
                        WSsicurezza.UserName = DammiUtenteWS(pProcedura)
                        WSsicurezza.Password = DammiPasswordWS(pProcedura)
                    End If
                    ' Clients with no AuthenticationValue member throw here, and the Catch
                    ' swallows it. The client then carries on with no SOAP credential header.
                    InizializzaWebService.AuthenticationValue = WSsicurezza
                Catch ex As Exception
                    'Nel caso in cui il Webservice non prevede il set delle credenziali la routine procede all'impostazione del link
                End Try
            End If

            If lblStato IsNot Nothing Then lblStato.Text = "Inizializzazione Link WebService.."
            Application.DoEvents()
            ' The Url is always set from pLinkWS, replacing whatever the client was built with.
            InizializzaWebService.Url = pLinkWS
            'Rieccole che tornano: "The request timed-out" "Timeout:"
            'come visto qui: http://www.devnewsgroups.net/group/microsoft.public.dotnet.framework.webservices/topic45001.aspx
            If lblStato IsNot Nothing Then lblStato.Text = "Impostazione TimeOut Web Service.."
            Application.DoEvents()

            ErrLocation = "SetTimeOut-WS"
            InizializzaWebService.Timeout = 1800000 '30 minuti

            ' These are HTTP-level credentials, separate from the SOAP header. They are set when
            ' either the user or the password is non-empty.
            If Trim(MyUserName) <> "" Or Trim(MyPassword) <> "" Then
                InizializzaWebService.Credentials = New NetworkCredential(MyUserName, MyPassword)
            End If

            If Trim(ProxyServerName) <> "" Then
                ErrLocation = "Proxy-WS"

                If lblStato IsNot Nothing Then lblStato.text = "Inizializzazione Proxy Web Service.."
                Application.DoEvents()
                Dim wsProxy As New WebProxy(ProxyServerName, ProxyServerPort)
                ' Without a proxy user or password, the proxy is used with no credentials.
                If Trim(ProxyServerUser) <> "" Or Trim(ProxyServerPsw) <> "" Then
                    wsProxy.Credentials = New System.Net.NetworkCredential(ProxyServerUser, ProxyServerPsw)
                End If
                InizializzaWebService.Proxy = wsProxy
            End If

        Catch ex As Exception
            ' Any failure discards the partly built client and returns Nothing.
            RIT = False
            VisualizzaErrori("ModPeldeRel", "InizializzaWebService " & ErrLocation, 0, "")
            InizializzaWebService = Nothing : Exit Function
        End Try
    End Function

End Module
