' Signs a file digitally by driving an external helper executable, DorviRio40.exe, through INI
' files in the DorviRio folder under PathSiClient, and then checks the signer against
' certificate-info XML files the helper leaves there. Elmenia_FirmaFile_DotNet first asks the
' helper (mode "1") for the certificate on the card, unless the caller passes cached certificate
' data. It prompts for the PIN when needed, then runs mode "2" with the file names and PIN. Each
' certificate XML is parsed by Elmenia_LeggiInfoCertificato into a pipe-separated string whose
' name field must match the card's certificate name. Both functions return a string whose first
' character is the status and whose remainder is a message or path, and ByRef card arguments carry
' PIN and certificate data back so later calls can skip the read and the prompt.
Partial Module ModPeldeRel

    ''' <summary>
    ''' Returns "1" plus the signed file path reported by the helper, "2" when the helper reports a
    ''' wrong or wrong-length PIN, or "0" plus a message; a bare "0" is returned on user cancel or
    ''' when the helper reports no output path. TextStato is late-bound and only needs a settable
    ''' Text property.
    ''' </summary>
    Public Function Elmenia_FirmaFile_DotNet(ByVal MioNomeFileIn As String, ByVal MioNomeFileOut As String, ByVal Criptare As Boolean, ByVal TextStato As Object, Optional ByVal pFirmaMassiva As Boolean = False, Optional ByRef pSmartCard_CodicePin As String = "", Optional ByRef pSmartCard_Nominativo As String = "", Optional ByVal pIndicaRifTemporale As Boolean = False, Optional ByRef pSmartCard_CodFiscale As String = "", Optional ByRef pSmartCard_Errore As String = "", Optional ByRef pSmartCard_CertNome As String = "", Optional ByRef pSmartCard_CertSerialNumber As String = "", Optional ByRef pSmartCard_TipoCSP As String = "") As String
        Dim Risposta, WSPaths, NomeFileInVict As String, NomeFileOutVict As String
        Dim Nome_SC, SerialNumber_SC, TipoCsp_SC As String
        Dim Wr As System.IO.StreamWriter
        Dim Rd As System.IO.StreamReader, RispWs As String
        Dim Separatore() As String, NomeFirmatario As String
        Dim ProcName As String = "", NomeFile_Res As String = ""

        Try
            pSmartCard_Errore = ""
            Risposta = "0"
            ' SmartCard_AnnullaLogin is module-level state read by callers; it is reset here so a
            ' cancel from an earlier call is not reported again.
            SmartCard_AnnullaLogin = False

            NomeFileInVict = MioNomeFileIn
            NomeFileOutVict = MioNomeFileOut

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

            ProcName = "Firma Elmenia - Controllo Percorsi File da Firmare"
            If Trim(MioNomeFileIn) = "" Then
                ScriviLogErrori("Nome File da Firmare non specificato!", "", ProcName, True, 1)
                Return "0Nome File da Firmare non specificato!"
            End If
            If Not System.IO.File.Exists(MioNomeFileIn) Then
                ScriviLogErrori("Attenzione! File da Firmare non trovato!", "", ProcName, True, 1)
                Return "0Attenzione!" & vbNewLine & "File da Firmare non trovato!"
            End If
            If Trim(MioNomeFileOut) = "" Then
                ScriviLogErrori("Nome File Firmato non specificato!", "", ProcName, True, 1)
                Return "0Nome File Firmato non specificato!"
            End If
            ' The existing output is deleted only when its path differs from the input path
            ' (trimmed, case-insensitive), so signing in place never removes the file to be
            ' signed.
            If System.IO.File.Exists(MioNomeFileOut) And Trim(UCase(NomeFileOutVict)) <> Trim(UCase(NomeFileInVict)) Then
                System.IO.File.Delete(MioNomeFileOut)
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Every exchange file (request INI, result INI, certificate XMLs) lives in this
            ' folder, next to the helper executable.
            WSPaths = PathSiClient & "\DorviRio"
            ProcName = "Firma Elmenia - Controllo DorviRio40.exe"
            If Not System.IO.File.Exists(WSPaths & "\DorviRio40.exe") Then
                ScriviLogErrori("'" & WSPaths & "\DorviRio40.exe' non trovato!", "", ProcName, True, 1)
                Return "0Attenzione!" & vbNewLine & "DorviRio40 non trovato!"
            End If

            ProcName = "Firma Elmenia - Eliminazione eventuali DorviRioResult.ini"
            ' A stale result from an earlier run is removed so the result read later can only come
            ' from this run's helper.
            If System.IO.File.Exists(WSPaths & "\DorviRioResult.ini") Then
                System.IO.File.Delete(WSPaths & "\DorviRioResult.ini")
            End If

            ProcName = "Firma Elmenia - Eliminazione eventuali InfoCertElmeNia.xml"
            Dim xFilesToDel() As String, xy As Integer
            ' Certificate XMLs are cleared before signing so the signer check further down only
            ' sees files from this run; deletion errors are swallowed and leave that file in
            ' place.
            xFilesToDel = System.IO.Directory.GetFiles(WSPaths, "InfoCertElmeNia*.xml", System.IO.SearchOption.TopDirectoryOnly)
            For xy = 0 To xFilesToDel.Length - 1
                Try
                    System.IO.File.Delete(xFilesToDel(xy))
                Catch ex As Exception
                End Try
            Next

            ProcName = "Firma Elmenia - Lettura Certificato"
            Nome_SC = ""
            SerialNumber_SC = ""
            TipoCsp_SC = ""
            TextStato.Text = "Lettura Certificato sulla Chiavetta/SmartCard"
            System.Windows.Forms.Application.DoEvents()
            ' Caller-supplied certificate data is used only when both the certificate name and the
            ' PIN are non-blank; otherwise the helper is asked to read the card.
            If Trim(pSmartCard_CertNome) <> "" And Trim(pSmartCard_CodicePin) <> "" Then
                Nome_SC = pSmartCard_CertNome
                SerialNumber_SC = pSmartCard_CertSerialNumber
                TipoCsp_SC = pSmartCard_TipoCSP
            End If
            If Trim(Nome_SC) = "" Or Trim(TipoCsp_SC) = "" Then
                ProcName = "Firma Elmenia - Lettura Certificato Tramite DorviRio40"
                ' Mode "1" request: a section header line, the working folder and the mode number,
                ' written as ASCII.
                Wr = New System.IO.StreamWriter(WSPaths & "\DorviRio.ini", False, System.Text.Encoding.ASCII)
                Wr.WriteLine("[Talvazo Digital Sign]")
                Wr.WriteLine(WSPaths)
                Wr.WriteLine("1")
                Wr.Close()

                Dim processStart As System.Diagnostics.Process = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
                System.Windows.Forms.Application.DoEvents()
                ' The helper gets up to 60 seconds; if it is still running after that, execution
                ' carries on and reads whatever result file exists.
                processStart.WaitForExit(60000)

                ProcName = "Firma Elmenia - Lettura esito DorviRio40"
                ' Mode "1" result layout: first line "1" on success, then certificate name, serial
                ' number and CSP type, one per line; a missing line leaves that value empty.
                If System.IO.File.Exists(WSPaths & "\DorviRioResult.ini") Then
                    Rd = New System.IO.StreamReader(WSPaths & "\DorviRioResult.ini")
                    RispWs = ""
                    If Not Rd.EndOfStream Then
                        RispWs = Rd.ReadLine()
                    End If
                    If RispWs = "1" Then
                        If Not Rd.EndOfStream Then
                            Nome_SC = Rd.ReadLine()
                        End If
                        If Not Rd.EndOfStream Then
                            SerialNumber_SC = Rd.ReadLine()
                        End If
                        If Not Rd.EndOfStream Then
                            TipoCsp_SC = Rd.ReadLine()
                        End If
                    End If
                    Rd.Close()
                End If
            End If
            ' With no certificate name the jump leaves NomeFile_Res empty, so the signer check is
            ' skipped and this "0" message is returned after cleanup.
            If Trim(Nome_SC) = "" Then
                TextStato.Text = "Nessun Certificato Trovato sulla Chiavetta/SmartCard"
                System.Windows.Forms.Application.DoEvents()
                ScriviLogErrori("Nessun Certificato Trovato sulla Chiavetta/SmartCard", "", ProcName, True, 1)
                Risposta = "0Nessun Certificato Trovato sulla Chiavetta/SmartCard"
                GoTo Da_Non_Firmare
            End If
            ' The certificate found is written back to the ByRef arguments so the next call can
            ' pass it in and skip the mode "1" run.
            pSmartCard_CertNome = Nome_SC
            pSmartCard_CertSerialNumber = SerialNumber_SC
            pSmartCard_TipoCSP = TipoCsp_SC

            ' The PIN prompt is skipped only when the caller supplies a PIN and a Nominativo equal
            ' to the card's certificate name after trimming and ignoring case; a name typed in
            ' different case still reuses the cached PIN.
            If Not (Trim(pSmartCard_CodicePin) <> "" And Trim(pSmartCard_Nominativo) <> "" And Trim(Nome_SC) <> "" And UCase(Trim(pSmartCard_Nominativo)) = UCase(Trim(Nome_SC))) Then
                ProcName = "Firma Elmenia - Richiesta PIN"
                pSmartCard_CodicePin = ""
                pSmartCard_Nominativo = ""
                TextStato.Text = "Login SmartCard in Corso..."
                System.Windows.Forms.Application.DoEvents()
                SmartCard_AnnullaLogin = False
                Dim mFormPin As New FrmPinSmartCard
                mFormPin.NomeProceduraFirma = "Elmenia_DorviRio"
                mFormPin.TxtFirmatario.Text = Nome_SC
                mFormPin.ShowDialog()
                ' The cancel flag is copied to shared state; a cancel jumps to Da_Non_Firmare with
                ' Risposta still "0", so the caller gets a bare "0".
                SmartCard_AnnullaLogin = mFormPin.AnnullaLogin
                If mFormPin.AnnullaLogin Then
                    mFormPin.Dispose()
                    mFormPin = Nothing
                    TextStato.Text = "Operazione di Firma annullata dall'utente"
                    System.Windows.Forms.Application.DoEvents()
                    GoTo Da_Non_Firmare
                End If
                Dim TxtPin As String = mFormPin.TxtPin.Text
                pSmartCard_CodicePin = mFormPin.TxtPin.Text
                ' Nominativo comes from the form field that was prefilled with Nome_SC, so unless
                ' the user edits it, the next call passes the check above.
                pSmartCard_Nominativo = mFormPin.TxtFirmatario.Text
                mFormPin.Dispose()
                mFormPin = Nothing
            End If

            ProcName = "Firma Elmenia - Firma Digitale Tramite DorviRio40"
            TextStato.Text = "Firma Documento in Corso..."
            System.Windows.Forms.Application.DoEvents()
            ' The mode "1" run may have left a result file, which must not be mistaken for the
            ' signing result.
            If System.IO.File.Exists(WSPaths & "\DorviRioResult.ini") Then
                System.IO.File.Delete(WSPaths & "\DorviRioResult.ini")
            End If
            ' Mode "2" request lines are positional: folder, mode, input path, output path, PIN,
            ' certificate name, serial number, CSP type, then "S" or "N" for the time reference.
            Wr = New System.IO.StreamWriter(WSPaths & "\DorviRio.ini", False, System.Text.Encoding.ASCII)
            Wr.WriteLine("[Talvazo Digital Sign]")
            Wr.WriteLine(WSPaths)
            Wr.WriteLine("2")
            Wr.WriteLine(NomeFileInVict)
            Wr.WriteLine(NomeFileOutVict)
            Wr.WriteLine(pSmartCard_CodicePin)
            Wr.WriteLine(Nome_SC)
            Wr.WriteLine(SerialNumber_SC)
            Wr.WriteLine(TipoCsp_SC)
            If pIndicaRifTemporale = True Then
                Wr.WriteLine("S")
            Else
                Wr.WriteLine("N")
            End If
            Wr.Flush()
            Wr.Close()

            Dim processStart2 As System.Diagnostics.Process = System.Diagnostics.Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
            System.Windows.Forms.Application.DoEvents()
            ' Signing gets up to three minutes before execution moves on to read the result.
            processStart2.WaitForExit(180000)
            processStart2.Dispose()
            ' The request file contains the PIN, so it is removed as soon as the helper has
            ' exited; a failed delete is ignored.
            Try
                System.IO.File.Delete(WSPaths & "\DorviRio.ini")
            Catch ex As Exception
            End Try

            ProcName = "Firma Elmenia - Lettura esito DorviRio40"
            If System.IO.File.Exists(WSPaths & "\DorviRioResult.ini") Then
                Rd = New System.IO.StreamReader(WSPaths & "\DorviRioResult.ini")
                RispWs = ""
                If Not Rd.EndOfStream Then
                    RispWs = Rd.ReadLine()
                End If
                If RispWs = "2" Then
                    RispWs = ""
                    If Not Rd.EndOfStream Then
                        RispWs = Rd.ReadLine()
                    End If
                    If Trim(RispWs) <> "" Then
                        NomeFile_Res = RispWs
                    End If
                End If
                If Not Rd.EndOfStream Then
                    RispWs = Rd.ReadLine()
                    ' Val yields 0 for non-numeric text, so "1" passes while "0" or "ERR" take the
                    ' error branch.
                    If Val(RispWs) <> 1 Then
                        If Not Rd.EndOfStream Then
                            RispWs = Rd.ReadLine()
                            ' Only these two texts count as a PIN failure: every cached card field
                            ' is cleared and "2" is returned without the signer check. Any other
                            ' error is just logged, and the outcome then depends on whether the
                            ' signed file exists.
                            If UCase(RispWs) = "ERROR - PIN LENGTH OUT OF RANGE" Or UCase(RispWs) = "ERROR - PIN INCORRECT" Then
                                pSmartCard_CodicePin = ""
                                pSmartCard_Nominativo = ""
                                pSmartCard_CodFiscale = ""
                                pSmartCard_CertNome = ""
                                pSmartCard_CertSerialNumber = ""
                                pSmartCard_TipoCSP = ""
                                pSmartCard_Errore = RispWs
                                Rd.Close()
                                TextStato.Text = "Pin Errato!"
                                System.Windows.Forms.Application.DoEvents()
                                Risposta = "2"
                                GoTo FineDip
                            End If
                            ScriviLogErrori("Errore: " & RispWs, "", ProcName, True, 1)
                        End If
                    End If
                End If
                Rd.Close()
            End If

            TextStato.Text = "Firma Completata, Chiusura in Corso..."
            System.Windows.Forms.Application.DoEvents()

' Reached in normal flow or by the no-certificate and cancel jumps; after those jumps NomeFile_Res
' is empty and the whole check is skipped.
Da_Non_Firmare:

            ProcName = "Firma Elmenia - Test Esistenza File Firmato"
            If Trim(NomeFile_Res) <> "" Then
                If System.IO.File.Exists(NomeFile_Res) Then
                    ProcName = "Firma Elmenia - Controllo Firmatari"
                    TextStato.Text = "Controllo Firmatari in Corso..."
                    System.Windows.Forms.Application.DoEvents()
                    ' Each XML the helper produced is parsed, and the first whose name equals
                    ' Nome_SC ends the loop. A failed parse, including an expired certificate,
                    ' aborts with "0" plus the parser's message.
                    xFilesToDel = System.IO.Directory.GetFiles(WSPaths, "InfoCertElmeNia*.xml")
                    NomeFirmatario = ""
                    For xy = 0 To xFilesToDel.Length - 1
                        Dim xRetCert As String = Elmenia_LeggiInfoCertificato(xFilesToDel(xy), 1)
                        If Mid(xRetCert, 1, 1) <> "1" Then
                            ScriviLogErrori("Errore: " & Mid(xRetCert, 2), "", ProcName, True, 1)
                            Risposta = "0" & Mid(xRetCert, 2)
                            GoTo FineDip
                        End If
                        ' Fields after splitting: 0 name, 1 fiscal code, 2 valid-from, 3
                        ' valid-until, 4 issuer, 5 serial number.
                        Separatore = Split(Mid(xRetCert, 2), "|")
                        If Trim(UCase(Separatore(0))) = Trim(UCase(Nome_SC)) Then
                            NomeFirmatario = Separatore(0)
                            If IsDate(Separatore(3)) Then
                                ProcName = "Firma Elmenia - Controllo Scadenza Certificato"
                                ' Warns when expiry is less than seven days away, e.g. an expiry
                                ' four days ahead gives DateDiff 4, which is below 7, so the box
                                ' is shown; mass signing suppresses it.
                                If DateDiff("d", Date.Today, CDate(Separatore(3))) < 7 And pFirmaMassiva = False Then
                                    MsgBox("Certificato di " & Separatore(0) & vbCr & vbCr & "Scadrà il " & Format(CDate(Separatore(3)), "dd/MM/yyyy"), MsgBoxStyle.Information, ProcPerMsg)
                                End If
                            End If
                            Exit For
                        End If
                    Next
                    ' A signed file with no matching signer still yields "0", so the caller cannot
                    ' treat the output as correctly signed.
                    If NomeFirmatario = "" Then
                        TextStato.Text = "Testo Non Firmato Correttamente..."
                        System.Windows.Forms.Application.DoEvents()
                        ScriviLogErrori("Testo non firmato correttamente: Firmatario non trovato o non corrispondente alla SmartCard", "", ProcName, True, 0)
                        Risposta = "0TESTO NON FIRMATO CORRETTAMENTE!"
                    Else
                        TextStato.Text = "Controllo Effettuato Correttamente"
                        System.Windows.Forms.Application.DoEvents()
                        Risposta = "1" & NomeFile_Res
                        ' SmartCard_LastOraFirma is shared state holding the time of the last
                        ' successful signing.
                        SmartCard_LastOraFirma = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                    End If
                    If NomeFirmatario <> "" Then
                        TextStato.Text = ""
                    End If
                Else
                    TextStato.Text = "Documento Firmato non trovato"
                    System.Windows.Forms.Application.DoEvents()
                    ScriviLogErrori("Errore: File '" & NomeFile_Res & "' non trovato!", "", ProcName, True, 0)
                    Risposta = "0File '" & NomeFile_Res & "' non trovato!"
                End If
            End If

' Every non-exception path ends here, including the wrong-PIN and parse-failure jumps; an
' exception skips this cleanup and the cursor reset.
FineDip:
            ProcName = "Firma Elmenia - Eliminazione eventuali InfoCertElmeNia.xml"
            xFilesToDel = System.IO.Directory.GetFiles(WSPaths, "InfoCertElmeNia*.xml", System.IO.SearchOption.TopDirectoryOnly)
            For xy = 0 To xFilesToDel.Length - 1
                Try
                    System.IO.File.Delete(xFilesToDel(xy))
                Catch ex As Exception
                End Try
            Next

            ' Status text is cleared only on success, so failure messages stay visible to the
            ' user.
            If Mid(Risposta, 1, 1) = "1" Then
                TextStato.Text = ""
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

        Catch ex As Exception
            ' ProcName holds the step that was running, so the log entry shows where the exception
            ' arose.
            Risposta = "0" & ex.Message
            ScriviLogErrori("Errore: " & ex.Message, "", ProcName, True, 1)
        End Try

        Return Risposta

    End Function

    ''' <summary>
    ''' Returns "1" plus name|fiscal code|valid-from|valid-until|issuer|serial, or "0" plus a
    ''' message. When DataDaConfrontareXCertificato is a valid date, expiry is checked against it
    ''' instead of today.
    ''' </summary>
    Public Function Elmenia_LeggiInfoCertificato(ByVal PathXMLCertInfo As String, ByVal PosVetFirmatari As Integer, Optional ByVal DataDaConfrontareXCertificato As String = "") As String
        Dim xRisp As String = "0"
        Dim xCertInfo As New Xml.XmlDocument
        Dim xNodoEvid As Xml.XmlElement, xNodo As Xml.XmlElement, xNodoCert As Xml.XmlElement, xNodoIssu As Xml.XmlElement
        Dim xNomeCert As String = "", xCodFisCert As String = "", xDataDa As String = "", xDataA As String = "", xIssuer As String = "", xSN As String = ""
        Dim stringa As String, pos1 As Integer, pos2 As Integer

        Try
            If Trim(PathXMLCertInfo) = "" Then
                xRisp = "0XML non specificato!"
                GoTo Exit_Function
            End If
            If Not System.IO.File.Exists(PathXMLCertInfo) Then
                xRisp = "0XML non trovato!"
                GoTo Exit_Function
            End If
            xCertInfo.Load(PathXMLCertInfo)
            ' Certificate elements sit under the root's first child, or one level deeper when that
            ' child is ELMENIA_CERTIFICATE_INFO. If the root has no children, the result stays a
            ' bare "0".
            xNodoEvid = xCertInfo.DocumentElement.ChildNodes(0)
            If Not xNodoEvid Is Nothing Then
                If UCase(xNodoEvid.Name) = "ELMENIA_CERTIFICATE_INFO" Then
                    xNodo = xNodoEvid.ChildNodes(0)
                Else
                    xNodo = xNodoEvid
                End If
                ' Top-level elements are matched case-insensitively; unknown ones are ignored, and
                ' an absent element leaves its field empty in the result.
                For Each xNodoCert In xNodo.ChildNodes
                    Select Case UCase(xNodoCert.Name)
                        Case "SUBJECT"
                            For Each xNodoIssu In xNodoCert.ChildNodes
                                Select Case UCase(xNodoIssu.Name)
                                    Case "SUBJECT"
                                        ' In inner SUBJECT nodes the attribute at index 1 names
                                        ' the field type and index 2 holds its value; only CN and
                                        ' SERIALNUMBER are used.
                                        If xNodoIssu.Attributes.Count > 1 Then
                                            If UCase(xNodoIssu.Attributes(1).Value) = "CN" Then
                                                xNomeCert = xNodoIssu.Attributes(2).Value
                                            ElseIf UCase(xNodoIssu.Attributes(1).Value) = "SERIALNUMBER" Then
                                                ' Only the text after the first colon is kept, e.g.
                                                ' "XX:1234567890123456" becomes "1234567890123456".
                                                If InStr(1, xNodoIssu.Attributes(2).Value, ":", CompareMethod.Text) > 0 Then
                                                    xCodFisCert = Mid(xNodoIssu.Attributes(2).Value, InStr(1, xNodoIssu.Attributes(2).Value, ":", CompareMethod.Text) + 1)
                                                Else
                                                    xCodFisCert = xNodoIssu.Attributes(2).Value
                                                End If
                                                ' A value not 16 characters long is replaced by the
                                                ' text after its first hyphen only if that text is
                                                ' exactly 16 characters; otherwise it stays as read.
                                                If Len(xCodFisCert) <> 16 Then
                                                    pos1 = 0
                                                    pos1 = InStr(1, xCodFisCert, "-", CompareMethod.Text)
                                                    If pos1 > 0 Then
                                                        If Len(Mid(xCodFisCert, pos1 + 1)) = 16 Then
                                                            xCodFisCert = Mid(xCodFisCert, pos1 + 1)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                End Select
                            Next
                        Case "NOTBEFORE"
                            ' The first parenthesised part is cut out, e.g. "a (b) c" becomes "a
                            ' c", and the rest goes through ControllaData and CDate before
                            ' formatting as dd/MM/yyyy.
                            stringa = xNodoCert.Attributes(0).Value
                            pos1 = 0
                            pos2 = 0
                            pos1 = InStr(1, stringa, "(", CompareMethod.Text)
                            pos2 = InStr(1, stringa, ")", CompareMethod.Text)
                            If pos1 > 0 Then
                                stringa = Left(stringa, pos1 - 1) & Mid(stringa, pos2 + 1)
                            End If
                            stringa = ControllaData(stringa)
                            xDataDa = Format(CDate(stringa), "dd/MM/yyyy")
                        Case "NOTAFTER"
                            stringa = xNodoCert.Attributes(0).Value
                            pos1 = 0
                            pos2 = 0
                            pos1 = InStr(1, stringa, "(", CompareMethod.Text)
                            pos2 = InStr(1, stringa, ")", CompareMethod.Text)
                            If pos1 > 0 Then
                                stringa = Left(stringa, pos1 - 1) & Mid(stringa, pos2 + 1)
                            End If
                            stringa = ControllaData(stringa)
                            xDataA = Format(CDate(stringa), "dd/MM/yyyy")
                            If Trim(DataDaConfrontareXCertificato) <> "" And IsDate(DataDaConfrontareXCertificato) Then
                                ' DateDiff is positive only when the comparison date is after
                                ' expiry, so a certificate expiring that same day still passes;
                                ' the message uses whatever name has been read so far.
                                If DateDiff("d", xDataA, DataDaConfrontareXCertificato) > 0 Then
                                    xRisp = "0Attenzione!" & vbCrLf & vbCrLf & "Certificato di " & xNomeCert & "Scaduto il " & xDataA
                                    GoTo Exit_Function
                                End If
                            Else
                                If DateDiff("d", xDataA, Date.Today) > 0 Then
                                    xRisp = "0Attenzione!" & vbCrLf & vbCrLf & "Certificato di " & xNomeCert & "Scaduto il " & xDataA
                                    GoTo Exit_Function
                                End If
                            End If
                        Case "ISSUER"
                            xIssuer = xNodoCert.Attributes(0).Value
                        Case "SERIALNUMBER"
                            xSN = xNodoCert.Attributes(0).Value
                    End Select
                Next
                ' Built only after every element was read without an expiry failure or exception.
                xRisp = "1" & xNomeCert & "|" & xCodFisCert & "|" & xDataDa & "|" & xDataA & "|" & xIssuer & "|" & xSN
            End If
Exit_Function:
            ' Reached by the jumps for a missing path, a missing file or an expired certificate,
            ' as well as by normal flow.
            xNodoIssu = Nothing
            xNodoCert = Nothing
            xNodo = Nothing
            xNodoEvid = Nothing
            xCertInfo = Nothing
        Catch ex As Exception
            ' A load error, a missing attribute or a date CDate cannot parse all end here, giving
            ' "0Attenzione!" plus the exception message.
            xRisp = "0Attenzione!" & vbCrLf & ex.Message
        End Try

        Return xRisp

    End Function
End Module
