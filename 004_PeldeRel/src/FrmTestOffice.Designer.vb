<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTestOffice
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
        Me.CmdApriWord = New System.Windows.Forms.Button()
        Me.CmdApriDoc = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OptOpenOffice = New System.Windows.Forms.RadioButton()
        Me.OptOffice = New System.Windows.Forms.RadioButton()
        Me.CmdChiudiDoc = New System.Windows.Forms.Button()
        Me.CmdChiudiWord = New System.Windows.Forms.Button()
        Me.FraWord = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OptOpenOfficeCalc = New System.Windows.Forms.RadioButton()
        Me.OptExcel = New System.Windows.Forms.RadioButton()
        Me.CmdChiudiDocExcel = New System.Windows.Forms.Button()
        Me.CmdChiudiExcel = New System.Windows.Forms.Button()
        Me.CmdApriExcel = New System.Windows.Forms.Button()
        Me.CmdApriDocExcel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdApriWord
        '
        Me.CmdApriWord.Location = New System.Drawing.Point(6, 41)
        Me.CmdApriWord.Name = "CmdApriWord"
        Me.CmdApriWord.Size = New System.Drawing.Size(75, 23)
        Me.CmdApriWord.TabIndex = 0
        Me.CmdApriWord.Text = "Apri Word"
        Me.CmdApriWord.UseVisualStyleBackColor = True
        '
        'CmdApriDoc
        '
        Me.CmdApriDoc.Location = New System.Drawing.Point(87, 41)
        Me.CmdApriDoc.Name = "CmdApriDoc"
        Me.CmdApriDoc.Size = New System.Drawing.Size(97, 23)
        Me.CmdApriDoc.TabIndex = 1
        Me.CmdApriDoc.Text = "Apri Doc. Test"
        Me.CmdApriDoc.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptOpenOffice)
        Me.GroupBox1.Controls.Add(Me.OptOffice)
        Me.GroupBox1.Controls.Add(Me.CmdChiudiDoc)
        Me.GroupBox1.Controls.Add(Me.CmdChiudiWord)
        Me.GroupBox1.Controls.Add(Me.CmdApriWord)
        Me.GroupBox1.Controls.Add(Me.CmdApriDoc)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 70)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TestWord"
        '
        'OptOpenOffice
        '
        Me.OptOpenOffice.AutoSize = True
        Me.OptOpenOffice.Location = New System.Drawing.Point(112, 19)
        Me.OptOpenOffice.Name = "OptOpenOffice"
        Me.OptOpenOffice.Size = New System.Drawing.Size(82, 17)
        Me.OptOpenOffice.TabIndex = 5
        Me.OptOpenOffice.Text = "Open Office"
        Me.OptOpenOffice.UseVisualStyleBackColor = True
        '
        'OptOffice
        '
        Me.OptOffice.AutoSize = True
        Me.OptOffice.Checked = True
        Me.OptOffice.Location = New System.Drawing.Point(7, 19)
        Me.OptOffice.Name = "OptOffice"
        Me.OptOffice.Size = New System.Drawing.Size(99, 17)
        Me.OptOffice.TabIndex = 4
        Me.OptOffice.TabStop = True
        Me.OptOffice.Text = "Microsoft Office"
        Me.OptOffice.UseVisualStyleBackColor = True
        '
        'CmdChiudiDoc
        '
        Me.CmdChiudiDoc.Location = New System.Drawing.Point(190, 41)
        Me.CmdChiudiDoc.Name = "CmdChiudiDoc"
        Me.CmdChiudiDoc.Size = New System.Drawing.Size(97, 23)
        Me.CmdChiudiDoc.TabIndex = 2
        Me.CmdChiudiDoc.Text = "Chiudi Doc. Test"
        Me.CmdChiudiDoc.UseVisualStyleBackColor = True
        '
        'CmdChiudiWord
        '
        Me.CmdChiudiWord.Location = New System.Drawing.Point(293, 41)
        Me.CmdChiudiWord.Name = "CmdChiudiWord"
        Me.CmdChiudiWord.Size = New System.Drawing.Size(75, 23)
        Me.CmdChiudiWord.TabIndex = 3
        Me.CmdChiudiWord.Text = "Chiudi Word"
        Me.CmdChiudiWord.UseVisualStyleBackColor = True
        '
        'FraWord
        '
        Me.FraWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FraWord.ForeColor = System.Drawing.Color.Black
        Me.FraWord.Location = New System.Drawing.Point(5, 81)
        Me.FraWord.Name = "FraWord"
        Me.FraWord.Size = New System.Drawing.Size(774, 475)
        Me.FraWord.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OptOpenOfficeCalc)
        Me.GroupBox2.Controls.Add(Me.OptExcel)
        Me.GroupBox2.Controls.Add(Me.CmdChiudiDocExcel)
        Me.GroupBox2.Controls.Add(Me.CmdChiudiExcel)
        Me.GroupBox2.Controls.Add(Me.CmdApriExcel)
        Me.GroupBox2.Controls.Add(Me.CmdApriDocExcel)
        Me.GroupBox2.Location = New System.Drawing.Point(403, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 70)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "TestExcel"
        '
        'OptOpenOfficeCalc
        '
        Me.OptOpenOfficeCalc.AutoSize = True
        Me.OptOpenOfficeCalc.Location = New System.Drawing.Point(112, 19)
        Me.OptOpenOfficeCalc.Name = "OptOpenOfficeCalc"
        Me.OptOpenOfficeCalc.Size = New System.Drawing.Size(82, 17)
        Me.OptOpenOfficeCalc.TabIndex = 5
        Me.OptOpenOfficeCalc.Text = "Open Office"
        Me.OptOpenOfficeCalc.UseVisualStyleBackColor = True
        '
        'OptExcel
        '
        Me.OptExcel.AutoSize = True
        Me.OptExcel.Checked = True
        Me.OptExcel.Location = New System.Drawing.Point(7, 19)
        Me.OptExcel.Name = "OptExcel"
        Me.OptExcel.Size = New System.Drawing.Size(99, 17)
        Me.OptExcel.TabIndex = 4
        Me.OptExcel.TabStop = True
        Me.OptExcel.Text = "Microsoft Office"
        Me.OptExcel.UseVisualStyleBackColor = True
        '
        'CmdChiudiDocExcel
        '
        Me.CmdChiudiDocExcel.Location = New System.Drawing.Point(190, 41)
        Me.CmdChiudiDocExcel.Name = "CmdChiudiDocExcel"
        Me.CmdChiudiDocExcel.Size = New System.Drawing.Size(97, 23)
        Me.CmdChiudiDocExcel.TabIndex = 2
        Me.CmdChiudiDocExcel.Text = "Chiudi Doc. Test"
        Me.CmdChiudiDocExcel.UseVisualStyleBackColor = True
        '
        'CmdChiudiExcel
        '
        Me.CmdChiudiExcel.Location = New System.Drawing.Point(293, 41)
        Me.CmdChiudiExcel.Name = "CmdChiudiExcel"
        Me.CmdChiudiExcel.Size = New System.Drawing.Size(75, 23)
        Me.CmdChiudiExcel.TabIndex = 3
        Me.CmdChiudiExcel.Text = "Chiudi Excel"
        Me.CmdChiudiExcel.UseVisualStyleBackColor = True
        '
        'CmdApriExcel
        '
        Me.CmdApriExcel.Location = New System.Drawing.Point(6, 41)
        Me.CmdApriExcel.Name = "CmdApriExcel"
        Me.CmdApriExcel.Size = New System.Drawing.Size(75, 23)
        Me.CmdApriExcel.TabIndex = 0
        Me.CmdApriExcel.Text = "Apri Excel"
        Me.CmdApriExcel.UseVisualStyleBackColor = True
        '
        'CmdApriDocExcel
        '
        Me.CmdApriDocExcel.Location = New System.Drawing.Point(87, 41)
        Me.CmdApriDocExcel.Name = "CmdApriDocExcel"
        Me.CmdApriDocExcel.Size = New System.Drawing.Size(97, 23)
        Me.CmdApriDocExcel.TabIndex = 1
        Me.CmdApriDocExcel.Text = "Apri Doc. Test"
        Me.CmdApriDocExcel.UseVisualStyleBackColor = True
        '
        'FrmTestOffice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.FraWord)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmTestOffice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Funzionamento Office"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdApriWord As System.Windows.Forms.Button
    Friend WithEvents CmdApriDoc As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FraWord As System.Windows.Forms.Panel
    Friend WithEvents CmdChiudiDoc As System.Windows.Forms.Button
    Friend WithEvents CmdChiudiWord As System.Windows.Forms.Button
    Friend WithEvents OptOpenOffice As System.Windows.Forms.RadioButton
    Friend WithEvents OptOffice As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OptOpenOfficeCalc As System.Windows.Forms.RadioButton
    Friend WithEvents OptExcel As System.Windows.Forms.RadioButton
    Friend WithEvents CmdChiudiDocExcel As System.Windows.Forms.Button
    Friend WithEvents CmdChiudiExcel As System.Windows.Forms.Button
    Friend WithEvents CmdApriExcel As System.Windows.Forms.Button
    Friend WithEvents CmdApriDocExcel As System.Windows.Forms.Button
End Class
