' Reads a public instance field by name and converts it to Double; a Nothing object returns
' Nothing.
Imports System.Reflection
Public Class ReflectionFunctions

    Public Shared Function GetDouble(ByVal fieldName As String, ByRef obj As Object) As Object
        If obj Is Nothing Then
            Return Nothing
        End If

        Return CDbl(obj.GetType().GetField(fieldName).GetValue(obj))
    End Function
End Class
