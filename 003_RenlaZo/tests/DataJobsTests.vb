Imports System.Reflection

''' <summary>
''' The jobs that read the catalogue databases (Data\*.sql through the OleDb stand-in), each run on a
''' MainForm made as the program makes it, through the form's own handlers. The expected models
''' are the rows of Unit.sql and Condensers.sql that match the default inputs.
''' </summary>
Public Class DataJobsTests
    Implements IDisposable

    Private ReadOnly _form As MainForm

    Public Sub New()
        _form = NewMainForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Close()
        _form.Dispose()
    End Sub

    Private Sub Click(ByVal name As String)
        Raise(Field(Of Control)(_form, name), "Click")
    End Sub

    Private Sub Type(ByVal name As String, ByVal text As String)
        Field(Of Control)(_form, name).Text = text
    End Sub

    Private Function Grid(ByVal name As String) As DataGridView
        Return Field(Of DataGridView)(_form, name)
    End Function

    Private Shared Function Codes(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>
    ''' A key as the user types it: Raise covers EventArgs handlers only.
    ''' </summary>
    Private Shared Sub PressKey(ByVal ctl As Control, ByVal key As Keys)
        ctl.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {New KeyEventArgs(key)})
    End Sub

    <Theory>
    <InlineData("picUnitCoolers", "lblUnitCoolers")>
    <InlineData("picCondensers", "lblCondensers")>
    <InlineData("picBrineCooler", "lblBrineCooler")>
    <InlineData("picDryCooler", "lblDryCooler")>
    Public Sub J5_ChooseFamilyLoadsInputs(ByVal picture As String, ByVal label As String)
        Click(picture)

        Assert.True(Field(Of Panel)(_form, "pnlAllUnitTypesPanel").Visible)
        Assert.Equal(Field(Of Label)(_form, label).Text, Field(Of Label)(_form, "lblHeaderTitle").Text)
        ' The family's fluids and its list of models come from its own database.
        Assert.True(Field(Of ComboBox)(_form, "cmbType").Items.Count >= 2)
        Assert.True(Field(Of ComboBox)(_form, "cmbSelectedUnit").Items.Count >= 2)
        If picture = "picUnitCoolers" Then
            Assert.Equal({"R404A", "R134a", "R449A", "R448A"}, Field(Of ComboBox)(_form, "cmbType").Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
            Assert.Equal({"4", "6", "7", "8", "10"}, Field(Of ComboBox)(_form, "cmbDeltaT").Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
            Assert.Equal("8", Field(Of ComboBox)(_form, "cmbDeltaT").Text)
        ElseIf picture = "picCondensers" Then
            Assert.Equal({"AL", "AP", "CU"}, Field(Of ComboBox)(_form, "cmdFinsMat").Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
            Assert.Equal("400/3/50", Field(Of ComboBox)(_form, "cmbDryCondenser_Supply").Text)
        End If

        Click("lblHomeUnit")
        Assert.True(Field(Of Panel)(_form, "pnlMain").Visible)
        Assert.False(Field(Of Panel)(_form, "pnlAllUnitTypesPanel").Visible)
    End Sub

    <Fact>
    Public Sub J6_UnitCoolerSelection()
        Click("picUnitCoolers")
        Click("picGo")

        ' 25 kW at R404A, 0 °C, DT 8 with frost: the two 24.5 and 27.2 kW coolers, cheapest first.
        Dim results As DataGridView = Grid("gridUnitBrine")
        Assert.Equal({"CCEM44502A24-4T-D", "CCEN44503A28-4T-D"}, Codes(results))
        Assert.Equal("23.76", CStr(results.Rows(0).Cells(3).Value))
        Assert.Equal("48", CStr(results.Rows(0).Cells(7).Value))

        Type("Text1", "500")
        Click("picGo")
        Assert.Empty(Codes(results))
    End Sub

    ''' <summary>
    ''' A coil whose OBSOLETO is empty counts as current: it is listed with the others (J6).
    ''' </summary>
    <Fact>
    Public Sub J6_CoilWithoutObsoleteMarkIsListed()
        ' The list holds the cached coils: the one read from row 2 loses its mark.
        Dim coil As Coil = CoilFunctions.GetList(Definitions.DATA_TYPE.UNIT, MainForm.OBSOLETI_MODE.ALL, False).Single(Function(c) c.ID = 2)
        coil.OBSOLETO = Nothing
        Try
            Click("picUnitCoolers")
            Click("picGo")
            Assert.Equal({"CCEM44502A24-4T-D", "CCEN44503A28-4T-D"}, Codes(Grid("gridUnitBrine")))
        Finally
            coil.OBSOLETO = "N"
        End Try
    End Sub

    <Fact>
    Public Sub J8_CondenserSelection()
        Click("picCondensers")
        Click("picGo")

        ' 25 kW at 40/25 °C: the two 24.1 and 26.6 kW models with their 500 mm fan, cheapest first.
        Dim results As DataGridView = Grid("gridCondersersDry")
        Assert.Equal({"CAS512326 TZ", "CAS512426 TZ"}, Codes(results))
        Assert.Equal("FN506D", CStr(results.Rows(0).Cells(13).Value))
        ' The noise at the distance asked for (10 m) is below the fans' sound power.
        Dim pressure As Double = CDbl(results.Rows(0).Cells(7).Value)
        Assert.InRange(pressure, 1, CDbl(results.Rows(0).Cells(14).Value) - 1)

        Type("Text1", "500")
        Click("picGo")
        Assert.Empty(Codes(results))
    End Sub

    <Fact>
    Public Sub J10_StandardConditionsAndMode()
        Click("picUnitCoolers")
        Click("picGo")
        Dim results As DataGridView = Grid("gridUnitBrine")
        Assert.NotEmpty(Codes(results))

        ' A T in typed (none of the list's) clears the results; the standard conditions put the inputs back.
        Type("cmbTempIn", "-12")
        Assert.Empty(Codes(results))
        Click("cmdStandardCondtion")
        Assert.Equal("25", Field(Of TextBox)(_form, "Text1").Text)
        Assert.Equal("0", Field(Of ComboBox)(_form, "cmbTempIn").Text)
        Assert.Equal("8", Field(Of ComboBox)(_form, "cmbDeltaT").Text)
        Assert.Equal("R404A", Field(Of ComboBox)(_form, "cmbType").Text)

        ' Brine coolers switch between outlet temperature and flow rate.
        Click("picBrineCooler")
        Assert.True(Field(Of TextBox)(_form, "txtTempOut").Visible)
        Click("cmdSwitchMode")
        Assert.True(Field(Of TextBox)(_form, "txtFlow").Visible)
        Assert.False(Field(Of TextBox)(_form, "txtTempOut").Visible)
        Click("cmdSwitchMode")
        Assert.False(Field(Of TextBox)(_form, "txtFlow").Visible)
        Assert.True(Field(Of TextBox)(_form, "txtTempOut").Visible)
    End Sub

    <Fact>
    Public Sub J11_PickOneUnit()
        Click("picUnitCoolers")
        Click("picGo")
        Dim units As ComboBox = Field(Of ComboBox)(_form, "cmbSelectedUnit")
        units.SelectedIndex = units.Items.IndexOf("CCEN44503A28-4T-D")
        Assert.Equal({"CCEN44503A28-4T-D"}, Codes(Grid("gridUnitBrine")))
        Assert.Equal("26.38", CStr(Grid("gridUnitBrine").Rows(0).Cells(3).Value))

        ' A condenser picked in its list is recomputed with its fan, whose details are shown.
        Click("picCondensers")
        Click("picGo")
        units.SelectedIndex = units.Items.IndexOf("CAS512426 TZ")
        Assert.Equal({"CAS512426 TZ"}, Codes(Grid("gridCondersersDry")))
        Assert.Equal("FN506D", Field(Of Label)(_form, "lblFanCode").Text)
        Assert.Equal("Axial fan 500 mm 6 poles", Field(Of Label)(_form, "lblFanDescription").Text)
    End Sub

    <Fact>
    Public Sub J11_PickBeforeAnyGo()
        Click("picUnitCoolers")
        ' Loading the family starts no search; a model picked then is computed at once.
        Assert.Empty(Codes(Grid("gridUnitBrine")))
        Dim units As ComboBox = Field(Of ComboBox)(_form, "cmbSelectedUnit")
        units.SelectedIndex = units.Items.IndexOf("CCEN44503A28-4T-D")
        Assert.Equal({"CCEN44503A28-4T-D"}, Codes(Grid("gridUnitBrine")))
    End Sub

    <Fact>
    Public Sub J12_SearchModelByName()
        Click("picUnitCoolers")
        ' The user types part of a name in the search dialog (any case) and confirms with Enter.
        Dim found() As String = Nothing
        Dim typing As New Timer With {.Interval = 200}
        AddHandler typing.Tick,
            Sub()
                Dim search As frmSearch = Application.OpenForms.OfType(Of frmSearch)().FirstOrDefault()
                If search Is Nothing Then Return
                typing.Stop()
                Dim text As TextBox = Field(Of TextBox)(search, "txtSearch")
                text.Text = "n44503"
                found = Field(Of ListBox)(search, "lstItems").Items.Cast(Of String).ToArray()
                PressKey(text, Keys.Enter)
            End Sub
        typing.Start()
        Click("imgSearch")
        typing.Dispose()

        ' Its delta and star variants are found; Enter takes the first.
        Assert.Equal({"CCEN44503A28-4T-D", "CCEN44503A28-4T-Y"}, found)
        Assert.Equal("CCEN44503A28-4T-D", Field(Of ComboBox)(_form, "cmbSelectedUnit").Text)
    End Sub

    <Fact>
    Public Sub J13_DataSheet()
        Click("picUnitCoolers")
        Click("picGo")
        Grid("gridUnitBrine").Rows(0).Selected = True
        Click("picPrint")

        ' The CCEM44502A24 sheet: DIMENSIONI 4502, ASSORBIMENTO 4502A24 (2 fans of 450 mm) and the
        ' weight of coil 98 + motors 2 x 6.5 + heaters 6 x 1500 W x 0.0002 = 112.8 kg.
        Dim sheet As UnitResult = Field(Of UnitResult)(_form, "unitResult")
        Assert.Equal("1630", sheet.lblLength.Text)
        Assert.Equal("650", sheet.lblWidth.Text)
        Assert.Equal("2", sheet.lblNr.Text)
        Assert.Equal("450", sheet.lblDiameter.Text)
        Assert.Equal("113", sheet.lblWeight.Text)
        Assert.Equal("R404A", sheet.lblFluid.Text)

        Click("picCondensers")
        Click("picGo")
        Grid("gridCondersersDry").Rows(0).Selected = True
        Click("picPrint")
        ' CAS512326 TZ: L = 2 x 1100 + 200, B = 600 + 100 (AN_D_COSTO A), DATI weight 138 kg.
        Dim condSheet As CondensersResult = Field(Of CondensersResult)(_form, "condResult")
        Assert.Equal("2400", condSheet.lblLength.Text)
        Assert.Equal("700", condSheet.lblWidth.Text)
        Assert.Equal("138", condSheet.lblWeight.Text)
    End Sub

    <Fact>
    Public Sub J20_Translation()
        Click("lblConf")
        Dim country As ComboBox = Field(Of ComboBox)(_form, "cmbPaese")
        Dim print As ComboBox = Field(Of ComboBox)(_form, "cmbLinguaStampa")
        Dim printWas As String = print.Text
        Try
            country.Text = "Deutsch"
            print.Text = "Deutsch"
            Click("picOkLang")
            Assert.Equal("Luftkühler", Field(Of Label)(_form, "lblUnitCoolers").Text)
            Assert.Equal("Verflüssiger", Field(Of Label)(_form, "lblCondensers").Text)

            ' The data sheet and its PDF come in the print language.
            Click("picUnitCoolers")
            Click("picGo")
            Grid("gridUnitBrine").Rows(0).Selected = True
            Click("picPrint")
            Dim sheet As UnitResult = Field(Of UnitResult)(_form, "unitResult")
            Assert.Equal("Wurfweite (m)", sheet.lblCondAltitude.Text)
            Assert.Contains("(ROHRE)Tj", PrintAndRead(sheet, ""))
        Finally
            ' The choice is kept in Conf.mdb: put English back for the other tests.
            Click("lblConf")
            country.Text = "English"
            print.Text = printWas
            Click("picOkLang")
        End Try
        Assert.Equal("Unit Coolers", Field(Of Label)(_form, "lblUnitCoolers").Text)
    End Sub

End Class
