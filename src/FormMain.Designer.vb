Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewCurrentMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewLA688MenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWPANMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModifyMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadRecordMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadProductsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCustomersMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCategoriesMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadFreetextMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadAllMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteRecordMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteProductsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteCustomersMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteCategoriesMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteFreetextMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteAllMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutUsMenuStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerApplication = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteRecordContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadRecordContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllContextMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.GrbToolStrip = New System.Windows.Forms.GroupBox()
        Me.PnlToolStrip = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStrip = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NewCurrentToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewLA688ToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWPANToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.UndoToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScaleToolStrip = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ReadToolStrip = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ReadRecordToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadProductsToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCustomersToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCategoriesToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadFreetextToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadAllToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteToolStrip = New System.Windows.Forms.ToolStripDropDownButton()
        Me.WriteRecordToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteProductsToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteCustomersToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteCategoriesToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteFreetextToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.WriteAllToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.PnlConnectionStatus = New System.Windows.Forms.Panel()
        Me.LblConnectionStatus = New System.Windows.Forms.Label()
        Me.PicConnectionStatus = New System.Windows.Forms.PictureBox()
        Me.TlpButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.PnlFreetextButton = New System.Windows.Forms.Panel()
        Me.GrbFreetextButton = New System.Windows.Forms.GroupBox()
        Me.LblFreetextButton = New System.Windows.Forms.Label()
        Me.ImageListButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlCategoriesButton = New System.Windows.Forms.Panel()
        Me.GrbCategoriesButton = New System.Windows.Forms.GroupBox()
        Me.LblCategoriesButton = New System.Windows.Forms.Label()
        Me.PnlCustomersButton = New System.Windows.Forms.Panel()
        Me.GrbCustomersButton = New System.Windows.Forms.GroupBox()
        Me.LblCustomersButton = New System.Windows.Forms.Label()
        Me.PnlProductsButton = New System.Windows.Forms.Panel()
        Me.GrbProductsButton = New System.Windows.Forms.GroupBox()
        Me.LblProductsButton = New System.Windows.Forms.Label()
        Me.GrbProducts = New System.Windows.Forms.GroupBox()
        Me.TlpProducts = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridProducts = New System.Windows.Forms.DataGridView()
        Me.ColumnProductId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductTare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductExpiry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductPerUnit = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnProductUnitWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductEan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductPrintFormat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnProductCategoryId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductCategoryIdName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CategoriesBindingSourceFiltName = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetArchive = New PC_ARC.DataSetLA688()
        Me.ColumnProductCustomerId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProductCustomerIdName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CustomersBindingSourceFiltName = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColumnProductDescriptions = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PnlProductsNavigator = New System.Windows.Forms.Panel()
        Me.LblDescriptionsEnabled = New System.Windows.Forms.Label()
        Me.BtnSearchProduct = New System.Windows.Forms.Panel()
        Me.TxbIdProduct = New System.Windows.Forms.TextBox()
        Me.BtnDownProduct = New System.Windows.Forms.Panel()
        Me.BtnUpProduct = New System.Windows.Forms.Panel()
        Me.GrbCustomers = New System.Windows.Forms.GroupBox()
        Me.TlpCustomers = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridCustomers = New System.Windows.Forms.DataGridView()
        Me.ColumnCustomerId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCustomerCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCustomerAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCustomerCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCustomerIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PnlCustomersNavigator = New System.Windows.Forms.Panel()
        Me.BtnSearchCustomer = New System.Windows.Forms.Panel()
        Me.TxbIdCustomer = New System.Windows.Forms.TextBox()
        Me.BtnDownCustomer = New System.Windows.Forms.Panel()
        Me.BtnUpCustomer = New System.Windows.Forms.Panel()
        Me.GrbCategories = New System.Windows.Forms.GroupBox()
        Me.TlpCategories = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridCategories = New System.Windows.Forms.DataGridView()
        Me.ColumnCategoryId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCategoryName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CategoriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PnlCategoriesNavigator = New System.Windows.Forms.Panel()
        Me.BtnSearchCategory = New System.Windows.Forms.Panel()
        Me.TxbIdCategory = New System.Windows.Forms.TextBox()
        Me.BtnDownCategory = New System.Windows.Forms.Panel()
        Me.BtnUpCategory = New System.Windows.Forms.Panel()
        Me.GrbFreetext = New System.Windows.Forms.GroupBox()
        Me.TlpFreetext = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridFreetext = New System.Windows.Forms.DataGridView()
        Me.ColumnFreetextId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFreetextHead = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFreetextText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FreetextBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PnlFreetextNavigator = New System.Windows.Forms.Panel()
        Me.TxbIdFreetext = New System.Windows.Forms.TextBox()
        Me.BtnDownFreetext = New System.Windows.Forms.Panel()
        Me.BtnUpFreetext = New System.Windows.Forms.Panel()
        Me.PrintProducts = New System.Drawing.Printing.PrintDocument()
        Me.PrintCustomers = New System.Drawing.Printing.PrintDocument()
        Me.PrintCategories = New System.Drawing.Printing.PrintDocument()
        Me.PrintFreetext = New System.Drawing.Printing.PrintDocument()
        Me.PreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip.SuspendLayout()
        Me.DataGridContextMenu.SuspendLayout()
        Me.TlpMain.SuspendLayout()
        Me.GrbToolStrip.SuspendLayout()
        Me.PnlToolStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        Me.PnlConnectionStatus.SuspendLayout()
        CType(Me.PicConnectionStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpButtons.SuspendLayout()
        Me.PnlFreetextButton.SuspendLayout()
        Me.GrbFreetextButton.SuspendLayout()
        Me.PnlCategoriesButton.SuspendLayout()
        Me.GrbCategoriesButton.SuspendLayout()
        Me.PnlCustomersButton.SuspendLayout()
        Me.GrbCustomersButton.SuspendLayout()
        Me.PnlProductsButton.SuspendLayout()
        Me.GrbProductsButton.SuspendLayout()
        Me.GrbProducts.SuspendLayout()
        Me.TlpProducts.SuspendLayout()
        CType(Me.DataGridProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesBindingSourceFiltName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetArchive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomersBindingSourceFiltName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlProductsNavigator.SuspendLayout()
        Me.GrbCustomers.SuspendLayout()
        Me.TlpCustomers.SuspendLayout()
        CType(Me.DataGridCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCustomersNavigator.SuspendLayout()
        Me.GrbCategories.SuspendLayout()
        Me.TlpCategories.SuspendLayout()
        CType(Me.DataGridCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategoriesNavigator.SuspendLayout()
        Me.GrbFreetext.SuspendLayout()
        Me.TlpFreetext.SuspendLayout()
        CType(Me.DataGridFreetext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FreetextBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFreetextNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.AutoSize = False
        Me.MenuStrip.BackColor = System.Drawing.Color.Gray
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuStrip, Me.ModifyMenuStrip, Me.ToolsMenuStrip, Me.HelpMenuStrip})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenuStrip
        '
        Me.FileMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenuStrip, Me.OpenMenuStrip, Me.MenuStripSeparator1, Me.SaveMenuStrip, Me.SaveAsMenuStrip, Me.MenuStripSeparator2, Me.PrintMenuStrip, Me.PrintPreviewMenuStrip, Me.MenuStripSeparator3, Me.ExitMenuStrip})
        Me.FileMenuStrip.ForeColor = System.Drawing.Color.White
        Me.FileMenuStrip.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.FileMenuStrip.Name = "FileMenuStrip"
        Me.FileMenuStrip.Size = New System.Drawing.Size(37, 20)
        Me.FileMenuStrip.Text = "&File"
        '
        'NewMenuStrip
        '
        Me.NewMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCurrentMenuStrip, Me.MenuStripSeparator9, Me.NewLA688MenuStrip, Me.NewWPANMenuStrip})
        Me.NewMenuStrip.Image = CType(resources.GetObject("NewMenuStrip.Image"), System.Drawing.Image)
        Me.NewMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewMenuStrip.Name = "NewMenuStrip"
        Me.NewMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.NewMenuStrip.Text = "&Nuovo..."
        '
        'NewCurrentMenuStrip
        '
        Me.NewCurrentMenuStrip.Image = CType(resources.GetObject("NewCurrentMenuStrip.Image"), System.Drawing.Image)
        Me.NewCurrentMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewCurrentMenuStrip.Name = "NewCurrentMenuStrip"
        Me.NewCurrentMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewCurrentMenuStrip.Size = New System.Drawing.Size(253, 22)
        Me.NewCurrentMenuStrip.Text = "&Nuovo Archivio"
        '
        'MenuStripSeparator9
        '
        Me.MenuStripSeparator9.Name = "MenuStripSeparator9"
        Me.MenuStripSeparator9.Size = New System.Drawing.Size(250, 6)
        '
        'NewLA688MenuStrip
        '
        Me.NewLA688MenuStrip.Image = CType(resources.GetObject("NewLA688MenuStrip.Image"), System.Drawing.Image)
        Me.NewLA688MenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewLA688MenuStrip.Name = "NewLA688MenuStrip"
        Me.NewLA688MenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.NewLA688MenuStrip.Size = New System.Drawing.Size(253, 22)
        Me.NewLA688MenuStrip.Text = "Nuovo Archivio &LA-688"
        '
        'NewWPANMenuStrip
        '
        Me.NewWPANMenuStrip.Image = CType(resources.GetObject("NewWPANMenuStrip.Image"), System.Drawing.Image)
        Me.NewWPANMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewWPANMenuStrip.Name = "NewWPANMenuStrip"
        Me.NewWPANMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.NewWPANMenuStrip.Size = New System.Drawing.Size(253, 22)
        Me.NewWPANMenuStrip.Text = "Nuovo Archivio &WP-AN"
        '
        'OpenMenuStrip
        '
        Me.OpenMenuStrip.Image = CType(resources.GetObject("OpenMenuStrip.Image"), System.Drawing.Image)
        Me.OpenMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenMenuStrip.Name = "OpenMenuStrip"
        Me.OpenMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.OpenMenuStrip.Text = "&Apri"
        '
        'MenuStripSeparator1
        '
        Me.MenuStripSeparator1.Name = "MenuStripSeparator1"
        Me.MenuStripSeparator1.Size = New System.Drawing.Size(190, 6)
        '
        'SaveMenuStrip
        '
        Me.SaveMenuStrip.Enabled = False
        Me.SaveMenuStrip.Image = CType(resources.GetObject("SaveMenuStrip.Image"), System.Drawing.Image)
        Me.SaveMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveMenuStrip.Name = "SaveMenuStrip"
        Me.SaveMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.SaveMenuStrip.Text = "&Salva"
        '
        'SaveAsMenuStrip
        '
        Me.SaveAsMenuStrip.Name = "SaveAsMenuStrip"
        Me.SaveAsMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.SaveAsMenuStrip.Text = "Salva &con nome"
        '
        'MenuStripSeparator2
        '
        Me.MenuStripSeparator2.Name = "MenuStripSeparator2"
        Me.MenuStripSeparator2.Size = New System.Drawing.Size(190, 6)
        '
        'PrintMenuStrip
        '
        Me.PrintMenuStrip.Image = CType(resources.GetObject("PrintMenuStrip.Image"), System.Drawing.Image)
        Me.PrintMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintMenuStrip.Name = "PrintMenuStrip"
        Me.PrintMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.PrintMenuStrip.Text = "&Stampa"
        '
        'PrintPreviewMenuStrip
        '
        Me.PrintPreviewMenuStrip.Image = CType(resources.GetObject("PrintPreviewMenuStrip.Image"), System.Drawing.Image)
        Me.PrintPreviewMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewMenuStrip.Name = "PrintPreviewMenuStrip"
        Me.PrintPreviewMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.PrintPreviewMenuStrip.Text = "Anteprima di stampa"
        '
        'MenuStripSeparator3
        '
        Me.MenuStripSeparator3.Name = "MenuStripSeparator3"
        Me.MenuStripSeparator3.Size = New System.Drawing.Size(190, 6)
        '
        'ExitMenuStrip
        '
        Me.ExitMenuStrip.Name = "ExitMenuStrip"
        Me.ExitMenuStrip.Size = New System.Drawing.Size(193, 30)
        Me.ExitMenuStrip.Text = "&Esci"
        '
        'ModifyMenuStrip
        '
        Me.ModifyMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoMenuStrip, Me.MenuStripSeparator4, Me.CutMenuStrip, Me.CopyMenuStrip, Me.PasteMenuStrip, Me.MenuStripSeparator5, Me.SelectAllMenuStrip})
        Me.ModifyMenuStrip.ForeColor = System.Drawing.Color.White
        Me.ModifyMenuStrip.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.ModifyMenuStrip.Name = "ModifyMenuStrip"
        Me.ModifyMenuStrip.Size = New System.Drawing.Size(66, 20)
        Me.ModifyMenuStrip.Text = "&Modifica"
        '
        'UndoMenuStrip
        '
        Me.UndoMenuStrip.Image = CType(resources.GetObject("UndoMenuStrip.Image"), System.Drawing.Image)
        Me.UndoMenuStrip.Name = "UndoMenuStrip"
        Me.UndoMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoMenuStrip.Size = New System.Drawing.Size(229, 30)
        Me.UndoMenuStrip.Text = "&Annulla Modifiche"
        '
        'MenuStripSeparator4
        '
        Me.MenuStripSeparator4.Name = "MenuStripSeparator4"
        Me.MenuStripSeparator4.Size = New System.Drawing.Size(226, 6)
        '
        'CutMenuStrip
        '
        Me.CutMenuStrip.Image = CType(resources.GetObject("CutMenuStrip.Image"), System.Drawing.Image)
        Me.CutMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutMenuStrip.Name = "CutMenuStrip"
        Me.CutMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutMenuStrip.Size = New System.Drawing.Size(229, 30)
        Me.CutMenuStrip.Text = "&Taglia"
        '
        'CopyMenuStrip
        '
        Me.CopyMenuStrip.Image = CType(resources.GetObject("CopyMenuStrip.Image"), System.Drawing.Image)
        Me.CopyMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyMenuStrip.Name = "CopyMenuStrip"
        Me.CopyMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuStrip.Size = New System.Drawing.Size(229, 30)
        Me.CopyMenuStrip.Text = "&Copia"
        '
        'PasteMenuStrip
        '
        Me.PasteMenuStrip.Image = CType(resources.GetObject("PasteMenuStrip.Image"), System.Drawing.Image)
        Me.PasteMenuStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteMenuStrip.Name = "PasteMenuStrip"
        Me.PasteMenuStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteMenuStrip.Size = New System.Drawing.Size(229, 30)
        Me.PasteMenuStrip.Text = "&Incolla"
        '
        'MenuStripSeparator5
        '
        Me.MenuStripSeparator5.Name = "MenuStripSeparator5"
        Me.MenuStripSeparator5.Size = New System.Drawing.Size(226, 6)
        '
        'SelectAllMenuStrip
        '
        Me.SelectAllMenuStrip.Name = "SelectAllMenuStrip"
        Me.SelectAllMenuStrip.Size = New System.Drawing.Size(229, 30)
        Me.SelectAllMenuStrip.Text = "Seleziona &tutto"
        '
        'ToolsMenuStrip
        '
        Me.ToolsMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadMenuStrip, Me.WriteMenuStrip, Me.MenuStripSeparator6, Me.OptionsMenuStrip, Me.MenuStripSeparator7, Me.SettingsMenuStrip})
        Me.ToolsMenuStrip.ForeColor = System.Drawing.Color.White
        Me.ToolsMenuStrip.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.ToolsMenuStrip.Name = "ToolsMenuStrip"
        Me.ToolsMenuStrip.Size = New System.Drawing.Size(71, 20)
        Me.ToolsMenuStrip.Text = "&Strumenti"
        '
        'ReadMenuStrip
        '
        Me.ReadMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadRecordMenuStrip, Me.MenuStripSeparator10, Me.ReadProductsMenuStrip, Me.ReadCustomersMenuStrip, Me.ReadCategoriesMenuStrip, Me.ReadFreetextMenuStrip, Me.MenuStripSeparator11, Me.ReadAllMenuStrip})
        Me.ReadMenuStrip.Image = CType(resources.GetObject("ReadMenuStrip.Image"), System.Drawing.Image)
        Me.ReadMenuStrip.Name = "ReadMenuStrip"
        Me.ReadMenuStrip.Size = New System.Drawing.Size(188, 30)
        Me.ReadMenuStrip.Text = "Importazione..."
        '
        'ReadRecordMenuStrip
        '
        Me.ReadRecordMenuStrip.Image = CType(resources.GetObject("ReadRecordMenuStrip.Image"), System.Drawing.Image)
        Me.ReadRecordMenuStrip.Name = "ReadRecordMenuStrip"
        Me.ReadRecordMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadRecordMenuStrip.Text = "Importa"
        '
        'MenuStripSeparator10
        '
        Me.MenuStripSeparator10.Name = "MenuStripSeparator10"
        Me.MenuStripSeparator10.Size = New System.Drawing.Size(214, 6)
        '
        'ReadProductsMenuStrip
        '
        Me.ReadProductsMenuStrip.Image = CType(resources.GetObject("ReadProductsMenuStrip.Image"), System.Drawing.Image)
        Me.ReadProductsMenuStrip.Name = "ReadProductsMenuStrip"
        Me.ReadProductsMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadProductsMenuStrip.Text = "Importa Archivio Prodotti"
        '
        'ReadCustomersMenuStrip
        '
        Me.ReadCustomersMenuStrip.Image = CType(resources.GetObject("ReadCustomersMenuStrip.Image"), System.Drawing.Image)
        Me.ReadCustomersMenuStrip.Name = "ReadCustomersMenuStrip"
        Me.ReadCustomersMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadCustomersMenuStrip.Text = "Importa Archivio Clienti"
        '
        'ReadCategoriesMenuStrip
        '
        Me.ReadCategoriesMenuStrip.Image = CType(resources.GetObject("ReadCategoriesMenuStrip.Image"), System.Drawing.Image)
        Me.ReadCategoriesMenuStrip.Name = "ReadCategoriesMenuStrip"
        Me.ReadCategoriesMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadCategoriesMenuStrip.Text = "Importa Archivio Categorie"
        '
        'ReadFreetextMenuStrip
        '
        Me.ReadFreetextMenuStrip.Image = CType(resources.GetObject("ReadFreetextMenuStrip.Image"), System.Drawing.Image)
        Me.ReadFreetextMenuStrip.Name = "ReadFreetextMenuStrip"
        Me.ReadFreetextMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadFreetextMenuStrip.Text = "Importa Testi Liberi"
        '
        'MenuStripSeparator11
        '
        Me.MenuStripSeparator11.Name = "MenuStripSeparator11"
        Me.MenuStripSeparator11.Size = New System.Drawing.Size(214, 6)
        '
        'ReadAllMenuStrip
        '
        Me.ReadAllMenuStrip.Image = CType(resources.GetObject("ReadAllMenuStrip.Image"), System.Drawing.Image)
        Me.ReadAllMenuStrip.Name = "ReadAllMenuStrip"
        Me.ReadAllMenuStrip.Size = New System.Drawing.Size(217, 22)
        Me.ReadAllMenuStrip.Text = "Importa Tutto"
        '
        'WriteMenuStrip
        '
        Me.WriteMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WriteRecordMenuStrip, Me.MenuStripSeparator12, Me.WriteProductsMenuStrip, Me.WriteCustomersMenuStrip, Me.WriteCategoriesMenuStrip, Me.WriteFreetextMenuStrip, Me.MenuStripSeparator13, Me.WriteAllMenuStrip})
        Me.WriteMenuStrip.Image = CType(resources.GetObject("WriteMenuStrip.Image"), System.Drawing.Image)
        Me.WriteMenuStrip.Name = "WriteMenuStrip"
        Me.WriteMenuStrip.Size = New System.Drawing.Size(188, 30)
        Me.WriteMenuStrip.Text = "Trasmissione..."
        '
        'WriteRecordMenuStrip
        '
        Me.WriteRecordMenuStrip.Image = CType(resources.GetObject("WriteRecordMenuStrip.Image"), System.Drawing.Image)
        Me.WriteRecordMenuStrip.Name = "WriteRecordMenuStrip"
        Me.WriteRecordMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteRecordMenuStrip.Text = "Trasmetti"
        '
        'MenuStripSeparator12
        '
        Me.MenuStripSeparator12.Name = "MenuStripSeparator12"
        Me.MenuStripSeparator12.Size = New System.Drawing.Size(220, 6)
        '
        'WriteProductsMenuStrip
        '
        Me.WriteProductsMenuStrip.Image = CType(resources.GetObject("WriteProductsMenuStrip.Image"), System.Drawing.Image)
        Me.WriteProductsMenuStrip.Name = "WriteProductsMenuStrip"
        Me.WriteProductsMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteProductsMenuStrip.Text = "Trasmetti Archivio Prodotti"
        '
        'WriteCustomersMenuStrip
        '
        Me.WriteCustomersMenuStrip.Image = CType(resources.GetObject("WriteCustomersMenuStrip.Image"), System.Drawing.Image)
        Me.WriteCustomersMenuStrip.Name = "WriteCustomersMenuStrip"
        Me.WriteCustomersMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteCustomersMenuStrip.Text = "Trasmetti Archivio Clienti"
        '
        'WriteCategoriesMenuStrip
        '
        Me.WriteCategoriesMenuStrip.Image = CType(resources.GetObject("WriteCategoriesMenuStrip.Image"), System.Drawing.Image)
        Me.WriteCategoriesMenuStrip.Name = "WriteCategoriesMenuStrip"
        Me.WriteCategoriesMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteCategoriesMenuStrip.Text = "Trasmetti Archivio Categorie"
        '
        'WriteFreetextMenuStrip
        '
        Me.WriteFreetextMenuStrip.Image = CType(resources.GetObject("WriteFreetextMenuStrip.Image"), System.Drawing.Image)
        Me.WriteFreetextMenuStrip.Name = "WriteFreetextMenuStrip"
        Me.WriteFreetextMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteFreetextMenuStrip.Text = "Trasmetti Testi Liberi"
        '
        'MenuStripSeparator13
        '
        Me.MenuStripSeparator13.Name = "MenuStripSeparator13"
        Me.MenuStripSeparator13.Size = New System.Drawing.Size(220, 6)
        '
        'WriteAllMenuStrip
        '
        Me.WriteAllMenuStrip.Image = CType(resources.GetObject("WriteAllMenuStrip.Image"), System.Drawing.Image)
        Me.WriteAllMenuStrip.Name = "WriteAllMenuStrip"
        Me.WriteAllMenuStrip.Size = New System.Drawing.Size(223, 22)
        Me.WriteAllMenuStrip.Text = "Trasmetti Tutto"
        '
        'MenuStripSeparator6
        '
        Me.MenuStripSeparator6.Name = "MenuStripSeparator6"
        Me.MenuStripSeparator6.Size = New System.Drawing.Size(185, 6)
        '
        'OptionsMenuStrip
        '
        Me.OptionsMenuStrip.Image = CType(resources.GetObject("OptionsMenuStrip.Image"), System.Drawing.Image)
        Me.OptionsMenuStrip.Name = "OptionsMenuStrip"
        Me.OptionsMenuStrip.Size = New System.Drawing.Size(188, 30)
        Me.OptionsMenuStrip.Text = "&Opzioni"
        '
        'MenuStripSeparator7
        '
        Me.MenuStripSeparator7.Name = "MenuStripSeparator7"
        Me.MenuStripSeparator7.Size = New System.Drawing.Size(185, 6)
        '
        'SettingsMenuStrip
        '
        Me.SettingsMenuStrip.Image = CType(resources.GetObject("SettingsMenuStrip.Image"), System.Drawing.Image)
        Me.SettingsMenuStrip.Name = "SettingsMenuStrip"
        Me.SettingsMenuStrip.Size = New System.Drawing.Size(188, 30)
        Me.SettingsMenuStrip.Text = "&Impostazioni"
        '
        'HelpMenuStrip
        '
        Me.HelpMenuStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SummaryMenuStrip, Me.MenuStripSeparator8, Me.AboutUsMenuStrip})
        Me.HelpMenuStrip.ForeColor = System.Drawing.Color.White
        Me.HelpMenuStrip.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.HelpMenuStrip.Name = "HelpMenuStrip"
        Me.HelpMenuStrip.Size = New System.Drawing.Size(24, 20)
        Me.HelpMenuStrip.Text = "&?"
        '
        'SummaryMenuStrip
        '
        Me.SummaryMenuStrip.Image = CType(resources.GetObject("SummaryMenuStrip.Image"), System.Drawing.Image)
        Me.SummaryMenuStrip.Name = "SummaryMenuStrip"
        Me.SummaryMenuStrip.Size = New System.Drawing.Size(165, 22)
        Me.SummaryMenuStrip.Text = "&Sommario"
        '
        'MenuStripSeparator8
        '
        Me.MenuStripSeparator8.Name = "MenuStripSeparator8"
        Me.MenuStripSeparator8.Size = New System.Drawing.Size(162, 6)
        '
        'AboutUsMenuStrip
        '
        Me.AboutUsMenuStrip.Name = "AboutUsMenuStrip"
        Me.AboutUsMenuStrip.Size = New System.Drawing.Size(165, 22)
        Me.AboutUsMenuStrip.Text = "&Informazioni su..."
        '
        'TimerApplication
        '
        Me.TimerApplication.Enabled = True
        Me.TimerApplication.Interval = 10
        '
        'DataGridContextMenu
        '
        Me.DataGridContextMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.DataGridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutContextMenu, Me.CopyContextMenu, Me.PasteContextMenu, Me.ContextMenuSeparator1, Me.WriteRecordContextMenu, Me.ReadRecordContextMenu, Me.ContextMenuSeparator2, Me.SelectAllContextMenu})
        Me.DataGridContextMenu.Name = "DataGridContextMenu"
        Me.DataGridContextMenu.Size = New System.Drawing.Size(197, 244)
        '
        'CutContextMenu
        '
        Me.CutContextMenu.Image = CType(resources.GetObject("CutContextMenu.Image"), System.Drawing.Image)
        Me.CutContextMenu.Name = "CutContextMenu"
        Me.CutContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.CutContextMenu.Text = "Taglia"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Image = CType(resources.GetObject("CopyContextMenu.Image"), System.Drawing.Image)
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.CopyContextMenu.Text = "Copia"
        '
        'PasteContextMenu
        '
        Me.PasteContextMenu.Image = CType(resources.GetObject("PasteContextMenu.Image"), System.Drawing.Image)
        Me.PasteContextMenu.Name = "PasteContextMenu"
        Me.PasteContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.PasteContextMenu.Text = "Incolla"
        '
        'ContextMenuSeparator1
        '
        Me.ContextMenuSeparator1.Name = "ContextMenuSeparator1"
        Me.ContextMenuSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'WriteRecordContextMenu
        '
        Me.WriteRecordContextMenu.Image = CType(resources.GetObject("WriteRecordContextMenu.Image"), System.Drawing.Image)
        Me.WriteRecordContextMenu.Name = "WriteRecordContextMenu"
        Me.WriteRecordContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.WriteRecordContextMenu.Text = "Trasmetti selezionati"
        '
        'ReadRecordContextMenu
        '
        Me.ReadRecordContextMenu.Image = CType(resources.GetObject("ReadRecordContextMenu.Image"), System.Drawing.Image)
        Me.ReadRecordContextMenu.Name = "ReadRecordContextMenu"
        Me.ReadRecordContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.ReadRecordContextMenu.Text = "Importa Selezionati"
        '
        'ContextMenuSeparator2
        '
        Me.ContextMenuSeparator2.Name = "ContextMenuSeparator2"
        Me.ContextMenuSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'SelectAllContextMenu
        '
        Me.SelectAllContextMenu.Name = "SelectAllContextMenu"
        Me.SelectAllContextMenu.Size = New System.Drawing.Size(196, 38)
        Me.SelectAllContextMenu.Text = "Seleziona Tutto"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "odcl"
        Me.SaveFileDialog.FileName = DEFAULT_NAME
        Me.SaveFileDialog.Filter = "Archivio Ixdezo (*.odcl; *.odcw)|*.odcl; *.odcw"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "odcl"
        Me.OpenFileDialog.FileName = DEFAULT_NAME
        Me.OpenFileDialog.Filter = "Archivio Ixdezo (*.odcl; *.odcw)|*.odcl; *.odcw"
        Me.OpenFileDialog.FilterIndex = 2
        '
        'TlpMain
        '
        Me.TlpMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpMain.ColumnCount = 1
        Me.TlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMain.Controls.Add(Me.GrbToolStrip, 0, 0)
        Me.TlpMain.Controls.Add(Me.PnlMain, 0, 1)
        Me.TlpMain.Location = New System.Drawing.Point(0, 21)
        Me.TlpMain.Name = "TlpMain"
        Me.TlpMain.RowCount = 2
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMain.Size = New System.Drawing.Size(792, 549)
        Me.TlpMain.TabIndex = 9
        '
        'GrbToolStrip
        '
        Me.GrbToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbToolStrip.Controls.Add(Me.PnlToolStrip)
        Me.GrbToolStrip.Location = New System.Drawing.Point(12, 0)
        Me.GrbToolStrip.Margin = New System.Windows.Forms.Padding(12, 0, 12, 3)
        Me.GrbToolStrip.Name = "GrbToolStrip"
        Me.GrbToolStrip.Size = New System.Drawing.Size(768, 35)
        Me.GrbToolStrip.TabIndex = 6
        Me.GrbToolStrip.TabStop = False
        '
        'PnlToolStrip
        '
        Me.PnlToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlToolStrip.BackColor = System.Drawing.Color.DarkGray
        Me.PnlToolStrip.Controls.Add(Me.ToolStrip)
        Me.PnlToolStrip.Location = New System.Drawing.Point(3, 9)
        Me.PnlToolStrip.Name = "PnlToolStrip"
        Me.PnlToolStrip.Size = New System.Drawing.Size(762, 23)
        Me.PnlToolStrip.TabIndex = 0
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.DarkGray
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(26, 26)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStrip, Me.OpenToolStrip, Me.SaveToolStrip, Me.UndoToolStrip, Me.ToolStripSeparator6, Me.CutToolStrip, Me.CopyToolStrip, Me.PasteToolStrip, Me.ToolStripSeparator2, Me.ScaleToolStrip, Me.ToolStripLabel1, Me.ReadToolStrip, Me.WriteToolStrip})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(762, 25)
        Me.ToolStrip.TabIndex = 4
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'NewToolStrip
        '
        Me.NewToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCurrentToolStrip, Me.ToolStripSeparator7, Me.NewLA688ToolStrip, Me.NewWPANToolStrip})
        Me.NewToolStrip.Image = CType(resources.GetObject("NewToolStrip.Image"), System.Drawing.Image)
        Me.NewToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStrip.Name = "NewToolStrip"
        Me.NewToolStrip.ShowDropDownArrow = False
        Me.NewToolStrip.Size = New System.Drawing.Size(20, 22)
        Me.NewToolStrip.Text = "Nuovo..."
        '
        'NewCurrentToolStrip
        '
        Me.NewCurrentToolStrip.Image = CType(resources.GetObject("NewCurrentToolStrip.Image"), System.Drawing.Image)
        Me.NewCurrentToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewCurrentToolStrip.Name = "NewCurrentToolStrip"
        Me.NewCurrentToolStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewCurrentToolStrip.Size = New System.Drawing.Size(263, 32)
        Me.NewCurrentToolStrip.Text = "Nuovo Archivio"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(260, 6)
        '
        'NewLA688ToolStrip
        '
        Me.NewLA688ToolStrip.Image = CType(resources.GetObject("NewLA688ToolStrip.Image"), System.Drawing.Image)
        Me.NewLA688ToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewLA688ToolStrip.Name = "NewLA688ToolStrip"
        Me.NewLA688ToolStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.NewLA688ToolStrip.Size = New System.Drawing.Size(263, 32)
        Me.NewLA688ToolStrip.Text = "Nuovo Archivio LA-688"
        '
        'NewWPANToolStrip
        '
        Me.NewWPANToolStrip.Image = CType(resources.GetObject("NewWPANToolStrip.Image"), System.Drawing.Image)
        Me.NewWPANToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewWPANToolStrip.Name = "NewWPANToolStrip"
        Me.NewWPANToolStrip.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.NewWPANToolStrip.Size = New System.Drawing.Size(263, 32)
        Me.NewWPANToolStrip.Text = "Nuovo Archivio WP-AN"
        '
        'OpenToolStrip
        '
        Me.OpenToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStrip.Image = CType(resources.GetObject("OpenToolStrip.Image"), System.Drawing.Image)
        Me.OpenToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpenToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStrip.Name = "OpenToolStrip"
        Me.OpenToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStrip.Text = "Apri Archivio"
        '
        'SaveToolStrip
        '
        Me.SaveToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStrip.Enabled = False
        Me.SaveToolStrip.Image = CType(resources.GetObject("SaveToolStrip.Image"), System.Drawing.Image)
        Me.SaveToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStrip.Name = "SaveToolStrip"
        Me.SaveToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStrip.Text = "Salva"
        '
        'UndoToolStrip
        '
        Me.UndoToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoToolStrip.Enabled = False
        Me.UndoToolStrip.Image = CType(resources.GetObject("UndoToolStrip.Image"), System.Drawing.Image)
        Me.UndoToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UndoToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoToolStrip.Name = "UndoToolStrip"
        Me.UndoToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.UndoToolStrip.Text = "Annulla Modifiche"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStrip
        '
        Me.CutToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStrip.Image = CType(resources.GetObject("CutToolStrip.Image"), System.Drawing.Image)
        Me.CutToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CutToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStrip.Name = "CutToolStrip"
        Me.CutToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStrip.Text = "Taglia"
        '
        'CopyToolStrip
        '
        Me.CopyToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStrip.Image = CType(resources.GetObject("CopyToolStrip.Image"), System.Drawing.Image)
        Me.CopyToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CopyToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStrip.Name = "CopyToolStrip"
        Me.CopyToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStrip.Text = "Copia"
        '
        'PasteToolStrip
        '
        Me.PasteToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStrip.Image = CType(resources.GetObject("PasteToolStrip.Image"), System.Drawing.Image)
        Me.PasteToolStrip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PasteToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStrip.Name = "PasteToolStrip"
        Me.PasteToolStrip.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStrip.Text = "Incolla"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ScaleToolStrip
        '
        Me.ScaleToolStrip.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ScaleToolStrip.BackColor = System.Drawing.Color.DarkGray
        Me.ScaleToolStrip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScaleToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaleToolStrip.ForeColor = System.Drawing.Color.White
        Me.ScaleToolStrip.Items.AddRange(New Object() {"Bilancia 1", "Bilancia 2", "Bilancia 3", "Bilancia 4", "Bilancia Confezionamento"})
        Me.ScaleToolStrip.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.ScaleToolStrip.Name = "ScaleToolStrip"
        Me.ScaleToolStrip.Size = New System.Drawing.Size(160, 22)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripLabel1.Text = "Periferica :"
        '
        'ReadToolStrip
        '
        Me.ReadToolStrip.AutoSize = False
        Me.ReadToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ReadToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadRecordToolStrip, Me.ToolStripSeparator3, Me.ReadProductsToolStrip, Me.ReadCustomersToolStrip, Me.ReadCategoriesToolStrip, Me.ReadFreetextToolStrip, Me.ToolStripSeparator4, Me.ReadAllToolStrip})
        Me.ReadToolStrip.Image = CType(resources.GetObject("ReadToolStrip.Image"), System.Drawing.Image)
        Me.ReadToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadToolStrip.Name = "ReadToolStrip"
        Me.ReadToolStrip.ShowDropDownArrow = False
        Me.ReadToolStrip.Size = New System.Drawing.Size(24, 22)
        Me.ReadToolStrip.Text = "Importazione..."
        '
        'ReadRecordToolStrip
        '
        Me.ReadRecordToolStrip.Image = CType(resources.GetObject("ReadRecordToolStrip.Image"), System.Drawing.Image)
        Me.ReadRecordToolStrip.Name = "ReadRecordToolStrip"
        Me.ReadRecordToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadRecordToolStrip.Text = "Importa"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(224, 6)
        '
        'ReadProductsToolStrip
        '
        Me.ReadProductsToolStrip.Image = CType(resources.GetObject("ReadProductsToolStrip.Image"), System.Drawing.Image)
        Me.ReadProductsToolStrip.Name = "ReadProductsToolStrip"
        Me.ReadProductsToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadProductsToolStrip.Text = "Importa Archivio Prodotti"
        '
        'ReadCustomersToolStrip
        '
        Me.ReadCustomersToolStrip.Image = CType(resources.GetObject("ReadCustomersToolStrip.Image"), System.Drawing.Image)
        Me.ReadCustomersToolStrip.Name = "ReadCustomersToolStrip"
        Me.ReadCustomersToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadCustomersToolStrip.Text = "Importa Archivio Clienti"
        '
        'ReadCategoriesToolStrip
        '
        Me.ReadCategoriesToolStrip.Image = CType(resources.GetObject("ReadCategoriesToolStrip.Image"), System.Drawing.Image)
        Me.ReadCategoriesToolStrip.Name = "ReadCategoriesToolStrip"
        Me.ReadCategoriesToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadCategoriesToolStrip.Text = "Importa Archivio Categorie"
        '
        'ReadFreetextToolStrip
        '
        Me.ReadFreetextToolStrip.Image = CType(resources.GetObject("ReadFreetextToolStrip.Image"), System.Drawing.Image)
        Me.ReadFreetextToolStrip.Name = "ReadFreetextToolStrip"
        Me.ReadFreetextToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadFreetextToolStrip.Text = "Importa Testi Liberi"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(224, 6)
        '
        'ReadAllToolStrip
        '
        Me.ReadAllToolStrip.Image = CType(resources.GetObject("ReadAllToolStrip.Image"), System.Drawing.Image)
        Me.ReadAllToolStrip.Name = "ReadAllToolStrip"
        Me.ReadAllToolStrip.Size = New System.Drawing.Size(227, 32)
        Me.ReadAllToolStrip.Text = "Importa Tutto"
        '
        'WriteToolStrip
        '
        Me.WriteToolStrip.AutoSize = False
        Me.WriteToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WriteToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WriteRecordToolStrip, Me.ToolStripSeparator1, Me.WriteProductsToolStrip, Me.WriteCustomersToolStrip, Me.WriteCategoriesToolStrip, Me.WriteFreetextToolStrip, Me.ToolStripSeparator5, Me.WriteAllToolStrip})
        Me.WriteToolStrip.Image = CType(resources.GetObject("WriteToolStrip.Image"), System.Drawing.Image)
        Me.WriteToolStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WriteToolStrip.Name = "WriteToolStrip"
        Me.WriteToolStrip.ShowDropDownArrow = False
        Me.WriteToolStrip.Size = New System.Drawing.Size(24, 22)
        Me.WriteToolStrip.Text = "Trasmissione..."
        '
        'WriteRecordToolStrip
        '
        Me.WriteRecordToolStrip.Image = CType(resources.GetObject("WriteRecordToolStrip.Image"), System.Drawing.Image)
        Me.WriteRecordToolStrip.Name = "WriteRecordToolStrip"
        Me.WriteRecordToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteRecordToolStrip.Text = "Trasmetti"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'WriteProductsToolStrip
        '
        Me.WriteProductsToolStrip.Image = CType(resources.GetObject("WriteProductsToolStrip.Image"), System.Drawing.Image)
        Me.WriteProductsToolStrip.Name = "WriteProductsToolStrip"
        Me.WriteProductsToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteProductsToolStrip.Text = "Trasmetti Archivio Prodotti"
        '
        'WriteCustomersToolStrip
        '
        Me.WriteCustomersToolStrip.Image = CType(resources.GetObject("WriteCustomersToolStrip.Image"), System.Drawing.Image)
        Me.WriteCustomersToolStrip.Name = "WriteCustomersToolStrip"
        Me.WriteCustomersToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteCustomersToolStrip.Text = "Trasmetti Archivio Clienti"
        '
        'WriteCategoriesToolStrip
        '
        Me.WriteCategoriesToolStrip.Image = CType(resources.GetObject("WriteCategoriesToolStrip.Image"), System.Drawing.Image)
        Me.WriteCategoriesToolStrip.Name = "WriteCategoriesToolStrip"
        Me.WriteCategoriesToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteCategoriesToolStrip.Text = "Trasmetti Archivio Categorie"
        '
        'WriteFreetextToolStrip
        '
        Me.WriteFreetextToolStrip.Image = CType(resources.GetObject("WriteFreetextToolStrip.Image"), System.Drawing.Image)
        Me.WriteFreetextToolStrip.Name = "WriteFreetextToolStrip"
        Me.WriteFreetextToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteFreetextToolStrip.Text = "Trasmetti Testi Liberi"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(230, 6)
        '
        'WriteAllToolStrip
        '
        Me.WriteAllToolStrip.Image = CType(resources.GetObject("WriteAllToolStrip.Image"), System.Drawing.Image)
        Me.WriteAllToolStrip.Name = "WriteAllToolStrip"
        Me.WriteAllToolStrip.Size = New System.Drawing.Size(233, 32)
        Me.WriteAllToolStrip.Text = "Trasmetti Tutto"
        '
        'PnlMain
        '
        Me.PnlMain.Controls.Add(Me.PnlConnectionStatus)
        Me.PnlMain.Controls.Add(Me.TlpButtons)
        Me.PnlMain.Controls.Add(Me.GrbProducts)
        Me.PnlMain.Controls.Add(Me.GrbCustomers)
        Me.PnlMain.Controls.Add(Me.GrbCategories)
        Me.PnlMain.Controls.Add(Me.GrbFreetext)
        Me.PnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMain.Location = New System.Drawing.Point(10, 44)
        Me.PnlMain.Margin = New System.Windows.Forms.Padding(10, 6, 10, 10)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(772, 495)
        Me.PnlMain.TabIndex = 7
        '
        'PnlConnectionStatus
        '
        Me.PnlConnectionStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlConnectionStatus.Controls.Add(Me.LblConnectionStatus)
        Me.PnlConnectionStatus.Controls.Add(Me.PicConnectionStatus)
        Me.PnlConnectionStatus.Location = New System.Drawing.Point(550, 1)
        Me.PnlConnectionStatus.Name = "PnlConnectionStatus"
        Me.PnlConnectionStatus.Size = New System.Drawing.Size(214, 32)
        Me.PnlConnectionStatus.TabIndex = 6
        '
        'LblConnectionStatus
        '
        Me.LblConnectionStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblConnectionStatus.AutoEllipsis = True
        Me.LblConnectionStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConnectionStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblConnectionStatus.Location = New System.Drawing.Point(3, 4)
        Me.LblConnectionStatus.Name = "LblConnectionStatus"
        Me.LblConnectionStatus.Size = New System.Drawing.Size(173, 20)
        Me.LblConnectionStatus.TabIndex = 1
        Me.LblConnectionStatus.Text = "Ricerca periferica in corso..."
        Me.LblConnectionStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PicConnectionStatus
        '
        Me.PicConnectionStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicConnectionStatus.Image = My.Resources.Resources.ReelGray
        Me.PicConnectionStatus.Location = New System.Drawing.Point(182, 0)
        Me.PicConnectionStatus.Name = "PicConnectionStatus"
        Me.PicConnectionStatus.Size = New System.Drawing.Size(32, 32)
        Me.PicConnectionStatus.TabIndex = 0
        Me.PicConnectionStatus.TabStop = False
        '
        'TlpButtons
        '
        Me.TlpButtons.ColumnCount = 4
        Me.TlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpButtons.Controls.Add(Me.PnlFreetextButton, 3, 0)
        Me.TlpButtons.Controls.Add(Me.PnlCategoriesButton, 2, 0)
        Me.TlpButtons.Controls.Add(Me.PnlCustomersButton, 1, 0)
        Me.TlpButtons.Controls.Add(Me.PnlProductsButton, 0, 0)
        Me.TlpButtons.Location = New System.Drawing.Point(0, 0)
        Me.TlpButtons.Name = "TlpButtons"
        Me.TlpButtons.RowCount = 1
        Me.TlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpButtons.Size = New System.Drawing.Size(548, 34)
        Me.TlpButtons.TabIndex = 8
        '
        'PnlFreetextButton
        '
        Me.PnlFreetextButton.Controls.Add(Me.GrbFreetextButton)
        Me.PnlFreetextButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFreetextButton.Location = New System.Drawing.Point(411, 0)
        Me.PnlFreetextButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlFreetextButton.Name = "PnlFreetextButton"
        Me.PnlFreetextButton.Size = New System.Drawing.Size(137, 34)
        Me.PnlFreetextButton.TabIndex = 3
        '
        'GrbFreetextButton
        '
        Me.GrbFreetextButton.BackColor = System.Drawing.Color.DimGray
        Me.GrbFreetextButton.Controls.Add(Me.LblFreetextButton)
        Me.GrbFreetextButton.ForeColor = System.Drawing.Color.White
        Me.GrbFreetextButton.Location = New System.Drawing.Point(2, -5)
        Me.GrbFreetextButton.Name = "GrbFreetextButton"
        Me.GrbFreetextButton.Size = New System.Drawing.Size(126, 37)
        Me.GrbFreetextButton.TabIndex = 3
        Me.GrbFreetextButton.TabStop = False
        '
        'LblFreetextButton
        '
        Me.LblFreetextButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblFreetextButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFreetextButton.ForeColor = System.Drawing.Color.White
        Me.LblFreetextButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblFreetextButton.ImageIndex = 0
        Me.LblFreetextButton.ImageList = Me.ImageListButtons
        Me.LblFreetextButton.Location = New System.Drawing.Point(3, 9)
        Me.LblFreetextButton.Name = "LblFreetextButton"
        Me.LblFreetextButton.Size = New System.Drawing.Size(120, 25)
        Me.LblFreetextButton.TabIndex = 3
        Me.LblFreetextButton.Text = "TESTI LIBERI"
        Me.LblFreetextButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageListButtons
        '
        Me.ImageListButtons.ImageStream = CType(resources.GetObject("ImageListButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListButtons.Images.SetKeyName(0, "Vuota16x16.png")
        Me.ImageListButtons.Images.SetKeyName(1, "premium.png")
        Me.ImageListButtons.Images.SetKeyName(2, "customers.png")
        Me.ImageListButtons.Images.SetKeyName(3, "category.png")
        Me.ImageListButtons.Images.SetKeyName(4, "communication.png")
        '
        'PnlCategoriesButton
        '
        Me.PnlCategoriesButton.Controls.Add(Me.GrbCategoriesButton)
        Me.PnlCategoriesButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCategoriesButton.Location = New System.Drawing.Point(274, 0)
        Me.PnlCategoriesButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCategoriesButton.Name = "PnlCategoriesButton"
        Me.PnlCategoriesButton.Size = New System.Drawing.Size(137, 34)
        Me.PnlCategoriesButton.TabIndex = 2
        '
        'GrbCategoriesButton
        '
        Me.GrbCategoriesButton.BackColor = System.Drawing.Color.DimGray
        Me.GrbCategoriesButton.Controls.Add(Me.LblCategoriesButton)
        Me.GrbCategoriesButton.ForeColor = System.Drawing.Color.White
        Me.GrbCategoriesButton.Location = New System.Drawing.Point(2, -5)
        Me.GrbCategoriesButton.Name = "GrbCategoriesButton"
        Me.GrbCategoriesButton.Size = New System.Drawing.Size(126, 37)
        Me.GrbCategoriesButton.TabIndex = 2
        Me.GrbCategoriesButton.TabStop = False
        '
        'LblCategoriesButton
        '
        Me.LblCategoriesButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCategoriesButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCategoriesButton.ForeColor = System.Drawing.Color.White
        Me.LblCategoriesButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCategoriesButton.ImageIndex = 0
        Me.LblCategoriesButton.ImageList = Me.ImageListButtons
        Me.LblCategoriesButton.Location = New System.Drawing.Point(3, 9)
        Me.LblCategoriesButton.Name = "LblCategoriesButton"
        Me.LblCategoriesButton.Size = New System.Drawing.Size(120, 25)
        Me.LblCategoriesButton.TabIndex = 2
        Me.LblCategoriesButton.Text = "CATEGORIE"
        Me.LblCategoriesButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlCustomersButton
        '
        Me.PnlCustomersButton.Controls.Add(Me.GrbCustomersButton)
        Me.PnlCustomersButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCustomersButton.Location = New System.Drawing.Point(137, 0)
        Me.PnlCustomersButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCustomersButton.Name = "PnlCustomersButton"
        Me.PnlCustomersButton.Size = New System.Drawing.Size(137, 34)
        Me.PnlCustomersButton.TabIndex = 1
        '
        'GrbCustomersButton
        '
        Me.GrbCustomersButton.BackColor = System.Drawing.Color.DimGray
        Me.GrbCustomersButton.Controls.Add(Me.LblCustomersButton)
        Me.GrbCustomersButton.ForeColor = System.Drawing.Color.White
        Me.GrbCustomersButton.Location = New System.Drawing.Point(2, -5)
        Me.GrbCustomersButton.Name = "GrbCustomersButton"
        Me.GrbCustomersButton.Size = New System.Drawing.Size(126, 37)
        Me.GrbCustomersButton.TabIndex = 1
        Me.GrbCustomersButton.TabStop = False
        '
        'LblCustomersButton
        '
        Me.LblCustomersButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCustomersButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustomersButton.ForeColor = System.Drawing.Color.White
        Me.LblCustomersButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCustomersButton.ImageIndex = 0
        Me.LblCustomersButton.ImageList = Me.ImageListButtons
        Me.LblCustomersButton.Location = New System.Drawing.Point(3, 9)
        Me.LblCustomersButton.Name = "LblCustomersButton"
        Me.LblCustomersButton.Size = New System.Drawing.Size(120, 25)
        Me.LblCustomersButton.TabIndex = 1
        Me.LblCustomersButton.Text = "CLIENTI"
        Me.LblCustomersButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlProductsButton
        '
        Me.PnlProductsButton.Controls.Add(Me.GrbProductsButton)
        Me.PnlProductsButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlProductsButton.Location = New System.Drawing.Point(0, 0)
        Me.PnlProductsButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlProductsButton.Name = "PnlProductsButton"
        Me.PnlProductsButton.Size = New System.Drawing.Size(137, 34)
        Me.PnlProductsButton.TabIndex = 0
        '
        'GrbProductsButton
        '
        Me.GrbProductsButton.BackColor = System.Drawing.Color.DimGray
        Me.GrbProductsButton.Controls.Add(Me.LblProductsButton)
        Me.GrbProductsButton.ForeColor = System.Drawing.Color.White
        Me.GrbProductsButton.Location = New System.Drawing.Point(2, -5)
        Me.GrbProductsButton.Name = "GrbProductsButton"
        Me.GrbProductsButton.Size = New System.Drawing.Size(126, 37)
        Me.GrbProductsButton.TabIndex = 0
        Me.GrbProductsButton.TabStop = False
        '
        'LblProductsButton
        '
        Me.LblProductsButton.BackColor = System.Drawing.Color.DarkGray
        Me.LblProductsButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblProductsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProductsButton.ForeColor = System.Drawing.Color.White
        Me.LblProductsButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProductsButton.ImageIndex = 1
        Me.LblProductsButton.ImageList = Me.ImageListButtons
        Me.LblProductsButton.Location = New System.Drawing.Point(3, 9)
        Me.LblProductsButton.Name = "LblProductsButton"
        Me.LblProductsButton.Size = New System.Drawing.Size(120, 25)
        Me.LblProductsButton.TabIndex = 0
        Me.LblProductsButton.Text = "PRODOTTI"
        Me.LblProductsButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrbProducts
        '
        Me.GrbProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbProducts.Controls.Add(Me.TlpProducts)
        Me.GrbProducts.Location = New System.Drawing.Point(2, 35)
        Me.GrbProducts.Name = "GrbProducts"
        Me.GrbProducts.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GrbProducts.Size = New System.Drawing.Size(768, 458)
        Me.GrbProducts.TabIndex = 3
        Me.GrbProducts.TabStop = False
        '
        'TlpProducts
        '
        Me.TlpProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpProducts.BackColor = System.Drawing.Color.DarkGray
        Me.TlpProducts.ColumnCount = 1
        Me.TlpProducts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpProducts.Controls.Add(Me.DataGridProducts, 0, 1)
        Me.TlpProducts.Controls.Add(Me.PnlProductsNavigator, 0, 0)
        Me.TlpProducts.Location = New System.Drawing.Point(3, 9)
        Me.TlpProducts.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpProducts.Name = "TlpProducts"
        Me.TlpProducts.RowCount = 2
        Me.TlpProducts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpProducts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpProducts.Size = New System.Drawing.Size(762, 446)
        Me.TlpProducts.TabIndex = 0
        '
        'DataGridProducts
        '
        Me.DataGridProducts.AllowUserToAddRows = False
        Me.DataGridProducts.AllowUserToDeleteRows = False
        Me.DataGridProducts.AllowUserToResizeRows = False
        Me.DataGridProducts.AutoGenerateColumns = False
        Me.DataGridProducts.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGridProducts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridProducts.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.DataGridProducts.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridProducts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridProducts.ColumnHeadersHeight = 25
        Me.DataGridProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridProducts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnProductId, Me.ColumnProductCode, Me.ColumnProductName, Me.ColumnProductTare, Me.ColumnProductPrice, Me.ColumnProductExpiry, Me.ColumnProductPerUnit, Me.ColumnProductUnitWeight, Me.ColumnProductEan, Me.ColumnProductPrintFormat, Me.ColumnProductCategoryId, Me.ColumnProductCategoryIdName, Me.ColumnProductCustomerId, Me.ColumnProductCustomerIdName, Me.ColumnProductDescriptions})
        Me.DataGridProducts.ContextMenuStrip = Me.DataGridContextMenu
        Me.DataGridProducts.DataSource = Me.ProductsBindingSource
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer))
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridProducts.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridProducts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridProducts.EnableHeadersVisualStyles = False
        Me.DataGridProducts.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridProducts.Location = New System.Drawing.Point(2, 26)
        Me.DataGridProducts.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridProducts.Name = "DataGridProducts"
        Me.DataGridProducts.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridProducts.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridProducts.RowHeadersWidth = 25
        Me.DataGridProducts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridProducts.Size = New System.Drawing.Size(758, 418)
        Me.DataGridProducts.TabIndex = 3
        '
        'ColumnProductId
        '
        Me.ColumnProductId.DataPropertyName = "ID"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "000"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.ColumnProductId.DefaultCellStyle = DataGridViewCellStyle26
        Me.ColumnProductId.Frozen = True
        Me.ColumnProductId.HeaderText = "No."
        Me.ColumnProductId.MaxInputLength = 3
        Me.ColumnProductId.MinimumWidth = 20
        Me.ColumnProductId.Name = "ColumnProductId"
        Me.ColumnProductId.ReadOnly = True
        Me.ColumnProductId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnProductId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductId.Width = 40
        '
        'ColumnProductCode
        '
        Me.ColumnProductCode.DataPropertyName = "Code"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCode.DefaultCellStyle = DataGridViewCellStyle27
        Me.ColumnProductCode.HeaderText = "Codice"
        Me.ColumnProductCode.MaxInputLength = 12
        Me.ColumnProductCode.MinimumWidth = 80
        Me.ColumnProductCode.Name = "ColumnProductCode"
        Me.ColumnProductCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductCode.ToolTipText = "Codice prodotto"
        Me.ColumnProductCode.Width = 80
        '
        'ColumnProductName
        '
        Me.ColumnProductName.DataPropertyName = "Name"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ColumnProductName.DefaultCellStyle = DataGridViewCellStyle28
        Me.ColumnProductName.HeaderText = "Nome"
        Me.ColumnProductName.MaxInputLength = 36
        Me.ColumnProductName.MinimumWidth = 140
        Me.ColumnProductName.Name = "ColumnProductName"
        Me.ColumnProductName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductName.ToolTipText = "Nome prodotto"
        Me.ColumnProductName.Width = 140
        '
        'ColumnProductTare
        '
        Me.ColumnProductTare.DataPropertyName = "Tare"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N3"
        DataGridViewCellStyle29.NullValue = "0,000"
        Me.ColumnProductTare.DefaultCellStyle = DataGridViewCellStyle29
        Me.ColumnProductTare.HeaderText = "Tara"
        Me.ColumnProductTare.MaxInputLength = 7
        Me.ColumnProductTare.MinimumWidth = 60
        Me.ColumnProductTare.Name = "ColumnProductTare"
        Me.ColumnProductTare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductTare.ToolTipText = "Tara associata"
        Me.ColumnProductTare.Width = 60
        '
        'ColumnProductPrice
        '
        Me.ColumnProductPrice.DataPropertyName = "Price"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0,00"
        Me.ColumnProductPrice.DefaultCellStyle = DataGridViewCellStyle30
        Me.ColumnProductPrice.HeaderText = "Prezzo"
        Me.ColumnProductPrice.MaxInputLength = 6
        Me.ColumnProductPrice.MinimumWidth = 60
        Me.ColumnProductPrice.Name = "ColumnProductPrice"
        Me.ColumnProductPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductPrice.ToolTipText = "Prezzo prodotto"
        Me.ColumnProductPrice.Width = 60
        '
        'ColumnProductExpiry
        '
        Me.ColumnProductExpiry.DataPropertyName = "Expiry"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0"
        Me.ColumnProductExpiry.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColumnProductExpiry.HeaderText = "Scadenza"
        Me.ColumnProductExpiry.MaxInputLength = 4
        Me.ColumnProductExpiry.MinimumWidth = 60
        Me.ColumnProductExpiry.Name = "ColumnProductExpiry"
        Me.ColumnProductExpiry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductExpiry.ToolTipText = "Giorni validità prodotto"
        Me.ColumnProductExpiry.Width = 60
        '
        'ColumnProductPerUnit
        '
        Me.ColumnProductPerUnit.DataPropertyName = "PerUnit"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductPerUnit.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColumnProductPerUnit.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductPerUnit.HeaderText = "Tipo"
        Me.ColumnProductPerUnit.Items.AddRange(New Object() {"Peso", "Corpo"})
        Me.ColumnProductPerUnit.MaxDropDownItems = 2
        Me.ColumnProductPerUnit.MinimumWidth = 60
        Me.ColumnProductPerUnit.Name = "ColumnProductPerUnit"
        Me.ColumnProductPerUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductPerUnit.ToolTipText = "Tipo di vendita a peso o a corpo"
        Me.ColumnProductPerUnit.Width = 60
        '
        'ColumnProductUnitWeight
        '
        Me.ColumnProductUnitWeight.DataPropertyName = "UnitWeight"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N3"
        Me.ColumnProductUnitWeight.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColumnProductUnitWeight.HeaderText = "Netto ( e )"
        Me.ColumnProductUnitWeight.MaxInputLength = 7
        Me.ColumnProductUnitWeight.MinimumWidth = 60
        Me.ColumnProductUnitWeight.Name = "ColumnProductUnitWeight"
        Me.ColumnProductUnitWeight.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductUnitWeight.ToolTipText = "Peso nominale per vendita a corpo"
        Me.ColumnProductUnitWeight.Width = 60
        '
        'ColumnProductEan
        '
        Me.ColumnProductEan.DataPropertyName = "Ean"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "000000"
        Me.ColumnProductEan.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnProductEan.HeaderText = "Codice EAN"
        Me.ColumnProductEan.MaxInputLength = 6
        Me.ColumnProductEan.MinimumWidth = 90
        Me.ColumnProductEan.Name = "ColumnProductEan"
        Me.ColumnProductEan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductEan.ToolTipText = "Codice per barcode EAN-13"
        Me.ColumnProductEan.Width = 90
        '
        'ColumnProductPrintFormat
        '
        Me.ColumnProductPrintFormat.DataPropertyName = "PrintFormat"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductPrintFormat.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColumnProductPrintFormat.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductPrintFormat.HeaderText = "Stampa"
        Me.ColumnProductPrintFormat.Items.AddRange(New Object() {"Std", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ColumnProductPrintFormat.MaxDropDownItems = 10
        Me.ColumnProductPrintFormat.MinimumWidth = 50
        Me.ColumnProductPrintFormat.Name = "ColumnProductPrintFormat"
        Me.ColumnProductPrintFormat.ToolTipText = "Numero formato stampa associato"
        Me.ColumnProductPrintFormat.Width = 50
        '
        'ColumnProductCategoryId
        '
        Me.ColumnProductCategoryId.DataPropertyName = "CategoryId"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "000"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.ColumnProductCategoryId.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColumnProductCategoryId.HeaderText = "N°"
        Me.ColumnProductCategoryId.MaxInputLength = 2
        Me.ColumnProductCategoryId.MinimumWidth = 20
        Me.ColumnProductCategoryId.Name = "ColumnProductCategoryId"
        Me.ColumnProductCategoryId.ReadOnly = True
        Me.ColumnProductCategoryId.ToolTipText = "Numero categoria prodotto"
        Me.ColumnProductCategoryId.Width = 30
        '
        'ColumnProductCategoryIdName
        '
        Me.ColumnProductCategoryIdName.DataPropertyName = "CategoryId"
        Me.ColumnProductCategoryIdName.DataSource = Me.CategoriesBindingSourceFiltName
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCategoryIdName.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColumnProductCategoryIdName.DisplayMember = "Name"
        Me.ColumnProductCategoryIdName.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductCategoryIdName.HeaderText = "Categoria"
        Me.ColumnProductCategoryIdName.MaxDropDownItems = 20
        Me.ColumnProductCategoryIdName.MinimumWidth = 140
        Me.ColumnProductCategoryIdName.Name = "ColumnProductCategoryIdName"
        Me.ColumnProductCategoryIdName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductCategoryIdName.ToolTipText = "Categoria prodotto"
        Me.ColumnProductCategoryIdName.ValueMember = "ID"
        Me.ColumnProductCategoryIdName.Width = 140
        '
        'CategoriesBindingSourceFiltName
        '
        Me.CategoriesBindingSourceFiltName.DataMember = "Categories"
        Me.CategoriesBindingSourceFiltName.DataSource = Me.DataSetArchive
        Me.CategoriesBindingSourceFiltName.Filter = "Name <> ''"
        '
        'DataSetArchive
        '
        Me.DataSetArchive.DataSetName = "DataSetLA688"
        Me.DataSetArchive.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnProductCustomerId
        '
        Me.ColumnProductCustomerId.DataPropertyName = "CustomerId"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "000"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.ColumnProductCustomerId.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColumnProductCustomerId.HeaderText = "N°"
        Me.ColumnProductCustomerId.MaxInputLength = 3
        Me.ColumnProductCustomerId.MinimumWidth = 20
        Me.ColumnProductCustomerId.Name = "ColumnProductCustomerId"
        Me.ColumnProductCustomerId.ReadOnly = True
        Me.ColumnProductCustomerId.ToolTipText = "Numero cliente associato al prodotto"
        Me.ColumnProductCustomerId.Width = 30
        '
        'ColumnProductCustomerIdName
        '
        Me.ColumnProductCustomerIdName.DataPropertyName = "CustomerId"
        Me.ColumnProductCustomerIdName.DataSource = Me.CustomersBindingSourceFiltName
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCustomerIdName.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColumnProductCustomerIdName.DisplayMember = "Name"
        Me.ColumnProductCustomerIdName.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductCustomerIdName.HeaderText = "Cliente Associato"
        Me.ColumnProductCustomerIdName.MaxDropDownItems = 20
        Me.ColumnProductCustomerIdName.MinimumWidth = 140
        Me.ColumnProductCustomerIdName.Name = "ColumnProductCustomerIdName"
        Me.ColumnProductCustomerIdName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductCustomerIdName.ToolTipText = "Cliente associato al prodotto"
        Me.ColumnProductCustomerIdName.ValueMember = "ID"
        Me.ColumnProductCustomerIdName.Width = 140
        '
        'CustomersBindingSourceFiltName
        '
        Me.CustomersBindingSourceFiltName.DataMember = "Customers"
        Me.CustomersBindingSourceFiltName.DataSource = Me.DataSetArchive
        Me.CustomersBindingSourceFiltName.Filter = "Name <> ''"
        '
        'ColumnProductDescriptions
        '
        Me.ColumnProductDescriptions.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductDescriptions.DataPropertyName = "Descriptions"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnProductDescriptions.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColumnProductDescriptions.HeaderText = "Descrizioni"
        Me.ColumnProductDescriptions.MaxInputLength = 750
        Me.ColumnProductDescriptions.MinimumWidth = 140
        Me.ColumnProductDescriptions.Name = "ColumnProductDescriptions"
        Me.ColumnProductDescriptions.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductDescriptions.ToolTipText = "Descrizioni aggiuntive prodotto"
        '
        'ProductsBindingSource
        '
        Me.ProductsBindingSource.DataMember = "Products"
        Me.ProductsBindingSource.DataSource = Me.DataSetArchive
        Me.ProductsBindingSource.Filter = "ID > 0"
        '
        'PnlProductsNavigator
        '
        Me.PnlProductsNavigator.BackColor = System.Drawing.Color.DarkGray
        Me.PnlProductsNavigator.Controls.Add(Me.LblDescriptionsEnabled)
        Me.PnlProductsNavigator.Controls.Add(Me.BtnSearchProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.TxbIdProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.BtnDownProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.BtnUpProduct)
        Me.PnlProductsNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlProductsNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlProductsNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlProductsNavigator.Name = "PnlProductsNavigator"
        Me.PnlProductsNavigator.Size = New System.Drawing.Size(762, 25)
        Me.PnlProductsNavigator.TabIndex = 10
        '
        'LblDescriptionsEnabled
        '
        Me.LblDescriptionsEnabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDescriptionsEnabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDescriptionsEnabled.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescriptionsEnabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LblDescriptionsEnabled.Location = New System.Drawing.Point(514, 4)
        Me.LblDescriptionsEnabled.Name = "LblDescriptionsEnabled"
        Me.LblDescriptionsEnabled.Size = New System.Drawing.Size(205, 19)
        Me.LblDescriptionsEnabled.TabIndex = 4
        Me.LblDescriptionsEnabled.Text = "Abilita Descrizioni Aggiuntive"
        Me.LblDescriptionsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSearchProduct
        '
        Me.BtnSearchProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearchProduct.BackgroundImage = My.Resources.Resources.WhiteSearchButton_normal
        Me.BtnSearchProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSearchProduct.Location = New System.Drawing.Point(729, 1)
        Me.BtnSearchProduct.Name = "BtnSearchProduct"
        Me.BtnSearchProduct.Size = New System.Drawing.Size(23, 23)
        Me.BtnSearchProduct.TabIndex = 3
        '
        'TxbIdProduct
        '
        Me.TxbIdProduct.BackColor = System.Drawing.Color.DarkGray
        Me.TxbIdProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdProduct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdProduct.ForeColor = System.Drawing.Color.White
        Me.TxbIdProduct.Location = New System.Drawing.Point(29, 5)
        Me.TxbIdProduct.MaxLength = 3
        Me.TxbIdProduct.Name = "TxbIdProduct"
        Me.TxbIdProduct.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdProduct.TabIndex = 1
        Me.TxbIdProduct.Text = "001"
        Me.TxbIdProduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownProduct
        '
        Me.BtnDownProduct.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownProduct.Location = New System.Drawing.Point(64, 1)
        Me.BtnDownProduct.Name = "BtnDownProduct"
        Me.BtnDownProduct.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownProduct.TabIndex = 2
        '
        'BtnUpProduct
        '
        Me.BtnUpProduct.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpProduct.Location = New System.Drawing.Point(3, 1)
        Me.BtnUpProduct.Name = "BtnUpProduct"
        Me.BtnUpProduct.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpProduct.TabIndex = 0
        '
        'GrbCustomers
        '
        Me.GrbCustomers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbCustomers.Controls.Add(Me.TlpCustomers)
        Me.GrbCustomers.Location = New System.Drawing.Point(2, 35)
        Me.GrbCustomers.Name = "GrbCustomers"
        Me.GrbCustomers.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GrbCustomers.Size = New System.Drawing.Size(768, 458)
        Me.GrbCustomers.TabIndex = 4
        Me.GrbCustomers.TabStop = False
        Me.GrbCustomers.Visible = False
        '
        'TlpCustomers
        '
        Me.TlpCustomers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpCustomers.BackColor = System.Drawing.Color.DarkGray
        Me.TlpCustomers.ColumnCount = 1
        Me.TlpCustomers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCustomers.Controls.Add(Me.DataGridCustomers, 0, 1)
        Me.TlpCustomers.Controls.Add(Me.PnlCustomersNavigator, 0, 0)
        Me.TlpCustomers.Location = New System.Drawing.Point(3, 9)
        Me.TlpCustomers.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpCustomers.Name = "TlpCustomers"
        Me.TlpCustomers.RowCount = 2
        Me.TlpCustomers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpCustomers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCustomers.Size = New System.Drawing.Size(762, 446)
        Me.TlpCustomers.TabIndex = 1
        '
        'DataGridCustomers
        '
        Me.DataGridCustomers.AllowUserToAddRows = False
        Me.DataGridCustomers.AllowUserToDeleteRows = False
        Me.DataGridCustomers.AllowUserToResizeRows = False
        Me.DataGridCustomers.AutoGenerateColumns = False
        Me.DataGridCustomers.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGridCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridCustomers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCustomers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridCustomers.ColumnHeadersHeight = 25
        Me.DataGridCustomers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridCustomers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCustomerId, Me.ColumnCustomerCode, Me.ColumnCustomerName, Me.ColumnCustomerAddress, Me.ColumnCustomerCity, Me.ColumnCustomerIva})
        Me.DataGridCustomers.ContextMenuStrip = Me.DataGridContextMenu
        Me.DataGridCustomers.DataSource = Me.CustomersBindingSource
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(176, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.SeaGreen
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridCustomers.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridCustomers.EnableHeadersVisualStyles = False
        Me.DataGridCustomers.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridCustomers.Location = New System.Drawing.Point(2, 26)
        Me.DataGridCustomers.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridCustomers.Name = "DataGridCustomers"
        Me.DataGridCustomers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(176, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.SeaGreen
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCustomers.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridCustomers.RowHeadersWidth = 25
        Me.DataGridCustomers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCustomers.Size = New System.Drawing.Size(758, 418)
        Me.DataGridCustomers.TabIndex = 10
        '
        'ColumnCustomerId
        '
        Me.ColumnCustomerId.DataPropertyName = "ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "000"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ColumnCustomerId.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColumnCustomerId.Frozen = True
        Me.ColumnCustomerId.HeaderText = "No."
        Me.ColumnCustomerId.MaxInputLength = 3
        Me.ColumnCustomerId.Name = "ColumnCustomerId"
        Me.ColumnCustomerId.ReadOnly = True
        Me.ColumnCustomerId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnCustomerId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerId.Width = 40
        '
        'ColumnCustomerCode
        '
        Me.ColumnCustomerCode.DataPropertyName = "Code"
        Me.ColumnCustomerCode.HeaderText = "Codice"
        Me.ColumnCustomerCode.MaxInputLength = 12
        Me.ColumnCustomerCode.MinimumWidth = 80
        Me.ColumnCustomerCode.Name = "ColumnCustomerCode"
        Me.ColumnCustomerCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerCode.ToolTipText = "Codice cliente"
        Me.ColumnCustomerCode.Width = 80
        '
        'ColumnCustomerName
        '
        Me.ColumnCustomerName.DataPropertyName = "Name"
        Me.ColumnCustomerName.HeaderText = "Nome Cliente"
        Me.ColumnCustomerName.MaxInputLength = 36
        Me.ColumnCustomerName.MinimumWidth = 140
        Me.ColumnCustomerName.Name = "ColumnCustomerName"
        Me.ColumnCustomerName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerName.ToolTipText = "Nominativo o descrizione cliente"
        Me.ColumnCustomerName.Width = 160
        '
        'ColumnCustomerAddress
        '
        Me.ColumnCustomerAddress.DataPropertyName = "Address"
        Me.ColumnCustomerAddress.HeaderText = "Indirizzo"
        Me.ColumnCustomerAddress.MaxInputLength = 36
        Me.ColumnCustomerAddress.MinimumWidth = 140
        Me.ColumnCustomerAddress.Name = "ColumnCustomerAddress"
        Me.ColumnCustomerAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerAddress.ToolTipText = "Indirizzo cliente  (Via/P.za, n° civico)"
        Me.ColumnCustomerAddress.Width = 160
        '
        'ColumnCustomerCity
        '
        Me.ColumnCustomerCity.DataPropertyName = "City"
        Me.ColumnCustomerCity.HeaderText = "Città"
        Me.ColumnCustomerCity.MaxInputLength = 24
        Me.ColumnCustomerCity.MinimumWidth = 130
        Me.ColumnCustomerCity.Name = "ColumnCustomerCity"
        Me.ColumnCustomerCity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerCity.ToolTipText = "Citta cliente  (CAP, città, località)"
        Me.ColumnCustomerCity.Width = 150
        '
        'ColumnCustomerIva
        '
        Me.ColumnCustomerIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnCustomerIva.DataPropertyName = "Iva"
        Me.ColumnCustomerIva.HeaderText = "P. Iva/Cod. Fiscale"
        Me.ColumnCustomerIva.MaxInputLength = 16
        Me.ColumnCustomerIva.MinimumWidth = 120
        Me.ColumnCustomerIva.Name = "ColumnCustomerIva"
        Me.ColumnCustomerIva.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerIva.ToolTipText = "Partita IVA o codice fiscale cliente"
        '
        'CustomersBindingSource
        '
        Me.CustomersBindingSource.DataMember = "Customers"
        Me.CustomersBindingSource.DataSource = Me.DataSetArchive
        Me.CustomersBindingSource.Filter = "ID > 0"
        '
        'PnlCustomersNavigator
        '
        Me.PnlCustomersNavigator.BackColor = System.Drawing.Color.DarkGray
        Me.PnlCustomersNavigator.Controls.Add(Me.BtnSearchCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.TxbIdCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.BtnDownCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.BtnUpCustomer)
        Me.PnlCustomersNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCustomersNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlCustomersNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCustomersNavigator.Name = "PnlCustomersNavigator"
        Me.PnlCustomersNavigator.Size = New System.Drawing.Size(762, 25)
        Me.PnlCustomersNavigator.TabIndex = 10
        '
        'BtnSearchCustomer
        '
        Me.BtnSearchCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearchCustomer.BackgroundImage = My.Resources.Resources.WhiteSearchButton_normal
        Me.BtnSearchCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSearchCustomer.Location = New System.Drawing.Point(729, 1)
        Me.BtnSearchCustomer.Name = "BtnSearchCustomer"
        Me.BtnSearchCustomer.Size = New System.Drawing.Size(23, 23)
        Me.BtnSearchCustomer.TabIndex = 4
        '
        'TxbIdCustomer
        '
        Me.TxbIdCustomer.BackColor = System.Drawing.Color.DarkGray
        Me.TxbIdCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdCustomer.ForeColor = System.Drawing.Color.White
        Me.TxbIdCustomer.Location = New System.Drawing.Point(29, 5)
        Me.TxbIdCustomer.MaxLength = 3
        Me.TxbIdCustomer.Name = "TxbIdCustomer"
        Me.TxbIdCustomer.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdCustomer.TabIndex = 2
        Me.TxbIdCustomer.Text = "001"
        Me.TxbIdCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownCustomer
        '
        Me.BtnDownCustomer.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownCustomer.Location = New System.Drawing.Point(64, 1)
        Me.BtnDownCustomer.Name = "BtnDownCustomer"
        Me.BtnDownCustomer.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownCustomer.TabIndex = 1
        '
        'BtnUpCustomer
        '
        Me.BtnUpCustomer.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpCustomer.Location = New System.Drawing.Point(3, 1)
        Me.BtnUpCustomer.Name = "BtnUpCustomer"
        Me.BtnUpCustomer.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpCustomer.TabIndex = 0
        '
        'GrbCategories
        '
        Me.GrbCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbCategories.Controls.Add(Me.TlpCategories)
        Me.GrbCategories.Location = New System.Drawing.Point(2, 35)
        Me.GrbCategories.Name = "GrbCategories"
        Me.GrbCategories.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GrbCategories.Size = New System.Drawing.Size(768, 458)
        Me.GrbCategories.TabIndex = 5
        Me.GrbCategories.TabStop = False
        Me.GrbCategories.Visible = False
        '
        'TlpCategories
        '
        Me.TlpCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpCategories.BackColor = System.Drawing.Color.DarkGray
        Me.TlpCategories.ColumnCount = 1
        Me.TlpCategories.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCategories.Controls.Add(Me.DataGridCategories, 0, 1)
        Me.TlpCategories.Controls.Add(Me.PnlCategoriesNavigator, 0, 0)
        Me.TlpCategories.Location = New System.Drawing.Point(3, 9)
        Me.TlpCategories.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpCategories.Name = "TlpCategories"
        Me.TlpCategories.RowCount = 2
        Me.TlpCategories.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpCategories.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCategories.Size = New System.Drawing.Size(762, 446)
        Me.TlpCategories.TabIndex = 1
        '
        'DataGridCategories
        '
        Me.DataGridCategories.AllowUserToAddRows = False
        Me.DataGridCategories.AllowUserToDeleteRows = False
        Me.DataGridCategories.AllowUserToResizeRows = False
        Me.DataGridCategories.AutoGenerateColumns = False
        Me.DataGridCategories.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGridCategories.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridCategories.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCategories.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridCategories.ColumnHeadersHeight = 25
        Me.DataGridCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridCategories.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCategoryId, Me.ColumnCategoryName})
        Me.DataGridCategories.ContextMenuStrip = Me.DataGridContextMenu
        Me.DataGridCategories.DataSource = Me.CategoriesBindingSource
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(11, Byte), Integer))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Peru
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridCategories.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridCategories.EnableHeadersVisualStyles = False
        Me.DataGridCategories.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridCategories.Location = New System.Drawing.Point(2, 26)
        Me.DataGridCategories.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridCategories.Name = "DataGridCategories"
        Me.DataGridCategories.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(11, Byte), Integer))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Peru
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCategories.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridCategories.RowHeadersWidth = 25
        Me.DataGridCategories.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCategories.Size = New System.Drawing.Size(758, 418)
        Me.DataGridCategories.TabIndex = 10
        '
        'ColumnCategoryId
        '
        Me.ColumnCategoryId.DataPropertyName = "ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "000"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.ColumnCategoryId.DefaultCellStyle = DataGridViewCellStyle18
        Me.ColumnCategoryId.Frozen = True
        Me.ColumnCategoryId.HeaderText = "No."
        Me.ColumnCategoryId.MaxInputLength = 3
        Me.ColumnCategoryId.Name = "ColumnCategoryId"
        Me.ColumnCategoryId.ReadOnly = True
        Me.ColumnCategoryId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnCategoryId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCategoryId.Width = 40
        '
        'ColumnCategoryName
        '
        Me.ColumnCategoryName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnCategoryName.DataPropertyName = "Name"
        Me.ColumnCategoryName.HeaderText = "Nome Categoria"
        Me.ColumnCategoryName.MaxInputLength = 36
        Me.ColumnCategoryName.MinimumWidth = 140
        Me.ColumnCategoryName.Name = "ColumnCategoryName"
        Me.ColumnCategoryName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCategoryName.ToolTipText = "Nome o descrizione della categoria"
        '
        'CategoriesBindingSource
        '
        Me.CategoriesBindingSource.DataMember = "Categories"
        Me.CategoriesBindingSource.DataSource = Me.DataSetArchive
        Me.CategoriesBindingSource.Filter = "ID > 0"
        '
        'PnlCategoriesNavigator
        '
        Me.PnlCategoriesNavigator.BackColor = System.Drawing.Color.DarkGray
        Me.PnlCategoriesNavigator.Controls.Add(Me.BtnSearchCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.TxbIdCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.BtnDownCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.BtnUpCategory)
        Me.PnlCategoriesNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCategoriesNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlCategoriesNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCategoriesNavigator.Name = "PnlCategoriesNavigator"
        Me.PnlCategoriesNavigator.Size = New System.Drawing.Size(762, 25)
        Me.PnlCategoriesNavigator.TabIndex = 10
        '
        'BtnSearchCategory
        '
        Me.BtnSearchCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSearchCategory.BackgroundImage = My.Resources.Resources.WhiteSearchButton_normal
        Me.BtnSearchCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSearchCategory.Location = New System.Drawing.Point(729, 1)
        Me.BtnSearchCategory.Name = "BtnSearchCategory"
        Me.BtnSearchCategory.Size = New System.Drawing.Size(23, 23)
        Me.BtnSearchCategory.TabIndex = 4
        '
        'TxbIdCategory
        '
        Me.TxbIdCategory.BackColor = System.Drawing.Color.DarkGray
        Me.TxbIdCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdCategory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdCategory.ForeColor = System.Drawing.Color.White
        Me.TxbIdCategory.Location = New System.Drawing.Point(29, 5)
        Me.TxbIdCategory.MaxLength = 2
        Me.TxbIdCategory.Name = "TxbIdCategory"
        Me.TxbIdCategory.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdCategory.TabIndex = 2
        Me.TxbIdCategory.Text = "001"
        Me.TxbIdCategory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownCategory
        '
        Me.BtnDownCategory.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownCategory.Location = New System.Drawing.Point(64, 1)
        Me.BtnDownCategory.Name = "BtnDownCategory"
        Me.BtnDownCategory.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownCategory.TabIndex = 1
        '
        'BtnUpCategory
        '
        Me.BtnUpCategory.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpCategory.Location = New System.Drawing.Point(3, 1)
        Me.BtnUpCategory.Name = "BtnUpCategory"
        Me.BtnUpCategory.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpCategory.TabIndex = 0
        '
        'GrbFreetext
        '
        Me.GrbFreetext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbFreetext.Controls.Add(Me.TlpFreetext)
        Me.GrbFreetext.Location = New System.Drawing.Point(2, 35)
        Me.GrbFreetext.Name = "GrbFreetext"
        Me.GrbFreetext.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GrbFreetext.Size = New System.Drawing.Size(768, 458)
        Me.GrbFreetext.TabIndex = 7
        Me.GrbFreetext.TabStop = False
        Me.GrbFreetext.Visible = False
        '
        'TlpFreetext
        '
        Me.TlpFreetext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpFreetext.BackColor = System.Drawing.Color.DarkGray
        Me.TlpFreetext.ColumnCount = 1
        Me.TlpFreetext.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFreetext.Controls.Add(Me.DataGridFreetext, 0, 1)
        Me.TlpFreetext.Controls.Add(Me.PnlFreetextNavigator, 0, 0)
        Me.TlpFreetext.Location = New System.Drawing.Point(3, 9)
        Me.TlpFreetext.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpFreetext.Name = "TlpFreetext"
        Me.TlpFreetext.RowCount = 2
        Me.TlpFreetext.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpFreetext.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFreetext.Size = New System.Drawing.Size(762, 446)
        Me.TlpFreetext.TabIndex = 1
        '
        'DataGridFreetext
        '
        Me.DataGridFreetext.AllowUserToAddRows = False
        Me.DataGridFreetext.AllowUserToDeleteRows = False
        Me.DataGridFreetext.AllowUserToResizeRows = False
        Me.DataGridFreetext.AutoGenerateColumns = False
        Me.DataGridFreetext.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGridFreetext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridFreetext.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridFreetext.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridFreetext.ColumnHeadersHeight = 25
        Me.DataGridFreetext.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridFreetext.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnFreetextId, Me.ColumnFreetextHead, Me.ColumnFreetextText})
        Me.DataGridFreetext.ContextMenuStrip = Me.DataGridContextMenu
        Me.DataGridFreetext.DataSource = Me.FreetextBindingSource
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridFreetext.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridFreetext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridFreetext.EnableHeadersVisualStyles = False
        Me.DataGridFreetext.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridFreetext.Location = New System.Drawing.Point(2, 26)
        Me.DataGridFreetext.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridFreetext.Name = "DataGridFreetext"
        Me.DataGridFreetext.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridFreetext.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridFreetext.RowHeadersWidth = 25
        Me.DataGridFreetext.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridFreetext.Size = New System.Drawing.Size(758, 418)
        Me.DataGridFreetext.TabIndex = 10
        '
        'ColumnFreetextId
        '
        Me.ColumnFreetextId.DataPropertyName = "ID"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "000"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.ColumnFreetextId.DefaultCellStyle = DataGridViewCellStyle22
        Me.ColumnFreetextId.Frozen = True
        Me.ColumnFreetextId.HeaderText = "No."
        Me.ColumnFreetextId.MaxInputLength = 3
        Me.ColumnFreetextId.Name = "ColumnFreetextId"
        Me.ColumnFreetextId.ReadOnly = True
        Me.ColumnFreetextId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColumnFreetextId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnFreetextId.Width = 40
        '
        'ColumnFreetextHead
        '
        Me.ColumnFreetextHead.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnFreetextHead.DataPropertyName = "Head"
        Me.ColumnFreetextHead.FillWeight = 40.0!
        Me.ColumnFreetextHead.HeaderText = "Descrizione"
        Me.ColumnFreetextHead.MaxInputLength = 16
        Me.ColumnFreetextHead.Name = "ColumnFreetextHead"
        Me.ColumnFreetextHead.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnFreetextHead.ToolTipText = "Intestazione del testo libero"
        '
        'ColumnFreetextText
        '
        Me.ColumnFreetextText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnFreetextText.DataPropertyName = "Text"
        Me.ColumnFreetextText.FillWeight = 60.0!
        Me.ColumnFreetextText.HeaderText = "Testo Corrente"
        Me.ColumnFreetextText.MaxInputLength = 24
        Me.ColumnFreetextText.Name = "ColumnFreetextText"
        Me.ColumnFreetextText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnFreetextText.ToolTipText = "Testo attualmente selezionato"
        '
        'FreetextBindingSource
        '
        Me.FreetextBindingSource.DataMember = "Freetext"
        Me.FreetextBindingSource.DataSource = Me.DataSetArchive
        '
        'PnlFreetextNavigator
        '
        Me.PnlFreetextNavigator.BackColor = System.Drawing.Color.DarkGray
        Me.PnlFreetextNavigator.Controls.Add(Me.TxbIdFreetext)
        Me.PnlFreetextNavigator.Controls.Add(Me.BtnDownFreetext)
        Me.PnlFreetextNavigator.Controls.Add(Me.BtnUpFreetext)
        Me.PnlFreetextNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFreetextNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlFreetextNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlFreetextNavigator.Name = "PnlFreetextNavigator"
        Me.PnlFreetextNavigator.Size = New System.Drawing.Size(762, 25)
        Me.PnlFreetextNavigator.TabIndex = 10
        '
        'TxbIdFreetext
        '
        Me.TxbIdFreetext.BackColor = System.Drawing.Color.DarkGray
        Me.TxbIdFreetext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdFreetext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdFreetext.ForeColor = System.Drawing.Color.White
        Me.TxbIdFreetext.Location = New System.Drawing.Point(29, 5)
        Me.TxbIdFreetext.MaxLength = 2
        Me.TxbIdFreetext.Name = "TxbIdFreetext"
        Me.TxbIdFreetext.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdFreetext.TabIndex = 2
        Me.TxbIdFreetext.Text = "001"
        Me.TxbIdFreetext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownFreetext
        '
        Me.BtnDownFreetext.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownFreetext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownFreetext.Location = New System.Drawing.Point(64, 1)
        Me.BtnDownFreetext.Name = "BtnDownFreetext"
        Me.BtnDownFreetext.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownFreetext.TabIndex = 1
        '
        'BtnUpFreetext
        '
        Me.BtnUpFreetext.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpFreetext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpFreetext.Location = New System.Drawing.Point(3, 1)
        Me.BtnUpFreetext.Name = "BtnUpFreetext"
        Me.BtnUpFreetext.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpFreetext.TabIndex = 0
        '
        'PreviewDialog
        '
        Me.PreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PreviewDialog.Enabled = True
        Me.PreviewDialog.Icon = CType(resources.GetObject("PreviewDialog.Icon"), System.Drawing.Icon)
        Me.PreviewDialog.Name = "PreviewDialog"
        Me.PreviewDialog.ShowIcon = False
        Me.PreviewDialog.Visible = False
        '
        'FormMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(792, 570)
        Me.Controls.Add(Me.TlpMain)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(795, 558)
        Me.Name = "FormMain"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.DataGridContextMenu.ResumeLayout(False)
        Me.TlpMain.ResumeLayout(False)
        Me.GrbToolStrip.ResumeLayout(False)
        Me.PnlToolStrip.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        Me.PnlConnectionStatus.ResumeLayout(False)
        CType(Me.PicConnectionStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpButtons.ResumeLayout(False)
        Me.PnlFreetextButton.ResumeLayout(False)
        Me.GrbFreetextButton.ResumeLayout(False)
        Me.PnlCategoriesButton.ResumeLayout(False)
        Me.GrbCategoriesButton.ResumeLayout(False)
        Me.PnlCustomersButton.ResumeLayout(False)
        Me.GrbCustomersButton.ResumeLayout(False)
        Me.PnlProductsButton.ResumeLayout(False)
        Me.GrbProductsButton.ResumeLayout(False)
        Me.GrbProducts.ResumeLayout(False)
        Me.TlpProducts.ResumeLayout(False)
        CType(Me.DataGridProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesBindingSourceFiltName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetArchive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomersBindingSourceFiltName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlProductsNavigator.ResumeLayout(False)
        Me.PnlProductsNavigator.PerformLayout()
        Me.GrbCustomers.ResumeLayout(False)
        Me.TlpCustomers.ResumeLayout(False)
        CType(Me.DataGridCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCustomersNavigator.ResumeLayout(False)
        Me.PnlCustomersNavigator.PerformLayout()
        Me.GrbCategories.ResumeLayout(False)
        Me.TlpCategories.ResumeLayout(False)
        CType(Me.DataGridCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategoriesNavigator.ResumeLayout(False)
        Me.PnlCategoriesNavigator.PerformLayout()
        Me.GrbFreetext.ResumeLayout(False)
        Me.TlpFreetext.ResumeLayout(False)
        CType(Me.DataGridFreetext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FreetextBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFreetextNavigator.ResumeLayout(False)
        Me.PnlFreetextNavigator.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
