' Handles the main form's grid edit checks, file menu commands, search launch and clipboard menu
' actions, and runs the framed serial or TCP exchange with the selected scale. A timer calls
' CommunicationManagement. When idle it polls the device with a verify frame. During a transfer it
' issues the pending request for idForTimeOut again once verifyTimeout has counted down. Send
' wraps each command as STX, payload, optional ETX plus checksum, then EOT, and opens or switches
' the port as needed. Incoming bytes reach DataReceived on the UI thread through Receiving, which
' rebuilds one frame in rxBuffer; by reply type and the shared status value it moves to the next
' selected record or retries the current one, while the Write routines walk only grid-selected
' rows and keep the FormTrasmissione progress text in step.
Imports System.IO.Ports

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '-------------------------- AZIONI BOTTONI DATA GRID ----------------------------
    Private Sub DataGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProducts.CellValidating, DataGridCustomers.CellValidating, DataGridCategories.CellValidating, DataGridFreetext.CellValidating
        ' Warns when a key column of any of the four grids gets a value that another row of the
        ' same table already holds. The user may keep the duplicate or go back to editing.
        Try
            '						routine richiamata anche nelle DataGrid di Clienti o Categorie
            Dim grid As DataGridView = sender
            ' Both the current and the proposed text are trimmed of spaces only, so "ABC " typed
            ' over "ABC" counts as unchanged and no lookup runs.
            Dim originalRecord As String = grid(e.ColumnIndex, e.RowIndex).FormattedValue.ToString.TrimStart(Chr(32)).TrimEnd(Chr(32))
            Dim modifiedRecord As String = e.FormattedValue.ToString.TrimStart(Chr(32)).TrimEnd(Chr(32))
            ' An emptied cell or an unchanged value skips the duplicate lookup entirely.
            If modifiedRecord <> String.Empty AndAlso modifiedRecord <> originalRecord Then
                If (sender Is DataGridProducts AndAlso (e.ColumnIndex = ColumnProductCode.Index Or e.ColumnIndex = ColumnProductName.Index)) Or (sender Is DataGridCustomers AndAlso (e.ColumnIndex = ColumnCustomerCode.Index Or e.ColumnIndex = ColumnCustomerName.Index)) Or (sender Is DataGridCategories AndAlso e.ColumnIndex = ColumnCategoryName.Index) Or (sender Is DataGridFreetext AndAlso e.ColumnIndex = ColumnFreetextHead.Index) Then
                    ' A separate BindingSource over the same DataMember is filtered, so the grid's
                    ' own view, sort and position are left untouched; it is disposed once the
                    ' count has been read.
                    Dim lookup As New BindingSource(DataSetArchive, CType(grid.DataSource, BindingSource).DataMember)
                    ' Escapes the value for a DataView row filter: quotes are doubled, and the
                    ' wildcard and bracket characters are wrapped in brackets so LIKE matches them
                    ' literally, e.g. 50%'s becomes 50[%]''s.
                    Dim filterValue As New System.Text.StringBuilder
                    For Each filterChar As Char In modifiedRecord
                        Select Case filterChar
                            Case "'"c
                                filterValue.Append("''")
                            Case "*"c, "%"c, "["c, "]"c
                                filterValue.Append("[" & filterChar & "]")
                            Case Else
                                filterValue.Append(filterChar)
                        End Select
                    Next
                    ' With every wildcard escaped, LIKE works as an equality test on the column
                    ' bound to the edited cell.
                    lookup.Filter = grid.Columns(e.ColumnIndex).DataPropertyName & " LIKE '" & filterValue.ToString & "'"
                    ' The edited row still holds its old value at this point, so a match means
                    ' another row already has the new one.
                    If lookup.Count > 0 Then
                        If MsgBox(grid.Columns(e.ColumnIndex).HeaderText & "  '" & modifiedRecord & "'  già presente in archivio !  Continuare con le modifiche ?    ", vbYesNo) = vbNo Then
                            ' Answering No cancels validation, discards the typed text and reopens
                            ' the cell for editing with its contents selected.
                            e.Cancel = True
                            grid.CancelEdit()
                            grid.BeginEdit(True)
                        End If
                    End If
                    lookup.Dispose()
                End If
            End If
        Catch
            '				errori sugli handles with withevent
        End Try
    End Sub
    '-------------------------- AZIONI MENU FILE -----------------------------
    Private Sub ExitMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuStrip.Click
        Me.Close()
    End Sub
    '-------------------------- AZIONI MENU MODIFICA -----------------------------
    Private Sub Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoMenuStrip.Click, UndoToolStrip.Click
        '						routine richiamata anche dalla toolBar
        'conferma annullamento modifiche
        If MsgBox("Le modifiche annullate non potranno essere ripristinate .  Annullare tutte le modifiche non salvate ?    ", vbYesNo) = vbYes Then RestoreFileArc()
    End Sub
    ''' <summary>
    ''' Writes to filePath\fileName plus fileExt, where fileExt carries its leading dot, but only
    ''' when FileRenamed returns True for the current path and name.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMenuStrip.Click, SaveToolStrip.Click
        'routine richiamata anche dalla toolBar
        'salva file corrente
        If FileRenamed(filePath, fileName) Then
            SaveFileArc(filePath & "\" & fileName & fileExt)
        End If
    End Sub
    ''' <summary>
    ''' Only prepares the dialog with the current folder and name; the write itself happens in
    ''' SaveFileDialog_FileOk, and only if FileRenamed returns True.
    ''' </summary>
    Private Sub SaveAsMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsMenuStrip.Click
        'salva file con altro nome
        If FileRenamed(filePath, fileName) Then
            SaveFileDialog.InitialDirectory = filePath
            SaveFileDialog.FileName = fileName & fileExt
            SaveFileDialog.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Raised only after the user confirms a name, so cancelling the dialog saves nothing.
    ''' </summary>
    Private Sub SaveFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog.FileOk
        'evento FileOk  del  SaveFileDialog
        'salva file
        SaveFileArc(SaveFileDialog.FileName)
    End Sub
    ''' <summary>
    ''' Pending changes are offered for saving before the new archive replaces them in memory.
    ''' </summary>
    Private Sub NewMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewCurrentMenuStrip.Click, NewCurrentToolStrip.Click, NewLA688MenuStrip.Click, NewLA688ToolStrip.Click, NewWPANMenuStrip.Click, NewWPANToolStrip.Click
        'routine richiamata anche dalle toolBar
        'se il file in memoria è diverso da quello aperto chiede se salvare, 
        'crea un nuovo file 
        If Not fileSaved Then RequestSave(filePath, fileName, fileExt)
        ' Select Case True runs the first case whose test is True. The LA688 and WPAN buttons
        ' force their format, while the New Current buttons fall to Case Else and keep the
        ' extension of the loaded file.
        Select Case True
            Case sender Is NewLA688MenuStrip Or sender Is NewLA688ToolStrip
                NewFileArc(LA688_EXT)
            Case sender Is NewWPANMenuStrip Or sender Is NewWPANToolStrip
                NewFileArc(WPAN_EXT)
            Case Else
                NewFileArc(fileExt)
        End Select
    End Sub
    Private Sub OpenMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMenuStrip.Click, OpenToolStrip.Click
        'routine richiamata anche dalla toolBar
        'se il file in memoria è diverso da quello aperto chiede se salvare, 
        'imposta la cartella iniziale al primo accesso in apri, altrimenti
        'lancia l'openFileDialog
        If Not fileSaved Then RequestSave(filePath, fileName, fileExt)
        ' When the loaded file sits in mainPath, the dialog starts in defaultPath with the default
        ' name; otherwise it reopens the current file's folder and name. The file is actually
        ' opened in OpenFileDialog_FileOk.
        If filePath = mainPath Then
            OpenFileDialog.InitialDirectory = defaultPath
            OpenFileDialog.FileName = DEFAULT_NAME & fileExt
        Else
            OpenFileDialog.InitialDirectory = filePath
            OpenFileDialog.FileName = fileName & fileExt
        End If
        OpenFileDialog.ShowDialog()
    End Sub
    Private Sub OpenFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog.FileOk
        'evento FileOk  del  openFileDialog
        'apre file
        Dim info = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
        ' Splits the chosen path into folder, name without extension, and extension;
        ' FileInfo.Extension keeps the leading dot. For D:\Data\shop.abc the call gets D:\Data,
        ' shop and .abc.
        OpenFileArc(info.DirectoryName, IO.Path.GetFileNameWithoutExtension(info.Name), info.Extension)
    End Sub
    ''' <summary>
    ''' Opens FormRicerca on the products, customers or categories table, chosen by the clicked
    ''' panel, and moves that grid to the record it returns. The search reads the saved file, so
    ''' unsaved changes can be saved first.
    ''' </summary>
    Private Sub BtnSearchProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchProduct.Click, BtnSearchCustomer.Click, BtnSearchCategory.Click
        '                 routine richiamata anche nelle Tlp di Clienti o Categorie
        'lancia il form di ricerca  
        ' verifica se il file in memoria è diverso da quello aperto e chiede
        ' se proseguire senza salvare
        If Not fileSaved AndAlso MsgBox("La funzione di ricerca potrebbe non rilevare le modifiche non salvate .  Salvare le modifiche ?    ", vbYesNo) = vbYes AndAlso FileRenamed(filePath, fileName) Then
            SaveFileArc(filePath & "\" & fileName & fileExt)
        End If

        ' If the current file is still DEFAULT_NAME in mainPath, the user is told to save and no
        ' search form opens, even when the save offer above was declined.
        If filePath & "\" & fileName & fileExt = mainPath & "\" & DEFAULT_NAME & fileExt Then
            MsgBox("Salvare il file prima di effettuare la ricerca .    ", vbInformation)
            Exit Sub
        End If

        Dim searchForm As New FormRicerca
        Dim tableLayout As TableLayoutPanel
        Dim button As Panel = sender
        Select Case True
            Case button Is BtnSearchProduct
                searchForm.table = PRODUCT
                ' The search form uses 1-based ids: binding position 0 is passed as 1, and a
                ' returned id of 5 sets the position back to 4.
                searchForm.id = ProductsBindingSource.Position + 1
                tableLayout = TlpProducts
            Case button Is BtnSearchCustomer
                searchForm.table = CUSTOMER
                searchForm.id = CustomersBindingSource.Position + 1
                tableLayout = TlpCustomers
            Case Else
                searchForm.table = CATEGORY
                searchForm.id = CategoriesBindingSource.Position + 1
                tableLayout = TlpCategories
        End Select

        ' The form takes the size of the chosen table's layout panel but is placed at the screen
        ' origin of the products layout for every table.
        searchForm.Size = tableLayout.Size
        searchForm.Location = TlpProducts.PointToScreen(New Point(0, 0))
        If filePath <> mainPath Or fileName <> DEFAULT_NAME Then searchForm.file = filePath & "\" & fileName & fileExt
        searchForm.ShowDialog()

        'se id>0  al ritorno dalla ricerca posiziona il bindingSource
        'alla stessa riga cliccata in cella
        Dim returnId = searchForm.id
        ' Besides moving the position, the current row is selected so the found record shows
        ' highlighted.
        If returnId > 0 Then
            If searchForm.table = PRODUCT Then
                ProductsBindingSource.Position = returnId - 1
                DataGridProducts.CurrentRow.Selected = True
            ElseIf searchForm.table = CUSTOMER Then
                CustomersBindingSource.Position = returnId - 1
                DataGridCustomers.CurrentRow.Selected = True
            ElseIf searchForm.table = CATEGORY Then
                CategoriesBindingSource.Position = returnId - 1
                DataGridCategories.CurrentRow.Selected = True
            End If
        End If
        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        searchForm.Dispose()
    End Sub
    '----------------------- AZIONI MENU MODIFICA DATAGRID, MENU CONTESTUALE ---------------
    '                            E TOOLBAR --------------------------
    Private Sub Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutMenuStrip.Click, CutToolStrip.Click, CutContextMenu.Click
        '            routine richiamata anche dalla toolBar e da menu contestuale
        CutRecord(currentTable)
    End Sub
    Private Sub Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuStrip.Click, CopyToolStrip.Click, CopyContextMenu.Click
        'routine richiamata anche dalla toolBar e da menu contestuale
        CopyRecord(currentTable)
    End Sub
    Private Sub Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteMenuStrip.Click, PasteToolStrip.Click, PasteContextMenu.Click
        'routine richiamata anche dalla toolBar e da menu contestuale
        PasteRecord(currentTable)
    End Sub
    Private Sub SelectAllMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllMenuStrip.Click, SelectAllContextMenu.Click
        '					routine richiamata da menu contestuale
        'seleziona tutto
        Select Case currentTable
            Case PRODUCT
                DataGridProducts.SelectAll()
            Case CUSTOMER
                DataGridCustomers.SelectAll()
            Case CATEGORY
                DataGridCategories.SelectAll()
            ' Any currentTable value other than the three named tables selects the free text grid.
            Case Else
                DataGridFreetext.SelectAll()
        End Select
    End Sub
    '------------------------ GESTIONE GESTIONE COMUNICAZIONE ---------------------------
    Private Sub CommunicationManagement()
        'richiamata dal timer, 
        'controlla se è richiesta la connessione (status=0)
        'o se l'invio è timedOut, la gestisce nello stato iniziale (status 1 o 2)
        'o la prosegue se siamo in connessione (status>2), 
        'eventualmente disabilita la data transfer in corso per raggiungimento timeOut
        If currentScale >= 0 Then
            ' currentScale below 0 means no device is selected and is handled in the outer Else.
            ' Status values up to CONNECTED are the idle states; higher values are the sending and
            ' getting steps of a transfer.
            If status <= CONNECTED Then ' stato di offline oppure periferica connessa
                ' When the countdown runs out, a verify frame goes out without checksum and status
                ' drops to DISCONNECTED. It returns to CONNECTED only when DataReceived gets a
                ' verify reply with a valid checksum, so a silent device shows as still being
                ' searched.
                If verifyTimeout <= 0 Then
                    Send(CMD_VERIFY, False)
                    status = DISCONNECTED
                    ' Label and image are changed only when the text differs, so repeated ticks do
                    ' not reload the image.
                    If LblConnectionStatus.Text <> "Ricerca periferica in corso..." Then
                        LblConnectionStatus.Text = "Ricerca periferica in corso..."
                        If connectionMode = NETWORK Then
                            PicConnectionStatus.Image = My.Resources.RadarGray
                        Else
                            PicConnectionStatus.Image = My.Resources.ReelGray
                        End If
                        PicConnectionStatus.Image.InitializeLifetimeService()
                    End If
                Else
                    verifyTimeout -= 1
                End If
                ' Checked on the same tick, so a verify reply that arrived since the last poll
                ' shows as connected at once.
                If status = CONNECTED AndAlso LblConnectionStatus.Text <> "Periferica connessa..." Then
                    LblConnectionStatus.Text = "Periferica connessa..."
                    PicConnectionStatus.Image = My.Resources.SyncGray
                    PicConnectionStatus.Image.InitializeLifetimeService()
                End If

            Else ' data transfer in corso             
                ' A transfer step has gone unanswered for the whole countdown, so the request for
                ' idForTimeOut is issued again for the current table and direction.
                If verifyTimeout <= 0 Then
                    If status = PRODUCT_SENDING Or status = DESCRIPTION_SENDING Then
                        WriteProduct(idForTimeOut)
                    ElseIf status = CUSTOMER_SENDING Then
                        WriteCustomer(idForTimeOut)
                    ElseIf status = CATEGORY_SENDING Then
                        WriteCategory(idForTimeOut)
                    ElseIf status = FREETXT_SENDING Then
                        WriteFreetext(idForTimeOut)
                    ElseIf status = PRODUCT_GETTING Or status = DESCRIPTION_GETTING Then
                        GetProduct(idForTimeOut)
                    ElseIf status = CUSTOMER_GETTING Then
                        GetCustomer(idForTimeOut)
                    ElseIf status = CATEGORY_GETTING Then
                        GetCategory(idForTimeOut)
                    ElseIf status = FREETXT_GETTING Then
                        GetFreetext(idForTimeOut)
                    ElseIf status = PRODUCT_SENT Or status = DESCRIPTION_SENT Or status = CATEGORY_SENT Or status = CUSTOMER_SENT _
Or status = PRODUCT_GOT Or status = DESCRIPTION_GOT Or status = CATEGORY_GOT Or status = CUSTOMER_GOT _
Or status = FREETXT_SENT Or status = FREETXT_GOT Then
                        DisableDataTransfer()
                    End If
                Else
                    verifyTimeout -= 1
                End If
            End If
        Else
            ' With no device selected, status is forced to DISCONNECTED on every tick and no frame
            ' is sent.
            status = DISCONNECTED
            If LblConnectionStatus.Text <> "Selezionare una periferica..." Then
                LblConnectionStatus.Text = "Selezionare una periferica..."
                If connectionMode = NETWORK Then
                    PicConnectionStatus.Image = My.Resources.RadarGray
                Else
                    PicConnectionStatus.Image = My.Resources.ReelGray
                End If
                PicConnectionStatus.Image.InitializeLifetimeService()
            End If
        End If
    End Sub
    '-------------------------- GESTIONE INVIO E RICEZIONE COMUNICAZIONE ---------------------------
    Private Sub Send(ByVal data As String, ByVal addChecksum As Boolean)
        'compone il buffer trasmissione e lo trasmette sulla periferica
        'corrente, oppure trama con cmd/param. vuoto per identificazione periferica
        Dim txBuffer As String = String.Empty
        ' With empty data nothing is transmitted, but the countdown below is still restarted.
        If data.Length > 0 Then
            ' Characters are mapped before the checksum, so the checksum covers exactly the text
            ' the device receives.
            data = SetSendingChars(data) 'trasforma i caratteri illeggibili dalle periferiche 
            If addChecksum Then
                ' DataReceived checks the two characters before EOT against the checksum of
                ' everything between STX and ETX, so this layout and that check must stay in step.
                data = data & ETX & CheckSum(data)
            End If
            ' A verify poll becomes just STX, CMD_VERIFY, EOT, with no ETX or checksum.
            txBuffer = STX & data & EOT
            If connectionMode = NETWORK Then
                ' Nothing is sent when the network is down or no network device list is loaded;
                ' the address is taken from that list by currentScale.
                If My.Computer.Network.IsAvailable And scaleParameters(NETWORK) IsNot Nothing Then
                    address = scaleParameters(NETWORK)(currentScale)
                    ScaleToolStrip.ToolTipText = "Indirizzo IP: " & address
                    'disconnette eventuali connessioni ad altri indirizzi
                    If address <> NetworkPort.CurrentAddress AndAlso NetworkPort.Status > DISCONNECTED Then
                        NetworkPort.Disconnect()
                    End If
                    If NetworkPort.Status = DISCONNECTED Then
                        NetworkPort.Connect(address, tcpPort, TCP)
                    End If
                    NetworkPort.Write(txBuffer)
                End If
            Else
                ' When no serial list is loaded, comPort keeps its previous value and that port is
                ' used.
                If connectionMode = SERIAL And scaleParameters(SERIAL) IsNot Nothing Then
                    comPort = scaleParameters(SERIAL)(currentScale)
                    ScaleToolStrip.ToolTipText = "Porta di comunicazione: " & comPort
                End If
                If SerialPort.CurrentPort <> comPort AndAlso SerialPort.Status > DISCONNECTED Then
                    SerialPort.Disconnect()
                End If
                If SerialPort.Status = DISCONNECTED Then
                    ' Serial settings are fixed at 9600 baud, 8 data bits, no parity and one stop
                    ' bit.
                    SerialPort.Connect(comPort, 9600, Parity.None, 8, StopBits.One)
                End If
                SerialPort.Write(txBuffer)
            End If
        End If
        ' Restarts the tick countdown read by CommunicationManagement: the full VERIFY_INTERVAL
        ' while connected and idle, a tenth of it otherwise, so searches and transfer steps retry
        ' sooner. With, say, a 100 ms timer and a 10000 ms interval, that is 100 ticks or 10
        ' ticks.
        If status = CONNECTED Then
            verifyTimeout = VERIFY_INTERVAL / TimerApplication.Interval
        Else
            verifyTimeout = VERIFY_INTERVAL / TimerApplication.Interval / 10 ' ogni 1000 ms
        End If
    End Sub
    ''' <summary>
    ''' Applied by Send to every outgoing payload. Each character with code 127 or above, apart from
    ''' € and °, becomes a space; swapping one for one keeps the length, so the loop bound stays
    ''' valid. The format mappings run afterwards, so the ø they produce is not blanked. For LA688,
    ''' Caffè 5° becomes Caff  5~.
    ''' </summary>
    Private Function SetSendingChars(ByVal data As String) As String
        'trasforma i possibili caratteri non supportati dalle periferiche o non visibili
        Dim returnStr As String = data
        For strIndex = 0 To returnStr.Length - 1
            If AscW(returnStr(strIndex)) >= 127 And returnStr(strIndex) <> "€" And returnStr(strIndex) <> "°" Then
                returnStr = returnStr.Remove(strIndex, 1)
                returnStr = returnStr.Insert(strIndex, " ")
            End If
        Next
        ' The mapping follows the format of the loaded file; other extensions get only the
        ' blanking above.
        Select Case fileExt
            Case LA688_EXT
                returnStr = returnStr.Replace("'", "|") ' non supportato 
                returnStr = returnStr.Replace("°", "~")
            Case WPAN_EXT
                returnStr = returnStr.Replace("°", "ø")
            Case Else
                'nessuna trasformazione
        End Select

        Return returnStr
    End Function
    ''' <summary>
    ''' Reverse of SetSendingChars for text read from the device. ø is also kept so the WPAN mapping
    ''' can turn it back into °, and for LA688 any | or ~ in device text arrives as ' or °.
    ''' </summary>
    Private Function SetGettingChars(ByVal data As String) As String
        'trasforma i possibili caratteri non supportati dalle periferiche o non visibili
        Dim returnStr As String = data
        For strIndex = 0 To returnStr.Length - 1
            If AscW(returnStr(strIndex)) >= 127 And returnStr(strIndex) <> "€" And returnStr(strIndex) <> "°" And returnStr(strIndex) <> "ø" Then
                returnStr = returnStr.Remove(strIndex, 1)
                returnStr = returnStr.Insert(strIndex, " ")
            End If
        Next
        Select Case fileExt
            Case LA688_EXT
                returnStr = returnStr.Replace("|", "'") ' non supportato 
                returnStr = returnStr.Replace("~", "°")
            Case WPAN_EXT
                returnStr = returnStr.Replace("ø", "°")
            Case Else
                'nessuna trasformazione
        End Select
        Return returnStr
    End Function
    ''' <summary>
    ''' Receives data from the port objects, possibly off the UI thread; BeginInvoke queues
    ''' DataReceived on the form's thread without waiting, and only the data is passed on.
    ''' </summary>
    Private Sub Receiving(ByVal addressOrCom As String, ByVal data As String)
        'ricevuta dati dalle periferiche 
        Me.BeginInvoke(New ReceivingDelegate(AddressOf DataReceived), data) 'elimina il problema di cross-threading 
    End Sub
    Private Sub DataReceived(ByVal data As String)
        'richiamata dal delegato, tratta i dati ricevuti da TCP-IP o COM
        'ricompone la trama tra STX ed EOT ed esegue il comando corrispondente
        Dim length As Integer
        ' rxBuffer persists between calls, so a frame split across several reads is rebuilt here.
        For index As Integer = 0 To data.Length - 1
            rxBuffer += data.Chars(index)
        Next
        ' Anything before the first STX is dropped, so the buffer either starts at a frame start
        ' or is empty.
        Do While rxBuffer.Length > 0 AndAlso rxBuffer.Chars(0) <> STX
            rxBuffer = rxBuffer.Remove(0, 1)
        Loop

        ' With no EOT yet, length is 0: nothing is handled or removed, and the partial frame waits
        ' for more data. Only the first complete frame is handled per call.
        length = rxBuffer.IndexOf(EOT) + 1 'cerca EOT in length
        ' A frame holding only STX and EOT gives length 2; it is skipped here and removed at the
        ' end.
        If length > 2 Then
            Dim frame As String = rxBuffer.Substring(0, length)
            ' Frame positions: 1 is the command, 2 the table code, and 3 to 5 the three-digit id,
            ' the same layout the Write routines send.
            If frame.Contains(ACK) Then
                'conferma ricezione record, invia il successivo
                If DataTransfer And (frame.Chars(1) = CMD_WRITE And length > 7) Then
                    Dim recordCounter As Integer = CInt(frame.Substring(3, 3))
                    If frame.Chars(2) = CMD_PRODUCT Then
                        status = PRODUCT_SENT
                        If descriptionsEnabled Then
                            WriteDescription(recordCounter, 0)
                        Else
                            WriteProduct(recordCounter + 1)
                        End If
                    ElseIf frame.Chars(2) = CMD_DESCRIPTION And length > 9 Then
                        ' Description acks echo the T marker and the 1-based row just sent. Row
                        ' index 0 goes out as 01, so an ack of 01 makes WriteDescription send
                        ' index 1 next; once the echoed row reaches maxDescriptionRows, the next
                        ' product follows.
                        If frame.Chars(6) = "T" Then
                            Dim rowCounter As Integer = CInt(frame.Substring(7, 2))
                            status = DESCRIPTION_SENT
                            If rowCounter < maxDescriptionRows Then
                                WriteDescription(recordCounter, rowCounter)
                            Else
                                WriteProduct(recordCounter + 1)
                            End If
                        End If
                    ElseIf frame.Chars(2) = CMD_CUSTOMER Then
                        status = CUSTOMER_SENT
                        WriteCustomer(recordCounter + 1)
                    ElseIf frame.Chars(2) = CMD_CATEGORY Then
                        status = CATEGORY_SENT
                        WriteCategory(recordCounter + 1)
                    ElseIf frame.Chars(2) = CMD_FREETXT Then
                        status = FREETXT_SENT
                        WriteFreetext(recordCounter + 1)
                    End If
                End If
            ElseIf frame.Contains(NAK) Then
                'record non accettato, ripete l'invio o la richiesta
                If DataTransfer And frame.Chars(1) = CMD_WRITE Then
                    ' On a NAK the record in idForTimeOut, the last one requested, is sent or
                    ' requested again; a rejected description row restarts its whole product.
                    If status = PRODUCT_SENDING Or status = DESCRIPTION_SENDING Then
                        status = PRODUCT_SENT
                        WriteProduct(idForTimeOut)
                    ElseIf status = CUSTOMER_SENDING Then
                        status = CUSTOMER_SENT
                        WriteCustomer(idForTimeOut)
                    ElseIf status = CATEGORY_SENDING Then
                        status = CATEGORY_SENT
                        WriteCategory(idForTimeOut)
                    ElseIf status = FREETXT_SENDING Then
                        status = FREETXT_SENT
                        WriteFreetext(idForTimeOut)
                    End If
                ElseIf DataTransfer And frame.Chars(1) = CMD_READ Then
                    If status = PRODUCT_GETTING Or status = DESCRIPTION_GETTING Then
                        status = PRODUCT_GOT
                        GetProduct(idForTimeOut)
                    ElseIf status = CUSTOMER_GETTING Then
                        status = CUSTOMER_GOT
                        GetCustomer(idForTimeOut)
                    ElseIf status = CATEGORY_GETTING Then
                        status = CATEGORY_GOT
                        GetCategory(idForTimeOut)
                    ElseIf status = FREETXT_GETTING Then
                        status = FREETXT_GOT
                        GetFreetext(idForTimeOut)
                    End If
                End If
            ElseIf DataTransfer And frame.Chars(1) = CMD_READ Then
                'recupero ID e poi estrazione dei dati  per prodotto, descrizioni, per clienti, categorie e note libere
                If frame.Substring(frame.Length - 3, 2) = CheckSum(frame.Substring(1, frame.Length - 5)) Then
                    Dim recordCounter As Integer = CInt(frame.Substring(3, 3))
                    If frame.Chars(2) = CMD_PRODUCT Then 'prodotto
                        status = PRODUCT_GOT
                        ' The payload handed on runs from the id up to ETX; length minus 7 drops
                        ' STX, command, table code, ETX, checksum and EOT. A False result asks for
                        ' the same product again.
                        If SetProduct(frame.Substring(3, length - 7)) Then
                            If descriptionsEnabled Then
                                GetDescription(recordCounter, 0)
                            Else
                                GetProduct(recordCounter + 1)
                            End If
                        Else
                            GetProduct(recordCounter)
                        End If
                    ElseIf frame.Chars(2) = CMD_DESCRIPTION Then ' descrizione
                        status = DESCRIPTION_GOT
                        ' The row number is 1-based, so after a rejected row, rowCounter - 1 asks
                        ' for the same row again; after an accepted row, rowCounter is already the
                        ' index of the next one.
                        Dim rowCounter As Integer = CInt(frame.Substring(7, 2))
                        If SetDescription(frame.Substring(3, length - 7)) Then
                            If rowCounter < maxDescriptionRows Then
                                GetDescription(recordCounter, rowCounter)
                            Else
                                GetProduct(recordCounter + 1)
                            End If
                        Else
                            GetDescription(recordCounter, rowCounter - 1)
                        End If
                    ElseIf frame.Chars(2) = CMD_CUSTOMER Then ' cliente
                        status = CUSTOMER_GOT
                        ' Customers, categories and free texts advance only when the record was
                        ' accepted; otherwise the same id is requested again.
                        If SetCustomer(frame.Substring(3, length - 7)) Then recordCounter += 1
                        GetCustomer(recordCounter)
                    ElseIf frame.Chars(2) = CMD_CATEGORY Then ' categoria
                        status = CATEGORY_GOT
                        If SetCategory(frame.Substring(3, length - 7)) Then recordCounter += 1
                        GetCategory(recordCounter)
                    ElseIf frame.Chars(2) = CMD_FREETXT Then ' nota libera
                        status = FREETXT_GOT
                        If SetFreetext(frame.Substring(3, length - 7)) Then recordCounter += 1
                        GetFreetext(recordCounter)
                    End If
                End If
                ' Each read reply restarts the short countdown, so a long download does not time
                ' out while frames keep arriving.
                verifyTimeout = VERIFY_INTERVAL / TimerApplication.Interval / 10
            ElseIf frame.Chars(1) = CMD_VERIFY Then
                ' risposta all'identificazione periferica
                If frame.Substring(frame.Length - 3, 2) = CheckSum(frame.Substring(1, frame.Length - 5)) Then
                    ' The decimal count is taken from the seven characters starting at position 3
                    ' of the verify reply and applied to the tables.
                    status = CONNECTED
                    SetTableDecimals(SetCurrentDecimals(frame.Substring(3, 7)))
                Else
                    status = DISCONNECTED
                End If
            End If
        End If
        ' Removes the handled frame, or nothing when no EOT was found, and leaves any following
        ' bytes for the next call.
        rxBuffer = rxBuffer.Remove(0, length)
    End Sub
    ''' <summary>
    ''' Counts digits after the last comma or dot by scanning from the end. For 0012.50 the
    ''' separator is found at index 2 from the end, giving 2; text with no separator gives 0.
    ''' </summary>
    Private Function SetCurrentDecimals(ByVal strWeight As String) As Integer
        Dim decimals As Integer = 0
        Dim length As Integer = strWeight.Length - 1
        For index = 0 To length
            If strWeight.Chars(length - index) = "," Or strWeight.Chars(length - index) = "." Then
                decimals = index
                Exit For
            End If
        Next
        Return decimals
    End Function
    ''' <summary>
    ''' idRecord is a 1-based position in ProductsBindingSource, not the ID column. Unselected rows
    ''' are skipped, and running past the last selected row ends the transfer.
    ''' </summary>
    Private Sub WriteProduct(ByVal idRecord As Integer)
        'prepara per l'invio della sincronizzazione prodotti
        'in caso di raggiungimento fine della tabella disabilita il flag di scrittura
        'il CommunicationManagement verifica il time out nello stato di invio (status=3) e ripristina
        'la chiamata a WriteProduct per record/s
        While idRecord <= ProductsBindingSource.Count AndAlso Not DataGridProducts.Rows(idRecord - 1).Selected
            idRecord += 1
        End While
        If idRecord <= ProductsBindingSource.Count Then
            ' Fields are tab-separated with a tab after the last one. Numeric fields are padded to
            ' fixed widths: ID 3, CategoryId and CustomerId 3 and Ean 6 with zeros, so ID 7 goes
            ' out as 007; tare 7, price 9, expiry 4 and unit weight 7 with spaces.
            Dim command As String = CMD_WRITE & CMD_PRODUCT
            Dim cells As DataRowView = CType(ProductsBindingSource(idRecord - 1), DataRowView)
            command += cells("ID").ToString.PadLeft(3, "0"c) & vbTab
            command += cells("Code").ToString & vbTab
            command += cells("Name").ToString & vbTab
            command += cells("Tare").ToString.PadLeft(7, Chr(32)) & vbTab
            command += cells("Price").ToString.PadLeft(9, Chr(32)) & vbTab
            command += cells("Expiry").ToString.PadLeft(4, Chr(32)) & vbTab
            command += cells("PerUnit").ToString.Chars(0) & vbTab
            command += cells("UnitWeight").ToString.PadLeft(7, Chr(32)) & vbTab
            command += cells("Ean").ToString.PadLeft(6, "0"c) & vbTab
            ' Only a one-character print format is sent as it is; any other value, Std included,
            ' is sent as 0.
            If cells("PrintFormat").ToString <> "Std" And cells("PrintFormat").ToString.Length = 1 Then
                command += cells("PrintFormat").ToString.Chars(0) & vbTab
            Else
                command += "0" & vbTab
            End If
            command += cells("CategoryId").ToString.PadLeft(3, "0"c) & vbTab
            command += cells("CustomerId").ToString.PadLeft(3, "0"c) & vbTab

            ' Status is set before Send, so Send picks the short countdown and
            ' CommunicationManagement retries this product on timeout.
            status = PRODUCT_SENDING
            Send(command, True)
            FormTrasmissione.TextRecord = "Prodotto  " & cells("ID").ToString.PadLeft(3, "0"c) & "  " & cells("Name").ToString & "  (dati)   trasmissione"
            FormTrasmissione.SubRecordCounter = 0
            ' Counts selected rows ahead of this one for the progress display. With rows 1, 3 and
            ' 4 selected and idRecord 4, rows 1 and 3 come before it, so RecordCounter is 2.
            Dim realIndex As Integer = 0
            For rowIndex = 0 To ProductsBindingSource.Count - 1
                If rowIndex >= idRecord - 1 Then Exit For
                If DataGridProducts.Rows(rowIndex).Selected Then realIndex += 1
            Next
            FormTrasmissione.RecordCounter = realIndex
            ' Kept for the timeout and NAK retries.
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub
    ''' <summary>
    ''' Sends one text row of a product's Descriptions. idProduct is the 1-based binding position,
    ''' and descriptionRow is 0-based but goes out 1-based after the T marker, so row 0 of the
    ''' product with ID 7 begins 007T01.
    ''' </summary>
    Private Sub WriteDescription(ByVal idProduct As Integer, ByVal descriptionRow As Integer)
        'prepara per l'invio della sincronizzazione descrizioni prodotti per riga
        Dim command As String = CMD_WRITE & CMD_DESCRIPTION
        Dim cells As DataRowView = CType(ProductsBindingSource(idProduct - 1), DataRowView)
        command += cells("ID").ToString.PadLeft(3, "0"c) & "T"
        command += (descriptionRow + 1).ToString.PadLeft(2, "0"c)
        ' Form feeds and Windows line breaks count as line breaks, and each line is one description row.
        Dim descriptions As String() = cells("Descriptions").ToString.Replace(vbCrLf, vbLf).Replace(vbFormFeed, vbLf).Split(vbLf)
        ' A row index beyond the text's lines is still sent, with the header and no text.
        If descriptions.Length > descriptionRow Then command += descriptions(descriptionRow).Replace(vbLf, String.Empty)
        status = DESCRIPTION_SENDING
        Send(command, True)
        Dim recordText As String = FormTrasmissione.TextRecord
        ' Needs a TextRecord containing "  (", as set by WriteProduct or a previous row. Row index
        ' 1 turns Prodotto  007  Pane  (dati)   trasmissione into Prodotto  007  Pane  (
        ' descrizioni riga 2 )   trasmissione.
        recordText = recordText.Substring(0, recordText.IndexOf("  ("))
        recordText += "  ( descrizioni riga " & CStr(descriptionRow + 1) & " )   trasmissione"
        FormTrasmissione.TextRecord = recordText
        ' WriteProduct reset this to 0, so it counts the rows sent for the current product.
        FormTrasmissione.SubRecordCounter += 1
    End Sub
    ''' <summary>
    ''' Same walk as WriteProduct over CustomersBindingSource: 1-based position, unselected rows
    ''' skipped, and the end of the table ends the transfer.
    ''' </summary>
    Private Sub WriteCustomer(ByVal idRecord As Integer)
        'prepara per l'invio della sincronizzazione clienti
        'in caso di raggiungimento fine della tabella disabilita il flag di scrittura
        'il CommunicationManagement verifica il time out nello stato di invio (status=7) e ripristina
        'la chiamata a WriteCustomer per record/s
        While idRecord <= CustomersBindingSource.Count AndAlso Not DataGridCustomers.Rows(idRecord - 1).Selected
            idRecord += 1
        End While
        If idRecord <= CustomersBindingSource.Count Then
            Dim command As String = CMD_WRITE & CMD_CUSTOMER
            Dim cells As DataRowView = CType(CustomersBindingSource(idRecord - 1), DataRowView)
            ' Code, name, address, city and Iva are sent unpadded, each followed by a tab; only
            ' the ID is zero-padded to 3.
            command += cells("ID").ToString.PadLeft(3, "0"c) & vbTab
            command += cells("Code").ToString & vbTab
            command += cells("Name").ToString & vbTab
            command += cells("Address").ToString & vbTab
            command += cells("City").ToString & vbTab
            command += cells("Iva").ToString & vbTab
            status = CUSTOMER_SENDING
            Send(command, True)
            FormTrasmissione.TextRecord = "Cliente  " & cells("ID").ToString.PadLeft(3, "0"c) & "  " & cells("Name").ToString & "  (dati)   trasmissione"
            FormTrasmissione.SubRecordCounter = 0
            ' Selected rows before this one give the progress count, as in WriteProduct.
            Dim realIndex As Integer = 0
            For rowIndex = 0 To CustomersBindingSource.Count - 1
                If rowIndex >= idRecord - 1 Then Exit For
                If DataGridCustomers.Rows(rowIndex).Selected Then realIndex += 1
            Next
            FormTrasmissione.RecordCounter = realIndex
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub
    ''' <summary>
    ''' Same walk as WriteProduct over CategoriesBindingSource, ending the transfer past the last
    ''' selected row.
    ''' </summary>
    Private Sub WriteCategory(ByVal idRecord As Integer)
        'prepara per l'invio della sincronizzazione categorie
        'in caso di raggiungimento fine della tabella disabilita il flag di scrittura
        'il CommunicationManagement verifica il time out nello stato di invio (status=9) e ripristina
        'la chiamata a WriteCategory per record/s
        While idRecord <= CategoriesBindingSource.Count AndAlso Not DataGridCategories.Rows(idRecord - 1).Selected
            idRecord += 1
        End While
        If idRecord <= CategoriesBindingSource.Count Then
            Dim command As String = CMD_WRITE & CMD_CATEGORY
            Dim cells As DataRowView = CType(CategoriesBindingSource(idRecord - 1), DataRowView)
            ' A category frame carries only the zero-padded ID and the name.
            command += cells("ID").ToString.PadLeft(3, "0"c) & vbTab
            command += cells("Name").ToString & vbTab
            status = CATEGORY_SENDING
            Send(command, True)
            FormTrasmissione.TextRecord = "Categoria  " & cells("ID").ToString.PadLeft(3, "0"c) & "  " & cells("Name").ToString & "  (dati)   trasmissione"
            FormTrasmissione.SubRecordCounter = 0
            Dim realIndex As Integer = 0
            For rowIndex = 0 To CategoriesBindingSource.Count - 1
                If rowIndex >= idRecord - 1 Then Exit For
                If DataGridCategories.Rows(rowIndex).Selected Then realIndex += 1
            Next
            FormTrasmissione.RecordCounter = realIndex
            ' Kept so CommunicationManagement and a NAK can send this category again.
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub
End Class
