Imports System.ComponentModel

Public Class ArchiveTests

    ''' <summary>
    ''' Reads by position in the source, not by ID: position 998 holds ID 999, as the first test
    ''' checks.
    ''' </summary>
    Private Shared Function Cell(ByVal source As BindingSource, ByVal index As Integer, ByVal column As String) As Object
        Return DeviceTests.Row(source, index)(column)
    End Function

    ''' <summary>
    ''' EndEdit commits the pending row edit through the BindingSource, so the value is in the table
    ''' before the next save, open or undo.
    ''' </summary>
    Private Shared Sub SetCell(ByVal source As BindingSource, ByVal index As Integer, ByVal column As String, ByVal value As Object)
        DeviceTests.Row(source, index)(column) = value
        source.EndEdit()
    End Sub

    <Fact>
    Public Sub NewArchivesTakeTheirKindsLayoutAndSlots()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   ' fileSaved is set True so each New command below starts from an archive
                   ' counted as saved.
                   Ui.Set(f, "fileSaved", True)
                   f.NewLA688MenuStrip.PerformClick()
                   Assert.Contains("(LA-688)", f.Text)
                   Assert.True(f.ColumnProductCategoryIdName.Visible)
                   ' An LA-688 archive has every slot as a row: 999 products and customers, 99
                   ' categories and free texts. IDs start at 1, so position 998 has ID 999.
                   Assert.Equal({999, 999, 99, 99}, {f.ProductsBindingSource.Count, f.CustomersBindingSource.Count, f.CategoriesBindingSource.Count, f.FreetextBindingSource.Count})
                   Assert.Equal(999, Cell(f.ProductsBindingSource, 998, "ID"))
                   Assert.Equal("Peso", Cell(f.ProductsBindingSource, 0, "PerUnit"))
                   f.NewWPANMenuStrip.PerformClick()
                   Assert.Contains("(WP-AN)", f.Text)
                   Assert.False(f.ColumnProductCategoryIdName.Visible)
                   Assert.Equal(".odcw", Ui.Get(f, "fileExt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedArchiveOpensWithItsEditsAndSavingAgainKeepsThePreviousInTheTrash()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Ui.Call(f, "NewFileArc", ".odcl")
                   Dim file As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "prova.odcl")
                   ' A file left from an earlier run is removed first. An older copy in the trash
                   ' does no harm: RecycleBinFileSystem names a second prova.odcl as prova.2.odcl,
                   ' and the pattern prova*.odcl below matches both.
                   If IO.File.Exists(file) Then IO.File.Delete(file)
                   SetCell(f.ProductsBindingSource, 4, "Name", "Mele")
                   SetCell(f.CustomersBindingSource, 2, "Name", "Rossi")
                   SetCell(f.CategoriesBindingSource, 1, "Name", "Frutta")
                   SetCell(f.FreetextBindingSource, 0, "Text", "Buone feste")
                   ' Salva con nome: the dialog's OK.
                   f.SaveFileDialog.FileName = file
                   ' The handler is called with a new CancelEventArgs instead of showing the
                   ' dialog.
                   Ui.Call(f, "SaveFileDialog_FileOk", f.SaveFileDialog, New CancelEventArgs())
                   Assert.Contains("prova", f.Text)
                   ' A typed edit enables Save.
                   Assert.True(Ui.Pump(Function() Not f.SaveMenuStrip.Enabled, 2000))
                   EditTests.Type(f.DataGridProducts, f.ColumnProductName.Index, 4, "Mele rosse")
                   Assert.True(Ui.Pump(Function() f.SaveMenuStrip.Enabled, 2000))
                   f.SaveMenuStrip.PerformClick()
                   Assert.Contains("Mele rosse", IO.File.ReadAllText(file))
                   Dim trash As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share/Trash")
                   ' The second save moved the previous file to the trash; >Mele< matches the old
                   ' cell text only, not >Mele rosse<.
                   Assert.Contains(IO.Directory.GetFiles(IO.Path.Combine(trash, "files"), "prova*.odcl"), Function(old) IO.File.ReadAllText(old).Contains(">Mele<"))

                   ' A new WP-AN archive is made first, so opening must switch the kind back to
                   ' .odcl, as checked below.
                   Ui.Call(f, "NewFileArc", ".odcw")
                   f.OpenFileDialog.FileName = file
                   Ui.Call(f, "OpenFileDialog_FileOk", f.OpenFileDialog, New CancelEventArgs())
                   Assert.Equal({"Mele rosse", "Rossi", "Frutta", "Buone feste"},
                                {Cell(f.ProductsBindingSource, 4, "Name"), Cell(f.CustomersBindingSource, 2, "Name"), Cell(f.CategoriesBindingSource, 1, "Name"), Cell(f.FreetextBindingSource, 0, "Text")})
                   Assert.Equal(".odcl", Ui.Get(f, "fileExt"))

                   ' Annulla modifiche reloads the file.
                   SetCell(f.ProductsBindingSource, 4, "Name", "Pere")
                   ' Yes is set before the click as the answer for the message box the undo shows.
                   Ui.Answer(MsgBoxResult.Yes)
                   f.UndoToolStrip.PerformClick()
                   Assert.Equal("Mele rosse", Cell(f.ProductsBindingSource, 4, "Name"))
               End Sub)
    End Sub

End Class
