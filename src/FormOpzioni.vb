' Imports an XML archive of products and customers into the rows of the main form's product and
' customer binding sources. The convert button presets the file dialog on a file in the user's
' Documents folder and shows it. Confirming a file raises FileOk, which reads the archive and
' writes each product and customer into the row at the same position. It then sets the form's
' DialogResult to OK, or to Cancel on any error. Each field is gathered as one list across all
' entries, so the n-th element of every list is taken to belong to entry n. The cancel button
' closes with Cancel without touching any row.
Imports System.Xml
Public Class FormOpzioni

    ''' <summary>
    ''' ShowDialog blocks until the file dialog closes, and the import runs inside the FileOk
    ''' handler before it returns, so by the time Close runs the rows and DialogResult have already
    ''' been set. The value ShowDialog returns is not checked.
    ''' </summary>
    Private Sub BtnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConvert.Click

        ' The preset name only proposes a start folder and file; the user may pick any other file.
        OpenFileXmlDialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Ixdezo PC ARC\Archivio.xml"
        OpenFileXmlDialog.ShowDialog()

        Me.Close()

    End Sub


    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click

        ' Setting Cancel before closing lets the caller tell an aborted import from a finished
        ' one.
        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs while the file dialog is still open, right after the user confirms a file. Rows are
    ''' changed in place one position at a time, so a failure midway leaves the rows written before
    ''' it changed and the rest as they were.
    ''' </summary>
    Private Sub OpenFileXmlDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileXmlDialog.FileOk

        Dim xml_file_path As String

        xml_file_path = OpenFileXmlDialog.FileName
        Dim x_doc As New XmlDocument()

        'Carica l'archivio XML
        Dim xml_articoli_node_list As XmlNodeList
        Dim xml_articoli_ucc_node_list As XmlNodeList
        Dim xml_articoli_codice_node_list As XmlNodeList
        Dim xml_articoli_descr_node_list As XmlNodeList
        Dim xml_articoli_prezzo_node_list As XmlNodeList
        Dim xml_articoli_tara_node_list As XmlNodeList
        Dim xml_articoli_stag_node_list As XmlNodeList
        Dim xml_articoli_scad_node_list As XmlNodeList
        Dim xml_articoli_codEan_node_list As XmlNodeList
        Dim xml_articoli_formStp_node_list As XmlNodeList
        Dim xml_articoli_ingred01_node_list As XmlNodeList
        Dim xml_articoli_ingred02_node_list As XmlNodeList
        Dim xml_articoli_ingred03_node_list As XmlNodeList
        Dim xml_articoli_ingred04_node_list As XmlNodeList
        Dim xml_articoli_ingred05_node_list As XmlNodeList
        Dim xml_articoli_ingred06_node_list As XmlNodeList
        Dim xml_articoli_ingred07_node_list As XmlNodeList
        Dim xml_articoli_ingred08_node_list As XmlNodeList
        Dim xml_articoli_ingred09_node_list As XmlNodeList
        Dim xml_articoli_ingred10_node_list As XmlNodeList
        Dim xml_articoli_ingred11_node_list As XmlNodeList
        Dim xml_articoli_ingred12_node_list As XmlNodeList

        Dim xml_clienti_node_list As XmlNodeList
        Dim xml_clienti_ucc_node_list As XmlNodeList
        Dim xml_clienti_codice_node_list As XmlNodeList
        Dim xml_clienti_descr_node_list As XmlNodeList
        Dim xml_clienti_indiriz_node_list As XmlNodeList
        Dim xml_clienti_citta_node_list As XmlNodeList
        Dim xml_clienti_iva_node_list As XmlNodeList

        ' The reader is built on the path outside the Try and closed on both paths below. With no
        ' resolver, external resources such as a DTD referenced by the archive are not fetched.
        Dim xml_text_reader As XmlTextReader = New XmlTextReader(xml_file_path)
        xml_text_reader.XmlResolver = Nothing

        Try

            x_doc.Load(xml_text_reader)


            ' Each query selects, in document order, every element of that name under every
            ' articoli (or clienti) element of the root archivio. The lists line up by index only
            ' when every entry carries each field exactly once; a missing field shifts the later
            ' entries' values onto the wrong rows and leaves the last ones short.
            xml_articoli_node_list = x_doc.SelectNodes("archivio/articoli")
            xml_articoli_ucc_node_list = x_doc.SelectNodes("archivio/articoli/ucc")
            xml_articoli_codice_node_list = x_doc.SelectNodes("archivio/articoli/codice")
            xml_articoli_descr_node_list = x_doc.SelectNodes("archivio/articoli/descr")
            xml_articoli_prezzo_node_list = x_doc.SelectNodes("archivio/articoli/prezzo")
            xml_articoli_tara_node_list = x_doc.SelectNodes("archivio/articoli/tara")
            xml_articoli_stag_node_list = x_doc.SelectNodes("archivio/articoli/stag")
            xml_articoli_scad_node_list = x_doc.SelectNodes("archivio/articoli/scad")
            xml_articoli_codEan_node_list = x_doc.SelectNodes("archivio/articoli/codEan")
            xml_articoli_formStp_node_list = x_doc.SelectNodes("archivio/articoli/formStp")
            xml_articoli_ingred01_node_list = x_doc.SelectNodes("archivio/articoli/ingred01")
            xml_articoli_ingred02_node_list = x_doc.SelectNodes("archivio/articoli/ingred02")
            xml_articoli_ingred03_node_list = x_doc.SelectNodes("archivio/articoli/ingred03")
            xml_articoli_ingred04_node_list = x_doc.SelectNodes("archivio/articoli/ingred04")
            xml_articoli_ingred05_node_list = x_doc.SelectNodes("archivio/articoli/ingred05")
            xml_articoli_ingred06_node_list = x_doc.SelectNodes("archivio/articoli/ingred06")
            xml_articoli_ingred07_node_list = x_doc.SelectNodes("archivio/articoli/ingred07")
            xml_articoli_ingred08_node_list = x_doc.SelectNodes("archivio/articoli/ingred08")
            xml_articoli_ingred09_node_list = x_doc.SelectNodes("archivio/articoli/ingred09")
            xml_articoli_ingred10_node_list = x_doc.SelectNodes("archivio/articoli/ingred10")
            xml_articoli_ingred11_node_list = x_doc.SelectNodes("archivio/articoli/ingred11")
            xml_articoli_ingred12_node_list = x_doc.SelectNodes("archivio/articoli/ingred12")

            xml_clienti_node_list = x_doc.SelectNodes("archivio/clienti")
            xml_clienti_ucc_node_list = x_doc.SelectNodes("archivio/clienti/ucc")
            xml_clienti_codice_node_list = x_doc.SelectNodes("archivio/clienti/codice")
            xml_clienti_descr_node_list = x_doc.SelectNodes("archivio/clienti/descr")
            xml_clienti_indiriz_node_list = x_doc.SelectNodes("archivio/clienti/indiriz")
            xml_clienti_citta_node_list = x_doc.SelectNodes("archivio/clienti/citta")
            xml_clienti_iva_node_list = x_doc.SelectNodes("archivio/clienti/iva")

            ' Fixed 999 positions, 0 to 998. Products and customers past the end of their entries
            ' leave the remaining rows unchanged. Any other failure, such as an entry that lacks a
            ' field, ends the import in the message below.
            For current_node_index = 0 To 998

                ' Both binding sources must hold at least 999 rows, because the indexer throws for
                ' a position past the end, and that throw lands in the Catch below.
                Dim drv_product As DataRowView = DirectCast(FormMain.ProductsBindingSource(current_node_index), DataRowView)
                Dim drv_customer As DataRowView = DirectCast(FormMain.CustomersBindingSource(current_node_index), DataRowView)

                If current_node_index < xml_articoli_node_list.Count Then
                    drv_product.Item("Code") = xml_articoli_codice_node_list.Item(current_node_index).InnerText
                    drv_product.Item("Name") = xml_articoli_descr_node_list.Item(current_node_index).InnerText
                    ' Non-numeric text, including an empty element, stores 0 instead of failing.
                    ' IsNumeric and CDec both follow the current culture, so the file's decimal
                    ' separator must match it: under an Italian culture "1,25" gives 1.25.
                    If IsNumeric(xml_articoli_tara_node_list.Item(current_node_index).InnerText) Then
                        drv_product.Item("Tare") = CDec(xml_articoli_tara_node_list.Item(current_node_index).InnerText)
                    Else
                        drv_product.Item("Tare") = 0
                    End If
                    If IsNumeric(xml_articoli_prezzo_node_list.Item(current_node_index).InnerText) Then
                        drv_product.Item("Price") = CDec(xml_articoli_prezzo_node_list.Item(current_node_index).InnerText)
                    Else
                        drv_product.Item("Price") = 0
                    End If
                    ' CInt rounds half to even, so "2.5" stores 2 and "3.5" stores 4, here and for
                    ' UnitWeight below. A numeric value outside the Integer range throws and ends
                    ' the import.
                    If IsNumeric(xml_articoli_scad_node_list.Item(current_node_index).InnerText) Then
                        drv_product.Item("Expiry") = CInt(xml_articoli_scad_node_list.Item(current_node_index).InnerText)
                    Else
                        drv_product.Item("Expiry") = 0
                    End If
                    If IsNumeric(xml_articoli_stag_node_list.Item(current_node_index).InnerText) Then
                        drv_product.Item("UnitWeight") = CInt(xml_articoli_stag_node_list.Item(current_node_index).InnerText)
                    Else
                        drv_product.Item("UnitWeight") = 0
                    End If
                    ' A number too large for the field, such as a whole thirteen-digit barcode,
                    ' becomes 0 as well.
                    If IsNumeric(xml_articoli_codEan_node_list.Item(current_node_index).InnerText) AndAlso Math.Abs(CDbl(xml_articoli_codEan_node_list.Item(current_node_index).InnerText)) <= Integer.MaxValue Then
                        drv_product.Item("Ean") = CInt(xml_articoli_codEan_node_list.Item(current_node_index).InnerText)
                    Else
                        drv_product.Item("Ean") = 0
                    End If

                    ' Only 1 to 9 are stored as numbers; anything else, such as "0", "10" or
                    ' non-numeric text, becomes the string "Std". As with the integer fields
                    ' above, a value beyond the Integer range throws.
                    If IsNumeric(xml_articoli_formStp_node_list.Item(current_node_index).InnerText) Then
                        Dim stamp As Integer = CInt(xml_articoli_formStp_node_list.Item(current_node_index).InnerText)
                        If stamp > 0 And stamp < 10 Then
                            drv_product.Item("PrintFormat") = stamp
                        Else
                            drv_product.Item("PrintFormat") = "Std"
                        End If
                    Else
                        drv_product.Item("PrintFormat") = "Std"
                    End If

                    ' The twelve ingredient fields are joined from ingred12 back to ingred01, with
                    ' Chr(12) put in front of the text built so far only once that text is
                    ' non-empty. Trailing empty fields therefore add nothing, while an empty field
                    ' between filled ones keeps its place. With ingred01 "A", ingred02 empty,
                    ' ingred03 "C" and the rest empty, the result is "A", Chr(12), Chr(12), "C".
                    Dim descriptions As String

                    descriptions = xml_articoli_ingred12_node_list.Item(current_node_index).InnerText

                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If
                    descriptions = xml_articoli_ingred11_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred10_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred09_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred08_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred07_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred06_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred05_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred04_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred03_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    descriptions = xml_articoli_ingred02_node_list.Item(current_node_index).InnerText & descriptions
                    If descriptions.Length > 0 Then
                        descriptions = Chr(12) & descriptions
                    End If

                    ' No separator follows ingred01 itself, so an empty ingred01 with later text
                    ' leaves the result starting with Chr(12), for example Chr(12) then "B".
                    descriptions = xml_articoli_ingred01_node_list.Item(current_node_index).InnerText & descriptions

                    drv_product.Item("Descriptions") = descriptions
                End If

                ' Customer n is paired with product n only through the shared index, and is
                ' imported whether or not there is a product n.
                If current_node_index < xml_clienti_node_list.Count Then
                    ' Customer fields are copied as text with no conversion; an empty element
                    ' stores an empty string.
                    drv_customer.Item("Code") = xml_clienti_codice_node_list.Item(current_node_index).InnerText
                    drv_customer.Item("Name") = xml_clienti_descr_node_list.Item(current_node_index).InnerText
                    drv_customer.Item("Address") = xml_clienti_indiriz_node_list.Item(current_node_index).InnerText
                    drv_customer.Item("City") = xml_clienti_citta_node_list.Item(current_node_index).InnerText
                    drv_customer.Item("Iva") = xml_clienti_iva_node_list.Item(current_node_index).InnerText
                End If
            Next

            ' Reached only after all 999 positions succeed, so OK tells the caller the rows now
            ' hold the archive.
            xml_text_reader.Close()

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch
            xml_text_reader.Close()
            MsgBox("Impossibile aprire il file  " & Chr(34) & xml_file_path & Chr(34) & " .  Verificare che il file non sia in uso da un'altra applicazione .     ", MsgBoxStyle.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Try

    End Sub

End Class
