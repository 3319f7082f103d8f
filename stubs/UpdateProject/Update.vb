' Stand-in for the update service (UpdateProject.Update). There is no update server: the newest
' version is whatever the setting UPDATEPROJECT_LATEST_VERSION (an environment variable) names,
' and there is nothing to download.
Namespace UpdateProject
    Public Class Update

        Public Const LatestVersionSetting As String = "UPDATEPROJECT_LATEST_VERSION"

        ''' <summary>
        ''' True when the setting names a version newer than currentVersion; no setting, no update.
        ''' </summary>
        Public Shared Function AvailableUpdates(ByVal company As String, ByVal password As String, ByVal software As String, ByVal currentVersion As String, ByVal extra As String, ByVal proxy As System.Net.WebProxy) As Boolean
            Dim latest As Version = Nothing
            Dim current As Version = Nothing
            If Not Version.TryParse(Environment.GetEnvironmentVariable(LatestVersionSetting), latest) Then Return False
            If Not Version.TryParse(currentVersion, current) Then Return True
            Return latest > current
        End Function

        ''' <summary>
        ''' No server to download from: always False, so the program goes on with its own version.
        ''' </summary>
        Public Shared Function DownloadLastVersion(ByVal company As String, ByVal password As String, ByVal software As String, ByVal currentVersion As String, ByVal extra As String, ByVal language As String, ByVal proxy As System.Net.WebProxy) As Boolean
            Return False
        End Function

    End Class
End Namespace
