Public Class StartTests

    <Fact>
    Public Sub StartsWithANewArchive()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Assert.Contains("Nuovo archivio", f.Text)
                   Assert.Equal(999, f.ProductsBindingSource.Count)
               End Sub)
    End Sub

End Class
