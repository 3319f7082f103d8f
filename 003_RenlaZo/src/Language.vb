''' <summary>
''' Stores one LANGUAGE row: LG_VAL_1 to LG_VAL_11 fill Word(0) to Word(10), and Word(11) stays
''' empty. Null columns leave their slot Nothing, and an error keeps the slots already filled.
''' </summary>
Public Class Language
    Public Word(11) As String

    Public Sub New(ByVal reader As System.Data.OleDb.OleDbDataReader)
        If reader Is Nothing Then Return
        Try
            Dim NewWord As Object
            For i As Integer = 1 To 11
                NewWord = reader("LG_VAL_" & i.ToString)
                If Not NewWord Is Nothing And Not TypeOf (NewWord) Is System.DBNull Then
                    Word(i - 1) = NewWord
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
