' Declares the main form's constants, working state and control fields; it holds no logic of its
' own. Integer codes name the choices: four table indices, connection modes and scale slots, two
' transports, and a status ladder that runs from disconnected through a sending/sent or
' getting/got pair for each record kind. One-letter command codes and ASCII control characters
' make up the protocol vocabulary. No field has an initializer, so Booleans start False, Integers
' 0 and Strings Nothing until form code sets them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Constants "

    ''' <summary>
    ''' Private, like the two extensions below, so only this class can build file names from them.
    ''' </summary>
    Private Const DEFAULT_NAME As String = "Nuovo archivio"
    ''' <summary>
    ''' The two extensions share the .odc stem and differ only in their last letter, so a check that
    ''' tells the formats apart must include that letter.
    ''' </summary>
    Private Const LA688_EXT As String = ".odcl"
    Private Const WPAN_EXT As String = ".odcw"
    ''' <summary>
    ''' Public, unlike most constants here, so code outside this form can reuse these two label
    ''' strings.
    ''' </summary>
    Public Const LA68801 As String = "Contapezzi"
    Public Const LA68802 As String = "Prezzo/Importo"
    ''' <summary>
    ''' The _STD limit is 12 rows and the _EXP limit is 28, each row at most 60 characters, so the
    ''' text can reach 12 × 60 = 720 or 28 × 60 = 1680 characters.
    ''' </summary>
    Public Const MAX_DESCRIPTION_ROWS_STD As Integer = 12
    Public Const MAX_DESCRIPTION_ROWS_EXP As Integer = 28
    Public Const MAX_DESCRIPTION_ROW_LEN As Integer = 60
    ''' <summary>
    ''' Table indices 0 to 3 overlap the mode and status values below, so an Integer must be read
    ''' against the right set of constants.
    ''' </summary>
    Private Const PRODUCT As Integer = 0
    Private Const CUSTOMER As Integer = 1
    Private Const CATEGORY As Integer = 2
    Private Const FREETXT As Integer = 3

#End Region

#Region " Variables "

    Private mainPath As String
    Private defaultPath As String
    Private filePath As String
    Private fileName As String
    Private fileExt As String
    ''' <summary>
    ''' Starts False, the Boolean default.
    ''' </summary>
    Private fileSaved As Boolean
    ''' <summary>
    ''' Starts at 0, the value of PRODUCT.
    ''' </summary>
    Private currentTable As Integer
    Private downPressed As Boolean
    Private upPressed As Boolean
    Private countUpDownPressed As Integer
    Private descriptionsEnabled As Boolean
    ''' <summary>
    ''' A variable rather than a constant, so it can be switched between MAX_DESCRIPTION_ROWS_STD
    ''' (12) and MAX_DESCRIPTION_ROWS_EXP (28). It is 0 until assigned.
    ''' </summary>
    Private maxDescriptionRows As Integer
    Private titleExt As String
    Private countPrintingRecord As Integer

#End Region

#Region " Communication "

    ''' <summary>
    ''' SERIAL and NETWORK are the connection modes. With the SCALE_ values they also index the
    ''' lists of scaleParameters: SERIAL the COM ports, NETWORK the addresses. connectionMode starts
    ''' at 0, which is SERIAL.
    ''' </summary>
    Public Const SERIAL As Integer = 0
    Public Const NETWORK As Integer = 1
    ''' <summary>
    ''' These values continue the numbering at 2 to 4, so with SERIAL and NETWORK they form one
    ''' index range from 0 to 4.
    ''' </summary>
    Public Const SCALE_NAME As Integer = 2
    Public Const SCALE_PRG As Integer = 3
    Public Const SCALE_EXP As Integer = 4
    ''' <summary>
    ''' TCP and UDP reuse 0 and 1, the same values as SERIAL and NETWORK, so a transport and a
    ''' connection mode cannot be told apart by value alone.
    ''' </summary>
    Public Const TCP As Integer = 0
    Public Const UDP As Integer = 1
    ''' <summary>
    ''' Values 0 to 2 describe the link itself. After that comes one pair per record kind: each
    ''' _SENDING value is odd and its _SENT partner is one higher, for example PRODUCT_SENDING 3 and
    ''' PRODUCT_SENT 4. _GETTING and _GOT pair up the same way, from 13 to 22. Both blocks list
    ''' product, description, customer, category and freetext in that order, ten values per block.
    ''' </summary>
    Private Const DISCONNECTED As Integer = 0
    Private Const CONNECTING As Integer = 1
    Private Const CONNECTED As Integer = 2
    Private Const PRODUCT_SENDING As Integer = 3
    Private Const PRODUCT_SENT As Integer = 4
    Private Const DESCRIPTION_SENDING As Integer = 5
    Private Const DESCRIPTION_SENT As Integer = 6
    Private Const CUSTOMER_SENDING As Integer = 7
    Private Const CUSTOMER_SENT As Integer = 8
    Private Const CATEGORY_SENDING As Integer = 9
    Private Const CATEGORY_SENT As Integer = 10
    Private Const FREETXT_SENDING As Integer = 11
    Private Const FREETXT_SENT As Integer = 12
    Private Const PRODUCT_GETTING As Integer = 13
    Private Const PRODUCT_GOT As Integer = 14
    Private Const DESCRIPTION_GETTING As Integer = 15
    Private Const DESCRIPTION_GOT As Integer = 16
    Private Const CUSTOMER_GETTING As Integer = 17
    Private Const CUSTOMER_GOT As Integer = 18
    Private Const CATEGORY_GETTING As Integer = 19
    Private Const CATEGORY_GOT As Integer = 20
    Private Const FREETXT_GETTING As Integer = 21
    Private Const FREETXT_GOT As Integer = 22
    ''' <summary>
    ''' N, R and W name the operation, and A, D, C, G and T name the record kind, one letter for
    ''' each of the five kinds in the status values.
    ''' </summary>
    Private Const CMD_VERIFY As String = "N"
    Private Const CMD_READ As String = "R"
    Private Const CMD_WRITE As String = "W"
    Private Const CMD_PRODUCT As String = "A"
    Private Const CMD_DESCRIPTION As String = "D"
    Private Const CMD_CUSTOMER As String = "C"
    Private Const CMD_CATEGORY As String = "G"
    Private Const CMD_FREETXT As String = "T"
    ''' <summary>
    ''' STX (2), ACK (6) and NAK (21) are one-character Strings, while ETX (3) and EOT (4) are
    ''' Chars. The first group fits string concatenation and the second fits single-character tests.
    ''' </summary>
    Private Const STX As String = ChrW(2)
    Private Const ACK As String = ChrW(6)
    Private Const NAK As String = ChrW(21)
    Private Const ETX As Char = ChrW(3)
    Private Const EOT As Char = ChrW(4)
    Private Const VERIFY_INTERVAL As Integer = 10000
    ''' <summary>
    ''' Both start at 0, which means SERIAL and scale index 0.
    ''' </summary>
    Private connectionMode As Integer
    Private currentScale As Integer
    Private comPort As String
    Private address As String
    Private tcpPort As Integer
    ''' <summary>
    ''' Starts as Nothing. VB's &amp; operator treats Nothing as an empty string, so appending
    ''' received text works without a first assignment.
    ''' </summary>
    Private rxBuffer As String
    ''' <summary>
    ''' Starts at 0, the value of DISCONNECTED.
    ''' </summary>
    Private status As Integer
    Private verifyTimeout As Integer
    Private idForTimeOut As Integer
    Private DataTransfer As Boolean
    Private currentDecimals As Integer

#End Region

#Region " Controls "

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets form code bind handlers with a Handles clause. Assigning a new instance to
    ''' one of these fields moves those handlers to that instance.
    ''' </summary>
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadRecordMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadProductsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCustomersMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCategoriesMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadAllMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteRecordMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteProductsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteCustomersMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteCategoriesMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteAllMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutUsMenuStrip As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TimerApplication As System.Windows.Forms.Timer
    Friend WithEvents DataGridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblFreetextButton As System.Windows.Forms.Label
    Friend WithEvents GrbFreetext As System.Windows.Forms.GroupBox
    Friend WithEvents TlpFreetext As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridFreetext As System.Windows.Forms.DataGridView
    Friend WithEvents PnlFreetextNavigator As System.Windows.Forms.Panel
    Friend WithEvents TxbIdFreetext As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are Panels rather than Buttons, so any press behaviour comes from mouse events handled
    ''' in form code, not from the built-in click and focus handling of Button.
    ''' </summary>
    Friend WithEvents BtnDownFreetext As System.Windows.Forms.Panel
    Friend WithEvents BtnUpFreetext As System.Windows.Forms.Panel
    Friend WithEvents FreetextBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ColumnFreetextId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFreetextHead As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFreetextText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReadFreetextMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteFreetextMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadFreetextToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteFreetextToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageListButtons As System.Windows.Forms.ImageList
    Friend WithEvents NewLA688MenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWPANMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCurrentMenuStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A drop-down button. The New…ToolStrip items declared next mirror the New…MenuStrip entries
    ''' above.
    ''' </summary>
    Friend WithEvents NewToolStrip As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NewCurrentToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewLA688ToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWPANToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TlpButtons As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The four button panels and the four PrintDocument fields below line up one to one with the
    ''' table indices PRODUCT, CUSTOMER, CATEGORY and FREETXT.
    ''' </summary>
    Friend WithEvents PnlProductsButton As System.Windows.Forms.Panel
    Friend WithEvents PnlFreetextButton As System.Windows.Forms.Panel
    Friend WithEvents PnlCategoriesButton As System.Windows.Forms.Panel
    Friend WithEvents PnlCustomersButton As System.Windows.Forms.Panel
    Friend WithEvents PrintProducts As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintCustomers As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintCategories As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintFreetext As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' There is one preview dialog for the four documents, so previewing one of them means setting
    ''' the dialog's Document property to that document first.
    ''' </summary>
    Friend WithEvents PreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ColumnProductId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductTare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductExpiry As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Combo-box columns require each cell value to appear in the column's items or data source.
    ''' Otherwise the grid raises its DataError event.
    ''' </summary>
    Friend WithEvents ColumnProductPerUnit As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnProductUnitWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductEan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductPrintFormat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnProductCategoryId As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Category and customer each get a text column for the id and a combo-box column named IdName,
    ''' giving two columns over one reference.
    ''' </summary>
    Friend WithEvents ColumnProductCategoryIdName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnProductCustomerId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProductCustomerIdName As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' A plain text box column, so the column type does not enforce the MAX_DESCRIPTION_ROWS_* and
    ''' MAX_DESCRIPTION_ROW_LEN limits.
    ''' </summary>
    Friend WithEvents ColumnProductDescriptions As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region

End Class
