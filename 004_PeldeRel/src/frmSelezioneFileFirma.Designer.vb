<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelezioneFileFirma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelezioneFileFirma))
        Me.ListFileDoc = New System.Windows.Forms.ListView()
        Me.Descrizione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NomeFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Percorso = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TipoFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDT = New System.Windows.Forms.Button()
        Me.btnST = New System.Windows.Forms.Button()
        Me.cmdEsci = New System.Windows.Forms.Button()
        Me.cmdConferma = New System.Windows.Forms.Button()
        Me.cmdLanciaConversione = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListFileDoc
        '
        Me.ListFileDoc.CheckBoxes = True
        Me.ListFileDoc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Descrizione, Me.NomeFile, Me.Percorso, Me.ID, Me.TipoFile})
        Me.ListFileDoc.FullRowSelect = True
        Me.ListFileDoc.HideSelection = False
        Me.ListFileDoc.Location = New System.Drawing.Point(10, 62)
        Me.ListFileDoc.MultiSelect = False
        Me.ListFileDoc.Name = "ListFileDoc"
        Me.ListFileDoc.Size = New System.Drawing.Size(568, 156)
        Me.ListFileDoc.TabIndex = 160
        Me.ListFileDoc.UseCompatibleStateImageBehavior = False
        Me.ListFileDoc.View = System.Windows.Forms.View.Details
        '
        'Descrizione
        '
        Me.Descrizione.Text = "Descrizione"
        Me.Descrizione.Width = 250
        '
        'NomeFile
        '
        Me.NomeFile.Text = "Nome File"
        Me.NomeFile.Width = 250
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.btnDT)
        Me.Panel2.Controls.Add(Me.btnST)
        Me.Panel2.Controls.Add(Me.cmdEsci)
        Me.Panel2.Controls.Add(Me.cmdConferma)
        Me.Panel2.Controls.Add(Me.cmdLanciaConversione)
        Me.Panel2.Location = New System.Drawing.Point(10, 224)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(570, 50)
        Me.Panel2.TabIndex = 159
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(582, 54)
        Me.Panel1.TabIndex = 158
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(68, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Selezionare i documenti da firmare massivamente:"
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
        '
        'btnDT
        '
        Me.btnDT.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDT.Image = My.Resources.Resources.checkbox
        Me.btnDT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDT.Location = New System.Drawing.Point(289, 28)
        Me.btnDT.Name = "btnDT"
        Me.btnDT.Size = New System.Drawing.Size(172, 21)
        Me.btnDT.TabIndex = 155
        Me.btnDT.Text = "Deseleziona tutti"
        Me.btnDT.UseVisualStyleBackColor = True
        '
        'btnST
        '
        Me.btnST.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnST.Image = My.Resources.Resources.checkbox_ok
        Me.btnST.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnST.Location = New System.Drawing.Point(289, 6)
        Me.btnST.Name = "btnST"
        Me.btnST.Size = New System.Drawing.Size(172, 21)
        Me.btnST.TabIndex = 154
        Me.btnST.Text = "Seleziona tutti"
        Me.btnST.UseVisualStyleBackColor = True
        '
        'cmdEsci
        '
        Me.cmdEsci.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.Image = My.Resources.Resources.ANNULLA
        Me.cmdEsci.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdEsci.Location = New System.Drawing.Point(482, 8)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(80, 36)
        Me.cmdEsci.TabIndex = 152
        Me.cmdEsci.Text = "      Esci "
        Me.cmdEsci.UseVisualStyleBackColor = True
        '
        'cmdConferma
        '
        Me.cmdConferma.Enabled = False
        Me.cmdConferma.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConferma.Image = My.Resources.Resources.Icona77
        Me.cmdConferma.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdConferma.Location = New System.Drawing.Point(8, 7)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.Size = New System.Drawing.Size(256, 39)
        Me.cmdConferma.TabIndex = 149
        Me.cmdConferma.Text = "Vai alla videata della firma   "
        Me.cmdConferma.UseVisualStyleBackColor = True
        '
        'cmdLanciaConversione
        '
        Me.cmdLanciaConversione.Enabled = False
        Me.cmdLanciaConversione.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLanciaConversione.Image = My.Resources.Resources.Icona77
        Me.cmdLanciaConversione.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdLanciaConversione.Location = New System.Drawing.Point(8, 6)
        Me.cmdLanciaConversione.Name = "cmdLanciaConversione"
        Me.cmdLanciaConversione.Size = New System.Drawing.Size(256, 39)
        Me.cmdLanciaConversione.TabIndex = 153
        Me.cmdLanciaConversione.Text = "Avvia la conversione in PDF"
        Me.cmdLanciaConversione.UseVisualStyleBackColor = True
        Me.cmdLanciaConversione.Visible = False
        '
        'frmSelezioneFileFirma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 281)
        Me.Controls.Add(Me.ListFileDoc)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelezioneFileFirma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scelta dei file"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListFileDoc As System.Windows.Forms.ListView
    Friend WithEvents Descrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents NomeFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents Percorso As System.Windows.Forms.ColumnHeader
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents TipoFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdEsci As System.Windows.Forms.Button
    Friend WithEvents cmdConferma As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmdLanciaConversione As System.Windows.Forms.Button
    Friend WithEvents btnST As System.Windows.Forms.Button
    Friend WithEvents btnDT As System.Windows.Forms.Button
End Class
