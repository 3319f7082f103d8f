' Keeps one shared in-memory list per data type, DRY and CONDENSER, loaded from table DATI. Init
' fills a list the first time any lookup finds that list still Nothing. Each lookup then filters
' the cached rows by obsolete mode through NotFiltered. It returns a new list, sorted or matched
' by GEO, or the first row matching a full key. Exceptions are swallowed, so callers get an empty
' list or Nothing instead of an error.
Imports System.Data.OleDb
Public Class DryCondenserDataFunctions

    Public Enum ORDER_TYPE
        PREZZO
        DIA_POLI
        SERIE_PUT_POT_W
    End Enum

    ''' <summary>
    ''' Nothing means not loaded, or the last load failed. The lists are shared by every caller and
    ''' are never reloaded once filled.
    ''' </summary>
    Private Shared listDry As List(Of DryCondenserData) = Nothing
    Private Shared listCondensers As List(Of DryCondenserData) = Nothing

    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE, ByVal Obsoleti As MainForm.OBSOLETI_MODE)

        Try

            ' The empty list is assigned before the query runs. If the load fails, the cache
            ' is set back to Nothing so that the next lookup loads it again.
            If dataType = Definitions.DATA_TYPE.DRY Then
                listDry = New List(Of DryCondenserData)
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                listCondensers = New List(Of DryCondenserData)
            Else
                ' Any other data type leaves both caches unchanged.
                Exit Sub
            End If

            Dim cmd As OleDbCommand
            Dim sql As String
            sql = "SELECT * FROM DATI"
            ' The clause from ObsoletiSQL sits between the table name and ORDER BY. It therefore
            ' limits which rows enter the cache at all.
            sql = sql & MainForm.ObsoletiSQL(Obsoleti, False, True)
            ' This ordering fixes the cache order. That order decides the order of GetListByGeo
            ' results, and which row GetBySerieDiaRigaColRrGeoPoliCfgTurbo returns when several
            ' rows match.
            sql = sql & " ORDER BY TIPO,SERIE,TURBO,DIA,RIGA,COL,RR,GEO,POLI,CFG"
            cmd = New OleDbCommand(sql, Database.GetSingleDBConnection(dataType))
            Dim reader As OleDbDataReader = cmd.ExecuteReader

            Try
                While reader.Read
                    If dataType = Definitions.DATA_TYPE.DRY Then
                        listDry.Add(New DryCondenserData(reader))
                    ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                        listCondensers.Add(New DryCondenserData(reader))
                    End If
                End While
            Finally
                ' Closes the reader even when a row constructor throws. The outer Catch then
                ' discards the partly filled list.
                reader.Close()
            End Try
            reader = Nothing
            cmd = Nothing

        Catch ex As Exception
            If dataType = Definitions.DATA_TYPE.DRY Then listDry = Nothing
            If dataType = Definitions.DATA_TYPE.CONDENSER Then listCondensers = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns True to keep an item. In ACTUAL mode, OBSOLETO "s" or "S" is dropped, while Nothing
    ''' or any other value is kept. OBSOLETE keeps only "S" in either case. NONE drops everything,
    ''' and every other mode keeps everything.
    ''' </summary>
    Private Shared Function NotFiltered(ByVal item As DryCondenserData, ByVal obsoleti As MainForm.OBSOLETI_MODE) As Boolean

        Select Case obsoleti

            Case MainForm.OBSOLETI_MODE.ACTUAL
                Return item.OBSOLETO Is Nothing OrElse Not item.OBSOLETO.Equals("S", StringComparison.InvariantCultureIgnoreCase)

            Case MainForm.OBSOLETI_MODE.OBSOLETE
                Return Not (item.OBSOLETO Is Nothing) AndAlso item.OBSOLETO.Equals("S", StringComparison.InvariantCultureIgnoreCase)

            Case MainForm.OBSOLETI_MODE.NONE
                Return False

            Case Else 'MainForm.OBSOLETI_MODE.ALL
                Return True

        End Select

    End Function

    ''' <summary>
    ''' GEO is compared with exact Double equality. Results keep cache order. If loading fails,
    ''' iterating the Nothing list throws, and the empty Catch returns an empty list.
    ''' </summary>
    Public Shared Function GetListByGeo(ByVal dataType As Definitions.DATA_TYPE, ByVal geo As Double, ByVal Obsoleti As MainForm.OBSOLETI_MODE) As List(Of DryCondenserData)

        Dim list As List(Of DryCondenserData) = New List(Of DryCondenserData)

        Try
            Dim item As DryCondenserData

            Dim thelist As List(Of DryCondenserData) = Nothing

            If dataType = Definitions.DATA_TYPE.DRY Then
                ' Loads with MainForm.DefaultObsolete() rather than the caller's Obsoleti. The
                ' caller's mode can therefore only narrow what that default load admitted.
                If listDry Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listDry
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    If item.GEO = geo Then
                        list.Add(item)
                    End If
                Next
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                If listCondensers Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listCondensers
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    If item.GEO = geo Then
                        list.Add(item)
                    End If
                Next
            End If


        Catch ex As Exception

        End Try

        Return list

    End Function

    ''' <summary>
    ''' The list is filtered first and then sorted in place. List.Sort is not stable, so rows with
    ''' equal keys may lose their cache order.
    ''' </summary>
    Public Shared Function GetOrderedList(ByVal dataType As Definitions.DATA_TYPE, ByVal orderType As ORDER_TYPE, ByVal Obsoleti As MainForm.OBSOLETI_MODE) As List(Of DryCondenserData)

        Dim list As List(Of DryCondenserData) = New List(Of DryCondenserData)

        Try
            Dim item As DryCondenserData

            Dim thelist As List(Of DryCondenserData) = Nothing

            If dataType = Definitions.DATA_TYPE.DRY Then
                If listDry Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listDry
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    list.Add(item)
                Next

            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                If listCondensers Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listCondensers
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    list.Add(item)
                Next
            End If

            ' An order type outside these three cases returns the filtered rows in cache order.
            ' PREZZO sorts ascending, so the lowest price comes first.
            Select Case orderType

                Case ORDER_TYPE.PREZZO
                    list.Sort(Function(p1, p2) p1.PREZZO.CompareTo(p2.PREZZO))

                Case ORDER_TYPE.DIA_POLI
                    list.Sort(Function(p1, p2) DryCondenserData.CompareTo_DIA_POLI(p1, p2))

                Case ORDER_TYPE.SERIE_PUT_POT_W
                    list.Sort(Function(p1, p2) DryCondenserData.CompareTo_SERIE_PUT_POT_W(p1, p2))
            End Select

        Catch ex As Exception

        End Try

        Return list

    End Function

    ''' <summary>
    ''' Returns the first row in cache order that passes the obsolete filter and matches all nine
    ''' values. It returns Nothing for no match, for an unknown data type, or when loading fails.
    ''' </summary>
    Public Shared Function GetBySerieDiaRigaColRrGeoPoliCfgTurbo(ByVal dataType As Definitions.DATA_TYPE, ByVal serie As String, ByVal dia As Double, ByVal riga As Double, ByVal col As Double, ByVal rr As Double, ByVal geo As Double, ByVal poli As Double, ByVal cfg As String, ByVal turbo As String, ByVal Obsoleti As MainForm.OBSOLETI_MODE) As DryCondenserData

        Dim wtg As DryCondenserData = Nothing

        Try
            Dim item As DryCondenserData

            Dim thelist As List(Of DryCondenserData) = Nothing

            If dataType = Definitions.DATA_TYPE.DRY Then
                If listDry Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listDry
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    ' And evaluates every comparison, not short-circuiting. The Double fields need
                    ' exact equality, so a computed value such as 1.5000001 will not match 1.5.
                    If item.SERIE = serie And item.DIA = dia And item.RIGA = riga And item.COL = col And item.RR = rr And item.GEO = geo And item.POLI = poli And item.CFG = cfg And item.TURBO = turbo Then
                        wtg = item
                        Exit For
                    End If
                Next

            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                ' The CONDENSER cache loads lazily here with the default obsolete mode, as the DRY
                ' branch does.
                If listCondensers Is Nothing Then Init(dataType, MainForm.DefaultObsolete())

                For Each item In listCondensers
                    If Not NotFiltered(item, Obsoleti) Then Continue For
                    If item.SERIE = serie And item.DIA = dia And item.RIGA = riga And item.COL = col And item.RR = rr And item.GEO = geo And item.POLI = poli And item.CFG = cfg And item.TURBO = turbo Then
                        wtg = item
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

        Return wtg

    End Function

End Class
