<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmElencoTesti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmElencoTesti))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TvwOrgani = New System.Windows.Forms.TreeView()
        Me.PnlRicerca = New System.Windows.Forms.GroupBox()
        Me.CkAttiDefinitivi = New System.Windows.Forms.CheckBox()
        Me.TxtDaData = New System.Windows.Forms.MaskedTextBox()
        Me.TxtAData = New System.Windows.Forms.MaskedTextBox()
        Me.TxtDaNumero = New System.Windows.Forms.MaskedTextBox()
        Me.CkRicStringa = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbAnno = New System.Windows.Forms.ComboBox()
        Me.TxtOggetto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NomeFile = New System.Windows.Forms.ColumnHeader()
        Me.Estremi = New System.Windows.Forms.ColumnHeader()
        Me.Oggetto = New System.Windows.Forms.ColumnHeader()
        Me.LstElencoTesti = New System.Windows.Forms.ListView()
        Me.PnlAvvisoIniziale = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PnlRicerca.SuspendLayout()
        Me.PnlAvvisoIniziale.SuspendLayout()
        Me.SuspendLayout()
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
        'TvwOrgani
        '
        Me.TvwOrgani.Cursor = System.Windows.Forms.Cursors.Default
        Me.TvwOrgani.ImageIndex = 0
        Me.TvwOrgani.ImageList = Me.ImageList1
        Me.TvwOrgani.Location = New System.Drawing.Point(1, 1)
        Me.TvwOrgani.Margin = New System.Windows.Forms.Padding(1)
        Me.TvwOrgani.Name = "TvwOrgani"
        Me.TvwOrgani.SelectedImageIndex = 0
        Me.TvwOrgani.Size = New System.Drawing.Size(240, 459)
        Me.TvwOrgani.TabIndex = 1
        '
        'PnlRicerca
        '
        Me.PnlRicerca.Controls.Add(Me.CkAttiDefinitivi)
        Me.PnlRicerca.Controls.Add(Me.TxtDaData)
        Me.PnlRicerca.Controls.Add(Me.TxtAData)
        Me.PnlRicerca.Controls.Add(Me.TxtDaNumero)
        Me.PnlRicerca.Controls.Add(Me.CkRicStringa)
        Me.PnlRicerca.Controls.Add(Me.Label5)
        Me.PnlRicerca.Controls.Add(Me.Label4)
        Me.PnlRicerca.Controls.Add(Me.Label2)
        Me.PnlRicerca.Controls.Add(Me.Label1)
        Me.PnlRicerca.Controls.Add(Me.CmbAnno)
        Me.PnlRicerca.Controls.Add(Me.TxtOggetto)
        Me.PnlRicerca.Controls.Add(Me.Label3)
        Me.PnlRicerca.Enabled = False
        Me.PnlRicerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlRicerca.Location = New System.Drawing.Point(242, 0)
        Me.PnlRicerca.Margin = New System.Windows.Forms.Padding(1)
        Me.PnlRicerca.Name = "PnlRicerca"
        Me.PnlRicerca.Size = New System.Drawing.Size(511, 92)
        Me.PnlRicerca.TabIndex = 0
        Me.PnlRicerca.TabStop = False
        Me.PnlRicerca.Text = "Ricerca Semplice"
        '
        'CkAttiDefinitivi
        '
        Me.CkAttiDefinitivi.AutoSize = True
        Me.CkAttiDefinitivi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CkAttiDefinitivi.Location = New System.Drawing.Point(9, 73)
        Me.CkAttiDefinitivi.Name = "CkAttiDefinitivi"
        Me.CkAttiDefinitivi.Size = New System.Drawing.Size(204, 17)
        Me.CkAttiDefinitivi.TabIndex = 9
        Me.CkAttiDefinitivi.Text = "Mostra anche Proposte già Deliberate"
        Me.ToolTip1.SetToolTip(Me.CkAttiDefinitivi, "Se spuntato ricerca anche tra le proposte che sono già divenute delibere")
        Me.CkAttiDefinitivi.UseVisualStyleBackColor = True
        Me.CkAttiDefinitivi.Visible = False
        '
        'TxtDaData
        '
        Me.TxtDaData.Location = New System.Drawing.Point(303, 20)
        Me.TxtDaData.Mask = "00/00/0000"
        Me.TxtDaData.Name = "TxtDaData"
        Me.TxtDaData.Size = New System.Drawing.Size(75, 23)
        Me.TxtDaData.TabIndex = 3
        Me.TxtDaData.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.TxtDaData.ValidatingType = GetType(Date)
        '
        'TxtAData
        '
        Me.TxtAData.Location = New System.Drawing.Point(425, 20)
        Me.TxtAData.Mask = "00/00/0000"
        Me.TxtAData.Name = "TxtAData"
        Me.TxtAData.Size = New System.Drawing.Size(75, 23)
        Me.TxtAData.TabIndex = 4
        Me.TxtAData.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.TxtAData.ValidatingType = GetType(Date)
        '
        'TxtDaNumero
        '
        Me.TxtDaNumero.Location = New System.Drawing.Point(55, 48)
        Me.TxtDaNumero.Mask = "99999"
        Me.TxtDaNumero.Name = "TxtDaNumero"
        Me.TxtDaNumero.Size = New System.Drawing.Size(56, 23)
        Me.TxtDaNumero.TabIndex = 5
        Me.TxtDaNumero.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.TxtDaNumero.ValidatingType = GetType(Integer)
        '
        'CkRicStringa
        '
        Me.CkRicStringa.AutoSize = True
        Me.CkRicStringa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CkRicStringa.Location = New System.Drawing.Point(424, 52)
        Me.CkRicStringa.Name = "CkRicStringa"
        Me.CkRicStringa.Size = New System.Drawing.Size(81, 17)
        Me.CkRicStringa.TabIndex = 8
        Me.CkRicStringa.Text = "Ric. Stringa"
        Me.ToolTip1.SetToolTip(Me.CkRicStringa, "Se spuntato ricerca le parole all'interno dell'oggetto, se no cerca l'oggetto che " &
        "inizia per quella parola")
        Me.CkRicStringa.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(382, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "A Data:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Numero:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(247, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Da Data:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(121, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Oggetto:"
        '
        'CmbAnno
        '
        Me.CmbAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbAnno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAnno.FormattingEnabled = True
        Me.CmbAnno.Location = New System.Drawing.Point(55, 22)
        Me.CmbAnno.Name = "CmbAnno"
        Me.CmbAnno.Size = New System.Drawing.Size(83, 21)
        Me.CmbAnno.TabIndex = 2
        '
        'TxtOggetto
        '
        Me.TxtOggetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtOggetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOggetto.Location = New System.Drawing.Point(178, 50)
        Me.TxtOggetto.Name = "TxtOggetto"
        Me.TxtOggetto.Size = New System.Drawing.Size(240, 20)
        Me.TxtOggetto.TabIndex = 7
        Me.TxtOggetto.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Anno:"
        '
        'NomeFile
        '
        Me.NomeFile.Text = "Nome File"
        Me.NomeFile.Width = 150
        '
        'Estremi
        '
        Me.Estremi.Text = "Estremi"
        Me.Estremi.Width = 200
        '
        'Oggetto
        '
        Me.Oggetto.Text = "Oggetto"
        Me.Oggetto.Width = 300
        '
        'LstElencoTesti
        '
        Me.LstElencoTesti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NomeFile, Me.Estremi, Me.Oggetto})
        Me.LstElencoTesti.FullRowSelect = True
        Me.LstElencoTesti.HideSelection = False
        Me.LstElencoTesti.LargeImageList = Me.ImageList1
        Me.LstElencoTesti.Location = New System.Drawing.Point(242, 94)
        Me.LstElencoTesti.Margin = New System.Windows.Forms.Padding(1)
        Me.LstElencoTesti.MultiSelect = False
        Me.LstElencoTesti.Name = "LstElencoTesti"
        Me.LstElencoTesti.Size = New System.Drawing.Size(511, 366)
        Me.LstElencoTesti.SmallImageList = Me.ImageList1
        Me.LstElencoTesti.TabIndex = 9
        Me.LstElencoTesti.UseCompatibleStateImageBehavior = False
        Me.LstElencoTesti.View = System.Windows.Forms.View.Details
        '
        'PnlAvvisoIniziale
        '
        Me.PnlAvvisoIniziale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAvvisoIniziale.Controls.Add(Me.Label6)
        Me.PnlAvvisoIniziale.Location = New System.Drawing.Point(367, 247)
        Me.PnlAvvisoIniziale.Name = "PnlAvvisoIniziale"
        Me.PnlAvvisoIniziale.Size = New System.Drawing.Size(261, 61)
        Me.PnlAvvisoIniziale.TabIndex = 10
        Me.PnlAvvisoIniziale.Visible = False
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.Location = New System.Drawing.Point(18, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(225, 35)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Fare doppio click sulla tipologia di atto che si desidera cercare"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmElencoTesti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 461)
        Me.Controls.Add(Me.PnlAvvisoIniziale)
        Me.Controls.Add(Me.PnlRicerca)
        Me.Controls.Add(Me.TvwOrgani)
        Me.Controls.Add(Me.LstElencoTesti)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(770, 300)
        Me.Name = "FrmElencoTesti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ricerca Testi Esistenti"
        Me.PnlRicerca.ResumeLayout(False)
        Me.PnlRicerca.PerformLayout()
        Me.PnlAvvisoIniziale.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TvwOrgani As TreeView
    Friend WithEvents PnlRicerca As GroupBox
    Friend WithEvents TxtOggetto As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CmbAnno As ComboBox
    Friend WithEvents CkRicStringa As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents TxtDaData As MaskedTextBox
    Friend WithEvents TxtAData As MaskedTextBox
    Friend WithEvents TxtDaNumero As MaskedTextBox
    Friend WithEvents NomeFile As ColumnHeader
    Friend WithEvents Estremi As ColumnHeader
    Friend WithEvents Oggetto As ColumnHeader
    Friend WithEvents LstElencoTesti As ListView
    Friend WithEvents CkAttiDefinitivi As CheckBox
    Friend WithEvents PnlAvvisoIniziale As Panel
    Friend WithEvents Label6 As Label
End Class
