Imports System.IO
Imports System.Net
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Windows.Forms

Public Class GartevexFirmaRemota

    Private Const ProcPerMsg As String = "GartevexFirmaRemota"

    ''' <summary>
    ''' Firma in remoto il file (pPathFileDaFirmare) salvandolo in pPathFileOutput
    ''' </summary>
    ''' <param name="pPathFileDaFirmare">Percorso e Nome File da firmare (C:\Temp\File.pdf)</param>
    ''' <param name="pPathFileOutput">Percorso e Nome File Firmato (C:\Temp\File_FIRM_CEC.pdf)</param>
    ''' <param name="pUserFirmaRemota">Nome Utente firma remota (Codice Fiscale)</param>
    ''' <param name="pPSWFirmaRemota">Password Firma Remota</param>
    ''' <param name="pCodiceOTP">Codice Otp</param>
    ''' <param name="pIDSessione">Opzionale. ID Sessione da utilizzare se la firma deve essere eseguita in una sessione di firma multipla</param>
    ''' <param name="pDominio">Opzionale. Dominio per l'invio della mail con OTP (ANNULLATO)</param>
    ''' <param name="pSovrascriviFileEsistente">Opzionale. Di default FALSE. Se TRUE sovrascrive il file esitente</param>
    ''' <param name="pTxtStato">Opzionale. Nome Textbox di stato per informare l'utente sulla fase di firma che viene eseguita</param>
    ''' <returns>STRINGA = PathFile con il file firmato (pPathFileOutput) + "|" + Esito("1"=OK, "0"=KO) + "|" + MessaggioErrore </returns>
    Public Function FirmaRemota_FirmaFile(ByVal pPathFileDaFirmare As String, ByVal pPathFileOutput As String,
                                          ByVal pUserFirmaRemota As String, ByVal pPSWFirmaRemota As String, ByVal pCodiceOTP As String,
                                          Optional ByVal pIDSessione As String = "", Optional ByVal pDominio As String = "",
                                          Optional ByVal pSovrascriviFileEsistente As Boolean = False,
                                          Optional ByVal pTxtStato As Object = Nothing) As String
        Dim mStrRit As String
        Dim mFileNuovo As String


        Try

            'Check che il file da firmare e il file di output siano stati specificati nonchè che esista il file da firmare.
            'Controllo il parametro che decide si sovrascrivere o meno il file di output in caso esista già.
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Controllo Esistenza File..." : Application.DoEvents() : End If
            ' Trim returns "" for Nothing, so a missing path is rejected the same way as a blank
            ' one.
            If Trim(pPathFileDaFirmare) = "" Then
                mStrRit = "|0|Percorso File da firmare non specificato" : Return mStrRit
            Else
                If Not File.Exists(pPathFileDaFirmare) Then
                    mStrRit = "|0|File da firmare non trovato" : Return mStrRit
                End If
            End If
            If Trim(pPathFileOutput) = "" Then
                mStrRit = "|0|Percorso File output non specificato" : Return mStrRit
            Else
                ' The overwrite flag only matters when the output already exists. Without it, an
                ' existing file stops the call before any credentials are checked.
                If File.Exists(pPathFileOutput) And Not pSovrascriviFileEsistente Then
                    mStrRit = "|0|File output già esistente" : Return mStrRit
                End If
            End If

            'Check Credenziali di firma remota e IDSessione o OTP
            If Trim(pUserFirmaRemota) = "" Then
                mStrRit = "|0|Utente di Firma Remota non specificato" : Return mStrRit
            End If
            If Trim(pPSWFirmaRemota) = "" Then
                mStrRit = "|0|Password di Firma Remota non specificata" : Return mStrRit
            End If
            Dim mUsaIDsessione As Boolean
            If Trim(pIDSessione) <> "" Then
                mUsaIDsessione = True
                ' A session ID takes priority: the OTP is cleared and never validated, because the
                ' open session already carries the OTP authorisation.
                pCodiceOTP = ""
            Else
                mUsaIDsessione = False
                ' IsNumeric also accepts forms such as "-12" or "1.5", so this rejects only
                ' non-numeric text, not a wrong length.
                If Trim(pCodiceOTP) = "" Or Not IsNumeric(pCodiceOTP) Then
                    mStrRit = "|0|Codice OTP non valido" : Return mStrRit
                End If
            End If

            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Inizializzazione WS Aruba..." : Application.DoEvents() : End If
            'PROTOCOLLO TLSv1.2
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim wsAruba As New WebServiceArubaSign.ArubaSignServiceService
            Dim loginPar As New WebServiceArubaSign.auth
            Dim signPar As New WebServiceArubaSign.signRequestV2
            Dim signRes As New WebServiceArubaSign.signReturnV2

            'Autenticazione utente (Dati LogIn)
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Impostazione Parametri LogIn..." : Application.DoEvents() : End If

            loginPar.typeHSM = "COSIGN"
            ' pDominio is passed through unchanged, so it is empty by default.
            loginPar.typeOtpAuth = pDominio
            loginPar.user = pUserFirmaRemota
            loginPar.userPWD = pPSWFirmaRemota
            If Not mUsaIDsessione Then
                loginPar.otpPwd = pCodiceOTP
            Else
                ' With a session, the OTP field is sent empty and session_id identifies the
                ' authorised session.
                loginPar.otpPwd = ""
            End If

            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Lettura Byte File..." : Application.DoEvents() : End If
            Dim mBinaryFileDaFirmare() As Byte = Me.ReadByteArrayFromFile(pPathFileDaFirmare)

            'Set Parametri Aruba
            signPar.transport = WebServiceArubaSign.typeTransport.BYNARYNET
            signPar.binaryinput = mBinaryFileDaFirmare
            signPar.requiredmark = False
            signPar.signingTime = Nothing
            If mUsaIDsessione Then
                signPar.session_id = pIDSessione
            Else
                signPar.session_id = Nothing
            End If
            signPar.identity = loginPar
            signPar.notifymail = ""
            signPar.notify_id = Nothing
            signPar.certID = "AS0"
            signPar.profile = Nothing

            'FIRMA FILE
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Firma File in Corso..." : Application.DoEvents() : End If

            ' This is a synchronous SOAP call on the caller's thread. A SOAP fault or network
            ' error surfaces as an exception and ends up in the Catch.
            signRes = wsAruba.pkcs7signV2(signPar, False, False)

            '*** Analisi del risultato ottenuto.
            'Se il risultato è "OK" significa che il documento è stato firmato.
            If UCase(Trim(signRes.status)) = "OK" Then

                If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Salvataggio File Firmato..." : Application.DoEvents() : End If
                ' The old output is deleted only after a successful signature, so a failed signing
                ' leaves an existing file untouched. If the write then fails, the old file is
                ' already gone.
                If File.Exists(pPathFileOutput) Then File.Delete(pPathFileOutput)

                '*** Salva il file ottenuto
                mFileNuovo = pPathFileOutput
                pPathFileOutput = Me.WriteFileFromByteArray(signRes.binaryoutput, pPathFileOutput)
                If Trim(pPathFileOutput) <> "" Then
                    ' On success the result is "path|1|" with an empty message. Every failure
                    ' starts with an empty path, as "|0|message", so callers always split into
                    ' three fields.
                    mStrRit = pPathFileOutput & "|1|"
                Else
                    mStrRit = "|0|Impossibile salvare il file '" & mFileNuovo & "'"
                End If

            Else
                ' Return codes are compared as exact four-character strings. Codes other than 0003
                ' and 0004 fall back to the service description.
                Select Case signRes.return_code
                    Case "0003"
                        mStrRit = "|0|Nome utente o Password di firma remota errati"
                    Case "0004"
                        mStrRit = "|0|Codice OTP non valido"
                    Case Else
                        mStrRit = "|0|Errore durante l'operazione di Firma: " & signRes.description
                End Select
            End If
            wsAruba = Nothing : loginPar = Nothing : signPar = Nothing : signRes = Nothing

        Catch ex As Exception
            ' Any exception, including file read errors, becomes "|0|" plus its message and is
            ' also shown in a critical message box.
            mStrRit = "|0|" & ex.Message
            Call Me.VisualizzaErrori(ex.Message, "clsGartevexFirmaRemota", "FirmaRemota_FirmaFile")
        End Try

        Return mStrRit

    End Function

    ''' <summary>
    ''' Funzione che apre una sessione di firma multipla da utilizzare nelle successive operazioni di firma di file.
    ''' Il processo prevede l’apertura di una sessione nella quale inserire più file da firmare. 
    ''' L’operazione di apertura sessione provvederà a tre attività: controllare la correttezza delle credenziali di accesso (utente e password), 
    ''' gestire l’accreditamento della sessione multipla e infine provvedere ad apporre il codice OTP inserito. 
    ''' La sessione è valida per 5 minuti, entro cui devono essere firmati tutti i file. Le operazini di firma possono essere effettuate 
    ''' invocando la chiamata al metodo che gestisce la firma specificando il codice sessione in luogo del codice OTP.
    ''' </summary>
    ''' <param name="pUserFirmaRemota">Nome Utente firma remota (Codice Fiscale)</param>
    ''' <param name="pPSWFirmaRemota">Password Firma Remota</param>
    ''' <param name="pCodiceOTP">Codice Otp</param>
    ''' <param name="pDominio">Opzionale. Dominio per l'invio della mail con OTP (ANNULLATO)</param>
    ''' <param name="pTxtStato">Opzionale. Nome Textbox di stato per informare l'utente sulla fase di firma che viene eseguita</param>
    ''' <returns>STRINGA = Esito ("1"=OK, "0"=KO) + "|" + SessionID o MessaggioErrore </returns>
    Public Function FirmaRemota_ApriSessioneFirmaMultipla(ByVal pUserFirmaRemota As String, ByVal pPSWFirmaRemota As String,
                                          ByVal pCodiceOTP As String, Optional ByVal pDominio As String = "",
                                          Optional ByVal pTxtStato As Object = Nothing) As String
        Dim mStrRit As String
        Dim mSessionID As String

        Try

            'Check Credenziali di firma remota
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Controllo Credenziali..." : Application.DoEvents() : End If
            If Trim(pUserFirmaRemota) = "" Then
                mStrRit = "0|Utente di Firma Remota non specificato" : Return mStrRit
            End If
            If Trim(pPSWFirmaRemota) = "" Then
                mStrRit = "0|Password di Firma Remota non specificata" : Return mStrRit
            End If
            If Trim(pCodiceOTP) = "" Or Not IsNumeric(pCodiceOTP) Then
                mStrRit = "0|Codice OTP non valido" : Return mStrRit
            End If

            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Inizializzazione WS Aruba..." : Application.DoEvents() : End If
            Dim wsAruba As New WebServiceArubaSign.ArubaSignServiceService
            Dim loginPar As New WebServiceArubaSign.auth

            'Autenticazione utente (Dati LogIn)
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Impostazione Parametri LogIn..." : Application.DoEvents() : End If

            loginPar.typeHSM = "COSIGN"
            loginPar.typeOtpAuth = pDominio
            loginPar.user = pUserFirmaRemota
            loginPar.userPWD = pPSWFirmaRemota
            loginPar.otpPwd = pCodiceOTP

            'Apertura Sessione di firma multipla
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Apertura Sessione in Corso..." : Application.DoEvents() : End If
            mSessionID = wsAruba.opensession(loginPar)
            ' The service answers with either a session ID or a text starting with "KO". The check
            ' ignores case and surrounding spaces. The first seven characters, such as "KO-0003",
            ' pick the message.
            If Mid(UCase(Trim(mSessionID)), 1, 2) = "KO" Then
                If Mid(UCase(Trim(mSessionID)), 1, 7) = "KO-0003" Then
                    mStrRit = "0|Nome utente o Password di firma remota errati"
                ElseIf Mid(UCase(Trim(mSessionID)), 1, 7) = "KO-0004" Then
                    mStrRit = "0|Codice OTP non valido"
                Else
                    mStrRit = "0|Errore durante l'apertura della sessione: " & mSessionID
                End If
            Else
                ' This result has two fields: "1|sessionID" or "0|message". It has no leading
                ' path, unlike the signing result.
                mStrRit = "1|" & mSessionID
            End If

            wsAruba = Nothing : loginPar = Nothing

        Catch ex As Exception
            mStrRit = "0|" & ex.Message
            Call Me.VisualizzaErrori(ex.Message, "clsGartevexFirmaRemota", "FirmaRemota_ApriSessioneFirmaMultipla")
        End Try

        Return mStrRit

    End Function

    ''' <summary>
    ''' Funzione che chiude la sessione precedentemente aperta attraverso il metodo di apertura. 
    ''' Se non si invoca tale metodo, la sessione viene comunque chiusa automaticamente alla scadenza dei 5 minuti concessi.
    ''' </summary>
    ''' <param name="pUserFirmaRemota">Nome Utente firma remota (Codice Fiscale)</param>
    ''' <param name="pPSWFirmaRemota">Password Firma Remota</param>
    ''' <param name="pIDSessione">ID Sessione da chiudere</param>
    ''' <param name="pDominio">Opzionale. Dominio per l'invio della mail con OTP (ANNULLATO)</param>
    ''' <param name="pTxtStato">Opzionale. Nome Textbox di stato per informare l'utente sulla fase di firma che viene eseguita</param>
    ''' <returns>STRINGA = Esito ("1"=OK, "0"=KO) + "|" + MessaggioErrore </returns>
    Public Function FirmaRemota_ChiudiSessioneFirmaMultipla(ByVal pUserFirmaRemota As String, ByVal pPSWFirmaRemota As String,
                                          ByVal pIDSessione As String, Optional ByVal pDominio As String = "",
                                          Optional ByVal pTxtStato As Object = Nothing) As String
        Dim mStrRit As String
        Dim mSessionID As String

        Try

            'Check Credenziali di firma remota
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Controllo Credenziali..." : Application.DoEvents() : End If
            If Trim(pUserFirmaRemota) = "" Then
                mStrRit = "0|Utente di Firma Remota non specificato" : Return mStrRit
            End If
            If Trim(pPSWFirmaRemota) = "" Then
                mStrRit = "0|Password di Firma Remota non specificata" : Return mStrRit
            End If
            If Trim(pIDSessione) = "" Then
                mStrRit = "0|IDSessione non specificata" : Return mStrRit
            End If

            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Inizializzazione WS Aruba..." : Application.DoEvents() : End If
            Dim wsAruba As New WebServiceArubaSign.ArubaSignServiceService
            Dim loginPar As New WebServiceArubaSign.auth

            'Autenticazione utente (Dati LogIn)
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Impostazione Parametri LogIn..." : Application.DoEvents() : End If

            loginPar.typeHSM = "COSIGN"
            loginPar.typeOtpAuth = pDominio
            loginPar.user = pUserFirmaRemota
            loginPar.userPWD = pPSWFirmaRemota
            loginPar.otpPwd = ""

            'Chiusura Sessione di firma multipla
            If pTxtStato IsNot Nothing Then : pTxtStato.Text = "Chiusura Sessione in Corso..." : Application.DoEvents() : End If
            ' Only a reply starting with "KO" counts as failure. Any other text, including an
            ' empty one, is treated as closed.
            mSessionID = wsAruba.closesession(loginPar, pIDSessione)
            If Mid(UCase(Trim(mSessionID)), 1, 2) = "KO" Then
                mStrRit = "0|Errore durante la chiusura della sessione: " & mSessionID
            Else
                ' On success this returns just "1", with no separator.
                mStrRit = "1"
            End If

            wsAruba = Nothing : loginPar = Nothing

        Catch ex As Exception
            ' Unlike signing and opening, errors here are only returned and no message box is
            ' shown.
            mStrRit = "0|" & ex.Message
        End Try

        Return mStrRit

    End Function

    ''' <summary>
    ''' Reads the whole file into memory. FileMode.Open throws if the file does not exist, and the
    ''' caller's Catch turns that into a "|0|" result.
    ''' </summary>
    Public Function ReadByteArrayFromFile(ByVal fileName As String) As Byte()
        Dim fs As New System.IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim br As New System.IO.BinaryReader(fs)
        Dim numBytes As Long = New System.IO.FileInfo(fileName).Length
        ' The Long length is narrowed to Integer for ReadBytes, so a file larger than
        ' Integer.MaxValue bytes raises an overflow.
        Dim bytes() As Byte = br.ReadBytes(Int(numBytes))
        fs.Close()
        fs = Nothing
        Return bytes
    End Function

    Public Function WriteFileFromByteArray(pFile() As Byte, ByVal pFilePath As String) As String

        Try

            ' A Nothing path throws here and is caught below, so it also returns "".
            If pFilePath.Trim = "" Then Return ""

            ' Dir returns "" when nothing matches, so Kill runs only on an existing file.
            If Dir(pFilePath) <> "" Then Kill(pFilePath)

            ' Uses file number 1, so no other file may be open under number 1 at the same time.
            FileOpen(1, pFilePath, OpenMode.Binary, OpenAccess.ReadWrite)
            FilePut(1, pFile)
            FileClose(1)

            Return pFilePath

        Catch ex As Exception
            ' Any write error returns "", which callers read as "not saved".
            Return ""
        End Try

    End Function

    Public Function VisualizzaErrori(ByVal pMessErrore As String, Optional ByVal NomeForm As String = "",
                                      Optional ByVal NomeRoutine As String = "", Optional ByVal pPathFileLog As String = "") As String

        '==============================================================================================================================
        Dim vCodice As String = 0
        Dim vDescrErr, vMsg As String

        vDescrErr = pMessErrore
        vMsg = "Si è verificato il seguente errore:" & vbCrLf & vbCrLf
        vMsg = vMsg & vDescrErr & vbCrLf
        If Trim(NomeForm) <> "" Or Trim(NomeRoutine) <> "" Then vMsg = vMsg & vbCr & vbCr
        If Trim(NomeForm) <> "" Then vMsg = vMsg & "Form: " & NomeForm
        ' Without a form name, this line starts directly with " - Routine:".
        If Trim(NomeRoutine) <> "" Then vMsg = vMsg & " - Routine: " & NomeRoutine
        ' 16 is the critical-icon style. When a log path is given, no box is shown and the message
        ' is only returned.
        If Trim(pPathFileLog) = "" Then MsgBox(vMsg, 16, ProcPerMsg)
        VisualizzaErrori = vCodice & "||" & vMsg
        '==============================================================================================================================

    End Function

End Class
