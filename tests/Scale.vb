''' <summary>
''' The scale stand-in of stubs/, started once for the tests: on 127.0.0.1 at Port and on the
''' pseudo-terminal Pty, with Memory as the scale's memory.
''' </summary>
Public Module Scale
    Public ReadOnly Port As Integer = FreePort()
    Public ReadOnly Memory As String = IO.Path.Combine(IO.Path.GetTempPath(), "scale-memory-" & Process.GetCurrentProcess().Id & ".txt")
    Public ReadOnly Pty As String = IO.Path.Combine(IO.Path.GetTempPath(), "scale-tty-" & Process.GetCurrentProcess().Id)
    Private standIn As Process

    Private Function FreePort() As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
    End Function

    Public Sub Start()
        If standIn IsNot Nothing Then Exit Sub
        IO.File.WriteAllText(Memory, String.Empty)
        standIn = Process.Start(New ProcessStartInfo("bash", String.Format("-c 'setsid bash ""{0}/stubs/scale.sh"" {1} ""{2}"" ""{3}"" 2 > ""{2}.log"" 2>&1'", Root, Port, Memory, Pty)) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Process.Start("pkill", "-f " & Pty).WaitForExit()
        Dim limit As DateTime = Now.AddSeconds(30)
        While Not IO.File.Exists(Pty) AndAlso Now < limit
            Threading.Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>The records the scale holds, by key (A001, D001T01, C001, G001, T001).</summary>
    Public Function Records() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each line As String In IO.File.ReadAllLines(Memory)
            Dim tab As Integer = line.IndexOf(vbTab)
            If tab > 0 Then result(line.Substring(0, tab)) = line.Substring(tab + 1)
        Next
        Return result
    End Function

    ''' <summary>Points the program at the stand-in through its settings dialog, as a user does.</summary>
    Public Sub Choose(ByVal f As PC_ARC.FormMain, ByVal serial As Boolean)
        Start()
        Ui.OnDialog(Of PC_ARC.FormImpostazioni)(Sub(d)
                                                    d.RdbSerial.Checked = serial
                                                    d.RdbNetwork.Checked = Not serial
                                                    d.DataGridScale.Rows.Clear()
                                                    d.DataGridScale.Rows.Add(If(serial, "Seriale", "Rete"), Pty, "127.0.0.1", PC_ARC.FormMain.LA68802, False)
                                                    d.NumPort.Value = Port
                                                    d.BtnOk.PerformClick()
                                                End Sub)
        f.SettingsMenuStrip.PerformClick()
    End Sub
End Module
