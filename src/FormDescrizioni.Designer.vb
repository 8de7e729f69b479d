<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDescrizioni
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDescrizioni))
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.PnlLegend = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlLegendColor = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LblDescrProduct = New System.Windows.Forms.Label()
        Me.GrbDescriptions = New System.Windows.Forms.GroupBox()
        Me.TxbDescriptions = New System.Windows.Forms.RichTextBox()
        Me.DescriptionsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnnullaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RipristinaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TagliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelezionaTuttoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.TimerShow = New System.Windows.Forms.Timer(Me.components)
        Me.PnlMain.SuspendLayout()
        Me.PnlLegend.SuspendLayout()
        Me.GrbDescriptions.SuspendLayout()
        Me.DescriptionsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnlMain.Controls.Add(Me.PnlLegend)
        Me.PnlMain.Controls.Add(Me.BtnClose)
        Me.PnlMain.Controls.Add(Me.LblDescrProduct)
        Me.PnlMain.Controls.Add(Me.GrbDescriptions)
        Me.PnlMain.Controls.Add(Me.LblProduct)
        Me.PnlMain.Location = New System.Drawing.Point(73, 115)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(670, 370)
        Me.PnlMain.TabIndex = 5
        '
        'PnlLegend
        '
        Me.PnlLegend.Controls.Add(Me.Label1)
        Me.PnlLegend.Controls.Add(Me.PnlLegendColor)
        Me.PnlLegend.Location = New System.Drawing.Point(3, 321)
        Me.PnlLegend.Name = "PnlLegend"
        Me.PnlLegend.Size = New System.Drawing.Size(648, 46)
        Me.PnlLegend.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(49, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Descrizioni aggiuntive disponibili solo su strumenti con espansione di memoria ."
        '
        'PnlLegendColor
        '
        Me.PnlLegendColor.BackColor = System.Drawing.Color.Yellow
        Me.PnlLegendColor.Location = New System.Drawing.Point(15, 16)
        Me.PnlLegendColor.Name = "PnlLegendColor"
        Me.PnlLegendColor.Size = New System.Drawing.Size(28, 15)
        Me.PnlLegendColor.TabIndex = 4
        '
        'BtnClose
        '
        Me.BtnClose.BackgroundImage = My.Resources.Resources.WhiteCloseButton
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(640, 32)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(24, 24)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LblDescrProduct
        '
        Me.LblDescrProduct.AutoSize = True
        Me.LblDescrProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrProduct.ForeColor = System.Drawing.Color.White
        Me.LblDescrProduct.Location = New System.Drawing.Point(14, 8)
        Me.LblDescrProduct.Name = "LblDescrProduct"
        Me.LblDescrProduct.Size = New System.Drawing.Size(159, 20)
        Me.LblDescrProduct.TabIndex = 3
        Me.LblDescrProduct.Text = "Descrizioni Prodotto :"
        '
        'GrbDescriptions
        '
        Me.GrbDescriptions.Controls.Add(Me.TxbDescriptions)
        Me.GrbDescriptions.Location = New System.Drawing.Point(3, 40)
        Me.GrbDescriptions.Name = "GrbDescriptions"
        Me.GrbDescriptions.Size = New System.Drawing.Size(648, 251)
        Me.GrbDescriptions.TabIndex = 0
        Me.GrbDescriptions.TabStop = False
        '
        'TxbDescriptions
        '
        Me.TxbDescriptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbDescriptions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbDescriptions.ContextMenuStrip = Me.DescriptionsContextMenu
        Me.TxbDescriptions.DetectUrls = False
        Me.TxbDescriptions.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbDescriptions.ForeColor = System.Drawing.Color.White
        Me.TxbDescriptions.Location = New System.Drawing.Point(14, 20)
        Me.TxbDescriptions.MaxLength = 1707
        Me.TxbDescriptions.Name = "TxbDescriptions"
        Me.TxbDescriptions.Size = New System.Drawing.Size(628, 225)
        Me.TxbDescriptions.TabIndex = 6
        Me.TxbDescriptions.Text = ""
        Me.TxbDescriptions.WordWrap = False
        '
        'DescriptionsContextMenu
        '
        Me.DescriptionsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnullaToolStripMenuItem, Me.RipristinaToolStripMenuItem, Me.ToolStripSeparator1, Me.TagliaToolStripMenuItem, Me.CopiaToolStripMenuItem, Me.IncollaToolStripMenuItem, Me.ToolStripSeparator2, Me.SelezionaTuttoToolStripMenuItem})
        Me.DescriptionsContextMenu.Name = "DescriptionsContextMenu"
        Me.DescriptionsContextMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.DescriptionsContextMenu.Size = New System.Drawing.Size(201, 148)
        '
        'AnnullaToolStripMenuItem
        '
        Me.AnnullaToolStripMenuItem.Enabled = False
        Me.AnnullaToolStripMenuItem.Image = CType(resources.GetObject("AnnullaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnnullaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AnnullaToolStripMenuItem.Name = "AnnullaToolStripMenuItem"
        Me.AnnullaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.AnnullaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AnnullaToolStripMenuItem.Text = "Annulla"
        Me.AnnullaToolStripMenuItem.Visible = False
        '
        'RipristinaToolStripMenuItem
        '
        Me.RipristinaToolStripMenuItem.Enabled = False
        Me.RipristinaToolStripMenuItem.Image = CType(resources.GetObject("RipristinaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RipristinaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RipristinaToolStripMenuItem.Name = "RipristinaToolStripMenuItem"
        Me.RipristinaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RipristinaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.RipristinaToolStripMenuItem.Text = "Ripristina"
        Me.RipristinaToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'TagliaToolStripMenuItem
        '
        Me.TagliaToolStripMenuItem.Image = CType(resources.GetObject("TagliaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TagliaToolStripMenuItem.Name = "TagliaToolStripMenuItem"
        Me.TagliaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.TagliaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.TagliaToolStripMenuItem.Text = "Taglia"
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Image = CType(resources.GetObject("CopiaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopiaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CopiaToolStripMenuItem.Text = "Copia"
        '
        'IncollaToolStripMenuItem
        '
        Me.IncollaToolStripMenuItem.Image = CType(resources.GetObject("IncollaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        Me.IncollaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.IncollaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.IncollaToolStripMenuItem.Text = "Incolla"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(197, 6)
        '
        'SelezionaTuttoToolStripMenuItem
        '
        Me.SelezionaTuttoToolStripMenuItem.Image = CType(resources.GetObject("SelezionaTuttoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelezionaTuttoToolStripMenuItem.Name = "SelezionaTuttoToolStripMenuItem"
        Me.SelezionaTuttoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.SelezionaTuttoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SelezionaTuttoToolStripMenuItem.Text = "Seleziona tutto"
        '
        'LblProduct
        '
        Me.LblProduct.AutoEllipsis = True
        Me.LblProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProduct.ForeColor = System.Drawing.Color.White
        Me.LblProduct.Location = New System.Drawing.Point(179, 8)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(472, 19)
        Me.LblProduct.TabIndex = 2
        Me.LblProduct.Text = "Codice prodotto  -  Nome prodotto"
        '
        'TimerShow
        '
        Me.TimerShow.Enabled = True
        Me.TimerShow.Interval = 10
        '
        'FormDescrizioni
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDescrizioni"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Descrizioni Aggiuntive"
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        Me.PnlLegend.ResumeLayout(False)
        Me.PnlLegend.PerformLayout()
        Me.GrbDescriptions.ResumeLayout(False)
        Me.DescriptionsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblDescrProduct As System.Windows.Forms.Label
    Friend WithEvents GrbDescriptions As System.Windows.Forms.GroupBox
    Friend WithEvents LblProduct As System.Windows.Forms.Label
    Friend WithEvents TimerShow As System.Windows.Forms.Timer
    Friend WithEvents PnlLegend As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlLegendColor As System.Windows.Forms.Panel
    Friend WithEvents TxbDescriptions As System.Windows.Forms.RichTextBox
    Friend WithEvents DescriptionsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AnnullaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RipristinaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TagliaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncollaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelezionaTuttoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
