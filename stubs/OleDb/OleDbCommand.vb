' Stands in for System.Data.OleDb's OleDbCommand (Mono has no OleDb), handing on to SQLite
' through Mono.Data.Sqlite. Like OleDb, "?" parameters are bound by position: the names given to
' AddWithValue are not used.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Private ReadOnly _command As SqliteCommand

        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            _command = New SqliteCommand(cmdText)
            If connection IsNot Nothing Then _command.Connection = connection.Inner
            Parameters = New OleDbParameterCollection(_command)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(_command.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return _command.ExecuteNonQuery()
        End Function

    End Class

    Public Class OleDbParameterCollection

        Private ReadOnly _command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            _command = command
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            ' SQLite binds unnamed parameters to the "?" in the order they are added.
            Dim parameter As New SqliteParameter()
            parameter.Value = value
            _command.Parameters.Add(parameter)
        End Sub

    End Class

End Namespace
