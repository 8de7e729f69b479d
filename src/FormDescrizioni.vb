''' <summary>
''' Edits description text in a rich text box, keeping each row within
''' FormMain.MAX_DESCRIPTION_ROW_LEN characters by inserting form feeds as soft breaks, while line
''' feeds stay as the user's hard breaks. Every text change runs CheckNumLines, which strips the
''' soft breaks, rewraps, restores the caret and calls SetLineColors to paint rows past the standard
''' count yellow. Past the expanded count, the change is rolled back to the Rtf and selection that
''' TextChanged saved after the previous change. The key handlers make Backspace, Delete and Enter
''' act on a soft break together with its neighbour, so the rewrap doesn't undo them.
''' </summary>
Public Class FormDescrizioni

    ''' <summary>
    ''' Rtf and selection saved at the end of every TextChanged; CheckNumLines puts them back when
    ''' an edit pushes the row count past FormMain.MAX_DESCRIPTION_ROWS_EXP.
    ''' </summary>
    Private lastTextDescriptions As String
    Private lastStartDescriptions, lastLenDescriptions As Integer

    Private Sub FormDescrizioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PnlLegend.Visible = False
        ' Running the TextChanged handler once wraps and colours the loaded text and takes the
        ' first snapshot, so a rollback has something to return to before any edit.
        TxbDescriptions_TextChanged(TxbDescriptions, e)
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub TimerShow_Tick(sender As Object, e As EventArgs) Handles TimerShow.Tick
        ' Each tick adds 0.05 to the opacity; once it is 0.9 or more the timer stops, so the form
        ' ends slightly transparent.
        If Me.Opacity < 0.9 Then
            Me.Opacity += 0.05
        Else
            TimerShow.Stop()
        End If
    End Sub

#Region "RichText Description Line handling"

    Private Sub TxbDescriptions_KeyDown(sender As Object, e As KeyEventArgs) Handles TxbDescriptions.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                ' The last two positions are skipped; at position 0 the index -1 throws, and the
                ' empty Catch lets Backspace act normally.
                If TxbDescriptions.SelectionStart < TxbDescriptions.TextLength - 1 Then
                    Try
                        Dim precChar As Char = TxbDescriptions.Text.Chars(TxbDescriptions.SelectionStart - 1)
                        If precChar = ControlChars.FormFeed Or precChar = ControlChars.Lf Then
                            TxbDescriptions.Hide()
                            Dim TmpStart As Integer = TxbDescriptions.SelectionStart
                            Dim TmpLen As Integer = TxbDescriptions.SelectionLength
                            ' The break before the cursor goes; at a soft break, so does the
                            ' character before it, since the wrapping would put the break back.
                            TxbDescriptions.Text = TxbDescriptions.Text.Remove(TmpStart - 1, 1)
                            TmpStart -= 1
                            ' Example: in "abc\fdef" with the caret at 4, the form feed at 3 and
                            ' the c at 2 go, leaving "abdef" with the caret at 2; the rewrap in
                            ' TextChanged then re-splits the row if it is still too long.
                            If precChar = ControlChars.FormFeed Then
                                TxbDescriptions.Text = TxbDescriptions.Text.Remove(TmpStart - 1, 1)
                                TmpStart -= 1
                            End If
                            TxbDescriptions.SelectionLength = TmpLen
                            TxbDescriptions.SelectionStart = TmpStart
                            TxbDescriptions.Show()
                            TxbDescriptions.Focus()
                            ' The key's character is suppressed too, or the box would delete one
                            ' more character.
                            e.SuppressKeyPress = True
                        End If
                    Catch

                    End Try
                End If
            Case Keys.Return
                ' Only a soft break right after the caret is handled here; anywhere else Enter
                ' works normally.
                If TxbDescriptions.SelectionStart < TxbDescriptions.TextLength - 1 Then
                    Try
                        Dim succChar As Char = TxbDescriptions.Text.Chars(TxbDescriptions.SelectionStart)
                        If succChar = ControlChars.FormFeed Then
                            TxbDescriptions.Hide()
                            Dim TmpStart As Integer = TxbDescriptions.SelectionStart
                            Dim TmpLen As Integer = TxbDescriptions.SelectionLength
                            ' Example: "abc\fdef" with the caret at 3 becomes "abc\n\ndef" with
                            ' the caret at 4, on the empty row between the two new hard breaks.
                            TxbDescriptions.Text = TxbDescriptions.Text.Remove(TmpStart, 1).Insert(TmpStart, ControlChars.Lf & ControlChars.Lf)
                            TxbDescriptions.SelectionLength = TmpLen
                            TxbDescriptions.SelectionStart = TmpStart + 1
                            TxbDescriptions.Show()
                            TxbDescriptions.Focus()
                            e.Handled = True
                        End If
                    Catch

                    End Try
                End If
            Case Keys.Delete
                If TxbDescriptions.SelectionStart < TxbDescriptions.TextLength - 1 Then
                    Try
                        Dim succChar As Char = TxbDescriptions.Text.Chars(TxbDescriptions.SelectionStart)
                        ' Example: "abc\fdef" with the caret at 3 becomes "abcef", while a line
                        ' feed there would go alone.
                        If succChar = ControlChars.FormFeed Or succChar = ControlChars.Lf Then
                            TxbDescriptions.Hide()
                            Dim TmpStart As Integer = TxbDescriptions.SelectionStart
                            Dim TmpLen As Integer = TxbDescriptions.SelectionLength
                            ' A hard break goes alone; a soft break goes with the character after
                            ' it, since the wrapping would put the break back.
                            TxbDescriptions.Text = TxbDescriptions.Text.Remove(TmpStart, If(succChar = ControlChars.FormFeed, 2, 1))
                            TxbDescriptions.SelectionLength = TmpLen
                            TxbDescriptions.SelectionStart = TmpStart
                            TxbDescriptions.Show()
                            TxbDescriptions.Focus()
                            e.Handled = True
                        End If
                    Catch

                    End Try
                End If
        End Select
    End Sub

    Private Sub TxbDescriptions_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxbDescriptions.KeyPress
        ' Control characters such as Backspace and Enter pass; any other character with code 127
        ' or above is refused with a beep unless it is € or °, so accented letters are refused
        ' too.
        If Not Char.IsControl(e.KeyChar) Then
            If AscW(e.KeyChar) >= 127 And e.KeyChar <> "€" And e.KeyChar <> "°" Then
                e.Handled = True
                Beep()
            End If
        End If
    End Sub

    Private Sub TxbDescriptions_TextChanged(sender As Object, e As EventArgs) Handles TxbDescriptions.TextChanged
        ' An exception from the rewrap is swallowed, and the snapshot below is taken from whatever
        ' the box then holds; after a rollback that is the restored text.
        Try
            CheckNumLines()
        Catch

        End Try
        lastTextDescriptions = TxbDescriptions.Rtf
        lastStartDescriptions = TxbDescriptions.SelectionStart
        lastLenDescriptions = TxbDescriptions.SelectionLength
    End Sub

    ''' <summary>
    ''' Rebuilds the whole text on each change: soft breaks are stripped, overlong rows are cut into
    ''' chunks joined by form feeds, rows are rejoined with line feeds, and the caret moves one
    ''' place for each soft break removed or inserted before it. It hides the box and relies on
    ''' SetLineColors, reached on both branches at the end, to show it again.
    ''' </summary>
    Private Sub CheckNumLines()
        TxbDescriptions.Hide()
        Dim TmpCursor As Integer = TxbDescriptions.SelectionStart
        Dim TmpLen As Integer = TxbDescriptions.SelectionLength
        ' Starts as the box's own line count and grows by one for each chunk split off below, so
        ' it counts rows after wrapping.
        Dim NumOldLines As Integer = TxbDescriptions.Lines.Length
        Dim TmpStr As String = TxbDescriptions.Text
        ' Rimozione Form Feed
        Do While TmpStr.Contains(vbFormFeed)
            Dim TmpIndex As Integer = TmpStr.IndexOf(vbFormFeed)
            TmpStr = TmpStr.Remove(TmpIndex, 1)
            ' A form feed before the caret shifts it back one; one at or after it leaves it in
            ' place.
            If TmpCursor > TmpIndex Then
                TmpCursor -= 1
            End If
        Loop
        ' Split automatico 
        Dim Rows() As String = TmpStr.Split(ControlChars.Lf)
        Dim CurrIndex As Integer = 0
        For c = 0 To Rows.Length - 1
            ' With a limit of 10, a 25-character row becomes chars 0–9, form feed, 10–19, form
            ' feed, 20–24; a row of exactly 20 splits once and keeps a 10-character tail, so no
            ' empty row is made, and a row of exactly 10 isn't split.
            If Rows(c).Length > FormMain.MAX_DESCRIPTION_ROW_LEN Then
                Dim TmpRows As New List(Of String)
                Dim TmpLastIndex As Integer = 0
                While Rows(c).Length > (TmpLastIndex + FormMain.MAX_DESCRIPTION_ROW_LEN)
                    TmpRows.Add(Rows(c).Substring(TmpLastIndex, FormMain.MAX_DESCRIPTION_ROW_LEN))
                    TmpLastIndex += FormMain.MAX_DESCRIPTION_ROW_LEN
                    ' CurrIndex is where this row starts in the rebuilt text, so a caret past the
                    ' split point moves right by one for the form feed inserted there.
                    If TmpCursor > CurrIndex + TmpLastIndex Then
                        TmpCursor += 1
                    End If
                    NumOldLines += 1
                End While
                Dim TmpSplitString As String = String.Empty
                For d = 0 To TmpRows.Count - 1
                    TmpSplitString += TmpRows(d) + ControlChars.FormFeed
                Next
                Rows(c) = Rows(c).Remove(0, TmpLastIndex).Insert(0, TmpSplitString)
            End If
            ' The +1 counts the line feed that rejoins this row to the next.
            CurrIndex += Rows(c).Length + 1
        Next
        ' Ricostruzione Rich-Text
        Dim TmpCorrectStr As String = String.Empty
        For c = 0 To Rows.Length - 1
            TmpCorrectStr += Rows(c)
            If c < Rows.Length - 1 Then
                TmpCorrectStr += ControlChars.Lf
            End If
        Next
        ' Ricalcolo posizione Cursore
        TxbDescriptions.Text = TmpCorrectStr
        TxbDescriptions.SelectionLength = TmpLen
        TxbDescriptions.SelectionStart = TmpCursor
        'PnlLegend
        If NumOldLines > FormMain.MAX_DESCRIPTION_ROWS_STD Then
            ' GetFirstCharIndexFromLine counts lines from zero, so every row after the first
            ' MAX_DESCRIPTION_ROWS_STD turns yellow and the legend is shown to explain them.
            Dim TmpInizioGialli As Integer = TxbDescriptions.GetFirstCharIndexFromLine(FormMain.MAX_DESCRIPTION_ROWS_STD)
            SetLineColors(TmpInizioGialli)
            PnlLegend.Visible = True
            If NumOldLines > FormMain.MAX_DESCRIPTION_ROWS_EXP Then
                ' SetLineColors has already run and shown the box; the old Rtf brings back its own
                ' colours, and the cursor goes back where it was in that text.
                TxbDescriptions.Rtf = lastTextDescriptions
                TxbDescriptions.SelectionStart = lastStartDescriptions
                TxbDescriptions.SelectionLength = lastLenDescriptions
                Beep()
            End If
        Else
            ' Passing TextLength makes the yellow range empty, so the whole text turns white.
            SetLineColors(TxbDescriptions.TextLength)
            PnlLegend.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Colours the text from startIndex to the end yellow and everything before it white by
    ''' selecting each range in turn, then restores the caret and selection; it always shows and
    ''' focuses the box, ending the hide begun in CheckNumLines.
    ''' </summary>
    Private Sub SetLineColors(ByVal startIndex As Integer)
        ' With no lines there is nothing to colour, but the box is still shown below.
        If TxbDescriptions.Lines.Length > 0 Then
            'Backup cursor location
            Dim TmpCursor As Integer = TxbDescriptions.SelectionStart
            Dim TmpSelLen As Integer = TxbDescriptions.SelectionLength
            ' Select text
            Dim TmpLen As Integer = TxbDescriptions.TextLength - startIndex
            TxbDescriptions.SelectionStart = startIndex
            TxbDescriptions.SelectionLength = TmpLen
            ' Imposta Giallo
            TxbDescriptions.SelectionColor = Color.Yellow
            ' Select precedente
            TxbDescriptions.SelectionStart = 0
            TxbDescriptions.SelectionLength = startIndex
            ' Imposta Bianco
            TxbDescriptions.SelectionColor = Color.White
            ' Ripristino cursor location
            TxbDescriptions.SelectionLength = TmpSelLen
            TxbDescriptions.SelectionStart = TmpCursor
        End If
        TxbDescriptions.Show()
        TxbDescriptions.Focus()
    End Sub

#End Region

#Region "RichText Standard ContextMenu"
    Private Sub AnnullaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripMenuItem.Click
        ' Each command tests the same condition the Opened handler uses to enable its item.
        If TxbDescriptions.CanUndo Then
            TxbDescriptions.Undo()
        End If
    End Sub

    Private Sub RipristinaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RipristinaToolStripMenuItem.Click
        If TxbDescriptions.CanRedo Then
            TxbDescriptions.Redo()
        End If
    End Sub

    Private Sub TagliaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TagliaToolStripMenuItem.Click
        If TxbDescriptions.SelectionLength > 0 Then
            TxbDescriptions.Cut()
        End If
    End Sub

    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        If TxbDescriptions.SelectionLength > 0 Then
            TxbDescriptions.Copy()
        End If
    End Sub

    Private Sub IncollaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem.Click
        ' Only plain text is pasted, so formatting and colours from the clipboard aren't carried
        ' in; the pasted text then goes through the TextChanged rewrap like typed text.
        If TxbDescriptions.CanPaste(DataFormats.GetFormat("TEXT")) Then
            TxbDescriptions.Paste(DataFormats.GetFormat("TEXT"))
        End If
    End Sub

    Private Sub SelezionaTuttoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelezionaTuttoToolStripMenuItem.Click
        If TxbDescriptions.TextLength > 0 Then
            TxbDescriptions.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enabled states are worked out anew on each opening, because undo history, selection and
    ''' clipboard contents change between openings.
    ''' </summary>
    Private Sub DescriptionsContextMenu_Opened(sender As Object, e As EventArgs) Handles DescriptionsContextMenu.Opened
        ' Annulla
        If TxbDescriptions.CanUndo Then
            AnnullaToolStripMenuItem.Enabled = True
        Else
            AnnullaToolStripMenuItem.Enabled = False
        End If
        ' Ripristina
        If TxbDescriptions.CanRedo Then
            RipristinaToolStripMenuItem.Enabled = True
        Else
            RipristinaToolStripMenuItem.Enabled = False
        End If
        ' Taglia/Copia
        If TxbDescriptions.SelectionLength > 0 Then
            TagliaToolStripMenuItem.Enabled = True
            CopiaToolStripMenuItem.Enabled = True
        Else
            TagliaToolStripMenuItem.Enabled = False
            CopiaToolStripMenuItem.Enabled = False
        End If
        ' Incolla
        If TxbDescriptions.CanPaste(DataFormats.GetFormat("TEXT")) Then
            IncollaToolStripMenuItem.Enabled = True
        Else
            IncollaToolStripMenuItem.Enabled = False
        End If
        ' Seleziona Tutto
        If TxbDescriptions.TextLength > 0 Then
            SelezionaTuttoToolStripMenuItem.Enabled = True
        Else
            SelezionaTuttoToolStripMenuItem.Enabled = False
        End If
    End Sub

#End Region

End Class
