<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStampaVenere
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStampaVenere))
        Me.OptA4 = New System.Windows.Forms.RadioButton()
        Me.CkPrimoInternoA3 = New System.Windows.Forms.CheckBox()
        Me.LblTestoA4 = New System.Windows.Forms.Label()
        Me.LblTestoCopertinaA3 = New System.Windows.Forms.Label()
        Me.CmbUnicoInterno = New System.Windows.Forms.ComboBox()
        Me.ImgInternoA3 = New System.Windows.Forms.PictureBox()
        Me.ImgInternoA4 = New System.Windows.Forms.PictureBox()
        Me.LblTipoStampa = New System.Windows.Forms.Label()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImgA3 = New System.Windows.Forms.PictureBox()
        Me.ImgCopertina = New System.Windows.Forms.PictureBox()
        Me.ImgA4 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OptCopertinaA3 = New System.Windows.Forms.RadioButton()
        Me.LblRetroCopertinaA3 = New System.Windows.Forms.Label()
        Me.LblFronteCopertinaA3 = New System.Windows.Forms.Label()
        Me.LblInternoA4 = New System.Windows.Forms.Label()
        Me.OptA3 = New System.Windows.Forms.RadioButton()
        Me.LblTestoA3 = New System.Windows.Forms.Label()
        Me.LblFronteA3 = New System.Windows.Forms.Label()
        Me.LblRetroA3 = New System.Windows.Forms.Label()
        Me.LblPrimoA3 = New System.Windows.Forms.Label()
        Me.LblUltimoA3 = New System.Windows.Forms.Label()
        Me.CkUltimoInternoA3 = New System.Windows.Forms.CheckBox()
        Me.LblUnicoInterno = New System.Windows.Forms.Label()
        Me.PnlScelta = New System.Windows.Forms.Panel()
        Me.CmdConferma = New System.Windows.Forms.Button()
        Me.CmdAnnulla = New System.Windows.Forms.Button()
        Me.PnlApriPDF = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdAnnullaPDF = New System.Windows.Forms.Button()
        Me.CmdApriA4 = New System.Windows.Forms.Button()
        Me.CmdApriA3 = New System.Windows.Forms.Button()
        CType(Me.ImgInternoA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgInternoA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCopertina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgA4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlScelta.SuspendLayout()
        Me.PnlApriPDF.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptA4
        '
        Me.OptA4.AutoSize = True
        Me.OptA4.Checked = True
        Me.OptA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptA4.Location = New System.Drawing.Point(4, 3)
        Me.OptA4.Name = "OptA4"
        Me.OptA4.Size = New System.Drawing.Size(110, 21)
        Me.OptA4.TabIndex = 5
        Me.OptA4.TabStop = True
        Me.OptA4.Text = "Tutto su A4"
        Me.OptA4.UseVisualStyleBackColor = True
        '
        'CkPrimoInternoA3
        '
        Me.CkPrimoInternoA3.AutoSize = True
        Me.CkPrimoInternoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkPrimoInternoA3.Location = New System.Drawing.Point(24, 162)
        Me.CkPrimoInternoA3.Name = "CkPrimoInternoA3"
        Me.CkPrimoInternoA3.Size = New System.Drawing.Size(217, 19)
        Me.CkPrimoInternoA3.TabIndex = 10
        Me.CkPrimoInternoA3.Text = "Prima Pagina di Interno su A3"
        Me.CkPrimoInternoA3.UseVisualStyleBackColor = True
        '
        'LblTestoA4
        '
        Me.LblTestoA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTestoA4.Location = New System.Drawing.Point(21, 25)
        Me.LblTestoA4.Name = "LblTestoA4"
        Me.LblTestoA4.Size = New System.Drawing.Size(270, 40)
        Me.LblTestoA4.TabIndex = 6
        Me.LblTestoA4.Text = "Verrà Generato un unico PDF completamente in formato A4"
        '
        'LblTestoCopertinaA3
        '
        Me.LblTestoCopertinaA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTestoCopertinaA3.Location = New System.Drawing.Point(21, 94)
        Me.LblTestoCopertinaA3.Name = "LblTestoCopertinaA3"
        Me.LblTestoCopertinaA3.Size = New System.Drawing.Size(262, 67)
        Me.LblTestoCopertinaA3.TabIndex = 9
        Me.LblTestoCopertinaA3.Text = "Verranno generati 2 PDF: il primo in A3 che contiene la prima e l'ultima pagina, " & _
    "il secondo in A4 che contiene tutte le altre pagine di interno"
        '
        'CmbUnicoInterno
        '
        Me.CmbUnicoInterno.DisplayMember = "DX"
        Me.CmbUnicoInterno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnicoInterno.FormattingEnabled = True
        Me.CmbUnicoInterno.Items.AddRange(New Object() {"Destra", "Sinistra"})
        Me.CmbUnicoInterno.Location = New System.Drawing.Point(296, 304)
        Me.CmbUnicoInterno.MaxDropDownItems = 2
        Me.CmbUnicoInterno.Name = "CmbUnicoInterno"
        Me.CmbUnicoInterno.Size = New System.Drawing.Size(121, 21)
        Me.CmbUnicoInterno.TabIndex = 22
        '
        'ImgInternoA3
        '
        Me.ImgInternoA3.Image = CType(resources.GetObject("ImgInternoA3.Image"), System.Drawing.Image)
        Me.ImgInternoA3.Location = New System.Drawing.Point(345, 216)
        Me.ImgInternoA3.Name = "ImgInternoA3"
        Me.ImgInternoA3.Size = New System.Drawing.Size(80, 53)
        Me.ImgInternoA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgInternoA3.TabIndex = 14
        Me.ImgInternoA3.TabStop = False
        '
        'ImgInternoA4
        '
        Me.ImgInternoA4.Image = CType(resources.GetObject("ImgInternoA4.Image"), System.Drawing.Image)
        Me.ImgInternoA4.Location = New System.Drawing.Point(301, 137)
        Me.ImgInternoA4.Name = "ImgInternoA4"
        Me.ImgInternoA4.Size = New System.Drawing.Size(100, 52)
        Me.ImgInternoA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgInternoA4.TabIndex = 15
        Me.ImgInternoA4.TabStop = False
        '
        'LblTipoStampa
        '
        Me.LblTipoStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoStampa.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTipoStampa.Location = New System.Drawing.Point(1, 2)
        Me.LblTipoStampa.Name = "LblTipoStampa"
        Me.LblTipoStampa.Size = New System.Drawing.Size(429, 17)
        Me.LblTipoStampa.TabIndex = 1
        Me.LblTipoStampa.Text = "Stampa ORIGINALE"
        Me.LblTipoStampa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitolo
        '
        Me.LblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblTitolo.Location = New System.Drawing.Point(1, 23)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(429, 17)
        Me.LblTitolo.TabIndex = 2
        Me.LblTitolo.Text = "Seleziona il formato di Stampa"
        Me.LblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(50, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(348, 38)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Verrà creato un documento in PDF da stampare in base al formato selezionato"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgA3
        '
        Me.ImgA3.Image = CType(resources.GetObject("ImgA3.Image"), System.Drawing.Image)
        Me.ImgA3.Location = New System.Drawing.Point(269, 216)
        Me.ImgA3.Name = "ImgA3"
        Me.ImgA3.Size = New System.Drawing.Size(80, 53)
        Me.ImgA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgA3.TabIndex = 20
        Me.ImgA3.TabStop = False
        '
        'ImgCopertina
        '
        Me.ImgCopertina.Image = CType(resources.GetObject("ImgCopertina.Image"), System.Drawing.Image)
        Me.ImgCopertina.Location = New System.Drawing.Point(301, 84)
        Me.ImgCopertina.Name = "ImgCopertina"
        Me.ImgCopertina.Size = New System.Drawing.Size(100, 52)
        Me.ImgCopertina.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCopertina.TabIndex = 21
        Me.ImgCopertina.TabStop = False
        '
        'ImgA4
        '
        Me.ImgA4.Image = CType(resources.GetObject("ImgA4.Image"), System.Drawing.Image)
        Me.ImgA4.Location = New System.Drawing.Point(329, 13)
        Me.ImgA4.Name = "ImgA4"
        Me.ImgA4.Size = New System.Drawing.Size(48, 52)
        Me.ImgA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgA4.TabIndex = 22
        Me.ImgA4.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(337, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "A4"
        '
        'OptCopertinaA3
        '
        Me.OptCopertinaA3.AutoSize = True
        Me.OptCopertinaA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptCopertinaA3.Location = New System.Drawing.Point(4, 69)
        Me.OptCopertinaA3.Name = "OptCopertinaA3"
        Me.OptCopertinaA3.Size = New System.Drawing.Size(284, 21)
        Me.OptCopertinaA3.TabIndex = 8
        Me.OptCopertinaA3.Text = "Fronte e Retro su A3, il resto su A4"
        Me.OptCopertinaA3.UseVisualStyleBackColor = True
        '
        'LblRetroCopertinaA3
        '
        Me.LblRetroCopertinaA3.AutoSize = True
        Me.LblRetroCopertinaA3.BackColor = System.Drawing.Color.White
        Me.LblRetroCopertinaA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetroCopertinaA3.Location = New System.Drawing.Point(318, 100)
        Me.LblRetroCopertinaA3.Name = "LblRetroCopertinaA3"
        Me.LblRetroCopertinaA3.Size = New System.Drawing.Size(28, 12)
        Me.LblRetroCopertinaA3.TabIndex = 11
        Me.LblRetroCopertinaA3.Text = "Retro"
        '
        'LblFronteCopertinaA3
        '
        Me.LblFronteCopertinaA3.AutoSize = True
        Me.LblFronteCopertinaA3.BackColor = System.Drawing.Color.White
        Me.LblFronteCopertinaA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFronteCopertinaA3.Location = New System.Drawing.Point(352, 100)
        Me.LblFronteCopertinaA3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblFronteCopertinaA3.Name = "LblFronteCopertinaA3"
        Me.LblFronteCopertinaA3.Size = New System.Drawing.Size(32, 12)
        Me.LblFronteCopertinaA3.TabIndex = 12
        Me.LblFronteCopertinaA3.Text = "Fronte"
        '
        'LblInternoA4
        '
        Me.LblInternoA4.AutoSize = True
        Me.LblInternoA4.BackColor = System.Drawing.Color.White
        Me.LblInternoA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInternoA4.Location = New System.Drawing.Point(334, 156)
        Me.LblInternoA4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblInternoA4.Name = "LblInternoA4"
        Me.LblInternoA4.Size = New System.Drawing.Size(34, 12)
        Me.LblInternoA4.TabIndex = 13
        Me.LblInternoA4.Text = "Interno"
        '
        'OptA3
        '
        Me.OptA3.AutoSize = True
        Me.OptA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptA3.Location = New System.Drawing.Point(4, 192)
        Me.OptA3.Name = "OptA3"
        Me.OptA3.Size = New System.Drawing.Size(110, 21)
        Me.OptA3.TabIndex = 14
        Me.OptA3.Text = "Tutto su A3"
        Me.OptA3.UseVisualStyleBackColor = True
        '
        'LblTestoA3
        '
        Me.LblTestoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTestoA3.Location = New System.Drawing.Point(21, 216)
        Me.LblTestoA3.Name = "LblTestoA3"
        Me.LblTestoA3.Size = New System.Drawing.Size(244, 70)
        Me.LblTestoA3.TabIndex = 15
        Me.LblTestoA3.Text = "Verrà generato un unico PDF in A3: Il Primo foglio comprende il Fonte, il Retro, l" & _
    "a Prima Pagina e l'Ultima. Le altre pagine d'Interno vengono stampate su altri A3" & _
    "."
        '
        'LblFronteA3
        '
        Me.LblFronteA3.AutoSize = True
        Me.LblFronteA3.BackColor = System.Drawing.Color.White
        Me.LblFronteA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFronteA3.Location = New System.Drawing.Point(309, 234)
        Me.LblFronteA3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblFronteA3.Name = "LblFronteA3"
        Me.LblFronteA3.Size = New System.Drawing.Size(32, 12)
        Me.LblFronteA3.TabIndex = 18
        Me.LblFronteA3.Text = "Fronte"
        '
        'LblRetroA3
        '
        Me.LblRetroA3.AutoSize = True
        Me.LblRetroA3.BackColor = System.Drawing.Color.White
        Me.LblRetroA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetroA3.Location = New System.Drawing.Point(275, 234)
        Me.LblRetroA3.Name = "LblRetroA3"
        Me.LblRetroA3.Size = New System.Drawing.Size(28, 12)
        Me.LblRetroA3.TabIndex = 17
        Me.LblRetroA3.Text = "Retro"
        '
        'LblPrimoA3
        '
        Me.LblPrimoA3.BackColor = System.Drawing.Color.White
        Me.LblPrimoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrimoA3.Location = New System.Drawing.Point(350, 230)
        Me.LblPrimoA3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrimoA3.Name = "LblPrimoA3"
        Me.LblPrimoA3.Size = New System.Drawing.Size(33, 27)
        Me.LblPrimoA3.TabIndex = 19
        Me.LblPrimoA3.Text = "1^ Pagina"
        Me.LblPrimoA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUltimoA3
        '
        Me.LblUltimoA3.BackColor = System.Drawing.Color.White
        Me.LblUltimoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUltimoA3.Location = New System.Drawing.Point(388, 230)
        Me.LblUltimoA3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblUltimoA3.Name = "LblUltimoA3"
        Me.LblUltimoA3.Size = New System.Drawing.Size(33, 27)
        Me.LblUltimoA3.TabIndex = 20
        Me.LblUltimoA3.Text = "Ultima Pagina"
        Me.LblUltimoA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CkUltimoInternoA3
        '
        Me.CkUltimoInternoA3.AutoSize = True
        Me.CkUltimoInternoA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkUltimoInternoA3.Location = New System.Drawing.Point(24, 283)
        Me.CkUltimoInternoA3.Name = "CkUltimoInternoA3"
        Me.CkUltimoInternoA3.Size = New System.Drawing.Size(314, 19)
        Me.CkUltimoInternoA3.TabIndex = 16
        Me.CkUltimoInternoA3.Text = "Ultima Pagina d'Interno sempre sul primo A3"
        Me.CkUltimoInternoA3.UseVisualStyleBackColor = True
        '
        'LblUnicoInterno
        '
        Me.LblUnicoInterno.AutoSize = True
        Me.LblUnicoInterno.BackColor = System.Drawing.SystemColors.Control
        Me.LblUnicoInterno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblUnicoInterno.Location = New System.Drawing.Point(21, 305)
        Me.LblUnicoInterno.Name = "LblUnicoInterno"
        Me.LblUnicoInterno.Size = New System.Drawing.Size(269, 15)
        Me.LblUnicoInterno.TabIndex = 21
        Me.LblUnicoInterno.Text = "Posizionamento Unica Pagina di Interno:"
        '
        'PnlScelta
        '
        Me.PnlScelta.Controls.Add(Me.CmdConferma)
        Me.PnlScelta.Controls.Add(Me.CmdAnnulla)
        Me.PnlScelta.Controls.Add(Me.OptA4)
        Me.PnlScelta.Controls.Add(Me.CkPrimoInternoA3)
        Me.PnlScelta.Controls.Add(Me.LblTestoA4)
        Me.PnlScelta.Controls.Add(Me.LblUnicoInterno)
        Me.PnlScelta.Controls.Add(Me.LblTestoCopertinaA3)
        Me.PnlScelta.Controls.Add(Me.CkUltimoInternoA3)
        Me.PnlScelta.Controls.Add(Me.CmbUnicoInterno)
        Me.PnlScelta.Controls.Add(Me.LblUltimoA3)
        Me.PnlScelta.Controls.Add(Me.LblPrimoA3)
        Me.PnlScelta.Controls.Add(Me.LblFronteA3)
        Me.PnlScelta.Controls.Add(Me.LblRetroA3)
        Me.PnlScelta.Controls.Add(Me.LblTestoA3)
        Me.PnlScelta.Controls.Add(Me.OptA3)
        Me.PnlScelta.Controls.Add(Me.Label2)
        Me.PnlScelta.Controls.Add(Me.LblInternoA4)
        Me.PnlScelta.Controls.Add(Me.OptCopertinaA3)
        Me.PnlScelta.Controls.Add(Me.LblFronteCopertinaA3)
        Me.PnlScelta.Controls.Add(Me.LblRetroCopertinaA3)
        Me.PnlScelta.Controls.Add(Me.ImgA4)
        Me.PnlScelta.Controls.Add(Me.ImgCopertina)
        Me.PnlScelta.Controls.Add(Me.ImgInternoA4)
        Me.PnlScelta.Controls.Add(Me.ImgA3)
        Me.PnlScelta.Controls.Add(Me.ImgInternoA3)
        Me.PnlScelta.Location = New System.Drawing.Point(0, 83)
        Me.PnlScelta.Name = "PnlScelta"
        Me.PnlScelta.Size = New System.Drawing.Size(430, 373)
        Me.PnlScelta.TabIndex = 4
        '
        'CmdConferma
        '
        Me.CmdConferma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConferma.Image = CType(resources.GetObject("CmdConferma.Image"), System.Drawing.Image)
        Me.CmdConferma.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdConferma.Location = New System.Drawing.Point(5, 334)
        Me.CmdConferma.Name = "CmdConferma"
        Me.CmdConferma.Size = New System.Drawing.Size(140, 36)
        Me.CmdConferma.TabIndex = 23
        Me.CmdConferma.Text = "     Crea PDF per Stampa"
        Me.CmdConferma.UseVisualStyleBackColor = True
        '
        'CmdAnnulla
        '
        Me.CmdAnnulla.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnnulla.Image = My.Resources.Resources.Chiudi32
        Me.CmdAnnulla.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdAnnulla.Location = New System.Drawing.Point(329, 334)
        Me.CmdAnnulla.Name = "CmdAnnulla"
        Me.CmdAnnulla.Size = New System.Drawing.Size(97, 36)
        Me.CmdAnnulla.TabIndex = 24
        Me.CmdAnnulla.Text = "      Annulla"
        Me.CmdAnnulla.UseVisualStyleBackColor = True
        '
        'PnlApriPDF
        '
        Me.PnlApriPDF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlApriPDF.Controls.Add(Me.Label3)
        Me.PnlApriPDF.Controls.Add(Me.CmdAnnullaPDF)
        Me.PnlApriPDF.Controls.Add(Me.CmdApriA4)
        Me.PnlApriPDF.Controls.Add(Me.CmdApriA3)
        Me.PnlApriPDF.Location = New System.Drawing.Point(105, 5)
        Me.PnlApriPDF.Name = "PnlApriPDF"
        Me.PnlApriPDF.Size = New System.Drawing.Size(280, 179)
        Me.PnlApriPDF.TabIndex = 25
        Me.PnlApriPDF.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(277, 40)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Apri i PDF generati per la stampa"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdAnnullaPDF
        '
        Me.CmdAnnullaPDF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAnnullaPDF.Image = My.Resources.Resources.Chiudi32
        Me.CmdAnnullaPDF.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdAnnullaPDF.Location = New System.Drawing.Point(87, 138)
        Me.CmdAnnullaPDF.Name = "CmdAnnullaPDF"
        Me.CmdAnnullaPDF.Size = New System.Drawing.Size(100, 36)
        Me.CmdAnnullaPDF.TabIndex = 29
        Me.CmdAnnullaPDF.Text = "      Annulla"
        Me.CmdAnnullaPDF.UseVisualStyleBackColor = True
        '
        'CmdApriA4
        '
        Me.CmdApriA4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdApriA4.Image = CType(resources.GetObject("CmdApriA4.Image"), System.Drawing.Image)
        Me.CmdApriA4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdApriA4.Location = New System.Drawing.Point(27, 85)
        Me.CmdApriA4.Name = "CmdApriA4"
        Me.CmdApriA4.Size = New System.Drawing.Size(220, 36)
        Me.CmdApriA4.TabIndex = 28
        Me.CmdApriA4.Text = "     Apri PDF degli Interni A4"
        Me.CmdApriA4.UseVisualStyleBackColor = True
        '
        'CmdApriA3
        '
        Me.CmdApriA3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdApriA3.Image = CType(resources.GetObject("CmdApriA3.Image"), System.Drawing.Image)
        Me.CmdApriA3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdApriA3.Location = New System.Drawing.Point(27, 43)
        Me.CmdApriA3.Name = "CmdApriA3"
        Me.CmdApriA3.Size = New System.Drawing.Size(220, 36)
        Me.CmdApriA3.TabIndex = 27
        Me.CmdApriA3.Text = "     Apri PDF della Copertina A3"
        Me.CmdApriA3.UseVisualStyleBackColor = True
        '
        'FrmStampaVenere
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 458)
        Me.Controls.Add(Me.PnlApriPDF)
        Me.Controls.Add(Me.PnlScelta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblTitolo)
        Me.Controls.Add(Me.LblTipoStampa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStampaVenere"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stampa Atti"
        CType(Me.ImgInternoA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgInternoA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCopertina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgA4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlScelta.ResumeLayout(False)
        Me.PnlScelta.PerformLayout()
        Me.PnlApriPDF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OptA4 As System.Windows.Forms.RadioButton
    Friend WithEvents CkPrimoInternoA3 As System.Windows.Forms.CheckBox
    Friend WithEvents LblTestoA4 As System.Windows.Forms.Label
    Friend WithEvents LblTestoCopertinaA3 As System.Windows.Forms.Label
    Friend WithEvents CmbUnicoInterno As System.Windows.Forms.ComboBox
    Friend WithEvents ImgInternoA3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgInternoA4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTipoStampa As System.Windows.Forms.Label
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImgA3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgCopertina As System.Windows.Forms.PictureBox
    Friend WithEvents ImgA4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OptCopertinaA3 As System.Windows.Forms.RadioButton
    Friend WithEvents LblRetroCopertinaA3 As System.Windows.Forms.Label
    Friend WithEvents LblFronteCopertinaA3 As System.Windows.Forms.Label
    Friend WithEvents LblInternoA4 As System.Windows.Forms.Label
    Friend WithEvents OptA3 As System.Windows.Forms.RadioButton
    Friend WithEvents LblTestoA3 As System.Windows.Forms.Label
    Friend WithEvents LblFronteA3 As System.Windows.Forms.Label
    Friend WithEvents LblRetroA3 As System.Windows.Forms.Label
    Friend WithEvents LblPrimoA3 As System.Windows.Forms.Label
    Friend WithEvents LblUltimoA3 As System.Windows.Forms.Label
    Friend WithEvents CkUltimoInternoA3 As System.Windows.Forms.CheckBox
    Friend WithEvents LblUnicoInterno As System.Windows.Forms.Label
    Friend WithEvents PnlScelta As System.Windows.Forms.Panel
    Friend WithEvents CmdConferma As System.Windows.Forms.Button
    Friend WithEvents CmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents PnlApriPDF As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdAnnullaPDF As System.Windows.Forms.Button
    Friend WithEvents CmdApriA4 As System.Windows.Forms.Button
    Friend WithEvents CmdApriA3 As System.Windows.Forms.Button
End Class
