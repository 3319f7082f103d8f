''' <summary>
''' The circuit search of the REcalc selections (MainForm.ContinueRecalc): where it steps, how the
''' step shrinks, and what ends it. More circuits lower the pressure drop; the band here is 20-50
''' kPa and the coil has 10 tubes in each of 4 rows, so at most 40 circuits.
''' </summary>
Public Class CircuitSearchTests
    Implements IClassFixture(Of MainFormFixture)

    Private ReadOnly form As MainForm

    Public Sub New(ByVal fixture As MainFormFixture)
        form = fixture.Form
        form.TT_PACCO = 10
        form.RANGHI_PACCO = 4
    End Sub

    ''' <summary>
    ''' A drop above the band adds circuits and one below takes them away, by the whole step until
    ''' the direction changes; then the step is quartered. A run whose capacity fell outside its
    ''' band (1042) steers the same way, and the count stops at the tubes' number.
    ''' </summary>
    <Theory>
    <InlineData(80.0, 0, 1, 0, 16, 17, 16)>
    <InlineData(10.0, 0, 17, 16, 16, 13, 4)>
    <InlineData(80.0, 1042, 30, 4, 16, 40, 16)>
    Public Sub StepsTowardTheBand(ByVal pressureDrop As Double, ByVal convertedCapacity As Integer, ByVal startCirc As Integer,
                                  ByVal lastStep As Integer, ByVal iterations As Integer, ByVal expectedCirc As Integer, ByVal expectedIterations As Integer)
        form.PERDITA_DI_CARICO = pressureDrop
        Dim nCirc As Integer = startCirc, circuitsId As Integer = 0
        Dim tried As New List(Of Integer)

        Assert.True(form.ContinueRecalc(False, circuitsId, iterations, nCirc, lastStep, convertedCapacity, 20, 50, tried))

        Assert.Equal(expectedCirc, nCirc)
        Assert.Equal(expectedIterations, iterations)
        Assert.Equal(expectedCirc - startCirc, lastStep)
        Assert.Equal(startCirc, circuitsId)
        Assert.Equal(New List(Of Integer) From {startCirc}, tried)
    End Sub

    ''' <summary>
    ''' The search ends (False, count unchanged): in the band; on an engine failure; when only the
    ''' capacity is out (the drop is in the band); at 40 circuits with too much drop; at 1 circuit
    ''' with too little; and when the next count was already tried.
    ''' </summary>
    <Theory>
    <InlineData(30.0, True, 0, 17, 0)>
    <InlineData(80.0, False, -1, 17, 0)>
    <InlineData(30.0, False, 1041, 17, 0)>
    <InlineData(80.0, False, 0, 40, 0)>
    <InlineData(10.0, False, 0, 1, 0)>
    <InlineData(80.0, False, 0, 17, 33)>
    Public Sub Stops(ByVal pressureDrop As Double, ByVal inRange As Boolean, ByVal convertedCapacity As Integer, ByVal startCirc As Integer, ByVal alreadyTried As Integer)
        form.PERDITA_DI_CARICO = pressureDrop
        Dim nCirc As Integer = startCirc, circuitsId As Integer = 0, lastStep As Integer = 0, iterations As Integer = 16
        Dim tried As New List(Of Integer)
        If alreadyTried > 0 Then tried.Add(alreadyTried)

        Assert.False(form.ContinueRecalc(inRange, circuitsId, iterations, nCirc, lastStep, convertedCapacity, 20, 50, tried))

        Assert.Equal(startCirc, nCirc)
        Assert.Contains(startCirc, tried)
    End Sub

End Class

''' <summary>
''' One main form, made as the program makes it, for the tests of a class; closed after them.
''' </summary>
Public Class MainFormFixture
    Implements IDisposable

    Public ReadOnly Form As MainForm = TestEnvironment.NewMainForm()

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
    End Sub
End Class
