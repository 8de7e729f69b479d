Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Keeps one serial link to a device. Reading runs on a worker thread.
''' </summary>
Public Class SerialConnection
    ' connection status
    Const DISCONNECTED As Integer = 0
    Const CONNECTED As Integer = 2
    ' porta seriale
    Dim port As SerialPort
    ' thread di lettura
    Dim readThread As Threading.Thread
    ' nome della porta corrente
    Dim strPort As String
    ' connection status
    Dim connectionStatus As Integer
    ' Ending char
    Dim endChar As Char = Chr(4)

    ''' <summary>
    ''' Raised from the reading thread with each part up to and including EOT. A Windows Forms
    ''' handler must marshal to the UI thread before touching controls.
    ''' </summary>
    Public Event DataReceived(ByVal port As String, ByVal data As String)

#Region "Public Method"

    ''' <summary>
    ''' Apre la porta seriale e avvia il Thread di lettura. In caso di errore resta disconnesso.
    ''' </summary>
    Public Sub Connect(ByVal comPort As String, ByVal baudRate As Integer, ByVal parity As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits)
        If connectionStatus = CONNECTED Then Exit Sub
        strPort = comPort
        Try
            port = New SerialPort(comPort, baudRate, parity, dataBits, stopBits)
            port.Encoding = System.Text.Encoding.Default
            port.Open()
            connectionStatus = CONNECTED
            ' SerialPort.DataReceived is not raised under Mono: the bytes are read on a thread.
            readThread = New System.Threading.Thread(AddressOf doRead)
            readThread.IsBackground = True
            readThread.Start()
        Catch
            ' Errore->disconnesso
            connectionStatus = DISCONNECTED
        End Try
    End Sub

    ''' <summary>
    ''' Chiude la porta; il Thread di lettura termina da solo.
    ''' </summary>
    Public Sub Disconnect()
        connectionStatus = DISCONNECTED
        Try
            If port IsNot Nothing AndAlso port.IsOpen Then port.Close()
        Catch
            ' ignored
        End Try
    End Sub

    ''' <summary>
    ''' Scrittura sulla porta aperta. Se non c'è connessione il comando non viene inviato.
    ''' </summary>
    Public Sub Write(ByVal command As String)
        If connectionStatus < CONNECTED Then Exit Sub
        Try
            port.Write(command)
        Catch
            Disconnect()
        End Try
    End Sub

#End Region

#Region "Public Property "

    Public ReadOnly Property Status As Integer
        Get
            Return connectionStatus
        End Get
    End Property

    Public ReadOnly Property CurrentPort As String
        Get
            Return strPort
        End Get
    End Property

#End Region

#Region "Private Methods"

    Private Sub doRead()
        Dim readString As String = String.Empty
        Dim current As SerialPort = port
        While connectionStatus = CONNECTED AndAlso current Is port
            Try
                If current.BytesToRead > 0 Then
                    readString &= current.ReadExisting()
                Else
                    Threading.Thread.Sleep(10)
                End If
            Catch
                Exit While
            End Try
            ' One terminated message per event, end character included.
            While readString.Contains(endChar)
                Dim tx As String = readString.Substring(0, readString.IndexOf(endChar) + 1)
                readString = readString.Remove(0, tx.Length)
                RaiseEvent DataReceived(strPort, tx)
            End While
        End While
    End Sub

#End Region

End Class
