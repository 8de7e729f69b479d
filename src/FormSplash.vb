''' <summary>
''' Loads CustomerLogo.png from the application folder into the customer panel; if an image ends up
''' set, the customer and product logo panels trade places, otherwise the customer panel is hidden.
''' </summary>
Public NotInheritable Class FormSplash

    Private Sub SplashScreenIxdezo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Controllo presenza del logo del cliente 
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "CustomerLogo.png") Then
            ' If the file exists but can't be loaded as an image, the error is swallowed and the
            ' background image stays as it was.
            Try
                PnlLogoCustomer.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "\" & "CustomerLogo.png")
            Catch
                ' No Logo
            End Try
        End If
        If Not PnlLogoCustomer.BackgroundImage Is Nothing Then
            ' Swap dei panelli
            Dim ptTemp As Point = PnlLogoCustomer.Location
            ' Swaps the two panels' positions through ptTemp.
            PnlLogoCustomer.Location = PnlLogoIxdezo.Location
            PnlLogoIxdezo.Location = ptTemp
        Else
            PnlLogoCustomer.Visible = False
        End If
    End Sub

End Class
