Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents CopyContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteRecordContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadRecordContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataSetArchive As PC_ARC.DataSetLA688
    Friend WithEvents ProductsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CustomersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CustomersBindingSourceFiltName As System.Windows.Forms.BindingSource
    Friend WithEvents CategoriesBindingSourceFiltName As System.Windows.Forms.BindingSource
    Friend WithEvents TlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GrbToolStrip As System.Windows.Forms.GroupBox
    Friend WithEvents PnlToolStrip As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents UndoToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScaleToolStrip As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ReadToolStrip As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ReadRecordToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadProductsToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCustomersToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCategoriesToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadAllToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteToolStrip As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents WriteRecordToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteProductsToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteCustomersToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteCategoriesToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteAllToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents PnlConnectionStatus As System.Windows.Forms.Panel
    Friend WithEvents LblConnectionStatus As System.Windows.Forms.Label
    Friend WithEvents PicConnectionStatus As System.Windows.Forms.PictureBox

End Class
