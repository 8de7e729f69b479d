Imports System.ComponentModel

''' <summary>
''' Tests of converting an old XML archive and of the about and summary boxes, each run through
''' Ui.Run.
''' </summary>
Public Class OtherTests

    <Fact>
    Public Sub OldXmlArchiveBecomesANewWpanArchive()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   ' The private fileSaved flag is set to True through Ui.Set before the
                   ' conversion loads a new archive into the window.
                   Ui.Set(f, "fileSaved", True)
                   Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                   Dim xml As String = IO.Path.Combine(folder, "vecchio.xml")
                   ' Each article has twelve ingredient fields, ingred01 to ingred12. The first
                   ' and third hold text and the second is empty. Enumerable.Range(4, 9) adds the
                   ' empty ones from 04 to 12.
                   Dim article As String = "<articoli><ucc>1</ucc><codice>A1</codice><descr>Mele</descr><prezzo>2,5</prezzo><tara>0,01</tara><stag>3</stag><scad>10</scad><codEan>123</codEan><formStp>2</formStp>" &
                       "<ingred01>uno</ingred01><ingred02></ingred02><ingred03>tre</ingred03>" & String.Concat(Enumerable.Range(4, 9).Select(Function(i) String.Format("<ingred{0:00}></ingred{0:00}>", i))) & "</articoli>"
                   Dim customer As String = "<clienti><ucc>1</ucc><codice>C1</codice><descr>Rossi</descr><indiriz>Via Roma</indiriz><citta>Milano</citta><iva>IT1</iva></clienti>"
                   ' A whole barcode in the second product, and more customers than products.
                   IO.File.WriteAllText(xml, "<archivio>" & article & article.Replace(">123<", ">8001234567890<") & customer & customer & customer.Replace("Milano", "Torino") & "</archivio>")
                   Dim target As String = IO.Path.Combine(folder, "vecchio.odcw")
                   ' The handlers nest in the order the dialogs open. The options dialog registers
                   ' the open-file handler before clicking Convert, and that handler registers the
                   ' save handler before closing. Each handler is therefore in place when its
                   ' dialog appears.
                   Ui.OnDialog(Of PC_ARC.FormOpzioni)(Sub(d)
                                                          ' The file dialogs answer as the user picking the file.
                                                          Ui.OnDialog(Of Form)(Sub(fd)
                                                                                   d.OpenFileXmlDialog.FileName = xml
                                                                                   ' FileOk is called directly with the chosen name, as
                                                                                   ' the dialog itself would raise it, and the dialog
                                                                                   ' form is then closed.
                                                                                   Ui.Call(d, "OpenFileXmlDialog_FileOk", d.OpenFileXmlDialog, New CancelEventArgs())
                                                                                   fd.Close()
                                                                                   Ui.OnDialog(Of Form)(Sub(sd)
                                                                                                            ' The save dialog proposes the XML file's name with
                                                                                                            ' the .odcw extension.
                                                                                                            Assert.Equal("vecchio.odcw", f.SaveFileDialog.FileName)
                                                                                                            f.SaveFileDialog.FileName = target
                                                                                                            Ui.Call(f, "SaveFileDialog_FileOk", f.SaveFileDialog, New CancelEventArgs())
                                                                                                            sd.Close()
                                                                                                        End Sub, "DialogForm")
                                                                               End Sub, "DialogForm")
                                                          d.BtnConvert.PerformClick()
                                                      End Sub)
                   ' Clicking the options menu opens FormOpzioni and so starts the whole chain.
                   f.OptionsMenuStrip.PerformClick()
                   Assert.Contains("vecchio", f.Text)
                   Dim p = DeviceTests.Row(f.ProductsBindingSource, 0)
                   ' Values are compared as strings. Prezzo 2,5 and tara 0,01 keep their comma;
                   ' stag becomes UnitWeight, scad Expiry and formStp PrintFormat. The ingredients
                   ' join with Chr(12): the empty second one stays as an empty piece, and the
                   ' empty ones from 04 on are dropped.
                   Assert.Equal({"A1", "Mele", "2,5", "0,01", "3", "10", "123", "2", "uno" & Chr(12) & Chr(12) & "tre"},
                                {p("Code"), p("Name"), p("Price"), p("Tare"), p("UnitWeight"), p("Expiry"), p("Ean"), p("PrintFormat"), p("Descriptions")}.Select(Function(v) v.ToString()))
                   Assert.Equal("Milano", DeviceTests.Row(f.CustomersBindingSource, 0)("City"))
                   Assert.Contains("Rossi", IO.File.ReadAllText(target))
                   p = DeviceTests.Row(f.ProductsBindingSource, 1)
                   ' The 13-digit barcode of the second article is stored as Ean 0, while its
                   ' ingredients convert as the first article's do.
                   Assert.Equal({"0", "uno" & Chr(12) & Chr(12) & "tre"}, {p("Ean").ToString(), p("Descriptions")})
                   ' All three customers are converted, although there are more of them than
                   ' products.
                   Assert.Equal({"Milano", "Torino"}, {DeviceTests.Row(f.CustomersBindingSource, 1)("City"), DeviceTests.Row(f.CustomersBindingSource, 2)("City")})
                   ' An entry that lacks a field is reported, not taken as converted.
                   IO.File.WriteAllText(xml, "<archivio>" & article.Replace("<descr>Mele</descr>", "") & "</archivio>")
                   Dim options As New PC_ARC.FormOpzioni()
                   options.OpenFileXmlDialog.FileName = xml
                   ' The Ok is queued for the error message raised while the file is opened. The
                   ' dialog's result then stays Cancel.
                   Ui.Answer(MsgBoxResult.Ok)
                   Ui.Call(options, "OpenFileXmlDialog_FileOk", options.OpenFileXmlDialog, New CancelEventArgs())
                   Assert.Equal(DialogResult.Cancel, options.DialogResult)
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Impossibile aprire il file"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysInformationAndSummaryItsMessage()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Dim texts As String() = Nothing
                   Ui.OnDialog(Of PC_ARC.FormAbout)(Sub(d)
                                                        ' The five texts are read inside the handler, before
                                                        ' OK closes the box.
                                                        texts = {d.Text, d.LabelProductName.Text, d.LabelVersion.Text, d.LabelCopyright.Text, d.LabelBoxDescription.Text}
                                                        d.OKButton.PerformClick()
                                                    End Sub)
                   f.AboutUsMenuStrip.PerformClick()
                   ' The dialog reads the entry assembly, which the program's build names PC ARC.
                   Dim program As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(PC_ARC.FormMain).Assembly)
                   ' The program assembly's own attributes are checked separately, since the box
                   ' itself shows the entry assembly's.
                   Assert.Equal({"PC ARC", "PC ARC", "2.0.0.0"}, {program.Title, program.ProductName, program.Version.ToString()})
                   Assert.StartsWith("Gestione dell'archivio", program.Description)
                   Dim entry As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(Reflection.Assembly.GetEntryAssembly())
                   ' Each label joins a fixed Italian prefix to the entry assembly's value. The
                   ' description follows "Descrizione:" and two line breaks.
                   Assert.Equal({"Informazioni su " & entry.Title, entry.ProductName, "Versione " & entry.Version.ToString(), entry.Copyright, "Descrizione:" & vbCrLf & vbCrLf & entry.Description}, texts)
                   ' The Ok is queued before the summary menu is clicked, so its message box is
                   ' answered.
                   Ui.Answer(MsgBoxResult.Ok)
                   f.SummaryMenuStrip.PerformClick()
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Sommario"))
               End Sub)
    End Sub

End Class
