Module SharedFunctions

    ''' <summary>
    ''' The forms are drawn for 96 DPI. At a larger DPI a font of the same point size takes more
    ''' pixels while the controls keep their size, so every font is scaled by 96 / DPI. At 96 DPI
    ''' nothing changes. Called after InitializeComponent, since the controls exist only then.
    ''' </summary>
    Public Sub ConvertTextSize(ByVal controls As Control.ControlCollection)
        Dim factor As Single
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            factor = 96.0F / g.DpiX
        End Using
        If factor = 1.0F Then Exit Sub
        ConvertTextSize(controls, factor, False)
    End Sub

    ''' <summary>
    ''' A child that takes its font from a parent scaled here is skipped, so no font is scaled
    ''' twice.
    ''' </summary>
    Private Sub ConvertTextSize(ByVal controls As Control.ControlCollection, ByVal factor As Single, ByVal parentScaled As Boolean)
        For Each ctl As Control In controls
            If Not (parentScaled AndAlso ctl.Font Is ctl.Parent.Font) Then
                ctl.Font = New Font(ctl.Font.FontFamily, ctl.Font.Size * factor, ctl.Font.Style, ctl.Font.Unit, ctl.Font.GdiCharSet)
            End If
            ConvertTextSize(ctl.Controls, factor, True)
        Next
    End Sub

End Module
