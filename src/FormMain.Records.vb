' Carries record exchange between the form's product, customer, category and free-text grids and
' the other end of the connection, and keeps the read and write menu items in step with the
' connection state. WriteFreetext and the Get* methods other than GetDescription start at a
' 1-based row number and skip unselected rows. Each then sets the shared status field, calls Send
' once and stores the row in idForTimeOut, or calls DisableDataTransfer once no selected row is
' left. The Set* functions take a tab-separated reply, write its fields into the row it names,
' clear fileSaved and return False on any exception. Both directions update FormTrasmissione's
' progress text and counters, and the menu handlers enable transfers only while status is above
' DISCONNECTED.
Imports System.ComponentModel

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Sends the first selected free-text row at or after the 1-based idRecord; once the scan
    ''' passes the last row it calls DisableDataTransfer instead of sending.
    ''' </summary>
    Private Sub WriteFreetext(ByVal idRecord As Integer)
        ' controlla il prossimo record selezionato da trasmettere
        While (idRecord <= FreetextBindingSource.Count AndAlso Not DataGridFreetext.Rows(idRecord - 1).Selected)
            idRecord += 1
        End While

        If (idRecord <= FreetextBindingSource.Count) Then
            ' The record is the write and free-text codes, the row's ID padded to three digits,
            ' Head and Text, each field followed by a tab. Example: ID 7, Head "A", Text "B" gives
            ' the codes, "007", tab, "A", tab, "B", tab.
            Dim record As String = CMD_WRITE & CMD_FREETXT
            Dim row As DataRowView = FreetextBindingSource.Item(idRecord - 1)

            ' The number sent comes from the row's ID column, not from idRecord; PadLeft never
            ' shortens, so an ID above 999 is sent with all its digits.
            record += row.Item("ID").ToString().PadLeft(3, "0")
            record &= vbTab
            record &= row.Item("Head").ToString()
            record &= vbTab
            record &= row.Item("Text").ToString()
            record &= vbTab
            status = FREETXT_SENDING
            Send(record, True)

            ' The progress text ends in "  (dati)   trasmissione"; the "  (" part is what
            ' SetDescription later cuts at when it rewrites the text.
            FormTrasmissione.TextRecord = "Testo libero " & " " & row.Item("ID").ToString().PadLeft(3, "0") & "  " & row.Item("Head").ToString() & _
                                          "  (dati)   trasmissione"
            ' RecordCounter becomes the number of selected rows before this one. Example: rows 2,
            ' 5 and 9 selected and idRecord 3: the scan stops at row 5, the loop checks indices 0
            ' to 3, finds only row 2, and RecordCounter is 1.
            FormTrasmissione.SubRecordCounter = 0
            Dim recordCounter As Integer = 0
            For index As Integer = 0 To FreetextBindingSource.Count - 1
                If (index >= idRecord - 1) Then
                    Exit For
                End If
                If DataGridFreetext.Rows(index).Selected Then
                    recordCounter += 1
                End If
            Next
            FormTrasmissione.RecordCounter = recordCounter

            ' idForTimeOut holds the row actually sent after the skip, not the number passed in.
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub

    ''' <summary>
    ''' Same skip scan as WriteFreetext over the products grid, but the request carries the row
    ''' number itself, not the row's ID column.
    ''' </summary>
    Private Sub GetProduct(ByVal idRecord As Integer)
        While (idRecord <= ProductsBindingSource.Count AndAlso Not DataGridProducts.Rows(idRecord - 1).Selected)
            idRecord += 1
        End While

        If (idRecord <= ProductsBindingSource.Count) Then
            ' Row 12 gives "012"; rows above 999 keep all their digits, since PadLeft only pads.
            Dim command As String = CMD_READ & CMD_PRODUCT & idRecord.ToString().PadLeft(3, "0")
            status = PRODUCT_GETTING
            Send(command, True)
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub

    ''' <summary>
    ''' Requests one description line of a product. descriptionRow is 0-based and goes out 1-based,
    ''' so product 7, row 0 gives the codes then "007T01". There is no row scan or selection check,
    ''' and idForTimeOut is left holding whatever row the last scanning method stored.
    ''' </summary>
    Private Sub GetDescription(ByVal idProduct As Integer, ByVal descriptionRow As Integer)
        Dim command As String = CMD_READ & CMD_DESCRIPTION & idProduct.ToString().PadLeft(3, "0") & "T" & (descriptionRow + 1).ToString().PadLeft(2, "0")
        status = DESCRIPTION_GETTING
        Send(command, True)
    End Sub

    ''' <summary>
    ''' Same skip-and-request pattern as GetProduct, over the customers grid, with CUSTOMER_GETTING
    ''' as the status.
    ''' </summary>
    Private Sub GetCustomer(ByVal idRecord As Integer)
        While (idRecord <= CustomersBindingSource.Count AndAlso Not DataGridCustomers.Rows(idRecord - 1).Selected)
            idRecord += 1
        End While

        If (idRecord <= CustomersBindingSource.Count) Then
            Dim command As String = CMD_READ & CMD_CUSTOMER & idRecord.ToString().PadLeft(3, "0")
            status = CUSTOMER_GETTING
            Send(command, True)
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub

    ''' <summary>
    ''' Same skip-and-request pattern over the categories grid, with CATEGORY_GETTING as the status.
    ''' </summary>
    Private Sub GetCategory(ByVal idRecord As Integer)
        While (idRecord <= CategoriesBindingSource.Count AndAlso Not DataGridCategories.Rows(idRecord - 1).Selected)
            idRecord += 1
        End While

        If (idRecord <= CategoriesBindingSource.Count) Then
            Dim command As String = CMD_READ & CMD_CATEGORY & idRecord.ToString().PadLeft(3, "0")
            status = CATEGORY_GETTING
            Send(command, True)
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub

    ''' <summary>
    ''' Same skip-and-request pattern over the free-text grid, with FREETXT_GETTING as the status.
    ''' </summary>
    Private Sub GetFreetext(ByVal idRecord As Integer)
        While (idRecord <= FreetextBindingSource.Count AndAlso Not DataGridFreetext.Rows(idRecord - 1).Selected)
            idRecord += 1
        End While

        If (idRecord <= FreetextBindingSource.Count) Then
            Dim command As String = CMD_READ & CMD_FREETXT & idRecord.ToString().PadLeft(3, "0")
            status = FREETXT_GETTING
            Send(command, True)
            idForTimeOut = idRecord
        Else
            DisableDataTransfer()
        End If
    End Sub

    ''' <summary>
    ''' Parses one product reply into the grid row it names and returns True. It returns False if
    ''' anything throws, such as a missing field, a non-numeric value or a row number outside the
    ''' grid. Columns assigned before the throw keep their new values.
    ''' </summary>
    Private Function SetProduct(ByVal str As String) As Boolean
        Try
            str = SetGettingChars(str)

            Dim fields As String() = str.Split(vbTab)

            For i = 0 To fields.Length - 1
                ' Only spaces are trimmed from both ends of each field; tabs are already gone, and
                ' other whitespace stays.
                fields(i) = fields(i).TrimStart(" ").TrimEnd(" ")
            Next

            ' Field 0 is the 1-based record number, so "005" becomes index 4. Marking the row
            ' selected does not change the progress count below, because that loop only looks at
            ' rows before it.
            Dim id As Integer = CInt(fields(0)) - 1
            DataGridProducts.Rows(id).Selected = True
            Dim row As DataRowView = ProductsBindingSource(id)
            row("Code") = fields(1)
            row("Name") = fields(2)
            ' The decimal separator may be a dot or a comma: both read the same whatever the
            ' machine's culture.
            row("Tare") = Double.Parse(fields(3).Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
            ' Commas become dots and parsing is culture-invariant, so "1,50" and "1.50" both give
            ' 1.5. A value with both separators, such as "1.234,50", becomes "1.234.50", fails to
            ' parse, and the reply returns False.
            row("Price") = Double.Parse(fields(4).Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
            row("Expiry") = CInt(fields(5))
            ' Only an exact "C" in field 6 is stored as Corpo; any other value, empty included,
            ' becomes Peso.
            If fields(6) = "C" Then
                row("PerUnit") = "Corpo"
            Else
                row("PerUnit") = "Peso"
            End If
            row("UnitWeight") = Double.Parse(fields(7).Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
            ' Ean goes through CInt, so a digit string too large for an Integer throws and the
            ' whole reply returns False.
            row("Ean") = CInt(fields(8))
            ' "0" in field 9 is stored as "Std"; any other print format is kept as received.
            If fields(9) = "0" Then
                row("PrintFormat") = "Std"
            Else
                row("PrintFormat") = fields(9)
            End If
            ' Fields 10 and 11 are the category and customer numbers; a reply with fewer than
            ' twelve fields throws at the first missing index, and any fields after the twelfth
            ' are ignored.
            row("CategoryId") = CInt(fields(10))
            row("CustomerId") = CInt(fields(11))

            ' Clearing fileSaved makes the full-read handlers call RequestSave before their next
            ' read.
            fileSaved = False

            FormTrasmissione.TextRecord = "Prodotto " & " " & row.Item("ID").ToString().PadLeft(3, "0") & "  " & row.Item("Name").ToString() & _
                                          "  (dati)   ricezione"
            ' The sub-record counter restarts at 0 for the new product; SetDescription adds one
            ' for each description line it stores.
            FormTrasmissione.SubRecordCounter = 0
            Dim recordCounter As Integer = 0
            For index As Integer = 0 To ProductsBindingSource.Count - 1
                If (index >= id) Then
                    Exit For
                End If
                If DataGridProducts.Rows(index).Selected Then
                    recordCounter += 1
                End If
            Next
            FormTrasmissione.RecordCounter = recordCounter

            SetProduct = True
        Catch
            SetProduct = False
        End Try
    End Function

    ''' <summary>
    ''' Stores one description line of a product reply, returning False on any exception, including
    ''' a string shorter than six characters.
    ''' </summary>
    Private Function SetDescription(ByVal str As String) As Boolean
        Try
            str = SetGettingChars(str)

            Dim productId As Integer = CInt(str.Substring(0, 3)) - 1
            DataGridProducts.Rows(productId).Selected = True

            Dim product As DataRowView = ProductsBindingSource.Item(productId)

            Dim strDescription As String = str.Substring(6, str.Length - 6)
            ' Stored descriptions are lines joined by line feeds; form feeds are turned into line
            ' feeds first, so either one splits a line. An empty value splits into a single empty
            ' line.
            Dim descriptions As String = product.Item("Descriptions").ToString.Replace(vbFormFeed, vbLf)
            Dim descriptionList As List(Of String) = New List(Of String)()
            descriptionList.AddRange(descriptions.Split(vbLf))

            Dim descriptionIndex As Integer = CInt(str.Substring(4, 2))
            While descriptionList.Count < descriptionIndex
                descriptionList.Add(String.Empty)
            End While
            descriptionList(descriptionIndex - 1) = strDescription

            Dim newDescriptions As String = String.Empty
            For index As Integer = 0 To descriptionList.Count - 1
                newDescriptions += descriptionList(index) & vbLf
            Next
            ' The text is rebuilt with line feeds only, and trailing line feeds are trimmed. Empty
            ' lines at the end are therefore dropped, and an empty text stored as the last line
            ' removes that line.
            newDescriptions = newDescriptions.TrimEnd(vbLf)

            product.Item("Descriptions") = newDescriptions

            fileSaved = False

            Dim recordText As String = FormTrasmissione.TextRecord
            ' Keeps the progress text up to its first "  (" and appends the line number. This
            ' needs a text in that form, as the Set* and Write methods leave it; otherwise IndexOf
            ' gives -1, Substring throws and the reply returns False.
            recordText = recordText.Substring(0, recordText.IndexOf("  ("))
            recordText = recordText & "  ( descrizioni riga " & descriptionIndex & " )   ricezione"
            FormTrasmissione.TextRecord = recordText
            FormTrasmissione.SubRecordCounter += 1

            SetDescription = True
        Catch
            SetDescription = False
        End Try
    End Function

    ''' <summary>
    ''' Same parse as SetProduct for customers. The fields are record number, Code, Name, Address,
    ''' City and Iva, all stored as text, so beyond the record number and a missing field nothing is
    ''' parsed that could fail.
    ''' </summary>
    Private Function SetCustomer(ByVal str As String) As Boolean
        Try
            str = SetGettingChars(str)

            Dim fields As String() = str.Split(vbTab)

            For i = 0 To fields.Length - 1
                fields(i) = fields(i).TrimStart(" ").TrimEnd(" ")
            Next

            Dim id As Integer = CInt(fields(0)) - 1
            DataGridCustomers.Rows(id).Selected = True
            Dim row As DataRowView = CustomersBindingSource(id)
            row("Code") = fields(1)
            row("Name") = fields(2)
            row("Address") = fields(3)
            row("City") = fields(4)
            row("Iva") = fields(5)

            fileSaved = False

            FormTrasmissione.TextRecord = "Cliente " & " " & row.Item("ID").ToString().PadLeft(3, "0") & "  " & row.Item("Name").ToString() & _
                                          "  (dati)   ricezione"
            FormTrasmissione.SubRecordCounter = 0
            Dim recordCounter As Integer = 0
            For index As Integer = 0 To CustomersBindingSource.Count - 1
                If (index >= id) Then
                    Exit For
                End If
                If DataGridCustomers.Rows(index).Selected Then
                    recordCounter += 1
                End If
            Next
            FormTrasmissione.RecordCounter = recordCounter

            SetCustomer = True
        Catch
            SetCustomer = False
        End Try
    End Function

    ''' <summary>
    ''' Category replies use only the record number and Name; any further fields are ignored.
    ''' </summary>
    Private Function SetCategory(ByVal str As String) As Boolean
        Try
            str = SetGettingChars(str)

            Dim fields As String() = str.Split(vbTab)

            For i = 0 To fields.Length - 1
                fields(i) = fields(i).TrimStart(" ").TrimEnd(" ")
            Next

            Dim id As Integer = CInt(fields(0)) - 1
            DataGridCategories.Rows(id).Selected = True
            Dim row As DataRowView = CategoriesBindingSource(id)
            row("Name") = fields(1)

            fileSaved = False

            FormTrasmissione.TextRecord = "Categoria " & " " & row.Item("ID").ToString().PadLeft(3, "0") & "  " & row.Item("Name").ToString() & _
                                          "  (dati)   ricezione"
            FormTrasmissione.SubRecordCounter = 0
            Dim recordCounter As Integer = 0
            For index As Integer = 0 To CategoriesBindingSource.Count - 1
                If (index >= id) Then
                    Exit For
                End If
                If DataGridCategories.Rows(index).Selected Then
                    recordCounter += 1
                End If
            Next
            FormTrasmissione.RecordCounter = recordCounter

            SetCategory = True
        Catch
            SetCategory = False
        End Try
    End Function

    ''' <summary>
    ''' Free-text replies hold the record number, Head and Text, the fields WriteFreetext sends. The
    ''' progress text shows Head where the other tables show Name.
    ''' </summary>
    Private Function SetFreetext(ByVal str As String) As Boolean
        Try
            str = SetGettingChars(str)

            Dim fields As String() = str.Split(vbTab)

            For i = 0 To fields.Length - 1
                fields(i) = fields(i).TrimStart(" ").TrimEnd(" ")
            Next

            Dim id As Integer = CInt(fields(0)) - 1
            DataGridFreetext.Rows(id).Selected = True
            Dim row As DataRowView = FreetextBindingSource(id)
            row("Head") = fields(1)
            row("Text") = fields(2)

            fileSaved = False

            FormTrasmissione.TextRecord = "Testo libero " & " " & row.Item("ID").ToString().PadLeft(3, "0") & "  " & row.Item("Head").ToString() & _
                                          "  (dati)   ricezione"
            FormTrasmissione.SubRecordCounter = 0
            Dim recordCounter As Integer = 0
            For index As Integer = 0 To FreetextBindingSource.Count - 1
                If (index >= id) Then
                    Exit For
                End If
                If DataGridFreetext.Rows(index).Selected Then
                    recordCounter += 1
                End If
            Next
            FormTrasmissione.RecordCounter = recordCounter

            SetFreetext = True
        Catch
            SetFreetext = False
        End Try
    End Function

    ''' <summary>
    ''' Returns two uppercase hexadecimal characters. Only the lowest eight bits of the XOR reach
    ''' the result, because the masks keep &amp;HF and &amp;HF0.
    ''' </summary>
    Public Function CheckSum(ByVal check As String) As String
        Dim [xor] As Integer = 0
        For index = 1 To check.Length
            [xor] = [xor] Xor Asc(check(index - 1))
        Next
        ' The checksum is the XOR of every character's Asc code, shown as two characters. The low
        ' one comes from the bits kept by the &HF mask, offset into the digit range like the high
        ' one. An empty string gives an XOR of 0.
        Dim lowDigit As Integer = ([xor] And &HF) + &H30
        ' Adding 7 jumps from the character after "9" to "A", so nibble values 10 to 15 give "A"
        ' to "F".
        If lowDigit > &H39 Then lowDigit += 7
        ' The / operator yields a Double; the masked value is a multiple of 16, so the division is
        ' exact and CInt gives 0 to 15 plus the offset.
        Dim highDigit As Integer = CInt((([xor] And &HF0) / &H10) + &H30)
        If highDigit > &H39 Then highDigit += 7

        ' Example: "AZ" gives &H41 Xor &H5A = &H1B. The high digit is "1", and the low one is &HB
        ' + &H30 = &H3B, raised to &H42 "B", so the result is "1B".
        Return Chr(highDigit) & Chr(lowDigit)
    End Function

    ''' <summary>
    ''' Recomputes enabled states and labels each time one of the four menus opens, so status or
    ''' selection changes show only at the next opening. Every status above DISCONNECTED counts as
    ''' connected, and the toolbar and menu copy of each item are set together.
    ''' </summary>
    Private Sub ToolsMenuStrip_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles _
        ReadMenuStrip.DropDownOpening, WriteMenuStrip.DropDownOpening, ReadToolStrip.DropDownOpening, WriteToolStrip.DropDownOpening
        If status > DISCONNECTED Then
            ReadProductsToolStrip.Enabled = True
            ReadProductsMenuStrip.Enabled = True
            ReadCustomersToolStrip.Enabled = True
            ReadCustomersMenuStrip.Enabled = True
            ReadCategoriesToolStrip.Enabled = True
            ReadCategoriesMenuStrip.Enabled = True
            ReadFreetextToolStrip.Enabled = True
            ReadFreetextMenuStrip.Enabled = True
            ReadAllToolStrip.Enabled = True
            ReadAllMenuStrip.Enabled = True

            WriteProductsToolStrip.Enabled = True
            WriteProductsMenuStrip.Enabled = True
            WriteCustomersToolStrip.Enabled = True
            WriteCustomersMenuStrip.Enabled = True
            WriteCategoriesToolStrip.Enabled = True
            WriteCategoriesMenuStrip.Enabled = True
            WriteFreetextToolStrip.Enabled = True
            WriteFreetextMenuStrip.Enabled = True
            WriteAllToolStrip.Enabled = True
            WriteAllMenuStrip.Enabled = True

            ' Single-record items need a current row in the active grid. The label is singular for
            ' zero or one selected rows and plural from two. Any currentTable other than PRODUCT,
            ' CUSTOMER or CATEGORY is handled as free text.
            Select Case currentTable
                Case PRODUCT
                    If DataGridProducts.CurrentRow IsNot Nothing AndAlso DataGridProducts.CurrentRow.Index >= 0 Then
                        WriteRecordToolStrip.Enabled = True
                        WriteRecordMenuStrip.Enabled = True
                        ReadRecordToolStrip.Enabled = True
                        ReadRecordMenuStrip.Enabled = True
                        If (DataGridProducts.SelectedRows.Count <= 1) Then
                            WriteRecordToolStrip.Text = "Trasmetti Prodotto"
                            WriteRecordMenuStrip.Text = "Trasmetti Prodotto"
                            ReadRecordToolStrip.Text = "Importa Prodotto"
                            ReadRecordMenuStrip.Text = "Importa Prodotto"
                        Else
                            WriteRecordToolStrip.Text = "Trasmetti Prodotti Selezionati"
                            WriteRecordMenuStrip.Text = "Trasmetti Prodotti Selezionati"
                            ReadRecordToolStrip.Text = "Importa Prodotti Selezionati"
                            ReadRecordMenuStrip.Text = "Importa Prodotti Selezionati"
                        End If
                    Else
                        WriteRecordToolStrip.Text = "Trasmetti"
                        WriteRecordMenuStrip.Text = "Trasmetti"
                        ReadRecordToolStrip.Text = "Importa"
                        ReadRecordMenuStrip.Text = "Importa"
                        WriteRecordToolStrip.Enabled = False
                        WriteRecordMenuStrip.Enabled = False
                        ReadRecordToolStrip.Enabled = False
                        ReadRecordMenuStrip.Enabled = False
                    End If
                Case CUSTOMER
                    If DataGridCustomers.CurrentRow IsNot Nothing AndAlso DataGridCustomers.CurrentRow.Index >= 0 Then
                        WriteRecordToolStrip.Enabled = True
                        WriteRecordMenuStrip.Enabled = True
                        ReadRecordToolStrip.Enabled = True
                        ReadRecordMenuStrip.Enabled = True
                        If (DataGridCustomers.SelectedRows.Count <= 1) Then
                            WriteRecordToolStrip.Text = "Trasmetti Cliente"
                            WriteRecordMenuStrip.Text = "Trasmetti Cliente"
                            ReadRecordToolStrip.Text = "Importa Cliente"
                            ReadRecordMenuStrip.Text = "Importa Cliente"
                        Else
                            WriteRecordToolStrip.Text = "Trasmetti Clienti Selezionati"
                            WriteRecordMenuStrip.Text = "Trasmetti Clienti Selezionati"
                            ReadRecordToolStrip.Text = "Importa Clienti Selezionati"
                            ReadRecordMenuStrip.Text = "Importa Clienti Selezionati"
                        End If
                    Else
                        WriteRecordToolStrip.Text = "Trasmetti"
                        WriteRecordMenuStrip.Text = "Trasmetti"
                        ReadRecordToolStrip.Text = "Importa"
                        ReadRecordMenuStrip.Text = "Importa"
                        WriteRecordToolStrip.Enabled = False
                        WriteRecordMenuStrip.Enabled = False
                        ReadRecordToolStrip.Enabled = False
                        ReadRecordMenuStrip.Enabled = False
                    End If
                Case CATEGORY
                    If DataGridCategories.CurrentRow IsNot Nothing AndAlso DataGridCategories.CurrentRow.Index >= 0 Then
                        WriteRecordToolStrip.Enabled = True
                        WriteRecordMenuStrip.Enabled = True
                        ReadRecordToolStrip.Enabled = True
                        ReadRecordMenuStrip.Enabled = True
                        If (DataGridCategories.SelectedRows.Count <= 1) Then
                            WriteRecordToolStrip.Text = "Trasmetti Categoria"
                            WriteRecordMenuStrip.Text = "Trasmetti Categoria"
                            ReadRecordToolStrip.Text = "Importa Categoria"
                            ReadRecordMenuStrip.Text = "Importa Categoria"
                        Else
                            WriteRecordToolStrip.Text = "Trasmetti Categorie Selezionate"
                            WriteRecordMenuStrip.Text = "Trasmetti Categorie Selezionate"
                            ReadRecordToolStrip.Text = "Importa Categorie Selezionate"
                            ReadRecordMenuStrip.Text = "Importa Categorie Selezionate"
                        End If
                    Else
                        WriteRecordToolStrip.Text = "Trasmetti"
                        WriteRecordMenuStrip.Text = "Trasmetti"
                        ReadRecordToolStrip.Text = "Importa"
                        ReadRecordMenuStrip.Text = "Importa"
                        WriteRecordToolStrip.Enabled = False
                        WriteRecordMenuStrip.Enabled = False
                        ReadRecordToolStrip.Enabled = False
                        ReadRecordMenuStrip.Enabled = False
                    End If
                Case Else
                    If DataGridFreetext.CurrentRow IsNot Nothing AndAlso DataGridFreetext.CurrentRow.Index >= 0 Then
                        WriteRecordToolStrip.Enabled = True
                        WriteRecordMenuStrip.Enabled = True
                        ReadRecordToolStrip.Enabled = True
                        ReadRecordMenuStrip.Enabled = True
                        If (DataGridFreetext.SelectedRows.Count <= 1) Then
                            WriteRecordToolStrip.Text = "Trasmetti Testo Libero"
                            WriteRecordMenuStrip.Text = "Trasmetti Testo Libero"
                            ReadRecordToolStrip.Text = "Importa Testo Libero"
                            ReadRecordMenuStrip.Text = "Importa Testo Libero"
                        Else
                            WriteRecordToolStrip.Text = "Trasmetti Testi Liberi Selezionati"
                            WriteRecordMenuStrip.Text = "Trasmetti Testi Liberi Selezionati"
                            ReadRecordToolStrip.Text = "Importa Testi Liberi Selezionati"
                            ReadRecordMenuStrip.Text = "Importa Testi Liberi Selezionati"
                        End If
                    Else
                        WriteRecordToolStrip.Text = "Trasmetti"
                        WriteRecordMenuStrip.Text = "Trasmetti"
                        ReadRecordToolStrip.Text = "Importa"
                        ReadRecordMenuStrip.Text = "Importa"
                        WriteRecordToolStrip.Enabled = False
                        WriteRecordMenuStrip.Enabled = False
                        ReadRecordToolStrip.Enabled = False
                        ReadRecordMenuStrip.Enabled = False
                    End If
            End Select
        Else
            ' When not connected, the record items return to their plain labels and every read and
            ' write item is disabled.
            WriteRecordToolStrip.Text = "Trasmetti"
            WriteRecordMenuStrip.Text = "Trasmetti"
            ReadRecordToolStrip.Text = "Importa"
            ReadRecordMenuStrip.Text = "Importa"

            WriteRecordToolStrip.Enabled = False
            WriteRecordMenuStrip.Enabled = False
            ReadRecordToolStrip.Enabled = False
            ReadRecordMenuStrip.Enabled = False
            ReadProductsToolStrip.Enabled = False
            ReadProductsMenuStrip.Enabled = False
            ReadCustomersToolStrip.Enabled = False
            ReadCustomersMenuStrip.Enabled = False
            ReadCategoriesToolStrip.Enabled = False
            ReadCategoriesMenuStrip.Enabled = False
            ReadFreetextToolStrip.Enabled = False
            ReadFreetextMenuStrip.Enabled = False
            ReadAllToolStrip.Enabled = False
            ReadAllMenuStrip.Enabled = False

            WriteProductsToolStrip.Enabled = False
            WriteProductsMenuStrip.Enabled = False
            WriteCustomersToolStrip.Enabled = False
            WriteCustomersMenuStrip.Enabled = False
            WriteCategoriesToolStrip.Enabled = False
            WriteCategoriesMenuStrip.Enabled = False
            WriteFreetextToolStrip.Enabled = False
            WriteFreetextMenuStrip.Enabled = False
            WriteAllToolStrip.Enabled = False
            WriteAllMenuStrip.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the dropdown rules to the context menu's two record items, with the connection test
    ''' inside each condition. The bulk items are not touched and the event is never cancelled here.
    ''' </summary>
    Private Sub DataGridContextMenu_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles DataGridContextMenu.Opening
        Select Case currentTable
            Case PRODUCT
                ' AndAlso after the Nothing test means Index is never read when there is no
                ' current row; the status test is then joined with And.
                If DataGridProducts.CurrentRow IsNot Nothing AndAlso DataGridProducts.CurrentRow.Index >= 0 And status > DISCONNECTED Then
                    WriteRecordContextMenu.Enabled = True
                    ReadRecordContextMenu.Enabled = True
                    If (DataGridProducts.SelectedRows.Count <= 1) Then
                        WriteRecordContextMenu.Text = "Trasmetti Prodotto"
                        ReadRecordContextMenu.Text = "Importa Prodotto"
                    Else
                        WriteRecordContextMenu.Text = "Trasmetti Prodotti Selezionati"
                        ReadRecordContextMenu.Text = "Importa Prodotti Selezionati"
                    End If
                Else
                    WriteRecordContextMenu.Text = "Trasmetti"
                    ReadRecordContextMenu.Text = "Importa"
                    WriteRecordContextMenu.Enabled = False
                    ReadRecordContextMenu.Enabled = False
                End If
            Case CUSTOMER
                If DataGridCustomers.CurrentRow IsNot Nothing AndAlso DataGridCustomers.CurrentRow.Index >= 0 And status > DISCONNECTED Then
                    WriteRecordContextMenu.Enabled = True
                    ReadRecordContextMenu.Enabled = True
                    If (DataGridCustomers.SelectedRows.Count <= 1) Then
                        WriteRecordContextMenu.Text = "Trasmetti Cliente"
                        ReadRecordContextMenu.Text = "Importa Cliente"
                    Else
                        WriteRecordContextMenu.Text = "Trasmetti Clienti Selezionati"
                        ReadRecordContextMenu.Text = "Importa Clienti Selezionati"
                    End If
                Else
                    WriteRecordContextMenu.Text = "Trasmetti"
                    ReadRecordContextMenu.Text = "Importa"
                    WriteRecordContextMenu.Enabled = False
                    ReadRecordContextMenu.Enabled = False
                End If

            Case CATEGORY
                If DataGridCategories.CurrentRow IsNot Nothing AndAlso DataGridCategories.CurrentRow.Index >= 0 And status > DISCONNECTED Then
                    WriteRecordContextMenu.Enabled = True
                    ReadRecordContextMenu.Enabled = True
                    If (DataGridCategories.SelectedRows.Count <= 1) Then
                        WriteRecordContextMenu.Text = "Trasmetti Categoria"
                        ReadRecordContextMenu.Text = "Importa Categoria"
                    Else
                        WriteRecordContextMenu.Text = "Trasmetti Categorie Selezionate"
                        ReadRecordContextMenu.Text = "Importa Categorie Selezionate"
                    End If
                Else
                    WriteRecordContextMenu.Text = "Trasmetti"
                    ReadRecordContextMenu.Text = "Importa"
                    WriteRecordContextMenu.Enabled = False
                    ReadRecordContextMenu.Enabled = False
                End If
            Case Else
                If DataGridFreetext.CurrentRow IsNot Nothing AndAlso DataGridFreetext.CurrentRow.Index >= 0 And status > DISCONNECTED Then
                    WriteRecordContextMenu.Enabled = True
                    ReadRecordContextMenu.Enabled = True
                    If (DataGridFreetext.SelectedRows.Count <= 1) Then
                        WriteRecordContextMenu.Text = "Trasmetti Testo Libero"
                        ReadRecordContextMenu.Text = "Importa Testo Libero"
                    Else
                        WriteRecordContextMenu.Text = "Trasmetti Testi Liberi Selezionati"
                        ReadRecordContextMenu.Text = "Importa Testi Liberi Selezionati"
                    End If
                Else
                    WriteRecordContextMenu.Text = "Trasmetti"
                    ReadRecordContextMenu.Text = "Importa"
                    WriteRecordContextMenu.Enabled = False
                    ReadRecordContextMenu.Enabled = False
                End If


        End Select
    End Sub

    ''' <summary>
    ''' All three write-record items send the selected rows of whichever table is active.
    ''' </summary>
    Private Sub WriteRecordContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteRecordToolStrip.Click, WriteRecordMenuStrip.Click, WriteRecordContextMenu.Click
        WriteRecords(currentTable)
    End Sub

    ''' <summary>
    ''' Selecting every row before WriteRecords makes the whole products table the set to send.
    ''' </summary>
    Private Sub WriteProductsToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteProductsToolStrip.Click, WriteProductsMenuStrip.Click
        SelectTable(PRODUCT)
        SelectAllRows(DataGridProducts)
        WriteRecords(PRODUCT)
    End Sub

    Private Sub WriteCustomersToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteCustomersToolStrip.Click, WriteCustomersMenuStrip.Click
        SelectTable(CUSTOMER)
        SelectAllRows(DataGridCustomers)
        WriteRecords(CUSTOMER)
    End Sub

    Private Sub WriteCategoriesToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteCategoriesToolStrip.Click, WriteCategoriesMenuStrip.Click
        SelectTable(CATEGORY)
        SelectAllRows(DataGridCategories)
        WriteRecords(CATEGORY)
    End Sub

    Private Sub WriteFreetextToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteFreetextToolStrip.Click, WriteFreetextMenuStrip.Click
        SelectTable(FREETXT)
        SelectAllRows(DataGridFreetext)
        WriteRecords(FREETXT)
    End Sub

    ''' <summary>
    ''' Writes each table in turn, waiting after each start until DataTransfer is false and status
    ''' is not DISCONNECTED; a lost connection therefore keeps it waiting. Categories are written
    ''' only when fileExt equals LA688_EXT, and free text goes last with no wait after it.
    ''' </summary>
    Private Sub WriteAllToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteAllToolStrip.Click, WriteAllMenuStrip.Click
        SelectTable(PRODUCT)
        SelectAllRows(DataGridProducts)
        WriteRecords(PRODUCT)
        ' DoEvents keeps the form's other event handlers running during the wait, so clicks and
        ' other events can also run inside this loop.
        While DataTransfer Or (status = DISCONNECTED)
            My.Application.DoEvents()
        End While
        SelectTable(CUSTOMER)
        SelectAllRows(DataGridCustomers)
        WriteRecords(CUSTOMER)
        While DataTransfer Or (status = DISCONNECTED)
            My.Application.DoEvents()
        End While
        If fileExt = LA688_EXT Then
            SelectTable(CATEGORY)
            SelectAllRows(DataGridCategories)
            WriteRecords(CATEGORY)
            While DataTransfer Or (status = DISCONNECTED)
                My.Application.DoEvents()
            End While
        End If
        SelectTable(FREETXT)
        SelectAllRows(DataGridFreetext)
        WriteRecords(FREETXT)
    End Sub

    ''' <summary>
    ''' Starts writing a table's selected rows. If none is selected the current row is selected,
    ''' which needs a current row to exist. The selected count is taken before the first record goes
    ''' out.
    ''' </summary>
    Private Sub WriteRecords(ByVal table As Integer)
        Dim selectedCount As Integer
        Select Case table
            Case PRODUCT
                If DataGridProducts.SelectedRows.Count = 0 Then
                    DataGridProducts.CurrentRow.Selected = True
                End If
                selectedCount = DataGridProducts.SelectedRows.Count
                WriteProduct(1)
            Case CUSTOMER
                If DataGridCustomers.SelectedRows.Count = 0 Then
                    DataGridCustomers.CurrentRow.Selected = True
                End If
                selectedCount = DataGridCustomers.SelectedRows.Count
                WriteCustomer(1)
            Case CATEGORY
                If DataGridCategories.SelectedRows.Count = 0 Then
                    DataGridCategories.CurrentRow.Selected = True
                End If
                selectedCount = DataGridCategories.SelectedRows.Count
                WriteCategory(1)
            Case Else
                If DataGridFreetext.SelectedRows.Count = 0 Then
                    DataGridFreetext.CurrentRow.Selected = True
                End If
                selectedCount = DataGridFreetext.SelectedRows.Count
                ' WriteFreetext(1) scans from the first row, so the first selected row in grid
                ' order is sent first.
                WriteFreetext(1)
        End Select

        ' EnableDataTransfer runs after the first Send, with the count read before it.
        EnableDataTransfer(selectedCount)
    End Sub

    ''' <summary>
    ''' All three read-record items request the selected rows of the active table.
    ''' </summary>
    Private Sub ReadRecordToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadRecordToolStrip.Click, ReadRecordMenuStrip.Click, ReadRecordContextMenu.Click
        GetRecords(currentTable)
    End Sub

    ''' <summary>
    ''' Full read of products. An unsaved file gets RequestSave before InitializeList runs for the
    ''' table; then every row is selected and GetRecords requests them.
    ''' </summary>
    Private Sub ReadProductsToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadProductsToolStrip.Click, ReadProductsMenuStrip.Click
        If fileSaved = False Then
            RequestSave(filePath, fileName, fileExt)
        End If
        InitializeList(PRODUCT)
        SelectTable(PRODUCT)
        SelectAllRows(DataGridProducts)
        GetRecords(PRODUCT)
    End Sub

    ''' <summary>
    ''' Same save, initialise, select-all and request sequence as the products read, for customers.
    ''' </summary>
    Private Sub ReadCustomersToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadCustomersToolStrip.Click, ReadCustomersMenuStrip.Click
        If fileSaved = False Then
            RequestSave(filePath, fileName, fileExt)
        End If
        InitializeList(CUSTOMER)
        SelectTable(CUSTOMER)
        SelectAllRows(DataGridCustomers)
        GetRecords(CUSTOMER)
    End Sub

    ''' <summary>
    ''' Same sequence for categories; unlike the write-all path, fileExt is not checked here.
    ''' </summary>
    Private Sub ReadCategoriesToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadCategoriesToolStrip.Click, ReadCategoriesMenuStrip.Click
        If fileSaved = False Then
            RequestSave(filePath, fileName, fileExt)
        End If
        InitializeList(CATEGORY)
        SelectTable(CATEGORY)
        SelectAllRows(DataGridCategories)
        GetRecords(CATEGORY)
    End Sub

    ''' <summary>
    ''' Same sequence for the free-text table.
    ''' </summary>
    Private Sub ReadFreetextToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadFreetextToolStrip.Click, ReadFreetextMenuStrip.Click
        If fileSaved = False Then
            RequestSave(filePath, fileName, fileExt)
        End If
        InitializeList(FREETXT)
        SelectTable(FREETXT)
        SelectAllRows(DataGridFreetext)
        GetRecords(FREETXT)
    End Sub


End Class
