' A search dialog over three tables (products, customers and categories), each shown through its
' own binding source, grid, search box and position box, and filled from an XML file when one is
' given. The caller sets table, id and file before showing; Load reads the file, SetSearchTable
' lays out the chosen table, and SearchRecords turns the chosen field and the search box text into
' a BindingSource filter, then reselects the record whose ID equals id. Field link clicks and
' typing in the search box run SearchRecords again, while the arrow panels and the timer move the
' current row, with the timer repeating the move faster the longer an arrow is held and keeping
' the position box and record count in step. When the form closes, the ID of the active table's
' current row is written back to id, or 0 when the filtered list is empty.
Imports System.ComponentModel

Public Class FormRicerca
    ''' <summary>
    ''' Table selectors for currentTable. In the Select Case blocks any value other than PRODUCT or
    ''' CUSTOMER is handled as categories, and CATEGORY also marks where field links stop being used
    ''' (currentTable &lt; CATEGORY).
    ''' </summary>
    Private Const PRODUCT As Integer = 0
    Private Const CUSTOMER As Integer = 1
    Private Const CATEGORY As Integer = 2
    ''' <summary>
    ''' A product file whose name ends with this extension shows the five extra product field links
    ''' 5 to 9; any other product file shows only links 0 to 4.
    ''' </summary>
    Const LA688_EXT As String = ".odcl"
    Const WPAN_EXT As String = ".odcw"
    Private currentTable As Integer
    ''' <summary>
    ''' Field index of the last search. SearchRecords compares it with the requested field so the
    ''' search box is cleared and the grid columns rebuilt only when the field changes; for
    ''' categories it is kept at 0.
    ''' </summary>
    Private currentParameter As Integer
    ''' <summary>
    ''' Record ID to reselect after every search; FormClosing overwrites it with the ID of the row
    ''' that is current on close, or 0.
    ''' </summary>
    Private currentId As Integer
    Private currentFile As String
    ''' <summary>
    ''' Set by an arrow panel's MouseDown and cleared by its MouseUp; ScrollManagement reads both on
    ''' each timer tick to repeat the move while the button is held.
    ''' </summary>
    Private downPressed As Boolean
    Private upPressed As Boolean
    ''' <summary>
    ''' Number of timer ticks an arrow has been held, reset to 0 on the first tick with neither
    ''' arrow pressed.
    ''' </summary>
    Private countUpDownPressed As Integer
    ' The fonts of the chosen and of the other field links, made once for every search.
    Private Shared ReadOnly boldLinkFont As New Font("Tahoma", 9, FontStyle.Bold), regularLinkFont As New Font("Tahoma", 9, FontStyle.Regular)

#Region "Proprieta' controllo"
    ''' <summary>
    ''' Set before showing to preselect a record; read after closing to get the chosen record's ID.
    ''' </summary>
    Public Property id() As Integer
        Get
            Return currentId
        End Get
        Set(ByVal value As Integer)
            currentId = value
        End Set
    End Property
    ''' <summary>
    ''' Read during Load, so it must be set before the form is shown.
    ''' </summary>
    Public Property table() As Integer
        Get
            Return currentTable
        End Get
        Set(ByVal value As Integer)
            currentTable = value
        End Set
    End Property
    ''' <summary>
    ''' For the product table this must not be Nothing, since SetSearchTable calls EndsWith on it
    ''' during Load.
    ''' </summary>
    Public Property file() As String
        Get
            Return currentFile
        End Get
        Set(ByVal value As String)
            currentFile = value
        End Set
    End Property
#End Region

#Region "Handler"
    ''' <summary>
    ''' Closing here still runs FormClosing, so the row that is current at that moment becomes the
    ''' result, just as with a double-click.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opacity rises by 0.05 per tick until it is no longer below 0.9. Each tick also drives
    ''' ScrollManagement, so the arrow auto-repeat is measured in ticks of this timer.
    ''' </summary>
    Private Sub TimerApplication_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerApplication.Tick
        If Me.Opacity < 0.9 Then Me.Opacity += 0.05
        ScrollManagement()
    End Sub
    ''' <summary>
    ''' The binding sources are filtered, so Count is the number of rows left by the last search;
    ''' with no rows the result is 0.
    ''' </summary>
    Private Sub FormRicerca_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case currentTable
            Case PRODUCT
                currentId = 0
                If ProductsBindingSource.Count > 0 Then
                    Dim mRow As DataRowView = DirectCast(ProductsBindingSource.Current, DataRowView)
                    currentId = mRow("ID")
                End If
            Case CUSTOMER
                currentId = 0
                If CustomersBindingSource.Count > 0 Then
                    Dim mRow As DataRowView = DirectCast(CustomersBindingSource.Current, DataRowView)
                    currentId = mRow("ID")
                End If
            Case Else
                currentId = 0
                If CategoriesBindingSource.Count > 0 Then
                    Dim mRow As DataRowView = DirectCast(CategoriesBindingSource.Current, DataRowView)
                    currentId = mRow("ID")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' currentParameter is 0 and the first search uses field 1, so the column layout and
    ''' autocomplete are built on this first pass. The data is read first, so that the first
    ''' search finds and selects the record with the given id.
    ''' </summary>
    Private Sub FormRicerca_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        currentParameter = 0

        ' In a Visual Basic string comparison Nothing equals the empty string, so both skip
        ' reading and leave the data set's current contents in place.
        If currentFile <> String.Empty Then
            ' Clear comes first so rows from an earlier file are not merged with the rows read
            ' now; ReadSchema uses the schema stored inside the XML.
            DataSetArchive.Clear()
            DataSetArchive.ReadXml(currentFile, XmlReadMode.ReadSchema)
        End If
        SetSearchTable()
    End Sub
#End Region

    ''' <summary>
    ''' Shows the layout panel of the chosen table and hides the other two, captions and shows or
    ''' hides the ten field links, then runs the first search on field 1.
    ''' </summary>
    Private Sub SetSearchTable()
        Select Case currentTable
            Case PRODUCT
                TlpProducts.Visible = True
                TlpCustomers.Visible = False
                TlpCategories.Visible = False
                LinkLabel0.Text = "Codice prodotto"
                LinkLabel1.Text = "Nome prodotto"
                LinkLabel2.Text = "Tara associata"
                LinkLabel3.Text = "Prezzo associato"
                LinkLabel4.Text = "Giorni validità"
                LinkLabel5.Text = "Corpo/Peso"
                LinkLabel6.Text = "Peso nominale"
                LinkLabel7.Text = "Codice EAN"
                LinkLabel8.Text = "Categoria"
                LinkLabel9.Text = "Cliente associato"
                If currentFile.EndsWith(LA688_EXT) Then
                    LinkLabel5.Visible = True
                    LinkLabel6.Visible = True
                    LinkLabel7.Visible = True
                    LinkLabel8.Visible = True
                    LinkLabel9.Visible = True
                Else
                    LinkLabel5.Visible = False
                    LinkLabel6.Visible = False
                    LinkLabel7.Visible = False
                    LinkLabel8.Visible = False
                    LinkLabel9.Visible = False
                End If
                LinkLabel0.Visible = True
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                LinkLabel3.Visible = True
                LinkLabel4.Visible = True
            Case CUSTOMER
                TlpCustomers.Visible = True
                TlpProducts.Visible = False
                TlpCategories.Visible = False
                LinkLabel0.Text = "Codice cliente"
                LinkLabel1.Text = "Nome cliente"
                LinkLabel2.Text = "Indirizzo cliente"
                LinkLabel3.Text = "CAP/Città cliente"
                LinkLabel4.Text = "P.IVA/C.Fiscale"
                LinkLabel0.Visible = True
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                LinkLabel3.Visible = True
                LinkLabel4.Visible = True
                LinkLabel5.Visible = False
                LinkLabel6.Visible = False
                LinkLabel7.Visible = False
                LinkLabel8.Visible = False
                LinkLabel9.Visible = False
            ' Categories have no field links; their only search is by name.
            Case Else
                TlpCategories.Visible = True
                TlpProducts.Visible = False
                TlpCustomers.Visible = False
                LinkLabel0.Visible = False
                LinkLabel1.Visible = False
                LinkLabel2.Visible = False
                LinkLabel3.Visible = False
                LinkLabel4.Visible = False
                LinkLabel5.Visible = False
                LinkLabel6.Visible = False
                LinkLabel7.Visible = False
                LinkLabel8.Visible = False
                LinkLabel9.Visible = False
                ' TxbSearch_TextChanged searches only when the box is the active control, so
                ' clearing it here starts no search of its own; the call below then lists every
                ' category whose name matches the empty pattern.
                TxbSearchCategory.Text = String.Empty
        End Select
        SearchRecords(1)
    End Sub
    ''' <summary>
    ''' The whole search runs inside Try, and any exception ends it with no message, leaving
    ''' whatever filter and layout were set before the failing step.
    ''' </summary>
    Private Sub SearchRecords(ByVal parameter As Integer)
        Try
            ' The links are looked up by the names LinkLabel0 to LinkLabel9 among the direct
            ' children of PnlMain. The chosen link is drawn white and bold and names the search
            ' field in LblSearchParameter.
            If currentTable < CATEGORY Then
                For count As Integer = 0 To 9
                    Dim lnkLabel As LinkLabel = PnlMain.Controls("LinkLabel" & count.ToString())
                    If count = parameter Then
                        lnkLabel.LinkColor = Color.White
                        lnkLabel.Font = boldLinkFont
                        LblSearchParameter.Text = lnkLabel.Text & " :"
                    Else
                        lnkLabel.LinkColor = Color.Gainsboro
                        lnkLabel.Font = regularLinkFont
                    End If
                Next
            End If
            Select Case currentTable
                Case PRODUCT
                    ' The search box is reset and the autocomplete list and grid columns are
                    ' rebuilt only when the field changes; typing into the same field just
                    ' refilters.
                    If currentParameter <> parameter Then
                        TxbSearchProduct.Focus()
                        TxbSearchProduct.Text = String.Empty
                        TxbSearchProduct.AutoCompleteCustomSource.Clear()
                        ' Field 5 accepts only the two stored values, so those two words are the
                        ' whole completion list.
                        If parameter = 5 Then
                            TxbSearchProduct.AutoCompleteCustomSource.Add("Corpo")
                            TxbSearchProduct.AutoCompleteCustomSource.Add("Peso")
                        ElseIf parameter = 8 Then
                            ' The walk starts at position 1 and moves Count − 1 rows, so the row
                            ' at position 0 is never suggested. With 3 categories, positions 1 and
                            ' 2 are added. It also leaves the categories binding source moved to
                            ' its last row, and a name already in the list is not added twice.
                            CategoriesBindingSource.Position = 1
                            Dim mRowCat As DataRowView
                            For i As Integer = 1 To CategoriesBindingSource.Count - 1
                                mRowCat = DirectCast(CategoriesBindingSource.Current, DataRowView)
                                If Not TxbSearchProduct.AutoCompleteCustomSource.Contains(mRowCat("Name").ToString()) Then
                                    TxbSearchProduct.AutoCompleteCustomSource.Add(mRowCat("Name").ToString())
                                End If
                                CategoriesBindingSource.MoveNext()
                            Next
                        ElseIf parameter = 9 Then
                            ' The same walk over customers, starting at position 1 and leaving the
                            ' customers binding source on its last row.
                            CustomersBindingSource.Position = 1
                            Dim mRowCust As DataRowView
                            For i As Integer = 1 To CustomersBindingSource.Count - 1
                                mRowCust = DirectCast(CustomersBindingSource.Current, DataRowView)
                                If Not TxbSearchProduct.AutoCompleteCustomSource.Contains(mRowCust("Name").ToString()) Then
                                    TxbSearchProduct.AutoCompleteCustomSource.Add(mRowCust("Name").ToString())
                                End If
                                CustomersBindingSource.MoveNext()
                            Next
                        End If
                        ' Columns 0, 1 and 2 are always shown, plus column parameter + 1. For
                        ' field 3 the grid shows columns 0, 1, 2 and 4: column 2 is set to Fill,
                        ' then drops to its minimum width when column 4 is reached, and column 4
                        ' fills instead. For fields 0 and 1 the extra column is one of the first
                        ' three, so only columns 0 to 2 show and column 2 fills.
                        For j As Integer = 0 To DataGridProducts.ColumnCount - 1
                            If j < 3 Or j = parameter + 1 Then
                                If j > 1 Then
                                    If j > 2 Then
                                        DataGridProducts.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                                        DataGridProducts.Columns(2).Width = DataGridProducts.Columns(2).MinimumWidth
                                    End If
                                    DataGridProducts.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                                End If
                                DataGridProducts.Columns(j).Visible = True
                            Else
                                DataGridProducts.Columns(j).Visible = False
                            End If
                        Next
                    End If
                    currentParameter = parameter
                    Dim pattern As String = String.Empty
                    ' TrimStart(" ") and TrimEnd(" ") remove only space characters, not tabs.
                    If parameter < 2 Then
                        pattern = TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")
                    ElseIf parameter = 5 Then
                        If TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ").ToUpper().StartsWith("C") Then
                            pattern = "Corpo"
                        ElseIf TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ").ToUpper().StartsWith("P") Then
                            pattern = "Peso"
                        End If
                    ElseIf parameter = 8 Then
                        If TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ") <> String.Empty Then
                            ' Find returns the position of the row whose Name matches exactly, and
                            ' that row's ID goes into the CategoryId comparison; -1 when none
                            ' does. An empty box gives 0.
                            Dim idx As Integer = CategoriesBindingSource.Find("Name", TxbSearchProduct.Text)
                            pattern = If(idx >= 0, DirectCast(CategoriesBindingSource(idx), DataRowView)("ID").ToString(), "-1")
                        Else
                            pattern = "0"
                        End If
                    ElseIf parameter = 9 Then
                        If TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ") <> String.Empty Then
                            Dim idx As Integer = CustomersBindingSource.Find("Name", TxbSearchProduct.Text)
                            pattern = If(idx >= 0, DirectCast(CustomersBindingSource(idx), DataRowView)("ID").ToString(), "-1")
                        Else
                            pattern = "0"
                        End If
                    Else
                        ' Numeric fields: a value under 1000 is used for every field, and a value
                        ' from 1000 up to under 10000000 for every field except 4. For example,
                        ' 1500 gives 1500 for field 3 and -1 for field 4. Non-numeric text gives
                        ' -1, which keeps the filter expression a valid numeric comparison.
                        If IsNumeric(TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")) Then
                            If CDbl(TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")) < 1000 Then
                                ' IsNumeric and CDbl read the text in the current culture, while
                                ' the invariant culture writes it with a point as the decimal
                                ' separator, as the filter expression needs.
                                pattern = CDbl(TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")).ToString(System.Globalization.CultureInfo.InvariantCulture)
                            ElseIf parameter <> 4 And CDbl(TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")) < 10000000 Then
                                pattern = CDbl(TxbSearchProduct.Text.TrimStart(" ").TrimEnd(" ")).ToString(System.Globalization.CultureInfo.InvariantCulture)
                            Else
                                pattern = "-1"
                            End If
                        Else
                            pattern = "-1"
                        End If
                    End If
                    ' Doubling single quotes keeps a quote typed in the box inside the string
                    ' literal of the filter expression.
                    pattern = pattern.Replace("'", "''")
                    ' Fields 0 and 1 match a substring with LIKE, 5 compares text, and the rest
                    ' compare numbers. Every filter adds ID > 0, so rows with an ID of 0 or less
                    ' never appear.
                    Select Case parameter
                        Case 0
                            ProductsBindingSource.Filter = "(Code LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 1
                            ProductsBindingSource.Filter = "(Name LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 2
                            ProductsBindingSource.Filter = "(Tare = " & pattern & ") AND (ID > 0)"
                        Case 3
                            ProductsBindingSource.Filter = "(Price = " & pattern & ") AND (ID > 0)"
                        Case 4
                            ProductsBindingSource.Filter = "(Expiry = " & pattern & ") AND (ID > 0)"
                        Case 5
                            ProductsBindingSource.Filter = "(PerUnit = '" & pattern & "') AND (ID > 0)"
                        Case 6
                            ProductsBindingSource.Filter = "(UnitWeight = " & pattern & ") AND (ID > 0)"
                        Case 7
                            ProductsBindingSource.Filter = "(Ean = " & pattern & ") AND (ID > 0)"
                        Case 8
                            ProductsBindingSource.Filter = "(CategoryId = " & pattern & ") AND (ID > 0)"
                        Case 9
                            ProductsBindingSource.Filter = "(CustomerId = " & pattern & ") AND (ID > 0)"
                    End Select
                    ' If the record with currentId is still in the filtered list it becomes
                    ' current again; otherwise the position stays where the new filter left it.
                    Dim idxProduct As Integer = ProductsBindingSource.Find("ID", currentId)
                    If idxProduct >= 0 Then ProductsBindingSource.Position = idxProduct
                Case CUSTOMER
                    ' Customers get the same column rule as products, with field n in grid column
                    ' n + 1, but no autocomplete list.
                    If currentParameter <> parameter Then
                        TxbSearchCustomer.Focus()
                        TxbSearchCustomer.Text = String.Empty
                        For k As Integer = 0 To DataGridCustomers.ColumnCount - 1
                            If k < 3 Or k = parameter + 1 Then
                                If k > 1 Then
                                    If k > 2 Then
                                        DataGridCustomers.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                                        DataGridCustomers.Columns(2).Width = DataGridCustomers.Columns(2).MinimumWidth
                                    End If
                                    DataGridCustomers.Columns(k).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                                End If
                                DataGridCustomers.Columns(k).Visible = True
                            Else
                                DataGridCustomers.Columns(k).Visible = False
                            End If
                        Next
                    End If
                    currentParameter = parameter
                    ' Every customer field is text, so every search is a trimmed, quote-escaped
                    ' substring match.
                    Dim pattern As String = TxbSearchCustomer.Text.TrimStart(" ").TrimEnd(" ")
                    pattern = pattern.Replace("'", "''")
                    Select Case parameter
                        Case 0
                            CustomersBindingSource.Filter = "(Code LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 1
                            CustomersBindingSource.Filter = "(Name LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 2
                            CustomersBindingSource.Filter = "(Address LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 3
                            CustomersBindingSource.Filter = "(City LIKE '%" & pattern & "%') AND (ID > 0)"
                        Case 4
                            CustomersBindingSource.Filter = "(Iva LIKE '%" & pattern & "%') AND (ID > 0)"
                    End Select
                    Dim idxCustomer As Integer = CustomersBindingSource.Find("ID", currentId)
                    If idxCustomer >= 0 Then CustomersBindingSource.Position = idxCustomer
                Case Else
                    ' Categories are searched only by name, so the field index is kept at 0.
                    currentParameter = 0
                    Dim pattern As String = TxbSearchCategory.Text.TrimStart(" ").TrimEnd(" ")
                    pattern = pattern.Replace("'", "''")
                    CategoriesBindingSource.Filter = "(Name LIKE '%" & pattern & "%') AND (ID > 0)"

                    Dim idxCategory As Integer = CategoriesBindingSource.Find("ID", currentId)
                    If idxCategory >= 0 Then CategoriesBindingSource.Position = idxCategory
            End Select
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The hover images are only visual; the row moves on MouseDown.
    ''' </summary>
    Private Sub BtnDown_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownProduct.MouseEnter, BtnDownCustomer.MouseEnter, BtnDownCategory.MouseEnter
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowDX_enter
    End Sub
    Private Sub BtnUp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpProduct.MouseEnter, BtnUpCustomer.MouseEnter, BtnUpCategory.MouseEnter
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowSX_enter
    End Sub
    Private Sub BtnDown_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownProduct.MouseLeave, BtnDownCustomer.MouseLeave, BtnDownCategory.MouseLeave
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowDX_normal
    End Sub
    Private Sub BtnUp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpProduct.MouseLeave, BtnUpCustomer.MouseLeave, BtnUpCategory.MouseLeave
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowSX_normal
    End Sub
    ''' <summary>
    ''' One row is moved at once on press. Setting downPressed lets the timer keep moving while the
    ''' button is held, and making the panel the active control takes focus from the position box so
    ''' ScrollManagement updates it again.
    ''' </summary>
    Private Sub BtnDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDownProduct.MouseDown, BtnDownCustomer.MouseDown, BtnDownCategory.MouseDown
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowDX_down
        Select Case True
            Case mPanel Is BtnDownProduct
                ProductsBindingSource.MoveNext()
            Case mPanel Is BtnDownCustomer
                CustomersBindingSource.MoveNext()
            Case mPanel Is BtnDownCategory
                CategoriesBindingSource.MoveNext()
        End Select
        downPressed = True
        Me.ActiveControl = mPanel
    End Sub
    ''' <summary>
    ''' Mirror of the down arrow: moves one row back at once and sets upPressed for the timer's
    ''' repeat.
    ''' </summary>
    Private Sub BtnUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnUpProduct.MouseDown, BtnUpCustomer.MouseDown, BtnUpCategory.MouseDown
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowSX_down

        Select Case True
            Case mPanel Is BtnUpProduct
                ProductsBindingSource.MovePrevious()
            Case mPanel Is BtnUpCustomer
                CustomersBindingSource.MovePrevious()
            Case mPanel Is BtnUpCategory
                CategoriesBindingSource.MovePrevious()
        End Select
        upPressed = True
        Me.ActiveControl = mPanel
    End Sub
    ''' <summary>
    ''' Clearing the flag stops the repeat; ScrollManagement resets the tick count on its next tick.
    ''' </summary>
    Private Sub BtnDown_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDownProduct.MouseUp, BtnDownCustomer.MouseUp, BtnDownCategory.MouseUp
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowDX_enter
        downPressed = False
    End Sub
    Private Sub BtnUp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnUpProduct.MouseUp, BtnUpCustomer.MouseUp, BtnUpCategory.MouseUp
        Dim mPanel As Panel = DirectCast(sender, Panel)
        mPanel.BackgroundImage = My.Resources.WhiteArrowSX_enter
        upPressed = False
    End Sub
    ''' <summary>
    ''' Only text typed by the user is acted on: ScrollManagement writes to these boxes only while
    ''' they are not active, so its own updates do not move the row again.
    ''' </summary>
    Private Sub TxbId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbIdProduct.TextChanged, TxbIdCustomer.TextChanged, TxbIdCategory.TextChanged
        If sender Is Me.ActiveControl Then
            Dim mTextBox As TextBox = DirectCast(sender, TextBox)
            Dim mBindSource As BindingSource
            Select Case True
                Case mTextBox Is TxbIdProduct
                    mBindSource = ProductsBindingSource
                Case mTextBox Is TxbIdCustomer
                    mBindSource = CustomersBindingSource
                Case Else : mBindSource = CategoriesBindingSource
            End Select
            ' An empty box selects the first row.
            If mTextBox.Text = String.Empty Then
                mBindSource.MoveFirst()
            Else
                If IsNumeric(mTextBox.Text) Then
                    ' The box shows 1-based numbers and Position is 0-based, so "1" selects the
                    ' first row. A number past the list, however large, selects the last row.
                    Dim idx As Integer = CInt(Math.Min(Math.Max(CDbl(mTextBox.Text), 0), mBindSource.Count + 1)) - 1
                    ' Any value below 1, such as 0, gives -1 here and is raised to the first row.
                    ' CInt rounds, so 2.6 becomes 3 and selects the third row.
                    If idx < 0 Then
                        idx = 0
                    ElseIf idx > mBindSource.Count Then
                        idx = mBindSource.Count
                    End If
                    mBindSource.Position = idx
                Else
                    ' Non-numeric text beeps and puts back the current 1-based position, all
                    ' selected so the next key replaces it. That assignment raises TextChanged
                    ' again with a number, which selects the same row.
                    Beep()
                    mTextBox.Text = (mBindSource.Position + 1).ToString()
                    mTextBox.SelectAll()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on every timer tick for the active table. The first 20 ticks of a hold add nothing to
    ''' the move made on press. After that the row moves every 8th tick up to tick 100, every 5th up
    ''' to tick 200, every 2nd up to tick 300, and on every tick after that, so holding speeds the
    ''' scroll up.
    ''' </summary>
    Private Sub ScrollManagement()
        Dim move As Boolean = False
        Dim mBindSource As BindingSource
        Dim mTextBox As TextBox
        Select Case True
            Case currentTable = PRODUCT
                mTextBox = TxbIdProduct
                mBindSource = ProductsBindingSource
            Case currentTable = CUSTOMER
                mTextBox = TxbIdCustomer
                mBindSource = CustomersBindingSource
            Case Else
                mTextBox = TxbIdCategory
                mBindSource = CategoriesBindingSource
        End Select
        If Not upPressed And Not downPressed Then
            countUpDownPressed = 0
        Else
            countUpDownPressed += 1
            If countUpDownPressed > 300 Then
                move = True
            ElseIf countUpDownPressed > 200 Then
                If countUpDownPressed Mod 2 = 0 Then
                    move = True
                End If
            ElseIf countUpDownPressed > 100 Then
                If countUpDownPressed Mod 5 = 0 Then
                    move = True
                End If
            ElseIf countUpDownPressed > 20 Then
                If countUpDownPressed Mod 8 = 0 Then
                    move = True
                End If
            End If

            If move Then
                ' If both flags are set, the up arrow wins.
                If upPressed Then
                    mBindSource.MovePrevious()
                Else
                    mBindSource.MoveNext()
                End If
            End If
        End If

        ' The position box is refreshed with the 1-based position unless the user is typing in it,
        ' and LblNumRecords shows how many rows the current filter leaves.
        If Me.ActiveControl IsNot mTextBox Then
            mTextBox.Text = (mBindSource.Position + 1).ToString()
        End If
        LblNumRecords.Text = mBindSource.Count.ToString()
    End Sub

    ''' <summary>
    ''' Each link runs the search on its own field index, 0 to 9.
    ''' </summary>
    Private Sub LinkLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel0.Click, LinkLabel1.Click, LinkLabel2.Click, LinkLabel3.Click, LinkLabel4.Click, LinkLabel5.Click, LinkLabel6.Click, LinkLabel7.Click, LinkLabel8.Click, LinkLabel9.Click
        Select Case True
            Case sender Is LinkLabel0
                SearchRecords(0)
            Case sender Is LinkLabel1
                SearchRecords(1)
            Case sender Is LinkLabel2
                SearchRecords(2)
            Case sender Is LinkLabel3
                SearchRecords(3)
            Case sender Is LinkLabel4
                SearchRecords(4)
            Case sender Is LinkLabel5
                SearchRecords(5)
            Case sender Is LinkLabel6
                SearchRecords(6)
            Case sender Is LinkLabel7
                SearchRecords(7)
            Case sender Is LinkLabel8
                SearchRecords(8)
            Case sender Is LinkLabel9
                SearchRecords(9)
        End Select
    End Sub
    ''' <summary>
    ''' Only typing in the active search box of the shown table refilters, on the field last chosen.
    ''' Unlike the other Select Case blocks, categories are searched here only when currentTable is
    ''' exactly CATEGORY.
    ''' </summary>
    Private Sub TxbSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxbSearchProduct.TextChanged, TxbSearchCustomer.TextChanged, TxbSearchCategory.TextChanged
        If Me.ActiveControl Is sender Then
            Select Case True
                Case sender Is TxbSearchProduct And currentTable = PRODUCT
                    SearchRecords(currentParameter)
                Case sender Is TxbSearchCustomer And currentTable = CUSTOMER
                    SearchRecords(currentParameter)
                Case sender Is TxbSearchCategory And currentTable = CATEGORY
                    SearchRecords(currentParameter)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a row makes it current and closes the form, and FormClosing then returns
    ''' that row's ID.
    ''' </summary>
    Private Sub DataGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProducts.CellDoubleClick, DataGridCustomers.CellDoubleClick, DataGridCategories.CellDoubleClick
        Select Case True
            Case sender Is DataGridProducts
                ProductsBindingSource.Position = e.RowIndex
            Case sender Is DataGridCustomers
                CustomersBindingSource.Position = e.RowIndex
            Case sender Is DataGridCategories
                CategoriesBindingSource.Position = e.RowIndex
        End Select
        Me.Close()
    End Sub

End Class
