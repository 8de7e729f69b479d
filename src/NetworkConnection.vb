Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Keeps one TCP or UDP link to a device. Connecting, reading and writing run on worker threads.
''' </summary>
Public Class NetworkConnection
    ' Transmission Type
    Const TCP As Integer = 0
    Const UDP As Integer = 1
    ' connection status
    Const DISCONNECTED As Integer = 0
    ''' <summary>
    ''' Comparisons below rely on this order: DISCONNECTED &lt; CONNECTING &lt; CONNECTED.
    ''' </summary>
    Const CONNECTING As Integer = 1
    Const CONNECTED As Integer = 2
    ' thread di lettura
    Dim readThread As Threading.Thread
    ' tcp client
    Dim tcpServer As TcpClient
    ' udp client
    Dim udpServer As UdpClient
    ' Tipo di connessione selezionata
    Dim connectionMode As Integer
    ' Address 
    Dim strAddress As String
    ' intPort
    Dim intPort As Integer
    ' connection status
    Dim connectionStatus As Integer
    ' Dati da trasmettere
    Dim sendData As String
    ' Ending char
    Dim endChar As Char

    ''' <summary>
    ''' These events can be raised from worker threads. A Windows Forms handler must marshal to the
    ''' UI thread before touching controls.
    ''' </summary>
    Public Event DataReceived(ByVal address As String, ByVal data As String)
    Public Event ConnectionChange(ByVal address As String, ByVal connection As Integer)
    Public Event ErrorMessage(ByVal address As String, ByVal message As String)

#Region "Public Method"

    ''' <summary>
    ''' Connessione verso un indirizzo ed una porta remota
    ''' </summary>
    ''' <param name="address">Indirizzo TCP\IP. C'è connessione solo se il dispositivo indirizzato risponde al PING</param>
    ''' <param name="port">Porta di connessione TCP\UDP. Se non impostata valore di default 2101</param>
    ''' <param name="typeConnection">Tipo di connessione. Se non impostata o - 1 valore corrente 
    ''' </param>
    ''' <remarks>
    ''' <para>Type=0  per connessione TCP ,Type=1 per connessione UDP</para>
    ''' <para>Se la connessione è già stabilita non fa nulla, altrimenti assegna l'endString di default EOT (se non impostato) e stabilisce la nuova connessione </para>
    ''' </remarks>
    Public Sub Connect(address As String, Optional port As Integer = 2101, Optional typeConnection As Integer = -1)
        ' Only an established link is left alone. A call while CONNECTING starts another
        ' connection thread.
        If connectionStatus >= CONNECTED Then Exit Sub
        ' -1 or any other value keeps the current mode. A stored mode other than UDP is forced to
        ' TCP below.
        If typeConnection = TCP Or typeConnection = UDP Then
            connectionMode = typeConnection
        End If
        If connectionMode <> UDP Then
            ' se non è UDP imposta TCP
            connectionMode = TCP
        End If
        ' Chr(0) means no end character is set. If EndOfString is set to Chr(0) after this point,
        ' doRead hands over each read unsplit.
        If endChar = Chr(0) Then
            ' Se non è stato impostato usa il Default
            ' EOT End Of Transmission (Ascii = 4)
            endChar = Chr(4)
        End If
        ' Pulisce i dati da inviare
        sendData = String.Empty
        ' Imposta lo status "Connessione in corso"
        connectionStatus = CONNECTING
        RaiseEvent ConnectionChange(address, connectionStatus)
        ' Before the first connection the clients are Nothing. The resulting exception is
        ' swallowed by the Catch.
        Try
            ' Chiude TCP se aperto
            If (tcpServer.Connected) Then
                tcpServer.Close()
            End If
        Catch
            ' ignored 
        End Try
        Try
            ' Chiude UDP se aperto
            If (udpServer.Client.Connected) Then
                udpServer.Close()
            End If
        Catch
            ' ignored 
        End Try

        ' Salva il nuovo indirizzo e la nuova porta
        strAddress = address
        intPort = port
        ' Threading della connessione
        ' La connessione avviene su di un Thread separato 
        Dim startThread As New System.Threading.Thread(AddressOf StartConnection)
        ' Runs in the background so a pending connection does not keep the process alive on exit.
        startThread.IsBackground = True
        startThread.Start()

    End Sub

    ''' <summary>
    ''' Disconnessione remota 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Disconnect()
        ' disconnette terminando il Thread di lettura

        ' rende inoperativa la scrittura
        sendData = String.Empty

        Try
            If readThread.IsAlive Then
                ' Cambiamenti di Status prima di terminare il Thread
                connectionStatus = DISCONNECTED
                RaiseEvent ConnectionChange(strAddress, connectionStatus)
                ' termina il Thread, se non è il Thread di lettura stesso: doRead esce da solo
                If readThread IsNot Threading.Thread.CurrentThread Then readThread.Abort()

            Else
                ' Cambiamenti di Status 
                connectionStatus = DISCONNECTED
                RaiseEvent ConnectionChange(strAddress, connectionStatus)
            End If
            ' Chiude la connessione, anche se il dispositivo l'ha già interrotta
            If tcpServer IsNot Nothing Then
                tcpServer.Close()
            End If

            If udpServer IsNot Nothing Then

                udpServer.Close()
            End If
        Catch ex As Exception
            ' Errore->disconnesso
            connectionStatus = DISCONNECTED
            RaiseEvent ConnectionChange(strAddress, connectionStatus)
        End Try

    End Sub

    ''' <summary>
    ''' Scrittura su porta TCP o UPD remota connessa
    ''' </summary>
    ''' <param name="command">Comando da inviare (CR non viene aggiunto)</param>
    ''' <remarks>
    ''' 
    ''' Non c'è feedback.Se non c'è connessione il comando non viene inviato
    ''' ErrorMessage Event avvisa di messaggi su porta chiusa
    ''' </remarks>
    Public Sub Write(command As String)

        ' Thread separato per l'invio del comando
        Dim writeThread As New System.Threading.Thread(AddressOf SendCommand)
        ' Each call starts its own thread. sendData holds only one pending command, so a second
        ' command queued before doRead has sent the first replaces it.
        writeThread.Start(command)
    End Sub

    ''' <summary>
    ''' Calcola il checksum di una stringa
    ''' </summary>
    ''' <param name="check">Stringa da trattare anche CR se implementato</param>
    ''' <returns>Restituisce una stringa composta da 2 caratteri</returns>
    ''' <remarks>
    ''' Il metodo restituisce due caratteri secondo questo ordine
    ''' El=Chr((ck and 0FH) +48) 
    ''' Eh=Chr((ck and 0F0H) \16+48)
    ''' rispettando un aumento di 7 in caso di carattere >=58
    ''' Il metodo può essere usato per un dispositivo in loop anche se non connesso per calcolarsi il checsum
    ''' in base al contenuto del buffer 
    ''' </remarks>
    Public Function Checksum(ByVal check As String) As String
        Dim ck As Integer = 0
        Dim lowDigit As Integer
        Dim highDigit As Integer
        ' Calcolo checksum
        For c = 1 To check.Length
            ' XOR of the character codes. An empty string leaves ck = 0 and returns "00".
            ck = ck Xor Asc(check(c - 1))
        Next
        ' Each nibble maps to 48-57 ('0'-'9'). Values past 57 jump by 7 to 'A'-'F', giving
        ' uppercase hex with the high nibble first. Example: "AB" gives 65 Xor 66 = 3, so "03". ck
        ' = 74 (4AH) gives "4A". The masks keep only the low byte of ck.
        lowDigit = (ck And 15) + 48
        If lowDigit > 57 Then lowDigit += 7
        highDigit = (ck And 240) \ 16 + 48
        If highDigit > 57 Then highDigit += 7
        Return Chr(highDigit) & Chr(lowDigit)
    End Function
#End Region

#Region "Public Property "
    ''' <summary>
    ''' Modalità di connessione
    ''' </summary>
    ''' <value>0->TCP. 1->UDP. Se non impostato->TCP : 0. Se impostato diversamente dai valori impostati
    ''' replica il valore corrente. Se si cambia durante la connessione la connessione viene chiusa e
    ''' riaperta automaticamente nella nuova modalità</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Mode As Integer
        Get
            Return connectionMode
        End Get
        Set(ByVal value As Integer)
            ' Values other than 0 or 1 keep the current mode.
            If (value <> TCP) And (value <> UDP) Then
                'Reimposta il corrente
                value = connectionMode
            End If
            ' Connect is called without a type, so it keeps the mode just stored, using the saved
            ' address and port.
            If connectionStatus > DISCONNECTED And value <> connectionMode Then
                ' Era connesso
                ' Disconnette e riconnette 
                Disconnect()
                connectionMode = value
                Connect(strAddress, intPort)
                Return
            End If
            connectionMode = value
        End Set
    End Property
    ''' <summary>
    ''' Stringa di Stop 
    ''' </summary>
    ''' <value>Carattere ASCII di fine lettura, se non impostato 0x04 EOT (End Of Transmission)</value>
    ''' <returns></returns>
    ''' <remarks>Impostando il valore 0 alla connessione viene usato il default 0x04 EOT.
    ''' La lettura è asincrona con valori della dimensione della lettura e non della stringa
    '''</remarks>
    Public Property EndOfString As Char
        Get
            Return endChar
        End Get
        Set(ByVal value As Char)
            endChar = value
        End Set
    End Property

    ''' <summary>
    ''' Gestione forzata dello stato della connessione
    ''' </summary>
    ''' <value>0-> Disconnect(). Qualsiasi altro valore->Connect()</value>
    ''' <returns></returns>
    ''' <remarks>Il valore restituito è lo stesso che genera l'Evento ConnectionChange</remarks>
    Public Property Status As Integer
        Get
            Return connectionStatus
        End Get
        Set(ByVal value As Integer)
            ' Any nonzero value reconnects with the saved address and port. Connect ignores it
            ' while CONNECTED.
            If value = DISCONNECTED Then
                Disconnect()
                Return
            End If
            Connect(strAddress, intPort)
        End Set
    End Property

    ''' <summary>
    ''' Proprietà di Address. Permette cambiamenti "al volo"
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Se la connnessione è attiva questa viene chiusa  e riaperta 
    ''' In caso di nuovo address sconosciuto la connessione è chiusa
    '''</remarks>
    Public Property CurrentAddress As String
        Get
            Return strAddress
        End Get
        Set(ByVal value As String)
            ' While disconnected only the stored address changes. The next Connect or Status set
            ' uses it.
            If value <> strAddress AndAlso connectionStatus > DISCONNECTED Then
                ' Esiste connessione
                Disconnect()
                strAddress = value
                Connect(strAddress, intPort)
            End If
            ' Nuovo Address
            strAddress = value
        End Set
    End Property

#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Ping Address Verifica connessione tramite un ICMP a indirizzo fisico.
    ''' </summary>
    ''' <param name="addr">Stringa di indirizzo </param>
    ''' <param name="timeOut">Tempo massimo di attesa in millisecondi</param>
    ''' <returns>Restituisce vero se l'indirizzo risponde entro il tempo indicato</returns>
    ''' <remarks></remarks>
    Private Function PingToAddress(addr As String, timeOut As Integer) As Boolean
        ' Ping
        Try
            ' Any exception from Ping counts as no reply.
            Return My.Computer.Network.Ping(addr, timeOut)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Avvia la connessione all'indirizzo desiderato
    ''' </summary>
    ''' <remarks>
    ''' Questa routine viene avviata nel Thread della connessione
    ''' Crea un nuovo Thread per la connessione
    ''' </remarks>

    Private Sub StartConnection()
        '  Connessione su Thread Separato
        Dim connectThread As Threading.Thread = New System.Threading.Thread(AddressOf ConnectToClient)
        connectThread.IsBackground = True
        connectThread.Start()
        ' Waits in 100 ms steps until ConnectToClient ends, then acts on the connectionStatus it
        ' left.
        While connectThread.IsAlive
            System.Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()
        End While
        ' Verifica del risultato
        If connectionStatus = CONNECTED Then
            ' Connesso->avvia il Thread di lettura
            Try

                ' se Thread di lettura è aperto....
                If readThread.IsAlive Then
                    ' ...chiude il Thread di lettura
                    readThread.Abort()
                End If
            Catch
                ' ignored
            End Try
            ' Nuovo Thread di lettura
            readThread = New System.Threading.Thread(AddressOf doRead)
            readThread.IsBackground = True
            readThread.Start()
        End If
        ' Notifica lo stato della connessione
        RaiseEvent ConnectionChange(strAddress, connectionStatus)
    End Sub

    ''' <summary>
    ''' Connessione all'indirizzo IP
    ''' </summary>
    ''' <remarks>
    ''' Esegue la connessione solo se è confermata da un PING
    ''' In caso di successo connectionStatus=CONNECTED  
    ''' In caso di errore connectionStatus=DISCONNECTED e viene lanciato Evento Error Message
    ''' </remarks>
    Private Sub ConnectToClient()

        Try

            ' No socket is opened unless the address answers a ping within 5 seconds. Devices that
            ' do not answer ICMP cannot be reached.
            Const tmOut As Integer = 5000
            ' prima verifica se l'indirizzo è connesso  e se
            ' lo è prosegue altrimenti non prova a connettersi su un indirizzo errato
            If Not PingToAddress(strAddress, tmOut) Then
                connectionStatus = DISCONNECTED
                RaiseEvent ErrorMessage(strAddress, "Impossibile connettersi all'indirizzo specificato...")
                Exit Sub

            End If
            ' cerca di connettersi all'indirizzo On porta specificata
            If connectionMode = TCP Then
                ' Connessione TCP 
                Dim newTCPclient As New TcpClient()
                ' TcpClient.Connect blocks until the handshake completes or throws.
                ' UdpClient.Connect only fixes the default remote endpoint, so for UDP the ping is
                ' the only reachability check.
                Try
                    newTCPclient.Connect(strAddress, intPort)
                Catch
                    ' The client that failed to connect is released before the error is reported.
                    newTCPclient.Close()
                    Throw
                End Try
                ' The field is assigned only after Connect succeeds.
                tcpServer = newTCPclient
            ElseIf connectionMode = UDP Then
                ' connessione UDP
                Dim newUDPclient As New UdpClient()
                newUDPclient.Connect(strAddress, intPort)
                udpServer = newUDPclient
            End If
            ' Tutto connesso
            connectionStatus = CONNECTED
        Catch ex As Exception
            ' Errore->disconnesso
            connectionStatus = DISCONNECTED
            RaiseEvent ErrorMessage(strAddress, ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Takes Object to fit a parameterized thread start. The value is converted with CStr.
    ''' </summary>
    Private Sub SendCommand(ByVal str As Object)
        ' Invia i dati appena possibile
        ' Se la connessione viene disconnessa il dato viene perso
        If connectionStatus < CONNECTED Then
            ' errore non connesso
            RaiseEvent ErrorMessage(strAddress, "Porta chiusa . Impossibile trasmettere sulla porta...")
            Exit Sub
        End If

        ' Carica nella coda di invio il dato da trasmettere
        ' Lo invia il ciclo di lettura e scrittura
        Threading.Thread.Sleep(100)
        ' The command is handed to doRead, which sends it on its next pass.
        sendData = CStr(str)
    End Sub

    Private Sub doRead()
        ' Thread con ciclo di lettura e scrittura IO Corrente

        ' Istante dell'ultima lettura: dopo 10 secondi senza dati
        ' viene verificata la connessione
        Dim lastInstantRead As DateTime = Now()
        ' Stringa di lettura
        Dim readString As String = String.Empty
        ' tcp client 
        If connectionMode = TCP Then
            ' Receive below runs only when Available is above zero, so the loop does not normally
            ' wait on this timeout.
            tcpServer.Client.ReceiveTimeout = 1000
        ElseIf connectionMode = UDP Then
            udpServer.Client.ReceiveTimeout = 1000
        End If
        Dim buf() As Byte

        ' Leaves only when the ping fails (Exit While), or through Exit Sub after Disconnect on a
        ' send or probe error.
        While True
            ' Ritornare alla gestione amministrative degli altri Threads
            Threading.Thread.Sleep(1)
            ''''''''''''''''''''''''''''''''''''''''''
            'Scrittura se presente Sendstring''''''''
            ''''''''''''''''''''''''''''''''''''''''''


            ' se è necessario trasmettere prima. The command is taken and cleared in one step, so
            ' one that SendCommand stores meanwhile waits for the next pass; a failed send is not
            ' retried.
            Dim bufsend() As Byte = System.Text.Encoding.Default.GetBytes(Interlocked.Exchange(sendData, String.Empty))
            If bufsend.Length > 0 Then
                ' Invio dati
                Try
                    If connectionMode = TCP Then
                        ' Scrittura TCP
                        tcpServer.Client.Send(bufsend)
                    ElseIf connectionMode = UDP Then
                        ' Scrittura UDP
                        udpServer.Client.Send(bufsend)
                    End If
                Catch exsend As Exception
                    RaiseEvent ErrorMessage(strAddress, exsend.Message)
                    ' chiude la connessione
                    Disconnect()
                    Exit Sub
                End Try

            End If


            ''''''''''''''''''''''''''''''''''''''''''
            'Lettura''''''''
            ''''''''''''''''''''''''''''''''''''''''''
            buf = Nothing
            Try
                If connectionMode = TCP Then


                    ' With nothing available the array has length 0 and Receive is skipped, so the
                    ' loop does not block.
                    Dim aBuf(tcpServer.Client.Available - 1) As Byte
                    ' controlla se arriva qualcosa
                    If aBuf.Length > 0 Then
                        tcpServer.Client.Receive(aBuf)
                        lastInstantRead = Now()

                        buf = aBuf
                    End If
                ElseIf connectionMode = UDP Then
                    Dim aBuf(udpServer.Client.Available - 1) As Byte

                    If aBuf.Length > 0 Then
                        udpServer.Client.Receive(aBuf)
                        lastInstantRead = Now()
                        buf = aBuf
                    End If
                End If

            Catch

                ' nessun dato
            End Try

            If buf IsNot Nothing Then
                ' Each chunk is decoded on its own and appended. A reply may span several passes.
                readString &= System.Text.Encoding.Default.GetString(buf, 0, buf.Length)
            End If

            ''''''''''''''''''''''''''''''''''
            'Gestione della trasmissione
            ''''''''''''''''''''''''''''''''''


            If readString.Length > 0 Then
                ' Verifica che arrivi il carattere di fine
                If endChar <> Chr(0) Then
                    ' One terminated message per pass, end character included. Example: "AB" &
                    ' Chr(4) & "CD" raises "AB" & Chr(4) and keeps "CD" for later passes.
                    If readString.Contains(endChar) Then
                        ' Legge dall'inizio fino al carattere di fine compreso
                        Dim tx As String = readString.Substring(0, readString.IndexOf(endChar) + 1)
                        ' toglie la parte letta
                        readString = readString.Remove(0, tx.Length)
                        ' Evento Comando completo 
                        RaiseEvent DataReceived(strAddress, tx)
                    End If
                Else
                    ' Evento Comando completo: senza endChar qualunque lettura
                    RaiseEvent DataReceived(strAddress, readString)
                    readString = String.Empty
                End If
            End If
            ''''''''''''''''''''''''''''''''
            ' Controllo 10 secondi di non presenza
            ' Spesso la connessione è continua anche in assenza di terminazione
            ' E' facile che il modulo controllato stia a 1
            ''''''''''''''''''''''''''''''''
            If Now() > lastInstantRead.AddSeconds(10) Then

                If Not PingToAddress(strAddress, 1000) Then
                    ' Ping 1 secondo
                    ' Non risponde, disconnessione
                    Exit While
                End If
                ' Risponde ping
                ' Ma verifica comunque che la connessione sia attiva
                Dim conn As Boolean
                Try
                    If connectionMode = TCP Then
                        ' Sends one zero byte to the device, then polls for 10 microseconds. True
                        ' counts as a lost link and closes it. False refreshes the 10-second
                        ' timer.
                        tcpServer.Client.Send(New Byte() {0})
                        conn = tcpServer.Client.Poll(10, SelectMode.SelectRead)

                    Else
                        udpServer.Client.Send(New Byte() {0})
                        conn = udpServer.Client.Poll(10, SelectMode.SelectRead)

                    End If

                    If conn Then
                        ' disconnesso  errore
                        RaiseEvent ErrorMessage(strAddress, "Connessione interrotta !  Impossibile trovare l'indirizzo specificato...")
                        ' chiude la connessione
                        Disconnect()
                        Exit Sub
                    Else
                        ' La connessione è attiva da aggiornare il tempo.
                        ' Probabilmente il modulo connesso sta trasmettendo uno zero
                        lastInstantRead = Now()

                    End If

                Catch exReadWrite As Exception
                    ' Errore con la connessione chiude il questo ciclo
                    RaiseEvent ErrorMessage(strAddress, exReadWrite.Message)
                    ' chiude la connessione
                    Disconnect()
                    Exit Sub
                End Try

            End If

        End While
        ' non risponde, ritorna disconnesso
        RaiseEvent ErrorMessage(strAddress, "Connessione interrotta !  Impossibile trovare l'indirizzo specificato...")
        ' chiude la connessione
        Disconnect()
    End Sub
#End Region

End Class
