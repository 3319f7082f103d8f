''' <summary>
''' The noise at a distance from a condenser or dry cooler (SoundPower.GetValue): sound power of the
''' fans spread over a box around the unit (sizes in mm, distance in m), reflecting surfaces.
''' </summary>
Public Class SoundPowerTests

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
