Imports System.IO

''' <summary>
''' The events issue 7 joined: price list, cold room, user products and materials, configuration,
''' recommended series and tube material. Each goes through the handlers as a user's click does.
''' </summary>
Public Class ColdRoomConfigTests

    ''' <summary>
    ''' Lists and prices are enabled through the shared regCtl flags, which the Finally block puts
    ''' back because other tests read the same flags.
    ''' </summary>
    <Fact>
    Public Sub J15_PriceListCsv()
        Dim listWas As Boolean = GlobalVars.regCtl.RenlaZoList
        Dim pricesWas As Boolean = GlobalVars.regCtl.RenlaZoEnablePrices
        ' The CSV files already in the temp folder are recorded first, so the file written by the
        ' click is found by difference. Another CSV written there during the test would make
        ' Assert.Single fail.
        Dim before As New HashSet(Of String)(Directory.GetFiles(Path.GetTempPath(), "*.csv"))
        Dim form As MainForm = Nothing
        Try
            GlobalVars.regCtl.RenlaZoList = True
            GlobalVars.regCtl.RenlaZoEnablePrices = True
            form = NewMainForm()
            Raise(form.picUnitCoolers, "Click")
            ' The list label must be visible before it is clicked. Otherwise the Click on the next
            ' line would test nothing.
            Assert.True(form.lblList.Visible)

            Raise(form.lblList, "Click")

            Dim written As String() = Directory.GetFiles(Path.GetTempPath(), "*.csv").Where(Function(f) Not before.Contains(f)).ToArray()
            Assert.Single(written)
            Dim lines As String() = File.ReadAllLines(written(0))
            ' File.Delete does not throw for a missing file, so the name without its ".csv" ending
            ' is removed whether or not the handler wrote it.
            File.Delete(written(0))
            File.Delete(written(0).Substring(0, written(0).Length - 4))

            ' One line per coil and pole count, star variants left out: code, supply, the price
            ' with and without defrost, obsolete flag.
            Dim d As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
            ' The supply cell is read from the form's combo, so the first coil's row is checked
            ' exactly without fixing a supply value in the test.
            Assert.Contains("=""CCEM33502A12-4T-D""" & d & "=""" & form.cmbUnitBrine_Supply.Text & """" & d & "1720" & d & "1480" & d & "N", lines)
            Assert.Contains(lines, Function(l) l.StartsWith("=""CCEL55004A50-4T-D""") AndAlso l.EndsWith(d & "5480" & d & "4760" & d & "N"))
            ' No code cell ends in -Y, so the star variants are left out of the list.
            Assert.DoesNotContain(lines, Function(l) l.Contains("-Y"""))
        Finally
            ' Form stays Nothing if NewMainForm threw, so it is closed only when it was made.
            If form IsNot Nothing Then form.Close()
            GlobalVars.regCtl.RenlaZoList = listWas
            GlobalVars.regCtl.RenlaZoEnablePrices = pricesWas
        End Try
    End Sub

    <Fact>
    Public Sub J16_ColdRoomLoad()
        Dim form As MainForm = NewMainForm()
        Try
            Raise(form.picDim, "Click")
            Assert.True(form.pnlDimProduct.Visible)
            Assert.NotEmpty(form.cmbDimProduct.Items)
            Assert.NotEmpty(form.cmbMaterials.Items)
            ' Picking the first product fills the product fields. The loop below then overwrites
            ' them, so the result depends only on the values listed here.
            form.cmbDimProduct.SelectedIndex = 0

            ' Product values as edited after the pick: freezes at -1 °C, 3.6 / 250 / 1.9 kJ, no respiration; 1000 kg from 20 to -18
            ' °C in 24 h. Room 5 x 4 x 3 m at 0 °C, 100 mm insulation of 0.022 W/mK, 30 °C outside,
            ' 10 W/m² light, 2 people at 300 W.
            Dim inputs As New Dictionary(Of TextBox, Double) From {
                {form.txtDimTFreeze, -1}, {form.txtDimSpecificHeatUp, 3.6}, {form.txtDimSpecificHeatEqual, 250},
                {form.txtDimSpecificHeatDown, 1.9}, {form.txtDimHeatRespiration, 0}, {form.txtDimWeight, 1000},
                {form.txtDimTStart, 20}, {form.txtDimHStart, 80}, {form.txtDimTFinal, -18}, {form.txtDimHFinal, 90},
                {form.txtDimTimeCooling, 24}, {form.txtDimRoomT, 0}, {form.txtDimLength, 5}, {form.txtDimWidth, 4},
                {form.txtDimHeight, 3}, {form.txtDimIsolationThickness, 100}, {form.txtDimIsolationDispersion, 0.022},
                {form.txtDimLighting, 10}, {form.txtDimPeople, 2}, {form.txtDimSpacePeople, 1.5},
                {form.txtDimCovenant, 300}, {form.txtDimTExt, 30}}
            ' CStr formats in the current culture, the same culture the N2 strings in the
            ' assertions use.
            For Each field As KeyValuePair(Of TextBox, Double) In inputs
                field.Key.Text = CStr(field.Value)
            Next

            Raise(form.picDimGo, "Click")

            Dim res As DimResult = form.dimResult
            Assert.True(res.Visible)
            Assert.False(form.pnlDimProduct.Visible)
            Assert.Equal(form.cmbDimProduct.Text, res.lblProduct.Text)
            ' 1000 x 3.6 x 21 + 1000 x 250 + 1000 x 1.9 x 17 kJ over 24 h; walls 0.22 W/m²K x 94 m²
            ' x 30 K; light 10 W/m² x 20 m²; people 2 x 300 W.
            Dim energy As Double = 75600 + 250000 + 32300
            ' The heat above freezing spans 20 to -1 °C (21 K) and the heat below spans -1 to -18
            ' °C (17 K). Together with 250000 kJ to freeze, the total is 357900 kJ.
            Assert.Equal(energy.ToString("N2"), res.lblEnergyTotal.Text)
            ' 5 x 4 x 3 = 60 m³.
            Assert.Equal(60.0.ToString("N2"), res.lblCellVolume.Text)
            ' 0.022 / 0.1 m = 0.22 W/m²K. The walls are 2 x (20 + 15 + 12) = 94 m², and 0.22 x 94
            ' x 30 K = 620.4 W, shown as 0.62 kW.
            Assert.Equal(0.62.ToString("N2"), res.lblWallsLoss.Text)
            ' The floor is 5 x 4 = 20 m², and 20 m² x 10 W/m² = 200 W.
            Assert.Equal(0.2.ToString("N2"), res.lblLightLoss.Text)
            Assert.Equal(0.6.ToString("N2"), res.lblPeopleLoss.Text)
            ' The label shows the per-person value as typed, not the product 2 x 300.
            Assert.Equal(300.0.ToString("N2"), res.lblCovenant.Text)
            ' 357900 kJ / 86400 s = 4.142 kW. Adding 0.6204 + 0.2 + 0.6 gives 5.56.
            Assert.Equal((energy / 86400 + 0.6204 + 0.2 + 0.6).ToString("N2"), res.lblTotalPower.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ColdRoomInputCheckRefusesANonNumericField()
        Dim form As MainForm = NewMainForm()
        Try
            Raise(form.picDim, "Click")
            form.cmbDimProduct.SelectedIndex = 0
            form.txtDimWeight.Text = "ten"
            Dim message As String = "Invalid value for " & form.lblDimWeight.Text

            ' The test button and the go button show the same single message for the weight field.
            ' After go the result stays hidden.
            Assert.Equal({message}, Answering(Sub() Raise(form.picDimTest, "Click")))
            Assert.Equal({message}, Answering(Sub() Raise(form.picDimGo, "Click")))
            Assert.False(form.dimResult.Visible)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub J17_UserProduct()
        Const name As String = "J17 test product"
        ' A product left over from an interrupted run is removed first, so picNew adds it fresh.
        ColdRoomProduct.RemoveProduct(name)
        Dim form As MainForm = NewMainForm()
        Try
            Raise(form.picDim, "Click")
            Raise(form.picConfProduct, "Click")
            Dim conf As ConfProductsColdRoom = form.ConfProductsColdRoom1
            Assert.True(conf.Visible)
            conf.txtDimProduct.Text = name
            conf.txtDimTFreeze.Text = CStr(-2.5)
            conf.txtDimSpecificHeatUp.Text = CStr(3.1)
            conf.txtDimSpecificHeatEqual.Text = CStr(210)
            conf.txtDimSpecificHeatDown.Text = CStr(1.6)
            conf.txtDimHeatRespiration.Text = CStr(12)
            Raise(conf.picNew, "Click")
            Assert.Contains(name, conf.lstProducts.Items.Cast(Of Object).Select(Function(i) i.ToString()))

            ' Back to the cold room through the header picture: the list holds the new product.
            Raise(form.PictureBox2, "Click")
            Assert.False(conf.Visible)
            ' Selecting the new product by name must fill the cold-room fields with the values
            ' saved above.
            form.cmbDimProduct.SelectedItem = name
            Assert.Equal(CStr(-2.5), form.txtDimTFreeze.Text)
            Assert.Equal(CStr(3.1), form.txtDimSpecificHeatUp.Text)
            Assert.Equal(CStr(210), form.txtDimSpecificHeatEqual.Text)
            Assert.Equal(CStr(1.6), form.txtDimSpecificHeatDown.Text)
            Assert.Equal(CStr(12), form.txtDimHeatRespiration.Text)
        Finally
            form.Close()
            ' The product is removed again, so the stored list does not keep it for later tests.
            ColdRoomProduct.RemoveProduct(name)
        End Try
    End Sub

    <Fact>
    Public Sub J18_UserMaterial()
        Const name As String = "J18 test material"
        ' A material left over from an interrupted run is removed first.
        ColdRoomMaterial.RemoveMaterial(name)
        Dim form As MainForm = NewMainForm()
        Try
            Raise(form.picDim, "Click")
            Raise(form.picConfIsolation, "Click")
            Dim conf As ConfMaterials = form.ConfMaterials1
            conf.txtMaterial.Text = name
            conf.txtDispersion.Text = CStr(0.031)
            Raise(conf.picNew, "Click")
            Assert.Contains(name, conf.lstMaterials.Items.Cast(Of Object).Select(Function(i) i.ToString()))

            Raise(form.PictureBox2, "Click")
            form.cmbMaterials.SelectedItem = name
            ' Choosing the new material fills in its dispersion value.
            Assert.Equal(CStr(0.031), form.txtDimIsolationDispersion.Text)
        Finally
            form.Close()
            ' The material is removed again, so the stored list does not keep it.
            ColdRoomMaterial.RemoveMaterial(name)
        End Try
    End Sub

    <Fact>
    Public Sub J19_LanguageSaved()
        Dim timeoutWas As Integer = GlobalVars.TimeoutMS
        Dim form As MainForm = NewMainForm()
        ' The current choices are read before the change, so the Finally block can put them back
        ' through the same dialog.
        Dim displayWas As String = form.cmbPaese.Text
        Dim printWas As String = form.cmbLinguaStampa.Text
        Try
            Raise(form.lblConf, "Click")
            Assert.True(form.pnlConf.Visible)
            form.cmbPaese.Text = "Italiano"
            form.cmbLinguaStampa.Text = "Deutsch"
            form.txtWait.Text = "15000"
            Raise(form.picOkLang, "Click")
            Assert.True(form.pnlMain.Visible)
            Assert.Equal("Italiano", GlobalVars.countryLang)
            Assert.Equal(15000, GlobalVars.TimeoutMS)
            ' The form is closed, so the new form made on the next line must read the languages
            ' from storage rather than from this instance.
            form.Close()

            ' The next start reads the stored languages.
            form = NewMainForm()
            Assert.Equal("Italiano", form.cmbPaese.Text)
            Assert.Equal("Deutsch", form.cmbLinguaStampa.Text)
        Finally
            ' Languages are kept between starts, so they are restored through the dialog and not
            ' only in memory. The timeout is reset directly.
            Raise(form.lblConf, "Click")
            form.cmbPaese.Text = displayWas
            form.cmbLinguaStampa.Text = printWas
            Raise(form.picOkLang, "Click")
            form.Close()
            GlobalVars.TimeoutMS = timeoutWas
        End Try
    End Sub

    <Fact>
    Public Sub J10_RecommendedAndTubeMaterial()
        Dim inoxWas As Boolean = GlobalVars.regCtl.RenlaZoINOXTubes
        Dim form As MainForm = Nothing
        Try
            ' The stainless-tube option is switched on before the form is made and put back in
            ' Finally.
            GlobalVars.regCtl.RenlaZoINOXTubes = True
            form = NewMainForm()
            Raise(form.picUnitCoolers, "Click")
            form.cmbTempIn.Text = "0"
            form.Text1.Text = "25"
            Raise(form.picGo, "Click")
            ' Each call re-reads the grid, so codes() always shows the current results.
            Dim codes = Function() form.gridUnitBrine.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToList()
            ' With the recommended series, the first search lists CCEM coils.
            Assert.Contains(codes(), Function(c) c.StartsWith("CCEM"))

            ' Without the recommended series the series boxes choose, and the old list is cleared.
            form.chkRecommended.Checked = False
            Assert.True(form.chkM6.Enabled)
            Assert.Empty(codes())
            ' With M6 unchecked, the new search must list coils but no CCEM ones.
            form.chkM6.Checked = False
            Raise(form.picGo, "Click")
            Assert.NotEmpty(codes())
            Assert.DoesNotContain(codes(), Function(c) c.StartsWith("CCEM"))

            ' The model list holds only coils of the chosen tube material.
            Dim models = Function() form.cmbSelectedUnit.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
            ' Before a tube material is chosen, the list holds models without ".IN"; choosing
            ' INOX304 must remove every one of them.
            Assert.Contains(models(), Function(m) Not m.Contains(".IN"))
            form.cmbTubesMaterial.SelectedItem = "INOX304"
            Assert.DoesNotContain(models(), Function(m) Not m.Contains(".IN"))
        Finally
            If form IsNot Nothing Then form.Close()
            GlobalVars.regCtl.RenlaZoINOXTubes = inoxWas
        End Try
    End Sub

End Class
