' Each function reads one named column from the current row of an OleDb reader and converts it to
' String, Integer or Double. It returns Nothing instead of raising when the value is DBNull, the
' column is missing or the conversion fails.
Imports System.Data.OleDb
Public Class DbDataFunctions

    Public Shared Function GetString(ByVal fieldName As String, ByRef reader As OleDbDataReader) As Object

        Dim Data As Object = Nothing

        Try
            Dim ReadData As Object = reader(fieldName)
            If ReadData IsNot Nothing And Not TypeOf ReadData Is DBNull Then
                Data = CStr(ReadData)
            End If

        Catch ex As Exception

        End Try

        Return Data


    End Function

    Public Shared Function GetInt(ByVal fieldName As String, ByRef reader As OleDbDataReader) As Object

        Dim Data As Object = Nothing

        Try
            Dim ReadData As Object = reader(fieldName)
            If ReadData IsNot Nothing And Not TypeOf ReadData Is DBNull Then
                ' CInt rounds to the nearest integer with halves going to even, so 2.5 becomes 2
                ' and 3.5 becomes 4.
                Data = CInt(ReadData)
            End If

        Catch ex As Exception

        End Try

        Return Data


    End Function


    Public Shared Function GetDouble(ByVal fieldName As String, ByRef reader As OleDbDataReader) As Object

        Dim Data As Object = Nothing

        Try
            Dim ReadData As Object = reader(fieldName)
            If ReadData IsNot Nothing And Not TypeOf ReadData Is DBNull Then
                Data = CDbl(ReadData)
            End If

        Catch ex As Exception

        End Try

        Return Data


    End Function
End Class
