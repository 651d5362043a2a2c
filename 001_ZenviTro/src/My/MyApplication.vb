' Sets the UI culture to Spanish as the application starts.
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Only resource lookup changes; number and date formatting keep the current culture.
            My.Application.ChangeUICulture("es")
        End Sub
    End Class
End Namespace
