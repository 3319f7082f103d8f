''' <summary>
''' Caches coil rows in two shared lists, one per data type, filled from table BATTERIE; Init must
''' run for a type before the lookups find anything, and the public methods swallow exceptions, so
''' failures are silent. GetList keeps coils that pass the obsolete-mode filter and sorts them by
''' CU_SBRI_SI or by BATTERIA. GetData rewrites the code before matching BATTERIA: .CO2/.NH3 codes
''' and FF/BF prefixes keep their first 12 characters; others keep the first letter, then D for D or
''' S, else C, then characters 3–12, so SX1234 becomes SD1234. Refrigerant suffix, tube material and
''' obsolete mode then pick the first match.
''' </summary>
Public Class CoilFunctions

    Private Shared listBrineCoils As New List(Of Coil)
    Private Shared listUniCoils As New List(Of Coil)

    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
        Try
            If dataType = Definitions.DATA_TYPE.BRINE Then
                listBrineCoils.Clear()
            ElseIf dataType = Definitions.DATA_TYPE.UNIT Then
                listUniCoils.Clear()
            Else
                Exit Sub
            End If

            Dim cn As OleDb.OleDbConnection = Database.GetSingleDBConnection(dataType)
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT * FROM BATTERIE", cn)
            Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()
            Try
                While dr.Read()
                    If dataType = Definitions.DATA_TYPE.BRINE Then
                        listBrineCoils.Add(New Coil(dr, False))
                    ElseIf dataType = Definitions.DATA_TYPE.UNIT Then
                        listUniCoils.Add(New Coil(dr, True))
                    End If
                End While
            Finally
                dr.Close()
            End Try
            dr = Nothing
            cm = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function NotFiltered(ByVal item As Coil, ByVal obsoleti As MainForm.OBSOLETI_MODE) As Boolean
        Select Case obsoleti
            Case MainForm.OBSOLETI_MODE.ACTUAL
                Return item.OBSOLETO Is Nothing OrElse Not item.OBSOLETO.Equals("S", StringComparison.InvariantCultureIgnoreCase)
            Case MainForm.OBSOLETI_MODE.OBSOLETE
                Return Not item.OBSOLETO Is Nothing AndAlso item.OBSOLETO.Equals("S", StringComparison.InvariantCultureIgnoreCase)
            Case MainForm.OBSOLETI_MODE.NONE
                Return False
        End Select
        Return True
    End Function

    Public Shared Function GetList(ByVal dataType As Definitions.DATA_TYPE, ByVal obsoleti As RenlaZo.MainForm.OBSOLETI_MODE, _
                                   ByVal orderByCost As Boolean) As List(Of Coil)
        Dim items As New List(Of Coil)
        Try
            Dim listCoils As List(Of Coil) = Nothing
            If dataType = Definitions.DATA_TYPE.BRINE Then
                listCoils = listBrineCoils
            ElseIf dataType = Definitions.DATA_TYPE.UNIT Then
                listCoils = listUniCoils
            End If
            For Each item As Coil In listCoils
                If NotFiltered(item, obsoleti) Then items.Add(item)
            Next
            If orderByCost Then
                items.Sort(AddressOf SortByCost)
            Else
                items.Sort(AddressOf SortByCode)
            End If
        Catch ex As Exception
        End Try
        Return items
    End Function

    Public Shared Function GetData(ByVal dataType As Definitions.DATA_TYPE, ByVal batteryCode As String, ByVal obsoleti As RenlaZo.MainForm.OBSOLETI_MODE, _
                                   ByVal tubeMaterials As String) As Coil
        Dim result As Coil = Nothing
        Try
            Dim listCoils As List(Of Coil) = Nothing
            If dataType = Definitions.DATA_TYPE.BRINE Then
                listCoils = listBrineCoils
            ElseIf dataType = Definitions.DATA_TYPE.UNIT Then
                listCoils = listUniCoils
            End If
            Dim searchString As String = Nothing
            Dim flagCO2 As Boolean = batteryCode.EndsWith(".CO2") Or batteryCode.EndsWith(".NH3")
            If flagCO2 Then
                searchString = Left(batteryCode, 12)
            Else
                If Left(batteryCode, 2) = "FF" Or Left(batteryCode, 2) = "BF" Then
                    searchString = Mid(batteryCode, 1, 12)
                ElseIf Left(batteryCode, 1) = "D" Or Left(batteryCode, 1) = "S" Then
                    searchString = Left(batteryCode, 1) + "D" + Mid(batteryCode, 3, 10)
                Else
                    searchString = Left(batteryCode, 1) + "C" + Mid(batteryCode, 3, 10)
                End If
            End If
            For Each item As Coil In listCoils
                If item.BATTERIA.Equals(searchString, StringComparison.InvariantCultureIgnoreCase) Then
                    If batteryCode.EndsWith(".CO2") Then
                        If item.REFRIGERANTE Is Nothing Or item.REFRIGERANTE <> "C" Then Continue For
                    ElseIf batteryCode.EndsWith(".NH3") Then
                        If item.REFRIGERANTE Is Nothing Or item.REFRIGERANTE <> "N" Then
                            Continue For
                        End If
                    ElseIf batteryCode.EndsWith(".DHV") Then
                        If item.REFRIGERANTE Is Nothing Or item.REFRIGERANTE <> "R1" Then Continue For
                    Else
                        If Not item.REFRIGERANTE Is Nothing And (item.REFRIGERANTE = "C" Or item.REFRIGERANTE = "N") Then Continue For
                    End If
                    If item.MATERIALE_TUBI <> tubeMaterials Then Continue For
                    If NotFiltered(item, obsoleti) Then result = item : Exit For
                End If
            Next

        Catch ex As Exception
        End Try
        Return result
    End Function

    Public Shared Function GetDataById(ByVal dataType As Definitions.DATA_TYPE, ByVal id As Integer) As Coil
        Dim result As Coil = Nothing
        Try
            Dim listCoils As List(Of Coil) = Nothing
            If dataType = Definitions.DATA_TYPE.BRINE Then
                listCoils = listBrineCoils
            ElseIf dataType = Definitions.DATA_TYPE.UNIT Then
                listCoils = listUniCoils
            End If

            For Each item As Coil In listCoils
                If item.ID = id Then
                    result = item
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
        Return result
    End Function

    Private Shared Function SortByCost(ByVal x As Coil, ByVal y As Coil) As Integer
        Return x.CU_SBRI_SI.CompareTo(y.CU_SBRI_SI)
    End Function

    Private Shared Function SortByCode(ByVal x As Coil, ByVal y As Coil) As Integer
        Return x.BATTERIA.CompareTo(y.BATTERIA)
    End Function

End Class
