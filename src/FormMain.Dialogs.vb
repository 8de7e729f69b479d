' Prints the free-text grid page by page and handles the Options, Summary and About menu items,
' plus disposal of the main form. Printing keeps its place across PrintPage calls in
' countPrintingRecord. It is zero on the first page, holds the first unprinted row when a page
' fills, and goes back to zero after the last row, so the next job starts with the title again.
' The Options handler saves pending changes and shows the options dialog. It then either offers to
' save the result as an archive or goes back to the previous file.
Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Private Sub PrintFreetext_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintFreetext.PrintPage
        ' Fonts are created on each page and disposed on both exits, whether the page is full or
        ' the job is done.
        Dim _printFontNext As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim _printFontTitle As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim _printFontHeader As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)

        Dim marginWidth As Int32 = e.MarginBounds.Width
        Dim top As Int32 = e.MarginBounds.Top
        Dim left As Int32 = e.MarginBounds.Left

        Dim cellMargin As Single = 2
        Dim currentYPosition As Single = top
        ' Each entry holds a column's left edge, and the entry after the last column is also
        ' written, so 16 slots allow up to 15 columns.
        Dim columnXPositions(15) As Single

        columnXPositions(0) = left

        ' The title is drawn only on the first page.
        If countPrintingRecord = 0 Then
            e.Graphics.DrawString("Ixdezo PC ARC  -  " & PrintFreetext.DocumentName & "  del " & Now.ToShortDateString, _printFontHeader, Brushes.Black, left, currentYPosition)
            currentYPosition = currentYPosition + _printFontHeader.GetHeight(e.Graphics) + cellMargin * 10
        End If

        For cell As Integer = 0 To DataGridFreetext.ColumnCount - 1
            e.Graphics.DrawString(DataGridFreetext.Columns(cell).HeaderText, _printFontTitle, Brushes.Black, columnXPositions(cell), currentYPosition)
            Dim column As DataGridViewTextBoxColumn = DirectCast(DataGridFreetext.Columns(cell), DataGridViewTextBoxColumn)
            ' Width comes from MaxInputLength. A column limited to 5 characters gets the width of
            ' "XXXXX" plus 10. DirectCast requires every column to be a DataGridViewTextBoxColumn.
            columnXPositions(cell + 1) = columnXPositions(cell) + e.Graphics.MeasureString("X".PadRight(column.MaxInputLength, "X"c), _printFontNext).Width + 10
        Next

        ' The rule is pulled up by the pen width so it sits just under the text, and then a
        ' cellMargin gap follows.
        currentYPosition = currentYPosition + _printFontNext.GetHeight(e.Graphics) + cellMargin - Pens.Black.Width
        e.Graphics.DrawLine(Pens.Black, CSng(left), currentYPosition, CSng(left + marginWidth), currentYPosition)
        currentYPosition = currentYPosition + cellMargin

        ' Resumes at the row saved by the previous page; the column headers are repeated on every
        ' page.
        For row As Integer = countPrintingRecord To DataGridFreetext.RowCount - 1
            ' A row that would pass the bottom margin starts the next page.
            If currentYPosition + _printFontNext.GetHeight(e.Graphics) + cellMargin > e.MarginBounds.Bottom Then
                ' Saving the row lets the next PrintPage call, triggered by HasMorePages, start
                ' from this row.
                countPrintingRecord = row
                e.HasMorePages = True
                _printFontNext.Dispose()
                _printFontTitle.Dispose()
                _printFontHeader.Dispose()
                Exit Sub
            End If
            ' Only the rows with a head or a text are printed.
            If DataGridFreetext.Item(1, row).Value.ToString <> String.Empty Or DataGridFreetext.Item(2, row).Value.ToString <> String.Empty Then
                For cell As Integer = 0 To DataGridFreetext.ColumnCount - 1
                    e.Graphics.DrawString(DataGridFreetext.Item(cell, row).Value.ToString, _printFontNext, Brushes.Black, columnXPositions(cell), currentYPosition)
                Next

                currentYPosition = currentYPosition + _printFontNext.GetHeight(e.Graphics) + cellMargin - Pens.Black.Width
                e.Graphics.DrawLine(Pens.Black, CSng(left), currentYPosition, CSng(left + marginWidth), currentYPosition)
                currentYPosition = currentYPosition + cellMargin
            End If
        Next

        _printFontNext.Dispose()
        _printFontTitle.Dispose()
        _printFontHeader.Dispose()
        ' Resetting here makes a later print job start at the first row with the title.
        countPrintingRecord = 0
    End Sub

    Private Sub OptionsMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsMenuStrip.Click
        'Saving code for back to original file when dialog box closed
        Dim originalFilePath As String = filePath
        Dim originalFileName As String = fileName
        Dim originalFileExt As String = fileExt

        'Save current file
        If Not fileSaved Then
            RequestSave(filePath, fileName, fileExt)
        End If

        'Options dialog box
        NewFileArc(WPAN_EXT)
        Dim optionDialog As New FormOpzioni
        optionDialog.ShowDialog()
        If optionDialog.DialogResult = DialogResult.OK Then
            ' Proposes the XML file's name with the archive extension, e.g. "clienti.xml" becomes
            ' "clienti.odcw". Only the extension changes, whatever its case.
            Dim fileTemp As New FileInfo(Path.ChangeExtension(optionDialog.OpenFileXmlDialog.FileName, WPAN_EXT))
            ' Remove(0, 1) drops the leading character, turning ".odcw" into "odcw", which is the
            ' form DefaultExt expects.
            SaveFileDialog.DefaultExt = WPAN_EXT.Remove(0, 1)
            SaveFileDialog.Filter = "Archivio Ixdezo WP-AN (*.odcw)|*.odcw"
            SaveFileDialog.InitialDirectory = fileTemp.DirectoryName
            SaveFileDialog.FileName = fileTemp.Name
            SaveFileDialog.ShowDialog()
        Else
            ' On cancel, the original file is reopened only if it lay outside mainPath and did not
            ' have the default name. Otherwise a new file with the original extension is started.
            If originalFilePath <> mainPath And originalFileName <> DEFAULT_NAME Then
                OpenFileArc(originalFilePath, originalFileName, originalFileExt)
            Else
                NewFileArc(originalFileExt)
            End If
        End If
        ' Disposed only after its OpenFileXmlDialog has been read.
        optionDialog.Dispose()
    End Sub

    Private Sub SummaryMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SummaryMenuStrip.Click
        MsgBox("Sommario attualmente non disponibile .    ", MsgBoxStyle.Information)
    End Sub

    Private Sub AboutUsMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutUsMenuStrip.Click
        Dim aboutDialog As New FormAbout
        aboutDialog.ShowDialog()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on an explicit dispose, and Finally makes the
            ' base cleanup run even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
