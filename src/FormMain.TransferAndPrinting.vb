' Reads every record table from the selected scale, applies connection and scale settings, and
' prints the product, customer and category grids page by page. A read goes table by table: the
' table's list is initialised, the table is selected, all its grid rows are selected, and
' GetRecords requests the first record and passes the row count to EnableDataTransfer, which opens
' the transfer dialog; DisableDataTransfer ends a transfer by clearing DataTransfer, resetting
' status and committing the four binding sources. The settings handler rebuilds scaleParameters as
' five parallel lists, one entry per scale, indexed by the scale combo box position. The print
' handlers share countPrintingRecord as a row cursor: it is set to 0 before printing, advanced by
' each PrintPage call and set back to 0 after the last page.
Imports System.Threading
Imports System.Drawing.Printing


#Region "MainForm"

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "DataTransfer_Events"

    'READALL
    Private Sub ReadAllToolStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ReadAllMenuStrip.Click, ReadAllToolStrip.Click

        ' When there are unsaved changes, RequestSave gets the current path, name and extension so
        ' they can be dealt with before the tables are read again.
        If Not fileSaved Then
            RequestSave(filePath, fileName, fileExt)
        End If

        'Read Products
        InitializeList(PRODUCT)
        ' These four steps run in this order for each table: GetRecords uses the grid's selected
        ' row count as the number of records to transfer, so SelectAllRows must run first for the
        ' whole grid to be read. EnableDataTransfer picks the panel and sub-record count from
        ' currentTable, not from the table argument.
        SelectTable(PRODUCT)
        SelectAllRows(DataGridProducts)
        ' If the transfer dialog was not already open, EnableDataTransfer shows it modally, so
        ' GetRecords returns only after that dialog closes. The wait loop below covers the time
        ' after that.
        GetRecords(PRODUCT)

        ' Pumps UI messages until the transfer flag is cleared and status has left DISCONNECTED. The loop
        ' ends only when both conditions are false.
        While DataTransfer Or status = DISCONNECTED
            My.Application.DoEvents()
        End While
        ' Thread.Sleep blocks the UI thread for half a second and pumps no messages, so the form
        ' does not repaint during the pause before the next table's request.
        Thread.Sleep(500)

        'Read Users
        InitializeList(CUSTOMER)
        SelectTable(CUSTOMER)
        SelectAllRows(DataGridCustomers)
        GetRecords(CUSTOMER)

        While DataTransfer Or status = DISCONNECTED
            My.Application.DoEvents()
        End While

        'Read Categories (Only for .la688)
        If fileExt = LA688_EXT Then
            ' Categories are read only when the file extension equals LA688_EXT. For other files
            ' the category grid is left alone, and the pause after customers falls to the freetext
            ' step instead.
            Thread.Sleep(500)
            InitializeList(CATEGORY)
            SelectTable(CATEGORY)
            SelectAllRows(DataGridCategories)
            GetRecords(CATEGORY)

            While DataTransfer Or status = DISCONNECTED
                My.Application.DoEvents()
            End While
        End If

        'Read Freetext
        Thread.Sleep(500)
        ' No wait loop follows the freetext request, so this handler can return while that
        ' transfer is still running.
        InitializeList(FREETXT)
        SelectTable(FREETXT)
        SelectAllRows(DataGridFreetext)
        GetRecords(FREETXT)
    End Sub

    'GET SINGLE OR MULTIPLE RECORD
    'Call the correct "GetProduct", "GetCustomer", "GetCategory" or "GetFreetext" function depending on the current table`s number
    Private Sub GetRecords(ByVal table As Integer)
        ' The table number chooses the grid. Any value other than PRODUCT, CUSTOMER or CATEGORY
        ' goes to the freetext grid. Only record 1 is requested here. The selected row count
        ' becomes the transfer's MaxRecords; for example, 40 rows selected by SelectAllRows start
        ' GetProduct(1) with a dialog that expects 40 records.
        Dim recordQuantity As Integer

        Select Case table
            Case PRODUCT
                ' With no row selected, the current row is selected so the count passed on is at
                ' least 1 and the transfer covers the row the user is on.
                If DataGridProducts.SelectedRows.Count = 0 Then
                    DataGridProducts.CurrentRow.Selected = True
                End If

                recordQuantity = DataGridProducts.SelectedRows.Count
                GetProduct(1)

            Case CUSTOMER
                If DataGridCustomers.SelectedRows.Count = 0 Then
                    DataGridCustomers.CurrentRow.Selected = True
                End If

                recordQuantity = DataGridCustomers.SelectedRows.Count
                GetCustomer(1)

            Case CATEGORY
                If DataGridCategories.SelectedRows.Count = 0 Then
                    DataGridCategories.CurrentRow.Selected = True
                End If

                recordQuantity = DataGridCategories.SelectedRows.Count
                GetCategory(1)

            Case Else
                If DataGridFreetext.SelectedRows.Count = 0 Then
                    DataGridFreetext.CurrentRow.Selected = True
                End If

                recordQuantity = DataGridFreetext.SelectedRows.Count
                GetFreetext(1)
        End Select

        ' The count is read inside the Select before this call, because EnableDataTransfer may
        ' block in ShowDialog until the transfer ends.
        EnableDataTransfer(recordQuantity)
    End Sub

    'MANAGE DATATRANSFER FORM
    'Enable Datatransfer
    Public Sub EnableDataTransfer(ByVal numRecords As Integer)
        ' The flag is raised before the modal dialog opens, because ShowDialog does not return
        ' until the dialog closes. ReadAll's wait loops poll this flag, and DisableDataTransfer
        ' clears it.
        DataTransfer = True

        FormTrasmissione.MaxRecords = numRecords

        Dim tlp As TableLayoutPanel

        ' Each record has one sub-record, except products when descriptions are enabled. These get
        ' maxDescriptionRows sub-records, a value that ScaleToolStrip_SelectedIndexChanged sets
        ' from the current scale's expansion flag.
        Select Case currentTable
            'Products data
            Case PRODUCT
                If descriptionsEnabled Then
                    FormTrasmissione.MaxSubRecords = maxDescriptionRows
                Else
                    FormTrasmissione.MaxSubRecords = 1
                End If

                tlp = TlpProducts

                'Users data
            Case CUSTOMER
                FormTrasmissione.MaxSubRecords = 1

                tlp = TlpCustomers

                'Categories data
            Case CATEGORY
                FormTrasmissione.MaxSubRecords = 1

                tlp = TlpCategories

            Case Else
                'Freetext data
                FormTrasmissione.MaxSubRecords = 1

                tlp = TlpFreetext

        End Select

        ' The dialog takes the size of the table's layout panel and is placed at the panel's
        ' top-left corner in screen coordinates, so it covers that table. If it is already open,
        ' only MaxRecords and MaxSubRecords change and the call returns at once.
        If Not FormTrasmissione.IsOpen Then
            FormTrasmissione.Size = tlp.Size
            FormTrasmissione.Location = tlp.PointToScreen(New Point(0, 0))
            FormTrasmissione.ShowDialog()
        End If
    End Sub

    'Disable Datatransfer
    Public Sub DisableDataTransfer()
        ' Clearing the flag and closing the dialog lets a ShowDialog call blocked in
        ' EnableDataTransfer return.
        DataTransfer = False

        If FormTrasmissione.IsOpen Then FormTrasmissione.Close()
        ' Status goes back to DISCONNECTED here, so ReadAll's wait loops keep pumping messages
        ' until other code moves status off DISCONNECTED.
        status = DISCONNECTED
        verifyTimeout = 0
        ' EndEdit commits any pending edit in each of the four binding sources to its underlying
        ' list, whichever table was being transferred.
        ProductsBindingSource.EndEdit()
        CustomersBindingSource.EndEdit()
        CategoriesBindingSource.EndEdit()
        FreetextBindingSource.EndEdit()
    End Sub

#End Region

#Region "Communication_Events"

    ''' <summary>
    ''' Nothing changes unless the dialog returns OK; the dialog is disposed in both cases. On OK,
    ''' both ports are disconnected whichever mode is chosen, so no earlier connection stays open
    ''' under the old settings.
    ''' </summary>
    Private Sub SettingsMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenuStrip.Click
        Dim settingsDialog As FormImpostazioni
        Dim scale As List(Of String)
        Dim comPort As List(Of String)
        Dim address As List(Of String)
        Dim program As List(Of String)
        Dim expansion As List(Of String)
        Dim currScale As Integer

        settingsDialog = New FormImpostazioni
        settingsDialog.ShowDialog()

        If settingsDialog.DialogResult = Windows.Forms.DialogResult.OK Then

            'Disconnect the TCP networkPort and the serial port when the connection changes
            NetworkPort.Disconnect()
            SerialPort.Disconnect()

            'New connection mode (0 = serial, 1 = TCP)
            If settingsDialog.RdbSerial.Checked Then
                ' SERIAL and NETWORK serve both as connection modes and as keys into
                ' scaleParameters. The COM port list is stored under SERIAL and the address list
                ' under NETWORK.
                connectionMode = SERIAL
            Else
                connectionMode = NETWORK
            End If

            'Save Connection mode to settings
            My.Settings.ConnectionMode = connectionMode

            'Temporary lists needed to avoid reference
            scale = New List(Of String)
            comPort = New List(Of String)
            address = New List(Of String)
            program = New List(Of String)
            expansion = New List(Of String)

            'Get the data from form and add it to lists
            For i As Integer = 0 To settingsDialog.DataGridScale.RowCount - 1
                ' The grid's blank new-row placeholder is skipped, so the five lists hold one
                ' entry per real row and index i refers to the same scale in each.
                If i <> settingsDialog.DataGridScale.NewRowIndex Then
                    scale.Add(settingsDialog.DataGridScale.Item("ColumnScale", i).FormattedValue.ToString())
                    comPort.Add(settingsDialog.DataGridScale.Item("ColumnCom", i).FormattedValue.ToString())
                    address.Add(settingsDialog.DataGridScale.Item("ColumnAddress", i).FormattedValue.ToString())
                    program.Add(settingsDialog.DataGridScale.Item("ColumnProgram", i).FormattedValue.ToString())
                    expansion.Add(settingsDialog.DataGridScale.Item("ColumnExpansion", i).FormattedValue.ToString())
                End If
            Next

            ' Replacing all five lists together keeps them parallel. Entry n of each list
            ' describes the scale at position n of ScaleToolStrip.
            scaleParameters(SCALE_NAME) = scale
            scaleParameters(SERIAL) = comPort
            scaleParameters(NETWORK) = address
            scaleParameters(SCALE_PRG) = program
            scaleParameters(SCALE_EXP) = expansion

            ' The old selection is saved before Items.Clear resets the combo box's selected index.
            currScale = ScaleToolStrip.SelectedIndex

            'Update the scales` combobox
            ScaleToolStrip.Items.Clear()
            ScaleToolStrip.Items.AddRange(scaleParameters(SCALE_NAME).ToArray())

            ' Worked cases with 3 scales after the edit: previous index 1 stays 1, previous index
            ' 5 (the list shrank) becomes 0, and previous -1 becomes 0. An empty list gives -1,
            ' meaning no scale.
            If ScaleToolStrip.Items.Count > 0 Then
                If currScale < ScaleToolStrip.Items.Count Then

                    If currScale < 0 Then currScale = 0
                    currentScale = currScale
                Else
                    currentScale = 0
                End If
            Else
                currentScale = -1
            End If

            ' A changed index raises SelectedIndexChanged, whose handler recomputes
            ' maxDescriptionRows and saves CurrentScale_Local as well.
            ScaleToolStrip.SelectedIndex = currentScale

            'Save Scale list to settings
            My.Settings.CurrentScale_Local = currentScale

            ' The stored lists are cleared and then refilled from scaleParameters, so the
            ' persisted settings match the edited grid row for row. Save at the end writes them
            ' together with the TCP port.
            My.Settings.ScaleList.Clear()
            My.Settings.ComPortList.Clear()
            My.Settings.AddressList.Clear()
            My.Settings.ProgramList.Clear()
            My.Settings.ExpansionList.Clear()

            'Save scale parameters
            My.Settings.ScaleList.AddRange(scaleParameters(SCALE_NAME).ToArray())
            My.Settings.ComPortList.AddRange(scaleParameters(SERIAL).ToArray())
            My.Settings.AddressList.AddRange(scaleParameters(NETWORK).ToArray())
            My.Settings.ProgramList.AddRange(scaleParameters(SCALE_PRG).ToArray())
            My.Settings.ExpansionList.AddRange(scaleParameters(SCALE_EXP).ToArray())

            ' NumPort holds a Decimal. It is converted to Int32 before being stored in tcpPort and
            ' in the settings.
            tcpPort = Convert.ToInt32(settingsDialog.NumPort.Value)
            My.Settings.TcpPort = tcpPort

            My.Settings.Save()

            'Refresh status bar
            LblConnectionStatus.Text = String.Empty

            'Reset count of clock cycles for verification
            verifyTimeout = 0
            SetColumnsByScale(currentScale)
        End If
        settingsDialog.Dispose()
    End Sub

    ''' <summary>
    ''' currentScale can be -1, for example right after the items are cleared, so every use of it as
    ''' an index checks for &gt;= 0 first.
    ''' </summary>
    Private Sub ScaleToolStrip_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleToolStrip.SelectedIndexChanged
        'Change the current scale
        currentScale = ScaleToolStrip.SelectedIndex

        'Check if current scale can manage descriptions; with no scale (-1) the rows are 12
        If currentScale >= 0 AndAlso scaleParameters(SCALE_EXP).Item(currentScale) Then
            ' The expansion entry is a string that Visual Basic converts implicitly to Boolean in
            ' the If. AndAlso stops the lookup when no scale is selected, so an empty list is
            ' never indexed. The entry must read as a Boolean such as True or False, or the
            ' conversion throws.
            maxDescriptionRows = MAX_DESCRIPTION_ROWS_EXP
        Else
            maxDescriptionRows = MAX_DESCRIPTION_ROWS_STD
        End If

        'Save Current scale to settings
        My.Settings.CurrentScale_Local = currentScale

        'Reset count of clock cycles for verification
        verifyTimeout = 0

        ' The columns are reconfigured each time the scale changes, so the grid always matches the
        ' selected scale's program.
        SetColumnsByScale(currentScale)
    End Sub

    'Set the data grid column`s width based on the current scale
    Private Sub SetColumnsByScale(ByVal idScale As Integer)
        'Check if you can read or write data in decimal (<program> = LA68801)
        If idScale >= 0 AndAlso scaleParameters(SCALE_PRG).Item(idScale) = LA68801 Then

            'When the scale`s program is LA68801 , the price field is called "Average Unit Weight" and it represent the average weight of a product unit.
            ColumnProductPrice.HeaderText = "P.M.U. (g)"
            ColumnProductPrice.ToolTipText = "Peso medio unitario"
            ' For LA68801 the number of decimals follows currentDecimals; for example, a value of
            ' 3 gives format N3, and 1.25 is shown as 1.250. PrintProducts_PrintPage formats
            ' printed prices with this same cell format.
            ColumnProductPrice.DefaultCellStyle.Format = "N" + currentDecimals.ToString()

            ' The three columns are hidden only in the grid. PrintProducts_PrintPage does not
            ' check Visible and still prints them.
            ColumnProductExpiry.Visible = False
            ColumnProductPerUnit.Visible = False
            ColumnProductUnitWeight.Visible = False
        Else

            ' Any other program, or no scale at all (idScale -1), restores the price header, fixes
            ' two decimals and shows the three columns again.
            ColumnProductPrice.HeaderText = "Prezzo"
            ColumnProductPrice.ToolTipText = "Prezzo prodotto"
            ColumnProductPrice.DefaultCellStyle.Format = "N2"

            ColumnProductExpiry.Visible = True
            ColumnProductPerUnit.Visible = True
            ColumnProductUnitWeight.Visible = True

        End If
    End Sub

#End Region

#Region "Printing"
    ''' <summary>
    ''' One handler serves both Print and Print Preview, and sender tells them apart. Each time, the
    ''' margins of all four documents are set to 40 on every side (PrintDocument margins are in
    ''' hundredths of an inch). countPrintingRecord is reset because the PrintPage handlers use it
    ''' as the row cursor and to decide whether to draw the title.
    ''' </summary>
    Private Sub PrintMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuStrip.Click, PrintPreviewMenuStrip.Click
        'Set Margins
        PrintProducts.DefaultPageSettings.Margins.Top = 40
        PrintProducts.DefaultPageSettings.Margins.Bottom = 40
        PrintProducts.DefaultPageSettings.Margins.Left = 40
        PrintProducts.DefaultPageSettings.Margins.Right = 40

        PrintCustomers.DefaultPageSettings.Margins.Top = 40
        PrintCustomers.DefaultPageSettings.Margins.Bottom = 40
        PrintCustomers.DefaultPageSettings.Margins.Left = 40
        PrintCustomers.DefaultPageSettings.Margins.Right = 40

        PrintCategories.DefaultPageSettings.Margins.Top = 40
        PrintCategories.DefaultPageSettings.Margins.Bottom = 40
        PrintCategories.DefaultPageSettings.Margins.Left = 40
        PrintCategories.DefaultPageSettings.Margins.Right = 40

        PrintFreetext.DefaultPageSettings.Margins.Top = 40
        PrintFreetext.DefaultPageSettings.Margins.Bottom = 40
        PrintFreetext.DefaultPageSettings.Margins.Left = 40
        PrintFreetext.DefaultPageSettings.Margins.Right = 40

        'Initialize the printing record counter
        countPrintingRecord = 0

        ' printer stays Nothing when printing directly, so the preview block below runs only for
        ' the preview menu item.
        Dim printer As System.Drawing.Printing.PrintDocument = Nothing

        'Set Orientation depending on current table
        If currentTable = PRODUCT Then

            'Set Orientation
            PrintProducts.DefaultPageSettings.Landscape = True

            'Set DocumentName
            PrintProducts.DocumentName = fileName + " (Prodotti)"

            ' Products and customers are printed landscape; categories and freetext are printed
            ' portrait.
            If sender Is PrintMenuStrip Then
                PrintProducts.Print()
            ElseIf sender Is PrintPreviewMenuStrip Then
                printer = PrintProducts
            End If

        ElseIf currentTable = CUSTOMER Then

            'Set Orientation
            PrintCustomers.DefaultPageSettings.Landscape = True

            'Set DocumentName
            PrintCustomers.DocumentName = fileName + " (Clienti)"

            If sender Is PrintMenuStrip Then
                PrintCustomers.Print()
            ElseIf sender Is PrintPreviewMenuStrip Then
                printer = PrintCustomers
            End If

        ElseIf currentTable = CATEGORY Then

            'Set Orientation
            PrintCategories.DefaultPageSettings.Landscape = False

            'Set DocumentName
            PrintCategories.DocumentName = fileName + " (Categorie)"

            If sender Is PrintMenuStrip Then
                PrintCategories.Print()
            ElseIf sender Is PrintPreviewMenuStrip Then
                printer = PrintCategories
            End If

        Else

            'Set Orientation
            PrintFreetext.DefaultPageSettings.Landscape = False

            'Set DocumentName
            PrintFreetext.DocumentName = fileName + " (Testi Liberi)"

            If sender Is PrintMenuStrip Then
                PrintFreetext.Print()
            ElseIf sender Is PrintPreviewMenuStrip Then
                printer = PrintFreetext
            End If

        End If

        ' Zoom 1 shows the preview at full size, and StartPage 0 opens it on the first page. Any
        ' exception while the preview is shown is reported in a message box instead of leaving the
        ' handler.
        If Not printer Is Nothing Then
            'Set Preview settings
            PreviewDialog.PrintPreviewControl.Zoom = 1
            PreviewDialog.PrintPreviewControl.StartPage = 0
            PreviewDialog.PrintPreviewControl.Document = printer

            Try
                'Show Preview dialog
                PreviewDialog.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' Mono's preview leaves its own print controller on the document, which would keep the
            ' next Print from reaching the printer.
            printer.PrintController = New StandardPrintController()
        End If
    End Sub

    ''' <summary>
    ''' Runs once per page, and countPrintingRecord carries the next row from one call to the next.
    ''' Column positions are calculated again on every page, and all rows are drawn with the same
    ''' fixed row pitch.
    ''' </summary>
    Private Sub PrintProducts_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintProducts.PrintPage
        'Set Font and Fontstyle
        Dim fontRegular As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontBold As Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTitle As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)

        ' For LA688_EXT files the regular and bold fonts are replaced with 6-point ones; the
        ' 10-point ones are disposed first. The title font is never replaced.
        If fileExt = LA688_EXT Then
            'Change the font dimensions for .la688 (7 Product fields) 
            fontRegular.Dispose()
            fontBold.Dispose()
            fontRegular = New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)
            fontBold = New Font("Arial", 6, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Dim WidthX As Integer = e.MarginBounds.Width
        Dim StartY As Integer = e.MarginBounds.Top
        Dim StartX As Integer = e.MarginBounds.Left

        Dim spazio As Single = 2
        ' Rows per page come from the height left below the title divided by the row pitch. Each
        ' row advances by the font height plus spazio minus the pen width, then by spazio again,
        ' which matches the divisor. For example, 700 units left at a pitch of 20 gives 35, and
        ' because the header takes the first slot, 34 data rows fit.
        Dim maxRowPerPage As Single = 0
        Dim countRowPerPage As Integer = 0

        Dim currentY As Single = StartY
        ' currentX(n) is the left edge of column n, and the header loop writes up to index col+1,
        ' so the array holds positions for a grid of up to 16 columns.
        Dim currentX(15) As Single


        currentX(0) = StartX

        ' The title is drawn only while countPrintingRecord is 0, that is, on the first page.
        ' Later pages start with the column headers at the top margin.
        If countPrintingRecord = 0 Then
            e.Graphics.DrawString("Ixdezo PC ARC  -  " + PrintProducts.DocumentName + "  del " + Now.ToShortDateString(), fontTitle, Brushes.Black, StartX, currentY)
            currentY += fontTitle.GetHeight(e.Graphics) + (spazio * 10)
        End If

        'Calculate the records quantity for every page
        maxRowPerPage = (e.MarginBounds.Height - currentY + StartY) / (fontRegular.GetHeight(e.Graphics) + (spazio * 2) - Pens.Black.Width)

        ' The grid's last column is never printed. Columns are matched by position first: 0 to 2
        ' are sized from their MaxInputLength, and 3 to 7 get a fixed width. The EAN, print-format
        ' and LA688 name checks therefore apply only from column 8 on.
        For col As Integer = 0 To DataGridProducts.ColumnCount - 2
            If col < 3 Then
                e.Graphics.DrawString(DataGridProducts.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
                Dim column As DataGridViewTextBoxColumn = CType(DataGridProducts.Columns.Item(col), DataGridViewTextBoxColumn)
                ' Width is measured as a run of X characters in the regular font plus 10; for
                ' example, MaxInputLength 20 gives the width of 20 Xs plus 10. The cast needs the
                ' first three columns to be DataGridViewTextBoxColumn.
                currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(column.MaxInputLength, "X"c), fontRegular).Width + 10

            ElseIf col < 8 Then
                e.Graphics.DrawString(DataGridProducts.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
                ' Columns 3 to 7 each get the width of 7 Xs, whatever their content or visibility.
                currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(7, "X"c), fontRegular).Width + 10

            ElseIf DataGridProducts.Columns.Item(col).Name = ColumnProductEan.Name Then
                e.Graphics.DrawString(DataGridProducts.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
                currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(8, "X"c), fontRegular).Width + 10

            ElseIf DataGridProducts.Columns.Item(col).Name = ColumnProductPrintFormat.Name Then
                e.Graphics.DrawString(DataGridProducts.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
                currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(5, "X"c), fontRegular).Width + 10

                'Only for .LA688 files
            ElseIf fileExt = LA688_EXT AndAlso (DataGridProducts.Columns.Item(col).Name = ColumnProductCategoryIdName.Name _
                    Or DataGridProducts.Columns.Item(col).Name = ColumnProductCustomerIdName.Name) Then

                e.Graphics.DrawString(DataGridProducts.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
                ' Category and customer columns get 32 characters of width because their ids are
                ' printed as names.
                currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(32, "X"c), fontRegular).Width + 10

            Else
                ' Unmatched columns get zero width and no header, so the next column starts at the
                ' same spot and the column is dropped from the printout.
                currentX(col + 1) = currentX(col)

            End If
        Next

        ' The header row moves currentY down, a rule is drawn under it, and spazio leaves a gap
        ' before the first data row.
        currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
        e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
        currentY += spazio

        ' The header row counts against maxRowPerPage.
        countRowPerPage += 1
        ' Rows with empty columns 1 and 2 are skipped and take no page space, but the cursor still
        ' moves past them. Row cells are matched by column name, while header widths were matched
        ' by position.
        While countRowPerPage < maxRowPerPage And countPrintingRecord < DataGridProducts.RowCount
            If DataGridProducts(1, countPrintingRecord).Value.ToString() <> String.Empty Or _
                    DataGridProducts(2, countPrintingRecord).Value.ToString() <> String.Empty Then

                For col As Integer = 0 To DataGridProducts.ColumnCount - 2
                    ' An exception while formatting or drawing one cell leaves that cell blank and
                    ' moves on to the next column.
                    Try
                        Dim ValueToPrint As String = String.Empty
                        If col < 3 Then
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductTare.Name Then
                            'Columns = Products Tare
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            ' Numeric tares are reformatted with the column's own display format
                            ' and then left-padded to MaxInputLength. For example, with format N3
                            ' and length 6, 0.05 becomes 0.050 padded to six characters.
                            ' Non-numeric text is only padded.
                            If IsNumeric(ValueToPrint) Then
                                ValueToPrint = CDec(ValueToPrint).ToString(ColumnProductTare.DefaultCellStyle.Format)
                            End If

                            ValueToPrint = ValueToPrint.PadLeft(ColumnProductTare.MaxInputLength)

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductPrice.Name Then
                            'Columns = Product Price
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            If IsNumeric(ValueToPrint) Then
                                ' The price format comes from SetColumnsByScale, so it is N2 or N
                                ' followed by currentDecimals, depending on the selected scale's
                                ' program.
                                ValueToPrint = CDec(ValueToPrint).ToString(ColumnProductPrice.DefaultCellStyle.Format)
                            End If

                            ValueToPrint = ValueToPrint.PadLeft(ColumnProductPrice.MaxInputLength)

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductExpiry.Name Then
                            'Columns = Product Expiry
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()
                            ' Expiry, print format and unit quantity are never reformatted. Expiry
                            ' and print format are padded to 6 characters, and unit quantity is
                            ' printed exactly as stored.
                            ValueToPrint = ValueToPrint.PadLeft(6)

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductPerUnit.Name Then
                            'Columns = Unit Quantity
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductUnitWeight.Name Then
                            'Columns = Product Weight
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            If IsNumeric(ValueToPrint) Then
                                ValueToPrint = CDec(ValueToPrint).ToString(ColumnProductUnitWeight.DefaultCellStyle.Format)

                            End If

                            ValueToPrint = ValueToPrint.PadLeft(7)

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductEan.Name Then
                            'Columns = Product Barcode
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            If IsNumeric(ValueToPrint) Then
                                ValueToPrint = CDec(ValueToPrint).ToString(ColumnProductEan.DefaultCellStyle.Format)

                            End If

                            ' Barcodes that read as numbers are passed through the EAN column's
                            ' format before being padded to 10 characters.
                            ValueToPrint = ValueToPrint.PadLeft(10)

                        ElseIf DataGridProducts.Columns(col).Name = ColumnProductPrintFormat.Name Then
                            'Columns = Product Print Format
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()
                            ValueToPrint = ValueToPrint.PadLeft(6)

                            'Only for .LA688 files
                        ElseIf fileExt = LA688_EXT AndAlso DataGridProducts.Columns(col).Name = ColumnProductCategoryIdName.Name Then
                            'Columns = Product Category ID or Name
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            ' A numeric category id n greater than 0 prints the Name at position
                            ' n-1 in CategoriesBindingSource's current list; for example, id 3
                            ' prints the third category. Zero or a negative id prints "<nessuno>",
                            ' and non-numeric text is printed as stored.
                            If IsNumeric(ValueToPrint) Then

                                'Convert Id to Name for the article category
                                Dim categoryIndex As Integer = CInt(ValueToPrint)

                                ' An id beyond the end of the binding source throws, and the
                                ' per-cell Catch leaves that cell blank.
                                If Not categoryIndex <= 0 Then
                                    categoryIndex -= 1
                                    ValueToPrint = CType(CategoriesBindingSource(categoryIndex), DataRowView).Item("Name").ToString()
                                Else
                                    ValueToPrint = "<nessuno>"
                                End If
                            End If

                            'Only for .LA688 files
                        ElseIf fileExt = LA688_EXT AndAlso DataGridProducts.Columns(col).Name = ColumnProductCustomerIdName.Name Then
                            'Columns = Customer Code or Name
                            'Name of customer is inserted to avoid confusion with the category code
                            ValueToPrint = DataGridProducts(col, countPrintingRecord).Value.ToString()

                            ' Customer ids follow the same rule against CustomersBindingSource: id
                            ' n greater than 0 maps to position n-1, and zero or less prints
                            ' "<nessuno>".
                            If IsNumeric(ValueToPrint) Then

                                'Convert Id to Name for the article customer
                                Dim customerIndex As Integer = CInt(ValueToPrint)

                                If Not customerIndex <= 0 Then
                                    customerIndex -= 1
                                    ValueToPrint = CType(CustomersBindingSource(customerIndex), DataRowView).Item("Name").ToString()
                                Else
                                    ValueToPrint = "<nessuno>"
                                End If
                            End If

                        End If
                        ' Each value is drawn at its column's left edge. Columns that matched no
                        ' branch draw an empty string.
                        e.Graphics.DrawString(ValueToPrint, fontRegular, Brushes.Black, currentX(col), currentY)

                    Catch ex As Exception

                    End Try
                Next

                currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
                e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
                currentY += spazio

                countRowPerPage += 1
            End If
            ' The cursor moves past every row it examines, including skipped ones, so the next
            ' page continues from the first row not yet examined.
            countPrintingRecord += 1
        End While

        ' The fonts are created on every call, so they are disposed before the page ends.
        fontRegular.Dispose()
        fontBold.Dispose()
        fontTitle.Dispose()
        ' More pages are requested while rows remain.
        If countPrintingRecord < DataGridProducts.RowCount Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Resetting the cursor after the last page means the next print or preview starts
            ' again at row 0 with the title.
            countPrintingRecord = 0
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The same page routine as the products one, with 8-point fonts and no special columns. Every
    ''' column is printed, and every column is sized from its MaxInputLength, so all columns must be
    ''' DataGridViewTextBoxColumn.
    ''' </summary>
    Private Sub PrintCustomers_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintCustomers.PrintPage

        'Set Font and Fontstyle
        Dim fontRegular As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontBold As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTitle As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)

        Dim WidthX As Integer = e.MarginBounds.Width
        Dim StartY As Integer = e.MarginBounds.Top
        Dim StartX As Integer = e.MarginBounds.Left

        Dim spazio As Single = 2
        Dim maxRowPerPage As Single = 0
        Dim countRowPerPage As Integer = 0

        Dim currentY As Single = StartY
        Dim currentX(15) As Single

        currentX(0) = StartX

        If countPrintingRecord = 0 Then
            e.Graphics.DrawString("Ixdezo PC ARC  -  " + PrintCustomers.DocumentName + "  del " + Now.ToShortDateString(), fontTitle, Brushes.Black, StartX, currentY)
            currentY += fontTitle.GetHeight(e.Graphics) + (spazio * 10)
        End If

        'Calculate the records quantity for every page
        maxRowPerPage = (e.MarginBounds.Height - currentY + StartY) / (fontRegular.GetHeight(e.Graphics) + (spazio * 2) - Pens.Black.Width)

        ' This loop includes the last column and writes up to currentX(ColumnCount), so the
        ' customers grid can have at most 15 columns.
        For col As Integer = 0 To DataGridCustomers.ColumnCount - 1
            e.Graphics.DrawString(DataGridCustomers.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
            Dim column As DataGridViewTextBoxColumn = CType(DataGridCustomers.Columns.Item(col), DataGridViewTextBoxColumn)
            currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(column.MaxInputLength, "X"c), fontRegular).Width + 10
        Next

        currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
        e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
        currentY += spazio

        countRowPerPage += 1
        ' As with products, rows with empty columns 1 and 2 are skipped without using page space.
        While countRowPerPage < maxRowPerPage And countPrintingRecord < DataGridCustomers.RowCount
            If DataGridCustomers(1, countPrintingRecord).Value.ToString() <> String.Empty Or _
                    DataGridCustomers(2, countPrintingRecord).Value.ToString() <> String.Empty Then

                For col As Integer = 0 To DataGridCustomers.ColumnCount - 1
                    e.Graphics.DrawString(DataGridCustomers(col, countPrintingRecord).Value.ToString(), fontRegular, Brushes.Black, currentX(col), currentY)
                Next

                currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
                e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
                currentY += spazio

                countRowPerPage += 1
            End If
            countPrintingRecord += 1
        End While

        fontRegular.Dispose()
        fontBold.Dispose()
        fontTitle.Dispose()
        If countPrintingRecord < DataGridCustomers.RowCount Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            countPrintingRecord = 0
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Works like the customers routine but with 10-point fonts. Only column 1 decides whether a
    ''' row is printed.
    ''' </summary>
    Private Sub PrintCategories_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintCategories.PrintPage
        'Set Font and Fontstyle
        Dim fontRegular As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontBold As Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTitle As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)

        Dim WidthX As Integer = e.MarginBounds.Width
        Dim StartY As Integer = e.MarginBounds.Top
        Dim StartX As Integer = e.MarginBounds.Left

        Dim spazio As Single = 2
        Dim maxRowPerPage As Single = 0
        Dim countRowPerPage As Integer = 0

        Dim currentY As Single = StartY
        Dim currentX(15) As Single


        currentX(0) = StartX

        If countPrintingRecord = 0 Then
            e.Graphics.DrawString("Ixdezo PC ARC  -  " + PrintCategories.DocumentName + "  del " + Now.ToShortDateString(), fontTitle, Brushes.Black, StartX, currentY)
            currentY += fontTitle.GetHeight(e.Graphics) + (spazio * 10)
        End If

        'Calculate the records quantity for every page
        maxRowPerPage = (e.MarginBounds.Height - currentY + StartY) / (fontRegular.GetHeight(e.Graphics) + (spazio * 2) - Pens.Black.Width)

        For col As Integer = 0 To DataGridCategories.ColumnCount - 1
            e.Graphics.DrawString(DataGridCategories.Columns.Item(col).HeaderText, fontBold, Brushes.Black, currentX(col), currentY)
            Dim column As DataGridViewTextBoxColumn = CType(DataGridCategories.Columns.Item(col), DataGridViewTextBoxColumn)
            currentX(col + 1) = currentX(col) + e.Graphics.MeasureString("X".PadRight(column.MaxInputLength, "X"c), fontRegular).Width + 10
        Next

        currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
        e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
        currentY += spazio

        countRowPerPage += 1
        While countRowPerPage < maxRowPerPage And countPrintingRecord < DataGridCategories.RowCount
            ' A category row is printed only when its column 1 is not empty; column 2 is not
            ' checked.
            If DataGridCategories(1, countPrintingRecord).Value.ToString() <> String.Empty Then
                For col As Integer = 0 To DataGridCategories.ColumnCount - 1
                    e.Graphics.DrawString(DataGridCategories(col, countPrintingRecord).Value.ToString(), fontRegular, Brushes.Black, currentX(col), currentY)
                Next

                currentY += fontRegular.GetHeight(e.Graphics) + spazio - Pens.Black.Width
                e.Graphics.DrawLine(Pens.Black, StartX, currentY, StartX + WidthX, currentY)
                currentY += spazio

                countRowPerPage += 1
            End If
            countPrintingRecord += 1
        End While

        fontRegular.Dispose()
        fontBold.Dispose()
        fontTitle.Dispose()
        If countPrintingRecord < DataGridCategories.RowCount Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' After the last page the shared cursor goes back to 0, ready for the next print or
            ' preview of any table.
            countPrintingRecord = 0
            Exit Sub
        End If
    End Sub
#End Region

End Class

#End Region
