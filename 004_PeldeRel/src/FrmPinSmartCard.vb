' Asks the user, as a modal dialog, for either a smart card PIN or remote-signature credentials
' (user, password, domain and one-time code), with FirmaRemota choosing which. The caller sets the
' public fields before showing the form: Load reads them, and DisegnaForm shows one of the two
' panels and shrinks the form by the hidden panel's height. CmdConferma_Click validates the
' visible boxes, copies them into the public fields and clears AnnullaLogin. CmdAnnulla_Click
' blanks the values and leaves AnnullaLogin True. Both close the form, and FormClosing clears the
' mode, the error text and the logged-in user, so these must be set again before each show.
Imports System.Security.Cryptography
Imports GartevexCrypt

Public Class FrmPinSmartCard

    ''' <summary>
    ''' Holds the typed PIN only after a confirmed smart-card entry; Load and cancel reset it to
    ''' empty.
    ''' </summary>
    Public CodPin As String
    ''' <summary>
    ''' True from Load onward and set to False only by a confirm that passes validation, so closing
    ''' the window any other way reads as a cancel.
    ''' </summary>
    Public AnnullaLogin As Boolean
    ''' <summary>
    ''' When not blank, the Shown handler appends it to the window title in angle brackets.
    ''' </summary>
    Public NomeProceduraFirma As String
    ''' <summary>
    ''' FRUser and FRPsw arrive prefilled from the caller; when both are non-blank, DisegnaForm
    ''' shows the compact layout that asks only for the OTP.
    ''' </summary>
    Public FRUser As String '****** Firma Remota ******
    Public FRPsw As String '****** Firma Remota ******
    ''' <summary>
    ''' Selects Talvazo when it equals "frTalvazo" and Altri otherwise; on confirm it takes the
    ''' domain box text.
    ''' </summary>
    Public FRDominio As String '****** Firma Remota ******
    Public FROTP As String '****** Firma Remota ******
    ''' <summary>
    ''' When empty, the save-credentials checkbox is hidden and the layout is 26 pixels shorter;
    ''' otherwise its upper-cased value goes into the checkbox text.
    ''' </summary>
    Public FRUtenteLoggato As String '****** Firma Remota ******
    ''' <summary>
    ''' Must be set before the form is shown, since Load and DisegnaForm pick the panel and title
    ''' from it.
    ''' </summary>
    Public FirmaRemota As Boolean '****** Firma Remota ******
    ''' <summary>
    ''' Non-blank text is shown trimmed in the warning panel; blank hides the panel and shrinks the
    ''' layout by its height.
    ''' </summary>
    Public ErroreCredenziali As String


    Private Sub FrmPinSmartCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CodPin = ""
            If FirmaRemota Then
                FROTP = ""
                Img1.Image = ImageList1.Images(1)
                CkSalvaCredenziali.Text = "Salva queste credenziali per " & UCase(FRUtenteLoggato)
            Else
                Img1.Image = ImageList1.Images(0)
            End If
            ' Hidden here, but DisegnaForm shows it again when ErroreCredenziali holds text.
            PnlAvviso.Visible = False
            ' Called once per show, because its height changes are relative to the current size.
            DisegnaForm()
            AnnullaLogin = True
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "FrmPinSmartCard_Load", 0, "")
        End Try
    End Sub


    Private Sub CkAltroUtenteFR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkAltroUtenteFR.CheckedChanged
        Try
            ' The Checked test matters: DisegnaForm sets this box to False, which raises this
            ' event again, and the guard makes that second call do nothing.
            If FirmaRemota AndAlso CkAltroUtenteFR.Checked Then
                TxtUserFR.Text = ""
                FRUser = ""
                TxtPswFR.Text = ""
                FRPsw = ""
                ErroreCredenziali = ""
                ' Gives back the height the saved-credential layout took, as DisegnaForm subtracts
                ' from the current height.
                Me.Height = Me.Height + PnlSmartCard.Height + 195 - PnlFirmaRemota.Height
                ' With user and password now blank, DisegnaForm takes the full-entry branch,
                ' showing the password, the domain options and the save checkbox.
                DisegnaForm()
            End If
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "CkAltroUtenteFR_CheckedChanged", 0, "")
        End Try
    End Sub

    Private Sub CmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAnnulla.Click
        Try
            TxtPin.Text = ""
            CodPin = ""
            FRUser = ""
            FRPsw = ""
            FRDominio = ""
            FROTP = ""
            ' After a cancel, every value field the caller reads is empty and AnnullaLogin is
            ' True.
            FirmaRemota = False
            AnnullaLogin = True
            ' Close ends ShowDialog as Hide does (the form stays for its caller to read); under Mono
            ' Hide left the caller disabled. FormClosing and its resets run here.
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "CmdAnnulla_Click", 0, "")
        End Try
    End Sub

    Private Sub CmdConferma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdConferma.Click
        Try
            If FirmaRemota Then
                ' Checks run in the order user, password, OTP; the first blank one (after Trim)
                ' shows a message and returns with the form still open and AnnullaLogin still
                ' True. The stored values are the untrimmed box texts.
                If Trim(TxtUserFR.Text) = "" Then
                    MsgBox("ATTENZIONE!" & vbNewLine & vbNewLine & "Inserire l'Utente per la Firma Remota!", vbOKOnly + vbInformation, ProcPerMsg)
                    Exit Sub
                ElseIf Trim(TxtPswFR.Text) = "" Then
                    MsgBox("ATTENZIONE!" & vbNewLine & vbNewLine & "Inserire la Password per la Firma Remota!", vbOKOnly + vbInformation, ProcPerMsg)
                    Exit Sub
                ElseIf Trim(TxtOTPFR.Text) = "" Then
                    MsgBox("ATTENZIONE!" & vbNewLine & vbNewLine & "Inserire l'OTP per la Firma Remota!", vbOKOnly + vbInformation, ProcPerMsg)
                    Exit Sub
                Else
                    FRUser = TxtUserFR.Text
                    FRPsw = TxtPswFR.Text
                    FROTP = TxtOTPFR.Text
                    ' The domain is copied without a blank check; it holds "frTalvazo" or whatever
                    ' was typed under Altri.
                    FRDominio = TxtDominioFR.Text
                End If
            Else
                If Trim(TxtPin.Text) = "" Then
                    MsgBox("ATTENZIONE!" & vbNewLine & vbNewLine & "Inserire il PIN!", vbOKOnly + vbInformation, ProcPerMsg)
                    Exit Sub
                Else
                    CodPin = TxtPin.Text
                End If
            End If
            AnnullaLogin = False
            ' Close ends ShowDialog as Hide does: CodPin and the FR fields stay readable by the caller.
            ' Under Mono Hide left the caller disabled.
            Me.Close()
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "CmdConferma_Click", 0, "")
        End Try
    End Sub

    Private Sub FrmPinSmartCard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Runs on every close, including the close box. CodPin and the FR credentials are left
            ' alone so the caller can still read them, but FirmaRemota reads False afterwards.
            FirmaRemota = False
            ErroreCredenziali = ""
            FRUtenteLoggato = ""
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "FrmPinSmartCard_FormClosing", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Heights here are subtracted from the current form height, which must still include both
    ''' panels; a second call without first giving the height back, as
    ''' CkAltroUtenteFR_CheckedChanged does, would shrink the form twice.
    ''' </summary>
    Private Sub DisegnaForm()
        Try
            If Trim(ErroreCredenziali) <> "" Then
                PnlAvviso.Visible = True
                LblAvviso.Text = Trim(ErroreCredenziali)
            Else
                PnlAvviso.Visible = False
                LblAvviso.Text = ""
            End If

            If FirmaRemota Then
                LblTitolo.Text = "Firma Remota Aruba"
                PnlSmartCard.Visible = False
                PnlFirmaRemota.Visible = True
                TxtUserFR.Text = FRUser
                TxtPswFR.Text = FRPsw
                ' "frTalvazo" is the domain value for the Talvazo option. Any other value
                ' selects Altri.
                If FRDominio = "frTalvazo" Then
                    OptTalvazo.Checked = True
                Else
                    OptAltri.Checked = True
                End If
                TxtDominioFR.Text = FRDominio

                ' Saved-credential case: the user box becomes read-only, the password, domain and
                ' save controls are hidden, and the OTP row moves up into the password row.
                If Trim(FRUser) <> "" And Trim(FRPsw) <> "" Then
                    PnlFirmaRemota.Top = PnlSmartCard.Top
                    CkAltroUtenteFR.Visible = True
                    CkAltroUtenteFR.Checked = False
                    TxtUserFR.ReadOnly = True
                    LblPswFR.Visible = False
                    TxtPswFR.Visible = False
                    OptTalvazo.Visible = False
                    OptAltri.Visible = False
                    TxtDominioFR.Visible = False
                    CkSalvaCredenziali.Visible = False
                    LblOTPFR.Top = LblPswFR.Top
                    TxtOTPFR.Top = TxtPswFR.Top
                    ' The panel ends 45 below the OTP box, with the warning panel docked at its
                    ' bottom and cut off when hidden.
                    PnlFirmaRemota.Height = TxtOTPFR.Top + TxtOTPFR.Height + 45
                    PnlAvviso.Top = PnlFirmaRemota.Height - PnlAvviso.Height
                    If Not PnlAvviso.Visible Then PnlFirmaRemota.Height = PnlFirmaRemota.Height - PnlAvviso.Height
                    ' For example, if the compact panel ends up 120 high, H2 is 75, and the form
                    ' loses the smart-card panel height plus 75, the gap between the full 195
                    ' panel and this one.
                    Dim H2 As Integer = 195 - PnlFirmaRemota.Height
                    Me.Height = Me.Height - PnlSmartCard.Height - H2
                    If TxtOTPFR.Enabled And TxtOTPFR.Visible Then TxtOTPFR.Focus()
                Else
                    PnlFirmaRemota.Top = PnlSmartCard.Top
                    CkAltroUtenteFR.Visible = False
                    CkAltroUtenteFR.Checked = False
                    TxtUserFR.ReadOnly = False
                    LblPswFR.Visible = True
                    TxtPswFR.Visible = True
                    OptTalvazo.Visible = True
                    OptAltri.Visible = True
                    TxtDominioFR.Visible = True
                    CkSalvaCredenziali.Visible = True
                    OptTalvazo.Checked = True
                    ' Setting Checked in code does not raise Click, so the handler is called
                    ' directly. It overwrites the domain set above with "frTalvazo".
                    OptTalvazo_Click(Nothing, Nothing)
                    TxtDominioFR.Visible = False
                    LblOTPFR.Top = 67
                    TxtOTPFR.Top = 64
                    PnlAvviso.Top = 167
                    ' The full layout uses fixed positions and a 195 panel height. For example,
                    ' with a hidden 28-high warning panel and a blank FRUtenteLoggato, the panel
                    ' ends at 195 - 28 - 26 = 141.
                    PnlFirmaRemota.Height = 195
                    Me.Height = Me.Height - PnlSmartCard.Height
                    If Not PnlAvviso.Visible Then
                        PnlFirmaRemota.Height = PnlFirmaRemota.Height - PnlAvviso.Height
                        Me.Height = Me.Height - PnlAvviso.Height
                    End If
                    If Trim(FRUtenteLoggato) = "" Then
                        CkSalvaCredenziali.Visible = False
                        CkSalvaCredenziali.Checked = False
                        PnlAvviso.Top = CkSalvaCredenziali.Top
                        PnlFirmaRemota.Height = PnlFirmaRemota.Height - 26
                        Me.Height = Me.Height - 26
                    End If
                End If
            Else
                ' In PIN mode only the remote-signature panel's height is taken off.
                LblTitolo.Text = "Login SmartCard"
                PnlSmartCard.Visible = True
                PnlFirmaRemota.Visible = False
                Me.Height = Me.Height - PnlFirmaRemota.Height
            End If
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "DisegnaForm", 0, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same body as OptTalvazo_Click. Both read OptAltri.Checked, so either click leaves the
    ''' domain box consistent with the selected option.
    ''' </summary>
    Private Sub OptAltri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptAltri.Click
        Try
            If FirmaRemota Then
                If OptAltri.Checked Then
                    OptAltri.Text = "Rilasciata da Altri; Specifica il Dominio:"
                    TxtDominioFR.Visible = True
                    TxtDominioFR.Text = ""
                Else
                    OptAltri.Text = "Rilasciata da Altri"
                    TxtDominioFR.Visible = False
                    TxtDominioFR.Text = "frTalvazo"
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "OptAltri_Click", 0, "")
        End Try
    End Sub

    Private Sub OptTalvazo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptTalvazo.Click
        Try
            If FirmaRemota Then
                ' Choosing Altri shows an empty domain box to type into; choosing Talvazo hides it
                ' and puts "frTalvazo" there, which CmdConferma_Click copies into FRDominio.
                If OptAltri.Checked Then
                    OptAltri.Text = "Rilasciata da Altri; Specifica il Dominio:"
                    TxtDominioFR.Visible = True
                    TxtDominioFR.Text = ""
                Else
                    OptAltri.Text = "Rilasciata da Altri"
                    TxtDominioFR.Visible = False
                    TxtDominioFR.Text = "frTalvazo"
                End If
            End If
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "OptTalvazo_Click", 0, "")
        End Try
    End Sub

    Private Sub FrmPinSmartCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter and Escape route to the same handlers as the buttons, with null arguments
            ' since neither handler reads them; keys typed inside a text box reach this only if
            ' the form's KeyPreview is on.
            If e.KeyCode = Keys.Enter Then
                CmdConferma_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.Escape Then
                CmdAnnulla_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "FrmPinSmartCard_KeyDown", 0, "")
        End Try
    End Sub

    Private Sub FrmPinSmartCard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Cursor.Current = Cursors.Arrow
            ' Focus goes to the first blank remote field, in the order user, password, OTP, that
            ' can take it; in the compact layout the Visible check skips the hidden password box.
            If FirmaRemota Then
                Text = "Codice OTP Aruba"
                If Trim(TxtUserFR.Text) = "" And TxtUserFR.Enabled And TxtUserFR.Visible Then
                    TxtUserFR.Focus()
                ElseIf Trim(TxtPswFR.Text) = "" And TxtPswFR.Enabled And TxtPswFR.Visible Then
                    TxtPswFR.Focus()
                ElseIf Trim(TxtOTPFR.Text) = "" And TxtOTPFR.Enabled And TxtOTPFR.Visible Then
                    TxtOTPFR.Focus()
                End If
            Else
                Text = "Codice PIN SmartCard"
            End If
            If Trim(NomeProceduraFirma) <> "" Then Text = Text & " <" & NomeProceduraFirma & ">"
            ' Runs in both modes after the remote focus choice, so in remote mode that choice
            ' stands only while the PIN box does not count as enabled and visible.
            If TxtPin.Enabled And TxtPin.Visible Then TxtPin.Focus()
        Catch ex As Exception
            VisualizzaErrori("FrmPinSmartCard", "FrmPinSmartCard_Shown", 0, "")
        End Try
    End Sub
End Class
