''' <summary>
''' Drives the main window through its settings dialog and its closing as a user would, then checks
''' both the live window and what a fresh MySettings reads back. The first test saves two scales and
''' a port, then reopens the dialog and cancels; the second closes one window with an unsaved edit
''' and starts another. Each OnDialog handler is set up before the click that opens its dialog,
''' since the click returns only once the handler has closed it.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SettingsDialogListsTheScalesKeepsThemAndAppliesTheProgram()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Scale.Start()
                   ' Registered first: its timer acts on the dialog once the dialog is visible.
                   Ui.OnDialog(Of PC_ARC.FormImpostazioni)(Sub(d)
                                                               d.RdbSerial.Checked = True
                                                               d.DataGridScale.Rows.Clear()
                                                               ' Columns are name, port, address, program and
                                                               ' expansion flag; the two rows differ in program and
                                                               ' flag.
                                                               d.DataGridScale.Rows.Add("Banco", Scale.Pty, "127.0.0.1", PC_ARC.FormMain.LA68801, True)
                                                               d.DataGridScale.Rows.Add("Magazzino", "", "127.0.0.1", PC_ARC.FormMain.LA68802, False)
                                                               d.NumPort.Value = 3001
                                                               d.BtnOk.PerformClick()
                                                           End Sub)
                   f.SettingsMenuStrip.PerformClick()
                   Assert.Equal({"Banco", "Magazzino"}, {f.ScaleToolStrip.Items(0), f.ScaleToolStrip.Items(1)})
                   Assert.Equal(2, f.ScaleToolStrip.Items.Count)
                   ' Selecting a scale applies its row: the first gives the 'P.M.U. (g)' header
                   ' and 28 description rows, the second gives 'Prezzo' and 12.
                   f.ScaleToolStrip.SelectedIndex = 0
                   Assert.Equal("P.M.U. (g)", f.ColumnProductPrice.HeaderText)
                   Assert.Equal(28, Ui.Get(f, "maxDescriptionRows"))
                   f.ScaleToolStrip.SelectedIndex = 1
                   Assert.Equal("Prezzo", f.ColumnProductPrice.HeaderText)
                   Assert.Equal(12, Ui.Get(f, "maxDescriptionRows"))
                   ' What the next start reads.
                   Dim saved As New PC_ARC.My.MySettings()
                   Assert.Equal({"Banco", "Magazzino"}, saved.ScaleList.Cast(Of String)())
                   ' Expansion flags are stored as the strings 'True' and 'False', and the serial
                   ' option is stored as mode 0.
                   Assert.Equal({"True", "False"}, saved.ExpansionList.Cast(Of String)())
                   Assert.Equal({PC_ARC.FormMain.LA68801, PC_ARC.FormMain.LA68802}, saved.ProgramList.Cast(Of String)())
                   Assert.Equal(Scale.Pty, saved.ComPortList(0))
                   Assert.Equal(0, saved.ConnectionMode)
                   Assert.Equal(3001, saved.TcpPort)
                   ' The dialog opens on what was saved; Annulla changes nothing.
                   Dim rows As Integer, serial As Boolean
                   Ui.OnDialog(Of PC_ARC.FormImpostazioni)(Sub(d)
                                                               rows = d.DataGridScale.Rows.Count
                                                               serial = d.RdbSerial.Checked
                                                               ' The port changed to 4000 before cancelling must
                                                               ' not reach the window.
                                                               d.NumPort.Value = 4000
                                                               d.BtnCancel.PerformClick()
                                                           End Sub)
                   f.SettingsMenuStrip.PerformClick()
                   ' Rows.Count includes the grid's empty row for new entries, so two saved scales
                   ' give 3.
                   Assert.Equal(3, rows)
                   Assert.True(serial)
                   Assert.Equal(3001, Ui.Get(f, "tcpPort"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingKeepsTheWindowAndTheNextStartOpensTheLastArchive()
        Ui.Run(Sub()
                   Dim f = SearchTests.SavedArchive("ultimo.odcl")
                   ' A second main window, started and closed as the program's is.
                   Dim first As New PC_ARC.FormMain()
                   first.Show()
                   Assert.Contains("ultimo", first.Text)
                   ' In the normal state, the 900×650 size set next is the one the closing stores.
                   first.WindowState = FormWindowState.Normal
                   first.Size = New Size(900, 650)
                   Ui.Set(first, "descriptionsEnabled", True)
                   DeviceTests.Row(first.ProductsBindingSource, 0)("Name") = "non salvato"
                   Ui.Set(first, "fileSaved", False)
                   ' Answering No to the save prompt drops the edit, so row 0 of the second window
                   ' has an empty Name.
                   Ui.Answer(MsgBoxResult.No)
                   ' The window's close, without disposing the images that the windows share.
                   Ui.Call(first, "FormMain_FormClosing", first, New FormClosingEventArgs(CloseReason.UserClosing, False))
                   first.Hide()
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Salvare le modifiche"))
                   Dim saved As New PC_ARC.My.MySettings()
                   Assert.Equal(New Size(900, 650), saved.FormSize_Local)
                   Assert.True(saved.EnabledDescriptions)
                   ' The archive name is stored without its .odcl extension.
                   Assert.Equal("ultimo", saved.FileName)
                   Dim second As New PC_ARC.FormMain()
                   second.Show()
                   Assert.Equal(New Size(900, 650), second.Size)
                   Assert.Equal("", DeviceTests.Row(second.ProductsBindingSource, 0)("Name"))
                   Assert.Equal("AB12", DeviceTests.Row(second.ProductsBindingSource, 2)("Code"))
                   second.Hide()
               End Sub)
    End Sub

End Class
