''' <summary>
''' Sound pressure level at a distance from a unit, from the sound power of its fans.
''' </summary>
Public Class SoundPower

    ''' <summary>
    ''' dB is one fan's sound power level in dB(A); n equal fans add 10*log10(n). The sound spreads
    ''' over a box that wraps the unit (length, height and width in mm) at the distance in m, of
    ''' area S = 2*(ab + bc + ca) with a, b, c the unit's sides plus twice the distance. Each
    ''' reflecting surface (floor, wall) halves the space the sound goes into, so
    ''' Lp = Lw - 10*log10(S / 2^nrOfSurfaces). Example: one fan of 80 dB(A), a unit of
    ''' 1000x1000x1000 mm at 10 m with no surface: S = 6*21^2 = 2646 m², Lp = 80 - 34.2 = 45.8.
    ''' </summary>
    Public Shared Function GetValue(ByVal nrOfFans As Integer, ByVal dB As Double, ByVal length As Double, ByVal height As Double, ByVal width As Double, ByVal distance As Double, ByVal nrOfSurfaces As Integer) As Double
        Dim soundPowerLevel As Double = dB + 10 * Math.Log10(nrOfFans)

        Dim a As Double = length / 1000 + 2 * distance
        Dim b As Double = height / 1000 + 2 * distance
        Dim c As Double = width / 1000 + 2 * distance
        Dim surface As Double = 2 * (a * b + b * c + c * a)

        Return soundPowerLevel - 10 * Math.Log10(surface / 2 ^ nrOfSurfaces)
    End Function

End Class
