' Loads the rows of the GAMBE table into Gambe objects and caches them in one shared list per data
' type (DRY or CONDENSER). GetList fills a cache on first use by calling Init. It then returns a
' new list that holds the same cached objects. Init relies on the connection that
' Database.GetSingleDBConnection gives for that type.
Imports System.Collections.Generic

Public Class Gambe
    Public TIPO As String
    Public N_GAMBE_ANG As Integer
    Public N_GAMBE_CEN As Integer
    Public N_ASSI As Integer
    Public CI As Double
    Public LISTINO As Integer

    ''' <summary>
    ''' With a Nothing reader every field keeps its default value: TIPO stays Nothing and the
    ''' numbers stay zero.
    ''' </summary>
    Public Sub New(ByVal reader As System.Data.OleDb.OleDbDataReader)
        ' precaricati i dati che interessano
        If reader Is Nothing Then Return

        TIPO = DbDataFunctions.GetString("TIPO", reader)
        N_GAMBE_ANG = DbDataFunctions.GetInt("N_GAMBE_ANG", reader)
        N_GAMBE_CEN = DbDataFunctions.GetInt("N_GAMBE_CEN", reader)
        N_ASSI = DbDataFunctions.GetInt("N_ASSI", reader)
        CI = DbDataFunctions.GetDouble("CI", reader)
        LISTINO = DbDataFunctions.GetInt("LISTINO", reader)
    End Sub
End Class

Public Class GambeFunctions
    Private Shared listDry As List(Of Gambe) = Nothing
    Private Shared listCondensers As List(Of Gambe) = Nothing

    ''' <summary>
    ''' Types other than DRY and CONDENSER load nothing. A failed load sets the list back to Nothing,
    ''' so the next GetList loads it again. Errors are swallowed.
    ''' </summary>
    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
        Try
            ' A fresh list is assigned before the query, so a reload replaces earlier rows instead
            ' of adding to them.
            If dataType = Definitions.DATA_TYPE.DRY Then
                listDry = New List(Of Gambe)
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                listCondensers = New List(Of Gambe)
            Else
                Return
            End If

            Dim command As System.Data.OleDb.OleDbCommand
            command = New System.Data.OleDb.OleDbCommand("SELECT * FROM GAMBE ORDER BY TIPO,N_GAMBE_CEN", Database.GetSingleDBConnection(dataType))

            Dim reader As System.Data.OleDb.OleDbDataReader
            reader = command.ExecuteReader()

            ' Each row becomes one Gambe. The ORDER BY keeps the cache sorted by TIPO, then by
            ' N_GAMBE_CEN within each TIPO.
            While reader.Read()
                If dataType = Definitions.DATA_TYPE.DRY Then
                    listDry.Add(New Gambe(reader))
                ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                    listCondensers.Add(New Gambe(reader))
                End If
            End While
            reader.Close()
            reader = Nothing

            command = Nothing
        Catch ex As Exception
            If dataType = Definitions.DATA_TYPE.DRY Then listDry = Nothing
            If dataType = Definitions.DATA_TYPE.CONDENSER Then listCondensers = Nothing
        End Try
    End Sub

    Public Shared Function GetList(ByVal dataType As Definitions.DATA_TYPE) As List(Of Gambe)
        ' This list is returned on every path, never Nothing. An unsupported type gives an empty
        ' list. A cache left Nothing by a failed Init also gives an empty list, because the For
        ' Each throws and the error is caught.
        Dim outList = New List(Of Gambe)

        Try
            Dim item As Gambe
            Dim list As List(Of Gambe) = Nothing
            If dataType = Definitions.DATA_TYPE.DRY Then
                If listDry Is Nothing Then Init(dataType)
                ' The items are the cached objects themselves, so changing a field on one changes
                ' it for every caller.
                For Each item In listDry
                    outList.Add(item)
                Next
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                If listCondensers Is Nothing Then Init(dataType)
                For Each item In listCondensers
                    outList.Add(item)
                Next
            End If
        Catch ex As Exception
        End Try

        Return outList
    End Function

End Class
