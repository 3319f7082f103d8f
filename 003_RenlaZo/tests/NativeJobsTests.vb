''' <summary>
''' The jobs that rest on the native stand-ins (stubs/REcalc): the brine cooler (J7) and dry cooler
''' (J9) selections rated by DLLv7, the brine freezing-point check through FHCProperties, and the
''' circuit search's stop in the pressure-drop band. Go runs at the form's default inputs (25 kW,
''' PRECISION 10 %), through the family picture and Go as a user clicks them.
''' </summary>
Public Class NativeJobsTests

    Private Shared Function Family(ByVal picture As String) As MainForm
        Dim form As MainForm = NewMainForm()
        Raise(Field(Of PictureBox)(form, picture), "Click")
        Return form
    End Function

    Private Shared Function Go(ByVal form As MainForm, ByVal grid As String) As DataGridView
        Raise(Field(Of PictureBox)(form, "picGo"), "Click")
        Return Field(Of DataGridView)(form, grid)
    End Function

    ''' <summary>
    ''' Capacities in the grid are DLLv7's, inside the 10 % band around 25 kW, and the data sheet of
    ''' the picked model shows the same capacity and pressure drop.
    ''' </summary>
    Private Shared Sub AssertListedAndShown(ByVal form As MainForm, ByVal grid As DataGridView, ByVal result As String)
        Assert.True(grid.Rows.Count >= 2, "models listed: " & grid.Rows.Count)
        For Each row As DataGridViewRow In grid.Rows
            Dim capacity As Double = Double.Parse(CStr(row.Cells(3).Value), Globalization.CultureInfo.InvariantCulture)
            Assert.InRange(capacity, 22.5, 27.5)
        Next
        grid.Rows(1).Selected = True
        Application.DoEvents()
        Raise(Field(Of PictureBox)(form, "picPrint"), "Click")
        Dim sheet As Control = Field(Of Control)(form, result)
        Assert.NotNull(sheet)
        Assert.StartsWith(CStr(grid.Rows(1).Cells(3).Value).Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) & " (", Field(Of Label)(sheet, "lblCapacity2").Text)
        Assert.Equal(CStr(grid.Rows(1).Cells(6).Value), Field(Of Label)(sheet, "lblPressureDrop").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub J7_BrineCoolerSelection()
        Dim form As MainForm = Family("picBrineCooler")
        AssertListedAndShown(form, Go(form, "gridUnitBrine"), "brineResult")
    End Sub

    <Fact>
    Public Sub J9_DryCoolerSelection()
        Dim form As MainForm = Family("picDryCooler")
        AssertListedAndShown(form, Go(form, "gridCondersersDry"), "dryResult")
    End Sub

    ''' <summary>
    ''' A fluid inlet below the glycol's freezing point (FHCProperties' tc) stops the brine search
    ''' with its message; the default glycol (ETH. GLYCOL 30 %, -14.1 °C) lets -8 °C through.
    ''' </summary>
    <Theory>
    <InlineData("WATER", 0.0)>
    <InlineData("ETH. GLYCOL 20%", -7.8)>
    Public Sub BrineFluidBelowFreezingPointStopsTheSearch(ByVal fluid As String, ByVal freezingPoint As Double)
        Dim form As MainForm = Family("picBrineCooler")
        Dim cmbType As ComboBox = Field(Of ComboBox)(form, "cmbType")
        cmbType.SelectedIndex = Field(Of ComboBox)(form, "cmbTypeInvisible").Items.IndexOf(fluid)
        Field(Of TextBox)(form, "txtTemp").Text = "-8"
        Field(Of TextBox)(form, "txtTempOut").Text = "-4"
        Dim message As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.GetType().Name.Contains("MessageBox") Then
                                            message = Field(Of String)(open, "msgbox_text")
                                            open.Close()
                                            closer.Stop()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Dim grid As DataGridView = Go(form, "gridUnitBrine")
        closer.Stop()
        Assert.Equal("Temp.In < " & freezingPoint.ToString(), message)
        Assert.Equal(0, grid.Rows.Count)
        form.Close()
    End Sub

    ''' <summary>
    ''' The circuit search stops on a count whose pressure drop lies inside the band (no "*" on the
    ''' data sheet); when no count falls inside a narrow band it stops outside and flags it "*".
    ''' </summary>
    <Theory>
    <InlineData("30", "80", "")>
    <InlineData("40", "41", "*")>
    Public Sub CircuitSearchStopsInThePressureDropBand(ByVal min As String, ByVal max As String, ByVal sign As String)
        Dim form As MainForm = Family("picDryCooler")
        Field(Of TextBox)(form, "txtPressureDropMin").Text = min
        Field(Of TextBox)(form, "txtPressureDropMax").Text = max
        Dim grid As DataGridView = Go(form, "gridCondersersDry")
        Assert.True(grid.Rows.Count >= 1)
        grid.Rows(0).Selected = True
        Application.DoEvents()
        Raise(Field(Of PictureBox)(form, "picPrint"), "Click")
        Dim drop As String = Field(Of Label)(Field(Of Control)(form, "dryResult"), "lblPressureDrop").Text
        Assert.Equal(CStr(grid.Rows(0).Cells(6).Value) & sign, drop)
        If sign = "" Then Assert.InRange(CDbl(drop), CDbl(min), CDbl(max))
        form.Close()
    End Sub

End Class
