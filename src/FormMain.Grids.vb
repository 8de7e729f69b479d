' Connects the four data grids (products, customers, categories, free text) to clipboard transfer,
' record navigation, key filtering, error handling and the descriptions dialog. CutRecord,
' CopyRecord and PasteRecord share one tab-separated text layout. It has a header line of column
' header texts from column 1 on, then one line per selected row. Inside values, line breaks are
' escaped as <CRLF>, <LF> and <FF>, and unselected cells are written as <null>. Paste acts only
' when the clipboard header equals the grid's own, and in the product grid the category and
' customer id columns are left out of that layout. Cut, paste and the error handlers change cell
' values, and cut and paste also set fileSaved to False.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Write descriptions "

    ''' <summary>
    ''' Write descriptions
    ''' </summary>
    Private Sub WriteDescriptions()
        Dim descForm As New FormDescrizioni()

        ' The dialog is laid exactly over the products panel: it takes the panel's size, and its
        ' location is the panel's top-left corner converted to screen coordinates.
        descForm.Size = TlpProducts.Size
        descForm.Location = TlpProducts.PointToScreen(New Point(0, 0))

        ' The heading joins code and name with "  -  ", and the separator is added only when both
        ' are non-empty. Code "A1" with name "Ham" gives "A1  -  Ham", an empty code gives just
        ' "Ham", and an empty name gives just "A1".
        descForm.LblProduct.Text = DataGridProducts("ColumnProductCode", DataGridProducts.CurrentCell.RowIndex).Value.ToString()
        If Not DataGridProducts("ColumnProductName", DataGridProducts.CurrentCell.RowIndex).Value.ToString() = String.Empty Then
            If Not descForm.LblProduct.Text = String.Empty Then
                descForm.LblProduct.Text &= "  -  "
            End If
            descForm.LblProduct.Text &= DataGridProducts("ColumnProductName", DataGridProducts.CurrentCell.RowIndex).Value.ToString()
        End If

        descForm.TxbDescriptions.Clear()
        ' The text edited is the current cell's, which is the description cell whose edit was
        ' cancelled in DataGridProducts_CellBeginEdit. Stored text separates lines with LF only.
        ' For the dialog, any form feed is first turned into LF. Then each line at least
        ' MAX_DESCRIPTION_ROW_LEN characters long ends with a form feed and each shorter line ends
        ' with LF, so full-length lines are marked differently from short ones.
        Dim descText As String = DataGridProducts.CurrentCell.Value.ToString().Replace(vbFormFeed, vbLf)
        Dim arr() As String = descText.Split(CChar(vbLf))
        descText = String.Empty
        For i As Integer = 0 To arr.Length - 1
            descText &= arr(i)
            If arr(i).Length >= MAX_DESCRIPTION_ROW_LEN Then
                descText &= vbFormFeed
            Else
                descText &= vbLf
            End If
        Next
        ' One separator was appended after the last line, and these trims remove it along with any
        ' trailing empty lines. For lines "LONG" (full length) and "", the built text is "LONG" +
        ' FF + LF. TrimEnd of LF leaves "LONG" + FF, and TrimEnd of form feed leaves "LONG". The
        ' LF trim must come first, because the last separator written may be either character.
        descForm.TxbDescriptions.Text = descText.TrimEnd(CChar(vbLf)).TrimEnd(CChar(vbFormFeed))
        ' Puts the caret at the end of the text, so typing continues after the existing
        ' description.
        descForm.TxbDescriptions.SelectionStart = descForm.TxbDescriptions.TextLength
        descForm.ShowDialog()
        ' The dialog result is not checked, so the text box content is written back however the
        ' dialog closes. Form feeds become LF again, so the stored value uses only LF separators.
        DataGridProducts.CurrentCell.Value = descForm.TxbDescriptions.Text.Replace(vbFormFeed, vbLf)
    End Sub

#End Region

#Region " Cut and Copy records "

    ''' <summary>
    ''' Cut selected record
    ''' </summary>
    ''' <param name="table">Index table</param>
    Private Sub CutRecord(ByVal table As Integer)
        ' CopyRecord fills the clipboard before anything is cleared, and it swallows its own
        ' errors. In edit mode it copies the editing text box selection, which Cut below then
        ' removes.
        CopyRecord(table)
        Try
            ' Any table index other than PRODUCT, CUSTOMER or CATEGORY falls through to the
            ' free-text grid.
            Dim grid As DataGridView = DataGridFreetext
            Select Case table
                Case PRODUCT
                    grid = DataGridProducts
                Case CUSTOMER
                    grid = DataGridCustomers
                Case CATEGORY
                    grid = DataGridCategories
            End Select

            ' While a cell is being typed in, only the selected text inside its editor is cut, not
            ' whole cells. The cast expects a text box editor.
            If grid.IsCurrentCellInEditMode Then
                CType(grid.EditingControl, DataGridViewTextBoxEditingControl).Cut()
            Else
                ' Select rows by all cells selected
                Dim selCount As Integer = grid.SelectedCells.Count
                If selCount > 0 Then
                    Me.Cursor = Cursors.WaitCursor

                    ' Get header
                    Dim selText As String = String.Empty
                    For c As Integer = 1 To grid.ColumnCount - 1
                        ' VB's And binds tighter than Or, so this reads as "not the product grid,
                        ' or the column is neither the category id nor the customer id column".
                        ' Every other grid keeps all columns from 1 on. Column 0 is never part of
                        ' the text.
                        If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                            If c > 1 Then
                                selText &= vbTab
                            End If
                            selText &= grid.Columns(c).HeaderText
                        End If
                    Next

                    ' Get selected rows
                    Dim selectedRows As New List(Of Integer)
                    ' A row can hold several selected cells, so row indexes are de-duplicated and
                    ' then sorted. This writes records in grid order, not in selection order.
                    ' Cells picked in rows 5, 2, 5 give the list [2, 5].
                    For i As Integer = 0 To grid.SelectedCells.Count - 1
                        Dim r As Integer = grid.SelectedCells(i).RowIndex
                        If Not selectedRows.Contains(r) Then
                            selectedRows.Add(r)
                        End If
                    Next
                    selectedRows.Sort()

                    ' Get ordered records
                    For r As Integer = 0 To selectedRows.Count - 1
                        ' Each record line begins with CRLF, so the text has no trailing line
                        ' break. CRLF is escaped before a lone LF, because replacing LF first
                        ' would turn a CRLF into CR followed by <LF>. Cells not selected in a row
                        ' become <null>, which paste skips.
                        selText &= ControlChars.NewLine
                        For c As Integer = 1 To grid.ColumnCount - 1
                            If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                                If c > 1 Then
                                    selText &= vbTab
                                End If
                                If grid(c, selectedRows(r)).Selected Then
                                    selText &= grid(c, selectedRows(r)).Value.ToString().Replace(ControlChars.NewLine, "<CRLF>").Replace(vbLf, "<LF>").Replace(vbFormFeed, "<FF>")
                                Else
                                    selText &= "<null>"
                                End If
                            End If
                        Next
                    Next

                    ' The clipboard is set before any cell is cleared, so the copied text holds
                    ' the original values.
                    Clipboard.SetText(selText)
                    ' Clearing works per selected cell, so unselected cells in the same rows keep
                    ' their values. It also covers selected cells in columns left out of the
                    ' clipboard text, such as the product category and customer id columns. Paste
                    ' refills those columns from the name columns.
                    For r As Integer = 0 To selCount - 1
                        ' Record id columns are never cleared. Numeric product columns reset to 0,
                        ' the type to "Peso", the print format to "Std", and all other cells to an empty string.
                        If Not grid.Columns(grid.SelectedCells(r).ColumnIndex).Name = "ColumnProductId" And Not grid.Columns(grid.SelectedCells(r).ColumnIndex).Name = "ColumnCustomerId" And Not grid.Columns(grid.SelectedCells(r).ColumnIndex).Name = "ColumnCategoryId" And Not grid.Columns(grid.SelectedCells(r).ColumnIndex).Name = "ColumnFreetextId" Then
                            Select Case grid.Columns(grid.SelectedCells(r).ColumnIndex).Name
                                Case "ColumnProductTare"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductPrice"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductExpiry"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductPerUnit"
                                    grid.SelectedCells(r).Value = "Peso"
                                Case "ColumnProductUnitWeight"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductEan"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductPrintFormat"
                                    grid.SelectedCells(r).Value = "Std"
                                Case "ColumnProductCategoryId"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductCustomerId"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductCategoryIdName"
                                    grid.SelectedCells(r).Value = 0
                                Case "ColumnProductCustomerIdName"
                                    grid.SelectedCells(r).Value = 0
                                Case Else
                                    grid.SelectedCells(r).Value = String.Empty
                            End Select
                        End If
                    Next
                End If
                ' Sits outside the selection test, so the cursor is restored even when nothing was
                ' selected.
                Me.Cursor = Cursors.Default
            End If
            ' Set on every successful path, including an edit-mode cut and an empty selection.
            fileSaved = False
        Catch
            ' Cells already cleared stay cleared.
            Me.Cursor = Cursors.Default
            ' The file is still marked unsaved, because part of the selection may already have
            ' been cleared.
            fileSaved = False
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copy selected record
    ''' </summary>
    ''' <param name="table">Index table</param>
    Private Sub CopyRecord(ByVal table As Integer)
        ' Builds the same clipboard text as CutRecord but leaves the grid untouched, and it never
        ' changes fileSaved.
        Try
            Dim grid As DataGridView = DataGridFreetext
            Select Case table
                Case PRODUCT
                    grid = DataGridProducts
                Case CUSTOMER
                    grid = DataGridCustomers
                Case CATEGORY
                    grid = DataGridCategories
            End Select

            If grid.IsCurrentCellInEditMode Then
                ' In edit mode, only the selection inside the editing text box is copied.
                CType(grid.EditingControl, DataGridViewTextBoxEditingControl).Copy()
            Else
                ' Select rows by all cells selected
                If grid.SelectedCells.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor

                    ' Get header
                    Dim selText As String = String.Empty
                    For c As Integer = 1 To grid.ColumnCount - 1
                        If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                            If c > 1 Then
                                selText &= vbTab
                            End If
                            selText &= grid.Columns(c).HeaderText
                        End If
                    Next

                    ' Get selected rows
                    Dim selectedRows As New List(Of Integer)
                    For i As Integer = 0 To grid.SelectedCells.Count - 1
                        Dim r As Integer = grid.SelectedCells(i).RowIndex
                        If Not selectedRows.Contains(r) Then
                            selectedRows.Add(r)
                        End If
                    Next
                    selectedRows.Sort()

                    ' Get ordered records
                    For r As Integer = 0 To selectedRows.Count - 1
                        selText &= ControlChars.NewLine
                        For c As Integer = 1 To grid.ColumnCount - 1
                            If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                                If c > 1 Then
                                    selText &= vbTab
                                End If
                                If grid(c, selectedRows(r)).Selected Then
                                    selText &= grid(c, selectedRows(r)).Value.ToString().Replace(ControlChars.NewLine, "<CRLF>").Replace(vbLf, "<LF>").Replace(vbFormFeed, "<FF>")
                                Else
                                    selText &= "<null>"
                                End If
                            End If
                        Next
                    Next

                    ' Replaces the whole clipboard with the header line plus one line per selected
                    ' row.
                    Clipboard.SetText(selText)
                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch
            ' Any failure here ends the copy silently, and the clipboard keeps whatever it held
            ' before.
            Exit Sub
        End Try
    End Sub

#End Region

#Region " Paste record "

    ''' <summary>
    ''' Paste record
    ''' </summary>
    ''' <param name="table">Index table</param>
    Private Sub PasteRecord(ByVal table As Integer)
        Try
            Dim grid As DataGridView = DataGridFreetext
            Select Case table
                Case PRODUCT
                    grid = DataGridProducts
                Case CUSTOMER
                    grid = DataGridCustomers
                Case CATEGORY
                    grid = DataGridCategories
            End Select

            If grid.IsCurrentCellInEditMode Then
                ' While a cell is being typed in, clipboard text goes into the editor at the caret
                ' and no record parsing happens.
                CType(grid.EditingControl, DataGridViewTextBoxEditingControl).Paste()
            Else
                ' Select rows by all cells selected
                If grid.SelectedCells.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor

                    Dim selText As String = Clipboard.GetText(TextDataFormat.UnicodeText)
                    ' Only multi-line text is parsed, because a record block always has a header
                    ' line plus at least one record. A single line of text pastes nothing, yet
                    ' fileSaved is still set to False below.
                    If selText.Contains(vbLf) Then
                        ' Lines are split on CR only, so each piece after the first starts with
                        ' the LF of its CRLF, which is stripped per record below. Escaped values
                        ' hold no raw CR or LF, so the split cannot cut a value in two.
                        Dim arr() As String = selText.Split(ControlChars.Cr)

                        ' Get header
                        Dim selTextHeader As String = String.Empty
                        ' The header is rebuilt with the same column rules used when copying. The
                        ' exact match required below makes text copied from another grid or from
                        ' another program do nothing.
                        For c As Integer = 1 To grid.ColumnCount - 1
                            If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                                If c > 1 Then
                                    selTextHeader &= vbTab
                                End If
                                selTextHeader &= grid.Columns(c).HeaderText
                            End If
                        Next

                        If selTextHeader = arr(0) Then
                            ' Get selected rows
                            Dim selectedRows As New List(Of Integer)
                            ' Target rows are those holding a selected cell, in grid order, which
                            ' mirrors how they were copied.
                            For i As Integer = 0 To grid.SelectedCells.Count - 1
                                Dim r As Integer = grid.SelectedCells(i).RowIndex
                                If Not selectedRows.Contains(r) Then
                                    selectedRows.Add(r)
                                End If
                            Next
                            selectedRows.Sort()

                            ' Paste records
                            Dim totRows As Integer = arr.Length - 1
                            If selectedRows.Count < totRows Then
                                totRows = selectedRows.Count
                            End If
                            For r As Integer = 0 To totRows - 1
                                ' The field counter advances for every column included in the
                                ' layout, whether or not the cell is written, so field n always
                                ' lines up with the nth included column.
                                Dim selTextRecord() As String = arr(r + 1).Replace(vbLf, String.Empty).Split(CChar(vbTab))
                                Dim selTextRecordCol As Integer = 0
                                For c As Integer = 1 To grid.ColumnCount - 1
                                    If Not grid Is DataGridProducts Or Not c = ColumnProductCategoryId.Index And Not c = ColumnProductCustomerId.Index Then
                                        ' A cell is overwritten only if it is selected in the
                                        ' target and the source field is not <null>. Cells outside
                                        ' the copied selection therefore keep their current
                                        ' values.
                                        If grid(c, selectedRows(r)).Selected And Not selTextRecord(selTextRecordCol) = "<null>" Then
                                            grid(c, selectedRows(r)).Value = selTextRecord(selTextRecordCol).Replace("<LF>", vbLf).Replace("<CRLF>", ControlChars.NewLine).Replace("<FF>", vbFormFeed)
                                            ' For the product category and customer name columns,
                                            ' the raw field text is also written to the column
                                            ' just to the left (c - 1), which is expected to be
                                            ' the matching id column. The copied field holds the
                                            ' cell's value, not its displayed name.
                                            If grid Is DataGridProducts And (c = ColumnProductCategoryIdName.Index Or c = ColumnProductCustomerIdName.Index) Then
                                                grid(c - 1, selectedRows(r)).Value = selTextRecord(selTextRecordCol)
                                            End If
                                        End If
                                        selTextRecordCol += 1
                                    End If
                                Next
                            Next
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                End If
            End If
            ' Set even when nothing was pasted, for example after a header mismatch.
            fileSaved = False
        Catch
            ' Rows already written keep their new values.
            Me.Cursor = Cursors.Default
            fileSaved = False
            Exit Sub
        End Try
    End Sub

#End Region

#Region " Management timers events "

    ''' <summary>
    ''' Event Tick Timer Application
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub TimerApplication_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerApplication.Tick
        ' Each tick runs the four management steps in this fixed order.
        ScrollManagement()
        SaveManagement()
        DescriptionsManagement()
        CommunicationManagement()
    End Sub

#End Region

#Region " Select table "

    ''' <summary>
    ''' Event Click Button Products
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblProductsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblProductsButton.Click
        ' Clicking calls SelectTable even when that table is already shown, whereas the F5 to F8
        ' keys skip the call in that case.
        SelectTable(PRODUCT)
    End Sub

    ''' <summary>
    ''' Event Click Button Customers
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblCustomersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCustomersButton.Click
        SelectTable(CUSTOMER)
    End Sub

    ''' <summary>
    ''' Event Click Button Categories
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblCategoriesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCategoriesButton.Click
        SelectTable(CATEGORY)
    End Sub

    ''' <summary>
    ''' Event Click Button Freetext
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblFreetextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblFreetextButton.Click
        SelectTable(FREETXT)
    End Sub

#End Region

#Region " Event Description Control "

    ''' <summary>
    ''' Event Click descriptions enabled button
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblDescriptionsEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDescriptionsEnabled.Click
        ' Each click flips descriptionsEnabled. The label's colour here changes only on mouse
        ' enter and leave, not with the flag.
        If descriptionsEnabled Then
            descriptionsEnabled = False
        Else
            descriptionsEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Event Mouse Enter descriptions enabled button
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblDescriptionsEnabled_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDescriptionsEnabled.MouseEnter
        LblDescriptionsEnabled.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Event Mouse Leave descriptions enabled button
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub LblDescriptionsEnabled_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDescriptionsEnabled.MouseLeave
        ' Restores the grey idle colour that MouseEnter replaced with white.
        LblDescriptionsEnabled.ForeColor = Color.FromArgb(85, 85, 85)
    End Sub

#End Region

#Region " Events Buttons Up and Down "

    ''' <summary>
    ''' Event mouse enter down pressed
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnDown_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownProduct.MouseEnter, BtnDownCustomer.MouseEnter, BtnDownCategory.MouseEnter, BtnDownFreetext.MouseEnter
        ' The down arrows swap between three images: enter on hover, down while pressed and normal
        ' after the mouse leaves.
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowDX_enter
    End Sub

    ''' <summary>
    ''' Event mouse enter up pressed
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnUp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpProduct.MouseEnter, BtnUpCustomer.MouseEnter, BtnUpCategory.MouseEnter, BtnUpFreetext.MouseEnter
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowSX_enter
    End Sub

    ''' <summary>
    ''' Event mouse leave down pressed
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnDown_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownProduct.MouseLeave, BtnDownCustomer.MouseLeave, BtnDownCategory.MouseLeave, BtnDownFreetext.MouseLeave
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowDX_normal
    End Sub

    ''' <summary>
    ''' Event mouse leave up pressed
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnUp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpProduct.MouseLeave, BtnUpCustomer.MouseLeave, BtnUpCategory.MouseLeave, BtnUpFreetext.MouseLeave
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowSX_normal
    End Sub

    ''' <summary>
    ''' Event mouse down down
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDownProduct.MouseDown, BtnDownCustomer.MouseDown, BtnDownCategory.MouseDown, BtnDownFreetext.MouseDown
        ' Each press moves the matching grid's binding source exactly one record forward.
        Dim button As Panel = DirectCast(sender, Panel)
        button.BackgroundImage = My.Resources.WhiteArrowDX_down
        Select Case True
            Case button Is BtnDownProduct
                ProductsBindingSource.MoveNext()
            Case button Is BtnDownCustomer
                CustomersBindingSource.MoveNext()
            Case button Is BtnDownCategory
                CategoriesBindingSource.MoveNext()
            Case button Is BtnDownFreetext
                FreetextBindingSource.MoveNext()
        End Select
        ' Stays True until MouseUp, so the pressed state outlasts this single move.
        downPressed = True
        ' Taking focus onto the button means an id text box that had focus is no longer the active
        ' control. Its TextChanged handler therefore ignores text changes until the user focuses
        ' it again.
        Me.ActiveControl = button
    End Sub

    ''' <summary>
    ''' Event mouse down up
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnUpProduct.MouseDown, BtnUpCustomer.MouseDown, BtnUpCategory.MouseDown, BtnUpFreetext.MouseDown
        ' Each press moves the matching grid's binding source exactly one record back.
        Dim button As Panel = DirectCast(sender, Panel)
        button.BackgroundImage = My.Resources.WhiteArrowSX_down
        Select Case True
            Case button Is BtnUpProduct
                ProductsBindingSource.MovePrevious()
            Case button Is BtnUpCustomer
                CustomersBindingSource.MovePrevious()
            Case button Is BtnUpCategory
                CategoriesBindingSource.MovePrevious()
            Case button Is BtnUpFreetext
                FreetextBindingSource.MovePrevious()
        End Select
        upPressed = True
        Me.ActiveControl = button
    End Sub

    ''' <summary>
    ''' Event mouse up down
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnDown_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDownProduct.MouseUp, BtnDownCustomer.MouseUp, BtnDownCategory.MouseUp, BtnDownFreetext.MouseUp
        ' On release the pointer is still over the button, so the hover image comes back rather
        ' than the normal one.
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowDX_enter
        downPressed = False
    End Sub

    ''' <summary>
    ''' Event mouse up up
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnUp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnUpProduct.MouseUp, BtnUpCustomer.MouseUp, BtnUpCategory.MouseUp, BtnUpFreetext.MouseUp
        ' On release the pointer is still over the button, so the hover image comes back rather
        ' than the normal one.
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteArrowSX_enter
        upPressed = False
    End Sub

#End Region

#Region " Events Buttons Search "

    ''' <summary>
    ''' Event mouse enter search
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnSearchProduct_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchProduct.MouseEnter, BtnSearchCustomer.MouseEnter, BtnSearchCategory.MouseEnter
        ' Shared by the three search buttons, which swap between hover and normal images.
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteSearchButton_enter
    End Sub

    ''' <summary>
    ''' Event mouse leave search
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub BtnSearchProduct_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchProduct.MouseLeave, BtnSearchCustomer.MouseLeave, BtnSearchCategory.MouseLeave
        DirectCast(sender, Panel).BackgroundImage = My.Resources.WhiteSearchButton_normal
    End Sub


#End Region

#Region " Event when keypad F5 F6 F7 F8 is pressed"

    ''' <summary>
    ''' Process Shortcut Key Select Table
    ''' </summary>
    ''' <param name="msg">Message</param>
    ''' <param name="keyPressed">Key pressed</param>
    ''' <returns>Processed</returns>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyPressed As System.Windows.Forms.Keys) As Boolean
        ' F5 to F8 switch tables only when the target table is not already current. After a switch
        ' the function returns its default False, so the key still goes through normal processing.
        ' Pressing F5 while products are shown reaches Case Else and goes straight to the base
        ' handler.
        Select Case True
            Case keyPressed = Keys.F5 AndAlso currentTable <> PRODUCT
                SelectTable(PRODUCT)
            Case keyPressed = Keys.F6 AndAlso currentTable <> CUSTOMER
                SelectTable(CUSTOMER)
            Case keyPressed = Keys.F7 AndAlso currentTable <> CATEGORY
                SelectTable(CATEGORY)
            Case keyPressed = Keys.F8 AndAlso currentTable <> FREETXT
                SelectTable(FREETXT)
            Case Else
                ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyPressed)
        End Select
    End Function

#End Region

#Region " Filter the characters in datagrid "

    ''' <summary>
    ''' Event when change control (cell datagrid) of editing
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGrid_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridProducts.EditingControlShowing, DataGridCustomers.EditingControlShowing, DataGridCategories.EditingControlShowing
        Try
            ' CType throws for a non-TextBox editor, such as a combo box cell, and the Catch then
            ' exits, so those cells get no key filter.
            Dim tb As TextBox = CType(e.Control, TextBox)
            If tb IsNot Nothing Then
                ' The grid shows the same text box for each edit, so the filter is added once.
                RemoveHandler tb.KeyPress, AddressOf DataGridCell_KeyPress
                ' Removing the handler before adding it keeps exactly one subscription however
                ' often the same editor is reused.
                AddHandler tb.KeyPress, AddressOf DataGridCell_KeyPress
            End If
        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Event when press a key in the cell of datagrid
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridCell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Blocks code 127 and above, which is DEL and every non-ASCII character, except € and °.
        ' Codes below 32, such as backspace, pass. "é" (233) is rejected with a beep, while "A"
        ' (65) is accepted.
        If AscW(e.KeyChar) >= 127 And e.KeyChar <> "€" And e.KeyChar <> "°" Then
            e.Handled = True
            Beep()
        End If
    End Sub

#End Region

#Region " Event Data Errors fields"

    ''' <summary>
    ''' Event data error bindind source products
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub ProductsBindingSource_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles ProductsBindingSource.DataError
        ' Binding-source errors are only shown to the user, and the data is left as it is.
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Event data error datagrid products
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridProducts_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridProducts.DataError
        Try
            ' Errors raised while scrolling, deleting rows or measuring preferred size are
            ' ignored. A failed commit in a numeric product column resets the cell to 0; then, as
            ' for any other error, the edit is cancelled, so the cell shows its stored value.
            If Not e.Context = DataGridViewDataErrorContexts.Scroll And Not e.Context = DataGridViewDataErrorContexts.RowDeletion And Not e.Context = DataGridViewDataErrorContexts.PreferredSize Then
                If e.Context = DataGridViewDataErrorContexts.Commit And (e.ColumnIndex = DataGridProducts.Columns("ColumnProductTare").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductPrice").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductExpiry").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductUnitWeight").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductEan").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductCategoryId").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductCustomerId").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductCategoryIdName").Index Or e.ColumnIndex = DataGridProducts.Columns("ColumnProductCustomerIdName").Index) Then
                    ' A category or customer chosen by name stores the record's ID, which the
                    ' editing combo box holds as its SelectedValue.
                    Dim combo As ComboBox = TryCast(DataGridProducts.EditingControl, ComboBox)
                    ' A text cell has no combo editor, so a failed commit there stores 0. Typing
                    ' "abc" into the price column gives 0.
                    If combo IsNot Nothing AndAlso combo.SelectedValue IsNot Nothing Then
                        DataGridProducts(e.ColumnIndex, e.RowIndex).Value = combo.SelectedValue
                    Else
                        DataGridProducts(e.ColumnIndex, e.RowIndex).Value = 0
                    End If
                End If
                ' Runs after any reset for every error that is not ignored, so the editor drops
                ' the rejected text.
                DataGridProducts.CancelEdit()
            End If
        Catch ex As Exception
            ' If handling fails, the grid's original error message is shown, not the message of
            ' the new exception.
            MsgBox(e.Exception.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Category and customer cells show the record's name
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridProducts_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGridProducts.CellFormatting
        Dim column As DataGridViewComboBoxColumn = TryCast(DataGridProducts.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
        ' Only combo columns with a ValueMember and integer cell values are mapped. Any other
        ' value is displayed unchanged.
        If column IsNot Nothing AndAlso column.ValueMember <> String.Empty AndAlso TypeOf e.Value Is Integer Then
            Dim source As BindingSource = CType(column.DataSource, BindingSource)
            ' Looks up the row whose ValueMember field equals the cell value, for example value 3
            ' finds the row with id 3, and shows that row's DisplayMember. When no row matches
            ' (index -1), the raw value is displayed. The column's source is expected to be a
            ' BindingSource of DataRowView items.
            Dim index As Integer = source.Find(column.ValueMember, e.Value)
            If index >= 0 Then
                e.Value = CType(source(index), DataRowView)(column.DisplayMember)
                e.FormattingApplied = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Event data error bindind source customers
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub CustomersBindingSource_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles CustomersBindingSource.DataError
        ' Binding-source errors are only shown to the user, and the data is left as it is.
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Event data error datagrid customers
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridCustomers_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridCustomers.DataError
        Try
            ' Any data error in this grid simply reverts the cell to its stored value, and a
            ' message appears only if CancelEdit itself fails.
            DataGridCustomers.CancelEdit()
        Catch ex As Exception
            MsgBox(e.Exception.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Event data error bindind source categories
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub CategoriesBindingSource_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles CategoriesBindingSource.DataError
        ' Binding-source errors are only shown to the user, and the data is left as it is.
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Event data error datagrid categories
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridCategories_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridCategories.DataError
        Try
            ' Any data error in this grid simply reverts the cell to its stored value, and a
            ' message appears only if CancelEdit itself fails.
            DataGridCategories.CancelEdit()
        Catch ex As Exception
            MsgBox(e.Exception.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Event data error bindind source freetext
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub FreetextBindingSource_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles FreetextBindingSource.DataError
        ' Binding-source errors are only shown to the user, and the data is left as it is.
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Event data error datagrid freetext
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridFreetext_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridFreetext.DataError
        Try
            ' Any data error in this grid simply reverts the cell to its stored value, and a
            ' message appears only if CancelEdit itself fails.
            DataGridFreetext.CancelEdit()
        Catch ex As Exception
            MsgBox(e.Exception.Message)
        End Try
    End Sub

#End Region

#Region " Event pos record "

    ''' <summary>
    ''' Event text changed textboxes id
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub TxbId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxbIdProduct.TextChanged, TxbIdCustomer.TextChanged, TxbIdCategory.TextChanged, TxbIdFreetext.TextChanged
        ' Reacts only while the box has focus, so text changes made while another control is
        ' active are ignored.
        If sender Is Me.ActiveControl Then
            Dim box As TextBox = DirectCast(sender, TextBox)
            Dim bs As BindingSource

            Select Case True
                Case box Is TxbIdProduct
                    bs = ProductsBindingSource
                Case box Is TxbIdCustomer
                    bs = CustomersBindingSource
                Case box Is TxbIdCategory
                    bs = CategoriesBindingSource
                Case Else
                    bs = FreetextBindingSource
            End Select

            ' Clearing the box moves to the first record.
            If box.Text = String.Empty Then
                bs.MoveFirst()
            Else
                If IsNumeric(box.Text) Then
                    ' Ids are 1-based and positions 0-based, so "12" moves to position 11. Values
                    ' below 1 go to the first record, values past the list, however large, to the
                    ' last. IsNumeric also accepts decimals, which CInt rounds: "2.6" gives position 2.
                    Dim id As Integer = CInt(Math.Min(Math.Max(CDbl(box.Text), 0), bs.Count + 1)) - 1
                    ' After the clamp above, the value lies between -1 and the record count, and a
                    ' negative result is raised to 0.
                    If id < 0 Then
                        id = 0
                    ElseIf id > bs.Count Then
                        id = bs.Count
                    End If
                    bs.Position = id
                Else
                    ' Non-numeric input beeps and shows the current record number again, selected
                    ' so the next key replaces it. "12x" at position 4 becomes "5". That
                    ' assignment fires this handler again with numeric text, which moves to the
                    ' same position.
                    Beep()
                    box.Text = (bs.Position + 1).ToString()
                    box.SelectAll()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Event when the current change cell datagrid
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGrid_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridProducts.CurrentCellChanged, DataGridCustomers.CurrentCellChanged, DataGridCategories.CurrentCellChanged, DataGridFreetext.CurrentCellChanged
        Try
            Dim grid As DataGridView = DirectCast(sender, DataGridView)
            ' Making column 0 current selects the whole row, while other columns keep plain cell
            ' selection. An error such as a missing current cell, for instance while the grid is
            ' being emptied, is ignored.
            If grid.CurrentCell.RowIndex >= 0 AndAlso grid.CurrentCell.ColumnIndex = grid.Columns(0).Index Then
                grid.CurrentRow.Selected = True
            End If
        Catch
            Exit Sub 'Only catch
        End Try
    End Sub

#End Region

#Region " Event Cell Begin and End Edit "

    ''' <summary>
    ''' Descriptions start writing
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGridProducts_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridProducts.CellBeginEdit
        ' The descriptions column never edits inside the grid. The in-grid edit is cancelled and
        ' the dialog writes the cell value directly.
        If e.ColumnIndex = DataGridProducts.Columns("ColumnProductDescriptions").Index Then
            e.Cancel = True
            WriteDescriptions()
        End If
    End Sub

    ''' <summary>
    ''' Trim the cell text at the end of editing
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub DataGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProducts.CellEndEdit, DataGridCustomers.CellEndEdit, DataGridCategories.CellEndEdit
        Try
            Dim grid As DataGridView = DirectCast(sender, DataGridView)

            ' Strips leading and trailing spaces only, not tabs or line breaks, from every edited
            ' cell except descriptions. The free-text grid is not wired to this handler.
            If Not grid.Columns(e.ColumnIndex).Name = "ColumnProductDescriptions" Then
                grid(e.ColumnIndex, e.RowIndex).Value = grid(e.ColumnIndex, e.RowIndex).Value.ToString().TrimStart(" "c).TrimEnd(" "c)
            End If
        Catch
            ' A failure here, such as an empty cell value, leaves the cell untrimmed.
            Exit Sub 'Only Catch
        End Try
    End Sub

#End Region

End Class
