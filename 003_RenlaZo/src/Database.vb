' Maps each data type to an Access database file in the application's startup folder and holds the
' shared connections to those files. Init loads the language data first. It then takes brine,
' condenser, dry and unit in turn, opening that type's database and running the per-type Init of
' the fan, coil, pack and AN_D_COSTO functions. InitDB separately opens the configuration and
' cold-room databases. GetSingleDBConnection hands out the four type connections, and Close shuts
' down all six.
Imports RenlaZo.Definitions
Imports System.Data.OleDb

Public Class Database


    ''' <summary>
    ''' Any value other than BRINE, DRY or CONDENSER falls through to Unit.mdb. The name is returned
    ''' as Object and becomes a String when passed to OpenDBWithPassword.
    ''' </summary>
    Public Shared Function DbFromType(ByVal dataType As DATA_TYPE) As Object

        If dataType = DATA_TYPE.BRINE Then
            Return "Brine.mdb"
        ElseIf dataType = DATA_TYPE.DRY Then
            Return "Dry.mdb"
        ElseIf dataType = DATA_TYPE.CONDENSER Then
            Return "Condensers.mdb"
        Else
            Return "Unit.mdb"
        End If
    End Function

    Public Shared Sub Close()


        ' Each connection is closed in its own Try, so one that is Nothing or fails to close does
        ' not stop the rest. If Close throws, that field keeps its old value.
        Try
            DryDBConnection.Close()
            DryDBConnection = Nothing
        Catch ex As Exception

        End Try

        Try
            BrineDBConnection.Close()
            BrineDBConnection = Nothing
        Catch ex As Exception

        End Try
        Try
            CondenserDBConnection.Close()
            CondenserDBConnection = Nothing
        Catch ex As Exception

        End Try
        Try
            UnitDBConnection.Close()
            UnitDBConnection = Nothing
        Catch ex As Exception

        End Try
        Try
            ConfDBConnection.Close()
            ConfDBConnection = Nothing
        Catch ex As Exception

        End Try
        Try
            DimDBConnection.Close()
            DimDBConnection = Nothing
        Catch ex As Exception

        End Try

    End Sub

    Private Shared Function OpenDBWithPassword(ByVal DBName As String) As OleDbConnection

        ' The path is built from the startup folder, so CONDENSER gives
        ' StartupPath\Condensers.mdb. Open throws if the file cannot be opened, and the error
        ' reaches the caller of Init.
        Dim DBConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & "\" & DBName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        DBConnection.Open()

        Return DBConnection

    End Function

    Public Shared Sub InitDB()

        ' Each connection is opened only while it is still Nothing, so repeated calls keep the
        ' existing connections.
        If ConfDBConnection Is Nothing Then
            ConfDBConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & "\Conf.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
            ConfDBConnection.Open()
        End If
        If DimDBConnection Is Nothing Then
            DimDBConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & "\ColdRoom.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
            DimDBConnection.Open()
        End If

    End Sub

    Private Shared Sub InitSingleDB(ByVal dataType As DATA_TYPE)
        If dataType = DATA_TYPE.DRY Then
            DryDBConnection = OpenDBWithPassword(DbFromType(dataType))
        ElseIf dataType = DATA_TYPE.CONDENSER Then
            CondenserDBConnection = OpenDBWithPassword(DbFromType(dataType))
        ElseIf dataType = DATA_TYPE.BRINE Then
            BrineDBConnection = OpenDBWithPassword(DbFromType(dataType))
        ElseIf dataType = DATA_TYPE.UNIT Then
            UnitDBConnection = OpenDBWithPassword(DbFromType(dataType))
        End If
    End Sub

    Public Shared Function GetSingleDBConnection(ByVal dataType As DATA_TYPE) As OleDbConnection
        ' Stays Nothing for a type other than the four, or for one whose database has not been
        ' opened yet.
        Dim ReturnConnection As OleDbConnection = Nothing

        If dataType = DATA_TYPE.DRY Then
            ReturnConnection = DryDBConnection
        ElseIf dataType = DATA_TYPE.CONDENSER Then
            ReturnConnection = CondenserDBConnection
        ElseIf dataType = DATA_TYPE.BRINE Then
            ReturnConnection = BrineDBConnection
        ElseIf dataType = DATA_TYPE.UNIT Then
            ReturnConnection = UnitDBConnection
        End If
        Return ReturnConnection
    End Function


    Private Shared Sub InitType(ByVal dataType As DATA_TYPE)

        ' The type's connection is opened before the per-type Init calls run.
        InitSingleDB(dataType)

        FanFunctions.Init(dataType)
        CoilFunctions.Init(dataType)
        PackFunctions.Init(dataType)

        AN_D_COSTOFunctions.Init(dataType)

    End Sub

    Public Shared Sub Init()


        LanguageFunctions.Init()

        InitType(DATA_TYPE.BRINE) 'brine
        InitType(DATA_TYPE.CONDENSER) 'condenser
        InitType(DATA_TYPE.DRY) 'dry
        InitType(DATA_TYPE.UNIT) 'unit

    End Sub

End Class
