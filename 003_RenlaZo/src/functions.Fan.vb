''' <summary>
''' Caches fan records per data type in two shared lists. Init fills them from the FAN table in
''' V_SIGLA order, and lookups are then answered from memory without touching the database. Init
''' must have run for a type before GetList, GetData or GetSuppliers can return anything for it. The
''' lookups swallow exceptions and return what they hold at that point: an empty or partial list, or
''' Nothing.
''' </summary>
Public Class FanFunctions
    ''' <summary>
    ''' These lists are shared by all callers, and Init replaces the contents of each one wholesale.
    ''' </summary>
    Private Shared listDryFans As New List(Of Fan)
    Private Shared listCondensersFans As New List(Of Fan)

    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
        Try
            If dataType = Definitions.DATA_TYPE.DRY Then
                ' The list is cleared before querying, so reloading never duplicates rows. A
                ' failed load leaves the list empty or partial.
                listDryFans.Clear()
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                listCondensersFans.Clear()
            Else
                Exit Sub
            End If

            ' ORDER BY V_SIGLA fixes the list order, so GetData's first match is the candidate
            ' with the lowest V_SIGLA.
            Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM FAN ORDER BY V_SIGLA", Database.GetSingleDBConnection(dataType))
            Dim reader As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
            Try
                While reader.Read
                    If dataType = Definitions.DATA_TYPE.DRY Then
                        listDryFans.Add(New Fan(reader))
                    ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                        listCondensersFans.Add(New Fan(reader))
                    End If
                End While
            Finally
                ' The reader is closed even when a Fan constructor throws, and the outer Catch
                ' then logs the error.
                reader.Close()
            End Try
            reader = Nothing
            cmd = Nothing
        Catch ex As Exception
            System.Diagnostics.Trace.TraceError("FanFunctions.Init failed for " & dataType.ToString() & ": " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Requires an exact match on dia and poli and checks that fan.SUPPLY ends with supply. For
    ''' example, "X-400" matches supply "400", and an empty supply matches every fan. Because And
    ''' does not short-circuit, EndsWith runs for every fan, so a Nothing SUPPLY throws and the
    ''' matches gathered so far are returned.
    ''' </summary>
    Public Shared Function GetList(ByVal dataType As Definitions.DATA_TYPE, ByVal dia As Integer, ByVal poli As Integer, _
                                        ByVal supply As String) _
                                        As List(Of Fan)
        Dim toret As New List(Of Fan)
        Try
            Dim fan As Fan
            Dim list As List(Of Fan) = Nothing
            If dataType = Definitions.DATA_TYPE.DRY Then
                For Each fan In listDryFans
                    If fan.V_DIA = dia And fan.V_POLI = poli And fan.SUPPLY.EndsWith(supply) Then
                        toret.Add(fan)
                    End If
                Next
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                For Each fan In listCondensersFans
                    If fan.V_DIA = dia And fan.V_POLI = poli And fan.SUPPLY.EndsWith(supply) Then
                        toret.Add(fan)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return toret
    End Function

    Public Shared Function GetData(ByVal dataType As Definitions.DATA_TYPE, ByVal dia As Integer, ByVal poli As Integer, _
                                   ByVal fasi As Integer, ByVal costr As String, ByVal TrueForDefaultFalseForCostrAndFanCode As Boolean, ByVal fanCode As String, _
                                   ByVal supply As String) _
                                        As Fan
        Dim toret As Fan = Nothing
        Try
            ' A requested poli of 1 is searched as 12, so callers passing 1 find fans stored with
            ' V_POLI 12. No other values are remapped.
            If poli = 1 Then poli = 12
            Dim fan As Fan
            Dim list As List(Of Fan) = Nothing
            If dataType = Definitions.DATA_TYPE.DRY Then
                For Each fan In listDryFans
                    If fan.V_DIA = dia And fan.V_POLI = poli And fan.FASI = fasi Then
                        'In case it is not STD
                        If TrueForDefaultFalseForCostrAndFanCode Then
                            If fan.STD <> "S" Then
                                Continue For
                            End If
                        Else
                            ' Otherwise CODICE and V_COSTR must match exactly, with the same
                            ' SUPPLY suffix test used by GetList. Or does not short-circuit, so a
                            ' Nothing SUPPLY throws and Nothing is returned.
                            If fan.CODICE <> fanCode Or fan.V_COSTR <> costr Or Not fan.SUPPLY.EndsWith(supply) Then
                                Continue For
                            End If
                        End If
                        toret = fan
                        Exit For
                    End If
                Next
            ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
                For Each fan In listCondensersFans
                    If fan.V_DIA = dia And fan.V_POLI = poli And fan.FASI = fasi Then
                        'In case it is not STD
                        If TrueForDefaultFalseForCostrAndFanCode Then
                            If fan.STD <> "S" Then
                                Continue For
                            End If
                        Else
                            If fan.CODICE <> fanCode Or fan.V_COSTR <> costr Or Not fan.SUPPLY.EndsWith(supply) Then
                                Continue For
                            End If
                        End If
                        toret = fan
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return toret
    End Function

    ''' <summary>
    ''' Collects each distinct V_COSTR from both lists and sorts them alphabetically. The result is
    ''' empty if Init has not run.
    ''' </summary>
    Public Shared Function GetSuppliers() As List(Of String)
        Dim toret As New List(Of String)
        Try
            For Each fan As Fan In listDryFans
                If Not toret.Contains(fan.V_COSTR) Then
                    toret.Add(fan.V_COSTR)
                End If
            Next
            For Each fan As Fan In listCondensersFans
                If Not toret.Contains(fan.V_COSTR) Then
                    toret.Add(fan.V_COSTR)
                End If
            Next
            toret.Sort()
        Catch ex As Exception

        End Try
        Return toret
    End Function

    ''' <summary>
    ''' Formats the value as a suffix, so "50" becomes " (50%)", and "" becomes "". A fan built from
    ''' a Nothing reader has a Nothing value here, which does not equal "" and so yields " (%)".
    ''' </summary>
    Public Shared Function GetFanParzializzazione(ByVal fan As Fan) As String
        If fan.parzializzazione = "" Then Return ""
        Return " (" & fan.parzializzazione & "%)"
    End Function
End Class
