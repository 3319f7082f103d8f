''' <summary>
''' The noise at a distance from a condenser or dry cooler (SoundPower.GetValue): sound power of the
''' fans spread over a box around the unit (sizes in mm, distance in m), reflecting surfaces.
''' </summary>
Public Class SoundPowerTests

    ''' <summary>
    ''' One 80 dB(A) fan on a 1 m cube at 10 m, no surface: the box is 21 m a side, 2646 m²,
    ''' so 80 - 10*log10(2646) = 45.77 dB(A). Right at the unit (0 m) the box is the unit, 6 m².
    ''' </summary>
    <Theory>
    <InlineData(10.0, 45.774)>
    <InlineData(0.0, 72.218)>
    Public Sub PressureLevelAtDistance(ByVal distance As Double, ByVal expected As Double)
        Assert.Equal(expected, SoundPower.GetValue(1, 80, 1000, 1000, 1000, distance, 0), 3)
    End Sub

    ''' <summary>
    ''' Doubling the fans or adding a reflecting surface adds 10*log10(2) = 3.01 dB; going from 5
    ''' to 10 m lowers the level.
    ''' </summary>
    <Fact>
    Public Sub FansAndSurfacesAddDistanceLowers()
        Dim one As Double = SoundPower.GetValue(2, 80, 3000, 1200, 1100, 5, 0)
        Assert.Equal(3.0103, SoundPower.GetValue(4, 80, 3000, 1200, 1100, 5, 0) - one, 4)
        Assert.Equal(3.0103, SoundPower.GetValue(2, 80, 3000, 1200, 1100, 5, 1) - one, 4)
        Assert.Equal(6.0206, SoundPower.GetValue(2, 80, 3000, 1200, 1100, 5, 2) - one, 4)
        Assert.True(SoundPower.GetValue(2, 80, 3000, 1200, 1100, 10, 0) < one)
    End Sub

End Class
