''' <summary>
''' Holds identity strings; only Version and Password are Shared fields that can be reassigned at
''' runtime, unlike the constants.
''' </summary>
Public Class VersionInfo

    Public Const Software As String = "Renlazo"

    Public Shared Version As String = ""

    Public Shared Password As String = ""

    Public Const Serial As String = ""

    Public Const Username As String = "DEMOUSER"

End Class
