' Stands in for System.Data.OleDb's OleDbDataReader (Mono has no OleDb), handing on to SQLite
' through Mono.Data.Sqlite. Like OleDb over Jet: an unknown column throws
' IndexOutOfRangeException, reading when not on a row throws InvalidOperationException, REAL comes
' back as Double, INTEGER as Integer, NULL as DBNull.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader

        Private ReadOnly _reader As SqliteDataReader
        Private _onRow As Boolean

        Friend Sub New(ByVal reader As SqliteDataReader)
            _reader = reader
        End Sub

        Public Function Read() As Boolean
            _onRow = _reader.Read()
            Return _onRow
        End Function

        Public Sub Close()
            _onRow = False
            _reader.Close()
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return _reader.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Public Function GetName(ByVal ordinal As Integer) As String
            If ordinal < 0 OrElse ordinal >= _reader.FieldCount Then Throw New IndexOutOfRangeException(ordinal.ToString())
            Return _reader.GetName(ordinal)
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                ' SQLite's GetOrdinal ignores case, as Jet does, and answers -1 for an unknown name.
                Dim ordinal As Integer = _reader.GetOrdinal(name)
                If ordinal < 0 Then Throw New IndexOutOfRangeException(name)
                Return Item(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                If ordinal < 0 OrElse ordinal >= _reader.FieldCount Then Throw New IndexOutOfRangeException(ordinal.ToString())
                If Not _onRow Then Throw New InvalidOperationException("No data exists for the row/column.")
                Dim value As Object = _reader.GetValue(ordinal)
                If TypeOf value Is Single Then Return _reader.GetDouble(ordinal)
                If TypeOf value Is Long AndAlso CLng(value) >= Integer.MinValue AndAlso CLng(value) <= Integer.MaxValue Then Return CInt(value)
                Return value
            End Get
        End Property

    End Class

End Namespace
