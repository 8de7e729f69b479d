Imports System.Drawing.Printing

''' <summary>
''' Tests of the print documents, rendered in memory by a preview controller so that no printer is
''' used.
''' </summary>
Public Class PrintTests

    ''' <summary>Renders the table's document as the preview does.</summary>
    Private Shared Function Render(ByVal document As PrintDocument) As PreviewPageInfo()
        ' PreviewPrintController renders each page into an image. Print runs the document's page
        ' events until no more pages are asked for, and GetPreviewPageInfo returns one entry per
        ' page.
        document.PrintController = New PreviewPrintController()
        document.Print()
        Return CType(document.PrintController, PreviewPrintController).GetPreviewPageInfo()
    End Function

    Private Shared Function Pages(ByVal document As PrintDocument) As Integer
        Return Render(document).Length
    End Function

    ''' <summary>What was printed, as the count of the pages' dark pixels.</summary>
    Private Shared Function Ink(ByVal document As PrintDocument) As Integer
        Dim count As Integer = 0
        For Each page In Render(document)
            ' The page image is copied into a new Bitmap so its bits can be locked as 32-bit ARGB,
            ' one Integer per pixel.
            Dim image = New Bitmap(page.Image)
            Dim data = image.LockBits(New Rectangle(Point.Empty, image.Size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
            ' At 32 bits per pixel each row is Width × 4 bytes with no padding, so Width × Height
            ' integers cover the whole image.
            Dim pixels(data.Width * data.Height - 1) As Integer
            Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
            image.UnlockBits(data)
            ' A pixel counts when its low byte (blue in ARGB) is below 128 and its alpha is above
            ' 0. White and transparent pixels are left out.
            count += pixels.Count(Function(p) (p And &HFF) < 128 AndAlso (p >> 24 And &HFF) > 0)
        Next
        Return count
    End Function

    <Fact>
    Public Sub ProductsPrintTheFilledRowsOverAsManyPagesAsTheyTake()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   f.PrintProducts.DefaultPageSettings.Landscape = True
                   For r As Integer = 0 To 2
                       ' Names at positions 0, 100 and 200 fit on one page, so the empty rows
                       ' between them are not printed.
                       DeviceTests.Row(f.ProductsBindingSource, r * 100)("Name") = "Prodotto " & r
                   Next
                   Assert.Equal(1, Pages(f.PrintProducts))
                   ' The last slot prints too.
                   Dim before As Integer = Ink(f.PrintProducts)
                   DeviceTests.Row(f.ProductsBindingSource, 998)("Name") = "Ultimo"
                   Assert.True(Ink(f.PrintProducts) > before)
                   ' Two hundred rows with codes must take between 3 and 20 pages.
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
                   ' One filled head at position 5 takes a single page, while 99 filled texts take
                   ' between 2 and 10.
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
                                                          ' Pump with a condition that never holds waits the
                                                          ' full 500 ms. This lets the preview start before
                                                          ' its document is read and the dialog closed.
                                                          Ui.Pump(Function() False, 500)
                                                          shown = d.Document
                                                          d.Close()
                                                      End Sub)
                   f.PrintPreviewMenuStrip.PerformClick()
                   ' With table 1 selected, the preview shows the customers document and raises no
                   ' message.
                   Assert.Same(f.PrintCustomers, shown)
                   Assert.Equal(0, Ui.Messages.Count)
                   ' Printing after the preview goes to the printer again.
                   Assert.IsType(Of StandardPrintController)(f.PrintCustomers.PrintController)
               End Sub)
    End Sub

End Class
