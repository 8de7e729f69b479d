''' <summary>
''' With a last-archive name that was never saved, a new main window starts on a new archive holding
''' 999 product rows.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub WithNoLastArchiveStartsWithANewOne()
        Ui.Run(Sub()
                   PC_ARC.My.Settings.FileName = "mai salvato"
                   Dim f As New PC_ARC.FormMain()
                   f.Show()
                   Assert.Contains("Nuovo archivio", f.Text)
                   Assert.Equal(999, f.ProductsBindingSource.Count)
                   f.Hide()
               End Sub)
    End Sub

End Class
