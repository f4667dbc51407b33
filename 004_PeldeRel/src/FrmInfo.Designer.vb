<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfo))
        Me.LblStato = New System.Windows.Forms.Label()
        Me.TmrAttesa = New System.Windows.Forms.Timer(Me.components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MnuIcona = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DettagliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CkDesktop = New System.Windows.Forms.CheckBox()
        Me.CkEsecuzioneAutomatica = New System.Windows.Forms.CheckBox()
        Me.CmdTest = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CKRicordaPin = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdTestFR = New System.Windows.Forms.Button()
        Me.LblStatoFirma = New System.Windows.Forms.Label()
        Me.CmdTestWindows = New System.Windows.Forms.Button()
        Me.CmdTestaElmenia = New System.Windows.Forms.Button()
        Me.CmdTestaDigitalSign = New System.Windows.Forms.Button()
        Me.CKWindows = New System.Windows.Forms.CheckBox()
        Me.CKElmenia = New System.Windows.Forms.CheckBox()
        Me.CKDigitalSign = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdForzaChiusura = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblVersione = New System.Windows.Forms.Label()
        Me.LblDataAgg = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPathExe = New System.Windows.Forms.TextBox()
        Me.TxtPathSiClient = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MnuIcona.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblStato
        '
        Me.LblStato.AutoSize = True
        Me.LblStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStato.ForeColor = System.Drawing.Color.Black
        Me.LblStato.Location = New System.Drawing.Point(6, 15)
        Me.LblStato.Name = "LblStato"
        Me.LblStato.Size = New System.Drawing.Size(58, 13)
        Me.LblStato.TabIndex = 5
        Me.LblStato.Text = "In Attesa..."
        '
        'TmrAttesa
        '
        Me.TmrAttesa.Interval = 500
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.MnuIcona
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "NotifyIcon1"
        Me.TrayIcon.Visible = True
        '
        'MnuIcona
        '
        Me.MnuIcona.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DettagliToolStripMenuItem, Me.ToolStripMenuItem1, Me.EsciToolStripMenuItem})
        Me.MnuIcona.Name = "MnuIcona"
        Me.MnuIcona.Size = New System.Drawing.Size(116, 54)
        '
        'DettagliToolStripMenuItem
        '
        Me.DettagliToolStripMenuItem.Name = "DettagliToolStripMenuItem"
        Me.DettagliToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.DettagliToolStripMenuItem.Text = "Dettagli"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(112, 6)
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(48, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PeldeRel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(478, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Questo Applicativo serve per semplificare la gestione dei testi per i programmi W" & _
    "eb."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtPathSiClient)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtPathExe)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CkDesktop)
        Me.GroupBox1.Controls.Add(Me.CkEsecuzioneAutomatica)
        Me.GroupBox1.Controls.Add(Me.LblStato)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox1.Location = New System.Drawing.Point(3, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 143)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Impostazioni PeldeRel"
        '
        'CkDesktop
        '
        Me.CkDesktop.AutoSize = True
        Me.CkDesktop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkDesktop.ForeColor = System.Drawing.Color.Black
        Me.CkDesktop.Location = New System.Drawing.Point(6, 49)
        Me.CkDesktop.Name = "CkDesktop"
        Me.CkDesktop.Size = New System.Drawing.Size(147, 17)
        Me.CkDesktop.TabIndex = 7
        Me.CkDesktop.Text = "Mostra Icona sul Desktop"
        Me.CkDesktop.UseVisualStyleBackColor = True
        '
        'CkEsecuzioneAutomatica
        '
        Me.CkEsecuzioneAutomatica.AutoSize = True
        Me.CkEsecuzioneAutomatica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkEsecuzioneAutomatica.ForeColor = System.Drawing.Color.Black
        Me.CkEsecuzioneAutomatica.Location = New System.Drawing.Point(6, 32)
        Me.CkEsecuzioneAutomatica.Name = "CkEsecuzioneAutomatica"
        Me.CkEsecuzioneAutomatica.Size = New System.Drawing.Size(242, 17)
        Me.CkEsecuzioneAutomatica.TabIndex = 6
        Me.CkEsecuzioneAutomatica.Text = "Esegui Automaticamente all'avvio di Windows"
        Me.CkEsecuzioneAutomatica.UseVisualStyleBackColor = True
        '
        'CmdTest
        '
        Me.CmdTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTest.Location = New System.Drawing.Point(6, 14)
        Me.CmdTest.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdTest.Name = "CmdTest"
        Me.CmdTest.Size = New System.Drawing.Size(128, 20)
        Me.CmdTest.TabIndex = 24
        Me.CmdTest.Text = "Test Office"
        Me.CmdTest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdTest.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CKRicordaPin)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CmdTestFR)
        Me.GroupBox2.Controls.Add(Me.LblStatoFirma)
        Me.GroupBox2.Controls.Add(Me.CmdTestWindows)
        Me.GroupBox2.Controls.Add(Me.CmdTestaElmenia)
        Me.GroupBox2.Controls.Add(Me.CmdTestaDigitalSign)
        Me.GroupBox2.Controls.Add(Me.CKWindows)
        Me.GroupBox2.Controls.Add(Me.CKElmenia)
        Me.GroupBox2.Controls.Add(Me.CKDigitalSign)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox2.Location = New System.Drawing.Point(258, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 143)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Impostazioni Firma Digitale"
        '
        'CKRicordaPin
        '
        Me.CKRicordaPin.AutoSize = True
        Me.CKRicordaPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKRicordaPin.ForeColor = System.Drawing.Color.Black
        Me.CKRicordaPin.Location = New System.Drawing.Point(6, 16)
        Me.CKRicordaPin.Name = "CKRicordaPin"
        Me.CKRicordaPin.Size = New System.Drawing.Size(136, 17)
        Me.CKRicordaPin.TabIndex = 13
        Me.CKRicordaPin.Text = "Ricorda PIN per 10 min"
        Me.ToolTip1.SetToolTip(Me.CKRicordaPin, "Disponibile solo per DigitalSign e Elmenia: il pin inserito viene memorizzato per" & _
        " 10 min")
        Me.CKRicordaPin.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Firma con Firma Remota Aruba"
        '
        'CmdTestFR
        '
        Me.CmdTestFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTestFR.Location = New System.Drawing.Point(192, 99)
        Me.CmdTestFR.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdTestFR.Name = "CmdTestFR"
        Me.CmdTestFR.Size = New System.Drawing.Size(79, 20)
        Me.CmdTestFR.TabIndex = 21
        Me.CmdTestFR.Text = "Testa Firma"
        Me.CmdTestFR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdTestFR.UseVisualStyleBackColor = True
        '
        'LblStatoFirma
        '
        Me.LblStatoFirma.AutoSize = True
        Me.LblStatoFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatoFirma.ForeColor = System.Drawing.Color.Black
        Me.LblStatoFirma.Location = New System.Drawing.Point(3, 121)
        Me.LblStatoFirma.Name = "LblStatoFirma"
        Me.LblStatoFirma.Size = New System.Drawing.Size(58, 13)
        Me.LblStatoFirma.TabIndex = 22
        Me.LblStatoFirma.Text = "In Attesa..."
        '
        'CmdTestWindows
        '
        Me.CmdTestWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTestWindows.Location = New System.Drawing.Point(192, 78)
        Me.CmdTestWindows.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdTestWindows.Name = "CmdTestWindows"
        Me.CmdTestWindows.Size = New System.Drawing.Size(79, 20)
        Me.CmdTestWindows.TabIndex = 19
        Me.CmdTestWindows.Text = "Testa Firma"
        Me.CmdTestWindows.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdTestWindows.UseVisualStyleBackColor = True
        '
        'CmdTestaElmenia
        '
        Me.CmdTestaElmenia.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTestaElmenia.Location = New System.Drawing.Point(192, 57)
        Me.CmdTestaElmenia.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdTestaElmenia.Name = "CmdTestaElmenia"
        Me.CmdTestaElmenia.Size = New System.Drawing.Size(79, 20)
        Me.CmdTestaElmenia.TabIndex = 17
        Me.CmdTestaElmenia.Text = "Testa Firma"
        Me.CmdTestaElmenia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdTestaElmenia.UseVisualStyleBackColor = True
        '
        'CmdTestaDigitalSign
        '
        Me.CmdTestaDigitalSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTestaDigitalSign.Location = New System.Drawing.Point(192, 36)
        Me.CmdTestaDigitalSign.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdTestaDigitalSign.Name = "CmdTestaDigitalSign"
        Me.CmdTestaDigitalSign.Size = New System.Drawing.Size(79, 20)
        Me.CmdTestaDigitalSign.TabIndex = 15
        Me.CmdTestaDigitalSign.Text = "Testa Firma"
        Me.CmdTestaDigitalSign.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdTestaDigitalSign.UseVisualStyleBackColor = True
        '
        'CKWindows
        '
        Me.CKWindows.AutoSize = True
        Me.CKWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKWindows.ForeColor = System.Drawing.Color.Black
        Me.CKWindows.Location = New System.Drawing.Point(6, 80)
        Me.CKWindows.Name = "CKWindows"
        Me.CKWindows.Size = New System.Drawing.Size(169, 17)
        Me.CKWindows.TabIndex = 18
        Me.CKWindows.Text = "Firma con Videata di Windows"
        Me.CKWindows.UseVisualStyleBackColor = True
        '
        'CKElmenia
        '
        Me.CKElmenia.AutoSize = True
        Me.CKElmenia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKElmenia.ForeColor = System.Drawing.Color.Black
        Me.CKElmenia.Location = New System.Drawing.Point(6, 59)
        Me.CKElmenia.Name = "CKElmenia"
        Me.CKElmenia.Size = New System.Drawing.Size(114, 17)
        Me.CKElmenia.TabIndex = 16
        Me.CKElmenia.Text = "Firma con Elmenia"
        Me.CKElmenia.UseVisualStyleBackColor = True
        '
        'CKDigitalSign
        '
        Me.CKDigitalSign.AutoSize = True
        Me.CKDigitalSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKDigitalSign.ForeColor = System.Drawing.Color.Black
        Me.CKDigitalSign.Location = New System.Drawing.Point(6, 38)
        Me.CKDigitalSign.Name = "CKDigitalSign"
        Me.CKDigitalSign.Size = New System.Drawing.Size(125, 17)
        Me.CKDigitalSign.TabIndex = 14
        Me.CKDigitalSign.Text = "Firma con DigitalSign"
        Me.CKDigitalSign.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'CmdForzaChiusura
        '
        Me.CmdForzaChiusura.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdForzaChiusura.Location = New System.Drawing.Point(6, 37)
        Me.CmdForzaChiusura.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdForzaChiusura.Name = "CmdForzaChiusura"
        Me.CmdForzaChiusura.Size = New System.Drawing.Size(128, 20)
        Me.CmdForzaChiusura.TabIndex = 25
        Me.CmdForzaChiusura.Text = "Chiudi Doc Word Bloccati"
        Me.CmdForzaChiusura.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdForzaChiusura.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CmdTest)
        Me.GroupBox3.Controls.Add(Me.CmdForzaChiusura)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox3.Location = New System.Drawing.Point(3, 199)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 60)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Utility"
        '
        'LblVersione
        '
        Me.LblVersione.AutoSize = True
        Me.LblVersione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersione.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblVersione.Location = New System.Drawing.Point(152, 1)
        Me.LblVersione.Name = "LblVersione"
        Me.LblVersione.Size = New System.Drawing.Size(77, 15)
        Me.LblVersione.TabIndex = 1
        Me.LblVersione.Text = "PeldeRel"
        '
        'LblDataAgg
        '
        Me.LblDataAgg.AutoSize = True
        Me.LblDataAgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDataAgg.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblDataAgg.Location = New System.Drawing.Point(152, 18)
        Me.LblDataAgg.Name = "LblDataAgg"
        Me.LblDataAgg.Size = New System.Drawing.Size(77, 15)
        Me.LblDataAgg.TabIndex = 2
        Me.LblDataAgg.Text = "PeldeRel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Path Installazione"
        '
        'TxtPathExe
        '
        Me.TxtPathExe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPathExe.Location = New System.Drawing.Point(6, 83)
        Me.TxtPathExe.Name = "TxtPathExe"
        Me.TxtPathExe.ReadOnly = True
        Me.TxtPathExe.Size = New System.Drawing.Size(238, 20)
        Me.TxtPathExe.TabIndex = 9
        '
        'TxtPathSiClient
        '
        Me.TxtPathSiClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPathSiClient.Location = New System.Drawing.Point(6, 117)
        Me.TxtPathSiClient.Name = "TxtPathSiClient"
        Me.TxtPathSiClient.ReadOnly = True
        Me.TxtPathSiClient.Size = New System.Drawing.Size(238, 20)
        Me.TxtPathSiClient.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Path Siclient"
        '
        'FrmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 260)
        Me.Controls.Add(Me.LblDataAgg)
        Me.Controls.Add(Me.LblVersione)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Informazioni su PeldeRel"
        Me.MnuIcona.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblStato As System.Windows.Forms.Label
    Friend WithEvents TmrAttesa As System.Windows.Forms.Timer
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MnuIcona As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DettagliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CkDesktop As System.Windows.Forms.CheckBox
    Friend WithEvents CkEsecuzioneAutomatica As System.Windows.Forms.CheckBox
    Friend WithEvents CmdTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CKWindows As System.Windows.Forms.CheckBox
    Friend WithEvents CKElmenia As System.Windows.Forms.CheckBox
    Friend WithEvents CKDigitalSign As System.Windows.Forms.CheckBox
    Friend WithEvents CmdTestWindows As System.Windows.Forms.Button
    Friend WithEvents CmdTestaElmenia As System.Windows.Forms.Button
    Friend WithEvents CmdTestaDigitalSign As System.Windows.Forms.Button
    Friend WithEvents LblStatoFirma As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdTestFR As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CKRicordaPin As System.Windows.Forms.CheckBox
    Friend WithEvents CmdForzaChiusura As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblVersione As System.Windows.Forms.Label
    Friend WithEvents LblDataAgg As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPathSiClient As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPathExe As System.Windows.Forms.TextBox

End Class
