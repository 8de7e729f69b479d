' Attaches an empty handler to the application's Startup event, so startup adds no extra work.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        End Sub

    End Class

End Namespace
