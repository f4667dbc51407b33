Partial Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuWord))
        Me.PnlComandiRight = New System.Windows.Forms.Panel()
        Me.btnRicaricaFile = New System.Windows.Forms.Button()
        Me.cmdCertificati = New System.Windows.Forms.Button()
        Me.ckAutenticaPdf = New System.Windows.Forms.CheckBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.CmdNuovaPaginaAtto = New System.Windows.Forms.Button()
        Me.CmdIncolla = New System.Windows.Forms.Button()
        Me.ckFirmaMassiva = New System.Windows.Forms.CheckBox()
        Me.btnProprieta = New System.Windows.Forms.Button()
        Me.cmdAggiornaCampi = New System.Windows.Forms.Button()
        Me.PnlPulsantiVenere = New System.Windows.Forms.Panel()
        Me.CmdApriPropBozza = New System.Windows.Forms.Button()
        Me.LblInfoTesto = New System.Windows.Forms.Label()
        Me.LblStatoTesto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmdStampaCopia = New System.Windows.Forms.Button()
        Me.CmdStampaOriginale = New System.Windows.Forms.Button()
        Me.CmdInsGlossario = New System.Windows.Forms.Button()
        Me.CmdCercaTesti = New System.Windows.Forms.Button()
        Me.CmdChiudi = New System.Windows.Forms.Button()
        Me.CmdProprieta = New System.Windows.Forms.Button()
        Me.CmdNuovoAllegato = New System.Windows.Forms.Button()
        Me.PnlFile = New System.Windows.Forms.GroupBox()
        Me.LstFile = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OptFineredazione = New System.Windows.Forms.RadioButton()
        Me.OptRedazione = New System.Windows.Forms.RadioButton()
        Me.PnlFineRedaz = New System.Windows.Forms.GroupBox()
        Me.ImgOkEMail = New System.Windows.Forms.PictureBox()
        Me.ImgOKArchivia = New System.Windows.Forms.PictureBox()
        Me.ImgOkStampa = New System.Windows.Forms.PictureBox()
        Me.CmdEMail = New System.Windows.Forms.Button()
        Me.CmdArchivia = New System.Windows.Forms.Button()
        Me.CmdStampa2 = New System.Windows.Forms.Button()
        Me.CmdAggiornaTesti = New System.Windows.Forms.Button()
        Me.ImgOKAggiorna = New System.Windows.Forms.PictureBox()
        Me.CmdRimuoviFirma = New System.Windows.Forms.Button()
        Me.CmdFirma = New System.Windows.Forms.Button()
        Me.CmdCreaPDF = New System.Windows.Forms.Button()
        Me.CmdSalva = New System.Windows.Forms.Button()
        Me.CmdStampa = New System.Windows.Forms.Button()
        Me.CmdAnteprima = New System.Windows.Forms.Button()
        Me.cmdChiudiAnteprima = New System.Windows.Forms.Button()
        Me.CmdProtocolla = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PnlComandiUP = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDestinatari = New System.Windows.Forms.Label()
        Me.PBCaricamento = New System.Windows.Forms.ProgressBar()
        Me.CmdChiudiDocAperto = New System.Windows.Forms.Button()
        Me.CkComandiRight = New System.Windows.Forms.CheckBox()
        Me.CmdDocCorrelati = New System.Windows.Forms.Button()
        Me.CmdDocProcesso = New System.Windows.Forms.Button()
        Me.CmdDocFasDig = New System.Windows.Forms.Button()
        Me.PnlDettagli = New System.Windows.Forms.Panel()
        Me.LblTipoTesto = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CmdConfermaDettagli = New System.Windows.Forms.Button()
        Me.TxtNomeFile = New System.Windows.Forms.TextBox()
        Me.TxtDescrizioneFile = New System.Windows.Forms.TextBox()
        Me.CmbProgrFile = New System.Windows.Forms.ComboBox()
        Me.LblDimensioniFile = New System.Windows.Forms.Label()
        Me.LblPathFile = New System.Windows.Forms.Label()
        Me.LblInfoPercorso = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblNomeFileInfo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlWord = New System.Windows.Forms.Panel()
        Me.PnlExcel = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.PnlMieiDoc = New System.Windows.Forms.Panel()
        Me.lblMieiDoc = New System.Windows.Forms.Label()
        Me.TvwMieiDoc = New System.Windows.Forms.TreeView()
        Me.CkMultiSel = New System.Windows.Forms.CheckBox()
        Me.CmdChiudiMieiDoc = New System.Windows.Forms.Button()
        Me.CmdRiportaFile = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PnlElencoCampi = New System.Windows.Forms.Panel()
        Me.LstCampi = New System.Windows.Forms.ListBox()
        Me.CmdChiudiElCampi = New System.Windows.Forms.Button()
        Me.CmdGestioneFirmeImg = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PnlFirmaDigitale = New System.Windows.Forms.Panel()
        Me.ImgP7M = New System.Windows.Forms.PictureBox()
        Me.ImgPDF = New System.Windows.Forms.PictureBox()
        Me.LblFirmaDigitale = New System.Windows.Forms.Label()
        Me.PnlComposizioneTesto = New System.Windows.Forms.GroupBox()
        Me.PBComposizione = New System.Windows.Forms.ProgressBar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PnlP7M = New System.Windows.Forms.Panel()
        Me.PnlDettagliP7M = New System.Windows.Forms.Panel()
        Me.LstFileFirmato = New System.Windows.Forms.ListView()
        Me.LstFirmeFile = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PnlWordP7M = New System.Windows.Forms.Panel()
        Me.WBP7M = New System.Windows.Forms.WebBrowser()
        Me.PnlAreaClient = New System.Windows.Forms.Panel()
        Me.pnDettaglioLetteraOlimpo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnCloseProprieta = New System.Windows.Forms.Button()
        Me.PanelSingolo = New System.Windows.Forms.Panel()
        Me.btnGeneraPdf = New System.Windows.Forms.Button()
        Me.btnGeneraDoc = New System.Windows.Forms.Button()
        Me.ckDestSingolo = New System.Windows.Forms.CheckBox()
        Me.PanelPluri = New System.Windows.Forms.Panel()
        Me.btnCreaPdfPluri = New System.Windows.Forms.Button()
        Me.btnAggiornaCampiPluri = New System.Windows.Forms.Button()
        Me.ckPluri = New System.Windows.Forms.CheckBox()
        Me.pnlScansioneGartevexScan = New System.Windows.Forms.Panel()
        Me.btnCaricaScansioni = New System.Windows.Forms.Button()
        Me.btnCercaCodiceBarre = New System.Windows.Forms.Button()
        Me.txtCartellaScansioni = New System.Windows.Forms.TextBox()
        Me.lbTitoloScansioni = New System.Windows.Forms.Label()
        Me.btnUploadScansioni = New System.Windows.Forms.Button()
        Me.ListFileDoc = New System.Windows.Forms.ListView()
        Me.Icona = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Descrizione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSfogliaCartellaScansioni = New System.Windows.Forms.Button()
        Me.btnUploadScansioniMultiple = New System.Windows.Forms.Button()
        Me.PnlAltriFile = New System.Windows.Forms.Panel()
        Me.LstAltriFile = New System.Windows.Forms.ListView()
        Me.NomeFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PnlInserimentoCampi = New System.Windows.Forms.Panel()
        Me.lbAlert = New System.Windows.Forms.Label()
        Me.CmdAggiungiCampo = New System.Windows.Forms.Button()
        Me.CmbElencoCampi = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlSolaLettura = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelSiopePLUS = New System.Windows.Forms.Panel()
        Me.WebBrowserSiopePLUS = New System.Windows.Forms.WebBrowser()
        Me.PnlAttesa = New System.Windows.Forms.Panel()
        Me.lbAttesaUlteriore = New System.Windows.Forms.Label()
        Me.lblAttesaDett = New System.Windows.Forms.Label()
        Me.lblAttesaCaricamento = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuDocumento = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuDuplica = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCopia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuIncolla = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuElimina = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.PnlComandiRight.SuspendLayout()
        Me.PnlPulsantiVenere.SuspendLayout()
        Me.PnlFile.SuspendLayout()
        Me.PnlFineRedaz.SuspendLayout()
        CType(Me.ImgOkEMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOKArchivia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOkStampa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgOKAggiorna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.PnlComandiUP.SuspendLayout()
        Me.PnlDettagli.SuspendLayout()
        Me.PnlMieiDoc.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlElencoCampi.SuspendLayout()
        Me.PnlFirmaDigitale.SuspendLayout()
        CType(Me.ImgP7M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlComposizioneTesto.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlP7M.SuspendLayout()
        Me.PnlDettagliP7M.SuspendLayout()
        Me.PnlAreaClient.SuspendLayout()
        Me.pnDettaglioLetteraOlimpo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelSingolo.SuspendLayout()
        Me.PanelPluri.SuspendLayout()
        Me.pnlScansioneGartevexScan.SuspendLayout()
        Me.PnlAltriFile.SuspendLayout()
        Me.PnlInserimentoCampi.SuspendLayout()
        Me.pnlSolaLettura.SuspendLayout()
        Me.PanelSiopePLUS.SuspendLayout()
        Me.PnlAttesa.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuDocumento.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlComandiRight
        '
        Me.PnlComandiRight.BackColor = System.Drawing.Color.Silver
        Me.PnlComandiRight.Controls.Add(Me.btnRicaricaFile)
        Me.PnlComandiRight.Controls.Add(Me.cmdCertificati)
        Me.PnlComandiRight.Controls.Add(Me.ckAutenticaPdf)
        Me.PnlComandiRight.Controls.Add(Me.btnSfoglia)
        Me.PnlComandiRight.Controls.Add(Me.CmdNuovaPaginaAtto)
        Me.PnlComandiRight.Controls.Add(Me.CmdIncolla)
        Me.PnlComandiRight.Controls.Add(Me.ckFirmaMassiva)
        Me.PnlComandiRight.Controls.Add(Me.btnProprieta)
        Me.PnlComandiRight.Controls.Add(Me.cmdAggiornaCampi)
        Me.PnlComandiRight.Controls.Add(Me.PnlPulsantiVenere)
        Me.PnlComandiRight.Controls.Add(Me.CmdChiudi)
        Me.PnlComandiRight.Controls.Add(Me.CmdProprieta)
        Me.PnlComandiRight.Controls.Add(Me.CmdNuovoAllegato)
        Me.PnlComandiRight.Controls.Add(Me.PnlFile)
        Me.PnlComandiRight.Controls.Add(Me.OptFineredazione)
        Me.PnlComandiRight.Controls.Add(Me.OptRedazione)
        Me.PnlComandiRight.Controls.Add(Me.PnlFineRedaz)
        Me.PnlComandiRight.Controls.Add(Me.CmdRimuoviFirma)
        Me.PnlComandiRight.Controls.Add(Me.CmdFirma)
        Me.PnlComandiRight.Controls.Add(Me.CmdCreaPDF)
        Me.PnlComandiRight.Controls.Add(Me.CmdSalva)
        Me.PnlComandiRight.Controls.Add(Me.CmdStampa)
        Me.PnlComandiRight.Controls.Add(Me.CmdAnteprima)
        Me.PnlComandiRight.Controls.Add(Me.cmdChiudiAnteprima)
        Me.PnlComandiRight.Controls.Add(Me.CmdProtocolla)
        Me.PnlComandiRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlComandiRight.Location = New System.Drawing.Point(773, 24)
        Me.PnlComandiRight.Name = "PnlComandiRight"
        Me.PnlComandiRight.Size = New System.Drawing.Size(137, 530)
        Me.PnlComandiRight.TabIndex = 31
        '
        'btnRicaricaFile
        '
        Me.btnRicaricaFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRicaricaFile.Image = CType(resources.GetObject("btnRicaricaFile.Image"), System.Drawing.Image)
        Me.btnRicaricaFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicaricaFile.Location = New System.Drawing.Point(3, 260)
        Me.btnRicaricaFile.Name = "btnRicaricaFile"
        Me.btnRicaricaFile.Size = New System.Drawing.Size(131, 27)
        Me.btnRicaricaFile.TabIndex = 43
        Me.btnRicaricaFile.Text = "Ricarica elenco file  "
        Me.btnRicaricaFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicaricaFile.UseVisualStyleBackColor = True
        Me.btnRicaricaFile.Visible = False
        '
        'cmdCertificati
        '
        Me.cmdCertificati.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCertificati.Image = CType(resources.GetObject("cmdCertificati.Image"), System.Drawing.Image)
        Me.cmdCertificati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCertificati.Location = New System.Drawing.Point(3, 169)
        Me.cmdCertificati.Name = "cmdCertificati"
        Me.cmdCertificati.Size = New System.Drawing.Size(131, 27)
        Me.cmdCertificati.TabIndex = 40
        Me.cmdCertificati.Text = "Cerca Certificato"
        Me.cmdCertificati.UseVisualStyleBackColor = True
        Me.cmdCertificati.Visible = False
        '
        'ckAutenticaPdf
        '
        Me.ckAutenticaPdf.AutoSize = True
        Me.ckAutenticaPdf.Location = New System.Drawing.Point(33, 169)
        Me.ckAutenticaPdf.Name = "ckAutenticaPdf"
        Me.ckAutenticaPdf.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckAutenticaPdf.Size = New System.Drawing.Size(92, 17)
        Me.ckAutenticaPdf.TabIndex = 42
        Me.ckAutenticaPdf.Text = "con Autentica"
        Me.ckAutenticaPdf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ckAutenticaPdf.UseVisualStyleBackColor = True
        Me.ckAutenticaPdf.Visible = False
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSfoglia.Image = CType(resources.GetObject("btnSfoglia.Image"), System.Drawing.Image)
        Me.btnSfoglia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSfoglia.Location = New System.Drawing.Point(3, 252)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(131, 27)
        Me.btnSfoglia.TabIndex = 41
        Me.btnSfoglia.Text = "Sfoglia File / Allega"
        Me.btnSfoglia.UseVisualStyleBackColor = True
        Me.btnSfoglia.Visible = False
        '
        'CmdNuovaPaginaAtto
        '
        Me.CmdNuovaPaginaAtto.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNuovaPaginaAtto.Image = CType(resources.GetObject("CmdNuovaPaginaAtto.Image"), System.Drawing.Image)
        Me.CmdNuovaPaginaAtto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdNuovaPaginaAtto.Location = New System.Drawing.Point(3, 257)
        Me.CmdNuovaPaginaAtto.Name = "CmdNuovaPaginaAtto"
        Me.CmdNuovaPaginaAtto.Size = New System.Drawing.Size(131, 27)
        Me.CmdNuovaPaginaAtto.TabIndex = 38
        Me.CmdNuovaPaginaAtto.Text = "Nuova Pagina"
        Me.CmdNuovaPaginaAtto.UseVisualStyleBackColor = True
        Me.CmdNuovaPaginaAtto.Visible = False
        '
        'CmdIncolla
        '
        Me.CmdIncolla.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdIncolla.Image = CType(resources.GetObject("CmdIncolla.Image"), System.Drawing.Image)
        Me.CmdIncolla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdIncolla.Location = New System.Drawing.Point(3, 231)
        Me.CmdIncolla.Name = "CmdIncolla"
        Me.CmdIncolla.Size = New System.Drawing.Size(131, 27)
        Me.CmdIncolla.TabIndex = 37
        Me.CmdIncolla.Text = "Incolla"
        Me.CmdIncolla.UseVisualStyleBackColor = True
        Me.CmdIncolla.Visible = False
        '
        'ckFirmaMassiva
        '
        Me.ckFirmaMassiva.AutoSize = True
        Me.ckFirmaMassiva.Location = New System.Drawing.Point(33, 169)
        Me.ckFirmaMassiva.Name = "ckFirmaMassiva"
        Me.ckFirmaMassiva.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ckFirmaMassiva.Size = New System.Drawing.Size(92, 17)
        Me.ckFirmaMassiva.TabIndex = 34
        Me.ckFirmaMassiva.Text = "Firma massiva"
        Me.ckFirmaMassiva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ckFirmaMassiva.UseVisualStyleBackColor = True
        Me.ckFirmaMassiva.Visible = False
        '
        'btnProprieta
        '
        Me.btnProprieta.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnProprieta.Image = My.Resources.Resources.Modifica
        Me.btnProprieta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProprieta.Location = New System.Drawing.Point(3, 198)
        Me.btnProprieta.Name = "btnProprieta"
        Me.btnProprieta.Size = New System.Drawing.Size(131, 27)
        Me.btnProprieta.TabIndex = 33
        Me.btnProprieta.Text = "Azioni documento"
        Me.btnProprieta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProprieta.UseVisualStyleBackColor = True
        Me.btnProprieta.Visible = False
        '
        'cmdAggiornaCampi
        '
        Me.cmdAggiornaCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAggiornaCampi.Image = CType(resources.GetObject("cmdAggiornaCampi.Image"), System.Drawing.Image)
        Me.cmdAggiornaCampi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAggiornaCampi.Location = New System.Drawing.Point(3, 3)
        Me.cmdAggiornaCampi.Name = "cmdAggiornaCampi"
        Me.cmdAggiornaCampi.Size = New System.Drawing.Size(131, 27)
        Me.cmdAggiornaCampi.TabIndex = 32
        Me.cmdAggiornaCampi.Text = "Aggiorna campi"
        Me.cmdAggiornaCampi.UseVisualStyleBackColor = True
        '
        'PnlPulsantiVenere
        '
        Me.PnlPulsantiVenere.Controls.Add(Me.CmdApriPropBozza)
        Me.PnlPulsantiVenere.Controls.Add(Me.LblInfoTesto)
        Me.PnlPulsantiVenere.Controls.Add(Me.LblStatoTesto)
        Me.PnlPulsantiVenere.Controls.Add(Me.Label4)
        Me.PnlPulsantiVenere.Controls.Add(Me.CmdStampaCopia)
        Me.PnlPulsantiVenere.Controls.Add(Me.CmdStampaOriginale)
        Me.PnlPulsantiVenere.Controls.Add(Me.CmdInsGlossario)
        Me.PnlPulsantiVenere.Controls.Add(Me.CmdCercaTesti)
        Me.PnlPulsantiVenere.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlPulsantiVenere.Location = New System.Drawing.Point(3, 100)
        Me.PnlPulsantiVenere.Name = "PnlPulsantiVenere"
        Me.PnlPulsantiVenere.Size = New System.Drawing.Size(159, 199)
        Me.PnlPulsantiVenere.TabIndex = 18
        Me.PnlPulsantiVenere.Visible = False
        '
        'CmdApriPropBozza
        '
        Me.CmdApriPropBozza.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdApriPropBozza.Image = CType(resources.GetObject("CmdApriPropBozza.Image"), System.Drawing.Image)
        Me.CmdApriPropBozza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdApriPropBozza.Location = New System.Drawing.Point(3, 55)
        Me.CmdApriPropBozza.Name = "CmdApriPropBozza"
        Me.CmdApriPropBozza.Size = New System.Drawing.Size(131, 27)
        Me.CmdApriPropBozza.TabIndex = 48
        Me.CmdApriPropBozza.Text = "Consulta Proposta   "
        Me.CmdApriPropBozza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdApriPropBozza.UseVisualStyleBackColor = True
        '
        'LblInfoTesto
        '
        Me.LblInfoTesto.AutoSize = True
        Me.LblInfoTesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInfoTesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoTesto.Location = New System.Drawing.Point(3, 157)
        Me.LblInfoTesto.Name = "LblInfoTesto"
        Me.LblInfoTesto.Size = New System.Drawing.Size(125, 16)
        Me.LblInfoTesto.TabIndex = 46
        Me.LblInfoTesto.Text = "Testo impostato su:"
        Me.LblInfoTesto.Visible = False
        '
        'LblStatoTesto
        '
        Me.LblStatoTesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStatoTesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatoTesto.Location = New System.Drawing.Point(3, 175)
        Me.LblStatoTesto.Name = "LblStatoTesto"
        Me.LblStatoTesto.Size = New System.Drawing.Size(127, 21)
        Me.LblStatoTesto.TabIndex = 45
        Me.LblStatoTesto.Text = "Copia"
        Me.LblStatoTesto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblStatoTesto.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 16)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Imposta testi per:"
        '
        'CmdStampaCopia
        '
        Me.CmdStampaCopia.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStampaCopia.Image = CType(resources.GetObject("CmdStampaCopia.Image"), System.Drawing.Image)
        Me.CmdStampaCopia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStampaCopia.Location = New System.Drawing.Point(3, 129)
        Me.CmdStampaCopia.Name = "CmdStampaCopia"
        Me.CmdStampaCopia.Size = New System.Drawing.Size(131, 27)
        Me.CmdStampaCopia.TabIndex = 17
        Me.CmdStampaCopia.Text = "Stampa Copia"
        Me.CmdStampaCopia.UseVisualStyleBackColor = True
        '
        'CmdStampaOriginale
        '
        Me.CmdStampaOriginale.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStampaOriginale.Image = CType(resources.GetObject("CmdStampaOriginale.Image"), System.Drawing.Image)
        Me.CmdStampaOriginale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStampaOriginale.Location = New System.Drawing.Point(3, 102)
        Me.CmdStampaOriginale.Name = "CmdStampaOriginale"
        Me.CmdStampaOriginale.Size = New System.Drawing.Size(131, 27)
        Me.CmdStampaOriginale.TabIndex = 16
        Me.CmdStampaOriginale.Text = "Stampa Originale"
        Me.CmdStampaOriginale.UseVisualStyleBackColor = True
        '
        'CmdInsGlossario
        '
        Me.CmdInsGlossario.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdInsGlossario.Image = CType(resources.GetObject("CmdInsGlossario.Image"), System.Drawing.Image)
        Me.CmdInsGlossario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdInsGlossario.Location = New System.Drawing.Point(3, 30)
        Me.CmdInsGlossario.Name = "CmdInsGlossario"
        Me.CmdInsGlossario.Size = New System.Drawing.Size(131, 27)
        Me.CmdInsGlossario.TabIndex = 15
        Me.CmdInsGlossario.Text = "Ins. Glossario"
        Me.CmdInsGlossario.UseVisualStyleBackColor = True
        '
        'CmdCercaTesti
        '
        Me.CmdCercaTesti.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCercaTesti.Image = CType(resources.GetObject("CmdCercaTesti.Image"), System.Drawing.Image)
        Me.CmdCercaTesti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCercaTesti.Location = New System.Drawing.Point(3, 4)
        Me.CmdCercaTesti.Name = "CmdCercaTesti"
        Me.CmdCercaTesti.Size = New System.Drawing.Size(131, 27)
        Me.CmdCercaTesti.TabIndex = 14
        Me.CmdCercaTesti.Text = "Cerca Testi"
        Me.CmdCercaTesti.UseVisualStyleBackColor = True
        '
        'CmdChiudi
        '
        Me.CmdChiudi.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdChiudi.Image = CType(resources.GetObject("CmdChiudi.Image"), System.Drawing.Image)
        Me.CmdChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdChiudi.Location = New System.Drawing.Point(3, 500)
        Me.CmdChiudi.Name = "CmdChiudi"
        Me.CmdChiudi.Size = New System.Drawing.Size(131, 27)
        Me.CmdChiudi.TabIndex = 30
        Me.CmdChiudi.Text = "Chiudi Doc."
        Me.CmdChiudi.UseVisualStyleBackColor = True
        '
        'CmdProprieta
        '
        Me.CmdProprieta.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdProprieta.Image = CType(resources.GetObject("CmdProprieta.Image"), System.Drawing.Image)
        Me.CmdProprieta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdProprieta.Location = New System.Drawing.Point(3, 473)
        Me.CmdProprieta.Name = "CmdProprieta"
        Me.CmdProprieta.Size = New System.Drawing.Size(131, 27)
        Me.CmdProprieta.TabIndex = 29
        Me.CmdProprieta.Text = "Proprietà"
        Me.CmdProprieta.UseVisualStyleBackColor = True
        Me.CmdProprieta.Visible = False
        '
        'CmdNuovoAllegato
        '
        Me.CmdNuovoAllegato.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNuovoAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdNuovoAllegato.Location = New System.Drawing.Point(3, 446)
        Me.CmdNuovoAllegato.Name = "CmdNuovoAllegato"
        Me.CmdNuovoAllegato.Size = New System.Drawing.Size(131, 27)
        Me.CmdNuovoAllegato.TabIndex = 28
        Me.CmdNuovoAllegato.Text = "Nuovo Allegato"
        Me.CmdNuovoAllegato.UseVisualStyleBackColor = True
        Me.CmdNuovoAllegato.Visible = False
        '
        'PnlFile
        '
        Me.PnlFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlFile.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PnlFile.Controls.Add(Me.LstFile)
        Me.PnlFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlFile.Location = New System.Drawing.Point(3, 333)
        Me.PnlFile.Name = "PnlFile"
        Me.PnlFile.Size = New System.Drawing.Size(131, 197)
        Me.PnlFile.TabIndex = 27
        Me.PnlFile.TabStop = False
        Me.PnlFile.Visible = False
        '
        'LstFile
        '
        Me.LstFile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LstFile.AutoArrange = False
        Me.LstFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LstFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.LstFile.HideSelection = False
        Me.LstFile.Location = New System.Drawing.Point(0, 10)
        Me.LstFile.Name = "LstFile"
        Me.LstFile.Size = New System.Drawing.Size(125, 181)
        Me.LstFile.SmallImageList = Me.ImageList1
        Me.LstFile.TabIndex = 26
        Me.LstFile.UseCompatibleStateImageBehavior = False
        Me.LstFile.View = System.Windows.Forms.View.SmallIcon
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Documento"
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Percorso File"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "IDDocFile"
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
        Me.ImageList1.Images.SetKeyName(18, "FascDigit")
        Me.ImageList1.Images.SetKeyName(19, "documento")
        Me.ImageList1.Images.SetKeyName(20, "avanti")
        Me.ImageList1.Images.SetKeyName(21, "TalvazoPDF")
        Me.ImageList1.Images.SetKeyName(22, "Ok")
        Me.ImageList1.Images.SetKeyName(23, "Ko")
        '
        'OptFineredazione
        '
        Me.OptFineredazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptFineredazione.Location = New System.Drawing.Point(3, 215)
        Me.OptFineredazione.Name = "OptFineredazione"
        Me.OptFineredazione.Size = New System.Drawing.Size(120, 16)
        Me.OptFineredazione.TabIndex = 20
        Me.OptFineredazione.Text = "Fine Redazione"
        Me.OptFineredazione.UseVisualStyleBackColor = True
        '
        'OptRedazione
        '
        Me.OptRedazione.AutoSize = True
        Me.OptRedazione.Checked = True
        Me.OptRedazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptRedazione.Location = New System.Drawing.Point(3, 198)
        Me.OptRedazione.Name = "OptRedazione"
        Me.OptRedazione.Size = New System.Drawing.Size(88, 17)
        Me.OptRedazione.TabIndex = 19
        Me.OptRedazione.TabStop = True
        Me.OptRedazione.Text = "In Redazione"
        Me.OptRedazione.UseVisualStyleBackColor = True
        '
        'PnlFineRedaz
        '
        Me.PnlFineRedaz.Controls.Add(Me.ImgOkEMail)
        Me.PnlFineRedaz.Controls.Add(Me.ImgOKArchivia)
        Me.PnlFineRedaz.Controls.Add(Me.ImgOkStampa)
        Me.PnlFineRedaz.Controls.Add(Me.CmdEMail)
        Me.PnlFineRedaz.Controls.Add(Me.CmdArchivia)
        Me.PnlFineRedaz.Controls.Add(Me.CmdStampa2)
        Me.PnlFineRedaz.Controls.Add(Me.CmdAggiornaTesti)
        Me.PnlFineRedaz.Controls.Add(Me.ImgOKAggiorna)
        Me.PnlFineRedaz.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlFineRedaz.Location = New System.Drawing.Point(3, 222)
        Me.PnlFineRedaz.Name = "PnlFineRedaz"
        Me.PnlFineRedaz.Size = New System.Drawing.Size(131, 106)
        Me.PnlFineRedaz.TabIndex = 25
        Me.PnlFineRedaz.TabStop = False
        '
        'ImgOkEMail
        '
        Me.ImgOkEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOkEMail.Image = CType(resources.GetObject("ImgOkEMail.Image"), System.Drawing.Image)
        Me.ImgOkEMail.InitialImage = Nothing
        Me.ImgOkEMail.Location = New System.Drawing.Point(94, 79)
        Me.ImgOkEMail.Name = "ImgOkEMail"
        Me.ImgOkEMail.Size = New System.Drawing.Size(26, 23)
        Me.ImgOkEMail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOkEMail.TabIndex = 7
        Me.ImgOkEMail.TabStop = False
        Me.ImgOkEMail.Visible = False
        '
        'ImgOKArchivia
        '
        Me.ImgOKArchivia.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOKArchivia.Image = CType(resources.GetObject("ImgOKArchivia.Image"), System.Drawing.Image)
        Me.ImgOKArchivia.InitialImage = Nothing
        Me.ImgOKArchivia.Location = New System.Drawing.Point(94, 57)
        Me.ImgOKArchivia.Name = "ImgOKArchivia"
        Me.ImgOKArchivia.Size = New System.Drawing.Size(26, 23)
        Me.ImgOKArchivia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOKArchivia.TabIndex = 6
        Me.ImgOKArchivia.TabStop = False
        Me.ImgOKArchivia.Visible = False
        '
        'ImgOkStampa
        '
        Me.ImgOkStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOkStampa.Image = CType(resources.GetObject("ImgOkStampa.Image"), System.Drawing.Image)
        Me.ImgOkStampa.InitialImage = Nothing
        Me.ImgOkStampa.Location = New System.Drawing.Point(94, 35)
        Me.ImgOkStampa.Name = "ImgOkStampa"
        Me.ImgOkStampa.Size = New System.Drawing.Size(26, 23)
        Me.ImgOkStampa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOkStampa.TabIndex = 5
        Me.ImgOkStampa.TabStop = False
        Me.ImgOkStampa.Visible = False
        '
        'CmdEMail
        '
        Me.CmdEMail.BackColor = System.Drawing.Color.LightGray
        Me.CmdEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEMail.Location = New System.Drawing.Point(3, 79)
        Me.CmdEMail.Name = "CmdEMail"
        Me.CmdEMail.Size = New System.Drawing.Size(91, 23)
        Me.CmdEMail.TabIndex = 24
        Me.CmdEMail.Text = "Invia E-Mail"
        Me.CmdEMail.UseVisualStyleBackColor = False
        '
        'CmdArchivia
        '
        Me.CmdArchivia.BackColor = System.Drawing.Color.LightGray
        Me.CmdArchivia.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdArchivia.Location = New System.Drawing.Point(3, 57)
        Me.CmdArchivia.Name = "CmdArchivia"
        Me.CmdArchivia.Size = New System.Drawing.Size(91, 23)
        Me.CmdArchivia.TabIndex = 23
        Me.CmdArchivia.Text = "Archivia"
        Me.CmdArchivia.UseVisualStyleBackColor = False
        '
        'CmdStampa2
        '
        Me.CmdStampa2.BackColor = System.Drawing.Color.LightGray
        Me.CmdStampa2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStampa2.Location = New System.Drawing.Point(3, 35)
        Me.CmdStampa2.Name = "CmdStampa2"
        Me.CmdStampa2.Size = New System.Drawing.Size(91, 23)
        Me.CmdStampa2.TabIndex = 22
        Me.CmdStampa2.Text = "Stampa"
        Me.CmdStampa2.UseVisualStyleBackColor = False
        '
        'CmdAggiornaTesti
        '
        Me.CmdAggiornaTesti.BackColor = System.Drawing.Color.LightGray
        Me.CmdAggiornaTesti.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAggiornaTesti.Location = New System.Drawing.Point(3, 13)
        Me.CmdAggiornaTesti.Name = "CmdAggiornaTesti"
        Me.CmdAggiornaTesti.Size = New System.Drawing.Size(91, 23)
        Me.CmdAggiornaTesti.TabIndex = 21
        Me.CmdAggiornaTesti.Text = "Aggiorna Testi"
        Me.CmdAggiornaTesti.UseVisualStyleBackColor = False
        '
        'ImgOKAggiorna
        '
        Me.ImgOKAggiorna.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgOKAggiorna.Image = CType(resources.GetObject("ImgOKAggiorna.Image"), System.Drawing.Image)
        Me.ImgOKAggiorna.InitialImage = Nothing
        Me.ImgOKAggiorna.Location = New System.Drawing.Point(94, 13)
        Me.ImgOKAggiorna.Name = "ImgOKAggiorna"
        Me.ImgOKAggiorna.Size = New System.Drawing.Size(26, 23)
        Me.ImgOKAggiorna.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgOKAggiorna.TabIndex = 0
        Me.ImgOKAggiorna.TabStop = False
        Me.ImgOKAggiorna.Visible = False
        '
        'CmdRimuoviFirma
        '
        Me.CmdRimuoviFirma.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRimuoviFirma.Image = CType(resources.GetObject("CmdRimuoviFirma.Image"), System.Drawing.Image)
        Me.CmdRimuoviFirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdRimuoviFirma.Location = New System.Drawing.Point(3, 198)
        Me.CmdRimuoviFirma.Name = "CmdRimuoviFirma"
        Me.CmdRimuoviFirma.Size = New System.Drawing.Size(131, 27)
        Me.CmdRimuoviFirma.TabIndex = 13
        Me.CmdRimuoviFirma.Text = "Rimuovi Firma"
        Me.CmdRimuoviFirma.UseVisualStyleBackColor = True
        Me.CmdRimuoviFirma.Visible = False
        '
        'CmdFirma
        '
        Me.CmdFirma.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFirma.Image = CType(resources.GetObject("CmdFirma.Image"), System.Drawing.Image)
        Me.CmdFirma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFirma.Location = New System.Drawing.Point(3, 143)
        Me.CmdFirma.Name = "CmdFirma"
        Me.CmdFirma.Size = New System.Drawing.Size(131, 27)
        Me.CmdFirma.TabIndex = 12
        Me.CmdFirma.Text = "Firma Digitale"
        Me.CmdFirma.UseVisualStyleBackColor = True
        '
        'CmdCreaPDF
        '
        Me.CmdCreaPDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCreaPDF.Image = CType(resources.GetObject("CmdCreaPDF.Image"), System.Drawing.Image)
        Me.CmdCreaPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCreaPDF.Location = New System.Drawing.Point(3, 115)
        Me.CmdCreaPDF.Name = "CmdCreaPDF"
        Me.CmdCreaPDF.Size = New System.Drawing.Size(131, 27)
        Me.CmdCreaPDF.TabIndex = 11
        Me.CmdCreaPDF.Text = "Crea PDF"
        Me.CmdCreaPDF.UseVisualStyleBackColor = True
        '
        'CmdSalva
        '
        Me.CmdSalva.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSalva.Location = New System.Drawing.Point(3, 86)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(131, 27)
        Me.CmdSalva.TabIndex = 9
        Me.CmdSalva.Text = "Salva"
        Me.CmdSalva.UseVisualStyleBackColor = True
        '
        'CmdStampa
        '
        Me.CmdStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdStampa.Enabled = False
        Me.CmdStampa.Image = CType(resources.GetObject("CmdStampa.Image"), System.Drawing.Image)
        Me.CmdStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStampa.Location = New System.Drawing.Point(3, 59)
        Me.CmdStampa.Name = "CmdStampa"
        Me.CmdStampa.Size = New System.Drawing.Size(131, 27)
        Me.CmdStampa.TabIndex = 8
        Me.CmdStampa.Text = "Stampa"
        Me.CmdStampa.UseVisualStyleBackColor = True
        '
        'CmdAnteprima
        '
        Me.CmdAnteprima.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAnteprima.Image = CType(resources.GetObject("CmdAnteprima.Image"), System.Drawing.Image)
        Me.CmdAnteprima.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAnteprima.Location = New System.Drawing.Point(3, 30)
        Me.CmdAnteprima.Name = "CmdAnteprima"
        Me.CmdAnteprima.Size = New System.Drawing.Size(131, 27)
        Me.CmdAnteprima.TabIndex = 7
        Me.CmdAnteprima.Text = "Anteprima"
        Me.CmdAnteprima.UseVisualStyleBackColor = True
        '
        'cmdChiudiAnteprima
        '
        Me.cmdChiudiAnteprima.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChiudiAnteprima.Image = CType(resources.GetObject("cmdChiudiAnteprima.Image"), System.Drawing.Image)
        Me.cmdChiudiAnteprima.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChiudiAnteprima.Location = New System.Drawing.Point(3, 30)
        Me.cmdChiudiAnteprima.Name = "cmdChiudiAnteprima"
        Me.cmdChiudiAnteprima.Size = New System.Drawing.Size(131, 27)
        Me.cmdChiudiAnteprima.TabIndex = 39
        Me.cmdChiudiAnteprima.Text = "Chiudi anteprima"
        Me.cmdChiudiAnteprima.UseVisualStyleBackColor = True
        Me.cmdChiudiAnteprima.Visible = False
        '
        'CmdProtocolla
        '
        Me.CmdProtocolla.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdProtocolla.Image = CType(resources.GetObject("CmdProtocolla.Image"), System.Drawing.Image)
        Me.CmdProtocolla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdProtocolla.Location = New System.Drawing.Point(3, 32)
        Me.CmdProtocolla.Name = "CmdProtocolla"
        Me.CmdProtocolla.Size = New System.Drawing.Size(131, 27)
        Me.CmdProtocolla.TabIndex = 10
        Me.CmdProtocolla.Text = "Protocolla"
        Me.CmdProtocolla.UseVisualStyleBackColor = True
        Me.CmdProtocolla.Visible = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 537)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(910, 22)
        Me.StatusBar1.TabIndex = 2
        Me.StatusBar1.Text = "StatusStrip1"
        Me.StatusBar1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Image = CType(resources.GetObject("ToolStripStatusLabel1.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel1.Text = "Firma Digitale in corso..."
        '
        'PnlComandiUP
        '
        Me.PnlComandiUP.BackColor = System.Drawing.Color.Silver
        Me.PnlComandiUP.Controls.Add(Me.Label2)
        Me.PnlComandiUP.Controls.Add(Me.lblDestinatari)
        Me.PnlComandiUP.Controls.Add(Me.PBCaricamento)
        Me.PnlComandiUP.Controls.Add(Me.CmdChiudiDocAperto)
        Me.PnlComandiUP.Controls.Add(Me.CkComandiRight)
        Me.PnlComandiUP.Controls.Add(Me.CmdDocCorrelati)
        Me.PnlComandiUP.Controls.Add(Me.CmdDocProcesso)
        Me.PnlComandiUP.Controls.Add(Me.CmdDocFasDig)
        Me.PnlComandiUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlComandiUP.Location = New System.Drawing.Point(0, 0)
        Me.PnlComandiUP.Name = "PnlComandiUP"
        Me.PnlComandiUP.Size = New System.Drawing.Size(907, 25)
        Me.PnlComandiUP.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(453, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 15)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Destinatari:"
        '
        'lblDestinatari
        '
        Me.lblDestinatari.AutoSize = True
        Me.lblDestinatari.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDestinatari.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestinatari.Location = New System.Drawing.Point(528, 5)
        Me.lblDestinatari.Name = "lblDestinatari"
        Me.lblDestinatari.Size = New System.Drawing.Size(0, 15)
        Me.lblDestinatari.TabIndex = 42
        '
        'PBCaricamento
        '
        Me.PBCaricamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.PBCaricamento.Location = New System.Drawing.Point(776, 4)
        Me.PBCaricamento.Name = "PBCaricamento"
        Me.PBCaricamento.Size = New System.Drawing.Size(100, 18)
        Me.PBCaricamento.TabIndex = 4
        Me.PBCaricamento.Visible = False
        '
        'CmdChiudiDocAperto
        '
        Me.CmdChiudiDocAperto.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdChiudiDocAperto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdChiudiDocAperto.Location = New System.Drawing.Point(748, 2)
        Me.CmdChiudiDocAperto.Name = "CmdChiudiDocAperto"
        Me.CmdChiudiDocAperto.Size = New System.Drawing.Size(22, 22)
        Me.CmdChiudiDocAperto.TabIndex = 3
        Me.CmdChiudiDocAperto.Text = "X"
        Me.CmdChiudiDocAperto.UseVisualStyleBackColor = True
        '
        'CkComandiRight
        '
        Me.CkComandiRight.Appearance = System.Windows.Forms.Appearance.Button
        Me.CkComandiRight.AutoSize = True
        Me.CkComandiRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.CkComandiRight.Image = CType(resources.GetObject("CkComandiRight.Image"), System.Drawing.Image)
        Me.CkComandiRight.Location = New System.Drawing.Point(882, 2)
        Me.CkComandiRight.Name = "CkComandiRight"
        Me.CkComandiRight.Size = New System.Drawing.Size(22, 22)
        Me.CkComandiRight.TabIndex = 5
        Me.CkComandiRight.UseVisualStyleBackColor = True
        '
        'CmdDocCorrelati
        '
        Me.CmdDocCorrelati.BackColor = System.Drawing.Color.White
        Me.CmdDocCorrelati.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocCorrelati.Enabled = False
        Me.CmdDocCorrelati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDocCorrelati.Image = CType(resources.GetObject("CmdDocCorrelati.Image"), System.Drawing.Image)
        Me.CmdDocCorrelati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDocCorrelati.Location = New System.Drawing.Point(144, 0)
        Me.CmdDocCorrelati.Name = "CmdDocCorrelati"
        Me.CmdDocCorrelati.Size = New System.Drawing.Size(104, 23)
        Me.CmdDocCorrelati.TabIndex = 1
        Me.CmdDocCorrelati.Text = "Doc. Correlati"
        Me.CmdDocCorrelati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDocCorrelati.UseVisualStyleBackColor = False
        '
        'CmdDocProcesso
        '
        Me.CmdDocProcesso.BackColor = System.Drawing.Color.White
        Me.CmdDocProcesso.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocProcesso.Enabled = False
        Me.CmdDocProcesso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDocProcesso.Image = CType(resources.GetObject("CmdDocProcesso.Image"), System.Drawing.Image)
        Me.CmdDocProcesso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDocProcesso.Location = New System.Drawing.Point(247, 0)
        Me.CmdDocProcesso.Name = "CmdDocProcesso"
        Me.CmdDocProcesso.Size = New System.Drawing.Size(131, 23)
        Me.CmdDocProcesso.TabIndex = 2
        Me.CmdDocProcesso.Text = "Doc. del Processo"
        Me.CmdDocProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDocProcesso.UseVisualStyleBackColor = False
        '
        'CmdDocFasDig
        '
        Me.CmdDocFasDig.BackColor = System.Drawing.Color.White
        Me.CmdDocFasDig.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocFasDig.Enabled = False
        Me.CmdDocFasDig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDocFasDig.Image = CType(resources.GetObject("CmdDocFasDig.Image"), System.Drawing.Image)
        Me.CmdDocFasDig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDocFasDig.Location = New System.Drawing.Point(0, 0)
        Me.CmdDocFasDig.Name = "CmdDocFasDig"
        Me.CmdDocFasDig.Size = New System.Drawing.Size(145, 23)
        Me.CmdDocFasDig.TabIndex = 0
        Me.CmdDocFasDig.Text = "Doc. nel Fasc. Digitale"
        Me.CmdDocFasDig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDocFasDig.UseVisualStyleBackColor = False
        '
        'PnlDettagli
        '
        Me.PnlDettagli.BackColor = System.Drawing.Color.Silver
        Me.PnlDettagli.Controls.Add(Me.LblTipoTesto)
        Me.PnlDettagli.Controls.Add(Me.Button2)
        Me.PnlDettagli.Controls.Add(Me.CmdConfermaDettagli)
        Me.PnlDettagli.Controls.Add(Me.TxtNomeFile)
        Me.PnlDettagli.Controls.Add(Me.TxtDescrizioneFile)
        Me.PnlDettagli.Controls.Add(Me.CmbProgrFile)
        Me.PnlDettagli.Controls.Add(Me.LblDimensioniFile)
        Me.PnlDettagli.Controls.Add(Me.LblPathFile)
        Me.PnlDettagli.Controls.Add(Me.LblInfoPercorso)
        Me.PnlDettagli.Controls.Add(Me.Label3)
        Me.PnlDettagli.Controls.Add(Me.LblNomeFileInfo)
        Me.PnlDettagli.Controls.Add(Me.Label1)
        Me.PnlDettagli.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlDettagli.Location = New System.Drawing.Point(0, 25)
        Me.PnlDettagli.Name = "PnlDettagli"
        Me.PnlDettagli.Size = New System.Drawing.Size(772, 40)
        Me.PnlDettagli.TabIndex = 17
        Me.PnlDettagli.Visible = False
        '
        'LblTipoTesto
        '
        Me.LblTipoTesto.AutoSize = True
        Me.LblTipoTesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTipoTesto.Location = New System.Drawing.Point(731, 24)
        Me.LblTipoTesto.Name = "LblTipoTesto"
        Me.LblTipoTesto.Size = New System.Drawing.Size(39, 13)
        Me.LblTipoTesto.TabIndex = 41
        Me.LblTipoTesto.Text = "Label7"
        Me.LblTipoTesto.Visible = False
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(748, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 22)
        Me.Button2.TabIndex = 43
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'CmdConfermaDettagli
        '
        Me.CmdConfermaDettagli.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdConfermaDettagli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfermaDettagli.Location = New System.Drawing.Point(666, 0)
        Me.CmdConfermaDettagli.Name = "CmdConfermaDettagli"
        Me.CmdConfermaDettagli.Size = New System.Drawing.Size(62, 22)
        Me.CmdConfermaDettagli.TabIndex = 42
        Me.CmdConfermaDettagli.Text = "Conferma"
        Me.CmdConfermaDettagli.UseVisualStyleBackColor = True
        '
        'TxtNomeFile
        '
        Me.TxtNomeFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtNomeFile.Enabled = False
        Me.TxtNomeFile.Location = New System.Drawing.Point(400, 1)
        Me.TxtNomeFile.Name = "TxtNomeFile"
        Me.TxtNomeFile.Size = New System.Drawing.Size(128, 20)
        Me.TxtNomeFile.TabIndex = 35
        Me.TxtNomeFile.WordWrap = False
        '
        'TxtDescrizioneFile
        '
        Me.TxtDescrizioneFile.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDescrizioneFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtDescrizioneFile.Location = New System.Drawing.Point(104, 1)
        Me.TxtDescrizioneFile.Name = "TxtDescrizioneFile"
        Me.TxtDescrizioneFile.Size = New System.Drawing.Size(237, 20)
        Me.TxtDescrizioneFile.TabIndex = 33
        Me.TxtDescrizioneFile.WordWrap = False
        '
        'CmbProgrFile
        '
        Me.CmbProgrFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbProgrFile.Enabled = False
        Me.CmbProgrFile.FormattingEnabled = True
        Me.CmbProgrFile.Location = New System.Drawing.Point(572, 1)
        Me.CmbProgrFile.Name = "CmbProgrFile"
        Me.CmbProgrFile.Size = New System.Drawing.Size(71, 21)
        Me.CmbProgrFile.TabIndex = 37
        '
        'LblDimensioniFile
        '
        Me.LblDimensioniFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDimensioniFile.Location = New System.Drawing.Point(649, 24)
        Me.LblDimensioniFile.Name = "LblDimensioniFile"
        Me.LblDimensioniFile.Size = New System.Drawing.Size(79, 13)
        Me.LblDimensioniFile.TabIndex = 40
        Me.LblDimensioniFile.Text = "1 Mb"
        '
        'LblPathFile
        '
        Me.LblPathFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPathFile.Location = New System.Drawing.Point(119, 24)
        Me.LblPathFile.Name = "LblPathFile"
        Me.LblPathFile.Size = New System.Drawing.Size(524, 13)
        Me.LblPathFile.TabIndex = 39
        Me.LblPathFile.Text = "C:\Talvazo\...."
        '
        'LblInfoPercorso
        '
        Me.LblInfoPercorso.AutoSize = True
        Me.LblInfoPercorso.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInfoPercorso.ForeColor = System.Drawing.Color.DarkRed
        Me.LblInfoPercorso.Location = New System.Drawing.Point(6, 24)
        Me.LblInfoPercorso.Name = "LblInfoPercorso"
        Me.LblInfoPercorso.Size = New System.Drawing.Size(92, 13)
        Me.LblInfoPercorso.TabIndex = 38
        Me.LblInfoPercorso.Text = "Stai lavorando su:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Location = New System.Drawing.Point(530, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Ordine:"
        '
        'LblNomeFileInfo
        '
        Me.LblNomeFileInfo.AutoSize = True
        Me.LblNomeFileInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblNomeFileInfo.ForeColor = System.Drawing.Color.DarkRed
        Me.LblNomeFileInfo.Location = New System.Drawing.Point(343, 4)
        Me.LblNomeFileInfo.Name = "LblNomeFileInfo"
        Me.LblNomeFileInfo.Size = New System.Drawing.Size(57, 13)
        Me.LblNomeFileInfo.TabIndex = 34
        Me.LblNomeFileInfo.Text = "Nome File:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(6, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Descrizione:"
        '
        'PnlWord
        '
        Me.PnlWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlWord.Location = New System.Drawing.Point(0, 65)
        Me.PnlWord.Name = "PnlWord"
        Me.PnlWord.Size = New System.Drawing.Size(100, 38)
        Me.PnlWord.TabIndex = 45
        Me.PnlWord.Visible = False
        '
        'PnlExcel
        '
        Me.PnlExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlExcel.Location = New System.Drawing.Point(629, 224)
        Me.PnlExcel.Name = "PnlExcel"
        Me.PnlExcel.Size = New System.Drawing.Size(100, 100)
        Me.PnlExcel.TabIndex = 46
        Me.PnlExcel.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(619, 339)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(100, 50)
        Me.WebBrowser1.TabIndex = 47
        Me.WebBrowser1.Visible = False
        '
        'PnlMieiDoc
        '
        Me.PnlMieiDoc.BackColor = System.Drawing.Color.PapayaWhip
        Me.PnlMieiDoc.Controls.Add(Me.lblMieiDoc)
        Me.PnlMieiDoc.Controls.Add(Me.TvwMieiDoc)
        Me.PnlMieiDoc.Controls.Add(Me.CkMultiSel)
        Me.PnlMieiDoc.Controls.Add(Me.CmdChiudiMieiDoc)
        Me.PnlMieiDoc.Controls.Add(Me.CmdRiportaFile)
        Me.PnlMieiDoc.Controls.Add(Me.PictureBox1)
        Me.PnlMieiDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlMieiDoc.Location = New System.Drawing.Point(102, 96)
        Me.PnlMieiDoc.Name = "PnlMieiDoc"
        Me.PnlMieiDoc.Size = New System.Drawing.Size(600, 259)
        Me.PnlMieiDoc.TabIndex = 56
        Me.PnlMieiDoc.Visible = False
        '
        'lblMieiDoc
        '
        Me.lblMieiDoc.AutoSize = True
        Me.lblMieiDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMieiDoc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMieiDoc.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblMieiDoc.Location = New System.Drawing.Point(3, 4)
        Me.lblMieiDoc.Name = "lblMieiDoc"
        Me.lblMieiDoc.Size = New System.Drawing.Size(106, 13)
        Me.lblMieiDoc.TabIndex = 57
        Me.lblMieiDoc.Text = "Miei Documenti"
        Me.lblMieiDoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TvwMieiDoc
        '
        Me.TvwMieiDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.TvwMieiDoc.ImageIndex = 0
        Me.TvwMieiDoc.ImageList = Me.ImageList1
        Me.TvwMieiDoc.Location = New System.Drawing.Point(6, 17)
        Me.TvwMieiDoc.Name = "TvwMieiDoc"
        Me.TvwMieiDoc.SelectedImageIndex = 20
        Me.TvwMieiDoc.Size = New System.Drawing.Size(591, 213)
        Me.TvwMieiDoc.TabIndex = 58
        '
        'CkMultiSel
        '
        Me.CkMultiSel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CkMultiSel.Location = New System.Drawing.Point(118, 236)
        Me.CkMultiSel.Name = "CkMultiSel"
        Me.CkMultiSel.Size = New System.Drawing.Size(102, 18)
        Me.CkMultiSel.TabIndex = 60
        Me.CkMultiSel.Text = "Multi Selezione"
        Me.CkMultiSel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CkMultiSel.UseVisualStyleBackColor = True
        '
        'CmdChiudiMieiDoc
        '
        Me.CmdChiudiMieiDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdChiudiMieiDoc.Image = CType(resources.GetObject("CmdChiudiMieiDoc.Image"), System.Drawing.Image)
        Me.CmdChiudiMieiDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdChiudiMieiDoc.Location = New System.Drawing.Point(529, 233)
        Me.CmdChiudiMieiDoc.Name = "CmdChiudiMieiDoc"
        Me.CmdChiudiMieiDoc.Size = New System.Drawing.Size(61, 24)
        Me.CmdChiudiMieiDoc.TabIndex = 61
        Me.CmdChiudiMieiDoc.Text = "Chiudi"
        Me.CmdChiudiMieiDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdChiudiMieiDoc.UseVisualStyleBackColor = True
        '
        'CmdRiportaFile
        '
        Me.CmdRiportaFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRiportaFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdRiportaFile.Location = New System.Drawing.Point(3, 233)
        Me.CmdRiportaFile.Name = "CmdRiportaFile"
        Me.CmdRiportaFile.Size = New System.Drawing.Size(73, 22)
        Me.CmdRiportaFile.TabIndex = 59
        Me.CmdRiportaFile.Text = "Allega File"
        Me.CmdRiportaFile.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(80, 236)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'PnlElencoCampi
        '
        Me.PnlElencoCampi.BackColor = System.Drawing.Color.PapayaWhip
        Me.PnlElencoCampi.Controls.Add(Me.LstCampi)
        Me.PnlElencoCampi.Controls.Add(Me.CmdChiudiElCampi)
        Me.PnlElencoCampi.Controls.Add(Me.CmdGestioneFirmeImg)
        Me.PnlElencoCampi.Controls.Add(Me.Label6)
        Me.PnlElencoCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlElencoCampi.Location = New System.Drawing.Point(4, 264)
        Me.PnlElencoCampi.Name = "PnlElencoCampi"
        Me.PnlElencoCampi.Size = New System.Drawing.Size(284, 140)
        Me.PnlElencoCampi.TabIndex = 62
        Me.PnlElencoCampi.Visible = False
        '
        'LstCampi
        '
        Me.LstCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LstCampi.FormattingEnabled = True
        Me.LstCampi.Location = New System.Drawing.Point(4, 29)
        Me.LstCampi.Name = "LstCampi"
        Me.LstCampi.Size = New System.Drawing.Size(276, 108)
        Me.LstCampi.TabIndex = 64
        '
        'CmdChiudiElCampi
        '
        Me.CmdChiudiElCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdChiudiElCampi.Image = CType(resources.GetObject("CmdChiudiElCampi.Image"), System.Drawing.Image)
        Me.CmdChiudiElCampi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdChiudiElCampi.Location = New System.Drawing.Point(210, 2)
        Me.CmdChiudiElCampi.Name = "CmdChiudiElCampi"
        Me.CmdChiudiElCampi.Size = New System.Drawing.Size(71, 24)
        Me.CmdChiudiElCampi.TabIndex = 66
        Me.CmdChiudiElCampi.Text = "Chiudi"
        Me.CmdChiudiElCampi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdChiudiElCampi.UseVisualStyleBackColor = True
        '
        'CmdGestioneFirmeImg
        '
        Me.CmdGestioneFirmeImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGestioneFirmeImg.Image = CType(resources.GetObject("CmdGestioneFirmeImg.Image"), System.Drawing.Image)
        Me.CmdGestioneFirmeImg.Location = New System.Drawing.Point(189, 2)
        Me.CmdGestioneFirmeImg.Name = "CmdGestioneFirmeImg"
        Me.CmdGestioneFirmeImg.Size = New System.Drawing.Size(21, 24)
        Me.CmdGestioneFirmeImg.TabIndex = 65
        Me.CmdGestioneFirmeImg.UseVisualStyleBackColor = True
        Me.CmdGestioneFirmeImg.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Elenco Campi"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlFirmaDigitale
        '
        Me.PnlFirmaDigitale.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PnlFirmaDigitale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlFirmaDigitale.Controls.Add(Me.ImgP7M)
        Me.PnlFirmaDigitale.Controls.Add(Me.ImgPDF)
        Me.PnlFirmaDigitale.Controls.Add(Me.LblFirmaDigitale)
        Me.PnlFirmaDigitale.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlFirmaDigitale.Location = New System.Drawing.Point(308, 361)
        Me.PnlFirmaDigitale.Name = "PnlFirmaDigitale"
        Me.PnlFirmaDigitale.Size = New System.Drawing.Size(300, 60)
        Me.PnlFirmaDigitale.TabIndex = 70
        Me.PnlFirmaDigitale.Visible = False
        '
        'ImgP7M
        '
        Me.ImgP7M.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgP7M.Image = CType(resources.GetObject("ImgP7M.Image"), System.Drawing.Image)
        Me.ImgP7M.InitialImage = Nothing
        Me.ImgP7M.Location = New System.Drawing.Point(6, 14)
        Me.ImgP7M.Name = "ImgP7M"
        Me.ImgP7M.Size = New System.Drawing.Size(32, 32)
        Me.ImgP7M.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgP7M.TabIndex = 2
        Me.ImgP7M.TabStop = False
        Me.ImgP7M.Visible = False
        '
        'ImgPDF
        '
        Me.ImgPDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgPDF.Image = CType(resources.GetObject("ImgPDF.Image"), System.Drawing.Image)
        Me.ImgPDF.InitialImage = Nothing
        Me.ImgPDF.Location = New System.Drawing.Point(6, 14)
        Me.ImgPDF.Name = "ImgPDF"
        Me.ImgPDF.Size = New System.Drawing.Size(32, 32)
        Me.ImgPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgPDF.TabIndex = 1
        Me.ImgPDF.TabStop = False
        Me.ImgPDF.Visible = False
        '
        'LblFirmaDigitale
        '
        Me.LblFirmaDigitale.AutoSize = True
        Me.LblFirmaDigitale.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblFirmaDigitale.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFirmaDigitale.ForeColor = System.Drawing.Color.Black
        Me.LblFirmaDigitale.Location = New System.Drawing.Point(38, 23)
        Me.LblFirmaDigitale.Name = "LblFirmaDigitale"
        Me.LblFirmaDigitale.Size = New System.Drawing.Size(172, 13)
        Me.LblFirmaDigitale.TabIndex = 71
        Me.LblFirmaDigitale.Text = "CARICAMENTO IN CORSO.."
        Me.LblFirmaDigitale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlComposizioneTesto
        '
        Me.PnlComposizioneTesto.Controls.Add(Me.PBComposizione)
        Me.PnlComposizioneTesto.Controls.Add(Me.PictureBox2)
        Me.PnlComposizioneTesto.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlComposizioneTesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlComposizioneTesto.Location = New System.Drawing.Point(308, 443)
        Me.PnlComposizioneTesto.Name = "PnlComposizioneTesto"
        Me.PnlComposizioneTesto.Size = New System.Drawing.Size(300, 60)
        Me.PnlComposizioneTesto.TabIndex = 72
        Me.PnlComposizioneTesto.TabStop = False
        Me.PnlComposizioneTesto.Text = "AUTOCOMPOSIZIONE TESTO IN CORSO..."
        Me.PnlComposizioneTesto.Visible = False
        '
        'PBComposizione
        '
        Me.PBComposizione.Cursor = System.Windows.Forms.Cursors.Default
        Me.PBComposizione.Location = New System.Drawing.Point(45, 24)
        Me.PBComposizione.Name = "PBComposizione"
        Me.PBComposizione.Size = New System.Drawing.Size(249, 24)
        Me.PBComposizione.TabIndex = 73
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(7, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PnlP7M
        '
        Me.PnlP7M.Controls.Add(Me.PnlDettagliP7M)
        Me.PnlP7M.Controls.Add(Me.PnlWordP7M)
        Me.PnlP7M.Controls.Add(Me.WBP7M)
        Me.PnlP7M.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlP7M.Location = New System.Drawing.Point(287, 125)
        Me.PnlP7M.Name = "PnlP7M"
        Me.PnlP7M.Size = New System.Drawing.Size(412, 203)
        Me.PnlP7M.TabIndex = 48
        Me.PnlP7M.Visible = False
        '
        'PnlDettagliP7M
        '
        Me.PnlDettagliP7M.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlDettagliP7M.Controls.Add(Me.LstFileFirmato)
        Me.PnlDettagliP7M.Controls.Add(Me.LstFirmeFile)
        Me.PnlDettagliP7M.Controls.Add(Me.Label8)
        Me.PnlDettagliP7M.Controls.Add(Me.Label7)
        Me.PnlDettagliP7M.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlDettagliP7M.Location = New System.Drawing.Point(13, 33)
        Me.PnlDettagliP7M.Name = "PnlDettagliP7M"
        Me.PnlDettagliP7M.Size = New System.Drawing.Size(396, 166)
        Me.PnlDettagliP7M.TabIndex = 51
        '
        'LstFileFirmato
        '
        Me.LstFileFirmato.Cursor = System.Windows.Forms.Cursors.Default
        Me.LstFileFirmato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstFileFirmato.HideSelection = False
        Me.LstFileFirmato.Location = New System.Drawing.Point(5, 18)
        Me.LstFileFirmato.Name = "LstFileFirmato"
        Me.LstFileFirmato.Size = New System.Drawing.Size(244, 28)
        Me.LstFileFirmato.SmallImageList = Me.ImageList1
        Me.LstFileFirmato.TabIndex = 57
        Me.LstFileFirmato.UseCompatibleStateImageBehavior = False
        Me.LstFileFirmato.View = System.Windows.Forms.View.SmallIcon
        '
        'LstFirmeFile
        '
        Me.LstFirmeFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LstFirmeFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.LstFirmeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstFirmeFile.FullRowSelect = True
        Me.LstFirmeFile.GridLines = True
        Me.LstFirmeFile.HideSelection = False
        Me.LstFirmeFile.Location = New System.Drawing.Point(5, 48)
        Me.LstFirmeFile.MultiSelect = False
        Me.LstFirmeFile.Name = "LstFirmeFile"
        Me.LstFirmeFile.Size = New System.Drawing.Size(384, 112)
        Me.LstFirmeFile.SmallImageList = Me.ImageList1
        Me.LstFirmeFile.TabIndex = 56
        Me.LstFirmeFile.UseCompatibleStateImageBehavior = False
        Me.LstFirmeFile.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Firmatari"
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Cod. Fiscale"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Certificatore"
        Me.ColumnHeader6.Width = 180
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Serial Number"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Inzio Certificato"
        Me.ColumnHeader8.Width = 90
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fine Certificato"
        Me.ColumnHeader9.Width = 90
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Location = New System.Drawing.Point(255, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(281, 13)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "( fare doppio click per aprirlo con il programma predefinito )"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(301, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Dettagli del Documento Firmato Digitalmente"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlWordP7M
        '
        Me.PnlWordP7M.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlWordP7M.Location = New System.Drawing.Point(173, 3)
        Me.PnlWordP7M.Name = "PnlWordP7M"
        Me.PnlWordP7M.Size = New System.Drawing.Size(94, 24)
        Me.PnlWordP7M.TabIndex = 50
        Me.PnlWordP7M.Visible = False
        '
        'WBP7M
        '
        Me.WBP7M.Location = New System.Drawing.Point(13, 3)
        Me.WBP7M.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WBP7M.Name = "WBP7M"
        Me.WBP7M.Size = New System.Drawing.Size(83, 24)
        Me.WBP7M.TabIndex = 49
        '
        'PnlAreaClient
        '
        Me.PnlAreaClient.Controls.Add(Me.PnlMieiDoc)
        Me.PnlAreaClient.Controls.Add(Me.pnDettaglioLetteraOlimpo)
        Me.PnlAreaClient.Controls.Add(Me.pnlScansioneGartevexScan)
        Me.PnlAreaClient.Controls.Add(Me.PnlAltriFile)
        Me.PnlAreaClient.Controls.Add(Me.PnlInserimentoCampi)
        Me.PnlAreaClient.Controls.Add(Me.pnlSolaLettura)
        Me.PnlAreaClient.Controls.Add(Me.PanelSiopePLUS)
        Me.PnlAreaClient.Controls.Add(Me.PnlAttesa)
        Me.PnlAreaClient.Controls.Add(Me.PnlDettagli)
        Me.PnlAreaClient.Controls.Add(Me.WebBrowser1)
        Me.PnlAreaClient.Controls.Add(Me.PnlComandiUP)
        Me.PnlAreaClient.Controls.Add(Me.PnlComandiRight)
        Me.PnlAreaClient.Controls.Add(Me.PnlComposizioneTesto)
        Me.PnlAreaClient.Controls.Add(Me.PnlExcel)
        Me.PnlAreaClient.Controls.Add(Me.PnlP7M)
        Me.PnlAreaClient.Controls.Add(Me.PnlWord)
        Me.PnlAreaClient.Controls.Add(Me.PnlFirmaDigitale)
        Me.PnlAreaClient.Controls.Add(Me.PnlElencoCampi)
        Me.PnlAreaClient.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlAreaClient.Location = New System.Drawing.Point(0, 0)
        Me.PnlAreaClient.Name = "PnlAreaClient"
        Me.PnlAreaClient.Size = New System.Drawing.Size(907, 557)
        Me.PnlAreaClient.TabIndex = 74
        '
        'pnDettaglioLetteraOlimpo
        '
        Me.pnDettaglioLetteraOlimpo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnDettaglioLetteraOlimpo.Controls.Add(Me.Panel1)
        Me.pnDettaglioLetteraOlimpo.Controls.Add(Me.btnCloseProprieta)
        Me.pnDettaglioLetteraOlimpo.Controls.Add(Me.PanelSingolo)
        Me.pnDettaglioLetteraOlimpo.Controls.Add(Me.PanelPluri)
        Me.pnDettaglioLetteraOlimpo.Location = New System.Drawing.Point(14, 375)
        Me.pnDettaglioLetteraOlimpo.Name = "pnDettaglioLetteraOlimpo"
        Me.pnDettaglioLetteraOlimpo.Size = New System.Drawing.Size(454, 178)
        Me.pnDettaglioLetteraOlimpo.TabIndex = 80
        Me.pnDettaglioLetteraOlimpo.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1.Location = New System.Drawing.Point(33, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(362, 25)
        Me.Panel1.TabIndex = 85
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(62, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(260, 15)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Fare click sul tipo di lettera da redarre :"
        '
        'btnCloseProprieta
        '
        Me.btnCloseProprieta.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCloseProprieta.Image = CType(resources.GetObject("btnCloseProprieta.Image"), System.Drawing.Image)
        Me.btnCloseProprieta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseProprieta.Location = New System.Drawing.Point(416, 4)
        Me.btnCloseProprieta.Name = "btnCloseProprieta"
        Me.btnCloseProprieta.Size = New System.Drawing.Size(25, 25)
        Me.btnCloseProprieta.TabIndex = 84
        Me.btnCloseProprieta.UseVisualStyleBackColor = True
        '
        'PanelSingolo
        '
        Me.PanelSingolo.Controls.Add(Me.btnGeneraPdf)
        Me.PanelSingolo.Controls.Add(Me.btnGeneraDoc)
        Me.PanelSingolo.Controls.Add(Me.ckDestSingolo)
        Me.PanelSingolo.Location = New System.Drawing.Point(230, 37)
        Me.PanelSingolo.Name = "PanelSingolo"
        Me.PanelSingolo.Size = New System.Drawing.Size(206, 136)
        Me.PanelSingolo.TabIndex = 83
        '
        'btnGeneraPdf
        '
        Me.btnGeneraPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGeneraPdf.Enabled = False
        Me.btnGeneraPdf.Image = My.Resources.Resources.PDF
        Me.btnGeneraPdf.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneraPdf.Location = New System.Drawing.Point(18, 89)
        Me.btnGeneraPdf.Name = "btnGeneraPdf"
        Me.btnGeneraPdf.Size = New System.Drawing.Size(161, 34)
        Me.btnGeneraPdf.TabIndex = 85
        Me.btnGeneraPdf.Text = "Crea i PDF per tutti"
        Me.btnGeneraPdf.UseVisualStyleBackColor = True
        '
        'btnGeneraDoc
        '
        Me.btnGeneraDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGeneraDoc.Enabled = False
        Me.btnGeneraDoc.Image = CType(resources.GetObject("btnGeneraDoc.Image"), System.Drawing.Image)
        Me.btnGeneraDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneraDoc.Location = New System.Drawing.Point(18, 51)
        Me.btnGeneraDoc.Name = "btnGeneraDoc"
        Me.btnGeneraDoc.Size = New System.Drawing.Size(161, 38)
        Me.btnGeneraDoc.TabIndex = 82
        Me.btnGeneraDoc.Text = "Crea lettera per i destinatari"
        Me.btnGeneraDoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeneraDoc.UseVisualStyleBackColor = True
        '
        'ckDestSingolo
        '
        Me.ckDestSingolo.Appearance = System.Windows.Forms.Appearance.Button
        Me.ckDestSingolo.AutoSize = True
        Me.ckDestSingolo.Image = My.Resources.Resources.userNCheck
        Me.ckDestSingolo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ckDestSingolo.Location = New System.Drawing.Point(5, 3)
        Me.ckDestSingolo.Name = "ckDestSingolo"
        Me.ckDestSingolo.Size = New System.Drawing.Size(192, 38)
        Me.ckDestSingolo.TabIndex = 81
        Me.ckDestSingolo.Text = "                Una lettera a destinatario   "
        Me.ToolTip1.SetToolTip(Me.ckDestSingolo, "La lettera contiene UN destinatario: premendo su 'Crea lettera per i destinatari'," &
        " verranno create TANTE lettere quanti sono i destinatari")
        Me.ckDestSingolo.UseVisualStyleBackColor = True
        '
        'PanelPluri
        '
        Me.PanelPluri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelPluri.Controls.Add(Me.btnCreaPdfPluri)
        Me.PanelPluri.Controls.Add(Me.btnAggiornaCampiPluri)
        Me.PanelPluri.Controls.Add(Me.ckPluri)
        Me.PanelPluri.Location = New System.Drawing.Point(10, 37)
        Me.PanelPluri.Margin = New System.Windows.Forms.Padding(10)
        Me.PanelPluri.Name = "PanelPluri"
        Me.PanelPluri.Size = New System.Drawing.Size(209, 136)
        Me.PanelPluri.TabIndex = 82
        '
        'btnCreaPdfPluri
        '
        Me.btnCreaPdfPluri.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCreaPdfPluri.Enabled = False
        Me.btnCreaPdfPluri.Image = My.Resources.Resources.PDF
        Me.btnCreaPdfPluri.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreaPdfPluri.Location = New System.Drawing.Point(7, 85)
        Me.btnCreaPdfPluri.Name = "btnCreaPdfPluri"
        Me.btnCreaPdfPluri.Size = New System.Drawing.Size(161, 38)
        Me.btnCreaPdfPluri.TabIndex = 84
        Me.btnCreaPdfPluri.Text = "Crea il PDF"
        Me.btnCreaPdfPluri.UseVisualStyleBackColor = True
        Me.btnCreaPdfPluri.Visible = False
        '
        'btnAggiornaCampiPluri
        '
        Me.btnAggiornaCampiPluri.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAggiornaCampiPluri.Enabled = False
        Me.btnAggiornaCampiPluri.Image = CType(resources.GetObject("btnAggiornaCampiPluri.Image"), System.Drawing.Image)
        Me.btnAggiornaCampiPluri.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiornaCampiPluri.Location = New System.Drawing.Point(7, 44)
        Me.btnAggiornaCampiPluri.Name = "btnAggiornaCampiPluri"
        Me.btnAggiornaCampiPluri.Size = New System.Drawing.Size(161, 38)
        Me.btnAggiornaCampiPluri.TabIndex = 83
        Me.btnAggiornaCampiPluri.Text = "Aggiorna documento"
        Me.btnAggiornaCampiPluri.UseVisualStyleBackColor = True
        Me.btnAggiornaCampiPluri.Visible = False
        '
        'ckPluri
        '
        Me.ckPluri.Appearance = System.Windows.Forms.Appearance.Button
        Me.ckPluri.AutoSize = True
        Me.ckPluri.Image = My.Resources.Resources.usersNcheck
        Me.ckPluri.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ckPluri.Location = New System.Drawing.Point(5, 3)
        Me.ckPluri.Name = "ckPluri"
        Me.ckPluri.Size = New System.Drawing.Size(196, 39)
        Me.ckPluri.TabIndex = 82
        Me.ckPluri.Text = "                   Lettera a Pluridestinatari   "
        Me.ToolTip1.SetToolTip(Me.ckPluri, "Verrà creata una SOLA lettere contenente TUTTI i destinatari")
        Me.ckPluri.UseVisualStyleBackColor = True
        '
        'pnlScansioneGartevexScan
        '
        Me.pnlScansioneGartevexScan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlScansioneGartevexScan.Controls.Add(Me.btnCaricaScansioni)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.btnCercaCodiceBarre)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.txtCartellaScansioni)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.lbTitoloScansioni)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.btnUploadScansioni)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.ListFileDoc)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.btnSfogliaCartellaScansioni)
        Me.pnlScansioneGartevexScan.Controls.Add(Me.btnUploadScansioniMultiple)
        Me.pnlScansioneGartevexScan.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlScansioneGartevexScan.Location = New System.Drawing.Point(226, 142)
        Me.pnlScansioneGartevexScan.Name = "pnlScansioneGartevexScan"
        Me.pnlScansioneGartevexScan.Size = New System.Drawing.Size(493, 256)
        Me.pnlScansioneGartevexScan.TabIndex = 159
        Me.pnlScansioneGartevexScan.Visible = False
        '
        'btnCaricaScansioni
        '
        Me.btnCaricaScansioni.BackColor = System.Drawing.Color.White
        Me.btnCaricaScansioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCaricaScansioni.Font = New System.Drawing.Font("Titillium Web", 8.249999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaricaScansioni.Image = CType(resources.GetObject("btnCaricaScansioni.Image"), System.Drawing.Image)
        Me.btnCaricaScansioni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCaricaScansioni.Location = New System.Drawing.Point(16, 31)
        Me.btnCaricaScansioni.Name = "btnCaricaScansioni"
        Me.btnCaricaScansioni.Size = New System.Drawing.Size(461, 39)
        Me.btnCaricaScansioni.TabIndex = 161
        Me.btnCaricaScansioni.Text = "Carica scansioni effettuate e importa sul protocollo"
        Me.btnCaricaScansioni.UseVisualStyleBackColor = False
        '
        'btnCercaCodiceBarre
        '
        Me.btnCercaCodiceBarre.BackColor = System.Drawing.Color.White
        Me.btnCercaCodiceBarre.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCercaCodiceBarre.Image = My.Resources.Resources.Icona_26
        Me.btnCercaCodiceBarre.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCercaCodiceBarre.Location = New System.Drawing.Point(392, -15)
        Me.btnCercaCodiceBarre.Name = "btnCercaCodiceBarre"
        Me.btnCercaCodiceBarre.Size = New System.Drawing.Size(143, 39)
        Me.btnCercaCodiceBarre.TabIndex = 167
        Me.btnCercaCodiceBarre.Text = "Leggi codice a barre"
        Me.btnCercaCodiceBarre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCercaCodiceBarre.UseVisualStyleBackColor = False
        Me.btnCercaCodiceBarre.Visible = False
        '
        'txtCartellaScansioni
        '
        Me.txtCartellaScansioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtCartellaScansioni.Location = New System.Drawing.Point(17, 65)
        Me.txtCartellaScansioni.Name = "txtCartellaScansioni"
        Me.txtCartellaScansioni.Size = New System.Drawing.Size(460, 20)
        Me.txtCartellaScansioni.TabIndex = 166
        Me.txtCartellaScansioni.Text = "C:\SICLIENT\Scansioni"
        Me.txtCartellaScansioni.WordWrap = False
        '
        'lbTitoloScansioni
        '
        Me.lbTitoloScansioni.AutoSize = True
        Me.lbTitoloScansioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTitoloScansioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitoloScansioni.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbTitoloScansioni.Location = New System.Drawing.Point(72, 6)
        Me.lbTitoloScansioni.Name = "lbTitoloScansioni"
        Me.lbTitoloScansioni.Size = New System.Drawing.Size(350, 15)
        Me.lbTitoloScansioni.TabIndex = 163
        Me.lbTitoloScansioni.Text = "Collegamento con il software GartevexScan per scansioni."
        '
        'btnUploadScansioni
        '
        Me.btnUploadScansioni.BackColor = System.Drawing.Color.White
        Me.btnUploadScansioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUploadScansioni.Enabled = False
        Me.btnUploadScansioni.Image = My.Resources.Resources.uploadsmall
        Me.btnUploadScansioni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUploadScansioni.Location = New System.Drawing.Point(225, 31)
        Me.btnUploadScansioni.Name = "btnUploadScansioni"
        Me.btnUploadScansioni.Size = New System.Drawing.Size(252, 39)
        Me.btnUploadScansioni.TabIndex = 162
        Me.btnUploadScansioni.Text = "Importa scansioni sul protocollo"
        Me.btnUploadScansioni.UseVisualStyleBackColor = False
        '
        'ListFileDoc
        '
        Me.ListFileDoc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Icona, Me.Descrizione})
        Me.ListFileDoc.FullRowSelect = True
        Me.ListFileDoc.HideSelection = False
        Me.ListFileDoc.Location = New System.Drawing.Point(9, 88)
        Me.ListFileDoc.MultiSelect = False
        Me.ListFileDoc.Name = "ListFileDoc"
        Me.ListFileDoc.Size = New System.Drawing.Size(472, 160)
        Me.ListFileDoc.StateImageList = Me.ImageList1
        Me.ListFileDoc.TabIndex = 159
        Me.ListFileDoc.UseCompatibleStateImageBehavior = False
        Me.ListFileDoc.View = System.Windows.Forms.View.Details
        '
        'Icona
        '
        Me.Icona.Text = ""
        Me.Icona.Width = 40
        '
        'Descrizione
        '
        Me.Descrizione.Text = "Descrizione"
        Me.Descrizione.Width = 450
        '
        'btnSfogliaCartellaScansioni
        '
        Me.btnSfogliaCartellaScansioni.BackColor = System.Drawing.Color.White
        Me.btnSfogliaCartellaScansioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSfogliaCartellaScansioni.Image = My.Resources.Resources.CARD
        Me.btnSfogliaCartellaScansioni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSfogliaCartellaScansioni.Location = New System.Drawing.Point(16, 23)
        Me.btnSfogliaCartellaScansioni.Name = "btnSfogliaCartellaScansioni"
        Me.btnSfogliaCartellaScansioni.Size = New System.Drawing.Size(202, 39)
        Me.btnSfogliaCartellaScansioni.TabIndex = 164
        Me.btnSfogliaCartellaScansioni.Text = "Sfoglia scansioni"
        Me.btnSfogliaCartellaScansioni.UseVisualStyleBackColor = False
        '
        'btnUploadScansioniMultiple
        '
        Me.btnUploadScansioniMultiple.BackColor = System.Drawing.Color.White
        Me.btnUploadScansioniMultiple.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUploadScansioniMultiple.Enabled = False
        Me.btnUploadScansioniMultiple.Image = My.Resources.Resources.uploadsmall
        Me.btnUploadScansioniMultiple.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUploadScansioniMultiple.Location = New System.Drawing.Point(227, 24)
        Me.btnUploadScansioniMultiple.Name = "btnUploadScansioniMultiple"
        Me.btnUploadScansioniMultiple.Size = New System.Drawing.Size(248, 39)
        Me.btnUploadScansioniMultiple.TabIndex = 165
        Me.btnUploadScansioniMultiple.Text = "Importa su web"
        Me.btnUploadScansioniMultiple.UseVisualStyleBackColor = False
        '
        'PnlAltriFile
        '
        Me.PnlAltriFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAltriFile.Controls.Add(Me.LstAltriFile)
        Me.PnlAltriFile.Controls.Add(Me.Label11)
        Me.PnlAltriFile.Controls.Add(Me.Label10)
        Me.PnlAltriFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlAltriFile.Location = New System.Drawing.Point(250, 213)
        Me.PnlAltriFile.Name = "PnlAltriFile"
        Me.PnlAltriFile.Size = New System.Drawing.Size(407, 131)
        Me.PnlAltriFile.TabIndex = 162
        Me.PnlAltriFile.Visible = False
        '
        'LstAltriFile
        '
        Me.LstAltriFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstAltriFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NomeFile})
        Me.LstAltriFile.FullRowSelect = True
        Me.LstAltriFile.HideSelection = False
        Me.LstAltriFile.Location = New System.Drawing.Point(11, 50)
        Me.LstAltriFile.Name = "LstAltriFile"
        Me.LstAltriFile.Size = New System.Drawing.Size(387, 71)
        Me.LstAltriFile.TabIndex = 166
        Me.LstAltriFile.UseCompatibleStateImageBehavior = False
        Me.LstAltriFile.View = System.Windows.Forms.View.Details
        '
        'NomeFile
        '
        Me.NomeFile.Text = "Nome File"
        Me.NomeFile.Width = 367
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 16)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "Fare doppio click per aprirlo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(390, 15)
        Me.Label10.TabIndex = 163
        Me.Label10.Text = "Documento Non Visualizzabile all'interno del Visualizzatore"
        '
        'PnlInserimentoCampi
        '
        Me.PnlInserimentoCampi.BackColor = System.Drawing.Color.Silver
        Me.PnlInserimentoCampi.Controls.Add(Me.lbAlert)
        Me.PnlInserimentoCampi.Controls.Add(Me.CmdAggiungiCampo)
        Me.PnlInserimentoCampi.Controls.Add(Me.CmbElencoCampi)
        Me.PnlInserimentoCampi.Controls.Add(Me.Label9)
        Me.PnlInserimentoCampi.Cursor = System.Windows.Forms.Cursors.Default
        Me.PnlInserimentoCampi.Location = New System.Drawing.Point(104, 143)
        Me.PnlInserimentoCampi.Name = "PnlInserimentoCampi"
        Me.PnlInserimentoCampi.Size = New System.Drawing.Size(429, 25)
        Me.PnlInserimentoCampi.TabIndex = 160
        Me.PnlInserimentoCampi.Visible = False
        '
        'lbAlert
        '
        Me.lbAlert.AutoSize = True
        Me.lbAlert.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlert.ForeColor = System.Drawing.Color.Red
        Me.lbAlert.Location = New System.Drawing.Point(6, 23)
        Me.lbAlert.Name = "lbAlert"
        Me.lbAlert.Size = New System.Drawing.Size(416, 16)
        Me.lbAlert.TabIndex = 84
        Me.lbAlert.Text = "Premere su Aggiorna campi per compilare i nuovi inseriti ->"
        Me.lbAlert.Visible = False
        '
        'CmdAggiungiCampo
        '
        Me.CmdAggiungiCampo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAggiungiCampo.Image = CType(resources.GetObject("CmdAggiungiCampo.Image"), System.Drawing.Image)
        Me.CmdAggiungiCampo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAggiungiCampo.Location = New System.Drawing.Point(354, 1)
        Me.CmdAggiungiCampo.Name = "CmdAggiungiCampo"
        Me.CmdAggiungiCampo.Size = New System.Drawing.Size(70, 22)
        Me.CmdAggiungiCampo.TabIndex = 83
        Me.CmdAggiungiCampo.Text = "Inserisci"
        Me.CmdAggiungiCampo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.CmdAggiungiCampo, "Aggiunge il campo selezionato nel testo di Word")
        Me.CmdAggiungiCampo.UseVisualStyleBackColor = True
        '
        'CmbElencoCampi
        '
        Me.CmbElencoCampi.BackColor = System.Drawing.SystemColors.Control
        Me.CmbElencoCampi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbElencoCampi.FormattingEnabled = True
        Me.CmbElencoCampi.Location = New System.Drawing.Point(83, 2)
        Me.CmbElencoCampi.Name = "CmbElencoCampi"
        Me.CmbElencoCampi.Size = New System.Drawing.Size(268, 21)
        Me.CmbElencoCampi.TabIndex = 34
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Elenco Campi:"
        '
        'pnlSolaLettura
        '
        Me.pnlSolaLettura.BackColor = System.Drawing.Color.White
        Me.pnlSolaLettura.Controls.Add(Me.Label5)
        Me.pnlSolaLettura.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlSolaLettura.Location = New System.Drawing.Point(137, 65)
        Me.pnlSolaLettura.Name = "pnlSolaLettura"
        Me.pnlSolaLettura.Size = New System.Drawing.Size(237, 25)
        Me.pnlSolaLettura.TabIndex = 83
        Me.pnlSolaLettura.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(11, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(221, 15)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Documento aperto in sola lettura."
        '
        'PanelSiopePLUS
        '
        Me.PanelSiopePLUS.Controls.Add(Me.WebBrowserSiopePLUS)
        Me.PanelSiopePLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelSiopePLUS.Location = New System.Drawing.Point(403, 228)
        Me.PanelSiopePLUS.Name = "PanelSiopePLUS"
        Me.PanelSiopePLUS.Size = New System.Drawing.Size(100, 100)
        Me.PanelSiopePLUS.TabIndex = 82
        Me.PanelSiopePLUS.Visible = False
        '
        'WebBrowserSiopePLUS
        '
        Me.WebBrowserSiopePLUS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserSiopePLUS.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowserSiopePLUS.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserSiopePLUS.Name = "WebBrowserSiopePLUS"
        Me.WebBrowserSiopePLUS.Size = New System.Drawing.Size(100, 100)
        Me.WebBrowserSiopePLUS.TabIndex = 0
        Me.WebBrowserSiopePLUS.Visible = False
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
        Me.PnlAttesa.Location = New System.Drawing.Point(237, 128)
        Me.PnlAttesa.Name = "PnlAttesa"
        Me.PnlAttesa.Size = New System.Drawing.Size(470, 309)
        Me.PnlAttesa.TabIndex = 67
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
        'MenuDocumento
        '
        Me.MenuDocumento.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuDocumento.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDuplica, Me.MenuCopia, Me.ToolStripSeparator1, Me.MenuIncolla, Me.ToolStripSeparator2, Me.MenuElimina})
        Me.MenuDocumento.Name = "ContextMenuStrip1"
        Me.MenuDocumento.Size = New System.Drawing.Size(134, 104)
        Me.MenuDocumento.TabStop = True
        '
        'MenuDuplica
        '
        Me.MenuDuplica.Name = "MenuDuplica"
        Me.MenuDuplica.Size = New System.Drawing.Size(133, 22)
        Me.MenuDuplica.Text = "Duplica file"
        '
        'MenuCopia
        '
        Me.MenuCopia.Name = "MenuCopia"
        Me.MenuCopia.Size = New System.Drawing.Size(133, 22)
        Me.MenuCopia.Text = "Copia"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
        '
        'MenuIncolla
        '
        Me.MenuIncolla.Name = "MenuIncolla"
        Me.MenuIncolla.Size = New System.Drawing.Size(133, 22)
        Me.MenuIncolla.Text = "Incolla"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(130, 6)
        '
        'MenuElimina
        '
        Me.MenuElimina.Name = "MenuElimina"
        Me.MenuElimina.Size = New System.Drawing.Size(133, 22)
        Me.MenuElimina.Text = "Elimina"
        '
        'FrmMenuWord
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(910, 559)
        Me.Controls.Add(Me.PnlAreaClient)
        Me.Controls.Add(Me.StatusBar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmMenuWord"
        Me.Text = "FrmMenuWord"
        Me.PnlComandiRight.ResumeLayout(False)
        Me.PnlComandiRight.PerformLayout()
        Me.PnlPulsantiVenere.ResumeLayout(False)
        Me.PnlPulsantiVenere.PerformLayout()
        Me.PnlFile.ResumeLayout(False)
        Me.PnlFineRedaz.ResumeLayout(False)
        CType(Me.ImgOkEMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOKArchivia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOkStampa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgOKAggiorna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.PnlComandiUP.ResumeLayout(False)
        Me.PnlComandiUP.PerformLayout()
        Me.PnlDettagli.ResumeLayout(False)
        Me.PnlDettagli.PerformLayout()
        Me.PnlMieiDoc.ResumeLayout(False)
        Me.PnlMieiDoc.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlElencoCampi.ResumeLayout(False)
        Me.PnlElencoCampi.PerformLayout()
        Me.PnlFirmaDigitale.ResumeLayout(False)
        Me.PnlFirmaDigitale.PerformLayout()
        CType(Me.ImgP7M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlComposizioneTesto.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlP7M.ResumeLayout(False)
        Me.PnlDettagliP7M.ResumeLayout(False)
        Me.PnlDettagliP7M.PerformLayout()
        Me.PnlAreaClient.ResumeLayout(False)
        Me.pnDettaglioLetteraOlimpo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelSingolo.ResumeLayout(False)
        Me.PanelSingolo.PerformLayout()
        Me.PanelPluri.ResumeLayout(False)
        Me.PanelPluri.PerformLayout()
        Me.pnlScansioneGartevexScan.ResumeLayout(False)
        Me.pnlScansioneGartevexScan.PerformLayout()
        Me.PnlAltriFile.ResumeLayout(False)
        Me.PnlAltriFile.PerformLayout()
        Me.PnlInserimentoCampi.ResumeLayout(False)
        Me.PnlInserimentoCampi.PerformLayout()
        Me.pnlSolaLettura.ResumeLayout(False)
        Me.pnlSolaLettura.PerformLayout()
        Me.PanelSiopePLUS.ResumeLayout(False)
        Me.PnlAttesa.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuDocumento.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
