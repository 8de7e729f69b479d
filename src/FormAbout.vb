''' <summary>
''' Fills an about box from the assembly's information attributes when it loads, closes on the OK
''' button, and opens a web page in the default browser from its link label.
''' </summary>
Public NotInheritable Class FormAbout

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sTitle As String
        ' Visualizza le informazioni sul nome e la versione dell'applicazione
        ' nell'elemento di controllo etichetta.

        If (My.Application.Info.Title <> "") Then
            sTitle = My.Application.Info.Title
        Else
            sTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Informazioni su {0}", sTitle)
        ' Inizializza tutto il testo visualizzato nella finestra di dialogo Informazioni su.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' Version is the assembly version in its four-part form, for example 1.2.0.0.
        Me.LabelVersion.Text = String.Format("Versione {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelBoxDescription.Text = "Descrizione:" & vbCrLf & vbCrLf & My.Application.Info.Description

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the address to the shell, which opens it in the default browser; a
        ' failure there is not caught here.
        System.Diagnostics.Process.Start("http://www.vendor-site.example/prodotti.asp?IDcat=7")
    End Sub

End Class
