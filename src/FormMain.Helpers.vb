Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WinForms controls may only be touched on the thread that created them, and SerialPort raises
    ''' DataReceived on a worker thread. A delegate taking one String is the shape Control.Invoke or
    ''' BeginInvoke needs to run such a handler on the UI thread.
    ''' </summary>
    Private Delegate Sub ReceivingDelegate(ByVal data As String)

    ''' <summary>
    ''' Selects every row of a grid for a whole-table transfer, which sends or requests the selected
    ''' rows. Mono's DataGridView.SelectAll selects only the cells when rows are selected by their
    ''' header, and leaves the rows unselected.
    ''' </summary>
    Private Sub SelectAllRows(ByVal grid As DataGridView)
        For Each row As DataGridViewRow In grid.Rows
            row.Selected = True
        Next
    End Sub

    ''' <summary>
    ''' A value written into a cell leaves the archive unsaved. SaveManagement looks at
    ''' IsCurrentRowDirty, which under Mono is only true while the cell is being typed in, so an edit
    ''' would leave Save disabled and the archive closed without asking.
    ''' </summary>
    Private Sub DataGrid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridProducts.CellValueChanged, DataGridCustomers.CellValueChanged, DataGridCategories.CellValueChanged, DataGridFreetext.CellValueChanged
        fileSaved = False
    End Sub

End Class
