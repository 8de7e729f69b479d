Imports System.Reflection

''' <summary>
''' Tests of editing in the main window. Each one runs through Ui.Run on a fresh archive made by
''' NewFileArc. Input is driven by events raised as a user's mouse, keys and typing would raise
''' them.
''' </summary>
Public Class EditTests

    ''' <summary>Raises a control's event as the user's action does (OnClick, OnMouseDown …).</summary>
    Friend Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        ' The method is looked up on Control by its exact name as a non-public instance method, so
        ' only Control's own protected handlers can be named. A misspelt name gives Nothing, and
        ' the Invoke then fails. Invoke dispatches virtually, so an override in the control's own
        ' class runs, and handlers attached to the event fire as they would for real input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>
    ''' Passes the key through the form's ProcessCmdKey with an empty Message, so the form's
    ''' shortcut handling runs without a real key press. The returned value is whatever that method
    ''' reports, and the tests here ignore it.
    ''' </summary>
    Friend Shared Function Key(ByVal f As PC_ARC.FormMain, ByVal keyData As Keys) As Object
        Return Ui.Call(f, "ProcessCmdKey", New Message(), keyData)
    End Function

    ''' <summary>Types text into a cell of the grid and leaves it, as the user does.</summary>
    Friend Shared Sub Type(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal text As String)
        ' The grid gets focus first so that the edit begins as it would for a user at the
        ' keyboard.
        grid.Focus()
        grid.CurrentCell = grid(column, row)
        ' BeginEdit(True) selects the cell's whole text, so the editing control's text is then
        ' replaced outright.
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        ' Moving to column 1 of the next row commits the edit and runs the grid's validation and
        ' end-edit handling. The row after the given one must therefore exist.
        grid.CurrentCell = grid(1, row + 1)
    End Sub

    <Fact>
    Public Sub TablesSwitchWithButtonsAndKeysAndRecordsMoveWithArrowsAndNumber()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   ' A click on the customers label selects its table. The keys F7, F8 and F5 then
                   ' switch to categories, free texts and products.
                   Raise(f.LblCustomersButton, "OnClick", EventArgs.Empty)
                   Assert.True(f.GrbCustomers.Visible)
                   Key(f, Keys.F7)
                   Assert.True(f.GrbCategories.Visible)
                   Key(f, Keys.F8)
                   Assert.True(f.GrbFreetext.Visible)
                   Key(f, Keys.F5)
                   Assert.True(f.GrbProducts.Visible)
                   ' A press on the down button is a mouse-down followed by a mouse-up, and the
                   ' pair moves the products one record, from position 0 to 1.
                   Raise(f.BtnDownProduct, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Raise(f.BtnDownProduct, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.Equal(1, f.ProductsBindingSource.Position)
                   ' The ID box is made the active control before its text changes, as it is while
                   ' the user types in it.
                   f.ActiveControl = f.TxbIdProduct
                   f.TxbIdProduct.Text = "12"
                   ' Positions are zero-based, so record number 12 is position 11.
                   Assert.Equal(11, f.ProductsBindingSource.Position)
                   f.TxbIdProduct.Text = "9e9"
                   ' A number far beyond the table, here 9e9, lands on position 998, the last
                   ' record.
                   Assert.Equal(998, f.ProductsBindingSource.Position)
                   ' F7 on a WP-AN archive, which has no categories, keeps the table.
                   Ui.Call(f, "NewFileArc", ".odcw")
                   Key(f, Keys.F7)
                   Assert.True(f.GrbProducts.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CellsAreTrimmedFilteredCheckedForDuplicatesAndBadNumbersReset()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   Dim g = f.DataGridProducts
                   ' Leading and trailing spaces of a product name are dropped when the cell is
                   ' left.
                   Type(g, f.ColumnProductName.Index, 0, "  Mele  ")
                   Assert.Equal("Mele", g(f.ColumnProductName.Index, 0).Value)
                   ' A duplicate name asks whether to go on.
                   Ui.Answer(MsgBoxResult.Yes)
                   Type(g, f.ColumnProductName.Index, 1, "Mele")
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("'Mele'  già presente in archivio"))
                   Assert.Equal("Mele", g(f.ColumnProductName.Index, 1).Value)
                   ' A bad number in a numeric product cell becomes 0.
                   Type(g, f.ColumnProductTare.Index, 2, "1,5")
                   Assert.Equal(1.5D, g(f.ColumnProductTare.Index, 2).Value)
                   ' Text that is no number, such as "abc", becomes 0, and the cell has left edit
                   ' mode afterwards.
                   Type(g, f.ColumnProductPrice.Index, 2, "abc")
                   Assert.Equal(0D, CDec(g(f.ColumnProductPrice.Index, 2).Value))
                   Assert.False(g.IsCurrentCellInEditMode)
                   ' A category chosen by its name stores its ID and shows the name.
                   DeviceTests.Row(f.CategoriesBindingSource, 0)("Name") = "FR"
                   Type(g, f.ColumnProductCategoryIdName.Index, 2, "FR")
                   Assert.Equal(1, CInt(g(f.ColumnProductCategoryId.Index, 2).Value))
                   ' The ID column holds the number, while the name column's formatted value shows
                   ' FR.
                   Assert.Equal("FR", g(f.ColumnProductCategoryIdName.Index, 2).FormattedValue)
                   ' Characters from 127 up are refused but € and °.
                   g.CurrentCell = g(f.ColumnProductCode.Index, 3)
                   g.BeginEdit(True)
                   Dim refused As New KeyPressEventArgs("é"c), euro As New KeyPressEventArgs("€"c)
                   Raise(g.EditingControl, "OnKeyPress", refused)
                   Raise(g.EditingControl, "OnKeyPress", euro)
                   ' The edit is cancelled so that no pending value is left in the grid.
                   g.CancelEdit()
                   Assert.True(refused.Handled)
                   Assert.False(euro.Handled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopiedRowsPasteOntoOtherRowsAndCutClearsThem()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   Dim g = f.DataGridProducts
                   ' Rows 0 and 1 get codes C0 and C1 and prices 1 and 2.
                   For r As Integer = 0 To 1
                       DeviceTests.Row(f.ProductsBindingSource, r)("Code") = "C" & r
                       DeviceTests.Row(f.ProductsBindingSource, r)("Price") = r + 1
                   Next
                   ' Row 1's name carries ° and €, which must survive the round trip through the
                   ' clipboard. Row 0's description holds a line break.
                   DeviceTests.Row(f.ProductsBindingSource, 1)("Name") = "T 5° 2€ !"
                   DeviceTests.Row(f.ProductsBindingSource, 0)("Descriptions") = "uno" & vbCrLf & "due"
                   g.ClearSelection()
                   g.Rows(0).Selected = True
                   g.Rows(1).Selected = True
                   ' Copying puts a header line of tab-separated column titles first.
                   f.CopyMenuStrip.PerformClick()
                   Dim text As String = Clipboard.GetText()
                   Assert.StartsWith(f.ColumnProductCode.HeaderText & vbTab & f.ColumnProductName.HeaderText, text)
                   ' Splitting on LF gives three pieces: a header and two rows. A raw line break
                   ' inside row 0's description would give at least four, so copying does not
                   ' write it as is.
                   Assert.Equal(3, text.Split(CChar(vbLf)).Length)
                   g.ClearSelection()
                   g.Rows(5).Selected = True
                   g.Rows(6).Selected = True
                   ' Two copied rows pasted onto two selected rows fill them in order: row 5 takes
                   ' row 0 and row 6 takes row 1. Price, symbols and the multi-line description
                   ' come across with them.
                   f.PasteToolStrip.PerformClick()
                   Assert.Equal({"C0", "C1"}, {g(f.ColumnProductCode.Index, 5).Value, g(f.ColumnProductCode.Index, 6).Value})
                   Assert.Equal(2D, CDec(g(f.ColumnProductPrice.Index, 6).Value))
                   Assert.Equal("T 5° 2€ !", g(f.ColumnProductName.Index, 6).Value)
                   Assert.Equal("uno" & vbCrLf & "due", g(f.ColumnProductDescriptions.Index, 5).Value)
                   ' A customer (its header holds "Città") pastes onto customers; records of
                   ' another table are not pasted.
                   Ui.Call(f, "SelectTable", 1)
                   DeviceTests.Row(f.CustomersBindingSource, 0)("Name") = "Rossi"
                   f.DataGridCustomers.ClearSelection()
                   f.DataGridCustomers.Rows(0).Selected = True
                   f.CopyContextMenu.PerformClick()
                   f.DataGridCustomers.ClearSelection()
                   f.DataGridCustomers.Rows(4).Selected = True
                   f.PasteContextMenu.PerformClick()
                   Assert.Equal("Rossi", DeviceTests.Row(f.CustomersBindingSource, 4)("Name"))
                   ' Back on products, pasting while the clipboard holds a customer leaves row 5
                   ' with the C0 it already had.
                   Ui.Call(f, "SelectTable", 0)
                   g.ClearSelection()
                   g.Rows(5).Selected = True
                   f.PasteMenuStrip.PerformClick()
                   Assert.Equal("C0", g(f.ColumnProductCode.Index, 5).Value)
                   ' Cut leaves the empty values.
                   g.ClearSelection()
                   g.Rows(6).Selected = True
                   ' Cutting row 6 resets its cells: code to empty text, price to 0, print format
                   ' to Std and per-unit to Peso.
                   f.CutMenuStrip.PerformClick()
                   Assert.Equal("", g(f.ColumnProductCode.Index, 6).Value)
                   Assert.Equal(0D, CDec(g(f.ColumnProductPrice.Index, 6).Value))
                   Assert.Equal("Std", g(f.ColumnProductPrintFormat.Index, 6).Value)
                   Assert.Equal("Peso", g(f.ColumnProductPerUnit.Index, 6).Value)
                   ' Select all reaches the last row, 998.
                   f.SelectAllMenuStrip.PerformClick()
                   Assert.True(g(1, 998).Selected)
               End Sub)
    End Sub

    <Fact>
    Public Sub DescriptionsEditorShowsWrapsAndWritesBackTheRows()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   Dim g = f.DataGridProducts
                   ' The private flag is set to False first, so the click on the label turns
                   ' descriptions on. The test then waits, up to 3000 ms, for the column to become
                   ' writable instead of checking at once.
                   Ui.Set(f, "descriptionsEnabled", False)
                   Raise(f.LblDescriptionsEnabled, "OnClick", EventArgs.Empty)
                   Ui.Pump(Function() Not f.ColumnProductDescriptions.ReadOnly, 3000)
                   Assert.False(f.ColumnProductDescriptions.ReadOnly)
                   DeviceTests.Row(f.ProductsBindingSource, 0)("Descriptions") = "prima" & vbLf & "seconda"
                   Dim shown As String = Nothing, edited As New List(Of String)
                   ' The handler is registered before BeginEdit, which on the descriptions column
                   ' opens the descriptions dialog. The variable shown records the text the dialog
                   ' opens with.
                   Ui.OnDialog(Of PC_ARC.FormDescrizioni)(Sub(d)
                                                              shown = d.TxbDescriptions.Text
                                                              ' Backspace after a line break, and Delete before one,
                                                              ' remove the break alone.
                                                              For Each k As Keys In {Keys.Back, Keys.Delete}
                                                                  d.TxbDescriptions.Text = "uno" & vbLf & "due"
                                                                  ' In "uno" LF "due" the break is at index 3.
                                                                  ' Backspace with the caret at 4, and Delete with the
                                                                  ' caret at 3, each remove the break alone. Both
                                                                  ' leave "unodue" with the caret at 3, recorded as
                                                                  ' "unodue3".
                                                                  d.TxbDescriptions.SelectionStart = If(k = Keys.Back, 4, 3)
                                                                  Raise(d.TxbDescriptions, "OnKeyDown", New KeyEventArgs(k))
                                                                  edited.Add(d.TxbDescriptions.Text & d.TxbDescriptions.SelectionStart)
                                                              Next
                                                              ' A line of 70 characters is written back wrapped at
                                                              ' 60: one line of 60 and one of 10, after the first
                                                              ' line "prima".
                                                              d.TxbDescriptions.Text = "prima" & vbLf & New String("x"c, 70)
                                                              d.BtnClose.PerformClick()
                                                          End Sub)
                   g.CurrentCell = g(f.ColumnProductDescriptions.Index, 0)
                   g.BeginEdit(True)
                   Assert.Equal("prima" & vbLf & "seconda", shown)
                   Assert.Equal({"unodue3", "unodue3"}, edited)
                   Assert.Equal("prima" & vbLf & New String("x"c, 60) & vbLf & New String("x"c, 10), g.CurrentCell.Value)
                   ' A second click toggles descriptions off, and the column turns read-only again
                   ' within the wait.
                   Raise(f.LblDescriptionsEnabled, "OnClick", EventArgs.Empty)
                   Assert.True(Ui.Pump(Function() f.ColumnProductDescriptions.ReadOnly, 3000))
               End Sub)
    End Sub

End Class
