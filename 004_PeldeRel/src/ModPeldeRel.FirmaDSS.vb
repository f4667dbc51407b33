' Signs a file by driving the external DorviRio40 executable through text files in the DorviRio
' folder under PathSiClient, then checks the result by decoding its CMS signature with SignedCms.
' DSS_FirmaFile writes a request to DorviRio.ini, starts the executable, waits for it and reads
' DorviRioResult.ini. It does this twice: request code 21 reads the certificate name, serial and
' CSP, and request code 22 signs. It then passes the returned path to LeggiFirmatariFile and
' accepts the signature only if a verified signer's CN equals the certificate name.
' LeggiFirmatariFile peels nested signature layers, using IsBase64String for text-encoded files,
' while ControllaData maps English month names to Italian abbreviations.
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO

Imports System.Web.Services.Protocols


Imports Microsoft.VisualBasic.Devices

Partial Module ModPeldeRel

    ''' <summary>
    ''' Each pattern needs a space on both sides, so "12 DECEMBER 2020" becomes "12 DIC 2020", but a
    ''' month at the start or end of the string, or next to punctuation, is left as it is.
    ''' CompareMethod.Text makes matching case-insensitive, so "december" also matches and is
    ''' replaced by the upper-case abbreviation.
    ''' </summary>
    Private Function ControllaData(pData As String) As String
        Try
            ControllaData = pData
            ControllaData = Replace(ControllaData, " JAN ", " GEN ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " MAY ", " MAG ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " JUN ", " GIU ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " JUL ", " LUG ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " AUG ", " AGO ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " SEP ", " SET ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " OCT ", " OTT ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " DEC ", " DIC ", , , CompareMethod.Text)
            ' Full names come after the short forms, but " JAN " cannot hit " JANUARY " because
            ' the pattern needs a space right after the N. FEB, MAR, APR and NOV are the same in
            ' both languages, so only their long forms are mapped.
            ControllaData = Replace(ControllaData, " JANUARY ", " GEN ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " FEBRAURY ", " FEB ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " FEBRUARY ", " FEB ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " MARCH ", " MAR ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " APRIL ", " APR ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " MAY ", " MAG ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " JUNE ", " GIU ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " JULY ", " LUG ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " AUGUST ", " AGO ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " SEPTEMBER ", " SET ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " OCTOBER ", " OTT ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " NOVEMBER ", " NOV ", , , CompareMethod.Text)
            ControllaData = Replace(ControllaData, " DECEMBER ", " DIC ", , , CompareMethod.Text)
        Catch ex As Exception
            ' On any failure the input comes back unchanged, so callers always get a string.
            ControllaData = pData
        End Try
    End Function

    ''' <summary>
    ''' Returns "1" followed by the signed file path reported by DorviRio40, or "0" followed by
    ''' a message. On a rejected PIN the reply is only "0" and the message is in pSmartCard_Errore.
    ''' TextStato is late-bound and must expose a writable Text property. The ByRef card fields are
    ''' filled in, so a later call that passes them together with the PIN skips the certificate
    ''' read.
    ''' </summary>
    Public Function DSS_FirmaFile(ByVal MioNomeFileIn As String, ByVal MioNomeFileOut As String, ByVal Criptare As Boolean, _
                                  ByVal TextStato As Object, Optional ByVal pFirmaMassiva As Boolean = False, _
                                  Optional ByRef pSmartCard_CodicePin As String = "", Optional ByRef pSmartCard_Nominativo As String = "", _
                                  Optional ByVal pIndicaRifTemporale As Boolean = False, Optional ByRef pSmartCard_CodFiscale As String = "", _
                                  Optional ByRef pSmartCard_Errore As String = "", Optional ByRef pSmartCard_CertNome As String = "", _
                                  Optional ByRef pSmartCard_CertSerialNumber As String = "", Optional ByRef pSmartCard_TipoCSP As String = "") As String

        ' The first character of MiaRisposta is the status flag ("1" or "0"), and the rest is
        ' either a path or a message.
        Dim MiaRisposta As String
        Dim LogProcedura As String = ""
        Dim MioNomeFileFirmatoRitorno As String = ""
        Dim MioEsitoFromDorviRio As String

        Try

            ' Both flags are reset at the start so an error or cancel from an earlier call does
            ' not leak into this one.
            pSmartCard_Errore = ""
            MiaRisposta = "0"
            SmartCard_AnnullaLogin = False

            Dim PathFileFirmato As String
            Dim PathFileDaFirmare As String

            PathFileDaFirmare = MioNomeFileIn
            PathFileFirmato = MioNomeFileOut

            Cursor.Current = Cursors.Arrow
            LogProcedura = "Firma Windows - Controllo Percorsi File da Firmare"
            ' Input checks return before any file is deleted or the external process is started.
            If Trim(MioNomeFileIn) = "" Then
                ScriviLogErrori("Nome File da Firmare non specificato!", "", LogProcedura, True, 1)
                MiaRisposta = "0" & "Nome File da Firmare non specificato!"
                Return MiaRisposta
            End If
            If File.Exists(MioNomeFileIn) = False Then
                ScriviLogErrori("Attenzione! File da Firmare non trovato!", "", LogProcedura, True, 1)
                MiaRisposta = "0" & "Attenzione!" & vbCrLf & "File da Firmare non trovato!"
                Return MiaRisposta
            End If

            If Trim(MioNomeFileOut) = "" Then
                ScriviLogErrori("Nome File Firmato non specificato!", "", LogProcedura, True, 1)
                MiaRisposta = "0" & "Nome File Firmato non specificato!"
                Return MiaRisposta
            End If

            ' The existing output is deleted only when its path differs from the input, compared
            ' trimmed and upper-cased. Signing a file onto itself therefore keeps the input in
            ' place.
            If File.Exists(MioNomeFileOut) And Trim(UCase(PathFileFirmato)) <> Trim(UCase(PathFileDaFirmare)) Then
                File.Delete(MioNomeFileOut)
            End If

            Cursor.Current = Cursors.WaitCursor

            Dim PathSign As String

            ' All exchange files (request, result) live in this folder, and the executable reads
            ' its request from there.
            PathSign = PathSiClient & "\DorviRio"

            LogProcedura = "Firma Windows - Controllo DorviRio40.exe"

            If File.Exists(PathSign & "\DorviRio40.exe") = False Then
                ScriviLogErrori("'" & PathSign & "\DorviRio40.exe' non trovato!", "", LogProcedura, True, 1)
                MiaRisposta = "0" & "Attenzione!" & vbCrLf & "DorviRio40 non trovato!"
                Return MiaRisposta
            End If

            LogProcedura = "Firma Windows - Eliminazione eventuali DorviRioResult.ini"
            ' A stale result file is removed first, so the later existence checks only see output
            ' written during this call.
            If File.Exists(PathSign & "\DorviRioResult.ini") = True Then
                File.Delete(PathSign & "\DorviRioResult.ini")
            End If

            Dim MioCertificato As String
            Dim SerialNumber As String
            Dim CSP As String
            Dim SignResultFile As StreamReader

            LogProcedura = "Firma Windows - Lettura Certificato"

            MioCertificato = ""
            CSP = ""
            SerialNumber = ""

            ' TextStato is updated and DoEvents lets the UI repaint, because the thread then
            ' blocks waiting on the external process.
            TextStato.Text = "Lettura Certificato sulla Chiavetta/SmartCard"
            Application.DoEvents()

            ' The cached certificate is reused only when both the name and the PIN are non-blank.
            ' Serial and CSP are taken from the same ByRef fields without being checked.
            If Trim(pSmartCard_CertNome) <> "" And Trim(pSmartCard_CodicePin) <> "" Then
                MioCertificato = pSmartCard_CertNome
                SerialNumber = pSmartCard_CertSerialNumber
                CSP = pSmartCard_TipoCSP
            End If

            ' A blank name or blank CSP forces a fresh read, even when a cached name was passed
            ' in.
            If Trim(MioCertificato) = "" Or Trim(CSP) = "" Then

                LogProcedura = "Firma Windows - Lettura Certificato Tramite DorviRio40"
                Dim SignIniLettura As StreamWriter
                ' The request file holds the section header, the working folder and the request
                ' code, one per line. It is written as ASCII and overwrites any previous request.
                SignIniLettura = New StreamWriter(PathSign & "\DorviRio.ini", False, Encoding.ASCII)
                SignIniLettura.WriteLine("[Talvazo Digital Sign]")
                SignIniLettura.WriteLine(PathSign)
                SignIniLettura.WriteLine("21")
                SignIniLettura.Close()

                Dim MioDorviRioLettura As Process

                MioDorviRioLettura = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
                Application.DoEvents()
                ' The wait is limited to 60 seconds. If the process is still running, the code
                ' goes on and simply finds no result file.
                MioDorviRioLettura.WaitForExit(60000)

                LogProcedura = "Firma Windows - Lettura esito DorviRio40"

                If File.Exists(PathSign & "\DorviRioResult.ini") = True Then

                    SignResultFile = New StreamReader(PathSign & "\DorviRioResult.ini")

                    MioEsitoFromDorviRio = ""

                    If SignResultFile.EndOfStream = False Then
                        MioEsitoFromDorviRio = SignResultFile.ReadLine
                    End If

                    ' The result file must echo code 21 on its first line, followed by name,
                    ' serial and CSP. Any other first line, or missing lines, leave those values
                    ' blank.
                    If MioEsitoFromDorviRio = "21" Then
                        If SignResultFile.EndOfStream = False Then
                            MioCertificato = SignResultFile.ReadLine
                        End If

                        If SignResultFile.EndOfStream = False Then
                            SerialNumber = SignResultFile.ReadLine
                        End If

                        If SignResultFile.EndOfStream = False Then
                            CSP = SignResultFile.ReadLine
                        End If

                    End If

                    SignResultFile.Close()

                End If

            End If

            ' Without a certificate the code jumps to EndOfSub with a failure reply and skips both
            ' signing and the signer check.
            If Trim(MioCertificato) = "" Then
                TextStato.Text = "Nessun Certificato Trovato sulla Chiavetta/SmartCard"
                Application.DoEvents()
                ScriviLogErrori("Nessun Certificato Trovato sulla Chiavetta/SmartCard", "", LogProcedura, True, 1)
                MiaRisposta = "0" & "Nessun Certificato Trovato sulla Chiavetta/SmartCard"
                GoTo EndOfSub
            End If

            ' The certificate data is written back to the caller before signing, so a repeat call
            ' can skip the read. A PIN error clears it again further down.
            pSmartCard_CertNome = MioCertificato
            pSmartCard_CertSerialNumber = SerialNumber
            pSmartCard_TipoCSP = CSP

            LogProcedura = "Firma Windows - Firma Digitale Tramite DorviRio40"

            TextStato.Text = "Firma Documento in Corso..."
            Application.DoEvents()

            Dim SignIni As StreamWriter
            ' The signing request line order is: header, folder, code 22, input path, output path,
            ' PIN, certificate name, serial, CSP and "S". The executable depends on this order.
            SignIni = New StreamWriter(PathSign & "\DorviRio.ini", False, Encoding.ASCII)
            SignIni.WriteLine("[Talvazo Digital Sign]")
            SignIni.WriteLine(PathSign)
            SignIni.WriteLine("22")
            SignIni.WriteLine(PathFileDaFirmare)
            SignIni.WriteLine(PathFileFirmato)
            SignIni.WriteLine(pSmartCard_CodicePin)
            SignIni.WriteLine(MioCertificato)
            SignIni.WriteLine(SerialNumber)
            SignIni.WriteLine(CSP)
            SignIni.WriteLine("S")
            SignIni.Flush()
            SignIni.Close()

            Dim MioDorviRio As Process

            MioDorviRio = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
            Application.DoEvents()
            ' Signing may wait on PIN entry, so the wait here is 180 seconds rather than 60.
            MioDorviRio.WaitForExit(180000)
            MioDorviRio.Dispose()
            ' The request file, which contains the PIN, is deleted once the process has returned
            ' or timed out.
            If File.Exists(PathSign & "\DorviRio.ini") = True Then
                File.Delete(PathSign & "\DorviRio.ini")
            End If

            LogProcedura = "Firma Windows - Lettura esito DorviRio40"

            If File.Exists(PathSign & "\DorviRioResult.ini") = True Then

                SignResultFile = New StreamReader(PathSign & "\DorviRioResult.ini")

                MioEsitoFromDorviRio = ""

                If SignResultFile.EndOfStream = False Then
                    MioEsitoFromDorviRio = SignResultFile.ReadLine
                End If

                ' A first line of 22 is followed by the path of the signed file. That path, not
                ' MioNomeFileOut, is the one checked and returned.
                If MioEsitoFromDorviRio = "22" Then
                    MioEsitoFromDorviRio = ""
                    If SignResultFile.EndOfStream = False Then
                        MioEsitoFromDorviRio = SignResultFile.ReadLine
                    End If
                    If Trim(MioEsitoFromDorviRio) <> "" Then
                        MioNomeFileFirmatoRitorno = MioEsitoFromDorviRio
                    End If
                End If

                ' The next line is a status: Val turns "1" into 1 for success, while any other
                ' text, including non-numeric text (Val gives 0), leads to reading a message line.
                If SignResultFile.EndOfStream = False Then
                    MioEsitoFromDorviRio = SignResultFile.ReadLine

                    If Val(MioEsitoFromDorviRio) <> 1 Then
                        If SignResultFile.EndOfStream = False Then
                            MioEsitoFromDorviRio = SignResultFile.ReadLine
                            ' Clearing every card field blanks the certificate name, so the next
                            ' call fails the reuse test above and reads the certificate again.
                            If UCase(MioEsitoFromDorviRio) = "ERROR - PIN LENGTH OUT OF RANGE" _
                                Or UCase(MioEsitoFromDorviRio) = "ERROR - PIN INCORRECT" Then
                                pSmartCard_CodicePin = ""
                                pSmartCard_Nominativo = ""
                                pSmartCard_CodFiscale = ""
                                pSmartCard_CertNome = ""
                                pSmartCard_CertSerialNumber = ""
                                pSmartCard_TipoCSP = ""
                                pSmartCard_Errore = MioEsitoFromDorviRio
                                SignResultFile.Close()
                                GoTo EndOfSub
                            End If
                            ' On cancel, the jump skips the "Firma Completata" message but still
                            ' checks any returned path. With no path, the reply is "0" followed by
                            ' this cancel message, taken from MioEsitoFromDorviRio.
                            If UCase(MioEsitoFromDorviRio) = "AZIONE ANNULLATA DALL'UTENTE." Then
                                SignResultFile.Close()
                                SmartCard_AnnullaLogin = True
                                TextStato.Text = "Operazione di Firma annullata dall'utente"
                                Application.DoEvents()
                                GoTo EndOfSubSkipExit
                            End If

                            ' Other error messages are only logged. Control falls through, and the
                            ' reply depends on whether a signed path was returned.
                            ScriviLogErrori("Errore: " & MioEsitoFromDorviRio, "", LogProcedura, True, 1)

                        End If
                    End If

                End If

                SignResultFile.Close()

            End If

            TextStato.Text = "Firma Completata, Chiusura in Corso..."
            Application.DoEvents()

EndOfSubSkipExit:

            LogProcedura = "Firma Windows - Test Esistenza File Firmato"

            ' With no returned path, the reply is "0" plus the last line read from the result
            ' file, which is either the error text or the status line.
            If Trim(MioNomeFileFirmatoRitorno) <> "" Then
                If File.Exists(MioNomeFileFirmatoRitorno) Then

                    LogProcedura = "Firma Windows - Controllo Firmatari"
                    TextStato.Text = "Controllo Firmatari in Corso..."
                    Application.DoEvents()

                    Cursor.Current = Cursors.WaitCursor

                    Dim MioEsito As String
                    Dim Firmatari() As String
                    Dim SingoloFirmatario() As String
                    Dim PezzoPerPezzo As String

                    ' The signed file is decoded again here, so success depends on the signature
                    ' actually present in the file, not only on the executable's status.
                    MioEsito = LeggiFirmatariFile(MioNomeFileFirmatoRitorno)

                    PezzoPerPezzo = ""
                    If Mid(MioEsito, 1, 1) <> "1" Then
                        ScriviLogErrori("Errore: " & Mid(MioEsito, 2), "", LogProcedura, True, 1)
                        MiaRisposta = "0" & Mid(MioEsito, 2)
                    Else
                        ' Records are separated by "§" and fields by "|", and field 0 is the
                        ' signer's CN. For example, a record starting "ABC|" matches the
                        ' certificate name " abc " after trimming and upper-casing.
                        Firmatari = Split(Mid(MioEsito, 2), "§")
                        For i = 0 To Firmatari.Length - 1
                            If Trim(Firmatari(i)) <> "" Then
                                SingoloFirmatario = Firmatari(i).Split("|"c)
                                If Trim(UCase(SingoloFirmatario(0))) = Trim(UCase(MioCertificato)) Then
                                    PezzoPerPezzo = SingoloFirmatario(0)
                                    Exit For
                                End If
                            End If
                        Next
                        Cursor.Current = Cursors.Arrow
                        If PezzoPerPezzo = "" Then
                            TextStato.Text = "Testo Non Firmato Correttamente..."
                            Application.DoEvents()
                            ScriviLogErrori("Testo non firmato correttamente: Firmatario non trovato o non corrispondente alla SmartCard", "", LogProcedura, True, 0)
                            MiaRisposta = "0" & "TESTO NON FIRMATO CORRETTAMENTE!"
                        Else
                            TextStato.Text = "Controllo Effettuato Correttamente"
                            Application.DoEvents()
                            MiaRisposta = "1" & MioNomeFileFirmatoRitorno
                            ' The signing time is stored in dd/MM/yyyy HH:mm:ss format, and only
                            ' when a matching signer is found.
                            SmartCard_LastOraFirma = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                        End If

                        If PezzoPerPezzo <> "" Then TextStato.Text = ""

                    End If
                Else
                    TextStato.Text = "Documento Firmato non trovato"
                    Application.DoEvents()
                    ScriviLogErrori("Errore: File '" & MioNomeFileFirmatoRitorno & "' non trovato!", "", LogProcedura, True, 0)
                    MiaRisposta = "0" & "File '" & MioNomeFileFirmatoRitorno & "' non trovato!"
                End If
            Else
                MiaRisposta = "0" & Trim(MioEsitoFromDorviRio)
            End If

EndOfSub:

            ' EndOfSub is also reached by GoTo from the missing-certificate and PIN-error paths,
            ' where the reply starts with "0", so the status text is kept.
            If Mid(MiaRisposta, 1, 1) = "1" Then
                TextStato.Text = ""
            End If

            Cursor.Current = Cursors.Arrow

        Catch ex As Exception
            ' Any exception becomes a "0" reply. The log names the step held in LogProcedura at
            ' the time of failure.
            MiaRisposta = "0" & ex.Message
            ScriviLogErrori("Errore: " & ex.Message, "", LogProcedura, True, 1)
        End Try

        Return MiaRisposta

    End Function

    ''' <summary>
    ''' Returns "1" followed by signer records, or "0" followed by a message. When
    ''' pPathFileTemporaneo is given, the innermost unsigned content is written there.
    ''' </summary>
    Public Function LeggiFirmatariFile(ByVal pPathFileFirmato As String, Optional ByVal pPathFileTemporaneo As String = "") As String
        Dim LogProcedura As String = ""
        Dim MiaRisposta As String

        Try

            ' This default is overwritten on every normal exit, so it appears only if an
            ' unexpected path leaves it unchanged.
            MiaRisposta = "0Anomalia"

            LogProcedura = "Inizializzazione Oggetto 'SignedCms'"

            Dim signedCms As New System.Security.Cryptography.Pkcs.SignedCms()
            Dim Documento As Byte()
            Dim MioFirmatario, MioDataInizio, MioDataScadenza, MioCertificatore, MioSerial, MioTempoFirma As String
            Dim MioSoggetto() As String
            Dim Riprova As Boolean
            Dim MioCf As String
            Dim MioCognome As String
            Dim MioPartitaIva As String
            Dim MioFirmatariRitornati As String

            If Trim(pPathFileFirmato) = "" Then
                MiaRisposta = "0File firmato non specificato"
                Return MiaRisposta
            End If

            LogProcedura = "Test Esistenza '" & pPathFileFirmato & "'"
            If File.Exists(pPathFileFirmato) = False Then
                MiaRisposta = "0File '" & NomeFileDaPercorso(pPathFileFirmato, False) & "' non trovato"
                Return MiaRisposta
            End If

            LogProcedura = "Lettura Byte '" & pPathFileFirmato & "'"
            ' The whole file is loaded into memory, and each nested layer replaces this buffer in
            ' turn.
            Documento = File.ReadAllBytes(pPathFileFirmato)

            Riprova = False
            MioFirmatariRitornati = ""

            ' Each pass decodes one CMS layer, records its verified signers, then replaces
            ' Documento with the layer's content. The loop ends when Decode throws, because the
            ' content is no longer CMS. For a file signed twice, pass 1 reads the outer signer,
            ' pass 2 the inner one, and pass 3 fails on the payload, leaving the payload in
            ' Documento.
            Do

                Try

                    LogProcedura = "Lancio Funzione 'Decode'"
                    Dim Errore As Boolean = False
                    Try
                        signedCms.Decode(Documento)
                    Catch ex As Exception
                        Errore = True
                    End Try

                    ' Text files are retried as Base64, after converting the bytes with the system
                    ' default encoding. The second Decode is not guarded, so if it fails the loop
                    ' ends through the outer Catch.
                    If Errore = True Then
                        Dim TestoDocumento As String = System.Text.Encoding.Default.GetString(Documento)
                        If (IsBase64String(TestoDocumento)) Then Documento = Convert.FromBase64String(TestoDocumento)
                        signedCms.Decode(Documento)
                    End If

                    ' CheckSignature(True) checks only the signature value, not the certificate
                    ' chain. Signers that fail are skipped, so the result lists only verified
                    ' signers.
                    For Y = 0 To signedCms.SignerInfos.Count - 1

                        LogProcedura = "Verifica Firma " & (Y + 1)
                        Try
                            signedCms.SignerInfos(Y).CheckSignature(True)
                        Catch ex As Exception
                            Continue For
                        End Try

                        LogProcedura = "Lettura Soggetto da certificato " & (Y + 1)
                        ' Subject parts are separated by ", ", so each part is trimmed before its
                        ' prefix is tested.
                        MioSoggetto = signedCms.SignerInfos(Y).Certificate.Subject.Split(","c)

                        MioFirmatario = ""

                        MioCf = ""
                        MioCognome = ""
                        MioPartitaIva = ""
                        MioSerial = ""
                        MioCertificatore = ""
                        MioDataInizio = ""
                        MioDataScadenza = ""
                        MioTempoFirma = ""

                        LogProcedura = "Lettura Dati Firmatario " & (Y + 1)
                        For i = 0 To MioSoggetto.Length - 1

                            If Mid(Trim(UCase(MioSoggetto(i))), 1, 3) = "CN=" Then
                                ' Replace removes every "CN=" in the part, matched
                                ' case-insensitively, and leaves the rest as the signer name.
                                MioFirmatario = Trim(Replace(MioSoggetto(i), "CN=", "", , , CompareMethod.Text))
                            ElseIf Mid(Trim(UCase(MioSoggetto(i))), 1, 13) = "SERIALNUMBER=" Then
                                ' The length test keeps the Mid start at 1 or above. The start
                                ' comes from the trimmed length, so the element yields its last
                                ' 16 characters. For example, " SERIALNUMBER=TINIT-" plus a
                                ' 16-character code trims to 35, and Mid from 20 returns just the code.
                                If Len(Trim(MioSoggetto(i))) > 16 Then
                                    MioCf = Mid(Trim(UCase(MioSoggetto(i))), Len(Trim(MioSoggetto(i))) - 15)
                                End If
                            End If

                        Next

                        LogProcedura = "Lettura Data Inizio Certificato " & (Y + 1)
                        ' Validity dates are formatted dd/MM/yyyy, independent of the current
                        ' culture's date order.
                        MioDataInizio = Format(signedCms.SignerInfos(Y).Certificate.NotBefore, "dd/MM/yyyy")

                        LogProcedura = "Lettura Data Fine Certificato " & (Y + 1)
                        MioDataScadenza = Format(signedCms.SignerInfos(Y).Certificate.NotAfter, "dd/MM/yyyy")

                        LogProcedura = "Lettura Certificatore " & (Y + 1)
                        MioCertificatore = signedCms.SignerInfos(Y).Certificate.Issuer

                        LogProcedura = "Lettura Serial Number Certificato " & (Y + 1)
                        MioSerial = signedCms.SignerInfos(Y).Certificate.SerialNumber

                        ' Signing time, surname and VAT fields are always blank but stay in the
                        ' record, so each record keeps nine fields in a fixed order: CN, time,
                        ' code, surname, start date, end date, issuer, VAT and serial.
                        MioTempoFirma = ""
                        MioCognome = ""
                        MioPartitaIva = ""

                        ' The separator is added only between records, so a single signer gives a
                        ' record with no "§".
                        If Trim(MioFirmatariRitornati) <> "" Then
                            MioFirmatariRitornati = MioFirmatariRitornati & "§"
                        End If
                        MioFirmatariRitornati = MioFirmatariRitornati & MioFirmatario & "|" & MioTempoFirma & "|" & MioCf & "|" & MioCognome _
                            & "|" & MioDataInizio & "|" & MioDataScadenza & "|" & MioCertificatore & "|" & MioPartitaIva & "|" & MioSerial

                    Next

                    LogProcedura = "Lettura Firma Annidata"
                    ' The content becomes the input for the next pass, which is how nested
                    ' signatures are unwrapped.
                    Documento = signedCms.ContentInfo.Content

                Catch ex As Exception
                    Riprova = True
                End Try
            Loop While Riprova = False

            ' After the loop, Documento holds the innermost content reached, and that content is
            ' what gets saved.
            If Trim(pPathFileTemporaneo) <> "" And Documento IsNot Nothing Then

                LogProcedura = "Test Esistenza '" & pPathFileTemporaneo & "'"
                If File.Exists(pPathFileTemporaneo) = True Then
                    File.Delete(pPathFileTemporaneo)
                End If

                LogProcedura = "Salvataggio '" & pPathFileTemporaneo & "'"
                If File.Exists(pPathFileTemporaneo) = True Then
                    File.Delete(pPathFileTemporaneo)
                End If
                File.WriteAllBytes(pPathFileTemporaneo, Documento)

            End If

            ' A file that cannot be decoded at all fails inside the loop's Catch, not the outer
            ' one, so it still returns "1" with an empty list. DSS_FirmaFile then finds no
            ' matching signer.
            MiaRisposta = "1" & MioFirmatariRitornati

        Catch ex As Exception
            ' The message includes the step name from LogProcedura, so the caller can tell which
            ' stage failed.
            MiaRisposta = "0" & LogProcedura & " - " & ex.Message
        End Try

        Return MiaRisposta

    End Function

    ' ''' <summary>
    ' ''' Controlla se la stringa ricevuta è in formato Base64
    ' ''' </summary>
    ' ''' <param name="s">stringa in input</param>
    ' ''' <returns>true se la stringa è in formato Base64, false in caso contrario</returns>
    Public Function IsBase64String(ByVal s As String) As Boolean
        ' A Nothing input throws on Trim and is caught, so the function returns False.
        Try
            s = s.Trim()
            ' Only CRLF pairs are removed. A lone LF stays and fails the pattern, because the
            ' regex accepts only the Base64 alphabet.
            s = s.Replace(vbCrLf, "")
            ' The length must be a multiple of 4, with at most three trailing "=". For example,
            ' "abcd" passes, "abc" fails on length, and an empty string passes because its length
            ' is 0.
            Return (s.Length Mod 4 = 0) AndAlso System.Text.RegularExpressions.Regex.IsMatch(s, "^[a-zA-Z0-9\+/]*={0,3}$", System.Text.RegularExpressions.RegexOptions.None)
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
