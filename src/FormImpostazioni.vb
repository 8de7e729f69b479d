''' <summary>
''' Settings dialog: connection mode, the list of scales and the TCP port. FormMain reads the
''' controls after an OK and saves them; Cancel changes nothing.
''' </summary>
Public Class FormImpostazioni

    Private Sub FormImpostazioni_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If My.Settings.ConnectionMode = FormMain.SERIAL Then
            RdbSerial.Checked = True
        Else
            RdbNetwork.Checked = True
        End If

        ColumnProgram.Items.AddRange(FormMain.LA68801, FormMain.LA68802)

        ' The five lists run in parallel, one entry a scale.
        For i As Integer = 0 To My.Settings.ScaleList.Count - 1
            DataGridScale.Rows.Add(My.Settings.ScaleList(i), My.Settings.ComPortList(i), My.Settings.AddressList(i), _
                                   My.Settings.ProgramList(i), CBool(My.Settings.ExpansionList(i)))
        Next

        NumPort.Value = My.Settings.TcpPort
    End Sub

End Class
