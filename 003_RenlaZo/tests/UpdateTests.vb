Public Class UpdateTests

    ''' <summary>
    ''' While the main form runs, its update thread checks for a newer version (one is named here,
    ''' but there is nothing to download, so the program goes on); it ends when the form closes and
    ''' never keeps the process alive.
    ''' </summary>
    <Fact>
    Public Sub J22_UpdateCheckWhileMainFormRuns()
        Environment.SetEnvironmentVariable(UpdateProject.Update.LatestVersionSetting, "99.0")
        Try
            Dim form As MainForm = NewMainForm()
            Dim updates As Threading.Thread = Field(Of Threading.Thread)(form, "MyThread")
            Threading.Thread.Sleep(500)
            Assert.True(updates.IsAlive)
            Assert.True(updates.IsBackground)
            form.Close()
            Assert.True(updates.Join(5000))
        Finally
            Environment.SetEnvironmentVariable(UpdateProject.Update.LatestVersionSetting, Nothing)
        End Try
    End Sub

End Class
