<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPinSmartCard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPinSmartCard))
        Me.PnlSmartCard = New System.Windows.Forms.Panel()
        Me.TxtPin = New System.Windows.Forms.TextBox()
        Me.TxtFirmatario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PnlFirmaRemota = New System.Windows.Forms.Panel()
        Me.PnlAvviso = New System.Windows.Forms.Panel()
        Me.LblAvviso = New System.Windows.Forms.Label()
        Me.CkAltroUtenteFR = New System.Windows.Forms.CheckBox()
        Me.CkSalvaCredenziali = New System.Windows.Forms.CheckBox()
        Me.OptTalvazo = New System.Windows.Forms.RadioButton()
        Me.OptAltri = New System.Windows.Forms.RadioButton()
        Me.TxtDominioFR = New System.Windows.Forms.TextBox()
        Me.TxtUserFR = New System.Windows.Forms.TextBox()
        Me.TxtPswFR = New System.Windows.Forms.TextBox()
        Me.TxtOTPFR = New System.Windows.Forms.TextBox()
        Me.LblUserFR = New System.Windows.Forms.Label()
        Me.LblPswFR = New System.Windows.Forms.Label()
        Me.LblOTPFR = New System.Windows.Forms.Label()
        Me.PnlTitolo = New System.Windows.Forms.Panel()
        Me.Img1 = New System.Windows.Forms.PictureBox()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.CmdAnnulla = New System.Windows.Forms.Button()
        Me.CmdConferma = New System.Windows.Forms.Button()
        Me.PnlPulsanti = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlSmartCard.SuspendLayout()
        Me.PnlFirmaRemota.SuspendLayout()
        Me.PnlAvviso.SuspendLayout()
        Me.PnlTitolo.SuspendLayout()
        CType(Me.Img1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlSmartCard
        '
        Me.PnlSmartCard.Controls.Add(Me.TxtPin)
        Me.PnlSmartCard.Controls.Add(Me.TxtFirmatario)
        Me.PnlSmartCard.Controls.Add(Me.Label1)
        Me.PnlSmartCard.Controls.Add(Me.Label11)
        Me.PnlSmartCard.Location = New System.Drawing.Point(0, 35)
        Me.PnlSmartCard.Name = "PnlSmartCard"
        Me.PnlSmartCard.Size = New System.Drawing.Size(394, 85)
        Me.PnlSmartCard.TabIndex = 0
        '
        'TxtPin
        '
        Me.TxtPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPin.Location = New System.Drawing.Point(166, 45)
        Me.TxtPin.Name = "TxtPin"
        Me.TxtPin.Size = New System.Drawing.Size(216, 21)
        Me.TxtPin.TabIndex = 1
        Me.TxtPin.UseSystemPasswordChar = True
        '
        'TxtFirmatario
        '
        Me.TxtFirmatario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFirmatario.Location = New System.Drawing.Point(166, 13)
        Me.TxtFirmatario.Name = "TxtFirmatario"
        Me.TxtFirmatario.ReadOnly = True
        Me.TxtFirmatario.Size = New System.Drawing.Size(216, 21)
        Me.TxtFirmatario.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice Pin:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(148, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Proprietario SmartCard:"
        '
        'PnlFirmaRemota
        '
        Me.PnlFirmaRemota.BackColor = System.Drawing.SystemColors.Control
        Me.PnlFirmaRemota.Controls.Add(Me.PnlAvviso)
        Me.PnlFirmaRemota.Controls.Add(Me.CkAltroUtenteFR)
        Me.PnlFirmaRemota.Controls.Add(Me.CkSalvaCredenziali)
        Me.PnlFirmaRemota.Controls.Add(Me.OptTalvazo)
        Me.PnlFirmaRemota.Controls.Add(Me.OptAltri)
        Me.PnlFirmaRemota.Controls.Add(Me.TxtDominioFR)
        Me.PnlFirmaRemota.Controls.Add(Me.TxtUserFR)
        Me.PnlFirmaRemota.Controls.Add(Me.TxtPswFR)
        Me.PnlFirmaRemota.Controls.Add(Me.TxtOTPFR)
        Me.PnlFirmaRemota.Controls.Add(Me.LblUserFR)
        Me.PnlFirmaRemota.Controls.Add(Me.LblPswFR)
        Me.PnlFirmaRemota.Controls.Add(Me.LblOTPFR)
        Me.PnlFirmaRemota.Location = New System.Drawing.Point(0, 120)
        Me.PnlFirmaRemota.Name = "PnlFirmaRemota"
        Me.PnlFirmaRemota.Size = New System.Drawing.Size(394, 195)
        Me.PnlFirmaRemota.TabIndex = 0
        '
        'PnlAvviso
        '
        Me.PnlAvviso.BackColor = System.Drawing.SystemColors.Info
        Me.PnlAvviso.Controls.Add(Me.LblAvviso)
        Me.PnlAvviso.Location = New System.Drawing.Point(0, 167)
        Me.PnlAvviso.Name = "PnlAvviso"
        Me.PnlAvviso.Size = New System.Drawing.Size(394, 28)
        Me.PnlAvviso.TabIndex = 10
        Me.PnlAvviso.Visible = False
        '
        'LblAvviso
        '
        Me.LblAvviso.BackColor = System.Drawing.Color.Transparent
        Me.LblAvviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvviso.ForeColor = System.Drawing.Color.Red
        Me.LblAvviso.Location = New System.Drawing.Point(5, 7)
        Me.LblAvviso.Name = "LblAvviso"
        Me.LblAvviso.Size = New System.Drawing.Size(384, 17)
        Me.LblAvviso.TabIndex = 0
        Me.LblAvviso.Text = "Credenziali di Firma Errate"
        Me.LblAvviso.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CkAltroUtenteFR
        '
        Me.CkAltroUtenteFR.AutoSize = True
        Me.CkAltroUtenteFR.Location = New System.Drawing.Point(309, 3)
        Me.CkAltroUtenteFR.Name = "CkAltroUtenteFR"
        Me.CkAltroUtenteFR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CkAltroUtenteFR.Size = New System.Drawing.Size(82, 17)
        Me.CkAltroUtenteFR.TabIndex = 9
        Me.CkAltroUtenteFR.Text = "Altro Utente"
        Me.CkAltroUtenteFR.UseVisualStyleBackColor = True
        '
        'CkSalvaCredenziali
        '
        Me.CkSalvaCredenziali.AutoSize = True
        Me.CkSalvaCredenziali.Location = New System.Drawing.Point(15, 141)
        Me.CkSalvaCredenziali.Name = "CkSalvaCredenziali"
        Me.CkSalvaCredenziali.Size = New System.Drawing.Size(159, 17)
        Me.CkSalvaCredenziali.TabIndex = 8
        Me.CkSalvaCredenziali.Text = "Salva queste credenziali per"
        Me.CkSalvaCredenziali.UseVisualStyleBackColor = True
        '
        'OptTalvazo
        '
        Me.OptTalvazo.AutoSize = True
        Me.OptTalvazo.Checked = True
        Me.OptTalvazo.Location = New System.Drawing.Point(15, 91)
        Me.OptTalvazo.Name = "OptTalvazo"
        Me.OptTalvazo.Size = New System.Drawing.Size(123, 17)
        Me.OptTalvazo.TabIndex = 5
        Me.OptTalvazo.TabStop = True
        Me.OptTalvazo.Text = "Rilasciata da Talvazo"
        Me.OptTalvazo.UseVisualStyleBackColor = True
        '
        'OptAltri
        '
        Me.OptAltri.AutoSize = True
        Me.OptAltri.Location = New System.Drawing.Point(15, 114)
        Me.OptAltri.Name = "OptAltri"
        Me.OptAltri.Size = New System.Drawing.Size(207, 17)
        Me.OptAltri.TabIndex = 6
        Me.OptAltri.Text = "Rilasciata da Altri; Specifica il Dominio:"
        Me.OptAltri.UseVisualStyleBackColor = True
        '
        'TxtDominioFR
        '
        Me.TxtDominioFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDominioFR.Location = New System.Drawing.Point(228, 111)
        Me.TxtDominioFR.Name = "TxtDominioFR"
        Me.TxtDominioFR.Size = New System.Drawing.Size(154, 21)
        Me.TxtDominioFR.TabIndex = 7
        '
        'TxtUserFR
        '
        Me.TxtUserFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUserFR.Location = New System.Drawing.Point(89, 14)
        Me.TxtUserFR.Name = "TxtUserFR"
        Me.TxtUserFR.Size = New System.Drawing.Size(216, 21)
        Me.TxtUserFR.TabIndex = 2
        '
        'TxtPswFR
        '
        Me.TxtPswFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPswFR.Location = New System.Drawing.Point(89, 39)
        Me.TxtPswFR.Name = "TxtPswFR"
        Me.TxtPswFR.Size = New System.Drawing.Size(216, 21)
        Me.TxtPswFR.TabIndex = 3
        Me.TxtPswFR.UseSystemPasswordChar = True
        '
        'TxtOTPFR
        '
        Me.TxtOTPFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOTPFR.Location = New System.Drawing.Point(89, 64)
        Me.TxtOTPFR.Name = "TxtOTPFR"
        Me.TxtOTPFR.Size = New System.Drawing.Size(216, 21)
        Me.TxtOTPFR.TabIndex = 4
        '
        'LblUserFR
        '
        Me.LblUserFR.AutoSize = True
        Me.LblUserFR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUserFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUserFR.ForeColor = System.Drawing.Color.Black
        Me.LblUserFR.Location = New System.Drawing.Point(12, 14)
        Me.LblUserFR.Name = "LblUserFR"
        Me.LblUserFR.Size = New System.Drawing.Size(50, 16)
        Me.LblUserFR.TabIndex = 0
        Me.LblUserFR.Text = "Utente:"
        '
        'LblPswFR
        '
        Me.LblPswFR.AutoSize = True
        Me.LblPswFR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPswFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPswFR.ForeColor = System.Drawing.Color.Black
        Me.LblPswFR.Location = New System.Drawing.Point(12, 42)
        Me.LblPswFR.Name = "LblPswFR"
        Me.LblPswFR.Size = New System.Drawing.Size(71, 16)
        Me.LblPswFR.TabIndex = 0
        Me.LblPswFR.Text = "Password:"
        '
        'LblOTPFR
        '
        Me.LblOTPFR.AutoSize = True
        Me.LblOTPFR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblOTPFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOTPFR.ForeColor = System.Drawing.Color.Black
        Me.LblOTPFR.Location = New System.Drawing.Point(12, 67)
        Me.LblOTPFR.Name = "LblOTPFR"
        Me.LblOTPFR.Size = New System.Drawing.Size(39, 16)
        Me.LblOTPFR.TabIndex = 0
        Me.LblOTPFR.Text = "OTP:"
        '
        'PnlTitolo
        '
        Me.PnlTitolo.BackColor = System.Drawing.Color.White
        Me.PnlTitolo.Controls.Add(Me.Img1)
        Me.PnlTitolo.Controls.Add(Me.LblTitolo)
        Me.PnlTitolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTitolo.Location = New System.Drawing.Point(0, 0)
        Me.PnlTitolo.Name = "PnlTitolo"
        Me.PnlTitolo.Size = New System.Drawing.Size(394, 35)
        Me.PnlTitolo.TabIndex = 0
        '
        'Img1
        '
        Me.Img1.BackColor = System.Drawing.Color.Transparent
        Me.Img1.Image = CType(resources.GetObject("Img1.Image"), System.Drawing.Image)
        Me.Img1.Location = New System.Drawing.Point(320, 1)
        Me.Img1.Name = "Img1"
        Me.Img1.Size = New System.Drawing.Size(32, 32)
        Me.Img1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Img1.TabIndex = 45
        Me.Img1.TabStop = False
        '
        'LblTitolo
        '
        Me.LblTitolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblTitolo.Location = New System.Drawing.Point(12, 7)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(338, 21)
        Me.LblTitolo.TabIndex = 0
        Me.LblTitolo.Text = "LogIn SmartCard"
        Me.LblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdAnnulla
        '
        Me.CmdAnnulla.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnnulla.Image = My.Resources.Resources.Chiudi32
        Me.CmdAnnulla.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdAnnulla.Location = New System.Drawing.Point(295, 2)
        Me.CmdAnnulla.Name = "CmdAnnulla"
        Me.CmdAnnulla.Size = New System.Drawing.Size(97, 36)
        Me.CmdAnnulla.TabIndex = 11
        Me.CmdAnnulla.Text = "      Annulla"
        Me.CmdAnnulla.UseVisualStyleBackColor = True
        '
        'CmdConferma
        '
        Me.CmdConferma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConferma.Image = My.Resources.Resources.OkNew
        Me.CmdConferma.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdConferma.Location = New System.Drawing.Point(2, 2)
        Me.CmdConferma.Name = "CmdConferma"
        Me.CmdConferma.Size = New System.Drawing.Size(140, 36)
        Me.CmdConferma.TabIndex = 10
        Me.CmdConferma.Text = "     Conferma"
        Me.CmdConferma.UseVisualStyleBackColor = True
        '
        'PnlPulsanti
        '
        Me.PnlPulsanti.Controls.Add(Me.CmdConferma)
        Me.PnlPulsanti.Controls.Add(Me.CmdAnnulla)
        Me.PnlPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlPulsanti.Location = New System.Drawing.Point(0, 314)
        Me.PnlPulsanti.Name = "PnlPulsanti"
        Me.PnlPulsanti.Size = New System.Drawing.Size(394, 40)
        Me.PnlPulsanti.TabIndex = 155
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FirmaNuova")
        Me.ImageList1.Images.SetKeyName(1, "Aruba")
        '
        'FrmPinSmartCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 354)
        Me.Controls.Add(Me.PnlPulsanti)
        Me.Controls.Add(Me.PnlTitolo)
        Me.Controls.Add(Me.PnlFirmaRemota)
        Me.Controls.Add(Me.PnlSmartCard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPinSmartCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Codice Pin SmartCard"
        Me.TopMost = True
        Me.PnlSmartCard.ResumeLayout(False)
        Me.PnlSmartCard.PerformLayout()
        Me.PnlFirmaRemota.ResumeLayout(False)
        Me.PnlFirmaRemota.PerformLayout()
        Me.PnlAvviso.ResumeLayout(False)
        Me.PnlTitolo.ResumeLayout(False)
        Me.PnlTitolo.PerformLayout()
        CType(Me.Img1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlSmartCard As System.Windows.Forms.Panel
    Friend WithEvents PnlFirmaRemota As System.Windows.Forms.Panel
    Friend WithEvents PnlTitolo As System.Windows.Forms.Panel
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents Img1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtPin As System.Windows.Forms.TextBox
    Friend WithEvents TxtFirmatario As System.Windows.Forms.TextBox
    Friend WithEvents CkAltroUtenteFR As System.Windows.Forms.CheckBox
    Friend WithEvents CkSalvaCredenziali As System.Windows.Forms.CheckBox
    Friend WithEvents OptTalvazo As System.Windows.Forms.RadioButton
    Friend WithEvents OptAltri As System.Windows.Forms.RadioButton
    Friend WithEvents TxtDominioFR As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserFR As System.Windows.Forms.TextBox
    Friend WithEvents TxtPswFR As System.Windows.Forms.TextBox
    Friend WithEvents TxtOTPFR As System.Windows.Forms.TextBox
    Friend WithEvents LblUserFR As System.Windows.Forms.Label
    Friend WithEvents LblPswFR As System.Windows.Forms.Label
    Friend WithEvents LblOTPFR As System.Windows.Forms.Label
    Friend WithEvents CmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents CmdConferma As System.Windows.Forms.Button
    Friend WithEvents PnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents PnlAvviso As System.Windows.Forms.Panel
    Friend WithEvents LblAvviso As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
