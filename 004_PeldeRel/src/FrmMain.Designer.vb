<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SSTab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.TabPage1)
        Me.SSTab1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab1.ImageList = Me.ImageList1
        Me.SSTab1.ItemSize = New System.Drawing.Size(200, 25)
        Me.SSTab1.Location = New System.Drawing.Point(0, 0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(784, 27)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(776, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Documento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Firma")
        Me.ImageList1.Images.SetKeyName(1, "Firma2")
        Me.ImageList1.Images.SetKeyName(2, "Firma3")
        Me.ImageList1.Images.SetKeyName(3, "Mdb")
        Me.ImageList1.Images.SetKeyName(4, "Xls")
        Me.ImageList1.Images.SetKeyName(5, "Doc")
        Me.ImageList1.Images.SetKeyName(6, "PDFA")
        Me.ImageList1.Images.SetKeyName(7, "PDF")
        Me.ImageList1.Images.SetKeyName(8, "Mail")
        Me.ImageList1.Images.SetKeyName(9, "PEC")
        Me.ImageList1.Images.SetKeyName(10, "Xml")
        Me.ImageList1.Images.SetKeyName(11, "Tif")
        Me.ImageList1.Images.SetKeyName(12, "Jpeg")
        Me.ImageList1.Images.SetKeyName(13, "Gif")
        Me.ImageList1.Images.SetKeyName(14, "Bmp")
        Me.ImageList1.Images.SetKeyName(15, "Txt")
        Me.ImageList1.Images.SetKeyName(16, "Html")
        Me.ImageList1.Images.SetKeyName(17, "Sconosciuto")
        Me.ImageList1.Images.SetKeyName(18, "TalvazoPDF")
        Me.ImageList1.Images.SetKeyName(19, "TalvazoGenerico")
        Me.ImageList1.Images.SetKeyName(20, "TalvazoWord")
        Me.ImageList1.Images.SetKeyName(21, "TalvazoExcel")
        Me.ImageList1.Images.SetKeyName(22, "Generica")
        Me.ImageList1.Images.SetKeyName(23, "TalvazoFirmato")
        Me.ImageList1.Images.SetKeyName(24, "TalvazoXML")
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.SSTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Testi Talvazo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SSTab1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

End Class
