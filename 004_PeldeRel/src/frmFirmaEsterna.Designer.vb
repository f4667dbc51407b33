<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmaEsterna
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirmaEsterna))
        Me.PnlTitolo = New System.Windows.Forms.Panel()
        Me.ckFirmaPades = New System.Windows.Forms.CheckBox()
        Me.CmdImportaP7M = New System.Windows.Forms.Button()
        Me.ckMultiSelect = New System.Windows.Forms.CheckBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblInfo2 = New System.Windows.Forms.Label()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.PnlPulsanti = New System.Windows.Forms.Panel()
        Me.PnlDownloadDike = New System.Windows.Forms.Panel()
        Me.CmdDownloadDike = New System.Windows.Forms.Button()
        Me.LblDownloadDike = New System.Windows.Forms.Label()
        Me.cmdEsci = New System.Windows.Forms.Button()
        Me.cmdDike = New System.Windows.Forms.Button()
        Me.cmdConferma = New System.Windows.Forms.Button()
        Me.ListFileDoc = New System.Windows.Forms.ListView()
        Me.Descrizione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NomeFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Percorso = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TipoFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FirmatoOre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FileFirmato = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.LblStato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MnuLista = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRimuoviFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnlAttesa = New System.Windows.Forms.Panel()
        Me.lbAttesaUlteriore = New System.Windows.Forms.Label()
        Me.lblAttesaDett = New System.Windows.Forms.Label()
        Me.lblAttesaCaricamento = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlTitolo.SuspendLayout()
        Me.PnlPulsanti.SuspendLayout()
        Me.PnlDownloadDike.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MnuLista.SuspendLayout()
        Me.PnlAttesa.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTitolo
        '
        Me.PnlTitolo.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PnlTitolo.Controls.Add(Me.ckFirmaPades)
        Me.PnlTitolo.Controls.Add(Me.CmdImportaP7M)
        Me.PnlTitolo.Controls.Add(Me.ckMultiSelect)
        Me.PnlTitolo.Controls.Add(Me.LblInfo)
        Me.PnlTitolo.Controls.Add(Me.LblInfo2)
        Me.PnlTitolo.Controls.Add(Me.LblTitolo)
        Me.PnlTitolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PnlTitolo.Location = New System.Drawing.Point(4, 4)
        Me.PnlTitolo.Name = "PnlTitolo"
        Me.PnlTitolo.Size = New System.Drawing.Size(582, 84)
        Me.PnlTitolo.TabIndex = 0
        '
        'ckFirmaPades
        '
        Me.ckFirmaPades.AutoSize = True
        Me.ckFirmaPades.Location = New System.Drawing.Point(192, 67)
        Me.ckFirmaPades.Name = "ckFirmaPades"
        Me.ckFirmaPades.Size = New System.Drawing.Size(214, 17)
        Me.ckFirmaPades.TabIndex = 159
        Me.ckFirmaPades.Text = "Firma Pades su Aruba Sign (Olimpoweb)"
        Me.ckFirmaPades.UseVisualStyleBackColor = True
        '
        'CmdImportaP7M
        '
        Me.CmdImportaP7M.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImportaP7M.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdImportaP7M.Location = New System.Drawing.Point(428, 57)
        Me.CmdImportaP7M.Name = "CmdImportaP7M"
        Me.CmdImportaP7M.Size = New System.Drawing.Size(151, 24)
        Me.CmdImportaP7M.TabIndex = 158
        Me.CmdImportaP7M.Text = "Importa Testo Firmato"
        Me.ToolTip1.SetToolTip(Me.CmdImportaP7M, "Non riesci a firmare? " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicca col tasto d" &
        "estro sul file, copialo sul desktop, firmalo come preferisci e poi importalo in S" &
        "iscom!")
        Me.CmdImportaP7M.UseVisualStyleBackColor = True
        '
        'ckMultiSelect
        '
        Me.ckMultiSelect.AutoSize = True
        Me.ckMultiSelect.Location = New System.Drawing.Point(8, 67)
        Me.ckMultiSelect.Name = "ckMultiSelect"
        Me.ckMultiSelect.Size = New System.Drawing.Size(172, 17)
        Me.ckMultiSelect.TabIndex = 157
        Me.ckMultiSelect.Text = "Possiedo Dike Pro / key Aruba"
        Me.ckMultiSelect.UseVisualStyleBackColor = True
        '
        'LblInfo
        '
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Gold
        Me.LblInfo.Location = New System.Drawing.Point(8, 22)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(567, 29)
        Me.LblInfo.TabIndex = 156
        Me.LblInfo.Text = "Attenzione: per una firma ottimale selezionare Firma Cades su Dike"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblInfo2
        '
        Me.LblInfo2.AutoSize = True
        Me.LblInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo2.Location = New System.Drawing.Point(162, 47)
        Me.LblInfo2.Name = "LblInfo2"
        Me.LblInfo2.Size = New System.Drawing.Size(238, 15)
        Me.LblInfo2.TabIndex = 155
        Me.LblInfo2.Text = "Premere il tasto ? per visualizzare la guida"
        '
        'LblTitolo
        '
        Me.LblTitolo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.Location = New System.Drawing.Point(8, 4)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(568, 18)
        Me.LblTitolo.TabIndex = 0
        Me.LblTitolo.Text = "Firma Trascinando il Testo su Dike GoSign, ArubaSign, ..."
        Me.LblTitolo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PnlPulsanti
        '
        Me.PnlPulsanti.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PnlPulsanti.Controls.Add(Me.PnlDownloadDike)
        Me.PnlPulsanti.Controls.Add(Me.cmdEsci)
        Me.PnlPulsanti.Controls.Add(Me.cmdDike)
        Me.PnlPulsanti.Controls.Add(Me.cmdConferma)
        Me.PnlPulsanti.Location = New System.Drawing.Point(12, 257)
        Me.PnlPulsanti.Name = "PnlPulsanti"
        Me.PnlPulsanti.Size = New System.Drawing.Size(570, 50)
        Me.PnlPulsanti.TabIndex = 156
        '
        'PnlDownloadDike
        '
        Me.PnlDownloadDike.BackColor = System.Drawing.SystemColors.Info
        Me.PnlDownloadDike.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDownloadDike.Controls.Add(Me.CmdDownloadDike)
        Me.PnlDownloadDike.Controls.Add(Me.LblDownloadDike)
        Me.PnlDownloadDike.Location = New System.Drawing.Point(155, 5)
        Me.PnlDownloadDike.Name = "PnlDownloadDike"
        Me.PnlDownloadDike.Size = New System.Drawing.Size(320, 40)
        Me.PnlDownloadDike.TabIndex = 157
        Me.PnlDownloadDike.Visible = False
        '
        'CmdDownloadDike
        '
        Me.CmdDownloadDike.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDownloadDike.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdDownloadDike.Location = New System.Drawing.Point(211, 8)
        Me.CmdDownloadDike.Name = "CmdDownloadDike"
        Me.CmdDownloadDike.Size = New System.Drawing.Size(100, 24)
        Me.CmdDownloadDike.TabIndex = 156
        Me.CmdDownloadDike.Text = "Installa Dike"
        Me.CmdDownloadDike.UseVisualStyleBackColor = True
        '
        'LblDownloadDike
        '
        Me.LblDownloadDike.BackColor = System.Drawing.Color.Transparent
        Me.LblDownloadDike.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblDownloadDike.Location = New System.Drawing.Point(5, 7)
        Me.LblDownloadDike.Name = "LblDownloadDike"
        Me.LblDownloadDike.Size = New System.Drawing.Size(195, 26)
        Me.LblDownloadDike.TabIndex = 155
        Me.LblDownloadDike.Text = "Dike GoSign non è stato trovato" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Installarlo oppur" &
        "e firmare con ArubaSign"
        '
        'cmdEsci
        '
        Me.cmdEsci.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.Image = My.Resources.Resources.Chiudi32
        Me.cmdEsci.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdEsci.Location = New System.Drawing.Point(482, 8)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(80, 36)
        Me.cmdEsci.TabIndex = 152
        Me.cmdEsci.Text = "      Esci "
        Me.cmdEsci.UseVisualStyleBackColor = True
        '
        'cmdDike
        '
        Me.cmdDike.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDike.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdDike.Location = New System.Drawing.Point(154, 8)
        Me.cmdDike.Name = "cmdDike"
        Me.cmdDike.Size = New System.Drawing.Size(146, 36)
        Me.cmdDike.TabIndex = 150
        Me.cmdDike.Text = "Apri Dike 6"
        Me.cmdDike.UseVisualStyleBackColor = True
        Me.cmdDike.Visible = False
        '
        'cmdConferma
        '
        Me.cmdConferma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConferma.Image = My.Resources.Resources.OkNew
        Me.cmdConferma.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdConferma.Location = New System.Drawing.Point(8, 8)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.Size = New System.Drawing.Size(140, 36)
        Me.cmdConferma.TabIndex = 149
        Me.cmdConferma.Text = "     Conferma"
        Me.cmdConferma.UseVisualStyleBackColor = True
        '
        'ListFileDoc
        '
        Me.ListFileDoc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Descrizione, Me.NomeFile, Me.Percorso, Me.ID, Me.TipoFile, Me.FirmatoOre, Me.FileFirmato})
        Me.ListFileDoc.FullRowSelect = True
        Me.ListFileDoc.HideSelection = False
        Me.ListFileDoc.Location = New System.Drawing.Point(12, 95)
        Me.ListFileDoc.MultiSelect = False
        Me.ListFileDoc.Name = "ListFileDoc"
        Me.ListFileDoc.Size = New System.Drawing.Size(568, 156)
        Me.ListFileDoc.TabIndex = 157
        Me.ToolTip1.SetToolTip(Me.ListFileDoc, "Trascina il file su Dike oppure clicca con il tasto destro per poter copiare il f" &
        "ile")
        Me.ListFileDoc.UseCompatibleStateImageBehavior = False
        Me.ListFileDoc.View = System.Windows.Forms.View.Details
        '
        'Descrizione
        '
        Me.Descrizione.Text = "Descrizione"
        Me.Descrizione.Width = 200
        '
        'NomeFile
        '
        Me.NomeFile.Text = "Nome File"
        Me.NomeFile.Width = 200
        '
        'Percorso
        '
        Me.Percorso.Text = "Percorso"
        Me.Percorso.Width = 0
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 0
        '
        'TipoFile
        '
        Me.TipoFile.Text = "TipoFile"
        Me.TipoFile.Width = 0
        '
        'FirmatoOre
        '
        Me.FirmatoOre.Text = "Firmato alle Ore"
        Me.FirmatoOre.Width = 150
        '
        'FileFirmato
        '
        Me.FileFirmato.Text = "FileFirmato"
        Me.FileFirmato.Width = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "word")
        Me.ImageList1.Images.SetKeyName(1, "Pdf")
        Me.ImageList1.Images.SetKeyName(2, "Htm")
        Me.ImageList1.Images.SetKeyName(3, "Excel")
        Me.ImageList1.Images.SetKeyName(4, "Xml")
        Me.ImageList1.Images.SetKeyName(5, "Mail")
        Me.ImageList1.Images.SetKeyName(6, "Image")
        Me.ImageList1.Images.SetKeyName(7, "Altro")
        Me.ImageList1.Images.SetKeyName(8, "DigitalSign")
        Me.ImageList1.Images.SetKeyName(9, "FirmaNuova")
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblStato})
        Me.StatusBar.Location = New System.Drawing.Point(0, 309)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(591, 22)
        Me.StatusBar.TabIndex = 158
        Me.StatusBar.Text = "StatusStrip1"
        '
        'LblStato
        '
        Me.LblStato.Name = "LblStato"
        Me.LblStato.Size = New System.Drawing.Size(119, 17)
        Me.LblStato.Text = "ToolStripStatusLabel1"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'MnuLista
        '
        Me.MnuLista.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCopia, Me.MnuRimuoviFile})
        Me.MnuLista.Name = "MnuIcona"
        Me.MnuLista.Size = New System.Drawing.Size(284, 48)
        '
        'MnuCopia
        '
        Me.MnuCopia.Name = "MnuCopia"
        Me.MnuCopia.Size = New System.Drawing.Size(283, 22)
        Me.MnuCopia.Text = "Copia il testo per firmarlo Esternamente"
        '
        'MnuRimuoviFile
        '
        Me.MnuRimuoviFile.Name = "MnuRimuoviFile"
        Me.MnuRimuoviFile.Size = New System.Drawing.Size(283, 22)
        Me.MnuRimuoviFile.Text = "Rimuovi dall'Elenco"
        Me.MnuRimuoviFile.Visible = False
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
        Me.PnlAttesa.Location = New System.Drawing.Point(129, 26)
        Me.PnlAttesa.Name = "PnlAttesa"
        Me.PnlAttesa.Size = New System.Drawing.Size(350, 230)
        Me.PnlAttesa.TabIndex = 159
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
        Me.lblAttesaDett.Location = New System.Drawing.Point(8, 159)
        Me.lblAttesaDett.Name = "lblAttesaDett"
        Me.lblAttesaDett.Size = New System.Drawing.Size(332, 57)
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
        Me.lblAttesaCaricamento.Location = New System.Drawing.Point(3, 139)
        Me.lblAttesaCaricamento.Name = "lblAttesaCaricamento"
        Me.lblAttesaCaricamento.Size = New System.Drawing.Size(342, 20)
        Me.lblAttesaCaricamento.TabIndex = 68
        Me.lblAttesaCaricamento.Text = "CARICAMENTO IN CORSO.."
        Me.lblAttesaCaricamento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.LoaderOlimpo
        Me.PictureBox4.Location = New System.Drawing.Point(116, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(122, 122)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 84
        Me.PictureBox4.TabStop = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Firma")
        Me.ImageList2.Images.SetKeyName(1, "Ok")
        '
        'frmFirmaEsterna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 331)
        Me.Controls.Add(Me.PnlAttesa)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.ListFileDoc)
        Me.Controls.Add(Me.PnlPulsanti)
        Me.Controls.Add(Me.PnlTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirmaEsterna"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Firma Esterna"
        Me.PnlTitolo.ResumeLayout(False)
        Me.PnlTitolo.PerformLayout()
        Me.PnlPulsanti.ResumeLayout(False)
        Me.PnlDownloadDike.ResumeLayout(False)
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MnuLista.ResumeLayout(False)
        Me.PnlAttesa.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlTitolo As System.Windows.Forms.Panel
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents PnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents cmdEsci As System.Windows.Forms.Button
    Friend WithEvents cmdDike As System.Windows.Forms.Button
    Friend WithEvents cmdConferma As System.Windows.Forms.Button
    Friend WithEvents ListFileDoc As System.Windows.Forms.ListView
    Friend WithEvents Descrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents NomeFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents Percorso As System.Windows.Forms.ColumnHeader
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents TipoFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents FirmatoOre As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileFirmato As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LblInfo2 As System.Windows.Forms.Label
    Friend WithEvents PnlDownloadDike As System.Windows.Forms.Panel
    Friend WithEvents CmdDownloadDike As System.Windows.Forms.Button
    Friend WithEvents LblDownloadDike As System.Windows.Forms.Label
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents ckMultiSelect As System.Windows.Forms.CheckBox
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents LblStato As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CmdImportaP7M As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MnuLista As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlAttesa As System.Windows.Forms.Panel
    Friend WithEvents lbAttesaUlteriore As System.Windows.Forms.Label
    Friend WithEvents lblAttesaDett As System.Windows.Forms.Label
    Friend WithEvents lblAttesaCaricamento As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents MnuRimuoviFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ckFirmaPades As System.Windows.Forms.CheckBox
End Class
