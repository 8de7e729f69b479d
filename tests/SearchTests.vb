Imports System.ComponentModel

''' <summary>
''' Tests of the search dialog FormRicerca, opened from the search buttons of the main window.
''' </summary>
Public Class SearchTests

    ''' <summary>A saved archive with a few records, current in the main window.</summary>
    Friend Shared Function SavedArchive(ByVal name As String) As PC_ARC.FormMain
        Dim f = Ui.Main
        Ui.Call(f, "NewFileArc", ".odcl")
        DeviceTests.Row(f.ProductsBindingSource, 2)("Code") = "AB12"
        DeviceTests.Row(f.ProductsBindingSource, 6)("Name") = "Pere Williams"
        DeviceTests.Row(f.CustomersBindingSource, 4)("Name") = "Bianchi"
        DeviceTests.Row(f.CategoriesBindingSource, 8)("Name") = "Verdura"
        f.SaveFileDialog.FileName = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), name)
        Ui.Call(f, "SaveFileDialog_FileOk", f.SaveFileDialog, New CancelEventArgs())
        Return f
    End Function

    ''' <summary>Types in the search box of the dialog, then closes it on the record found.</summary>
    Private Shared Sub Search(ByVal f As PC_ARC.FormMain, ByVal button As Panel, ByVal link As Integer, ByVal text As String)
        ' The handler is registered first, and the button click then opens the dialog, which runs
        ' it.
        Ui.OnDialog(Of PC_ARC.FormRicerca)(Sub(d)
                                               ' A non-negative link picks the search field by
                                               ' clicking the control named LinkLabel plus that
                                               ' number in PnlMain. A value of -1 keeps the
                                               ' dialog's default field.
                                               If link >= 0 Then EditTests.Raise(d.PnlMain.Controls("LinkLabel" & link), "OnClick", EventArgs.Empty)
                                               ' The box is chosen by the dialog's table field: 0
                                               ' for products, 1 for customers and 2 for
                                               ' categories.
                                               Dim box As TextBox = {d.TxbSearchProduct, d.TxbSearchCustomer, d.TxbSearchCategory}(d.table)
                                               ' Making the box active before setting its text lets
                                               ' the change count as typing.
                                               d.ActiveControl = box
                                               box.Text = text
                                               d.BtnClose.PerformClick()
                                           End Sub)
        EditTests.Raise(button, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub FoundRecordBecomesCurrent()
        Ui.Run(Sub()
                   Dim f = SavedArchive("ricerca.odcl")
                   ' Searches match part of a field regardless of case: "b1" finds AB12 at
                   ' position 2, and "william" finds Pere Williams at 6.
                   Search(f, f.BtnSearchProduct, 0, "b1")
                   Assert.Equal(2, f.ProductsBindingSource.Position)
                   Search(f, f.BtnSearchProduct, 1, "william")
                   Assert.Equal(6, f.ProductsBindingSource.Position)
                   Search(f, f.BtnSearchCustomer, 1, "bianchi")
                   Assert.Equal(4, f.CustomersBindingSource.Position)
                   Search(f, f.BtnSearchCategory, -1, "verd")
                   Assert.Equal(8, f.CategoriesBindingSource.Position)
                   ' Products by the name of their customer (Bianchi, ID 5), in an archive whose
                   ' customers start at ID 1.
                   DeviceTests.Row(f.ProductsBindingSource, 3)("CustomerId") = 5
                   ' The archive is saved again so that the file holds the customer link on
                   ' product 3.
                   Ui.Call(f, "SaveFileDialog_FileOk", f.SaveFileDialog, New CancelEventArgs())
                   Dim file As String = f.SaveFileDialog.FileName
                   ' Singleline lets .*? span lines, and its laziness stops the match at the first
                   ' closing tag. Only the Customers entry whose ID is 0 is removed from the saved
                   ' file.
                   IO.File.WriteAllText(file, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(file), "<Customers>\s*<ID>0</ID>.*?</Customers>", "", Text.RegularExpressions.RegexOptions.Singleline))
                   ' Link 9 searches products by customer name, and Bianchi leads to product 3.
                   Search(f, f.BtnSearchProduct, 9, "Bianchi")
                   Assert.Equal(3, f.ProductsBindingSource.Position)
               End Sub)
    End Sub

    <Fact>
    Public Sub DialogOpensOnTheCurrentRecordAndTakesAnyRecordNumber()
        Ui.Run(Sub()
                   Dim f = SavedArchive("ricerca.odcl")
                   f.ProductsBindingSource.Position = 6
                   ' An empty search opens on the current record, 6, and closes back on it.
                   Search(f, f.BtnSearchProduct, -1, "")
                   Assert.Equal(6, f.ProductsBindingSource.Position)
                   Dim failure As Exception = Nothing
                   ' Any exception from typing 9e9 in the dialog's ID box is caught, so the test
                   ' can assert after closing that none was raised.
                   Ui.OnDialog(Of PC_ARC.FormRicerca)(Sub(d)
                                                          Try
                                                              d.ActiveControl = d.TxbIdProduct
                                                              d.TxbIdProduct.Text = "9e9"
                                                          Catch ex As Exception
                                                              failure = ex
                                                          End Try
                                                          d.BtnClose.PerformClick()
                                                      End Sub)
                   EditTests.Raise(f.BtnSearchProduct, "OnClick", EventArgs.Empty)
                   Assert.Null(failure)
                   ' The huge number is taken as the last record, position 998.
                   Assert.Equal(998, f.ProductsBindingSource.Position)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnsavedNewArchiveIsNotSearched()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   ' The Ok is queued for the message the search button shows when the archive was
                   ' never saved. The message list must then hold that one message only.
                   Ui.Answer(MsgBoxResult.Ok)
                   EditTests.Raise(f.BtnSearchProduct, "OnClick", EventArgs.Empty)
                   Assert.Equal({"Salvare il file prima di effettuare la ricerca .    "}, Ui.Messages)
               End Sub)
    End Sub

End Class
