Imports System.IO

''' <summary>
''' The error paths and Jet behaviour of the OleDb stand-in that the jobs rely on. Each test writes
''' its own X.sql in the test's folder (where the stand-in looks) under a unique name and deletes
''' X.sql and X.mdb afterwards. The stand-in's types are reached late-bound through the program's
''' assembly, since System.Data also names System.Data.OleDb types here.
''' </summary>
Public Class OleDbStandInTests
    Implements IDisposable

    Private ReadOnly _name As String = "OleDbStandIn_" & Guid.NewGuid().ToString("N")
    Private ReadOnly _connection As Object

    Public Sub New()
        File.WriteAllText(PathOf(".sql"),
            "CREATE TABLE IMBALLI (TIPO TEXT COLLATE NOCASE, CODICE TEXT COLLATE NOCASE, POLI INTEGER, MASSA REAL, NOTE TEXT);" & vbLf &
            "INSERT INTO IMBALLI VALUES ('A***', 'X1', 4, 20.25, 'b');" & vbLf &
            "INSERT INTO IMBALLI VALUES ('AB**', 'X1', 4, 12.5, NULL);" & vbLf &
            "INSERT INTO IMBALLI VALUES ('A**D', 'X1', 4, 30, 'c');" & vbLf &
            "INSERT INTO IMBALLI VALUES ('AB**', 'X2', 6, 1, 'd');" & vbLf)
        ' The program's own form of connection string: startup folder, "\" and the file name.
        _connection = StandIn("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & _name & ".mdb")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _connection.Close()
        File.Delete(PathOf(".mdb"))
        File.Delete(PathOf(".sql"))
    End Sub

    Private Function PathOf(ByVal extension As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, _name & extension)
    End Function

    Private Shared Function StandIn(ByVal typeName As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(Database).Assembly.GetType("System.Data.OleDb." & typeName, True), args)
    End Function

    <Fact>
    Public Sub MissingMdbIsCreatedFromItsScript_AndAJetQueryWithSwitchAndParametersRuns()
        Assert.False(File.Exists(PathOf(".mdb")))
        _connection.Open()
        Assert.True(File.Exists(PathOf(".mdb")))

        ' As CERCA_DATI asks IMBALLI: "?" bound by position, TIPO ranked by Jet's switch().
        Dim command As Object = StandIn("OleDbCommand", "SELECT * FROM IMBALLI WHERE CODICE=? AND POLI=? ORDER BY  switch(TIPO LIKE '%***', 3, TIPO LIKE '%%**', 1, '1', 2), CODICE ", _connection)
        command.Parameters.AddWithValue("@CODICE", "X1")
        command.Parameters.AddWithValue("@POLI", "4")
        Dim reader As Object = command.ExecuteReader()
        Assert.True(reader.HasRows)
        Assert.True(reader.Read())
        Assert.Equal("AB**", reader("TIPO"))
        Assert.Equal(12.5, reader("MASSA"))
        Assert.Equal(4, reader("POLI"))
        Assert.IsType(Of DBNull)(reader("NOTE"))
        Assert.True(reader.Read())
        Assert.Equal("A**D", reader("TIPO"))
        Assert.True(reader.Read())
        Assert.Equal("A***", reader("TIPO"))
        Assert.False(reader.Read())
        reader.Close()
    End Sub

    <Fact>
    Public Sub Reader_UnknownColumnAndPastTheEnd_ThrowAsOleDbDoes()
        _connection.Open()
        Dim reader As Object = StandIn("OleDbCommand", "SELECT * FROM IMBALLI WHERE CODICE='X2'", _connection).ExecuteReader()
        Assert.True(reader.Read())
        ' The K1/K2 lookups fall back to interpolation on this exception.
        Assert.Throws(Of IndexOutOfRangeException)(Function() reader("-3"))
        Assert.False(reader.Read())
        Assert.Throws(Of InvalidOperationException)(Function() reader("TIPO"))
        reader.Close()
    End Sub

End Class
