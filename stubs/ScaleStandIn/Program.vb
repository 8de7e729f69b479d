' STAND-IN FOR THE SCALE: a device that these machines lack. It speaks the protocol as PC_ARC's
' code defines it (FormMain.Communication.vb and FormMain.Records.vb) on 127.0.0.1 at the port
' given on its command line; stubs/scale.sh joins a pseudo-terminal to that port for the serial line.
'
'   ScaleStandIn PORT MEMORY-FILE [DECIMALS]
'
' MEMORY-FILE is the scale's memory, one record a line: the key (A001, D001T01, C001, G001, T001,
' as the table letter and id of the frames) then a TAB and the record as the program sends it
' (the fields after the id, or the text of a description row). Every reply is computed from the
' request and that file, which is read again for each request.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Const STX As Char = ChrW(2), ETX As Char = ChrW(3), EOT As Char = ChrW(4), ACK As Char = ChrW(6), NAK As Char = ChrW(21)
    Private memoryFile As String
    Private decimals As Integer = 3
    Private ReadOnly memoryLock As New Object

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("ScaleStandIn PORT MEMORY-FILE [DECIMALS]")
            Return 2
        End If
        memoryFile = args(1)
        If args.Length > 2 Then decimals = CInt(args(2))
        If Not File.Exists(memoryFile) Then File.WriteAllText(memoryFile, String.Empty)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("scale stand-in on 127.0.0.1:" & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ''' <summary>Answers every frame STX … EOT of one connection; other bytes are passed over.</summary>
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim decoder As Decoder = Encoding.Default.GetDecoder()
            Dim bytes(4095) As Byte, chars(4095) As Char
            Dim pending As New StringBuilder
            Do
                Dim n As Integer
                Try
                    n = stream.Read(bytes, 0, bytes.Length)
                Catch
                    Exit Do
                End Try
                If n <= 0 Then Exit Do
                pending.Append(chars, 0, decoder.GetChars(bytes, 0, n, chars, 0))
                Do
                    Dim text As String = pending.ToString()
                    Dim start As Integer = text.IndexOf(STX)
                    Dim finish As Integer = If(start < 0, -1, text.IndexOf(EOT, start))
                    If finish < 0 Then
                        If start < 0 Then pending.Clear() Else pending.Remove(0, start)
                        Exit Do
                    End If
                    pending.Remove(0, finish + 1)
                    Dim reply As String = Answer(text.Substring(start + 1, finish - start - 1))
                    If reply IsNot Nothing Then
                        Dim data() As Byte = Encoding.Default.GetBytes(reply)
                        stream.Write(data, 0, data.Length)
                    End If
                Loop
            Loop
        End Using
    End Sub

    ''' <summary>The reply to the contents of one frame, or Nothing.</summary>
    Function Answer(ByVal frame As String) As String
        Dim data As String = frame
        Dim etxAt As Integer = frame.IndexOf(ETX)
        If etxAt >= 0 Then
            data = frame.Substring(0, etxAt)
            If frame.Substring(etxAt + 1) <> CheckSum(data) Then Return STX & Left(data, 2) & NAK & EOT
        End If
        If data = "N" Then
            Return Checked("N0" & 0.ToString("F" & decimals, Globalization.CultureInfo.InvariantCulture).PadLeft(7))
        End If
        If data.Length < 5 Then Return Nothing
        Dim table As String = data.Substring(1, 1)
        Dim key As String = table & data.Substring(2, 3)
        If table = "D" Then key = table & data.Substring(2, Math.Min(6, data.Length - 2))
        Select Case data.Substring(0, 1)
            Case "W"
                Dim record As String = data.Substring(1 + key.Length)
                If table <> "D" Then record = record.Substring(1)
                Store(key, record)
                Return STX & data.Substring(0, 1 + key.Length) & ACK & EOT
            Case "R"
                Dim record As String = Nothing
                If Not Recall().TryGetValue(key, record) Then record = EmptyRecord(table)
                If table = "D" Then Return Checked("R" & key & record)
                Return Checked("R" & key & vbTab & record)
        End Select
        Return Nothing
    End Function

    ''' <summary>A record never stored, in the layout of a record the program sends.</summary>
    Private Function EmptyRecord(ByVal table As String) As String
        Select Case table
            Case "A"
                Return vbTab & vbTab & "0".PadLeft(7) & vbTab & "0".PadLeft(9) & vbTab & "0".PadLeft(4) & vbTab & "P" & vbTab & _
                       "0".PadLeft(7) & vbTab & "000000" & vbTab & "0" & vbTab & "000" & vbTab & "000" & vbTab
            Case "C"
                Return New String(CChar(vbTab), 5)
            Case "G"
                Return vbTab
            Case "T"
                Return vbTab & vbTab
        End Select
        Return String.Empty
    End Function

    Private Function Checked(ByVal data As String) As String
        Return STX & data & ETX & CheckSum(data) & EOT
    End Function

    ''' <summary>XOR of the character codes as two hex digits, high nibble first.</summary>
    Function CheckSum(ByVal data As String) As String
        Dim x As Integer = 0
        For Each c As Char In data
            x = x Xor Asc(c)
        Next
        Return (x And &HFF).ToString("X2")
    End Function

    Private Function Recall() As Dictionary(Of String, String)
        Dim memory As New Dictionary(Of String, String)
        SyncLock memoryLock
            For Each line As String In File.ReadAllLines(memoryFile)
                Dim tab As Integer = line.IndexOf(vbTab)
                If tab > 0 Then memory(line.Substring(0, tab)) = line.Substring(tab + 1)
            Next
        End SyncLock
        Return memory
    End Function

    Private Sub Store(ByVal key As String, ByVal record As String)
        SyncLock memoryLock
            Dim memory As Dictionary(Of String, String) = Recall()
            memory(key) = record
            Dim lines As New List(Of String)
            For Each pair As KeyValuePair(Of String, String) In memory
                lines.Add(pair.Key & vbTab & pair.Value)
            Next
            File.WriteAllLines(memoryFile, lines)
        End SyncLock
    End Sub
End Module
