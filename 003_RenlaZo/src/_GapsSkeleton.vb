' TEMPORARY compile skeleton: each member moves to its real place and this file is deleted.
Partial Public Class MainForm
    Public Function get_wkw_or_kw_value(ByVal dove As String, ByVal coil As Coil) As Double
        Throw New NotImplementedException()
    End Function
    Public Function get_air_value(ByVal field As String, ByVal coil As Coil) As Double
        Throw New NotImplementedException()
    End Function
    Public Function get_arrow_value(ByVal field As String, ByVal coil As Coil) As Double
        Throw New NotImplementedException()
    End Function
    Public Function get_volume(ByVal code As String, ByVal volume As Object) As Double
        Throw New NotImplementedException()
    End Function
    Public Function calc_cooling_cycle(ByVal code As String, ByRef coil As Coil, ByVal capacityFilter As Boolean, ByVal capacityValueForFilter As Double) As Boolean
        Throw New NotImplementedException()
    End Function
    Private Function ContinueRecalc(ByVal inRange As Boolean, ByRef circuitsId As Integer, ByRef iterations As Integer, ByRef nCirc As Integer, ByRef lastIncreaseDecrease As Integer, ByVal convertedCapacity As Integer, ByVal pressureDropMin As Double, ByVal pressureDropMax As Double, ByVal countsForStopLoop As List(Of Integer)) As Boolean
        Throw New NotImplementedException()
    End Function
    Public Sub GetPropertiesFromCoilCode(ByVal code As String, ByRef tubesMat As Integer, ByRef geometry As Integer, ByRef MS_USCITA As Integer, ByRef LEV_JPBAT As Integer, ByRef PASSO_ALETTE As Double, ByRef height As Integer, ByRef length As Integer, ByRef nRows As Integer, ByRef maxTubes As Integer, ByRef tubesForRank As Integer)
        Throw New NotImplementedException()
    End Sub
    Public Sub DIMENSIONI_PACCO(ByVal code As String)
        Throw New NotImplementedException()
    End Sub
    Public Sub DATI_TECNICI(ByVal selectedItem As Object)
        Throw New NotImplementedException()
    End Sub
    Private Sub RemoveUnitResult()
    End Sub
    Private Sub RemoveBrineResult()
    End Sub
    Private Sub RemoveCondResult()
    End Sub
    Private Sub RemoveDryResult()
    End Sub
    Private Sub ShowErrorMessage()
    End Sub
    Private Sub calc_fake()
    End Sub
    Private Sub CalculatePassword()
    End Sub
    Private Sub UpdateThread()
    End Sub
End Class
Public Class PackFunctions
    Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
    End Sub
End Class
Public Module SharedFunctions
    Public Sub ConvertTextSize(ByVal controls As Control.ControlCollection)
    End Sub
End Module
Public Class SoundPower
    Public Shared Function GetValue(ByVal nrOfFans As Integer, ByVal dB As Double, ByVal length As Double, ByVal height As Double, ByVal width As Double, ByVal distance As Double, ByVal nrOfSurfaces As Integer) As Double
        Throw New NotImplementedException()
    End Function
End Class
