' Stands in for System.Data.OleDb's OleDbConnection (Mono has no OleDb), handing on to SQLite
' through Mono.Data.Sqlite. The Data Source's file name (after the last \ or /) is taken in the
' executable's folder; the password is ignored. A missing X.mdb is created, as a SQLite database,
' from the X.sql script beside it.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly _path As String

        Public Sub New(ByVal connectionString As String)
            Dim dataSource As String = ""
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso String.Equals(pair(0).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    dataSource = pair(1).Trim()
                End If
            Next
            Dim fileName As String = dataSource.Substring(dataSource.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            _path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName)
            Inner = New SqliteConnection("Data Source=" & _path & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Dim script As String = IO.Path.ChangeExtension(_path, ".sql")
            If Not IO.File.Exists(_path) AndAlso IO.File.Exists(script) Then
                ' Built under a temporary name, so a failed script leaves no half-made database.
                Dim building As String = _path & ".tmp"
                IO.File.Delete(building)
                Using create As New SqliteConnection("Data Source=" & building)
                    create.Open()
                    Using command As New SqliteCommand("PRAGMA synchronous=OFF; PRAGMA journal_mode=MEMORY;" & vbLf & IO.File.ReadAllText(script), create)
                        command.ExecuteNonQuery()
                    End Using
                End Using
                IO.File.Move(building, _path)
            End If
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Jet's switch(condition1, value1, condition2, value2, ...): the value after the first true
    ''' condition, Null when none is true. Mono.Data.Sqlite registers it on every connection it opens.
    ''' </summary>
    <SqliteFunction(Name:="switch", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class JetSwitchFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            For i As Integer = 0 To args.Length - 2 Step 2
                Dim value As Double
                If args(i) IsNot Nothing AndAlso Not TypeOf args(i) Is DBNull AndAlso Double.TryParse(args(i).ToString(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) AndAlso value <> 0 Then
                    Return args(i + 1)
                End If
            Next
            Return DBNull.Value
        End Function

    End Class

End Namespace
