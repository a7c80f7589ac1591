Namespace My

    ' The command line of the first start, and through StartupNextInstance that of a later start,
    ' goes to the main form.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            My.Forms.MainForm.NewArgs(e.CommandLine)
        End Sub

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            My.Forms.MainForm.NewArgs(e.CommandLine)
        End Sub
    End Class
End Namespace
