' Splash form that checks registration when it loads. Depending on the active version, it then
' runs the update check and configuration either on a worker thread or inline, while a timer
' animates the progress bar. The worker signals that it has finished by clearing
' UpdatingThreadRunning. The next timer tick sees this, stops the timer, sets StartMainForm and
' closes the form, so the caller reads StartMainForm once the form has closed. If a newer version
' is downloaded, the process exits instead.
Imports System.Threading
Imports UpdateProject
Imports RegistrationControl

Public Class frmLoadingAndUpdate
    ''' <summary>
    ''' The update thread clears this flag when it finishes, and the UI timer polls it on every
    ''' tick.
    ''' </summary>
    Private UpdatingThreadRunning As Boolean = True
    Public StartMainForm As Boolean = False


    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr.Tick
        If UpdatingThreadRunning Then
            ' The bar wraps around instead of overflowing. With Minimum 0, Maximum 100, Step 10
            ' and Value 95, the sum 105 exceeds 100, so Value resets to 0.
            If progressBar.Value + progressBar.Step > progressBar.Maximum Then
                progressBar.Value = progressBar.Minimum
            Else
                progressBar.Value = progressBar.Value + progressBar.Step
            End If
        Else
            tmr.Stop()
            StartMainForm = True
            Me.Close()
        End If
    End Sub

    Public Sub CheckForUpdates()
        If UpdateProject.Update.AvailableUpdates("GALVENOR", VersionInfo.Password, "Renlazo", VersionInfo.Version, "", GlobalVars.regCtl.GetProxy) Then
            If UpdateProject.Update.DownloadLastVersion("GALVENOR", VersionInfo.Password, "Renlazo", VersionInfo.Version, "", "English", GlobalVars.regCtl.GetProxy) Then
                ' CheckForUpdates runs on the worker thread, so closing the form is marshalled to
                ' the UI thread with Invoke. Environment.Exit then ends the process, and
                ' GetConfiguration is never reached.
                Me.Invoke(New MethodInvoker(AddressOf Me.Close))
                Environment.Exit(0)
            End If
        End If
        GetConfiguration()
        UpdatingThreadRunning = False
    End Sub

    Private Sub CheckRegistrationState()
        If Not GlobalVars.regCtl.IsRegistered Then
            Dim newFrmRegister As New frmRegister
            newFrmRegister.ShowDialog()
            If Not GlobalVars.regCtl.IsRegistered() Then
                Application.Exit()
                Environment.Exit(-1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The registration check is repeated before regCtl.Init. If the user is still unregistered
    ''' after the dialog closes, the process exits with code -1, so Init only runs once registered.
    ''' </summary>
    Private Sub GetConfiguration()
        If Not GlobalVars.regCtl.IsRegistered Then
            Dim newFrmRegister As New frmRegister
            newFrmRegister.ShowDialog()
            If Not GlobalVars.regCtl.IsRegistered() Then
                Application.Exit()
                Environment.Exit(-1)
            End If
        End If
        GlobalVars.regCtl.Init()
    End Sub

    Private Sub frmLoadingAndUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckRegistrationState()
        ' Both Belnotor versions skip the online update and configure synchronously on the UI
        ' thread. Because the flag is already false, the first timer tick closes the form.
        If GlobalVars.ActiveVersion <> GlobalVars.VersionType.BelnotorNoPrices And GlobalVars.ActiveVersion <> GlobalVars.VersionType.BelnotorPrices Then
            Dim updateThread As New Threading.Thread(New ThreadStart(AddressOf CheckForUpdates))
            updateThread.Start()
        Else
            GetConfiguration()
            UpdatingThreadRunning = False
        End If
        tmr.Start()
    End Sub

End Class
