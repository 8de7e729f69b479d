Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents GrbCategoriesButton As GroupBox
    Friend WithEvents LblCategoriesButton As Label
    Friend WithEvents GrbCustomersButton As GroupBox
    Friend WithEvents LblCustomersButton As Label
    Friend WithEvents GrbProductsButton As GroupBox
    Friend WithEvents LblProductsButton As Label
    Friend WithEvents GrbProducts As GroupBox
    Friend WithEvents TlpProducts As TableLayoutPanel
    Friend WithEvents DataGridProducts As DataGridView
    Friend WithEvents PnlProductsNavigator As Panel
    Friend WithEvents LblDescriptionsEnabled As Label
    Friend WithEvents BtnSearchProduct As Panel
    Friend WithEvents TxbIdProduct As TextBox
    Friend WithEvents BtnDownProduct As Panel
    Friend WithEvents BtnUpProduct As Panel
    Friend WithEvents GrbCustomers As GroupBox
    Friend WithEvents TlpCustomers As TableLayoutPanel
    Friend WithEvents DataGridCustomers As DataGridView
    Friend WithEvents ColumnCustomerId As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerCode As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerName As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerAddress As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerCity As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCustomerIva As DataGridViewTextBoxColumn
    Friend WithEvents PnlCustomersNavigator As Panel
    Friend WithEvents BtnSearchCustomer As Panel
    Friend WithEvents TxbIdCustomer As TextBox
    Friend WithEvents BtnDownCustomer As Panel
    Friend WithEvents BtnUpCustomer As Panel
    Friend WithEvents GrbCategories As GroupBox
    Friend WithEvents TlpCategories As TableLayoutPanel
    Friend WithEvents DataGridCategories As DataGridView
    Friend WithEvents ColumnCategoryId As DataGridViewTextBoxColumn
    Friend WithEvents ColumnCategoryName As DataGridViewTextBoxColumn
    Friend WithEvents PnlCategoriesNavigator As Panel
    Friend WithEvents BtnSearchCategory As Panel
    Friend WithEvents TxbIdCategory As TextBox
    Friend WithEvents BtnDownCategory As Panel
    Friend WithEvents BtnUpCategory As Panel
    Friend WithEvents GrbFreetextButton As GroupBox
End Class
