<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArgomenti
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmArgomenti))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TvwArgomenti = New System.Windows.Forms.TreeView()
        Me.LstGlossario = New System.Windows.Forms.ListView()
        Me.TestoGlossario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(683, 28)
        Me.Label10.TabIndex = 164
        Me.Label10.Text = "Seleziona il Testo Glossario da inserire"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TvwArgomenti
        '
        Me.TvwArgomenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.TvwArgomenti.ImageIndex = 1
        Me.TvwArgomenti.ImageList = Me.ImageList1
        Me.TvwArgomenti.Location = New System.Drawing.Point(1, 29)
        Me.TvwArgomenti.Margin = New System.Windows.Forms.Padding(1)
        Me.TvwArgomenti.Name = "TvwArgomenti"
        Me.TvwArgomenti.SelectedImageIndex = 0
        Me.TvwArgomenti.Size = New System.Drawing.Size(198, 331)
        Me.TvwArgomenti.TabIndex = 165
        '
        'LstGlossario
        '
        Me.LstGlossario.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TestoGlossario})
        Me.LstGlossario.FullRowSelect = True
        Me.LstGlossario.HideSelection = False
        Me.LstGlossario.LargeImageList = Me.ImageList1
        Me.LstGlossario.Location = New System.Drawing.Point(201, 68)
        Me.LstGlossario.Margin = New System.Windows.Forms.Padding(1)
        Me.LstGlossario.MultiSelect = False
        Me.LstGlossario.Name = "LstGlossario"
        Me.LstGlossario.Size = New System.Drawing.Size(482, 292)
        Me.LstGlossario.SmallImageList = Me.ImageList1
        Me.LstGlossario.TabIndex = 166
        Me.LstGlossario.UseCompatibleStateImageBehavior = False
        Me.LstGlossario.View = System.Windows.Forms.View.Details
        '
        'TestoGlossario
        '
        Me.TestoGlossario.Text = "Testo Glossario"
        Me.TestoGlossario.Width = 455
        '
        'LblTitolo
        '
        Me.LblTitolo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.ForeColor = System.Drawing.Color.Black
        Me.LblTitolo.Location = New System.Drawing.Point(238, 35)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(445, 28)
        Me.LblTitolo.TabIndex = 167
        Me.LblTitolo.Text = "Testi: "
        Me.LblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(203, 31)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 33)
        Me.PictureBox4.TabIndex = 168
        Me.PictureBox4.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Doc")
        Me.ImageList1.Images.SetKeyName(1, "root")
        Me.ImageList1.Images.SetKeyName(2, "Cartella")
        Me.ImageList1.Images.SetKeyName(3, "Delibere")
        Me.ImageList1.Images.SetKeyName(4, "Determine")
        Me.ImageList1.Images.SetKeyName(5, "Ordinanze")
        '
        'FrmArgomenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 361)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblTitolo)
        Me.Controls.Add(Me.TvwArgomenti)
        Me.Controls.Add(Me.LstGlossario)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArgomenti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Testi Glossario"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TvwArgomenti As System.Windows.Forms.TreeView
    Friend WithEvents LstGlossario As System.Windows.Forms.ListView
    Friend WithEvents TestoGlossario As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As ImageList
End Class
