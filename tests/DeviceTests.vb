''' <summary>
''' Drives the main form against the scale program, over the network or the serial line, and checks
''' either the form's tables or the scale's memory file. Keys in the memory file are a table letter
''' and a three-digit ID. Ready chooses the line, makes a new .odcl archive and waits for the device
''' to be identified. SelectRow then makes one row of one table current and selected. Menu waits for
''' status 2 and then clicks a Trasmetti or Importa item from its open drop-down, so several
''' transfers in one test run one after another.
''' </summary>
Public Class DeviceTests

    Friend Shared Function Found(ByVal f As PC_ARC.FormMain) As Boolean
        ' True once the status label shows the connected text; Ui.Pump is given 60000 as its
        ' limit.
        Return Ui.Pump(Function() f.LblConnectionStatus.Text = "Periferica connessa...", 60000)
    End Function

    <Fact>
    Public Sub FindsTheScaleOverTheNetwork()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Scale.Choose(f, False)
                   ' With 2 decimals, the scale's N reply is N0 followed by 0.00 padded to seven
                   ' characters, "   0.00"; the tare column is expected to follow with N2.
                   Assert.True(Found(f))
                   ' The stand-in weighs with 2 decimals.
                   Assert.Equal("N2", f.ColumnProductTare.DefaultCellStyle.Format)
                   ' A link that fails is closed, and the scale is found again on a new one.
                   Dim port As Object = Ui.Get(f, "NetworkPort")
                   Dim link As Net.Sockets.TcpClient = Ui.Get(port, "tcpServer")
                   ' Shutting down the send side makes the scale's Read return 0, so its Serve
                   ' loop ends and disposes the client. The form must then drop that link and
                   ' reach status 2 on a new TcpClient.
                   link.Client.Shutdown(Net.Sockets.SocketShutdown.Send)
                   Assert.True(Ui.Pump(Function() link.Client Is Nothing, 30000), "the failed link stays open")
                   Assert.True(Ui.Pump(Function() Ui.Get(port, "tcpServer") IsNot link AndAlso CInt(Ui.Get(f, "status")) = 2, 30000))
               End Sub)
    End Sub

    <Fact>
    Public Sub FindsTheScaleOverTheSerialLine()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Scale.Choose(f, True)
                   Assert.True(Found(f))
               End Sub)
    End Sub

    ''' <summary>The main window with a new archive, the device found over the line chosen.</summary>
    Friend Shared Function Ready(ByVal serial As Boolean) As PC_ARC.FormMain
        Dim f = Ui.Main
        Scale.Choose(f, serial)
        Ui.Call(f, "NewFileArc", ".odcl")
        Assert.True(Found(f))
        Return f
    End Function

    ''' <summary>Makes row (0-based) of a table the only selected one, and that table current.</summary>
    Friend Shared Sub SelectRow(ByVal f As PC_ARC.FormMain, ByVal table As Integer, ByVal row As Integer)
        Ui.Call(f, "SelectTable", table)
        ' Tables 0 to 3 are products, customers, categories and free texts, in this order.
        Dim grid As DataGridView = {f.DataGridProducts, f.DataGridCustomers, f.DataGridCategories, f.DataGridFreetext}(table)
        grid.ClearSelection()
        ' Setting CurrentCell moves the current row and can select that cell, so the selection is
        ' cleared again before the row is selected, leaving exactly one.
        grid.CurrentCell = grid(1, row)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
    End Sub

    ''' <summary>Tools > Trasmetti (or Importa) > the current record, as from the menu.</summary>
    Friend Shared Sub Menu(ByVal parent As ToolStripMenuItem, ByVal item As ToolStripMenuItem)
        ' After a transfer the menus wait for the next identification of the device.
        Assert.True(Ui.Pump(Function() CInt(Ui.Get(Ui.Main, "status")) = 2, 60000), "device not found again before " & item.Text)
        ' The item is clicked while its drop-down is shown, as a user reaches it, and the
        ' drop-down is closed after.
        parent.ShowDropDown()
        item.PerformClick()
        parent.HideDropDown()
    End Sub

    Friend Shared Function Row(ByVal source As BindingSource, ByVal index As Integer) As DataRowView
        Return CType(source(index), DataRowView)
    End Function

    <Fact>
    Public Sub TransmitsAProductWithItsDescriptionsACustomerACategoryAndAFreeText()
        Ui.Run(Sub()
                   Dim f = Ready(False)
                   Ui.Set(f, "descriptionsEnabled", True)
                   ' Row 0 is ID 1, so the records land under A001, C001, G001, T001 and D001T01
                   ' onwards.
                   Row(f.ProductsBindingSource, 0)("Code") = "P1"
                   Row(f.ProductsBindingSource, 0)("Name") = "Mele"
                   Row(f.ProductsBindingSource, 0)("Price") = 2.5D
                   Row(f.ProductsBindingSource, 0)("Descriptions") = "riga uno" & vbLf & "riga due"
                   Row(f.CustomersBindingSource, 0)("Name") = "Rossi"
                   Row(f.CategoriesBindingSource, 0)("Name") = "Frutta"
                   Row(f.FreetextBindingSource, 0)("Head") = "Saldi"
                   For table As Integer = 0 To 3
                       SelectRow(f, table, 0)
                       Menu(f.WriteMenuStrip, f.WriteRecordMenuStrip)
                   Next
                   Dim memory = Scale.Records()
                   ' W frames are stored with the separator after the key dropped, so a product
                   ' starts at its code, and a customer with no code starts with a tab.
                   Assert.StartsWith("P1" & vbTab & "Mele" & vbTab, memory("A001"))
                   ' Description rows go one line each under D001T01, D001T02 and on; rows up to
                   ' T12 are written, the unused ones empty.
                   Assert.Equal("riga uno", memory("D001T01"))
                   Assert.Equal("riga due", memory("D001T02"))
                   Assert.Equal("", memory("D001T12"))
                   Assert.StartsWith(vbTab & "Rossi" & vbTab, memory("C001"))
                   Assert.Equal("Frutta" & vbTab, memory("G001"))
                   Assert.Equal("Saldi" & vbTab & vbTab, memory("T001"))
                   Assert.False(CBool(Ui.Get(f, "DataTransfer")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportsSelectedRecordsWithTheirDescriptionsOverTheSerialLine()
        Ui.Run(Sub()
                   Dim f = Ready(True)
                   Ui.Set(f, "descriptionsEnabled", True)
                   ' A memory-file line for product 2, padded as the scale's empty record: tare,
                   ' price, expiry, a letter, unit weight, six-digit EAN, print format,
                   ' three-digit category and customer IDs.
                   Dim product As String = "A002" & vbTab & "P2" & vbTab & "Pere" & vbTab & "  0.015" & vbTab & "     3.20" & vbTab & "   7" & vbTab & "C" & vbTab & "  0.500" & vbTab & "000042" & vbTab & "3" & vbTab & "002" & vbTab & "001" & vbTab
                   IO.File.AppendAllLines(Scale.Memory, {
                       product,
                       "D002T01" & vbTab & "Origine: Italia",
                       "C002" & vbTab & "C2" & vbTab & "Bianchi" & vbTab & "Via Po 1" & vbTab & "Torino" & vbTab & "IT01" & vbTab,
                       "G002" & vbTab & "Verdura" & vbTab,
                       "T002" & vbTab & "Orario" & vbTab & "8-13" & vbTab})
                   For table As Integer = 0 To 3
                       ' Row 1 is ID 2, so each import reads the 002 records appended above.
                       SelectRow(f, table, 1)
                       Menu(f.ReadMenuStrip, f.ReadRecordMenuStrip)
                   Next
                   Dim p = Row(f.ProductsBindingSource, 1)
                   ' Values are compared as strings in the current culture, which writes the
                   ' decimal comma. C reads as Corpo, and padding and leading zeros are gone, so
                   ' 000042 becomes 42 and 002 becomes 2.
                   Assert.Equal({"P2", "Pere", "0,015", "3,2", "7", "Corpo", "0,5", "42", "3", "2", "1", "Origine: Italia"},
                                {p("Code"), p("Name"), p("Tare"), p("Price"), p("Expiry"), p("PerUnit"), p("UnitWeight"), p("Ean"), p("PrintFormat"), p("CategoryId"), p("CustomerId"), p("Descriptions")}.Select(Function(v) v.ToString()).ToArray())
                   Assert.Equal("Torino", Row(f.CustomersBindingSource, 1)("City"))
                   Assert.Equal("Verdura", Row(f.CategoriesBindingSource, 1)("Name"))
                   Assert.Equal("8-13", Row(f.FreetextBindingSource, 1)("Text"))
                   ' Feeds the product's reply to the program as the scale sends it.
                   Ui.Set(f, "descriptionsEnabled", False)
                   Dim receive = Sub(reply As String)
                                     SelectRow(f, 0, 1)
                                     Ui.Set(f, "DataTransfer", True)
                                     ' The frame is STX, R and the reply, ETX, the form's own
                                     ' checksum of R and the reply, then EOT, as the scale's
                                     ' Checked builds it. Product row 1 is current and
                                     ' DataTransfer is set, as during an import.
                                     Ui.Call(f, "DataReceived", ChrW(2) & "R" & reply & ChrW(3) & CStr(Ui.Call(f, "CheckSum", "R" & reply)) & ChrW(4))
                                 End Sub
                   ' A reply written with the decimal comma reads the same.
                   receive(product.Replace("0.015", "0,025").Replace("3.20", "4,10").Replace("0.500", "0,250"))
                   Assert.Equal({0.025D, 4.1D, 0.25D}, {CDec(p("Tare")), CDec(p("Price")), CDec(p("UnitWeight"))})
                   ' Where the decimal separator is a dot, the product's reply reads the same.
                   Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Try
                       receive(product)
                   Finally
                       ' The culture is put back in Finally so a failed read leaves later steps in
                       ' the original culture.
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   Assert.Equal({0.015D, 3.2D, 0.5D}, {CDec(p("Tare")), CDec(p("Price")), CDec(p("UnitWeight"))})
               End Sub)
    End Sub

    <Fact>
    Public Sub ARecordIsSentAgainAfterANakOrATimeout()
        Ui.Run(Sub()
                   Dim f = Ready(False)
                   Row(f.CustomersBindingSource, 2)("Name") = "Verdi"
                   SelectRow(f, 1, 2)
                   ' As EnableDataTransfer sets them for the progress dialog.
                   PC_ARC.My.MyProject.Forms.FormTrasmissione.MaxRecords = 1
                   ' Customer row 2 holds ID 3, the ID given below, so a resend carries Verdi.
                   PC_ARC.My.MyProject.Forms.FormTrasmissione.MaxSubRecords = 1
                   For Each timeout As Boolean In {False, True}
                       IO.File.WriteAllText(Scale.Memory, String.Empty)
                       ' Customer 3 was sent and is awaited.
                       Ui.Set(f, "DataTransfer", True)
                       Ui.Set(f, "status", 7)
                       Ui.Set(f, "idForTimeOut", 3)
                       If timeout Then
                           ' A verifyTimeout of 0 lets the wait expire at once; 1000 leaves room
                           ' for the NAK to arrive first.
                           Ui.Set(f, "verifyTimeout", 0)
                       Else
                           Ui.Set(f, "verifyTimeout", 1000)
                           ' The NAK frame has the layout of the scale's ACK reply: STX, W, the
                           ' table letter and ID, the answer, EOT.
                           Ui.Call(f, "DataReceived", ChrW(2) & "WC003" & ChrW(21) & ChrW(4))
                       End If
                       Assert.True(Ui.Pump(Function() Not CBool(Ui.Get(f, "DataTransfer")), 20000))
                       ' The memory file was emptied at the start of each pass, so a C003 record
                       ' shows the customer was sent again.
                       Assert.StartsWith(vbTab & "Verdi", Scale.Records()("C003"))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub AWholeTableTransmitsUntilCancelledAndImports()
        Ui.Run(Sub()
                   Dim f = Ready(False)
                   IO.File.WriteAllText(Scale.Memory, String.Empty)
                   Ui.OnDialog(Of PC_ARC.FormTrasmissione)(Sub(d)
                                                                ' The progress dialog is closed once the scale holds
                                                                ' at least three records, which cancels the run.
                                                                ' More can arrive before the cancel takes effect,
                                                                ' hence the range below.
                                                                Ui.Pump(Function() Scale.Records().Count >= 3, 20000)
                                                                d.BtnClose.PerformClick()
                                                            End Sub)
                   Menu(f.WriteMenuStrip, f.WriteCustomersMenuStrip)
                   Assert.False(CBool(Ui.Get(f, "DataTransfer")))
                   Assert.InRange(Scale.Records().Count, 3, 100)
                   Assert.True(f.DataGridCustomers.Rows(998).Selected)
                   IO.File.WriteAllLines(Scale.Memory, {"G050" & vbTab & "Latticini" & vbTab})
                   DeviceTests.Row(f.CategoriesBindingSource, 3)("Name") = "Vecchia"
                   Ui.Answer(MsgBoxResult.No)
                   Ui.Set(f, "fileSaved", False)
                   Menu(f.ReadMenuStrip, f.ReadCategoriesMenuStrip)
                   ' The whole table is read. The only stored record, G050, fills position 49.
                   ' Every other category, 4 among them, gets the scale's empty G record, a lone
                   ' tab, so its name becomes empty and the count stays 99.
                   Assert.Equal("Latticini", Row(f.CategoriesBindingSource, 49)("Name"))
                   Assert.Equal("", Row(f.CategoriesBindingSource, 3)("Name"))
                   Assert.Equal(99, f.CategoriesBindingSource.Count)
               End Sub)
    End Sub

End Class
