<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOmissis
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.LblNomeCampo = New System.Windows.Forms.Label()
        Me.LblDescr1 = New System.Windows.Forms.Label()
        Me.TxtValore1 = New System.Windows.Forms.TextBox()
        Me.TxtValore2 = New System.Windows.Forms.TextBox()
        Me.LblDescr2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.cmdConferma = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitolo
        '
        Me.LblTitolo.BackColor = System.Drawing.Color.White
        Me.LblTitolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblTitolo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(323, 20)
        Me.LblTitolo.TabIndex = 0
        Me.LblTitolo.Text = "Inserimento Campo per Copie"
        Me.LblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNomeCampo
        '
        Me.LblNomeCampo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblNomeCampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeCampo.Location = New System.Drawing.Point(0, 22)
        Me.LblNomeCampo.Name = "LblNomeCampo"
        Me.LblNomeCampo.Size = New System.Drawing.Size(323, 17)
        Me.LblNomeCampo.TabIndex = 1
        Me.LblNomeCampo.Text = "Nome campo:"
        Me.LblNomeCampo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblDescr1
        '
        Me.LblDescr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDescr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescr1.Location = New System.Drawing.Point(1, 39)
        Me.LblDescr1.Name = "LblDescr1"
        Me.LblDescr1.Size = New System.Drawing.Size(323, 17)
        Me.LblDescr1.TabIndex = 2
        Me.LblDescr1.Text = "Testo Da Visualizzare nell'Originale:"
        '
        'TxtValore1
        '
        Me.TxtValore1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtValore1.Location = New System.Drawing.Point(4, 59)
        Me.TxtValore1.MaxLength = 255
        Me.TxtValore1.Name = "TxtValore1"
        Me.TxtValore1.Size = New System.Drawing.Size(316, 20)
        Me.TxtValore1.TabIndex = 3
        Me.TxtValore1.WordWrap = False
        '
        'TxtValore2
        '
        Me.TxtValore2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtValore2.Location = New System.Drawing.Point(4, 110)
        Me.TxtValore2.MaxLength = 255
        Me.TxtValore2.Name = "TxtValore2"
        Me.TxtValore2.Size = New System.Drawing.Size(316, 20)
        Me.TxtValore2.TabIndex = 5
        Me.TxtValore2.WordWrap = False
        '
        'LblDescr2
        '
        Me.LblDescr2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDescr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescr2.Location = New System.Drawing.Point(1, 90)
        Me.LblDescr2.Name = "LblDescr2"
        Me.LblDescr2.Size = New System.Drawing.Size(323, 17)
        Me.LblDescr2.TabIndex = 4
        Me.LblDescr2.Text = "Testo Da Visualizzare nella Copia:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAnnulla)
        Me.Panel1.Controls.Add(Me.cmdConferma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 138)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(324, 43)
        Me.Panel1.TabIndex = 6
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnnulla.Image = My.Resources.Resources.Chiudi32
        Me.cmdAnnulla.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdAnnulla.Location = New System.Drawing.Point(214, 3)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(106, 36)
        Me.cmdAnnulla.TabIndex = 8
        Me.cmdAnnulla.Text = "       Annulla"
        Me.cmdAnnulla.UseVisualStyleBackColor = True
        '
        'cmdConferma
        '
        Me.cmdConferma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConferma.Image = My.Resources.Resources.OkNew
        Me.cmdConferma.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConferma.Location = New System.Drawing.Point(4, 3)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.Size = New System.Drawing.Size(106, 36)
        Me.cmdConferma.TabIndex = 7
        Me.cmdConferma.Text = "     Conferma"
        Me.cmdConferma.UseVisualStyleBackColor = True
        '
        'FrmOmissis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(324, 181)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtValore2)
        Me.Controls.Add(Me.LblDescr2)
        Me.Controls.Add(Me.TxtValore1)
        Me.Controls.Add(Me.LblDescr1)
        Me.Controls.Add(Me.LblNomeCampo)
        Me.Controls.Add(Me.LblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "FrmOmissis"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imposta Valore Campo"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents LblNomeCampo As System.Windows.Forms.Label
    Friend WithEvents LblDescr1 As System.Windows.Forms.Label
    Friend WithEvents TxtValore1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtValore2 As System.Windows.Forms.TextBox
    Friend WithEvents LblDescr2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdConferma As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
End Class
