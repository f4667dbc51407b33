' Signs files as CAdES-BES enveloping .p7m documents with a certificate from the current user's
' Windows store, and reports the outcome as pipe-delimited strings. FirmaFile is the main entry
' point: it calls SelectCert to pick a certificate, passes it to SignP7M, and reshapes that result
' for the caller. SelectCert tries an exact serial-number match first, then an optional heuristic
' over valid SHA-256/RSA certificates, and finally a Windows selection dialog. Each method catches
' its own exceptions, so failures come back as "0|message" style strings or an empty string rather
' than as thrown errors.
Imports Org.BouncyCastle.Security

Public Class GartevexDSS

    ''' <summary>
    ''' Title of the message boxes that VisualizzaErrori shows.
    ''' </summary>
    Private Const ProcPerMsg As String = "DorviRioDSS"

    ''' <summary>
    ''' Returns "1|outputPath" on success and "0|exceptionMessage" on any failure. It returns an
    ''' empty string if the output file is missing after the write. The PIN argument is accepted but
    ''' not read here.
    ''' </summary>
    Public Function SignP7M(ByVal CertCard As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal pPathFileInput As String, ByVal pPathFileOutput As String, pSmartCard_CodicePin As String) As String
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Ritorna: ESITO-OPERAZIONE (0-1) | PATH-FILE-RISULTATO (MESSAGGIO DI ERRORE SE ESITO-OPERAZIONE=0)
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim MyRet As String = ""
        Try
            ' DSS signs in two phases: ToBeSigned builds the bytes to sign, the token signs them,
            ' and SignDocument wraps the signature value and the original content into the CAdES
            ' envelope.
            Dim ServizioCAdES As New EU.Europa.EC.Markt.Dss.Signature.Cades.CAdESService()

            'CREAZIONE DEI PARAMETRI A SECONDA DEL TIPO DI FIRMA (p7m o xml)
            Dim token As New EU.Europa.EC.Markt.Dss.Signature.Token.MSCAPISignatureToken()
            token.Cert = CertCard
            Dim parameters As New EU.Europa.EC.Markt.Dss.Signature.SignatureParameters()
            ' These parameters must match the key and digest that token.Sign uses below, because
            ' the signature value is embedded into the structure built from them.
            parameters.SignatureAlgorithm = EU.Europa.EC.Markt.Dss.SignatureAlgorithm.RSA
            parameters.SignatureFormat = EU.Europa.EC.Markt.Dss.Signature.SignatureFormat.CAdES_BES 'CAdES_BES per firmare il p7m
            parameters.DigestAlgorithm = EU.Europa.EC.Markt.Dss.DigestAlgorithm.SHA256
            ' Vedi: https://fossies.org/linux/dss/dss-document/src/main/java/eu/europa/esig/dss/SignaturePackaging.java
            parameters.SignaturePackaging = EU.Europa.EC.Markt.Dss.Signature.SignaturePackaging.ENVELOPING
            ' 18/04/2023 - In una trasmissione INAIL capitava cje arrivava questao errore:
            'ENOSR: connessione rifiutata: 127.0.0.1:80" "connect ENOSR 127.0.0.1:80"
            'Passo in bouncycastle
            parameters.SigningCertificate = DotNetUtilities.FromX509Certificate(token.Cert)
            ' UTC time recorded as the signing time attribute.
            parameters.SigningDate = DateTime.UtcNow

            'FIRMA
            Dim myFileDocumentSource As New EU.Europa.EC.Markt.Dss.Signature.FileDocument(pPathFileInput)
            ' The stream holds the encoded data that the private key must sign, not the raw file.
            Dim toBeSigned As System.IO.Stream = ServizioCAdES.ToBeSigned(myFileDocumentSource, parameters)
            ' Signs with the first key the token exposes. If the token has no key, the index
            ' throws, and the Catch turns that into "0|message".
            Dim signValue As Byte() = token.Sign(toBeSigned, parameters.DigestAlgorithm, token.GetKeys()(0))
            ' ENVELOPING packaging puts the input file's content inside the output, so the .p7m
            ' stands alone.
            Dim signedDocument As EU.Europa.EC.Markt.Dss.Signature.Document = ServizioCAdES.SignDocument(myFileDocumentSource, parameters, signValue)

            'SCRIVO SU FILE-OUT
            Dim pPathFileOutputEffettivo As String = pPathFileOutput
            ' The paths are compared without regard to case. When input and output are the same
            ' file, the signed data first goes to a temporary name. For example, "C:\x\a.pdf" for
            ' both gives "C:\x\a.pdf.p7m", so the source is not overwritten while it is still
            ' being read.
            If LCase(pPathFileInput) = LCase(pPathFileOutput) Then pPathFileOutputEffettivo = pPathFileOutputEffettivo & ".p7m"
            ' File.OpenWrite does not truncate an existing file, so an older, longer file would
            ' leave trailing bytes after the new content. Deleting it first prevents that.
            If System.IO.File.Exists(pPathFileOutputEffettivo) Then System.IO.File.Delete(pPathFileOutputEffettivo)
            Dim fileStream As System.IO.FileStream
            fileStream = System.IO.File.OpenWrite(pPathFileOutputEffettivo)
            ' Copies the whole encoded envelope to disk. The file must be closed before the
            ' existence checks and the copy below.
            signedDocument.OpenStream.CopyTo(fileStream)
            fileStream.Close()
            If System.IO.File.Exists(pPathFileOutputEffettivo) Then
                ' In the same-path case the original input is replaced. The input is deleted, the
                ' temporary .p7m is copied back under the original name, and the temporary file is
                ' removed only if that copy exists. The result then reports the original path.
                If LCase(pPathFileInput) = LCase(pPathFileOutput) Then
                    If System.IO.File.Exists(pPathFileInput) Then System.IO.File.Delete(pPathFileInput)
                    System.IO.File.Copy(pPathFileOutputEffettivo, pPathFileOutput)
                    If System.IO.File.Exists(pPathFileOutput) Then System.IO.File.Delete(pPathFileOutputEffettivo)
                    pPathFileOutputEffettivo = pPathFileOutput
                End If
                MyRet = "1|" & pPathFileOutputEffettivo
            End If
        Catch ex As Exception
            ' Only the exception message is kept. The caller tells success from failure by the
            ' "1|" or "0|" prefix.
            MyRet = "0|" & ex.Message
        End Try
        Return MyRet
    End Function

    ''' <summary>
    ''' Follows the same steps, return format and same-path handling as SignP7M. The difference is
    ''' that the final step calls AddASignatureToDocument, so the signature is added to the input
    ''' document instead of a new envelope being created.
    ''' </summary>
    Public Function SignAddP7M(ByVal CertCard As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal pPathFileInput As String, ByVal pPathFileOutput As String, pSmartCard_CodicePin As String) As String
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Ritorna: ESITO-OPERAZIONE (0-1) | PATH-FILE-RISULTATO (MESSAGGIO DI ERRORE SE ESITO-OPERAZIONE=0)
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim MyRet As String = ""
        Try
            Dim ServizioCAdES As New EU.Europa.EC.Markt.Dss.Signature.Cades.CAdESService()

            'CREAZIONE DEI PARAMETRI A SECONDA DEL TIPO DI FIRMA (p7m o xml)
            Dim token As New EU.Europa.EC.Markt.Dss.Signature.Token.MSCAPISignatureToken()
            token.Cert = CertCard
            Dim parameters As New EU.Europa.EC.Markt.Dss.Signature.SignatureParameters()
            parameters.SignatureAlgorithm = EU.Europa.EC.Markt.Dss.SignatureAlgorithm.RSA
            parameters.SignatureFormat = EU.Europa.EC.Markt.Dss.Signature.SignatureFormat.CAdES_BES 'CAdES_BES per firmare il p7m
            parameters.DigestAlgorithm = EU.Europa.EC.Markt.Dss.DigestAlgorithm.SHA256
            ' Vedi: https://fossies.org/linux/dss/dss-document/src/main/java/eu/europa/esig/dss/SignaturePackaging.java
            parameters.SignaturePackaging = EU.Europa.EC.Markt.Dss.Signature.SignaturePackaging.ENVELOPING
            ' 18/04/2023 - In una trasmissione INAIL capitava cje arrivava questao errore:
            'ENOSR: connessione rifiutata: 127.0.0.1:80" "connect ENOSR 127.0.0.1:80"
            'Passo in bouncycastle
            parameters.SigningCertificate = DotNetUtilities.FromX509Certificate(token.Cert)
            parameters.SigningDate = DateTime.UtcNow

            'FIRMA
            Dim myFileDocumentSource As New EU.Europa.EC.Markt.Dss.Signature.FileDocument(pPathFileInput)
            Dim toBeSigned As System.IO.Stream = ServizioCAdES.ToBeSigned(myFileDocumentSource, parameters)
            Dim signValue As Byte() = token.Sign(toBeSigned, parameters.DigestAlgorithm, token.GetKeys()(0))
            ' The input given here is the document that receives the additional signature. The
            ' parameters are the same CAdES-BES, SHA-256, enveloping settings used for a first
            ' signature.
            Dim signedDocument As EU.Europa.EC.Markt.Dss.Signature.Document = ServizioCAdES.AddASignatureToDocument(myFileDocumentSource, parameters, signValue)

            'SCRIVO SU FILE-OUT
            Dim pPathFileOutputEffettivo As String = pPathFileOutput
            ' Same temporary-name rule as in SignP7M: an output path equal to the input, ignoring
            ' case, is written first to path & ".p7m".
            If LCase(pPathFileInput) = LCase(pPathFileOutput) Then pPathFileOutputEffettivo = pPathFileOutputEffettivo & ".p7m"
            If System.IO.File.Exists(pPathFileOutputEffettivo) Then System.IO.File.Delete(pPathFileOutputEffettivo)
            Dim fileStream As System.IO.FileStream
            fileStream = System.IO.File.OpenWrite(pPathFileOutputEffettivo)
            signedDocument.OpenStream.CopyTo(fileStream)
            fileStream.Close()
            If System.IO.File.Exists(pPathFileOutputEffettivo) Then
                If LCase(pPathFileInput) = LCase(pPathFileOutput) Then
                    If System.IO.File.Exists(pPathFileInput) Then System.IO.File.Delete(pPathFileInput)
                    System.IO.File.Copy(pPathFileOutputEffettivo, pPathFileOutput)
                    If System.IO.File.Exists(pPathFileOutput) Then System.IO.File.Delete(pPathFileOutputEffettivo)
                    pPathFileOutputEffettivo = pPathFileOutput
                End If
                ' If the output file is missing after the write, MyRet stays empty and the caller
                ' gets neither the "1|" nor the "0|" prefix.
                MyRet = "1|" & pPathFileOutputEffettivo
            End If
        Catch ex As Exception
            MyRet = "0|" & ex.Message
        End Try
        Return MyRet
    End Function

    ''' <summary>
    ''' Opens the current user's personal store read-only and returns the element at index 1 of its
    ''' collection (zero-based). The store is closed before returning.
    ''' </summary>
    Public Function GetCertificate(pCertSerianlNumber As String) As System.Security.Cryptography.X509Certificates.X509Certificate2
        Dim tStore As System.Security.Cryptography.X509Certificates.X509Store
        tStore = New System.Security.Cryptography.X509Certificates.X509Store(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        tStore.Open(System.Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
        GetCertificate = tStore.Certificates(1)
        tStore.Close()
    End Function

    ''' <summary>
    ''' Returns the chosen certificate, or Nothing when the dialog is cancelled. The three stages
    ''' run in order and stop at the first one that selects a certificate. The store is opened
    ''' read-only and closed at the end.
    ''' </summary>
    Public Function SelectCert(pStore As System.Security.Cryptography.X509Certificates.StoreName, pLocation As System.Security.Cryptography.X509Certificates.StoreLocation, pWindowTitle As String, pWindowMsg As String, pCercaSerialNumberCert As String, pCercaCertFirmaDigitale As Boolean) As System.Security.Cryptography.X509Certificates.X509Certificate2
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'pStore              = System.Security.Cryptography.X509Certificates.StoreName.My
        'pLocation           = System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser
        'pWindowTitle        = "Seleziona certificato"
        'pWindowMsg          = "Seleziona il certificato da utilizzare per la firma"
        'pCercaSerialNumberCert = Numero Seriale Certificato Cercato Non Sensibile Al Minuscolo Maiuscolo
        'pCercaCertFirmaDigitale = Se Attivo Cerca Tra I Certificati Di Firma Validi In Un Elenco Quello Giusto
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'SelectCert = Certificato Selezionato
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        SelectCert = Nothing
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim tStore As System.Security.Cryptography.X509Certificates.X509Store
        ' Counters and last-match indexes for the heuristic stage. An index is used only when its
        ' counter ends at exactly one.
        Dim CertificatoSelezionatoTrovato As Boolean = False
        Dim TrovatiCertPerSottoscrizioneDocumenti As Integer = 0
        Dim TrovatiCertPerSottoscrizioneDocumentiIndex As Integer = -1
        Dim TrovatiCertPerCodiceFiscaleCert As Integer = 0
        Dim TrovatiCertPerCodiceFiscaleCertIndex As Integer = -1

        tStore = New System.Security.Cryptography.X509Certificates.X509Store(pStore, pLocation)
        tStore.Open(System.Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
        Dim c As String
        Dim Numero As Integer
        Dim ElencoX509Certificate2 As System.Security.Cryptography.X509Certificates.X509Certificate2Collection = tStore.Certificates
        '1° TENTATIVO: QUELLO GIUSTO
        'Cerco Quello Tramite Numero Seriale
        If Trim(pCercaSerialNumberCert) <> "" Then
            For Numero = 0 To ElencoX509Certificate2.Count - 1
                If UCase(ElencoX509Certificate2(Numero).SerialNumber) = UCase(pCercaSerialNumberCert) Then
                    SelectCert = ElencoX509Certificate2(Numero)
                    CertificatoSelezionatoTrovato = True
                    Exit For
                End If
            Next
        End If
        ' Stage two runs only when the caller asks for it and no serial match was found.
        If pCercaCertFirmaDigitale And Not CertificatoSelezionatoTrovato Then
            For Numero = 0 To ElencoX509Certificate2.Count - 1
                '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                If UCase(ElencoX509Certificate2(Numero).SignatureAlgorithm.FriendlyName) = UCase("sha256RSA") Then
                    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                    Dim pCertDataInizioValidita As String = ""
                    Dim pCertDataFineValidita As String = ""
                    Dim pCertIsValidoData As Boolean = True
                    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                    c = ElencoX509Certificate2(Numero).Subject
                    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                    'Check Validità Data
                    If IsDate(ElencoX509Certificate2(Numero).NotBefore) Then
                        ' DateDiff counts whole days, so a certificate becomes valid on its
                        ' NotBefore day. A negative count means today is still before that date.
                        If DateDiff("d", ElencoX509Certificate2(Numero).NotBefore, Now.Date) < 0 Then pCertIsValidoData = False
                        pCertDataInizioValidita = Format(ElencoX509Certificate2(Numero).NotBefore, "dd/MM/yyyy")
                    End If

                    If IsDate(ElencoX509Certificate2(Numero).NotAfter) Then
                        ' A positive count means NotAfter is already in the past, so the
                        ' certificate has expired. A certificate is still valid on its NotAfter
                        ' day.
                        If DateDiff("d", ElencoX509Certificate2(Numero).NotAfter, Now.Date) > 0 Then pCertIsValidoData = False
                        pCertDataFineValidita = Format(ElencoX509Certificate2(Numero).NotAfter, "dd/MM/yyyy")
                    End If
                    ' Appends one diagnostic line per considered certificate, with both dates and
                    ' the validity flag, to a text file.
                    ScriviInfoCert(c & " - VALIDO DAL " & pCertDataInizioValidita & " AL " & pCertDataFineValidita & ": " & CStr(pCertIsValidoData))
                    'Cerco Quello Tramite ALTRO
                    If pCertIsValidoData AndAlso InStr(1, c, "dnQualifier=", CompareMethod.Text) > 0 And InStr(1, c, "SN=", CompareMethod.Text) > 0 And InStr(1, c, "G=", CompareMethod.Text) > 0 And InStr(1, c, "CN=", CompareMethod.Text) > 0 Then
                        TrovatiCertPerSottoscrizioneDocumenti += 1
                        TrovatiCertPerSottoscrizioneDocumentiIndex = Numero
                        ' Candidates whose subject also carries SERIALNUMBER=TINIT- are counted
                        ' separately, for the tie-break below.
                        If InStr(1, c, "SERIALNUMBER=TINIT-", CompareMethod.Text) > 0 Then
                            TrovatiCertPerCodiceFiscaleCert += 1
                            TrovatiCertPerCodiceFiscaleCertIndex = Numero
                        End If
                    End If
                End If
            Next
            ' The tie-break applies when several candidates qualify but exactly one carries the
            ' TINIT- marker. That one becomes the sole pick. For example, 3 candidates with 1
            ' marked gives a count of 1 at that index.
            If TrovatiCertPerSottoscrizioneDocumenti > 1 AndAlso TrovatiCertPerCodiceFiscaleCert = 1 And TrovatiCertPerCodiceFiscaleCertIndex >= 0 Then
                TrovatiCertPerSottoscrizioneDocumenti = TrovatiCertPerCodiceFiscaleCert
                TrovatiCertPerSottoscrizioneDocumentiIndex = TrovatiCertPerCodiceFiscaleCertIndex
            End If
            ' A certificate is chosen automatically only when exactly one remains. Zero or several
            ' unresolved candidates fall through to the dialog.
            If TrovatiCertPerSottoscrizioneDocumenti = 1 And TrovatiCertPerSottoscrizioneDocumentiIndex >= 0 Then
                SelectCert = ElencoX509Certificate2(TrovatiCertPerSottoscrizioneDocumentiIndex)
                CertificatoSelezionatoTrovato = True
            End If
        End If
        If Not CertificatoSelezionatoTrovato Then
            Dim scelti As System.Security.Cryptography.X509Certificates.X509Certificate2Collection
            ' The dialog lists the whole store, not just the heuristic candidates, and allows one
            ' selection. Cancelling returns an empty collection, so SelectCert stays Nothing.
            scelti = System.Security.Cryptography.X509Certificates.X509Certificate2UI.SelectFromCollection(ElencoX509Certificate2, pWindowTitle, pWindowMsg, System.Security.Cryptography.X509Certificates.X509SelectionFlag.SingleSelection)
            If scelti.Count > 0 Then SelectCert = scelti(0)
        End If
        tStore.Close()
    End Function

    ''' <summary>
    ''' Returns "CN value|serial number|" for the certificate chosen by the heuristic or the dialog.
    ''' It returns an empty string when nothing is chosen or an error occurs, in which case the
    ''' error is also shown to the user.
    ''' </summary>
    Public Function LeggiDatiSmartCardInserita(TextStato As Object) As String
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'LeggiDatiSmartCardInserita = FORMATO STRINGA RISULTATO -> RAGIONE SOCIALE | SERIAL NUMBER |
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        LeggiDatiSmartCardInserita = ""
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Try
            ' TextStato is late-bound: any object with a writable Text property works, and Nothing
            ' skips the status update.
            If TextStato IsNot Nothing Then TextStato.Text = "Lettura SmartCard in Corso..."
            ' Lets the status text repaint before certificate selection, which may open a modal
            ' dialog.
            System.Windows.Forms.Application.DoEvents()
            ' The serial is blank, so stage one is skipped and the heuristic plus the dialog
            ' decide.
            Dim CertCard As System.Security.Cryptography.X509Certificates.X509Certificate2 = SelectCert(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser, "Selezione Certificato di Firma", "Seleziona", "", True)
            If CertCard IsNot Nothing Then
                Dim strArrValoriEstrapolati() As String
                Dim pRagioneSociale As String = CertCard.Subject
                ' The subject is split on commas, and the first part starting with CN= (after
                ' trimming) gives the name. For example, "CN=Example, O=Org" yields "Example". If
                ' there is no CN, the whole subject is kept.
                strArrValoriEstrapolati = Split(CertCard.Subject, ",", , CompareMethod.Text)
                For NumIndex As Integer = 0 To UBound(strArrValoriEstrapolati)
                    If Left(UCase(Trim(strArrValoriEstrapolati(NumIndex))), 3) = "CN=" Then
                        pRagioneSociale = Mid(Trim(strArrValoriEstrapolati(NumIndex)), 4)
                        Exit For
                    End If
                Next
                LeggiDatiSmartCardInserita = pRagioneSociale & "|" & CertCard.SerialNumber & "|"
            End If
        Catch ex As Exception
            VisualizzaErrori(ex.Message, "clsGartevexDSS", "LeggiDatiSmartCardInserita")
        End Try
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    End Function

    ''' <summary>
    ''' Returns "signedPath|1|" on success and "|0|message" on failure. It returns an empty string
    ''' when no certificate is chosen or the signer's result has neither prefix. Criptare and
    ''' pFirmaMassiva are not read.
    ''' </summary>
    Public Function FirmaFile(MioNomeFileIn As String, MioNomeFileOut As String, Criptare As Boolean, TextStato As Object, pSerialNumberCert As String, Optional pFirmaMassiva As Boolean = False, Optional ByRef pSmartCard_CodicePin As String = "") As String
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'FirmaFile = FORMATO STRINGA RISULTATO -> PATH FILE FIRMATO | ESITO OPERAZIONE (1=TUTTO OK; 0=QUALCHE ERRORE) | MESSAGGIO DI ERRORE
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        FirmaFile = ""
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Try
            If TextStato IsNot Nothing Then TextStato.Text = "Lettura SmartCard in Corso..."
            System.Windows.Forms.Application.DoEvents()
            ' The caller's serial is tried first. The heuristic is off, so a serial that is blank
            ' or not found goes straight to the selection dialog.
            Dim CertCard As System.Security.Cryptography.X509Certificates.X509Certificate2 = SelectCert(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser, "Selezione Certificato di Firma", "Seleziona", pSerialNumberCert, False)
            If CertCard IsNot Nothing Then
                '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                ' FIRMO IL DOCUMENTO 
                '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
                If TextStato IsNot Nothing Then TextStato.Text = "Firma Digitale in Corso..."
                System.Windows.Forms.Application.DoEvents()
                Dim myRisFirma As String
                'Funzione con Arrivo +p7m Se c'è
                'SE L'ORIGINE E DESTINAZIONE SONO UGUALI IN CUI FINISCE GIA CON .p7m PRENDO IL FILE ESPORTATO NELLA CARTELLA EXPORT CHE È SEMPRE ANCHE IL DESTINAZIONE DA CONTROLLARE MODIFICARE SE FINISCE GIA CON P7M
                If Right(MioNomeFileIn, 4) = ".p7m" Then
                    myRisFirma = SignP7M(CertCard, MioNomeFileIn, MioNomeFileOut, pSmartCard_CodicePin)
                Else
                    myRisFirma = SignP7M(CertCard, MioNomeFileIn, MioNomeFileOut, pSmartCard_CodicePin)
                End If
                ' Reorders SignP7M's "flag|text" into "path|flag|" or "|flag|message". Callers can
                ' then read the path from field 0 and the outcome from field 1.
                If Left(myRisFirma, 2) = "1|" Then
                    FirmaFile = Mid(myRisFirma, 3) & "|1|" ' 1-Fermato-Non-Criptato 3-Fermato-Criptato 0-Non-Firmato
                ElseIf Left(myRisFirma, 2) = "0|" Then
                    FirmaFile = "|0|" & Mid(myRisFirma, 3)
                End If

            End If
        Catch ex As Exception
            ' Errors not handled by SignP7M, such as a failure during certificate selection, are
            ' returned in the same "|0|" format and also shown to the user.
            FirmaFile = "|0|" & ex.Message
            VisualizzaErrori(ex.Message, "clsGartevexDSS", "FirmaFile")
        End Try
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    End Function

    ''' <summary>
    ''' Appends one line to ElencoCertTrovati.txt in the application's startup folder.
    ''' </summary>
    Private Sub ScriviInfoCert(pCertInfo As String)
        Try
            Dim sw As System.IO.StreamWriter
            ' The second argument True opens the file in append mode, so lines from earlier runs
            ' are kept.
            sw = New System.IO.StreamWriter(System.Windows.Forms.Application.StartupPath & "\ElencoCertTrovati.txt", True)
            sw.WriteLine(pCertInfo)
            sw.Close()
        Catch ex As Exception
            ' A write failure is reported but swallowed, so certificate selection goes on.
            MsgBox(ex.Message, MsgBoxStyle.Information, "GartevexDSS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds an error text that includes the form and routine when given. It shows that text in a
    ''' critical message box only when no log path is passed. It always returns "0||text".
    ''' </summary>
    Public Function VisualizzaErrori(ByVal pMessErrore As String, Optional NomeForm As String = "", Optional NomeRoutine As String = "", Optional pPathFileLog As String = "") As String

        ' Always "0", so the returned string always begins with "0||".
        Dim MyMessBoxType As String = CStr(0)

        Dim TestoErrore As String
        Dim TestoAddErrore As String

        TestoErrore = pMessErrore
        TestoAddErrore = "Si è verificato il seguente errore:" & vbCrLf & vbCrLf
        TestoAddErrore = TestoAddErrore & TestoErrore & vbCrLf
        ' The two carriage returns separate the message from the location line only when a form or
        ' routine name is present.
        If Trim(NomeForm) <> "" Or Trim(NomeRoutine) <> "" Then TestoAddErrore = TestoAddErrore & vbCr & vbCr
        If Trim(NomeForm) <> "" Then TestoAddErrore = TestoAddErrore & "Form: " & NomeForm
        If Trim(NomeRoutine) <> "" Then TestoAddErrore = TestoAddErrore & " - Routine: " & NomeRoutine

        ' A non-blank log path suppresses the message box, and the path is not otherwise used.
        If Trim(pPathFileLog) = "" Then
            MsgBox(TestoAddErrore, MsgBoxStyle.Critical, ProcPerMsg)
        End If

        VisualizzaErrori = MyMessBoxType & "||" & TestoAddErrore

    End Function


End Class
