<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdateDiretto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUpdateDiretto))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CmdUscita = New System.Windows.Forms.Button()
        Me.CmdAvanti = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.PnlElenco = New System.Windows.Forms.GroupBox()
        Me.LstAggiornamenti = New System.Windows.Forms.ListView()
        Me.PnlDettagli = New System.Windows.Forms.GroupBox()
        Me.PrgBar1 = New System.Windows.Forms.ProgressBar()
        Me.LblSize = New System.Windows.Forms.Label()
        Me.LblDestinazione = New System.Windows.Forms.Label()
        Me.LblStato = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Programma = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Versione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataRilascio = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Dimensioni = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stato = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.PnlElenco.SuspendLayout()
        Me.PnlDettagli.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(17, 147)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(43, 43)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(84, 114)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'CmdUscita
        '
        Me.CmdUscita.Location = New System.Drawing.Point(457, 223)
        Me.CmdUscita.Name = "CmdUscita"
        Me.CmdUscita.Size = New System.Drawing.Size(75, 23)
        Me.CmdUscita.TabIndex = 11
        Me.CmdUscita.Text = "Chiudi"
        Me.CmdUscita.UseVisualStyleBackColor = True
        '
        'CmdAvanti
        '
        Me.CmdAvanti.Location = New System.Drawing.Point(336, 223)
        Me.CmdAvanti.Name = "CmdAvanti"
        Me.CmdAvanti.Size = New System.Drawing.Size(98, 23)
        Me.CmdAvanti.TabIndex = 10
        Me.CmdAvanti.Text = "Avanti >>"
        Me.CmdAvanti.UseVisualStyleBackColor = True
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stato})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 253)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(534, 22)
        Me.StatusBar1.TabIndex = 9
        Me.StatusBar1.Text = "StatusStrip1"
        '
        'PnlElenco
        '
        Me.PnlElenco.Controls.Add(Me.LstAggiornamenti)
        Me.PnlElenco.Controls.Add(Me.PnlDettagli)
        Me.PnlElenco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlElenco.Location = New System.Drawing.Point(97, 1)
        Me.PnlElenco.Name = "PnlElenco"
        Me.PnlElenco.Padding = New System.Windows.Forms.Padding(2)
        Me.PnlElenco.Size = New System.Drawing.Size(435, 219)
        Me.PnlElenco.TabIndex = 8
        Me.PnlElenco.TabStop = False
        Me.PnlElenco.Text = "Selezionare gli Aggiornamenti da Effettuare"
        '
        'LstAggiornamenti
        '
        Me.LstAggiornamenti.CheckBoxes = True
        Me.LstAggiornamenti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Programma, Me.Versione, Me.DataRilascio, Me.Dimensioni})
        Me.LstAggiornamenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstAggiornamenti.Location = New System.Drawing.Point(5, 14)
        Me.LstAggiornamenti.Name = "LstAggiornamenti"
        Me.LstAggiornamenti.Size = New System.Drawing.Size(425, 123)
        Me.LstAggiornamenti.TabIndex = 1
        Me.LstAggiornamenti.UseCompatibleStateImageBehavior = False
        Me.LstAggiornamenti.View = System.Windows.Forms.View.Details
        '
        'PnlDettagli
        '
        Me.PnlDettagli.Controls.Add(Me.PrgBar1)
        Me.PnlDettagli.Controls.Add(Me.LblSize)
        Me.PnlDettagli.Controls.Add(Me.LblDestinazione)
        Me.PnlDettagli.Controls.Add(Me.LblStato)
        Me.PnlDettagli.Location = New System.Drawing.Point(5, 143)
        Me.PnlDettagli.Name = "PnlDettagli"
        Me.PnlDettagli.Padding = New System.Windows.Forms.Padding(2)
        Me.PnlDettagli.Size = New System.Drawing.Size(425, 71)
        Me.PnlDettagli.TabIndex = 0
        Me.PnlDettagli.TabStop = False
        Me.PnlDettagli.Text = "Dettagli Aggiornamento"
        '
        'PrgBar1
        '
        Me.PrgBar1.Location = New System.Drawing.Point(5, 45)
        Me.PrgBar1.Name = "PrgBar1"
        Me.PrgBar1.Size = New System.Drawing.Size(232, 20)
        Me.PrgBar1.TabIndex = 4
        '
        'LblSize
        '
        Me.LblSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSize.Location = New System.Drawing.Point(339, 13)
        Me.LblSize.Name = "LblSize"
        Me.LblSize.Size = New System.Drawing.Size(78, 13)
        Me.LblSize.TabIndex = 2
        Me.LblSize.Text = "0 MB"
        Me.LblSize.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblDestinazione
        '
        Me.LblDestinazione.AutoSize = True
        Me.LblDestinazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDestinazione.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDestinazione.Location = New System.Drawing.Point(2, 28)
        Me.LblDestinazione.Name = "LblDestinazione"
        Me.LblDestinazione.Size = New System.Drawing.Size(68, 13)
        Me.LblDestinazione.TabIndex = 1
        Me.LblDestinazione.Text = "Destinazione"
        '
        'LblStato
        '
        Me.LblStato.AutoSize = True
        Me.LblStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStato.ForeColor = System.Drawing.Color.DarkRed
        Me.LblStato.Location = New System.Drawing.Point(2, 13)
        Me.LblStato.Name = "LblStato"
        Me.LblStato.Size = New System.Drawing.Size(37, 13)
        Me.LblStato.TabIndex = 0
        Me.LblStato.Text = "Stato"
        '
        'Programma
        '
        Me.Programma.Text = "Programma"
        Me.Programma.Width = 188
        '
        'Versione
        '
        Me.Versione.Text = "Vers."
        Me.Versione.Width = 45
        '
        'DataRilascio
        '
        Me.DataRilascio.Text = "Data Rilascio"
        Me.DataRilascio.Width = 95
        '
        'Dimensioni
        '
        Me.Dimensioni.Text = "Dimensioni"
        Me.Dimensioni.Width = 76
        '
        'Stato
        '
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(121, 17)
        Me.Stato.Text = "ToolStripStatusLabel1"
        '
        'FrmUpdateDiretto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 275)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CmdUscita)
        Me.Controls.Add(Me.CmdAvanti)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.PnlElenco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmUpdateDiretto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Diretto"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.PnlElenco.ResumeLayout(False)
        Me.PnlDettagli.ResumeLayout(False)
        Me.PnlDettagli.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdUscita As System.Windows.Forms.Button
    Friend WithEvents CmdAvanti As System.Windows.Forms.Button
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PnlElenco As System.Windows.Forms.GroupBox
    Friend WithEvents LstAggiornamenti As System.Windows.Forms.ListView
    Friend WithEvents PnlDettagli As System.Windows.Forms.GroupBox
    Friend WithEvents PrgBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LblSize As System.Windows.Forms.Label
    Friend WithEvents LblDestinazione As System.Windows.Forms.Label
    Friend WithEvents LblStato As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Programma As System.Windows.Forms.ColumnHeader
    Friend WithEvents Versione As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataRilascio As System.Windows.Forms.ColumnHeader
    Friend WithEvents Dimensioni As System.Windows.Forms.ColumnHeader
    Friend WithEvents Stato As System.Windows.Forms.ToolStripStatusLabel
End Class
