Imports System.Drawing.Printing

Public Class PrintTests

    ''' <summary>Renders the table's document as the preview does and counts its pages.</summary>
    Private Shared Function Pages(ByVal document As PrintDocument) As Integer
        document.PrintController = New PreviewPrintController()
        document.Print()
        Return CType(document.PrintController, PreviewPrintController).GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub ProductsPrintTheFilledRowsOverAsManyPagesAsTheyTake()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   f.PrintProducts.DefaultPageSettings.Landscape = True
                   For r As Integer = 0 To 2
                       DeviceTests.Row(f.ProductsBindingSource, r * 100)("Name") = "Prodotto " & r
                   Next
                   Assert.Equal(1, Pages(f.PrintProducts))
                   For r As Integer = 0 To 199
                       DeviceTests.Row(f.ProductsBindingSource, r)("Code") = "P" & r
                   Next
                   Assert.InRange(Pages(f.PrintProducts), 3, 20)
               End Sub)
    End Sub

    <Fact>
    Public Sub FreeTextsPrintTheirFilledRowsOverAsManyPagesAsTheyTake()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   DeviceTests.Row(f.FreetextBindingSource, 5)("Head") = "Saldi"
                   Assert.Equal(1, Pages(f.PrintFreetext))
                   For r As Integer = 0 To 98
                       DeviceTests.Row(f.FreetextBindingSource, r)("Text") = "Testo " & r
                   Next
                   Assert.InRange(Pages(f.PrintFreetext), 2, 10)
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheCurrentTable()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   DeviceTests.Row(f.CustomersBindingSource, 0)("Name") = "Rossi"
                   Ui.Call(f, "SelectTable", 1)
                   Dim shown As PrintDocument = Nothing
                   Ui.OnDialog(Of PrintPreviewDialog)(Sub(d)
                                                          Ui.Pump(Function() False, 500)
                                                          shown = d.Document
                                                          d.Close()
                                                      End Sub)
                   f.PrintPreviewMenuStrip.PerformClick()
                   Assert.Same(f.PrintCustomers, shown)
                   Assert.Equal(0, Ui.Messages.Count)
                   ' Printing after the preview goes to the printer again.
                   Assert.IsType(Of StandardPrintController)(f.PrintCustomers.PrintController)
               End Sub)
    End Sub

End Class
