<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRicerca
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
    'È possibile modificarla in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRicerca))
        Me.TimerApplication = New System.Windows.Forms.Timer(Me.components)
        Me.PnlMain = New System.Windows.Forms.Panel
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel0 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.GrbMain = New System.Windows.Forms.GroupBox
        Me.FlpNumRecords = New System.Windows.Forms.FlowLayoutPanel
        Me.LblDescrFind = New System.Windows.Forms.Label
        Me.LblNumRecords = New System.Windows.Forms.Label
        Me.TlpProducts = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridProducts = New System.Windows.Forms.DataGridView
        Me.ColumnProductId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductTare = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductExpiry = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductPerUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductUnitWeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductEan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnProductCategoryIdName = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CategoriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetArchive = New DataSetLA688
        Me.ColumnProductCustomerIdName = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CustomersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProductsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PnlProductsNavigator = New System.Windows.Forms.Panel
        Me.LblSearchParameter = New System.Windows.Forms.Label
        Me.TxbSearchProduct = New System.Windows.Forms.TextBox
        Me.TxbIdProduct = New System.Windows.Forms.TextBox
        Me.BtnDownProduct = New System.Windows.Forms.Panel
        Me.BtnUpProduct = New System.Windows.Forms.Panel
        Me.TlpCustomers = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridCustomers = New System.Windows.Forms.DataGridView
        Me.ColumnCustomerId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCustomerCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCustomerAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCustomerCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCustomerIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PnlCustomersNavigator = New System.Windows.Forms.Panel
        Me.LblSearchCustomer = New System.Windows.Forms.Label
        Me.TxbSearchCustomer = New System.Windows.Forms.TextBox
        Me.TxbIdCustomer = New System.Windows.Forms.TextBox
        Me.BtnDownCustomer = New System.Windows.Forms.Panel
        Me.BtnUpCustomer = New System.Windows.Forms.Panel
        Me.TlpCategories = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridCategories = New System.Windows.Forms.DataGridView
        Me.ColumnCategoryId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnCategoryName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PnlCategoriesNavigator = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxbSearchCategory = New System.Windows.Forms.TextBox
        Me.TxbIdCategory = New System.Windows.Forms.TextBox
        Me.BtnDownCategory = New System.Windows.Forms.Panel
        Me.BtnUpCategory = New System.Windows.Forms.Panel
        Me.PnlMain.SuspendLayout()
        Me.GrbMain.SuspendLayout()
        Me.FlpNumRecords.SuspendLayout()
        Me.TlpProducts.SuspendLayout()
        CType(Me.DataGridProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetArchive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlProductsNavigator.SuspendLayout()
        Me.TlpCustomers.SuspendLayout()
        CType(Me.DataGridCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCustomersNavigator.SuspendLayout()
        Me.TlpCategories.SuspendLayout()
        CType(Me.DataGridCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCategoriesNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerApplication
        '
        Me.TimerApplication.Enabled = True
        Me.TimerApplication.Interval = 10
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnlMain.Controls.Add(Me.BtnClose)
        Me.PnlMain.Controls.Add(Me.LinkLabel8)
        Me.PnlMain.Controls.Add(Me.LinkLabel9)
        Me.PnlMain.Controls.Add(Me.LinkLabel4)
        Me.PnlMain.Controls.Add(Me.LinkLabel6)
        Me.PnlMain.Controls.Add(Me.LinkLabel3)
        Me.PnlMain.Controls.Add(Me.LinkLabel2)
        Me.PnlMain.Controls.Add(Me.LinkLabel0)
        Me.PnlMain.Controls.Add(Me.LinkLabel7)
        Me.PnlMain.Controls.Add(Me.LinkLabel5)
        Me.PnlMain.Controls.Add(Me.LinkLabel1)
        Me.PnlMain.Controls.Add(Me.GrbMain)
        Me.PnlMain.Location = New System.Drawing.Point(83, 115)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(650, 342)
        Me.PnlMain.TabIndex = 5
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
        Me.BtnClose.Location = New System.Drawing.Point(620, 58)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(24, 24)
        Me.BtnClose.TabIndex = 15
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel8.Location = New System.Drawing.Point(514, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(58, 14)
        Me.LinkLabel8.TabIndex = 9
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Categoria"
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel9
        '
        Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel9.Location = New System.Drawing.Point(385, 0)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(97, 14)
        Me.LinkLabel9.TabIndex = 10
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Cliente associato"
        Me.LinkLabel9.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel4.Location = New System.Drawing.Point(514, 32)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(77, 14)
        Me.LinkLabel4.TabIndex = 6
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Giorni validità"
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel6
        '
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel6.Location = New System.Drawing.Point(143, 0)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(85, 14)
        Me.LinkLabel6.TabIndex = 8
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Peso nominale"
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel3.Location = New System.Drawing.Point(385, 32)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(95, 14)
        Me.LinkLabel3.TabIndex = 4
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Prezzo associato"
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel2.Location = New System.Drawing.Point(265, 32)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(83, 14)
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Tara associata"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel0
        '
        Me.LinkLabel0.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel0.AutoSize = True
        Me.LinkLabel0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel0.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel0.Location = New System.Drawing.Point(14, 32)
        Me.LinkLabel0.Name = "LinkLabel0"
        Me.LinkLabel0.Size = New System.Drawing.Size(96, 14)
        Me.LinkLabel0.TabIndex = 2
        Me.LinkLabel0.TabStop = True
        Me.LinkLabel0.Text = "Codice prodotto"
        Me.LinkLabel0.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel7.Location = New System.Drawing.Point(265, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(70, 14)
        Me.LinkLabel7.TabIndex = 7
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Codice EAN"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel5.Location = New System.Drawing.Point(14, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(70, 14)
        Me.LinkLabel5.TabIndex = 5
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Corpo/Peso"
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Gainsboro
        Me.LinkLabel1.Location = New System.Drawing.Point(143, 32)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(92, 14)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Nome prodotto"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Gainsboro
        '
        'GrbMain
        '
        Me.GrbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrbMain.Controls.Add(Me.FlpNumRecords)
        Me.GrbMain.Controls.Add(Me.TlpProducts)
        Me.GrbMain.Controls.Add(Me.TlpCustomers)
        Me.GrbMain.Controls.Add(Me.TlpCategories)
        Me.GrbMain.Location = New System.Drawing.Point(3, 66)
        Me.GrbMain.Name = "GrbMain"
        Me.GrbMain.Size = New System.Drawing.Size(628, 273)
        Me.GrbMain.TabIndex = 0
        Me.GrbMain.TabStop = False
        '
        'FlpNumRecords
        '
        Me.FlpNumRecords.Controls.Add(Me.LblDescrFind)
        Me.FlpNumRecords.Controls.Add(Me.LblNumRecords)
        Me.FlpNumRecords.Location = New System.Drawing.Point(535, 14)
        Me.FlpNumRecords.Name = "FlpNumRecords"
        Me.FlpNumRecords.Size = New System.Drawing.Size(90, 16)
        Me.FlpNumRecords.TabIndex = 16
        '
        'LblDescrFind
        '
        Me.LblDescrFind.AutoSize = True
        Me.LblDescrFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrFind.ForeColor = System.Drawing.Color.White
        Me.LblDescrFind.Location = New System.Drawing.Point(0, 1)
        Me.LblDescrFind.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.LblDescrFind.Name = "LblDescrFind"
        Me.LblDescrFind.Size = New System.Drawing.Size(53, 14)
        Me.LblDescrFind.TabIndex = 15
        Me.LblDescrFind.Text = "Trovati :"
        '
        'LblNumRecords
        '
        Me.LblNumRecords.AutoSize = True
        Me.LblNumRecords.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNumRecords.ForeColor = System.Drawing.Color.White
        Me.LblNumRecords.Location = New System.Drawing.Point(53, 1)
        Me.LblNumRecords.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.LblNumRecords.Name = "LblNumRecords"
        Me.LblNumRecords.Size = New System.Drawing.Size(28, 14)
        Me.LblNumRecords.TabIndex = 16
        Me.LblNumRecords.Text = "999"
        '
        'TlpProducts
        '
        Me.TlpProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpProducts.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TlpProducts.ColumnCount = 1
        Me.TlpProducts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpProducts.Controls.Add(Me.DataGridProducts, 0, 1)
        Me.TlpProducts.Controls.Add(Me.PnlProductsNavigator, 0, 0)
        Me.TlpProducts.Location = New System.Drawing.Point(11, 9)
        Me.TlpProducts.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpProducts.Name = "TlpProducts"
        Me.TlpProducts.RowCount = 2
        Me.TlpProducts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpProducts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpProducts.Size = New System.Drawing.Size(606, 253)
        Me.TlpProducts.TabIndex = 1
        '
        'DataGridProducts
        '
        Me.DataGridProducts.AllowUserToAddRows = False
        Me.DataGridProducts.AllowUserToDeleteRows = False
        Me.DataGridProducts.AllowUserToResizeRows = False
        Me.DataGridProducts.AutoGenerateColumns = False
        Me.DataGridProducts.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.DataGridProducts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridProducts.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridProducts.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridProducts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridProducts.ColumnHeadersHeight = 25
        Me.DataGridProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridProducts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnProductId, Me.ColumnProductCode, Me.ColumnProductName, Me.ColumnProductTare, Me.ColumnProductPrice, Me.ColumnProductExpiry, Me.ColumnProductPerUnit, Me.ColumnProductUnitWeight, Me.ColumnProductEan, Me.ColumnProductCategoryIdName, Me.ColumnProductCustomerIdName})
        Me.DataGridProducts.DataSource = Me.ProductsBindingSource
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridProducts.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridProducts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridProducts.EnableHeadersVisualStyles = False
        Me.DataGridProducts.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridProducts.Location = New System.Drawing.Point(2, 28)
        Me.DataGridProducts.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridProducts.MultiSelect = False
        Me.DataGridProducts.Name = "DataGridProducts"
        Me.DataGridProducts.ReadOnly = True
        Me.DataGridProducts.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridProducts.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridProducts.RowHeadersWidth = 25
        Me.DataGridProducts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridProducts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridProducts.Size = New System.Drawing.Size(602, 223)
        Me.DataGridProducts.TabIndex = 11
        '
        'ColumnProductId
        '
        Me.ColumnProductId.DataPropertyName = "ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "000"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ColumnProductId.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColumnProductId.Frozen = True
        Me.ColumnProductId.HeaderText = "Id"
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
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCode.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColumnProductCode.HeaderText = "Codice"
        Me.ColumnProductCode.MaxInputLength = 12
        Me.ColumnProductCode.MinimumWidth = 80
        Me.ColumnProductCode.Name = "ColumnProductCode"
        Me.ColumnProductCode.ReadOnly = True
        Me.ColumnProductCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductCode.ToolTipText = "Codice prodotto"
        Me.ColumnProductCode.Width = 80
        '
        'ColumnProductName
        '
        Me.ColumnProductName.DataPropertyName = "Name"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ColumnProductName.DefaultCellStyle = DataGridViewCellStyle16
        Me.ColumnProductName.HeaderText = "Nome"
        Me.ColumnProductName.MaxInputLength = 36
        Me.ColumnProductName.MinimumWidth = 140
        Me.ColumnProductName.Name = "ColumnProductName"
        Me.ColumnProductName.ReadOnly = True
        Me.ColumnProductName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductName.ToolTipText = "Nome prodotto"
        Me.ColumnProductName.Width = 140
        '
        'ColumnProductTare
        '
        Me.ColumnProductTare.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductTare.DataPropertyName = "Tare"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N3"
        DataGridViewCellStyle17.NullValue = "0,000"
        Me.ColumnProductTare.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColumnProductTare.HeaderText = "Tara"
        Me.ColumnProductTare.MaxInputLength = 7
        Me.ColumnProductTare.MinimumWidth = 60
        Me.ColumnProductTare.Name = "ColumnProductTare"
        Me.ColumnProductTare.ReadOnly = True
        Me.ColumnProductTare.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductTare.ToolTipText = "Tara associata"
        '
        'ColumnProductPrice
        '
        Me.ColumnProductPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductPrice.DataPropertyName = "Price"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0,00"
        Me.ColumnProductPrice.DefaultCellStyle = DataGridViewCellStyle18
        Me.ColumnProductPrice.HeaderText = "Prezzo"
        Me.ColumnProductPrice.MaxInputLength = 6
        Me.ColumnProductPrice.MinimumWidth = 60
        Me.ColumnProductPrice.Name = "ColumnProductPrice"
        Me.ColumnProductPrice.ReadOnly = True
        Me.ColumnProductPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductPrice.ToolTipText = "Prezzo prodotto"
        '
        'ColumnProductExpiry
        '
        Me.ColumnProductExpiry.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductExpiry.DataPropertyName = "Expiry"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = "0"
        Me.ColumnProductExpiry.DefaultCellStyle = DataGridViewCellStyle19
        Me.ColumnProductExpiry.HeaderText = "Giorni Validità"
        Me.ColumnProductExpiry.MaxInputLength = 3
        Me.ColumnProductExpiry.MinimumWidth = 60
        Me.ColumnProductExpiry.Name = "ColumnProductExpiry"
        Me.ColumnProductExpiry.ReadOnly = True
        Me.ColumnProductExpiry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductExpiry.ToolTipText = "Giorni validità prodotto"
        '
        'ColumnProductPerUnit
        '
        Me.ColumnProductPerUnit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductPerUnit.DataPropertyName = "PerUnit"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.NullValue = "Peso"
        Me.ColumnProductPerUnit.DefaultCellStyle = DataGridViewCellStyle20
        Me.ColumnProductPerUnit.HeaderText = "Corpo/Peso"
        Me.ColumnProductPerUnit.MinimumWidth = 60
        Me.ColumnProductPerUnit.Name = "ColumnProductPerUnit"
        Me.ColumnProductPerUnit.ReadOnly = True
        Me.ColumnProductPerUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductPerUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductPerUnit.ToolTipText = "Tipo di vendita a peso o a corpo"
        '
        'ColumnProductUnitWeight
        '
        Me.ColumnProductUnitWeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductUnitWeight.DataPropertyName = "UnitWeight"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N3"
        Me.ColumnProductUnitWeight.DefaultCellStyle = DataGridViewCellStyle21
        Me.ColumnProductUnitWeight.HeaderText = "Peso Nominale"
        Me.ColumnProductUnitWeight.MaxInputLength = 7
        Me.ColumnProductUnitWeight.MinimumWidth = 60
        Me.ColumnProductUnitWeight.Name = "ColumnProductUnitWeight"
        Me.ColumnProductUnitWeight.ReadOnly = True
        Me.ColumnProductUnitWeight.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductUnitWeight.ToolTipText = "Peso nominale per vendita a corpo"
        '
        'ColumnProductEan
        '
        Me.ColumnProductEan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductEan.DataPropertyName = "Ean"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "000000"
        Me.ColumnProductEan.DefaultCellStyle = DataGridViewCellStyle22
        Me.ColumnProductEan.HeaderText = "Codice EAN"
        Me.ColumnProductEan.MaxInputLength = 6
        Me.ColumnProductEan.MinimumWidth = 90
        Me.ColumnProductEan.Name = "ColumnProductEan"
        Me.ColumnProductEan.ReadOnly = True
        Me.ColumnProductEan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnProductEan.ToolTipText = "Codice per barcode EAN-13"
        '
        'ColumnProductCategoryIdName
        '
        Me.ColumnProductCategoryIdName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductCategoryIdName.DataPropertyName = "CategoryId"
        Me.ColumnProductCategoryIdName.DataSource = Me.CategoriesBindingSource
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCategoryIdName.DefaultCellStyle = DataGridViewCellStyle23
        Me.ColumnProductCategoryIdName.DisplayMember = "Name"
        Me.ColumnProductCategoryIdName.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductCategoryIdName.HeaderText = "Categoria"
        Me.ColumnProductCategoryIdName.MinimumWidth = 140
        Me.ColumnProductCategoryIdName.Name = "ColumnProductCategoryIdName"
        Me.ColumnProductCategoryIdName.ReadOnly = True
        Me.ColumnProductCategoryIdName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductCategoryIdName.ToolTipText = "Categoria prodotto"
        Me.ColumnProductCategoryIdName.ValueMember = "ID"
        '
        'CategoriesBindingSource
        '
        Me.CategoriesBindingSource.DataMember = "Categories"
        Me.CategoriesBindingSource.DataSource = Me.DataSetArchive
        '
        'DataSetArchive
        '
        Me.DataSetArchive.DataSetName = "DataSetLA688"
        Me.DataSetArchive.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnProductCustomerIdName
        '
        Me.ColumnProductCustomerIdName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnProductCustomerIdName.DataPropertyName = "CustomerId"
        Me.ColumnProductCustomerIdName.DataSource = Me.CustomersBindingSource
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnProductCustomerIdName.DefaultCellStyle = DataGridViewCellStyle24
        Me.ColumnProductCustomerIdName.DisplayMember = "Name"
        Me.ColumnProductCustomerIdName.DisplayStyleForCurrentCellOnly = True
        Me.ColumnProductCustomerIdName.HeaderText = "Cliente Associato"
        Me.ColumnProductCustomerIdName.MinimumWidth = 140
        Me.ColumnProductCustomerIdName.Name = "ColumnProductCustomerIdName"
        Me.ColumnProductCustomerIdName.ReadOnly = True
        Me.ColumnProductCustomerIdName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnProductCustomerIdName.ToolTipText = "Cliente associato al prodotto"
        Me.ColumnProductCustomerIdName.ValueMember = "ID"
        '
        'CustomersBindingSource
        '
        Me.CustomersBindingSource.DataMember = "Customers"
        Me.CustomersBindingSource.DataSource = Me.DataSetArchive
        '
        'ProductsBindingSource
        '
        Me.ProductsBindingSource.DataMember = "Products"
        Me.ProductsBindingSource.DataSource = Me.DataSetArchive
        '
        'PnlProductsNavigator
        '
        Me.PnlProductsNavigator.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PnlProductsNavigator.Controls.Add(Me.LblSearchParameter)
        Me.PnlProductsNavigator.Controls.Add(Me.TxbSearchProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.TxbIdProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.BtnDownProduct)
        Me.PnlProductsNavigator.Controls.Add(Me.BtnUpProduct)
        Me.PnlProductsNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlProductsNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlProductsNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlProductsNavigator.Name = "PnlProductsNavigator"
        Me.PnlProductsNavigator.Size = New System.Drawing.Size(606, 27)
        Me.PnlProductsNavigator.TabIndex = 10
        '
        'LblSearchParameter
        '
        Me.LblSearchParameter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSearchParameter.ForeColor = System.Drawing.Color.White
        Me.LblSearchParameter.Location = New System.Drawing.Point(102, 6)
        Me.LblSearchParameter.Name = "LblSearchParameter"
        Me.LblSearchParameter.Size = New System.Drawing.Size(119, 15)
        Me.LblSearchParameter.TabIndex = 4
        Me.LblSearchParameter.Text = "Prezzo associato :"
        Me.LblSearchParameter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxbSearchProduct
        '
        Me.TxbSearchProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxbSearchProduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TxbSearchProduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxbSearchProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbSearchProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbSearchProduct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbSearchProduct.ForeColor = System.Drawing.Color.White
        Me.TxbSearchProduct.Location = New System.Drawing.Point(227, 6)
        Me.TxbSearchProduct.MaxLength = 36
        Me.TxbSearchProduct.Name = "TxbSearchProduct"
        Me.TxbSearchProduct.Size = New System.Drawing.Size(294, 15)
        Me.TxbSearchProduct.TabIndex = 0
        Me.TxbSearchProduct.Text = "Ricerca"
        '
        'TxbIdProduct
        '
        Me.TxbIdProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbIdProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdProduct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdProduct.ForeColor = System.Drawing.Color.White
        Me.TxbIdProduct.Location = New System.Drawing.Point(29, 6)
        Me.TxbIdProduct.MaxLength = 3
        Me.TxbIdProduct.Name = "TxbIdProduct"
        Me.TxbIdProduct.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdProduct.TabIndex = 14
        Me.TxbIdProduct.Text = "001"
        Me.TxbIdProduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownProduct
        '
        Me.BtnDownProduct.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownProduct.Location = New System.Drawing.Point(64, 2)
        Me.BtnDownProduct.Name = "BtnDownProduct"
        Me.BtnDownProduct.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownProduct.TabIndex = 13
        '
        'BtnUpProduct
        '
        Me.BtnUpProduct.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpProduct.Location = New System.Drawing.Point(3, 2)
        Me.BtnUpProduct.Name = "BtnUpProduct"
        Me.BtnUpProduct.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpProduct.TabIndex = 12
        '
        'TlpCustomers
        '
        Me.TlpCustomers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpCustomers.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TlpCustomers.ColumnCount = 1
        Me.TlpCustomers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCustomers.Controls.Add(Me.DataGridCustomers, 0, 1)
        Me.TlpCustomers.Controls.Add(Me.PnlCustomersNavigator, 0, 0)
        Me.TlpCustomers.Location = New System.Drawing.Point(11, 9)
        Me.TlpCustomers.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpCustomers.Name = "TlpCustomers"
        Me.TlpCustomers.RowCount = 2
        Me.TlpCustomers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpCustomers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCustomers.Size = New System.Drawing.Size(606, 253)
        Me.TlpCustomers.TabIndex = 5
        '
        'DataGridCustomers
        '
        Me.DataGridCustomers.AllowUserToAddRows = False
        Me.DataGridCustomers.AllowUserToDeleteRows = False
        Me.DataGridCustomers.AllowUserToResizeRows = False
        Me.DataGridCustomers.AutoGenerateColumns = False
        Me.DataGridCustomers.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.DataGridCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridCustomers.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridCustomers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCustomers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridCustomers.ColumnHeadersHeight = 25
        Me.DataGridCustomers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridCustomers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCustomerId, Me.ColumnCustomerCode, Me.ColumnCustomerName, Me.ColumnCustomerAddress, Me.ColumnCustomerCity, Me.ColumnCustomerIva})
        Me.DataGridCustomers.DataSource = Me.CustomersBindingSource
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridCustomers.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridCustomers.EnableHeadersVisualStyles = False
        Me.DataGridCustomers.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridCustomers.Location = New System.Drawing.Point(2, 28)
        Me.DataGridCustomers.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridCustomers.MultiSelect = False
        Me.DataGridCustomers.Name = "DataGridCustomers"
        Me.DataGridCustomers.ReadOnly = True
        Me.DataGridCustomers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCustomers.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridCustomers.RowHeadersWidth = 25
        Me.DataGridCustomers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCustomers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridCustomers.Size = New System.Drawing.Size(602, 223)
        Me.DataGridCustomers.TabIndex = 11
        '
        'ColumnCustomerId
        '
        Me.ColumnCustomerId.DataPropertyName = "ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "000"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ColumnCustomerId.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColumnCustomerId.Frozen = True
        Me.ColumnCustomerId.HeaderText = "Id"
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
        Me.ColumnCustomerCode.ReadOnly = True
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
        Me.ColumnCustomerName.ReadOnly = True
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
        Me.ColumnCustomerAddress.ReadOnly = True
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
        Me.ColumnCustomerCity.ReadOnly = True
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
        Me.ColumnCustomerIva.ReadOnly = True
        Me.ColumnCustomerIva.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCustomerIva.ToolTipText = "Partita IVA o codice fiscale cliente"
        '
        'PnlCustomersNavigator
        '
        Me.PnlCustomersNavigator.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PnlCustomersNavigator.Controls.Add(Me.LblSearchCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.TxbSearchCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.TxbIdCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.BtnDownCustomer)
        Me.PnlCustomersNavigator.Controls.Add(Me.BtnUpCustomer)
        Me.PnlCustomersNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCustomersNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlCustomersNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCustomersNavigator.Name = "PnlCustomersNavigator"
        Me.PnlCustomersNavigator.Size = New System.Drawing.Size(606, 27)
        Me.PnlCustomersNavigator.TabIndex = 10
        '
        'LblSearchCustomer
        '
        Me.LblSearchCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSearchCustomer.ForeColor = System.Drawing.Color.White
        Me.LblSearchCustomer.Location = New System.Drawing.Point(102, 6)
        Me.LblSearchCustomer.Name = "LblSearchCustomer"
        Me.LblSearchCustomer.Size = New System.Drawing.Size(119, 15)
        Me.LblSearchCustomer.TabIndex = 6
        Me.LblSearchCustomer.Text = "Indirizzo cliente :"
        Me.LblSearchCustomer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxbSearchCustomer
        '
        Me.TxbSearchCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxbSearchCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TxbSearchCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.RecentlyUsedList
        Me.TxbSearchCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbSearchCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbSearchCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbSearchCustomer.ForeColor = System.Drawing.Color.White
        Me.TxbSearchCustomer.Location = New System.Drawing.Point(227, 6)
        Me.TxbSearchCustomer.MaxLength = 36
        Me.TxbSearchCustomer.Name = "TxbSearchCustomer"
        Me.TxbSearchCustomer.Size = New System.Drawing.Size(294, 15)
        Me.TxbSearchCustomer.TabIndex = 5
        Me.TxbSearchCustomer.Text = "Ricerca"
        '
        'TxbIdCustomer
        '
        Me.TxbIdCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbIdCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdCustomer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdCustomer.ForeColor = System.Drawing.Color.White
        Me.TxbIdCustomer.Location = New System.Drawing.Point(29, 6)
        Me.TxbIdCustomer.MaxLength = 3
        Me.TxbIdCustomer.Name = "TxbIdCustomer"
        Me.TxbIdCustomer.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdCustomer.TabIndex = 14
        Me.TxbIdCustomer.Text = "001"
        Me.TxbIdCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownCustomer
        '
        Me.BtnDownCustomer.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownCustomer.Location = New System.Drawing.Point(64, 2)
        Me.BtnDownCustomer.Name = "BtnDownCustomer"
        Me.BtnDownCustomer.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownCustomer.TabIndex = 13
        '
        'BtnUpCustomer
        '
        Me.BtnUpCustomer.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpCustomer.Location = New System.Drawing.Point(3, 2)
        Me.BtnUpCustomer.Name = "BtnUpCustomer"
        Me.BtnUpCustomer.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpCustomer.TabIndex = 12
        '
        'TlpCategories
        '
        Me.TlpCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpCategories.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TlpCategories.ColumnCount = 1
        Me.TlpCategories.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCategories.Controls.Add(Me.DataGridCategories, 0, 1)
        Me.TlpCategories.Controls.Add(Me.PnlCategoriesNavigator, 0, 0)
        Me.TlpCategories.Location = New System.Drawing.Point(11, 9)
        Me.TlpCategories.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TlpCategories.Name = "TlpCategories"
        Me.TlpCategories.RowCount = 2
        Me.TlpCategories.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpCategories.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCategories.Size = New System.Drawing.Size(606, 253)
        Me.TlpCategories.TabIndex = 5
        '
        'DataGridCategories
        '
        Me.DataGridCategories.AllowUserToAddRows = False
        Me.DataGridCategories.AllowUserToDeleteRows = False
        Me.DataGridCategories.AllowUserToResizeRows = False
        Me.DataGridCategories.AutoGenerateColumns = False
        Me.DataGridCategories.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.DataGridCategories.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridCategories.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridCategories.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCategories.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridCategories.ColumnHeadersHeight = 25
        Me.DataGridCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridCategories.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnCategoryId, Me.ColumnCategoryName})
        Me.DataGridCategories.DataSource = Me.CategoriesBindingSource
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridCategories.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridCategories.EnableHeadersVisualStyles = False
        Me.DataGridCategories.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridCategories.Location = New System.Drawing.Point(2, 28)
        Me.DataGridCategories.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.DataGridCategories.MultiSelect = False
        Me.DataGridCategories.Name = "DataGridCategories"
        Me.DataGridCategories.ReadOnly = True
        Me.DataGridCategories.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCategories.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridCategories.RowHeadersWidth = 25
        Me.DataGridCategories.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCategories.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridCategories.Size = New System.Drawing.Size(602, 223)
        Me.DataGridCategories.TabIndex = 11
        '
        'ColumnCategoryId
        '
        Me.ColumnCategoryId.DataPropertyName = "ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "000"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.ColumnCategoryId.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColumnCategoryId.Frozen = True
        Me.ColumnCategoryId.HeaderText = "Id"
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
        Me.ColumnCategoryName.ReadOnly = True
        Me.ColumnCategoryName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCategoryName.ToolTipText = "Nome o descrizione della categoria"
        '
        'PnlCategoriesNavigator
        '
        Me.PnlCategoriesNavigator.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PnlCategoriesNavigator.Controls.Add(Me.Label1)
        Me.PnlCategoriesNavigator.Controls.Add(Me.TxbSearchCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.TxbIdCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.BtnDownCategory)
        Me.PnlCategoriesNavigator.Controls.Add(Me.BtnUpCategory)
        Me.PnlCategoriesNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCategoriesNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PnlCategoriesNavigator.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCategoriesNavigator.Name = "PnlCategoriesNavigator"
        Me.PnlCategoriesNavigator.Size = New System.Drawing.Size(606, 27)
        Me.PnlCategoriesNavigator.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(102, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Nome categoria :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxbSearchCategory
        '
        Me.TxbSearchCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxbSearchCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TxbSearchCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.RecentlyUsedList
        Me.TxbSearchCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbSearchCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbSearchCategory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbSearchCategory.ForeColor = System.Drawing.Color.White
        Me.TxbSearchCategory.Location = New System.Drawing.Point(227, 6)
        Me.TxbSearchCategory.MaxLength = 36
        Me.TxbSearchCategory.Name = "TxbSearchCategory"
        Me.TxbSearchCategory.Size = New System.Drawing.Size(294, 15)
        Me.TxbSearchCategory.TabIndex = 5
        Me.TxbSearchCategory.Text = "Ricerca"
        '
        'TxbIdCategory
        '
        Me.TxbIdCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxbIdCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxbIdCategory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxbIdCategory.ForeColor = System.Drawing.Color.White
        Me.TxbIdCategory.Location = New System.Drawing.Point(29, 6)
        Me.TxbIdCategory.MaxLength = 2
        Me.TxbIdCategory.Name = "TxbIdCategory"
        Me.TxbIdCategory.Size = New System.Drawing.Size(35, 15)
        Me.TxbIdCategory.TabIndex = 14
        Me.TxbIdCategory.Text = "001"
        Me.TxbIdCategory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnDownCategory
        '
        Me.BtnDownCategory.BackgroundImage = My.Resources.Resources.WhiteArrowDX_normal
        Me.BtnDownCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDownCategory.Location = New System.Drawing.Point(64, 2)
        Me.BtnDownCategory.Name = "BtnDownCategory"
        Me.BtnDownCategory.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownCategory.TabIndex = 13
        '
        'BtnUpCategory
        '
        Me.BtnUpCategory.BackgroundImage = My.Resources.Resources.WhiteArrowSX_normal
        Me.BtnUpCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpCategory.Location = New System.Drawing.Point(3, 2)
        Me.BtnUpCategory.Name = "BtnUpCategory"
        Me.BtnUpCategory.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpCategory.TabIndex = 12
        '
        'FormRicerca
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
        Me.Name = "FormRicerca"
        Me.Opacity = 0
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ricerca Dati"
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        Me.GrbMain.ResumeLayout(False)
        Me.FlpNumRecords.ResumeLayout(False)
        Me.FlpNumRecords.PerformLayout()
        Me.TlpProducts.ResumeLayout(False)
        CType(Me.DataGridProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetArchive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlProductsNavigator.ResumeLayout(False)
        Me.PnlProductsNavigator.PerformLayout()
        Me.TlpCustomers.ResumeLayout(False)
        CType(Me.DataGridCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCustomersNavigator.ResumeLayout(False)
        Me.PnlCustomersNavigator.PerformLayout()
        Me.TlpCategories.ResumeLayout(False)
        CType(Me.DataGridCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCategoriesNavigator.ResumeLayout(False)
        Me.PnlCategoriesNavigator.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerApplication As System.Windows.Forms.Timer
    Friend WithEvents DataSetArchive As PC_ARC.DataSetLA688
    Friend WithEvents ProductsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CustomersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel0 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GrbMain As System.Windows.Forms.GroupBox
    Friend WithEvents FlpNumRecords As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblDescrFind As System.Windows.Forms.Label
    Friend WithEvents LblNumRecords As System.Windows.Forms.Label
    Friend WithEvents TlpProducts As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridProducts As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnProductId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductTare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductExpiry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductPerUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductUnitWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductEan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductCategoryIdName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnProductCustomerIdName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PnlProductsNavigator As System.Windows.Forms.Panel
    Friend WithEvents LblSearchParameter As System.Windows.Forms.Label
    Friend WithEvents TxbSearchProduct As System.Windows.Forms.TextBox
    Friend WithEvents TxbIdProduct As System.Windows.Forms.TextBox
    Friend WithEvents BtnDownProduct As System.Windows.Forms.Panel
    Friend WithEvents BtnUpProduct As System.Windows.Forms.Panel
    Friend WithEvents TlpCustomers As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridCustomers As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCustomerId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PnlCustomersNavigator As System.Windows.Forms.Panel
    Friend WithEvents LblSearchCustomer As System.Windows.Forms.Label
    Friend WithEvents TxbSearchCustomer As System.Windows.Forms.TextBox
    Friend WithEvents TxbIdCustomer As System.Windows.Forms.TextBox
    Friend WithEvents BtnDownCustomer As System.Windows.Forms.Panel
    Friend WithEvents BtnUpCustomer As System.Windows.Forms.Panel
    Friend WithEvents TlpCategories As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridCategories As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnCategoryId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCategoryName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PnlCategoriesNavigator As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxbSearchCategory As System.Windows.Forms.TextBox
    Friend WithEvents TxbIdCategory As System.Windows.Forms.TextBox
    Friend WithEvents BtnDownCategory As System.Windows.Forms.Panel
    Friend WithEvents BtnUpCategory As System.Windows.Forms.Panel
End Class
