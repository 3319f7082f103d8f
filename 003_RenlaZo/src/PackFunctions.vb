''' <summary>
''' One row of the PACCO table: the finned pack of a coil. Each field keeps its column's name.
''' Lengths are in mm; RANGHI is the number of tube rows and TUBI the tubes in each row.
''' </summary>
Public Class Pack
    Public CODICE As String
    Public LUNGHEZZA As Double
    Public ALTEZZA As Double
    Public RANGHI As Double
    Public TUBI As Double

    Public Sub New(ByVal reader As Data.OleDb.OleDbDataReader)
        ' With no reader, every field keeps its default: Nothing for the code and 0 for numbers.
        If reader Is Nothing Then Exit Sub
        CODICE = DbDataFunctions.GetString("CODICE", reader)
        LUNGHEZZA = DbDataFunctions.GetDouble("LUNGHEZZA", reader)
        ALTEZZA = DbDataFunctions.GetDouble("ALTEZZA", reader)
        RANGHI = DbDataFunctions.GetDouble("RANGHI", reader)
        TUBI = DbDataFunctions.GetDouble("TUBI", reader)
    End Sub
End Class

''' <summary>
''' Shared in-memory copy of the PACCO table, one list per data type. Only the brine and dry
''' coolers are rated by REcalc, so only their databases hold packs. GetData sees a type's packs
''' only after Init has run for it.
''' </summary>
Public Class PackFunctions
    Private Shared listBrinePacks As New List(Of Pack)
    Private Shared listDryPacks As New List(Of Pack)

    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
        Try
            ' Only the list being reloaded is cleared. Any other data type returns before the
            ' database is touched.
            If dataType = Definitions.DATA_TYPE.BRINE Then
                listBrinePacks.Clear()
            ElseIf dataType = Definitions.DATA_TYPE.DRY Then
                listDryPacks.Clear()
            Else
                Exit Sub
            End If

            Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM PACCO ORDER BY CODICE", Database.GetSingleDBConnection(dataType))
            Dim reader As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
            While reader.Read
                If dataType = Definitions.DATA_TYPE.BRINE Then
                    listBrinePacks.Add(New Pack(reader))
                Else
                    listDryPacks.Add(New Pack(reader))
                End If
            End While
            reader.Close()
            reader = Nothing
            cmd = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The first pack whose CODICE equals the code, in any case, or Nothing.
    ''' </summary>
    Public Shared Function GetData(ByVal dataType As Definitions.DATA_TYPE, ByVal codice As String) As Pack
        Dim toret As Pack = Nothing
        Try
            Dim list As List(Of Pack) = Nothing
            If dataType = Definitions.DATA_TYPE.BRINE Then
                list = listBrinePacks
            ElseIf dataType = Definitions.DATA_TYPE.DRY Then
                list = listDryPacks
            End If
            For Each item As Pack In list
                If item.CODICE IsNot Nothing AndAlso item.CODICE.Equals(codice, StringComparison.InvariantCultureIgnoreCase) Then
                    toret = item
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return toret
    End Function
End Class
