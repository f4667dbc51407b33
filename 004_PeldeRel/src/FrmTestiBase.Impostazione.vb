' Handles a parameter string handed to the form from outside and configures the base-text editor
' from it. On activation the handler takes the pending global Parametri, closes files from an
' earlier session when one exists, and passes the string to ImpostaGestioneTestiBase. That method
' strips out the marked segments, splits the rest on semicolons and stores each field in shared
' globals such as LinkProceduraWEB, TipoProcedura and PathTestoWEB. The handler then reads those
' globals back to find the requested text in LstTestiBase and open it.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only when Parametri is non-blank. A successful pass always ends in AttivaExcel, but a
    ''' failed ChiudiTuttiFile exits before it.
    ''' </summary>
    Private Sub FrmTestiBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim ParametriAppoggio As String
        Dim MantieniSessioneLogin As Boolean = False
        Try
            If Parametri.Trim <> "" Then
                ' Stays True only when no earlier procedure link and text path exist. In that case
                ' the auto-open block below is skipped and only the settings are applied.
                MantieniSessioneLogin = True
                ParametriAppoggio = Parametri
                ' Parametri is cleared before parsing because ImpostaGestioneTestiBase calls
                ' Me.Activate and shows message boxes. Either can raise this event again, and the
                ' cleared string stops the same parameters from being processed twice.
                Parametri = ""
                If Trim(LinkProceduraWEB) <> "" And Trim(PathTestoWEB) <> "" Then
                    'sono presenti i parametri della sessione precedente e del testo aperto
                    MantieniSessioneLogin = False

                    'chiude tutti i file di testo e di base eventualmente aperti prima di aprire
                    'un nuovo file di testo di base
                    If Not ChiudiTuttiFile() Then Exit Sub
                    Application.DoEvents()

                End If
                ' PathTestoWEB is checked after this call, so the tests below see the newly parsed
                ' path, not the previous one.
                ImpostaGestioneTestiBase(ParametriAppoggio)


                If Trim(PathTestoWEB) <> "" And Not MantieniSessioneLogin Then
                    If LstTestiBase.Items.Count = 1 Then
                        'carica elenco dei file dei testi di base
                        CaricaListaTesti(PathTestoWEB)
                    End If
                    Application.DoEvents()

                    For i As Integer = 0 To LstTestiBase.Items.Count - 1
                        ' The third subitem holds the file path. It is compared trimmed and
                        ' upper-cased, so a difference only in case still matches.
                        If Trim(UCase(LstTestiBase.Items.Item(i).SubItems(2).Text)) = Trim(UCase(PathTestoWEB)) Then
                            LstTestiBase.SelectedItems.Clear()
                            LstTestiBase.Items.Item(i).Focused = True
                            LstTestiBase.Items.Item(i).Selected = True
                            LstTestiBase.Select()

                            ' Calls the double-click handler directly with Nothing arguments to
                            ' open the selected text as if the user had double-clicked it. The
                            ' first match wins.
                            LstTestiBase_DoubleClick(Nothing, Nothing)
                            Exit For
                        End If
                    Next


                End If

            End If
            AttivaExcel()
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmTestiBase_Activated", 0, "")
        End Try

    End Sub

    ''' <summary>
    ''' Assigns fields by position after the split. With the marked segments removed, index 0 is the
    ''' host, 1 the procedure, 2 the function type, 3 the key, 4 the text path, 5 the session id, 8
    ''' the entity code and 9 the environment. Indexes 10, 15, 16, 18, 21 and 29 are optional
    ''' extras.
    ''' </summary>
    Private Sub ImpostaGestioneTestiBase(ByVal pParametri As String)
        Dim elementi() As String
        Dim PrimaFrase As String
        Dim protocollo As String
        Dim PosizioneParametro As Integer
        Dim PosizioneFineParametro As Integer
        Dim AllineaTesto As String

        Dim WSconToken As Boolean
        ' Acts as a breadcrumb naming the current stage. The Catch passes it to VisualizzaErrori
        ' so a failure report says how far parsing got.
        Dim AppoggioAccessoPWReg As String = ""

        Try
            Application.DoEvents()

            PrimaFrase = TestaStringaParametri(pParametri)
            AppoggioAccessoPWReg = "Controllo stringa Parametri ricevuti"
            ' TestaStringaParametri returns a status digit followed by text. A leading 0 means the
            ' text is an error message, which is logged and shown before the method stops.
            If Val(Mid(PrimaFrase, 1, 1)) = 0 Then
                Call ScriviLogErrori(Mid(PrimaFrase, 2), "", AppoggioAccessoPWReg, False, 0)
                MsgBox("Attenzione!" + vbCrLf + Mid(PrimaFrase, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If

            AppoggioAccessoPWReg = "Lettura stringa Parametri ricevuti"
            PrimaFrase = Mid(PrimaFrase, 2)

            PosizioneParametro = InStr(PrimaFrase, "123!", CompareMethod.Text)
            ' The end marker is searched from just past the start marker. Example: in
            ' "a;b123!XYZ!321;c" the start is 4 and the end is 11. That gives Mid(…, 8, 3) = "XYZ"
            ' and leaves "a;b;c".
            PosizioneFineParametro = InStr(PosizioneParametro + 4, PrimaFrase, "!321", CompareMethod.Text)
            AllineaTesto = ""
            If PosizioneParametro > 0 And PosizioneFineParametro > 0 Then
                AllineaTesto = Mid(PrimaFrase, PosizioneParametro + 4, PosizioneFineParametro - PosizioneParametro - 4)
                PrimaFrase = Mid(PrimaFrase, 1, PosizioneParametro - 1) & Mid(PrimaFrase, PosizioneFineParametro + 4)
            End If

            Dim ApriNuovamenteTesto As Boolean
            Dim DUsr As String = ""
            Dim DPsw As String = ""

            'Parte aggiunta 11/01/2011 (per scavalcare il login con username e password)
            PosizioneParametro = InStr(PrimaFrase, "DUsr!", CompareMethod.Text)
            ' Unlike the 123! block, the closing marker is searched from the start of the string.
            ' These markers are five characters long, hence the offsets of 5.
            PosizioneFineParametro = InStr(PrimaFrase, "!DUsr", CompareMethod.Text)
            If PosizioneParametro > 0 And PosizioneFineParametro > 0 Then
                DUsr = Mid(PrimaFrase, PosizioneParametro + 5, PosizioneFineParametro - PosizioneParametro - 5)
                PrimaFrase = Mid(PrimaFrase, 1, PosizioneParametro - 1) & Mid(PrimaFrase, PosizioneFineParametro + 5)
            End If

            PosizioneParametro = InStr(PrimaFrase, "DPsw!", CompareMethod.Text)
            PosizioneFineParametro = InStr(PrimaFrase, "!DPsw", CompareMethod.Text)
            If PosizioneParametro > 0 And PosizioneFineParametro > 0 Then
                DPsw = Mid(PrimaFrase, PosizioneParametro + 5, PosizioneFineParametro - PosizioneParametro - 5)
                PrimaFrase = Mid(PrimaFrase, 1, PosizioneParametro - 1) & Mid(PrimaFrase, PosizioneFineParametro + 5)
            End If
            'Fine parte aggiunta 11/01/2011

            'cerca se all'interno dei parametri passati c'è la password per l'accesso, 
            'se c'è la guarda e la toglie dalla stringa, la password potrebbe essere inserita xche l'utente l'ha digitata
            'oppure potrebbe essere inserita dall'applicazione mittente
            PosizioneParametro = InStr(PrimaFrase, "456!", CompareMethod.Text)
            ' Each marked segment is removed before the split so its content cannot add extra
            ' semicolon fields. Removing it keeps every later index in place.
            PosizioneFineParametro = InStr(PrimaFrase, "!654", CompareMethod.Text)
            Dim Password As String = ""
            If PosizioneParametro > 0 And PosizioneFineParametro > 0 Then
                Password = Mid(PrimaFrase, PosizioneParametro + 4, PosizioneFineParametro - PosizioneParametro - 4)
                PrimaFrase = Mid(PrimaFrase, 1, PosizioneParametro - 1) & Mid(PrimaFrase, PosizioneFineParametro + 4)
            End If

            elementi = PrimaFrase.Split(";"c)
            ' An aligned value replaces the session id at index 5. DUsr and DPsw overwrite the
            ' global login only when non-blank.
            If Trim(AllineaTesto) <> "" Then elementi(5) = AllineaTesto
            If Trim(DUsr) <> "" Then MyUserName = DUsr
            If Trim(DPsw) <> "" Then MyPassword = DPsw

            protocollo = "http://"
            If elementi.Length > 16 Then
                ' Index 16 is read only when present. Any value other than 1 keeps http.
                If Val(elementi(16)) = 1 Then
                    protocollo = "https://"
                End If
            End If

            WSconToken = False
            ' For EGISTO the web-service user sits at index 29, so that procedure needs at least
            ' 30 fields. Other procedures use index 21 when it exists.
            If elementi(1) = "EGISTO" Then
                UserWs = Trim(elementi(29))
            Else
                If UBound(elementi) > 20 Then
                    UserWs = Trim(elementi(21))
                End If

            End If
            PasswordWs = Password
            If elementi.Length > 15 Then
                ' A present but empty index 15 switches to the JSON token protocol, which is
                ' stored in WSNuovoMetodo further down.
                If Trim(elementi(15)) = "" Then
                    'passaggio su protocollo json
                    WSconToken = True
                End If

                AppoggioAccessoPWReg = "Comunicazione client avviato"
                If elementi.Length > 20 Then
                    ' Web-service credentials are forwarded only when more than 20 fields arrived.
                    ' Otherwise empty strings are sent.
                    ComunicaAvvioClient(elementi(1), protocollo & elementi(0), elementi(15), elementi(5), elementi(8), elementi(9), UserWs, PasswordWs)
                Else
                    ComunicaAvvioClient(elementi(1), protocollo & elementi(0), elementi(15), elementi(5), elementi(8), elementi(9), "", "")
                End If

            End If

            ApriNuovamenteTesto = False

            ' A different procedure already loaded aborts without changing any global. A different
            ' function type under the same procedure only forces the text list to be reloaded.
            If Trim(TipoProcedura) <> "" And Trim(UCase(TipoProcedura) <> Trim(UCase(elementi(1)))) Then
                'c'era già un file aperto di un'altra procedura
                MsgBox("ATTENZIONE!" + vbCrLf + "La gestione dei testi di base è già aperta per la procedura " & TipoProcedura & "!" + vbCrLf + vbCrLf + "Chiudere questa videata per poter modificare i testi base di " & elementi(1), MsgBoxStyle.OkOnly, ProcPerMsg)
                Exit Sub
            ElseIf Trim(TipoProcedura) <> "" And Trim(UCase(TipoFunzione) <> Trim(UCase(elementi(2)))) Then
                'c'era aperto un file di un'altro tipo funzione (per ora l'unica cosa attiva è la possibilita di modificare i testi di base richiamando le varie procedure)
                ApriNuovamenteTesto = True
            End If
            NomeTestoAperto = ""
            AppoggioAccessoPWReg = "Impostazione Parametri"
            'reimposta nuovi parametri 
            LinkProceduraWEB = protocollo & elementi(0)
            TipoProcedura = elementi(1)   'sesamo, eMeteo ecc...
            TipoFunzione = elementi(2)    'registrazione, registro, bilancio, operazione, parametrizzazione, ecc...
            Chiave = elementi(3)
            PathTestoWEB = elementi(4)
            IDSessionLogin = elementi(5)
            CodEnte = Trim(elementi(8))
            CodAmbiente = Trim(elementi(9))
            ' Index 18 is optional. The inner Try swallows a missing index, which keeps the
            ' previous TipoOffice.
            Try
                'Aggiunta 18/10/2011
                TipoOffice = elementi(18)
            Catch ex As Exception

            End Try

            Select Case UCase(TipoProcedura)
                Case "SELENE" : TipoTesto = Val(elementi(10))
                Case "SESAMO"
                    'il primo parametro della chiave indica il tipo di testo
                    If Chiave <> "" Then
                        ' Substring(0) is the whole key. Val reads its leading number, so "2A7"
                        ' gives 2. Procedures other than SELENE and SESAMO leave TipoTesto
                        ' unchanged.
                        TipoTesto = Val(Chiave.Substring(0))
                        FormatoTesto = Val(elementi(10))
                    Else
                        TipoTesto = Val(elementi(10))
                    End If
            End Select
            WSNuovoMetodo = WSconToken

            If ApriNuovamenteTesto = True Then
                CaricaListaTesti(PathTestoWEB)
            End If

            AppoggioAccessoPWReg = "Apertura FrmTestiBase - Impostazione in primo Piano"
            ' A minimized form is restored maximized, and any other form is only brought forward.
            ' Activate then re-raises Activated, which is harmless because Parametri is already
            ' empty.
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Maximized Else Me.BringToFront()
            Me.Activate()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Errors are reported with the stage reached rather than rethrown, so the caller's
            ' handler carries on to AttivaExcel.
            Me.Cursor = Cursors.Arrow
            VisualizzaErrori(Me.Name, "ImpostaGestioneTestiBase", 0, AppoggioAccessoPWReg)
        End Try

    End Sub

End Class
