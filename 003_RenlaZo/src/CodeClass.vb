''' <summary>
''' Holds an original string together with a derived string, both public and set by the constructor.
''' </summary>
Public Class CodeClass
    Public OriginalString As String = Nothing
    Public DerivedString As String = Nothing
    Sub New(ByVal OriginalString As String, ByVal DerivedString As String)
        Me.OriginalString = OriginalString
        Me.DerivedString = DerivedString
    End Sub
End Class
