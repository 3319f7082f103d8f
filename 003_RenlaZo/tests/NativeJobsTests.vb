''' <summary>
''' The jobs that rest on the native stand-ins (stubs/REcalc): the brine cooler (J7) and dry cooler
''' (J9) selections rated by DLLv7, the brine freezing-point check through FHCProperties, and the
''' circuit search's stop next to a pressure-drop band. Go runs at the form's default inputs (25 kW,
''' PRECISION 10 %), through the family picture, Go, a row and the print picture as a user clicks
''' them; every click that may show a message box goes through Answering.
''' </summary>
Public Class NativeJobsTests

    Private Shared Function Family(ByVal picture As String) As MainForm
        Dim form As MainForm = NewMainForm()
        Raise(Field(Of PictureBox)(form, picture), "Click")
        Return form
    End Function

    Private Shared Function Go(ByVal form As MainForm) As List(Of String)
        Return Answering(Sub() Raise(Field(Of PictureBox)(form, "picGo"), "Click"))
    End Function

    ''' <summary>
    ''' Picks a row as a click on it does (it becomes the only selected row) and shows its data sheet.
    ''' </summary>
    Private Shared Function Sheet(ByVal form As MainForm, ByVal grid As DataGridView, ByVal row As Integer, ByVal result As String) As Control
        grid.CurrentCell = grid.Rows(row).Cells(1)
        Application.DoEvents()
        Assert.Empty(Answering(Sub() Raise(Field(Of PictureBox)(form, "picPrint"), "Click")))
        Return Field(Of Control)(form, result)
    End Function

    Private Shared Function Number(ByVal cell As DataGridViewCell) As Double
        Return Double.Parse(CStr(cell.Value), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Capacities in the grid are DLLv7's, inside the 10 % band around 25 kW, and the data sheet of
    ''' the picked model shows the same capacity and the same pressure drop, unflagged (in the band).
    ''' </summary>
    Private Shared Sub AssertListedAndShown(ByVal form As MainForm, ByVal grid As String, ByVal result As String)
        Assert.Empty(Go(form))
        Dim models As DataGridView = Field(Of DataGridView)(form, grid)
        Assert.True(models.Rows.Count >= 2, "models listed: " & models.Rows.Count)
        For Each row As DataGridViewRow In models.Rows
            Assert.InRange(Number(row.Cells(3)), 22.5, 27.5)
        Next
        Dim shown As Control = Sheet(form, models, 1, result)
        Assert.NotNull(shown)
        Assert.StartsWith(CStr(models.Rows(1).Cells(3).Value).Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) & " (", Field(Of Label)(shown, "lblCapacity2").Text)
        Assert.Equal(CStr(models.Rows(1).Cells(6).Value), Field(Of Label)(shown, "lblPressureDrop").Text)
        Assert.Equal("Capacity (kW)", Field(Of Label)(shown, "lblCondCapacity").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub J7_BrineCoolerSelection()
        AssertListedAndShown(Family("picBrineCooler"), "gridUnitBrine", "brineResult")
    End Sub

    <Fact>
    Public Sub J9_DryCoolerSelection()
        AssertListedAndShown(Family("picDryCooler"), "gridCondersersDry", "dryResult")
    End Sub

    ''' <summary>
    ''' A fluid outlet equal to the inlet gives the engine no rating (no flow carries the heat): each
    ''' model is dropped through the engine's failure code, and the search ends (J7).
    ''' </summary>
    <Fact>
    Public Sub J7_OutletEqualToInletListsNoModel()
        Dim form As MainForm = Family("picBrineCooler")
        Field(Of TextBox)(form, "txtTempOut").Text = Field(Of TextBox)(form, "txtTemp").Text
        Go(form)
        Assert.Equal(0, Field(Of DataGridView)(form, "gridUnitBrine").Rows.Count)
        form.Close()
    End Sub

    ''' <summary>
    ''' An altitude cleared after a search fails each model's rating, so no model is listed with the
    ''' capacity and pressure drop left from the search before (J7, J9).
    ''' </summary>
    <Theory>
    <InlineData("picBrineCooler", "gridUnitBrine")>
    <InlineData("picDryCooler", "gridCondersersDry")>
    Public Sub BlankAltitudeListsNoModel(ByVal picture As String, ByVal grid As String)
        Dim form As MainForm = Family(picture)
        Assert.Empty(Go(form))
        Field(Of TextBox)(form, "txtASL").Text = ""
        Go(form)
        Assert.Equal(0, Field(Of DataGridView)(form, grid).Rows.Count)
        form.Close()
    End Sub

    ''' <summary>
    ''' A glycol inlet not above the air inlet stops the dry cooler search with the dry cooler's
    ''' message (J9).
    ''' </summary>
    <Fact>
    Public Sub DryCoolerGlycolNotAboveAirStopsTheSearch()
        Dim form As MainForm = Family("picDryCooler")
        Field(Of TextBox)(form, "txtTemp").Text = Field(Of TextBox)(form, "txtTempAirIn").Text
        Assert.Equal({"Attention Temp.AIR > Temp.IN Glycol"}, Go(form))
        form.Close()
    End Sub

    ''' <summary>
    ''' A fluid inlet (default -8 °C) below the fluid's freezing point (FHCProperties' tc) stops the
    ''' brine search with its message; the default glycol (ETH. GLYCOL 30 %, -14.1 °C) lets it through
    ''' (J7).
    ''' </summary>
    <Theory>
    <InlineData("WATER", 0.0)>
    Public Sub BrineFluidBelowFreezingPointStopsTheSearch(ByVal fluid As String, ByVal freezingPoint As Double)
        Dim form As MainForm = Family("picBrineCooler")
        Field(Of ComboBox)(form, "cmbType").SelectedIndex = Field(Of ComboBox)(form, "cmbTypeInvisible").Items.IndexOf(fluid)
        Assert.Equal({"Temp.In < " & freezingPoint.ToString()}, Go(form))
        Assert.Equal(0, Field(Of DataGridView)(form, "gridUnitBrine").Rows.Count)
        form.Close()
    End Sub

    ''' <summary>
    ''' When no circuit count gives a drop inside a narrow band (42-46 kPa), the search stops on the
    ''' last count above it: the data sheet flags that drop with "*", and the same model with one
    ''' circuit more (typed, so no search) drops below the band.
    ''' </summary>
    <Fact>
    Public Sub CircuitSearchStopsNextToANarrowPressureDropBand()
        Dim form As MainForm = Family("picDryCooler")
        Field(Of TextBox)(form, "txtPressureDropMin").Text = "42"
        Field(Of TextBox)(form, "txtPressureDropMax").Text = "46"
        Assert.Empty(Go(form))
        Dim grid As DataGridView = Field(Of DataGridView)(form, "gridCondersersDry")
        Dim model As String = CStr(grid.Rows(0).Cells(1).Value)
        Dim circuits As Integer = CInt(grid.Rows(0).Cells(2).Value)
        Assert.True(Number(grid.Rows(0).Cells(6)) > 46)
        Assert.Equal(CStr(grid.Rows(0).Cells(6).Value) & "*", Field(Of Label)(Sheet(form, grid, 0, "dryResult"), "lblPressureDrop").Text)

        Field(Of TextBox)(form, "txtREcalcCCC").Text = CStr(circuits + 1)
        Assert.Empty(Go(form))
        Assert.Equal(model, CStr(grid.Rows(0).Cells(1).Value))
        Assert.Equal(circuits + 1, CInt(grid.Rows(0).Cells(2).Value))
        Assert.True(Number(grid.Rows(0).Cells(6)) < 42)
        form.Close()
    End Sub

End Class
