''' <summary>
''' Hosts the shared GlobalVars.regCtl control at the client origin, sizes the form to fit it, and
''' closes itself when the control reports a successful registration through its callback.
''' </summary>
Public Class frmRegister

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GlobalVars.regCtl.Left = 0
        GlobalVars.regCtl.Top = 0
        ' Half the horizontal frame width, reused below as an estimate of the bottom border.
        Dim narrowWidth As Double = (Me.Width - Me.ClientSize.Width) / 2
        Me.Width = GlobalVars.regCtl.Width + 2 * narrowWidth
        Me.Height = GlobalVars.regCtl.Height + (Me.Height - Me.ClientSize.Height) + 2 * narrowWidth
        Me.Controls.Add(GlobalVars.regCtl)
        GlobalVars.regCtl.softwareRegisteredCallbackVar = New RegistrationControl.RegistrationControl.SoftwareRegisteredCallback(AddressOf RegisteredCallback)
    End Sub

    Public Sub RegisteredCallback()
        Me.Close()
    End Sub
End Class
