Public Class FrmInfo

    'VARIABILI PER COMMUNICAZIONE ESTERNA
    Private CommandDiLancio As String
    ''' <summary>
    ''' Raw text read from the current connection, trimmed down to the part that is handed to
    ''' DecriptaStringaParametri; it is reset at the start of each handled connection.
    ''' </summary>
    Private StringaArrivo As String
    ''' <summary>
    ''' Listener bound to the loopback address on PortaNum; it is created in StartAttesa and polled,
    ''' never blocked on, by TmrAttesa_Tick.
    ''' </summary>
    Private Server As System.Net.Sockets.TcpListener = Nothing
    ''' <summary>
    ''' While False, closing the form only hides it to the tray; Esci and the update path set it to
    ''' True so the close really goes through.
    ''' </summary>
    Private ChiudiTutto As Boolean = False
    ''' <summary>
    ''' Guard raised while code sets checkboxes, so their CheckedChanged handlers return at once
    ''' instead of creating or deleting shortcuts or probing the DigitalSign installation.
    ''' </summary>
    Private NoEvento As Boolean
    ''' <summary>
    ''' Becomes True after the first DigitalSign check, so that check runs at most once per session,
    ''' whether it starts from the test button or from ticking the checkbox.
    ''' </summary>
    Private TestDigitalSign As Boolean = False
    ''' <summary>
    ''' Set when the details panel is first shown; from then on every hide-on-close writes the
    ''' signing choices, even if the user changed nothing.
    ''' </summary>
    Private SalvaSpunte As Boolean = False

    '====================================================================================
    '   LOAD FORM
    '====================================================================================
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Either hides to the tray and may save settings, or, when a real exit was requested,
        ' first tries to close FrmMain.
        Try
            ' Cancelling the close keeps the form instance, together with its listener and timer,
            ' alive in the background.
            If ChiudiTutto = False Then
                e.Cancel = True
                Me.Hide()

                ' Each checkbox is mapped to a code, 1 for checked and 2 for unchecked, and also
                ' updates the matching global flag. For example, with only DigitalSign ticked the
                ' call becomes ScriviMetodoFirma(1, 2, 2, pin).
                If SalvaSpunte = True Then
                    Dim CodUsoCrittografia As Integer = 0
                    Dim CodUsoTimbro As Integer = 0
                    Dim CodUsoWindows As Integer = 0
                    Dim DescrittoreSpunte As String = ""

                    If CKDigitalSign.Checked = True Then
                        CodUsoCrittografia = 1
                        FirmaConDigitalSign = True
                        DescrittoreSpunte &= ", DigitalSign: SI"
                    Else
                        CodUsoCrittografia = 2
                        FirmaConDigitalSign = False
                        DescrittoreSpunte &= ", DigitalSign: NO"
                    End If

                    If CKElmenia.Checked = True Then
                        CodUsoTimbro = 1
                        FirmaConElmeNia = True
                        DescrittoreSpunte &= ", ElmeNia: SI"
                    Else
                        CodUsoTimbro = 2
                        FirmaConElmeNia = False
                        DescrittoreSpunte &= ", ElmeNia: NO"
                    End If

                    If CKWindows.Checked = True Then
                        CodUsoWindows = 1
                        FirmaConWindows = True
                        DescrittoreSpunte &= ", Windows: SI"
                    Else
                        CodUsoWindows = 2
                        FirmaConWindows = False
                        DescrittoreSpunte &= ", Windows: NO"
                    End If

                    ' The PIN choice is stored straight from the checkbox, which is forced to
                    ' unchecked whenever neither DigitalSign nor Elmenia is ticked.
                    SmartCard_MemorizzaPin = CKRicordaPin.Checked
                    If CKRicordaPin.Checked = True Then
                        DescrittoreSpunte &= ", PIN: SI"
                    Else
                        DescrittoreSpunte &= ", PIN: NO"
                    End If

                    ' Mid from position 2 drops only the leading comma. For example, ",
                    ' DigitalSign: SI, ElmeNia: NO" is logged as " DigitalSign: SI, ElmeNia: NO".
                    ScriviLogErrori("Scrittura Impostazioni Firma: " & Mid(DescrittoreSpunte, 2), "", "ChiusuraFrmDettagli-SalvataggioFileIni", True, 1)
                    ' Persists the three codes and the PIN flag; LeggiMetodoFirma reads them back
                    ' at startup.
                    ScriviMetodoFirma(CodUsoCrittografia, CodUsoTimbro, CodUsoWindows, SmartCard_MemorizzaPin)
                End If

            Else
                ' On a real exit the main form gets a chance to close first; if it is still open
                ' afterwards, because its own close was cancelled, this close is cancelled too so
                ' the application stays alive.
                If FormGiàAperto("frmmain") = True Then
                    FrmMain.BringToFront()
                    FrmMain.Activate()
                    FrmMain.Close()

                    If FormGiàAperto("frmmain") = True Then
                        e.Cancel = True
                    End If
                End If
            End If

        Catch Err As Exception
            ' Errors are reported but do not undo e.Cancel, so a failure after the hide leaves the
            ' form hidden rather than closed.
            VisualizzaErrori(Me.Name, "FrmMain_FormClosing", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Takes away the minimize button; minimizing is also handled in FrmInfo_Resize by hiding the
    ''' form.
    ''' </summary>
    Private Sub FrmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.MinimizeBox = False

        Catch Err As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the details panel from the current files, paths and global flags, with NoEvento raised
    ''' for the whole run so that setting the checkboxes triggers no side effects.
    ''' </summary>
    Private Sub ControllaSpunte()
        Try
            Dim PathAutoEsecuzione As String
            Dim DataUltimoAgg As String

            NoEvento = True

            LblVersione.Text = "versione " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
            DataUltimoAgg = ""
            Try
                ' The write time of the executable stands in for the update date; if it cannot be
                ' read, the label ends after "aggiornata al " with no date.
                DataUltimoAgg = CDate(IO.File.GetLastWriteTime(Application.StartupPath & "\PeldeRel.exe"))
            Catch Err2 As Exception
            End Try
            ' Converts the date text back into a date and reformats it day first, so the label
            ' does not depend on the regional date format.
            If IsDate(DataUltimoAgg) Then DataUltimoAgg = Format(CDate(DataUltimoAgg), "dd/MM/yyyy")
            LblDataAgg.Text = "aggiornata al " & DataUltimoAgg

            TxtPathExe.Text = Application.StartupPath
            TxtPathSiClient.Text = PathSiClient

            'Controllo se è presente in esecuzione automatica
            CkEsecuzioneAutomatica.Checked = False

            CkDesktop.Checked = False

            ' A shortcut in the auto-start folder counts as auto-start being on; an empty folder
            ' path leaves the checkbox off.
            PathAutoEsecuzione = DammiPathEsecuzioneAutomatica()
            If Not PathAutoEsecuzione.Trim = "" Then
                If IO.File.Exists(PathAutoEsecuzione & "\PeldeRel.lnk") = True Then
                    CkEsecuzioneAutomatica.Checked = True
                End If
            End If

            'Controllo se è presente sul Desktop
            If IO.File.Exists(DammiPathDesktop() & "\PeldeRel.lnk") = True Then
                CkDesktop.Checked = True
            End If

            'Controllo se è presente DorviRio nella cartella adeguata per Elmenia e se non c'è lo copio;
            Elmenia_CopiaDorviRioInLocale()

            'Controlli iniziali per firmedigitali VIDEATA

            'DigitalSign
            LblStatoFirma.Text = ""
            CKDigitalSign.Enabled = True
            CmdTestaDigitalSign.Enabled = True
            CKDigitalSign.Text = "Firma con DigitalSign"
            ' These checks only ever tick boxes, based on the global flags loaded by
            ' LeggiMetodoFirma or saved on the last close.
            If FirmaConDigitalSign = True Then
                CKDigitalSign.Checked = True
            End If

            'Elmenia
            If FirmaConElmeNia = True Then
                CKElmenia.Checked = True
            End If

            'Windows
            If FirmaConWindows = True Then
                CKWindows.Checked = True
            End If

            'Ricorda PIN
            If CKDigitalSign.Checked = True Or CKElmenia.Checked = True Then
                CKRicordaPin.Enabled = True
                CKRicordaPin.Checked = SmartCard_MemorizzaPin
            Else
                CKRicordaPin.Enabled = False
                CKRicordaPin.Checked = False
            End If

            ' Events are turned back on only after every control is set, so the user's own clicks
            ' from here on take effect.
            NoEvento = False

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "ControllaSpunte", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Windows Forms calls this on the first Show of the startup form; while no handle exists yet,
    ''' value is forced to False so the application starts hidden in the tray and runs its startup
    ''' work once.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        Try
            If Not Me.IsHandleCreated Then
                ' Creating the handle here means later calls see IsHandleCreated as True and skip
                ' this block, which keeps the listener from being started a second time.
                Me.CreateHandle()
                value = False
                NoEvento = False

                ' Loads PortaNum and the other settings, so it must run before the status label
                ' and StartAttesa read the port.
                CaricaImpostazioniIniziali()

                LblStato.Text = "In Ascolto sulla porta " & PortaNum

                ' When the user accepts the update, ChiudiTutto lets the close go through, and the
                ' method exits before the listener is started.
                If TestNuoviAggiornamenti() = True Then
                    If MsgBox("Nuova Versione di " & Application.ProductName & ".exe" & vbCrLf & vbCrLf & "Effettuare l'Aggiornamento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        LanciaGartevexUpdate()
                        ChiudiTutto = True
                        Me.Close()
                        Exit Sub
                    End If
                End If

                TrayIcon.Text = "In attesa di Comando..."
                TrayIcon.BalloonTipText = "Esecuzione in Background..."
                TrayIcon.ShowBalloonTip(1000)

                ' Loads the signing flags that ControllaSpunte later shows on the panel.
                LeggiMetodoFirma()

                StartAttesa()
            End If
            ' Forwards the possibly forced value, so the form appears only when it is shown later,
            ' for example from the tray menu.
            MyBase.SetVisibleCore(value)

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "SetVisibleCore", 0, "")
        End Try
    End Sub
    Private Sub FrmInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Minimizing hides the form, leaving only the tray icon.
            If Me.WindowState = FormWindowState.Minimized Then Me.Hide()

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "FrmInfo_Resize", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Ritorno records the current step, so a failure names the step it happened in.
    ''' </summary>
    Private Sub StartAttesa()
        Dim Ritorno As String = ""

        Try
            ' Binding only to loopback means just programs on this machine can reach the listener.
            Dim Address As System.Net.IPAddress = System.Net.IPAddress.Parse("127.0.0.1")
            Ritorno = "Creazione TcpListener: IP 127.0.0.1; Porta " & PortaNum
            Server = New System.Net.Sockets.TcpListener(Address, PortaNum)
            Server.ExclusiveAddressUse = True
            Ritorno = "Avvio TcpListener: IP 127.0.0.1; Porta " & PortaNum
            ' The timer starts only once Start has succeeded, so TmrAttesa_Tick never polls a
            ' listener that is not listening.
            Server.Start()
            TmrAttesa.Start()

        Catch ex As Exception
            ' When the legacy Err object reports number 5, the failure is logged, the user is told
            ' the port is busy and the process ends at once; any other error is only reported.
            If Err.Number = 5 Then
                ScriviLogErrori(ex.Message, Err.Number, Ritorno, False, 0)
                MsgBox("ATTENZIONE!" & vbCrLf & "Comunicazione fallita sulla porta " & PortaNum & "." & vbCrLf & "Verificare che la porta sia libera e che il programma '" & Application.ProductName & "' non sia già in uso.", MsgBoxStyle.Critical, Application.ProductName)
                End
            Else
                VisualizzaErrori(Me.Name, "StartAttesa", 0, Ritorno)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Shows the panel and marks the settings to be saved when it is later closed or hidden.
    ''' </summary>
    Private Sub DettagliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DettagliToolStripMenuItem.Click
        Try
            Me.Show()
            SalvaSpunte = True
            ControllaSpunte()

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "DettagliToolStripMenuItem_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Setting ChiudiTutto first makes FrmMain_FormClosing let the close through instead of hiding
    ''' the form.
    ''' </summary>
    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Try
            ChiudiTutto = True
            Me.Close()

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "EsciToolStripMenuItem_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Handles at most one pending connection per tick: it reads the request, decodes it, writes
    ''' back an HTML result page and then opens the form the decoded command names. Pending returns
    ''' at once, so the UI thread never blocks waiting for a client, and the timer is stopped until
    ''' the connection is finished so ticks never overlap.
    ''' </summary>
    Private Sub TmrAttesa_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrAttesa.Tick
        Dim TCC As System.Net.Sockets.TcpClient
        Dim NS As System.Net.Sockets.NetworkStream
        Dim Buffer(1024) As Byte
        Dim Msg() As Byte
        Dim ComandoRicevuto As String
        Dim n As Integer
        Dim cnt As Integer
        Dim CampiComando() As String
        Dim msgEsito As String
        Dim Ritorno As String = ""
        Dim StringaRicevuta As String = ""
        ' A new instance is built on every tick but is shown only for a FIRMAMASSIVA command;
        ' otherwise it is discarded at the end.
        Dim FormTestiBase As New frmFirmaEsterna

        Try
            If Server.Pending = True Then
                TmrAttesa.Stop()

                Ritorno = "Impostazione oggetto TcpClient"
                TCC = Server.AcceptTcpClient

                StringaArrivo = Nothing

                Ritorno = "Lettura stringa in arrivo"
                NS = TCC.GetStream
                ' A client that sends nothing makes the read time out after 5 seconds; n is then 0
                ' and the loop below is skipped, so an empty string is decoded.
                NS.ReadTimeout = 5000
                Try
                    n = NS.Read(Buffer, 0, Buffer.Length)
                Catch Err1 As Exception
                    n = 0
                End Try

                StringaArrivo = ""
                Do While n > 0
                    StringaArrivo += System.Text.Encoding.ASCII.GetString(Buffer, 0, n)
                    ' A "GET " request is read until the blank line that ends its headers, so one
                    ' split over several segments is read in several passes. Any other request
                    ' ends at the first read shorter than the 1025-byte block.
                    If InStr(StringaArrivo, vbCrLf & vbCrLf) > 0 Then Exit Do
                    If n < Buffer.Length AndAlso UCase(Mid(StringaArrivo, 1, 4)) <> "GET " Then Exit Do
                    Try
                        n = NS.Read(Buffer, 0, Buffer.Length)
                    Catch Err1 As Exception
                        n = 0
                    End Try
                Loop

                StringaRicevuta = StringaArrivo

                'Formatto la stringa di arrivo eliminando eventuali caratteri aggiuntivi
                cnt = InStr(UCase(StringaArrivo), " HTTP/", CompareMethod.Binary)
                If cnt > 0 Then
                    StringaArrivo = Mid(StringaArrivo, 1, cnt)
                End If

                If Mid(UCase(StringaArrivo), 1, 5) = "GET /" Then
                    StringaArrivo = Mid(StringaArrivo, 6)
                End If


                Ritorno = "Decriptazione stringa ricevuta: " & StringaArrivo
                ' The decoded result starts with a status digit: 1 means valid, followed by the
                ' parameters, and anything else means failure, followed by the message.
                ComandoRicevuto = DecriptaStringaParametri(StringaArrivo)

                Ritorno = "Creazione stringa in risposta al chiamante"
                ' The page is sent as ASCII, which is why the Italian accented letter is written
                ' as the entity &ograve; rather than as a raw character.
                msgEsito = ""
                msgEsito += "<html>"
                msgEsito += "   <head runat='server'>"
                msgEsito += "      <title>Risposta WebClient</title>"
                msgEsito += "   </head>"
                msgEsito += "   <body>"
                msgEsito += "      <form id='form1' runat='server'>"
                ' On success the page carries a script that tries to close its own browser window
                ' after 10 seconds.
                If Val(Mid(ComandoRicevuto, 1, 1)) = 1 Then
                    msgEsito += "         <script language='JavaScript'>"
                    msgEsito += "            var myTimer;"
                    msgEsito += "            function ImpostaTimer() {"
                    msgEsito += "               myTimer = setTimeout(Chiudi, 10000);"
                    msgEsito += "            }"
                    msgEsito += "            function Chiudi() {"
                    msgEsito += "               window.opener=self;"
                    msgEsito += "               window.close();"
                    msgEsito += "            }"
                    msgEsito += "            window.onload = ImpostaTimer();"
                    msgEsito += "         </script>"
                End If
                msgEsito += "         <div>"
                If Val(Mid(ComandoRicevuto, 1, 1)) = 1 Then
                    msgEsito += "            <p style='font-weight: bold; font-family: Verdana, Arial, " & Chr(34) & "Arial Black" & Chr(34) & "; font-size: 12px; color: #01C12E'>COMUNICAZIONE OK: Apertura Documento in Corso, questa videata pu&ograve; essere tranquillamente chiusa</p>"
                Else
                    ' On failure the decoded error text goes into the page as it is.
                    msgEsito += "            <p style='font-weight: bold; font-family: Verdana, Arial, " & Chr(34) & "Arial Black" & Chr(34) & "; font-size: 12px; color: red'>COMUNICAZIONE FALLITA: " & Mid(ComandoRicevuto, 2) & "</p>"
                End If
                msgEsito += "         </div>"
                ' The hidden field Esito (1 for success, 2 for failure) gives the caller a fixed
                ' value to read instead of parsing the message text.
                If Val(Mid(ComandoRicevuto, 1, 1)) = 1 Then
                    msgEsito += "         <input id='Esito' type='hidden' value='1' />"
                Else
                    msgEsito += "         <input id='Esito' type='hidden' value='2' />"
                End If
                msgEsito += "      </form>"
                msgEsito += "   </body>"
                msgEsito += "</html>"

                Ritorno = "Invio risposta al chiamante"
                ' The response is written and the stream closed before any form opens, so the
                ' caller gets its answer even if a modal message box follows.
                Msg = System.Text.Encoding.ASCII.GetBytes(msgEsito)
                NS.WriteTimeout = 5000
                Try
                    NS.Write(Msg, 0, Msg.Length)
                Catch Err1 As Exception
                    ScriviLogErrori(Err1.Message, Err.Number, Ritorno, False, 0)
                End Try
                NS.Close()

                Ritorno = "Controllo Parametri Ricevuti"
                If Val(Mid(ComandoRicevuto, 1, 1)) = 1 Then

                    ' Field 2 of the semicolon-separated parameters picks the target form, so at
                    ' least three fields are needed. With fewer, the index fails and the error
                    ' goes to the outer Catch.
                    CampiComando = Split(Mid(ComandoRicevuto, 2), ";")

                    ' Both text-management commands go to FrmTestiBase, which receives the whole
                    ' parameter string; an already open form is only brought forward with the new
                    ' parameters set.
                    If Trim(UCase(CampiComando(2))) = "GESTIONETESTIBASE" Or Trim(UCase(CampiComando(2))) = "GESTIONETESTOBASESINGOLO" Then
                        FrmTestiBase.Parametri = Mid(ComandoRicevuto, 2)
                        If FormGiàAperto("FrmTestiBase") = False Then
                            FrmTestiBase.Show()
                        Else
                            FrmTestiBase.BringToFront()
                            FrmTestiBase.Activate()
                        End If

                    ElseIf Trim(UCase(CampiComando(2))) = "FIRMAMASSIVA" Then
                        ' Only one bulk-signing session may be open at a time: a second request is
                        ' refused and the existing frmFirmaEsterna window is brought to the front.
                        If FormGiàAperto("FrmFirmaEsterna") = False Then
                            FormTestiBase.Parametri = Mid(ComandoRicevuto, 2)
                            FormTestiBase.FirmaMassivaDaWeb = True
                            FormTestiBase.Show()
                        Else
                            MsgBox("Attenzione!" & vbCrLf & vbCrLf & "E' già stata aperta una sessione di firma, prima di firmare altri documenti occorre chiudere la sessione precedente!", MsgBoxStyle.Exclamation, "Gestione Testi Talvazo")
                            For Each Aperta As Form In Application.OpenForms
                                If TypeOf Aperta Is frmFirmaEsterna Then Aperta.BringToFront() : Aperta.Activate() : Exit For
                            Next
                        End If

                    Else
                        ' Every other command goes to the main form, which takes the full
                        ' parameter string.
                        FrmMain.Parametri = Mid(ComandoRicevuto, 2)
                        If FormGiàAperto("frmmain") = False Then
                            FrmMain.Show()
                        Else
                            FrmMain.BringToFront()
                            FrmMain.Activate()
                        End If
                    End If
                Else
                    ' Invalid requests log the raw text as received along with the decoded error.
                    ' The MsgBox that follows is modal, so with the timer stopped no other
                    ' connection is accepted until it is dismissed.
                    ScriviLogErrori("Stringa Ricevuta: '" & StringaRicevuta & "'", "", "", False, 0)
                    ScriviLogErrori(Mid(ComandoRicevuto, 2), "", Ritorno, False, 0)
                    MsgBox(Mid(ComandoRicevuto, 2), MsgBoxStyle.Exclamation, "Gestione Testi Talvazo")
                End If

                Ritorno = "Chiudo il TcpClient"
                TCC.Close()

                Ritorno = "Stoppo il TcpListener"
                ' Stop closes the listener socket, so connections queued while this one was
                ' handled are discarded. Listening resumes only after the restart below.
                ' Off Windows the exclusive socket cannot be bound again while the connection just
                ' closed waits (TIME_WAIT), so there the listener goes on listening instead.
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                    Server.Stop()
                    System.Threading.Thread.Sleep(200)

                    Ritorno = "Riavvio il TcpListener"
                    Server.Start()
                End If
                ' Polling resumes only after the whole request is done, which keeps connections
                ' strictly one at a time.
                TmrAttesa.Start()
            End If

            FormTestiBase = Nothing

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "TmrAttesa_Tick", 0, Ritorno)
        End Try


    End Sub
    '====================================================================================
    '   CONTROLLO CHECKBOX
    '====================================================================================
    Private Sub CkDesktop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkDesktop.CheckedChanged
        ' Creates or removes the desktop shortcut when the user ticks or clears the box.
        Dim PathDesktop As String
        Dim Esito As String

        Try
            If NoEvento = True Then Exit Sub

            PathDesktop = DammiPathDesktop()

            If CkDesktop.Checked = True Then
                'Creo il collegamento sul Desktop
                Esito = CreaCollegamento(Application.StartupPath & "\PeldeRel.exe", PathDesktop & "\PeldeRel.lnk")
                ' CreaCollegamento reports success with a first character other than 0, and the
                ' rest of the text carries the message. On failure the box is unchecked with
                ' NoEvento raised, so the uncheck does not also try to delete the shortcut.
                If Val(Mid(Esito, 1, 1)) = 0 Then
                    NoEvento = True
                    CkDesktop.Checked = False
                    NoEvento = False
                    MsgBox("Collegamento sul Desktop non creato!" & vbCrLf & vbCrLf & Mid(Esito, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                End If

            Else
                'Rimuovo il collegamento sul Desktop
                If IO.File.Exists(PathDesktop & "\PeldeRel.lnk") = True Then
                    IO.File.Delete(PathDesktop & "\PeldeRel.lnk")
                End If

            End If

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CkDesktop_CheckedChanged", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the desktop shortcut, but in the auto-start folder, so the executable is
    ''' launched when the user logs on.
    ''' </summary>
    Private Sub CkEsecuzioneAutomatica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkEsecuzioneAutomatica.CheckedChanged
        Dim PathAutoEsecuzione As String = ""
        Dim Esito As String

        Try
            If NoEvento = True Then Exit Sub

            PathAutoEsecuzione = DammiPathEsecuzioneAutomatica()

            ' With no auto-start folder available, the tick is undone quietly through NoEvento and
            ' nothing is created.
            If PathAutoEsecuzione.Trim = "" Then
                NoEvento = True
                CkEsecuzioneAutomatica.Checked = False
                NoEvento = False

                MsgBox("Impossibile trovare la cartella per l'esecuzione automatica", MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If


            If CkEsecuzioneAutomatica.Checked = True Then
                Esito = CreaCollegamento(Application.StartupPath & "\PeldeRel.exe", PathAutoEsecuzione & "\PeldeRel.lnk")

                If Val(Mid(Esito, 1, 1)) = 0 Then
                    NoEvento = True
                    CkEsecuzioneAutomatica.Checked = False
                    NoEvento = False
                    MsgBox("Collegamento per Esecuzione Automatica non creato!" & vbCrLf & vbCrLf & Mid(Esito, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                End If

            Else
                If IO.File.Exists(PathAutoEsecuzione & "\PeldeRel.lnk") = True Then
                    IO.File.Delete(PathAutoEsecuzione & "\PeldeRel.lnk")
                End If

            End If

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CkEsecuzioneAutomatica_CheckedChanged", 0, "")
        End Try
    End Sub
    '====================================================================================
    '   CONTROLLO PULSANTI VARI
    '====================================================================================
    Private Sub CmdTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdTest.Click
        ' Opens the test form modally, so this panel waits until it is closed.
        Try
            FrmTestOffice.ShowDialog()

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CmdTest_Click", 0, "")
        End Try
    End Sub
    '====================================================================================
    '   CONTROLLO ABILITAZIONE FIRME DIGITALI
    '====================================================================================
    Private Sub CmdTestaDigitalSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTestaDigitalSign.Click
        ' Test-signs Test.doc from the startup folder with DigitalSign and, on success, opens the
        ' result and ticks the matching checkbox.
        Dim Esito As String

        Try
            ' The installation probe runs only while TestDigitalSign is False; once it has failed,
            ' the checkbox and this button are disabled and marked as inactive.
            If TestDigitalSign = False And DigitalSignAttivo() = False Then
                CKDigitalSign.Enabled = False
                CmdTestaDigitalSign.Enabled = False
                CKDigitalSign.Text &= " - Non attivo"

                MsgBox("ATTENZIONE!" & vbCrLf & "DigitalSign non installato o non registrato su questo PC!", MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If


            TestDigitalSign = True

            If Not IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.doc")
                Exit Sub
            End If

            ' A leftover Test.doc.p7m is deleted first, so the file that is opened afterwards can
            ' only come from this run.
            If IO.File.Exists(Application.StartupPath & "\Test.doc.p7m") Then
                IO.File.Delete(Application.StartupPath & "\Test.doc.p7m")
            End If

            ' Progress is shown in LblStatoFirma; the reply starts with "1" on success, followed
            ' by the path of the signed file.
            Esito = DigitalSign_FirmaFile(Application.StartupPath & "\Test.doc", Application.StartupPath & "\Test.doc.p7m", True, LblStatoFirma, False, "", "", True, "", "", "", "", "")
            ' If the user cancelled the smart-card login, the test ends without any message.
            If SmartCard_AnnullaLogin = True Then Exit Sub

            If Trim(Mid(Esito, 1, 1)) = "1" Then
                LblStatoFirma.Text = ""
                ' Opens the signed file with the program associated with its extension in the
                ' Windows shell.
                Process.Start(Mid(Esito, 2))
                MsgBox("Test Effettuato Correttamente!" & vbCrLf & "Questa modalità di firma può essere effettuata su questo PC", MsgBoxStyle.Information, ProcPerMsg)
                ' Ticking the box after a successful test fires CKDigitalSign_CheckedChanged,
                ' which skips the probe because TestDigitalSign is already True, and then enables
                ' the PIN option.
                CKDigitalSign.Checked = True
            Else
                MsgBox("Firma del documento non riuscita" & vbCrLf & "Assicurarsi di aver inserito la chiavetta/Smartcard e di aver installato e registrato DigitalSign su questo PC", MsgBoxStyle.Critical, ProcPerMsg)
            End If

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CmdTestaDigitalSign_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same test flow as the DigitalSign test, through the Elmenia signing function and with no
    ''' installation probe first; success ticks CKElmenia.
    ''' </summary>
    Private Sub CmdTestaElmenia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTestaElmenia.Click
        Dim Esito As String

        Try
            If Not IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.doc")
                Exit Sub
            End If

            If IO.File.Exists(Application.StartupPath & "\Test.doc.p7m") Then
                IO.File.Delete(Application.StartupPath & "\Test.doc.p7m")
            End If

            Esito = Elmenia_FirmaFile_DotNet(Application.StartupPath & "\Test.doc", Application.StartupPath & "\Test.doc.p7m", True, LblStatoFirma, False, "", "", True, "", "", "", "", "")
            If SmartCard_AnnullaLogin = True Then Exit Sub

            If Trim(Mid(Esito, 1, 1)) = "1" Then
                LblStatoFirma.Text = ""
                Process.Start(Mid(Esito, 2))
                MsgBox("Test Effettuato Correttamente!" & vbCrLf & "Questa modalità di firma può essere effettuata su questo PC", MsgBoxStyle.Information, ProcPerMsg)
                CKElmenia.Checked = True
            Else
                MsgBox("Firma del documento non riuscita" & vbCrLf & "Assicurarsi di aver inserito la chiavetta/Smartcard e di aver installato i componenti necessari su questo PC", MsgBoxStyle.Critical, ProcPerMsg)
            End If

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CmdTestaElmenia_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same test flow through DSS_FirmaFile; success ticks CKWindows, which does not enable the PIN
    ''' option.
    ''' </summary>
    Private Sub CmdTestWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTestWindows.Click
        Dim Esito As String

        Try
            If Not IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.doc")
                Exit Sub
            End If

            If IO.File.Exists(Application.StartupPath & "\Test.doc.p7m") Then
                IO.File.Delete(Application.StartupPath & "\Test.doc.p7m")
            End If

            Esito = DSS_FirmaFile(Application.StartupPath & "\Test.doc", Application.StartupPath & "\Test.doc.p7m", True, LblStatoFirma, False, "", "", True, "", "", "", "", "")
            If SmartCard_AnnullaLogin = True Then Exit Sub

            If Trim(Mid(Esito, 1, 1)) = "1" Then
                LblStatoFirma.Text = ""
                Process.Start(Mid(Esito, 2))
                MsgBox("Test Effettuato Correttamente!" & vbCrLf & "Questa modalità di firma può essere effettuata su questo PC", MsgBoxStyle.Information, ProcPerMsg)
                CKWindows.Checked = True
            Else
                MsgBox("Firma del documento non riuscita" & vbCrLf & "Assicurarsi di aver inserito la chiavetta/Smartcard e di aver installato i componenti necessari su questo PC", MsgBoxStyle.Critical, ProcPerMsg)
            End If


        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CmdTestWindows_Click", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Tests remote signing with its own argument list. Success only shows a message and ticks no
    ''' checkbox, because remote signing has no choice on this panel.
    ''' </summary>
    Private Sub CmdTestFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTestFR.Click
        Dim Esito As String

        Try
            If Not IO.File.Exists(Application.StartupPath & "\Test.doc") Then
                MsgBox("File Non Trovato!" & vbCrLf & Application.StartupPath & "\Test.doc")
                Exit Sub
            End If

            If IO.File.Exists(Application.StartupPath & "\Test.doc.p7m") Then
                IO.File.Delete(Application.StartupPath & "\Test.doc.p7m")
            End If

            Esito = FirmaRemota_FirmaFile(Application.StartupPath & "\Test.doc", Application.StartupPath & "\Test.doc.p7m", False, LblStatoFirma, False, "", "", "", "", False, "", "")
            If SmartCard_AnnullaLogin = True Then Exit Sub

            If Trim(Mid(Esito, 1, 1)) = "1" Then
                LblStatoFirma.Text = ""
                Process.Start(Mid(Esito, 2))
                MsgBox("Test Effettuato Correttamente!" & vbCrLf & "La Firma Remota è Attiva e Funzionante", MsgBoxStyle.Information, ProcPerMsg)

            Else
                MsgBox("Firma del documento non riuscita", MsgBoxStyle.Critical, ProcPerMsg)

            End If


        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CmdTestFR_Click", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the PIN rule: CKRicordaPin is enabled only while DigitalSign or Elmenia is ticked,
    ''' and is cleared when both are off.
    ''' </summary>
    Private Sub CKElmenia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKElmenia.CheckedChanged
        Try
            If NoEvento = True Then Exit Sub

            If CKDigitalSign.Checked = False And CKElmenia.Checked = False Then
                CKRicordaPin.Checked = False
                CKRicordaPin.Enabled = False

            Else
                CKRicordaPin.Enabled = True

            End If

        Catch Err As Exception
            VisualizzaErrori(Me.Name, "CKElmenia_CheckedChanged", 0, "")
        End Try
    End Sub
    ''' <summary>
    ''' Ticking DigitalSign for the first time probes the installation with a wait cursor; DoEvents
    ''' lets the cursor repaint before the probe blocks the UI thread.
    ''' </summary>
    Private Sub CKDigitalSign_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKDigitalSign.CheckedChanged
        Try
            If NoEvento = True Then Exit Sub

            If CKDigitalSign.Checked = True Then
                If Not TestDigitalSign = True Then
                    TestDigitalSign = True

                    Me.Cursor = Cursors.WaitCursor
                    Application.DoEvents()

                    If DigitalSignAttivo() = False Then
                        CKDigitalSign.Enabled = False
                        ' Setting Checked to False here runs this handler again; that nested run
                        ' skips the probe because TestDigitalSign is already True and only updates
                        ' the PIN option.
                        CKDigitalSign.Checked = False
                        CmdTestaDigitalSign.Enabled = False
                        CKDigitalSign.Text &= " - Non attivo"

                        Me.Cursor = Cursors.Default
                        MsgBox("ATTENZIONE!" & vbCrLf & "DigitalSign non installato o non registrato su questo PC!", MsgBoxStyle.Exclamation, ProcPerMsg)
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.Default
                End If
            End If

            If CKDigitalSign.Checked = False And CKElmenia.Checked = False Then
                CKRicordaPin.Checked = False
                CKRicordaPin.Enabled = False

            Else
                CKRicordaPin.Enabled = True

            End If

        Catch Err As Exception
            ' The cursor is reset here too, so an error during the probe does not leave the wait
            ' cursor showing.
            Me.Cursor = Cursors.Default
            VisualizzaErrori(Me.Name, "CKDigitalSign_CheckedChanged", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Kills background winword processes. It first makes sure none of this program's documents are
    ''' open, then kills only processes with no window title, and finally reports how many could not
    ''' be ended.
    ''' </summary>
    Private Sub CmdForzaChiusura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdForzaChiusura.Click
        Try
            ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
            If MsgBox("Questa funzione forzerà la chiusura di word, va eseguita solo se ci sono documenti bloccati." & vbCrLf & vbCrLf & "SI CONSIGLIA DI CHIUDERE TUTTI I DOCUMENTI DI WORD APERTI, PER EVITARE DI PERDERE LE MODIFICHE EFFETTUATE!" & vbCrLf & vbCrLf & "Si desidera continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, ProcPerMsg) = MsgBoxResult.No Then Exit Sub
            Me.UseWaitCursor = True

            Dim i As Integer
            Dim Procs() As System.Diagnostics.Process
            Dim trovato As Boolean = False
            Dim NonChiusi As Integer

            ' Any menu form still holding a document id above 0 counts as an open document and
            ' blocks the operation, as does an open FrmTestiBase.
            For i = 0 To FormMenuWord.Length - 1
                If Not FormMenuWord(i) Is Nothing Then
                    If FormMenuWord(i).IDDocumento > 0 Then
                        trovato = True
                    End If
                End If
            Next

            If trovato = False AndAlso FormGiàAperto("FrmTestiBase") = True Then trovato = True

            If trovato = True Then
                Me.UseWaitCursor = False
                MsgBox("ATTENZIONE!" & vbCrLf & vbCrLf & "Chiudere tutti i documenti aperti con Talvazo prima di continuare!", MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If

            Procs = Nothing
            Try
                Procs = System.Diagnostics.Process.GetProcessesByName("winword")
            Catch Err As Exception
                Me.UseWaitCursor = False
                MsgBox("Impossibile cercare i processi di word, è possibile non si disponga delle abilitazioni necessarie." & vbCrLf & vbCrLf & "Si consiglia di chiudere manualmente i processi aperti tramite 'Gestione Attività' di Windows!", MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End Try

            NonChiusi = 0
            If Not Procs Is Nothing Then
                For Each pro As System.Diagnostics.Process In Procs
                    Try
                        ' Processes that show a window title are left alone, so documents the user
                        ' has open in a visible window are not killed.
                        If Trim(pro.MainWindowTitle) = "" Then
                            pro.Kill()
                        End If
                    Catch Err2 As Exception
                        Me.UseWaitCursor = False
                        NonChiusi += 1
                    End Try
                Next
            End If

            Me.UseWaitCursor = False
            ' The count picks the message: one process, several processes, or none, in which case
            ' every process without a title was ended.
            If NonChiusi = 1 Then
                MsgBox("Operazione terminata!" & vbCrLf & vbCrLf & "Non è stato possibile terminare 1 processo di word, è possibile non si disponga delle abilitazioni necessarie." & vbCrLf & vbCrLf & "Si consiglia di chiuderlo manualmente tramite 'Gestione Attività' di Windows!", MsgBoxStyle.Exclamation, ProcPerMsg)
            ElseIf NonChiusi > 1 Then
                MsgBox("Operazione terminata!" & vbCrLf & vbCrLf & "Non è stato possibile terminare " & NonChiusi & " processi di word, è possibile non si disponga delle abilitazioni necessarie." & vbCrLf & vbCrLf & "Si consiglia di chiuderli manualmente tramite 'Gestione Attività' di Windows!", MsgBoxStyle.Exclamation, ProcPerMsg)
            Else
                MsgBox("Operazione terminata!" & vbCrLf & vbCrLf & "Tutti i processi di word avviati da Talvazo sono stati terminati!", MsgBoxStyle.Information, ProcPerMsg)
            End If

        Catch Err As Exception
            Me.UseWaitCursor = False
            VisualizzaErrori(Me.Name, "CmdForzaChiusura_Click", 0, "")
        End Try
    End Sub
End Class
