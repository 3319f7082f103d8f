Namespace My

Partial Friend Class MyApplication

    ''' <summary>
    ''' The splash runs the licence check and the update check before the main form is made; the
    ''' start goes no further unless it ended normally.
    ''' </summary>
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        VersionInfo.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        Dim splash As New frmLoadingAndUpdate
        splash.ShowDialog()
        e.Cancel = Not splash.StartMainForm
    End Sub
End Class
End Namespace
