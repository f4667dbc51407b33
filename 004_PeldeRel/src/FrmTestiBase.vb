Imports System.IO.Path
Imports System.Security.Cryptography.X509Certificates

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTestiBase
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components is skipped when disposing is False, which is the finalizer path, where
            ' other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also releases ToolTip1 and ImageList1, since
                ' InitializeComponent created both with Me.components as their container.
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its window handle and child controls
            ' even if disposing the components container throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTestiBase))
        Me.PnlAttesa = New System.Windows.Forms.Panel()
        Me.lbAttesaUlteriore = New System.Windows.Forms.Label()
        Me.lblAttesaDett = New System.Windows.Forms.Label()
        Me.lblAttesaCaricamento = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PnlWord = New System.Windows.Forms.Panel()
        Me.PnlGestione = New System.Windows.Forms.Panel()
        Me.cmdAnteprima = New System.Windows.Forms.Button()
        Me.PnlCampi = New System.Windows.Forms.Panel()
        Me.CkVisibile = New System.Windows.Forms.CheckBox()
        Me.CkNascosto = New System.Windows.Forms.CheckBox()
        Me.LstCampi = New System.Windows.Forms.ListView()
        Me.NomeCampo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DescrCampo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LstTestiBase = New System.Windows.Forms.ListView()
        Me.NomeTesto = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DescrTesto = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PnlExcel = New System.Windows.Forms.Panel()
        Me.PnlIstruzioni = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlAttesa.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlGestione.SuspendLayout()
        Me.PnlCampi.SuspendLayout()
        Me.PnlIstruzioni.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlAttesa
        '
        Me.PnlAttesa.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlAttesa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAttesa.Controls.Add(Me.lbAttesaUlteriore)
        Me.PnlAttesa.Controls.Add(Me.lblAttesaDett)
        Me.PnlAttesa.Controls.Add(Me.lblAttesaCaricamento)
        Me.PnlAttesa.Controls.Add(Me.PictureBox4)
        Me.PnlAttesa.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlAttesa.ForeColor = System.Drawing.Color.Chocolate
        Me.PnlAttesa.Location = New System.Drawing.Point(157, 220)
        Me.PnlAttesa.Name = "PnlAttesa"
        Me.PnlAttesa.Size = New System.Drawing.Size(470, 310)
        Me.PnlAttesa.TabIndex = 68
        Me.PnlAttesa.Visible = False
        '
        'lbAttesaUlteriore
        '
        Me.lbAttesaUlteriore.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAttesaUlteriore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAttesaUlteriore.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbAttesaUlteriore.Location = New System.Drawing.Point(11, 291)
        Me.lbAttesaUlteriore.Name = "lbAttesaUlteriore"
        Me.lbAttesaUlteriore.Size = New System.Drawing.Size(450, 11)
        Me.lbAttesaUlteriore.TabIndex = 72
        Me.lbAttesaUlteriore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAttesaDett
        '
        Me.lblAttesaDett.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAttesaDett.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblAttesaDett.Location = New System.Drawing.Point(8, 238)
        Me.lblAttesaDett.Name = "lblAttesaDett"
        Me.lblAttesaDett.Size = New System.Drawing.Size(450, 30)
        Me.lblAttesaDett.TabIndex = 69
        Me.lblAttesaDett.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAttesaCaricamento
        '
        Me.lblAttesaCaricamento.BackColor = System.Drawing.Color.Transparent
        Me.lblAttesaCaricamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAttesaCaricamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAttesaCaricamento.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttesaCaricamento.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblAttesaCaricamento.Location = New System.Drawing.Point(52, 210)
        Me.lblAttesaCaricamento.Name = "lblAttesaCaricamento"
        Me.lblAttesaCaricamento.Size = New System.Drawing.Size(374, 20)
        Me.lblAttesaCaricamento.TabIndex = 68
        Me.lblAttesaCaricamento.Text = "CARICAMENTO IN CORSO.."
        Me.lblAttesaCaricamento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.LoaderOlimpo
        Me.PictureBox4.Location = New System.Drawing.Point(137, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(198, 200)
        Me.PictureBox4.TabIndex = 84
        Me.PictureBox4.TabStop = False
        '
        'PnlWord
        '
        Me.PnlWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlWord.Location = New System.Drawing.Point(24, 241)
        Me.PnlWord.Name = "PnlWord"
        Me.PnlWord.Size = New System.Drawing.Size(100, 38)
        Me.PnlWord.TabIndex = 69
        Me.PnlWord.Visible = False
        '
        'PnlGestione
        '
        Me.PnlGestione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlGestione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlGestione.Controls.Add(Me.cmdAnteprima)
        Me.PnlGestione.Controls.Add(Me.PnlCampi)
        Me.PnlGestione.Controls.Add(Me.LstTestiBase)
        Me.PnlGestione.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlGestione.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlGestione.ForeColor = System.Drawing.Color.Black
        Me.PnlGestione.Location = New System.Drawing.Point(0, 0)
        Me.PnlGestione.Name = "PnlGestione"
        Me.PnlGestione.Size = New System.Drawing.Size(784, 189)
        Me.PnlGestione.TabIndex = 70
        '
        'cmdAnteprima
        '
        Me.cmdAnteprima.Location = New System.Drawing.Point(5, 158)
        Me.cmdAnteprima.Name = "cmdAnteprima"
        Me.cmdAnteprima.Size = New System.Drawing.Size(130, 26)
        Me.cmdAnteprima.TabIndex = 71
        Me.cmdAnteprima.Text = "Anteprima"
        Me.cmdAnteprima.UseVisualStyleBackColor = True
        Me.cmdAnteprima.Visible = False
        '
        'PnlCampi
        '
        Me.PnlCampi.Controls.Add(Me.CkVisibile)
        Me.PnlCampi.Controls.Add(Me.CkNascosto)
        Me.PnlCampi.Controls.Add(Me.LstCampi)
        Me.PnlCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlCampi.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlCampi.Location = New System.Drawing.Point(390, 0)
        Me.PnlCampi.Name = "PnlCampi"
        Me.PnlCampi.Size = New System.Drawing.Size(392, 187)
        Me.PnlCampi.TabIndex = 70
        '
        'CkVisibile
        '
        Me.CkVisibile.AutoSize = True
        Me.CkVisibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkVisibile.Location = New System.Drawing.Point(177, 167)
        Me.CkVisibile.Name = "CkVisibile"
        Me.CkVisibile.Size = New System.Drawing.Size(178, 17)
        Me.CkVisibile.TabIndex = 4
        Me.CkVisibile.Text = "Campo Visibile solo nell'Originale"
        Me.CkVisibile.UseVisualStyleBackColor = True
        '
        'CkNascosto
        '
        Me.CkNascosto.AutoSize = True
        Me.CkNascosto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkNascosto.Location = New System.Drawing.Point(1, 167)
        Me.CkNascosto.Name = "CkNascosto"
        Me.CkNascosto.Size = New System.Drawing.Size(170, 17)
        Me.CkNascosto.TabIndex = 3
        Me.CkNascosto.Text = "Campo Visibile solo nelle copie"
        Me.CkNascosto.UseVisualStyleBackColor = True
        '
        'LstCampi
        '
        Me.LstCampi.BackColor = System.Drawing.SystemColors.Info
        Me.LstCampi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NomeCampo, Me.DescrCampo})
        Me.LstCampi.Dock = System.Windows.Forms.DockStyle.Top
        Me.LstCampi.FullRowSelect = True
        Me.LstCampi.HideSelection = False
        Me.LstCampi.Location = New System.Drawing.Point(0, 0)
        Me.LstCampi.MultiSelect = False
        Me.LstCampi.Name = "LstCampi"
        Me.LstCampi.Size = New System.Drawing.Size(392, 162)
        Me.LstCampi.TabIndex = 2
        Me.LstCampi.UseCompatibleStateImageBehavior = False
        Me.LstCampi.View = System.Windows.Forms.View.Details
        '
        'NomeCampo
        '
        Me.NomeCampo.Text = "Nome Campo"
        Me.NomeCampo.Width = 150
        '
        'DescrCampo
        '
        Me.DescrCampo.Text = "Descrizione"
        Me.DescrCampo.Width = 250
        '
        'LstTestiBase
        '
        Me.LstTestiBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstTestiBase.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NomeTesto, Me.DescrTesto})
        Me.LstTestiBase.Dock = System.Windows.Forms.DockStyle.Left
        Me.LstTestiBase.FullRowSelect = True
        Me.LstTestiBase.HideSelection = False
        Me.LstTestiBase.Location = New System.Drawing.Point(0, 0)
        Me.LstTestiBase.Name = "LstTestiBase"
        Me.LstTestiBase.Size = New System.Drawing.Size(385, 187)
        Me.LstTestiBase.TabIndex = 2
        Me.LstTestiBase.UseCompatibleStateImageBehavior = False
        Me.LstTestiBase.View = System.Windows.Forms.View.Details
        '
        'NomeTesto
        '
        Me.NomeTesto.Text = "Nome Testo"
        Me.NomeTesto.Width = 150
        '
        'DescrTesto
        '
        Me.DescrTesto.Text = "Descrizione"
        Me.DescrTesto.Width = 250
        '
        'PnlExcel
        '
        Me.PnlExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlExcel.Location = New System.Drawing.Point(24, 286)
        Me.PnlExcel.Name = "PnlExcel"
        Me.PnlExcel.Size = New System.Drawing.Size(100, 38)
        Me.PnlExcel.TabIndex = 71
        Me.PnlExcel.Visible = False
        '
        'PnlIstruzioni
        '
        Me.PnlIstruzioni.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlIstruzioni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlIstruzioni.Controls.Add(Me.Label7)
        Me.PnlIstruzioni.Controls.Add(Me.Label6)
        Me.PnlIstruzioni.Controls.Add(Me.Label5)
        Me.PnlIstruzioni.Controls.Add(Me.Label4)
        Me.PnlIstruzioni.Controls.Add(Me.Label3)
        Me.PnlIstruzioni.Controls.Add(Me.Label2)
        Me.PnlIstruzioni.Controls.Add(Me.PictureBox1)
        Me.PnlIstruzioni.Controls.Add(Me.Label1)
        Me.PnlIstruzioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlIstruzioni.ForeColor = System.Drawing.Color.Black
        Me.PnlIstruzioni.Location = New System.Drawing.Point(149, 267)
        Me.PnlIstruzioni.Name = "PnlIstruzioni"
        Me.PnlIstruzioni.Size = New System.Drawing.Size(486, 216)
        Me.PnlIstruzioni.TabIndex = 72
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(10, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 16)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(25, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(453, 16)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Per Salvare: si salva come un qualsiasi testo di word"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(25, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(453, 65)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 16)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(10, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 16)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(25, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(453, 33)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Per Aprire un Testo Base: fare Doppio click sul Nome del Documento nella lista di " & _
    "Sinistra"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(431, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(25, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(374, 20)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Gestione Testi Base"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'FrmTestiBase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.PnlAttesa)
        Me.Controls.Add(Me.PnlExcel)
        Me.Controls.Add(Me.PnlGestione)
        Me.Controls.Add(Me.PnlWord)
        Me.Controls.Add(Me.PnlIstruzioni)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmTestiBase"
        Me.Text = "Gestione Testi Base"
        Me.PnlAttesa.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlGestione.ResumeLayout(False)
        Me.PnlCampi.ResumeLayout(False)
        Me.PnlCampi.PerformLayout()
        Me.PnlIstruzioni.ResumeLayout(False)
        Me.PnlIstruzioni.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Handles clauses attach when InitializeComponent assigns these WithEvents fields, so a
    ''' renamed field must also be renamed in the designer code.
    ''' </summary>
    Friend WithEvents PnlAttesa As System.Windows.Forms.Panel
    ''' <summary>
    ''' These labels and PictureBox4 are children of PnlAttesa, which InitializeComponent leaves
    ''' hidden, so none of them shows until the panel is made visible.
    ''' </summary>
    Friend WithEvents lbAttesaUlteriore As System.Windows.Forms.Label
    Friend WithEvents lblAttesaDett As Label
    Friend WithEvents lblAttesaCaricamento As Label
    Friend WithEvents PictureBox4 As PictureBox
    ''' <summary>
    ''' PnlWord and PnlExcel start hidden, and InitializeComponent adds no child controls to either.
    ''' </summary>
    Friend WithEvents PnlWord As Panel
    Friend WithEvents PnlGestione As Panel
    Friend WithEvents PnlExcel As Panel
    ''' <summary>
    ''' PnlIstruzioni overlaps PnlAttesa; for example, both cover the point (300, 300). PnlAttesa is
    ''' added to the form's Controls first, so when it is shown it sits above PnlIstruzioni in
    ''' z-order.
    ''' </summary>
    Friend WithEvents PnlIstruzioni As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' PnlCampi is docked right inside PnlGestione, with LstCampi docked at its top and 162 pixels
    ''' high, which leaves room for the two check boxes placed at y 167.
    ''' </summary>
    Friend WithEvents PnlCampi As Panel
    Friend WithEvents CkVisibile As CheckBox
    Friend WithEvents CkNascosto As CheckBox
    ''' <summary>
    ''' MultiSelect is False here, so at most one field row can be selected, while LstTestiBase
    ''' keeps the ListView default.
    ''' </summary>
    Friend WithEvents LstCampi As ListView
    Friend WithEvents NomeCampo As ColumnHeader
    Friend WithEvents DescrCampo As ColumnHeader
    Friend WithEvents LstTestiBase As ListView
    Friend WithEvents NomeTesto As ColumnHeader
    Friend WithEvents DescrTesto As ColumnHeader
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' Image keys "Firma" through "TalvazoXML" are set at indexes 0 to 24, in the order of the
    ''' images in the resource stream, so each key names the image at that index.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cmdAnteprima As Button

#Region "Dichiarazioni Variabili"
    Public Parametri As String
    Private LinkProceduraWEB As String = ""
    Private TipoProcedura As String = ""
    Private TipoFunzione As String = ""
    Private Chiave As String = ""
    Private PathTestoWEB As String = ""
    Private IDSessionLogin As String = ""
    Private CodEnte As String = ""
    Private CodAmbiente As String = ""
    Private TipoTesto As Integer = 0
    Private RagSociale As String = ""
    Private RespLink As String = ""
    Private WSNuovoMetodo As Boolean = False

    Private FormatoTesto As Integer = 0

    Private UserWs As String = ""
    Private PasswordWs As String = ""

    ''' <summary>
    ''' These have no initializer, so they stay Nothing until assigned, unlike the strings above
    ''' that start empty.
    ''' </summary>
    Private PathProceduraTempLavoro As String
    Private PathProceduraTempLettura As String


    Private ClsOffice As TalveTo.ClsGartevexOffice

    ''' <summary>
    ''' Boolean fields without an initializer, such as MouseCliccato and Formload, start False.
    ''' </summary>
    Private PathFileAperto As String
    Private MouseCliccato As Boolean
    Private StoRidimensionando As Boolean
    Private Formload As Boolean
    Private NomeTestoAperto As String = ""

    ''' <summary>
    ''' This field is Public like Parametri, so code outside the form can set it, and as an Integer
    ''' it starts at 0.
    ''' </summary>
    Public TipoOffice As Integer

    Private VediMsgTestoNascostoVisibile As Boolean
    Private UltimoTestoOmissis As String

    Private StampantePredefinitaAvvio As String
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field below is Nothing until it
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
