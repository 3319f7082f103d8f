''' <summary>
''' How a coil code becomes the rating engine's inputs: MainForm.GetPropertiesFromCoilCode for a
''' brine cooler, DIMENSIONI_PACCO for both families (packs of Data/Brine.sql and Data/Dry.sql).
''' </summary>
Public Class CoilCodeTests
    Implements IClassFixture(Of MainFormFixture)

    Private ReadOnly form As MainForm

    Public Sub New(ByVal fixture As MainFormFixture)
        form = fixture.Form
    End Sub

    ''' <summary>
    ''' The fin pitch comes from the 4th character (H is 4.5 on "D" coils), the geometry from the
    ''' pack named by characters 6-9; a code without pack gives no geometry.
    ''' </summary>
    <Theory>
    <InlineData("CB.N.30.6.50-4T-D", 7.0, 3000, 1000, 6, 40)>
    <InlineData("DB.H.30.6.50-4T-D", 4.5, 3000, 1000, 6, 40)>
    <InlineData("CB.I.99.9.50-4T-D", 12.0, 0, 0, 0, 0)>
    <InlineData("CB.X.30.6.50-4T-D", 0.0, 3000, 1000, 6, 40)>
    Public Sub BrineCodeGivesFinPitchAndPack(ByVal code As String, ByVal finPitch As Double, ByVal length As Integer, ByVal height As Integer,
                                             ByVal rows As Integer, ByVal tubesForRank As Integer)
        Dim saved As Definitions.DATA_TYPE = FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE
        Try
            FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.BRINE
            Dim tubesMat, geometry, finType, finLevel, h, l, nRows As Integer
            Dim pitch, maxTubes, perRank As Double

            form.GetPropertiesFromCoilCode(code, tubesMat, geometry, finType, finLevel, pitch, h, l, nRows, maxTubes, perRank)

            Assert.Equal(finPitch, pitch)
            Assert.Equal({length, height, rows, tubesForRank, rows * tubesForRank}, {l, h, nRows, CInt(perRank), CInt(maxTubes)})
            Assert.Equal(tubesForRank, CInt(form.TT_PACCO))
        Finally
            FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = saved
        End Try
    End Sub

    ''' <summary>
    ''' A dry cooler's pack is named by DIA, COL, RR and GEO of its code (characters 4, 6, 7, 8), so
    ''' the fan rows (character 5) and the fans do not change it.
    ''' </summary>
    <Theory>
    <InlineData("DAS612336 T-", 3)>
    <InlineData("DAS622336 TX", 3)>
    <InlineData("DAS612536 T-", 0)>
    Public Sub DryCodeGivesPack(ByVal code As String, ByVal rows As Integer)
        Dim saved As Definitions.DATA_TYPE = FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE
        Try
            FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.DRY

            form.DIMENSIONI_PACCO(code)

            Assert.Equal(rows, CInt(form.RANGHI_PACCO))
            Assert.Equal(If(rows = 0, 0, 2500), CInt(form.LUNGHEZZA_PACCO))
        Finally
            FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = saved
        End Try
    End Sub

End Class
