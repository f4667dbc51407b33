' Signs a file with a smart-card certificate by driving the external DorviRio40.exe through INI
' files in the client's DorviRio folder, then checks the signers of the file it produces.
' DigitalSign_FirmaFile can run the helper twice: request code 41 reads the certificate name,
' serial number and CSP type, and request code 42 signs. Each request is written to DorviRio.ini
' and answered in DorviRioResult.ini. Certificate data and PIN travel through ByRef parameters, so
' a caller signing many files in a row can pass them back in and skip both the card read and the
' PIN prompt. Module-level SmartCard_AnnullaLogin and SmartCard_LastOraFirma record a cancelled
' login and the time of the last successful signature.
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Imports System.Diagnostics
Imports System.Net.Mail
Imports System.Reflection.Assembly

Imports GartevexCrypt.GartevexCommon

Partial Module ModPeldeRel

    ''' <summary>Funzione per Firma Digitale su SmartCard</summary>
    Function DigitalSign_FirmaFile(ByVal MioNomeFileIn As String, ByVal MioNomeFileOut As String, ByVal Criptare As Boolean, ByVal TextStato As Object, Optional ByVal pFirmaMassiva As Boolean = False, Optional ByRef pSmartCard_CodicePin As String = "", Optional ByRef pSmartCard_Nominativo As String = "", Optional ByVal pIndicaRifTemporale As Boolean = False, Optional ByRef pSmartCard_CodFiscale As String = "", Optional ByRef pSmartCard_Errore As String = "", Optional ByRef pSmartCard_CertNome As String = "", Optional ByRef pSmartCard_CertSerialNumber As String = "", Optional ByRef pSmartCard_TipoCSP As String = "") As String

        ' Return code: a first character of "1" means signed and is followed by the signed file's
        ' path, "2" means the card rejected the PIN, and "0" means failure, followed by a message
        ' that may be empty.
        Dim MioRitorno As String
        ' Set to a stage label before each step, so the log written by ScriviLogErrori, including
        ' the one in the Catch, names the step that failed.
        Dim MioErrore As String = ""


        '-- DICHIARAZIONE DELLE COMPONENTI DA ACCEDERE IN MODALITA' LATE
        Dim SmartCard_CertNome, SmartCard_TipoCSP, SmartCard_CertSerialNumber As String

        Dim PathDorviRioCrypt As String
        ' Stays empty unless the signing pass answers with code 42 and a path; while it is empty,
        ' the final signer check is skipped.
        Dim sFileFirmato As String = ""
        Try

            ' Cleared so that an error text from an earlier call in a batch does not survive into
            ' this one.
            pSmartCard_Errore = ""
            MioRitorno = "0"

            ' Module-level flag; only the PIN dialog can set it to True, so callers can tell a
            ' user cancel apart from other failures.
            SmartCard_AnnullaLogin = False

            Dim NomeFileIn, NomeFileOut As String
            NomeFileIn = MioNomeFileIn
            NomeFileOut = MioNomeFileOut

            Cursor.Current = Cursors.Arrow

            '-- CONTROLLO ESISTENZA PERCORSI DEI FILE DA FIRMARE
            MioErrore = "Firma DigitalSign - Controllo Percorsi File da Firmare"
            ' Each guard logs, sets "0" plus a message and uses Exit Try, which jumps straight to
            ' the Return and skips FineFirma.
            If Trim(MioNomeFileIn) = "" Then
                Call ScriviLogErrori("Nome File da Firmare non specificato!", "", MioErrore, True, 1)
                MioRitorno = "0" & "Nome File da Firmare non specificato!"
                Exit Try
            End If

            If IO.File.Exists(MioNomeFileIn) = False Then
                Call ScriviLogErrori("Attenzione! File da Firmare non trovato!", "", MioErrore, True, 1)
                MioRitorno = "0" & "Attenzione!" & Chr(13) & Chr(10) & "File da Firmare non trovato!"
                Exit Try
            End If

            If Trim(MioNomeFileOut) = "" Then
                Call ScriviLogErrori("Nome File Firmato non specificato!", "", MioErrore, True, 1)
                MioRitorno = "0" & "Nome File Firmato non specificato!"
                Exit Try
            End If

            '-- ELIMINAZIONE FILE FIRMATO SE VECCHIO
            If IO.File.Exists(MioNomeFileOut) = True And Trim(UCase(NomeFileOut)) <> Trim(UCase(NomeFileIn)) Then
                ' The old output is removed only when its path differs from the input path
                ' (trimmed, case-insensitive), so signing a file onto itself does not delete the
                ' source.
                IO.File.Delete(MioNomeFileOut)
            End If

            Cursor.Current = Cursors.WaitCursor

            '-- INDICAZIONE PATH DORVIRIO40 E DORVIRIOCRYPT40
            PathDorviRioCrypt = PathSiClient & "\DorviRio"

            '-- CONTROLLO ESISTENZA DORVIRIO40 IN CARTELLA CLIENT
            MioErrore = "Firma DigitalSign - Controllo DorviRio40.exe"
            ' The helper is expected in PathSiClient\DorviRio; without it, neither the certificate
            ' read nor the signing can run.
            If IO.File.Exists(PathDorviRioCrypt & "\" & "DorviRio40.exe") = False Then
                Call ScriviLogErrori("'" & PathDorviRioCrypt & "\" & "DorviRio40.exe' non trovato!", "", MioErrore, True, 1)
                MioRitorno = "0" & "Attenzione!" & Chr(13) & Chr(10) & "DorviRio40 non trovato!"
                Exit Try
            End If

            '-- ELIMINAZIONE EVENTUALI VECCHI DORVIRIORESULT.INI PER LE SUCCESSIVE OPERAZIONI
            MioErrore = "Firma DigitalSign - Eliminazione eventuali DorviRioResult.ini"
            ' A leftover result file would otherwise be read as this run's answer if the helper
            ' writes nothing or times out.
            If IO.File.Exists(PathDorviRioCrypt & "\" & "DorviRioResult.ini") = True Then
                IO.File.Delete(PathDorviRioCrypt & "\" & "DorviRioResult.ini")
            End If

            '-- LETTURA CERTIFICATO DA CHIAVETTA
            MioErrore = "Firma DigitalSign - Lettura Certificato"
            ' Cleared so that only the cached ByRef values or the helper's answer can fill them.
            SmartCard_CertNome = ""
            SmartCard_TipoCSP = ""
            SmartCard_CertSerialNumber = ""

            ' TextStato is late-bound, so any object with a writable Text property works; DoEvents
            ' lets the form repaint while this method blocks.
            TextStato.Text = "Lettura Certificato sulla Chiavetta/SmartCard"
            Application.DoEvents()

            '-- SE IL CERTIFICATO E' GIA' NOTO NON LO LEGGE SULLA CHIAVETTA
            If Trim(pSmartCard_CertNome) <> "" And Trim(pSmartCard_CodicePin) <> "" Then
                ' Cached values are reused only when both the certificate name and the PIN were
                ' supplied. If the cached CSP type is empty, the check below still re-reads the
                ' card; for example, name "X", PIN given and TipoCSP "" triggers a new read.
                SmartCard_CertNome = pSmartCard_CertNome
                SmartCard_CertSerialNumber = pSmartCard_CertSerialNumber
                SmartCard_TipoCSP = pSmartCard_TipoCSP
            End If

            '---- Modificata Condizione per consentire la lettura del certificato
            '---- se al primo giro nn è stata trovata nessuna chiavetta
            If Trim(SmartCard_CertNome) = "" Or Trim(SmartCard_TipoCSP) = "" Then
                '-- LETTURA CERTIFICATO TRAMITE DORVIRIO40
                MioErrore = "Firma DigitalSign - Lettura Certificato Tramite DorviRio40"

                '-- CREAZIONE FILE DORVIRIO.INI PER DORVIRIO40
                Dim FileIniStr As StreamWriter
                Dim FileIniStrRead As StreamReader

                ' Request layout: section header, working folder, request code. False overwrites
                ' any previous request file.
                FileIniStr = New StreamWriter(PathDorviRioCrypt & "\" & "DorviRio.ini", False, System.Text.Encoding.ASCII)
                FileIniStr.WriteLine("[Talvazo Digital Sign]")
                FileIniStr.WriteLine(PathDorviRioCrypt)
                FileIniStr.WriteLine("41")
                FileIniStr.Close()

                '-- LANCIO DORVIRIO40 PER LETTURA CHIAVETTA
                Dim ApriDorviRio As Process = Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
                Application.DoEvents()
                ' Waits at most 60 seconds. If the helper is still running, execution continues
                ' and reads whatever result exists; with no result, the certificate name stays
                ' empty and the "no certificate" branch follows.
                ApriDorviRio.WaitForExit(60000)

                '-- LETTURA ESITO OPERAZIONE IN DORVIRIORESULT.INI
                MioErrore = "Firma DigitalSign - Lettura esito DorviRio40"
                If IO.File.Exists(PathDorviRioCrypt & "\" & "DorviRioResult.ini") = True Then
                    FileIniStrRead = New StreamReader(PathDorviRioCrypt & "\" & "DorviRioResult.ini")
                    Dim Prova As String = ""

                    If Not FileIniStrRead.EndOfStream Then
                        Prova = FileIniStrRead.ReadLine()
                    End If

                    ' The result must echo code 41. Its next three lines are name, serial number
                    ' and CSP type in that order, and a missing line leaves that value empty.
                    If Prova = "41" Then
                        If Not FileIniStrRead.EndOfStream Then
                            SmartCard_CertNome = FileIniStrRead.ReadLine()
                        End If
                        If Not FileIniStrRead.EndOfStream Then
                            SmartCard_CertSerialNumber = FileIniStrRead.ReadLine()
                        End If
                        If Not FileIniStrRead.EndOfStream Then
                            SmartCard_TipoCSP = FileIniStrRead.ReadLine()
                        End If
                    End If

                    FileIniStrRead.Close()
                End If
            End If

            '-- CONTROLLO CHE SIANO STATI LETTI I DATI DEL CERTIFICATO
            '-- E RICHIESTA DEL PIN
            If Trim(SmartCard_CertNome) = "" Then
                ' With no certificate name the signing branch is skipped; flow reaches
                ' ControlloFileFirmato with sFileFirmato empty, so this "0" message is the final
                ' result.
                TextStato.Text = "Nessun Certificato Trovato sulla Chiavetta/SmartCard"
                Application.DoEvents()
                Call ScriviLogErrori("Nessun Certificato Trovato sulla Chiavetta/SmartCard", "", MioErrore, True, 1)
                MioRitorno = "0" & "Nessun Certificato Trovato sulla Chiavetta/SmartCard"
            Else

                ' Written back so the caller can pass them into the next call and avoid another
                ' card read.
                pSmartCard_CertNome = SmartCard_CertNome
                pSmartCard_CertSerialNumber = SmartCard_CertSerialNumber
                pSmartCard_TipoCSP = SmartCard_TipoCSP

                '-- SE IL PIN E' GIA' NOTO NON LO RICHIEDE
                If Not (Trim(pSmartCard_CodicePin) <> "" And Trim(pSmartCard_Nominativo) <> "" And Trim(SmartCard_CertNome) <> "" And UCase(Trim(pSmartCard_Nominativo)) = UCase(Trim(SmartCard_CertNome))) Then

                    '-- RICHIESTA DEL CODICE PIN DI ACCESSO ALLA CHIAVETTA
                    MioErrore = "Firma DigitalSign - Richiesta PIN"
                    ' Reached unless the caller supplied a PIN and a signer name equal to the
                    ' certificate name (trimmed, case-insensitive). Clearing first means a cancel
                    ' leaves no old PIN behind.
                    pSmartCard_CodicePin = ""
                    pSmartCard_Nominativo = ""

                    TextStato.Text = "Login SmartCard in Corso..."
                    Application.DoEvents()

                    SmartCard_AnnullaLogin = False

                    '-- IN CASO DI FIRMA MASSIVA L'UTENTE INSERISCE IL PIN DI FIRMA UNA VOLTA E
                    '-- LO USA PER TUTTI I DOCUMENTI. QUI NON DEVE RICHIEDERLO AD OGNI CICLO.
                    Dim FrmPin As New FrmPinSmartCard
                    FrmPin.NomeProceduraFirma = "DigitalSign"
                    FrmPin.TxtFirmatario.Text = SmartCard_CertNome
                    ' Modal dialog; this call blocks until the user confirms or cancels.
                    FrmPin.ShowDialog()

                    ' Exposed through the module flag so a batch caller can stop after a cancel.
                    SmartCard_AnnullaLogin = FrmPin.AnnullaLogin

                    If FrmPin.AnnullaLogin = True Then
                        FrmPin.Dispose()
                        FrmPin = Nothing
                        TextStato.Text = "Operazione di Firma annullata dall'utente"
                        Application.DoEvents()
                        ' Skips signing. Since sFileFirmato is still empty, the method returns the
                        ' "0" set at the start, with no message.
                        GoTo ControlloFileFirmato 'Utente Annulla operazione
                    End If

                    '-- MEMORIZZO IL PIN E IL NOMINATIVO IN AREE PRIVATE
                    Dim MioPIN As String = FrmPin.TxtPin.Text
                    ' Kept in the ByRef parameters for reuse. The signer name comes from the
                    ' dialog box that was prefilled with the certificate name, so the next call
                    ' skips the prompt unless the user edited that box.
                    pSmartCard_CodicePin = FrmPin.TxtPin.Text
                    pSmartCard_Nominativo = FrmPin.TxtFirmatario.Text

                    FrmPin.Dispose()
                    FrmPin = Nothing

                End If

                MioErrore = "Firma DigitalSign - Firma Digitale Tramite DorviRio40"
                TextStato.Text = "Firma Documento in Corso..."
                Application.DoEvents()

                '-- CREAZIONE FILE DORVIRIO.INI PER DORVIRIO40
                Dim FileIniStr As StreamWriter
                Dim FileIniStrRead As StreamReader

                ' Request 42 layout: header, folder, code, input path, output path, PIN,
                ' certificate name, serial number, CSP type, then an S/N flag for the time
                ' reference.
                FileIniStr = New StreamWriter(PathDorviRioCrypt & "\" & "DorviRio.ini", False, System.Text.Encoding.ASCII)
                FileIniStr.WriteLine("[Talvazo Digital Sign]")
                FileIniStr.WriteLine(PathDorviRioCrypt)
                FileIniStr.WriteLine("42")
                FileIniStr.WriteLine(NomeFileIn)
                FileIniStr.WriteLine(NomeFileOut)
                FileIniStr.WriteLine(pSmartCard_CodicePin)
                FileIniStr.WriteLine(SmartCard_CertNome)
                FileIniStr.WriteLine(SmartCard_CertSerialNumber)
                FileIniStr.WriteLine(SmartCard_TipoCSP)
                '-- Indica se è richiesto anche il Riferimento Temporale
                If pIndicaRifTemporale = True Then
                    'Indica che legge le opzioni dal file ini
                    FileIniStr.WriteLine("S")
                Else
                    'Indica che le opzioni sono di default
                    FileIniStr.WriteLine("N")
                End If

                ' Flushed and closed before launching, so the helper reads the complete request.
                FileIniStr.Flush()
                FileIniStr.Close()

                '-- LANCIO DORVIRIO40 PER FIRMA DEL DOCUMENTO
                Try
                    ' The Finally deletes the INI containing the PIN even if Process.Start or the
                    ' wait throws; the exception then reaches the outer Catch.
                    Dim ApriDorviRio As Process = Process.Start(IO.Path.Combine(PathSiClient, "DorviRio", "DorviRio40.exe"))
                    Application.DoEvents()
                    ' Waits at most three minutes; on timeout, execution goes on to read the
                    ' result file regardless.
                    ApriDorviRio.WaitForExit(180000)
                    ApriDorviRio.Dispose()
                Finally
                    '-- ELIMINAZIONE DORVIRIO.INI CONTENENTE IL PIN
                    If IO.File.Exists(PathDorviRioCrypt & "\" & "DorviRio.ini") = True Then
                        IO.File.Delete(PathDorviRioCrypt & "\" & "DorviRio.ini")
                    End If
                End Try

                '-- LETTURA ESITO OPERAZIONE IN DORVIRIORESULT.INI
                MioErrore = "Firma DigitalSign - Lettura esito DorviRio40"
                ' Result layout: code 42, signed file path, numeric status (1 = success), then
                ' error text.
                If IO.File.Exists(PathDorviRioCrypt & "\" & "DorviRioResult.ini") = True Then
                    FileIniStrRead = New StreamReader(PathDorviRioCrypt & "\" & "DorviRioResult.ini")
                    Dim Prova As String
                    Prova = ""
                    If FileIniStrRead.EndOfStream = False Then
                        Prova = FileIniStrRead.ReadLine()
                    End If
                    If Prova = "42" Then
                        Prova = ""
                        If FileIniStrRead.EndOfStream = False Then
                            Prova = FileIniStrRead.ReadLine()
                        End If
                        ' A blank path leaves sFileFirmato empty, so no signer check follows.
                        If Trim(Prova) <> "" Then
                            sFileFirmato = Prova
                        End If
                    End If
                    '-- Modificata per consentire la firma massiva anche dopo che è 
                    '-- stato trovato il primo errore (documento non firmato o file non trovato) 
                    If FileIniStrRead.EndOfStream = False Then
                        ' The status line is read even when the code was not 42, so each failure
                        ' in a batch is reported with the helper's own text.
                        Prova = FileIniStrRead.ReadLine()

                        ' Val of a non-numeric or empty line is 0, so such a status counts as
                        ' failure. If no error line follows, nothing is set here and flow
                        ' continues to the signer check.
                        If Val(Prova) <> 1 Then
                            If FileIniStrRead.EndOfStream = False Then
                                Prova = FileIniStrRead.ReadLine()
                                ' Mid compares only the first 56 characters of the trimmed text,
                                ' so the Italian password message still matches when more text
                                ' follows it.
                                If UCase(Prova) = "ERROR - PIN LENGTH OUT OF RANGE" Or UCase(Prova) = "ERROR - PIN INCORRECT" Or _
                                   UCase(Mid(Trim(Prova), 1, 56)) = "PASSWORD NON VALIDA PER IL DISPOSITIVO DI FIRMA INSERITO" Then
                                    '-- RIPRISTINO I DATI IN CASO DI PIN ERRATO
                                    pSmartCard_CodicePin = ""
                                    ' Clearing every cached value forces the next call to read the
                                    ' card again and show the PIN dialog.
                                    pSmartCard_Nominativo = ""
                                    pSmartCard_CodFiscale = ""
                                    pSmartCard_CertNome = ""
                                    pSmartCard_CertSerialNumber = ""
                                    pSmartCard_TipoCSP = ""
                                    '-- MESSAGGIO DI ERRORE DA UTILIZZARE IN AMBITO FIRMA MASSIVA
                                    pSmartCard_Errore = Prova
                                    ' The reader is closed on each exit path because GoTo skips
                                    ' the Close at the end of this block.
                                    FileIniStrRead.Close()

                                    TextStato.Text = "Pin Errato!"
                                    Application.DoEvents()
                                    ' A distinct "2" lets a batch caller tell a wrong PIN from
                                    ' other failures; GoTo FineFirma skips the signer check.
                                    MioRitorno = "2"
                                    GoTo FineFirma
                                End If

                                FileIniStrRead.Close()

                                TextStato.Text = "Errore durante l'operazione di Firma"
                                Application.DoEvents()
                                Call ScriviLogErrori("Errore: " & Prova, "", MioErrore, True, 1)
                                ' Any other helper error becomes "0" plus the helper's text.
                                MioRitorno = "0" & Prova
                                GoTo FineFirma
                            End If
                        End If
                    End If
                    FileIniStrRead.Close()
                End If

                ' Also reached when the result file is missing or has no status line; whether
                ' signing really succeeded is decided by the signer check.
                TextStato.Text = "Firma Completata, Chiusura in Corso..."
                Application.DoEvents()

            End If

' Also the target of the cancel jump and the end of the "no certificate" path.
ControlloFileFirmato:
            '-- TEST ESISTENZA FILE FIRMATO
            MioErrore = "Firma DigitalSign - Test Esistenza File Firmato"
            ' When empty, MioRitorno keeps whatever an earlier step set.
            If Trim(sFileFirmato) <> "" Then
                If IO.File.Exists(sFileFirmato) = True Then

                    '-- CONTROLLO FIRMATARI DEL DOCUMENTO
                    MioErrore = "Firma DigitalSign - Controllo Firmatari"
                    TextStato.Text = "Controllo Firmatari in Corso..."
                    Application.DoEvents()

                    Cursor.Current = Cursors.WaitCursor

                    ' LeggiFirmatariFile answers "1" followed by signer entries joined by "§",
                    ' each with fields separated by "|"; any other first character means error,
                    ' with the message after it.
                    Dim Firmatari As String = LeggiFirmatariFile(sFileFirmato, "")
                    Dim CodiceFiscaleFirmatarioLetto As String = ""
                    Dim i As Integer

                    If Mid(Firmatari, 1, 1) <> "1" Then
                        Call ScriviLogErrori("Errore: " & Mid(Firmatari, 2), "", MioErrore, True, 1)
                        MioRitorno = "0" & Mid(Firmatari, 2)
                    Else
                        Dim StrFirmatari() As String
                        ' For example, "1A|x§B|y" splits into "A|x" and "B|y".
                        StrFirmatari = Split(Mid(Firmatari, 2), "§")

                        ' Temporary: both branches below overwrite it.
                        MioRitorno = StrFirmatari.Length

                        For i = 0 To StrFirmatari.Length - 1
                            If Trim(StrFirmatari(i)) <> "" Then
                                ' Only the first non-blank entry is used, taking its field before
                                ' the first "|"; for "A|x" that is "A".
                                CodiceFiscaleFirmatarioLetto = StrFirmatari(i).Split("|")(0)
                                Exit For
                            End If

                        Next

                        Cursor.Current = Cursors.Arrow

                        ' Empty when every entry is blank; for example, an answer of just "1"
                        ' splits into one empty entry.
                        If CodiceFiscaleFirmatarioLetto = "" Then
                            TextStato.Text = "Testo Non Firmato Correttamente..."
                            Application.DoEvents()
                            '-- FIRMA FALLITA
                            Call ScriviLogErrori("Testo non firmato correttamente: Firmatario non trovato o non corrispondente alla SmartCard", "", MioErrore & " CertNome: " & SmartCard_CertNome & " - " & Firmatari & " - ", True, 0)

                            MioRitorno = "0" & "TESTO NON FIRMATO CORRETTAMENTE!"
                        Else

                            TextStato.Text = "Controllo Effettuato Correttamente"
                            Application.DoEvents()

                            ' Success: "1" followed by the path the helper reported, which callers
                            ' can read with Mid(result, 2).
                            MioRitorno = "1" & sFileFirmato

                            ' Stored as text in day/month/year 24-hour form.
                            SmartCard_LastOraFirma = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                        End If

                        If CodiceFiscaleFirmatarioLetto <> "" Then TextStato.Text = ""

                    End If

                    '-- FINE CONTROLLO FIRMATARI

                Else
                    TextStato.Text = "Documento Firmato non trovato"
                    Application.DoEvents()
                    Call ScriviLogErrori("Errore: File '" & sFileFirmato & "' non trovato!", "", MioErrore, True, 0)
                    MioRitorno = "0" & "File '" & sFileFirmato & "' non trovato!"
                End If

            End If

FineFirma:
            ' On success the status box is left empty for the caller.
            If Mid(MioRitorno, 1, 1) = "1" Then TextStato.Text = ""

            Cursor.Current = Cursors.Arrow

        Catch ex As Exception
            ' Any exception, including file I/O or a late-bound Text failure, becomes "0" plus its
            ' message and is logged under the current stage label.
            MioRitorno = "0" & ex.Message
            Call ScriviLogErrori("Errore: " & ex.Message, "", MioErrore, True, 1)
        End Try

        ' Exit Try paths arrive here directly, without the cursor reset done at FineFirma.
        Return MioRitorno

    End Function


End Module
