' Holds the main form's navigation between the product families and the cold-room sizing view, and
' keeps each family's inputs in dictionaryValue under keys of the form "FAMILY_ControlName".
' SetValuesDictionary walks the controls recursively to store the current inputs under one family
' prefix, and SetTextValuesDictionary walks them the same way to write stored values back, raising
' AVVIO so that change handlers such as Clean and SafetyFactorWork return early. SetDictionary
' seeds every family's values once, from the constructor. The cold-room path reloads products and
' materials, checks all 22 fields with CheckDimInput, hands them to CellWork and shows the outputs
' in dimResult. Input change handlers funnel into Clean, which clears results with RIPULISCI2 for
' dry coolers and condensers and with RIPULISCI otherwise.
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Shows the materials configuration in place of the cold-room inputs and calls Prepare once
    ''' the panel is visible.
    ''' </summary>
    Private Sub picConfIsolation_Click(sender As Object, e As EventArgs) Handles picConfIsolation.Click
        ConfMaterials1.Visible = True
        pnlDimProduct.Visible = False
        ConfMaterials1.Prepare()
    End Sub

    ''' <summary>
    ''' Same steps as picConfIsolation_Click, for the products panel.
    ''' </summary>
    Private Sub picConfProduct_Click(sender As Object, e As EventArgs) Handles picConfProduct.Click
        ConfProductsColdRoom1.Visible = True
        ' The dimension panel is hidden so the products panel is shown alone, then prepared.
        pnlDimProduct.Visible = False
        ConfProductsColdRoom1.Prepare()
    End Sub

    ''' <summary>
    ''' The form's own controls are translated first, and then each configuration panel is
    ''' translated by its own TranslateMe call.
    ''' </summary>
    Private Sub TranslateMe()
        TranslateForm(Me, False)
        ConfMaterials1.TranslateMe()
        ConfProductsColdRoom1.TranslateMe()
    End Sub

    ''' <summary>
    ''' While AVVIO is set, stored values are being written back, so no results are cleared.
    ''' SafetyFactorWork checks AVVIO itself and also does nothing during a load.
    ''' </summary>
    Private Sub chkFrost_CheckedChanged(sender As Object, e As EventArgs) Handles chkFrost.CheckedChanged
        If Not AVVIO Then
            Clean()
        End If
        SafetyFactorWork()
    End Sub

    ''' <summary>
    ''' Both helpdesk labels start the same executable, named by its bare file name.
    ''' </summary>
    Private Sub lblHelpdesk_Click(sender As System.Object, e As System.EventArgs) Handles lblHelpdesk.Click, lblHelpdeskMain.Click
        Process.Start("Helpdesk.exe")
    End Sub

    ''' <summary>
    ''' The four snapshots create a key for every TextBox, ComboBox and CheckBox under each family
    ''' prefix. The explicit defaults below then overwrite chosen keys, and the write-back at the
    ''' end puts values on screen. Because SetValuesDictionary runs after the constructor's presets,
    ''' those presets become every family's starting value unless they are overwritten here.
    ''' </summary>
    Private Sub SetDictionary()
        SetValuesDictionary(DATA_TYPE.DRY, Me.Controls)
        SetValuesDictionary(DATA_TYPE.CONDENSER, Me.Controls)
        SetValuesDictionary(DATA_TYPE.BRINE, Me.Controls)
        SetValuesDictionary(DATA_TYPE.UNIT, Me.Controls)

        ' DRY

        Dim GenericKey As String = ""
        ' With DRY the prefix is "DRY_", so the next line stores "25" under "DRY_Text1".
        GenericKey = DATA_TYPE.DRY.ToString & "_"
        SetValueDictionary(GenericKey & Text1.Name, "25")
        SetValueDictionary(GenericKey & txtRange.Name, "10")
        SetValueDictionary(GenericKey & cmbType.Name, "0")
        SetValueDictionary(GenericKey & cmdFinsMat.Name, "0")
        SetValueDictionary(GenericKey & cmbConfCondersersBrine.Name, "0")
        SetValueDictionary(GenericKey & cmbDryCondenser_Supply.Name, "3")
        SetValueDictionary(GenericKey & cmbFinsTyp.Name, "0")
        ' The value parameter is a String, so the numeric literal 25 is stored as "25", the same
        ' as the quoted defaults.
        SetValueDictionary(GenericKey & txtTempAirIn.Name, 25)
        SetValueDictionary(GenericKey & txtRHIN.Name, 55)
        SetValueDictionary(GenericKey & txtTemp.Name, "40")
        SetValueDictionary(GenericKey & txtASL.Name, "30")
        SetValueDictionary(GenericKey & Text6.Name, "")
        SetValueDictionary(GenericKey & txtTempOut.Name, "35")
        ' A stored "-1" leaves no unit selected. SetTextValuesDictionary skips this combo, and
        ' SetSelectedUnitDictionary converts "-1" to SelectedIndex -1.
        SetValueDictionary(GenericKey & cmbSelectedUnit.Name, "-1")
        SetValueDictionary(GenericKey & txtFlow.Name, "1")

        ' CONDENSER

        GenericKey = DATA_TYPE.CONDENSER.ToString & "_"
        SetValueDictionary(GenericKey & Text1.Name, "25")
        SetValueDictionary(GenericKey & txtRange.Name, "10")
        SetValueDictionary(GenericKey & cmbType.Name, "0")
        SetValueDictionary(GenericKey & cmdFinsMat.Name, "0")
        SetValueDictionary(GenericKey & cmbConfCondersersBrine.Name, "0")
        SetValueDictionary(GenericKey & cmbDryCondenser_Supply.Name, "3")
        SetValueDictionary(GenericKey & cmbFinsTyp.Name, "0")
        SetValueDictionary(GenericKey & txtTempAirIn.Name, 25)
        SetValueDictionary(GenericKey & txtTemp.Name, 40)
        SetValueDictionary(GenericKey & txtASL.Name, 30)
        SetValueDictionary(GenericKey & Text6.Name, "")
        SetValueDictionary(GenericKey & txtTempOut.Name, "")
        SetValueDictionary(GenericKey & cmbSelectedUnit.Name, "-1")
        SetValueDictionary(GenericKey & txtREcalcSF.Name, "0")
        SetValueDictionary(GenericKey & txtREcalcCCC.Name, "0")

        ' BRINE

        GenericKey = DATA_TYPE.BRINE.ToString & "_"
        SetValueDictionary(GenericKey & Text1.Name, "25")
        ' For ComboBoxes the stored text is a list index, not a displayed value: "2" selects the
        ' third entry.
        SetValueDictionary(GenericKey & cmbType.Name, "2")
        SetValueDictionary(GenericKey & cmbTempIn.Name, "5")
        SetValueDictionary(GenericKey & cmbDeltaT.Name, "1")
        SetValueDictionary(GenericKey & txtASL.Name, 30)
        SetValueDictionary(GenericKey & txtTemp.Name, "-8")
        SetValueDictionary(GenericKey & txtTempOut.Name, "-4")
        SetValueDictionary(GenericKey & txtRHIN.Name, 95)
        SetValueDictionary(GenericKey & txtRange.Name, "10")
        SetValueDictionary(GenericKey & txtNoiseCoolersDry.Name, "")
        SetValueDictionary(GenericKey & txtFlow.Name, "1,5")
        SetValueDictionary(GenericKey & txtREcalcSF.Name, "10")
        SetValueDictionary(GenericKey & txtREcalcCCC.Name, "0")
        SetValueDictionary(GenericKey & txtPressureDropMin.Name, "20")
        SetValueDictionary(GenericKey & txtPressureDropMax.Name, "60")

        ' UNIT

        GenericKey = DATA_TYPE.UNIT.ToString & "_"
        SetValueDictionary(GenericKey & Text1.Name, "25")
        SetValueDictionary(GenericKey & txtRange.Name, "10")
        SetValueDictionary(GenericKey & cmbType.Name, "0")
        SetValueDictionary(GenericKey & cmbTempIn.Name, "5")
        SetValueDictionary(GenericKey & cmbDeltaT.Name, "3")
        SetValueDictionary(GenericKey & txtASL.Name, 30)
        SetValueDictionary(GenericKey & txtNoiseCoolersDry.Name, "")

        ' The four write-backs run in sequence over the same controls, so when this method ends
        ' the screen shows the UNIT set, which is applied last.
        SetTextValuesDictionary(DATA_TYPE.DRY, Me.Controls)
        SetTextValuesDictionary(DATA_TYPE.CONDENSER, Me.Controls)
        SetTextValuesDictionary(DATA_TYPE.BRINE, Me.Controls)
        SetTextValuesDictionary(DATA_TYPE.UNIT, Me.Controls)

    End Sub

    ''' <summary>
    ''' The active family supplies the prefix. For example, BRINE with generic_key "txtFlow" gives
    ''' "BRINE_txtFlow". When TIPO_DATO_DA_RICERCARE matches none of the cases, as with NONE, the
    ''' key stays "_txtFlow".
    ''' </summary>
    Private Sub SetValueDictionaryGeneric(generic_key As String, value As String)
        Dim _key As String = "_" & generic_key
        Select Case TIPO_DATO_DA_RICERCARE
            Case DATA_TYPE.DRY
                _key = DATA_TYPE.DRY.ToString & _key
            Case DATA_TYPE.CONDENSER
                _key = DATA_TYPE.CONDENSER.ToString & _key
            Case DATA_TYPE.BRINE
                _key = DATA_TYPE.BRINE.ToString & _key
            Case DATA_TYPE.UNIT
                _key = DATA_TYPE.UNIT.ToString & _key
        End Select

        ' The value is assigned through Item first, and Add is used only if that assignment
        ' throws.
        Try
            dictionaryValue.Item(_key) = value
        Catch ex As Exception
            dictionaryValue.Add(_key, value)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike SetValueDictionaryGeneric, the caller passes the full prefixed key.
    ''' </summary>
    Private Sub SetValueDictionary(_key As String, value As String)
        Try
            dictionaryValue.Item(_key) = value
        Catch ex As Exception
            dictionaryValue.Add(_key, value)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current inputs of every control under the given family. Containers are descended
    ''' recursively, except pnlDimProduct, whose cold-room fields are kept out of the per-family
    ''' store. pnlDimProduct then falls to the Else branch, and being none of the three handled
    ''' types, it stores nothing.
    ''' </summary>
    Private Sub SetValuesDictionary(DATA_TYPE As DATA_TYPE, Controlli As Control.ControlCollection)
        AVVIO = True
        ' The key is the family name, an underscore and the control name, for example
        ' "DRY_txtTemp".
        Dim _key As String = DATA_TYPE.ToString
        For Each t As Control In Controlli
            If t.Controls.Count > 0 And Not t.Name = pnlDimProduct.Name Then
                SetValuesDictionary(DATA_TYPE, t.Controls)
            Else
                If TypeOf (t) Is TextBox Then
                    Try
                        dictionaryValue.Item(_key & "_" & t.Name) = t.Text
                    Catch ex As Exception
                        dictionaryValue.Add(_key & "_" & t.Name, t.Text)
                    End Try
                ElseIf TypeOf (t) Is ComboBox Then
                    Dim cmb As ComboBox = t
                    Try
                        ' A combo with an empty list leaves its existing key untouched. If the
                        ' assignment throws, "" is added instead of the index.
                        If cmb.Items.Count > 0 Then
                            dictionaryValue.Item(_key & "_" & t.Name) = cmb.SelectedIndex.ToString
                        End If
                    Catch ex As Exception
                        dictionaryValue.Add(_key & "_" & t.Name, "")
                    End Try
                ElseIf TypeOf (t) Is CheckBox Then
                    Dim chk As CheckBox = t
                    Try
                        ' Checked is stored as the String "True" or "False", which CBool reads
                        ' back in SetTextValuesDictionary.
                        dictionaryValue.Item(_key & "_" & t.Name) = chk.Checked
                    Catch ex As Exception
                        dictionaryValue.Add(_key & "_" & t.Name, "")
                    End Try
                End If
            End If
        Next
        AVVIO = False
    End Sub

    ''' <summary>
    ''' Mirrors SetValuesDictionary in the same traversal order, writing stored values into the
    ''' controls. The previous AVVIO value is kept and restored. As a result, a recursive call, or a
    ''' caller that has already raised the flag, still sees it raised, and the change events fired
    ''' by setting Text, SelectedIndex or Checked skip Clean and SafetyFactorWork.
    ''' </summary>
    Private Sub SetTextValuesDictionary(DATA_TYPE As DATA_TYPE, Controlli As Control.ControlCollection)
        Dim prevAvvio As Boolean = AVVIO
        AVVIO = True
        Dim _key As String = DATA_TYPE.ToString

        Dim cmb As ComboBox
        Dim t2 As String
        Dim chk As CheckBox
        Dim checkbox_checked As String

        For Each t As Control In Controlli
            If t.Controls.Count > 0 And Not t.Name = pnlDimProduct.Name Then
                'chiamata ricorsiva al metodo
                SetTextValuesDictionary(DATA_TYPE, t.Controls)
            Else

                If TypeOf (t) Is TextBox Then
                    Try
                        ' If the read fails, the box is emptied rather than keeping the value of
                        ' the previous family.
                        t.Text = dictionaryValue.Item(_key & "_" & t.Name)
                    Catch ex As Exception
                        t.Text = ""
                    End Try
                ElseIf TypeOf (t) Is ComboBox And Not t.Name = cmbSelectedUnit.Name Then
                    cmb = t

                    Try
                        t2 = dictionaryValue.Item(_key & "_" & t.Name)
                        If cmb.Items.Count > 0 Then
                            ' An empty or "-1" value selects the first entry. A non-numeric value
                            ' makes Convert.ToInt32 throw, and an index past the end makes the
                            ' SelectedIndex setter throw; in both cases the Catch also selects the
                            ' first entry.
                            If (t2 = "" Or t2 = "-1") Then
                                cmb.SelectedIndex = 0
                            Else
                                cmb.SelectedIndex = Convert.ToInt32(t2)
                            End If
                        Else
                            ' An empty list can only have no selection.
                            cmb.SelectedIndex = -1
                        End If


                    Catch ex As Exception
                        If cmb.Items.Count > 0 Then
                            cmb.SelectedIndex = 0
                        Else
                            cmb.SelectedIndex = -1
                        End If
                    End Try
                ElseIf TypeOf (t) Is CheckBox Then
                    chk = t
                    Try
                        ' When the key is missing, or CBool fails on the "" that
                        ' SetValuesDictionary stores after a failed assignment, the Catch is empty
                        ' and the box keeps its current state.
                        checkbox_checked = dictionaryValue.Item(_key & "_" & t.Name)
                        chk.Checked = CBool(checkbox_checked)
                    Catch ex As Exception

                    End Try
                End If
            End If
        Next
        AVVIO = prevAvvio
    End Sub

    ''' <summary>
    ''' Restores the unit choice from the family key, for example "DRY_cmbSelectedUnit". A missing
    ''' key, a non-numeric value or an index beyond the list all end in the Catch with no selection.
    ''' </summary>
    Private Sub SetSelectedUnitDictionary(DATA_TYPE As DATA_TYPE)
        Try
            If cmbSelectedUnit.Items.Count > 0 Then
                cmbSelectedUnit.SelectedIndex = Convert.ToInt32(dictionaryValue.Item(DATA_TYPE.ToString & "_" & cmbSelectedUnit.Name))
            Else
                cmbSelectedUnit.SelectedIndex = -1
            End If

        Catch ex As Exception
            cmbSelectedUnit.SelectedIndex = -1
        End Try
    End Sub

    ''' <summary>
    ''' Builds the key the same way as SetValueDictionaryGeneric. There is no Try here, so a failed
    ''' read reaches the caller.
    ''' </summary>
    Private Function GetValueDictionary(generic_key As String) As String

        Dim _key As String = "_" & generic_key

        Select Case TIPO_DATO_DA_RICERCARE
            Case DATA_TYPE.DRY
                _key = DATA_TYPE.DRY.ToString & _key
            Case DATA_TYPE.CONDENSER
                _key = DATA_TYPE.CONDENSER.ToString & _key
            Case DATA_TYPE.BRINE
                _key = DATA_TYPE.BRINE.ToString & _key
            Case DATA_TYPE.UNIT
                _key = DATA_TYPE.UNIT.ToString & _key
        End Select
        Return dictionaryValue.Item(_key)
    End Function

    ''' <summary>
    ''' The loading overlay is sized to the form, placed at its origin and brought to the front, so
    ''' it covers everything while the dictionary is built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        pnlLoading.Visible = True
        pnlLoading.Size = Size
        pnlLoading.Location = New Point(0, 0)
        pnlLoading.BringToFront()
        Me.CenterCtl(pnlLoadingCenter, pnlLoading)
        ' Top is set explicitly after CenterCtl. For example, a 600-high overlay with a 100-high
        ' centre box gives 300 - 50 - 20 = 230.
        pnlLoadingCenter.Top = CInt(pnlLoading.Height / 2 - pnlLoadingCenter.Height / 2 - 20)
        ' The flow combo holds a single unit, which is selected.
        cmbFlow.Items.Clear()
        cmbFlow.Items.Add("l/s")
        cmbFlow.SelectedIndex = 0
        If regCtl.RenlazoFanChoose Then
            ' The ERP fan choice is preset only when RenlazoFanChoose is set.
            cmbFansERP.SelectedIndex = 3
        End If
        cmbFansPrementeAspirante.SelectedIndex = 1
        cmbAirProperties.SelectedIndex = 0
        ' The combo presets above must come before SetDictionary, because its snapshot records
        ' them as each family's stored indexes.
        ConvertTextSize(Me.Controls)
        SetDictionary()
        HideWait()
    End Sub

    ''' <summary>
    ''' Passes Nothing for both the sender and the event arguments.
    ''' </summary>
    Private Sub cmbType_TextChanged(sender As Object, e As System.EventArgs) Handles cmbType.TextChanged
        Combo1_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' No family inputs are stored here, because picDim_Click already stored them and set
    ''' TIPO_DATO_DA_RICERCARE to NONE.
    ''' </summary>
    Private Sub lblDimHome_Click(sender As Object, e As EventArgs) Handles lblDimHome.Click
        InvisibleAllPanels(True)
    End Sub

    Private Sub lblHomeUnit_Click(sender As Object, e As EventArgs) Handles lblHomeUnit.Click
        ' The inputs are stored under the type being left, and no type stays active, so picking
        ' the same family again from home loads it instead of exiting early.
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.NONE
        InvisibleAllPanels(True)
    End Sub

    Private Sub picDim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDim.Click, lblDim.Click, PictureBox2.Click
        ShowWait()
        ' As at a family change, the inputs are stored under the type being left. The cold room is
        ' no product family, so the family pictures load theirs again from here.
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.NONE
        InvisibleAllPanels(False)
        lblHeaderTitle.Text = Translate(lblDim.Tag.ToString, countryLang)
        lblHeaderTitle.Tag = lblDim.Tag

        ' Database and user entries are read again each time, so products and materials saved in
        ' their panels are listed on return.
        ColdRoomProductsDict = ColdRoomProduct.GetAllProducts()
        ColdRoomMaterialsDict = ColdRoomMaterial.GetAllMaterials()
        ' Both lists are cleared before they are refilled, so repeated visits do not duplicate
        ' entries.
        cmbDimProduct.Items.Clear()
        For Each product As String In ColdRoomProductsDict.Keys
            cmbDimProduct.Items.Add(product)
        Next
        cmbMaterials.Items.Clear()
        For Each material As String In ColdRoomMaterialsDict.Keys
            cmbMaterials.Items.Add(material)
        Next

        pnlDimProduct.Visible = True
        HideWait()
    End Sub

    Private Sub cmbDimProduct_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDimProduct.SelectedIndexChanged
        ' The list holds the dictionary keys, so the picked entry names its product. Clearing the
        ' list leaves no selection and the fields as they were.
        If cmbDimProduct.SelectedIndex < 0 Then Exit Sub
        Dim cp As ColdRoomProduct = ColdRoomProductsDict.Item(cmbDimProduct.SelectedItem.ToString)
        txtDimTFreeze.Text = CStr(cp.TFreeze)
        txtDimSpecificHeatUp.Text = CStr(cp.SpecificHeatUp)
        txtDimSpecificHeatEqual.Text = CStr(cp.SpecificHeatEqual)
        txtDimSpecificHeatDown.Text = CStr(cp.SpecificHeatDown)
        txtDimHeatRespiration.Text = CStr(cp.HeatRespiration)
    End Sub

    Private Sub cmbMaterials_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMaterials.SelectedIndexChanged
        If cmbMaterials.SelectedIndex < 0 Then Exit Sub
        ' As with products, the picked text is the dictionary key. Only the dispersion field is
        ' filled from a material.
        Dim cmat As ColdRoomMaterial = ColdRoomMaterialsDict.Item(cmbMaterials.SelectedItem.ToString)
        txtDimIsolationDispersion.Text = CStr(cmat.Dispersion)
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the value. The product fields filled
    ''' from cmbDimProduct are not in this list.
    ''' </summary>
    Private Sub txtDim_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtDimWeight.Enter, _
    txtDimTStart.Enter, _
    txtDimHStart.Enter, _
    txtDimTFinal.Enter, _
    txtDimHFinal.Enter, _
    txtDimTimeCooling.Enter, _
    txtDimPeople.Enter, _
    txtDimCovenant.Enter, _
    txtDimRoomT.Enter, _
    txtDimLength.Enter, _
    txtDimWidth.Enter, _
    txtDimHeight.Enter, _
    txtDimIsolationThickness.Enter, _
    txtDimIsolationDispersion.Enter, _
    txtDimLighting.Enter, _
    txtDimSpacePeople.Enter, _
    txtDimTExt.Enter
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtDimRoom_TextChanged(sender As Object, e As EventArgs) Handles txtDimLength.TextChanged, txtDimWidth.TextChanged, txtDimHeight.TextChanged, txtDimPeople.TextChanged
        ' The room volume and surfaces and the people loss of a shown result no longer match the
        ' inputs, so the result and its print view are dropped.
        dimResult.RemovePrint()
        dimResult.Visible = False
    End Sub

    ''' <summary>
    ''' Every cold-room input must convert with CDbl in the current culture, as the product and
    ''' material panels check theirs. The first field that does not is reported and focused.
    ''' </summary>
    Private Function CheckDimInput() As Boolean
        ' fields and captions are parallel arrays of 22 entries each, where captions(i) names
        ' fields(i) in the message. Both arrays must keep the same order.
        Dim fields() As TextBox = {txtDimTFreeze, txtDimSpecificHeatUp, txtDimSpecificHeatEqual, txtDimSpecificHeatDown, txtDimHeatRespiration, txtDimWeight, _
                                   txtDimTStart, txtDimHStart, txtDimTFinal, txtDimHFinal, txtDimTimeCooling, txtDimRoomT, txtDimLength, txtDimWidth, txtDimHeight, _
                                   txtDimIsolationThickness, txtDimIsolationDispersion, txtDimLighting, txtDimPeople, txtDimSpacePeople, txtDimCovenant, txtDimTExt}
        Dim captions() As Label = {lblDimTFreeze, lblDimSpecificHeatUp, lblDimSpecificHeatEqual, lblDimSpecificHeatDown, lblDimHeatRespiration, lblDimWeight, _
                                   lblDimTStart, lblDimHStart, lblDimTFinal, lblDimHFinal, lblDimTimeCooling, lbDimRoomT, lblDimLength, lblDimWidth, lblDimHeight, _
                                   lblDimIsolationThickness, lblDimIsolationDispersion, lblDimLighting, lblDimPeople, lblDimSpacePeople, lblDimCovenant, lblDimTExt}
        For i As Integer = 0 To fields.Length - 1
            Try
                ' dbl is only a conversion test. Blank text also throws, so an empty field fails
                ' the check.
                Dim dbl As Double = CDbl(fields(i).Text)
            Catch ex As Exception
                MessageBox.Show("Invalid value for " & captions(i).Text)
                fields(i).Focus()
                Return False
            End Try
        Next
        Return True
    End Function

    Private Sub picDimTest_Click(sender As Object, e As EventArgs) Handles picDimTest.Click
        ' Tests the inputs without starting the calculation.
        If CheckDimInput() Then MessageBox.Show(Translate("Ok", countryLang))
    End Sub

    Private Sub picDimGo_Click(sender As Object, e As EventArgs) Handles picDimGo.Click
        ' Once this check passes, nothing changes the fields before the CDbl calls below, so none
        ' of those conversions can fail.
        If Not CheckDimInput() Then Exit Sub

        Dim TFrost As Double = CDbl(txtDimTFreeze.Text)
        ' TGreater, TEqual and TSmaller carry the Up, Equal and Down specific-heat fields, in that
        ' order.
        Dim TGreater As Double = CDbl(txtDimSpecificHeatUp.Text)
        Dim TEqual As Double = CDbl(txtDimSpecificHeatEqual.Text)
        Dim TSmaller As Double = CDbl(txtDimSpecificHeatDown.Text)
        Dim HeatRespiration As Double = CDbl(txtDimHeatRespiration.Text)
        Dim Weight As Double = CDbl(txtDimWeight.Text)
        Dim TStart As Double = CDbl(txtDimTStart.Text)
        Dim HStart As Double = CDbl(txtDimHStart.Text)
        Dim TFinish As Double = CDbl(txtDimTFinal.Text)
        Dim HFinish As Double = CDbl(txtDimHFinal.Text)
        Dim TimeCooling As Double = CDbl(txtDimTimeCooling.Text)
        Dim TCell As Double = CDbl(txtDimRoomT.Text)
        Dim LengthCell As Double = CDbl(txtDimLength.Text)
        Dim WidthCell As Double = CDbl(txtDimWidth.Text)
        Dim HeightCell As Double = CDbl(txtDimHeight.Text)
        Dim TicknessIsolation As Double = CDbl(txtDimIsolationThickness.Text)
        Dim PhysicalDissipation As Double = CDbl(txtDimIsolationDispersion.Text)
        Dim Lighting As Double = CDbl(txtDimLighting.Text)
        Dim People As Double = CDbl(txtDimPeople.Text)
        Dim SurfaceForPeople As Double = CDbl(txtDimSpacePeople.Text)
        Dim DissipationForPeople As Double = CDbl(txtDimCovenant.Text)
        Dim TOut As Double = CDbl(txtDimTExt.Text)

        ' The library writes each output through its ByRef argument, here the fields of res.
        Dim res As CELLWORK_RESULT
        CellWork(TFrost, TGreater, TEqual, TSmaller, HeatRespiration, Weight, TStart, HStart, TFinish, HFinish, TimeCooling, _
                 TCell, LengthCell, WidthCell, HeightCell, TicknessIsolation, PhysicalDissipation, Lighting, People, SurfaceForPeople, DissipationForPeople, TOut, _
                 res.DeltaT, res.EnergyCoolFromUp, res.EnergyFrost, res.EnergyCoolFromDown, res.EnergyTotal, res.PowerCool, res.EnergyHeatRespiration, _
                 res.CellVolume, res.CellBaseDim, res.CellInternalDim, res.LoadingDensity, res.WallsLoss, res.LightLoss, res.PeopleLoss, res.TotalPower)

        ' The result view receives the product name, every input, every output and the language,
        ' so it can show and print them without reading the form.
        dimResult.SetValues(cmbDimProduct.Text, TFrost, TGreater, TEqual, TSmaller, HeatRespiration, Weight, TStart, HStart, TFinish, HFinish, TimeCooling, _
                            TCell, LengthCell, WidthCell, HeightCell, TicknessIsolation, PhysicalDissipation, Lighting, People, SurfaceForPeople, DissipationForPeople, TOut, _
                            res.DeltaT, res.EnergyCoolFromUp, res.EnergyFrost, res.EnergyCoolFromDown, res.EnergyTotal, res.PowerCool, res.EnergyHeatRespiration, _
                            res.CellVolume, res.CellBaseDim, res.CellInternalDim, res.LoadingDensity, res.WallsLoss, res.LightLoss, res.PeopleLoss, res.TotalPower, countryLang)

        ' The result's cancel removes it from the form and shows the inputs again, so it is added
        ' back here each time.
        pnlDimProduct.Visible = False
        Me.Controls.Add(dimResult)
        dimResult.Visible = True
        dimResult.BringToFront()
    End Sub

    Private Sub picOkLang_Click(sender As Object, e As EventArgs) Handles picOkLang.Click
        Dim RecordVALUE As OleDb.OleDbCommand

        ' The language comes from the combo Text, so it is whatever is displayed there, not an
        ' index.
        countryLang = cmbPaese.Text
        printLang = cmbLinguaStampa.Text
        ' A wait time that is not a whole number keeps the previous one.
        Dim wait As Integer
        If Integer.TryParse(txtWait.Text, wait) Then TimeoutMS = wait

        ' Stored where SelectLanguages reads them at the next start.
        RecordVALUE = New OleDb.OleDbCommand("UPDATE Configurazione SET Lingua=?, Stampa=?", ConfDBConnection)
        RecordVALUE.Parameters.AddWithValue("@Lingua", countryLang)
        RecordVALUE.Parameters.AddWithValue("@Stampa", printLang)
        RecordVALUE.ExecuteNonQuery()

        TranslateMe()
        InvisibleAllPanels(True)
    End Sub

    Private Sub cmbDryCondenser_Supply_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDryCondenser_Supply.SelectedIndexChanged
        ' The remote list is refreshed first. The coil grid rows are then dropped because they
        ' were computed for the previous supply; the Nothing check guards against calls before the
        ' grid exists.
        AGGIORNA_LISTA_REMOTI()
        'cancello le righe nella griglia della batteria
        If gridCondersersDry Is Nothing Then Exit Sub
        gridCondersersDry.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Hides both input groups, then shows exactly one of them: the flow rate with its unit, or the
    ''' outlet temperature with its unit.
    ''' </summary>
    Private Sub SwitchMode(inputMode As INPUT_MODE)
        lblFlow.Visible = False
        txtFlow.Visible = False
        cmbFlow.Visible = False
        lblTempOrOut.Visible = False
        txtTempOut.Visible = False
        lblTempOutUnit.Visible = False

        If inputMode = INPUT_MODE.FLOWRATE Then
            lblFlow.Visible = True
            txtFlow.Visible = True
            cmbFlow.Visible = True
        Else
            lblTempOrOut.Visible = True
            txtTempOut.Visible = True
            lblTempOutUnit.Visible = True
        End If
    End Sub

    Private Enum INPUT_MODE
        FLOWRATE
        TOUT
    End Enum

    ''' <summary>
    ''' Each family remembers its own mode, and both start at TOUT, so the first click for a family
    ''' switches it to flow rate.
    ''' </summary>
    Private lastDryInputMode As INPUT_MODE = INPUT_MODE.TOUT
    Private lastBrineInputMode As INPUT_MODE = INPUT_MODE.TOUT

    ''' <summary>
    ''' Worked case: with DRY active and lastDryInputMode at TOUT, the mode becomes FLOWRATE and the
    ''' flow fields are shown. For CONDENSER, UNIT or NONE no mode changes and no field is shown or
    ''' hidden, but Clean has already run.
    ''' </summary>
    Private Sub cmdSwitchMode_Click(sender As Object, e As EventArgs) Handles cmdSwitchMode.Click
        Clean()
        Dim setModeNow As Boolean = False
        Dim modeToSwitch As INPUT_MODE = INPUT_MODE.TOUT
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
            If lastDryInputMode = INPUT_MODE.FLOWRATE Then
                lastDryInputMode = INPUT_MODE.TOUT
            Else
                lastDryInputMode = INPUT_MODE.FLOWRATE
            End If
            modeToSwitch = lastDryInputMode
            setModeNow = True
        ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
            If lastBrineInputMode = INPUT_MODE.FLOWRATE Then
                lastBrineInputMode = INPUT_MODE.TOUT
            Else
                lastBrineInputMode = INPUT_MODE.FLOWRATE
            End If
            modeToSwitch = lastBrineInputMode
            setModeNow = True
        End If
        If setModeNow Then SwitchMode(modeToSwitch)
    End Sub

    Private Sub Text6_TextChanged(sender As Object, e As EventArgs) Handles Text6.TextChanged
        NoiseDataChanged()
    End Sub

    Private Sub txtNoiseM_TextChanged(sender As Object, e As EventArgs) Handles txtNoiseM.TextChanged
        NoiseDataChanged()
    End Sub
    Private Sub cmbNoiseReflectionSurfaces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNoiseReflectionSurfaces.SelectedIndexChanged
        NoiseDataChanged()
    End Sub

    ''' <summary>
    ''' Applies only to dry coolers and condensers. Results are cleared unless values are being
    ''' loaded, but the unit selection is dropped even during a load.
    ''' </summary>
    Private Sub NoiseDataChanged()
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            If Not AVVIO Then
                RIPULISCI2()
            End If
            cmbSelectedUnit.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' There is no As clause, so the rounded Double is returned as Object. For surface 10: (140 +
    ''' 70) * 1.062 * 1.1 = 245.322, multiplied by the leading factor gives about 275.93, which
    ''' Math.Round makes 276.
    ''' </summary>
    Private Function CataphoresisPrice(surface As Double)
        ' ALLUMINIO - COSTO SOVRAPPREZZO CATAFORESI
        Return Math.Round(1.1247600000000002 * (140 + 7 * surface) * 1.062 * 1.1, 0)
    End Function

    ''' <summary>
    ''' Nothing is cleared while stored values are written back. Families other than DRY and
    ''' CONDENSER, including NONE, use RIPULISCI.
    ''' </summary>
    Private Sub Clean()
        If AVVIO Then Exit Sub
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            RIPULISCI2()
        Else
            RIPULISCI()
        End If
    End Sub

    ''' <summary>
    ''' cmbTempIn is wired both here and in cmbInput_SelectedValueChanged, so a new selection can
    ''' call Clean twice.
    ''' </summary>
    Private Sub TxtInput_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtTempAirIn.TextChanged, txtRange.TextChanged, Text1.TextChanged, txtASL.TextChanged, txtTempOut.TextChanged, txtFlow.TextChanged, txtPressureDropMax.TextChanged, txtPressureDropMin.TextChanged, cmbTempIn.TextChanged
        Clean()
    End Sub

    Private Sub cmbInput_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmdFinsMat.SelectedValueChanged, cmbFlow.SelectedValueChanged, cmbFinsTyp.SelectedValueChanged, cmbDeltaT.SelectedValueChanged, cmbTypeInvisible.SelectedValueChanged, cmbType.SelectedValueChanged, cmbTempIn.SelectedValueChanged
        Clean()
    End Sub

    Private Sub chkRecommended_CheckedChanged(sender As Object, e As EventArgs) Handles chkRecommended.CheckedChanged
        ' Recommended picks the series from the inlet temperature, so the series boxes are
        ' editable only without it, as the designer leaves them.
        chkS3.Enabled = Not chkRecommended.Checked
        chkH4.Enabled = Not chkRecommended.Checked
        chkM6.Enabled = Not chkRecommended.Checked
        chkN7.Enabled = Not chkRecommended.Checked
        chkL8.Enabled = Not chkRecommended.Checked
        chkV10.Enabled = Not chkRecommended.Checked
        chkI12.Enabled = Not chkRecommended.Checked
        Clean()
    End Sub

    Private Sub cmbTubesMaterial_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTubesMaterial.SelectedIndexChanged
        ' The model list holds only coils of the chosen tube material.
        UpdateBrineUnitList()
        Clean()
    End Sub

    ''' <summary>
    ''' For BRINE, the safety factor is set only with frost checked: -20 gives "15", -5 gives "10",
    ''' and 3 gives "0". The boundaries fall upward, so -15 gives "10" and 0 gives "0". For DRY, 85
    ''' gives "15", 70 gives "10", and exactly 60 gives "0". Text that does not parse in the current
    ''' culture leaves the field as it was, and other families are ignored.
    ''' </summary>
    Private Sub SafetyFactorWork()
        If AVVIO Then Exit Sub
        Select Case TIPO_DATO_DA_RICERCARE
            Case DATA_TYPE.BRINE
                If Not chkFrost.Checked Then
                    Exit Sub
                End If
                Dim tmp As Double
                If Not Double.TryParse(txtTemp.Text, tmp) Then Exit Sub
                If tmp < -15 Then
                    txtREcalcSF.Text = "15"
                ElseIf tmp < 0 Then
                    txtREcalcSF.Text = "10"
                Else
                    txtREcalcSF.Text = "0"
                End If
            Case DATA_TYPE.DRY
                Dim tmp As Double
                If Not Double.TryParse(txtTemp.Text, tmp) Then Exit Sub
                If tmp > 80 Then
                    txtREcalcSF.Text = "15"
                ElseIf tmp > 60 Then
                    txtREcalcSF.Text = "10"
                Else
                    txtREcalcSF.Text = "0"
                End If
        End Select
    End Sub

    Private Sub txtTemp_TextChanged(sender As Object, e As EventArgs) Handles txtTemp.TextChanged
        ' Results are cleared before the safety factor is recomputed from the new temperature.
        TxtInput_TextChanged(sender, e)
        SafetyFactorWork()
    End Sub

    ''' <summary>
    ''' Drops the first and last space-separated words and returns what lies between them. For
    ''' example, "X 42 Y" gives "42", and "X 4 2 Y" gives "4 2". After Trim, a space at index 0 is
    ''' impossible, so cutAt &lt;= 0 means no space was found; "X Y" therefore returns Nothing at
    ''' the second cut.
    ''' </summary>
    Private Function GetHeaderDiameterFromREcalcCode(REcalcCode As String) As String
        If REcalcCode Is Nothing Then Return Nothing
        Dim ret As String = REcalcCode.Trim
        Dim cutAt As Integer
        cutAt = ret.IndexOf(" ")
        If cutAt <= 0 Then Return Nothing
        ret = ret.Substring(cutAt + 1)
        cutAt = ret.LastIndexOf(" ")
        If cutAt <= 0 Then Return Nothing
        ret = ret.Substring(0, cutAt)
        Return ret
    End Function

    ''' <summary>
    ''' Takes the current selection through the ByRef arguments of GetDryCondenserGetSelectedItem
    ''' and uses only the fan. With no fan, both labels are emptied.
    ''' </summary>
    Private Sub ShowFanDetails()
        ' APPENDIX FAN TABLE CONTROL
        Dim x As DryCondenserData = Nothing
        Dim f As Fan = Nothing
        Dim rowCode As String = Nothing
        Dim REcalcCode As String = Nothing
        GetDryCondenserGetSelectedItem(x, f, rowCode, REcalcCode)

        If f Is Nothing Then
            lblFanDetails.Text = ""
            lblFanDescription.Text = ""
        Else
            ' TMIN and TMAX are shown with group separators and at most one decimal, joined by a
            ' slash.
            lblFanDetails.Text = f.DIR & " " & f.TIPO & " " & f.V_COSTR & " " & f.ERP & " " & f.TMIN.ToString("#,##0.#") & "/" & f.TMAX.ToString("#,##0.#")
            ' A fan whose STD is not "S" is marked with a leading asterisk.
            If Not f.STD = "S" Then lblFanDetails.Text = "*" & lblFanDetails.Text
            lblFanDescription.Text = f.DESCRIZIONE
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of the reader, so the caller must pass a reader that has not been
    ''' read yet. No rows, or a null field, gives "Not found" and leaves PREZZO_TMP unchanged.
    ''' Otherwise the price times the multiplier goes through ManagePrice, and the resulting p is
    ''' both added to the running PREZZO_TMP and returned as text. For example, 100 with multiplier
    ''' 1.5 adds 150.
    ''' </summary>
    Private Function OptionalPriceString(ByVal field As String, ByVal dr As System.Data.OleDb.OleDbDataReader, ByVal multiplier As Double, ByRef PREZZO_TMP As Double) As Object
        If Not dr.HasRows Then Return "Not found"
        dr.Read()
        Dim PREZZO As Object = dr.Item(field)
        If PREZZO Is Nothing OrElse IsDBNull(PREZZO) Then Return "Not found"
        Dim p As Double = CDbl(PREZZO) * multiplier
        ManagePrice(p)
        PREZZO_TMP = PREZZO_TMP + p
        Return CStr(p)
    End Function

    ''' <summary>
    ''' DoEvents lets the overlay paint before the caller's work blocks the UI thread. The 500 ms
    ''' sleep also runs on that thread, so every call adds half a second.
    ''' </summary>
    Public Sub ShowWait()
        pnlLoading.Visible = True
        Application.DoEvents()
        Threading.Thread.Sleep(500)
    End Sub

    Public Sub HideWait()
        pnlLoading.Visible = False
    End Sub

    Private Sub cmbUnitBrine_Supply_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnitBrine_Supply.SelectedIndexChanged
        '' PARTE DEL CHILLER
        'cancello le righe nella griglia della batteria
        If gridUnitBrine Is Nothing Then Exit Sub
        ' The chiller coil rows belong to the previous supply, so they are dropped. The Nothing
        ' check above covers calls before the grid exists.
        gridUnitBrine.Rows.Clear()
    End Sub

    ''' <summary>
    ''' A humidity change drops both result grids directly, without going through Clean.
    ''' </summary>
    Private Sub txtRHIN_TextChanged(sender As Object, e As EventArgs) Handles txtRHIN.TextChanged
        'cancello le righe nella griglia della batteria
        If gridCondersersDry IsNot Nothing Then
            gridCondersersDry.Rows.Clear()
        End If

        If gridUnitBrine IsNot Nothing Then
            gridUnitBrine.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Copies the unit names into a list for the search dialog. A non-Nothing result is assigned to
    ''' the combo Text, which selects a matching entry. The dialog is disposed explicitly, because a
    ''' form shown with ShowDialog is not disposed on close.
    ''' </summary>
    Private Sub imgSearch_Click(sender As System.Object, e As System.EventArgs) Handles imgSearch.Click
        Dim _frmSearch As New frmSearch

        Dim datas As New List(Of String)
        Dim item_list As Object
        For Each item_list In cmbSelectedUnit.Items
            datas.Add(item_list.ToString)
        Next

        _frmSearch.LoadData(lblSelectedUnit.Text, datas)
        _frmSearch.ShowDialog()

        If Not _frmSearch.result Is Nothing Then cmbSelectedUnit.Text = _frmSearch.result
        _frmSearch.Dispose()

    End Sub

    Private Sub MainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 opens the unit search only while one of the four product families is active.
        If e.KeyCode = Keys.F2 Then
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                Call imgSearch_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the default mail client with a subject that carries the registration request code.
    ''' </summary>
    Private Sub lblRequestCode_Click(sender As Object, e As EventArgs) Handles lblRequestCode.Click
        System.Diagnostics.Process.Start("mailto:helpdesk@support.example?subject=Help%20for%20" & regCtl.lblRequestCode.Text)
    End Sub

    Private Sub lblSellingConditions_Click(sender As Object, e As EventArgs) Handles lblSellingConditions.Click
        ' The PDF is looked up beside the running assembly. CodeBase is a file URI, so the path is
        ' unescaped before it is made absolute and reduced to its directory.
        Dim assemblyCodeBase As Uri = New Uri(Reflection.Assembly.GetExecutingAssembly.CodeBase)
        Dim filename As String = assemblyCodeBase.AbsolutePath
        filename = System.Uri.UnescapeDataString(filename)
        filename = System.IO.Path.GetFullPath(filename) 'puoi anche provare quest'opzione alternativa
        filename = System.IO.Path.GetDirectoryName(filename)
        filename = System.IO.Path.Combine(filename, "SellingConditions.pdf")
        System.Diagnostics.Process.Start(filename)
    End Sub

    ''' <summary>
    ''' The Nothing checks cover calls before these controls exist. For EC fans, the precision
    ''' options are cleared and locked; wiring forces the speed controller on, and otherwise a
    ''' disabled speed controller is switched off. For other fans, the precision options are
    ''' editable unless chkOptNo is checked, and wiring switches the speed controller off.
    ''' </summary>
    Private Sub ECWiringWork()
        If cmbFansType Is Nothing Then Exit Sub
        If chkOptWiring Is Nothing Then Exit Sub

        If cmbFansType.Text = "EC" Then
            chkOptWiringMotorPrecision.Checked = False
            chkWiringMotorPrecisionBypass.Checked = False
            chkOptWiringMotorPrecision.Enabled = False
            chkWiringMotorPrecisionBypass.Enabled = False
            If chkOptWiring.Checked Then
                chkOptSpeedController.Checked = True
            ElseIf Not chkOptSpeedController.Enabled Then
                chkOptSpeedController.Checked = False
            End If
        Else
            chkOptWiringMotorPrecision.Enabled = Not chkOptNo.Checked
            chkWiringMotorPrecisionBypass.Enabled = Not chkOptNo.Checked
            If chkOptWiring.Checked Then chkOptSpeedController.Checked = False
        End If
    End Sub

    Private Sub cmbFansType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFansType.SelectedIndexChanged
        ECWiringWork()
    End Sub

    ''' <summary>
    ''' The result is the value RICAVA_VALORE gives for the inlet-temperature text minus the one it
    ''' gives for the delta text.
    ''' </summary>
    Private Function TempEvap() As Double
        Return cmbTempIn.Text.RICAVA_VALORE() - cmbDeltaT.Text.RICAVA_VALORE()
    End Function

    ''' <summary>
    ''' For DRY and CONDENSER, the air inlet text is converted implicitly to Double, so non-numeric
    ''' text throws. For UNIT, the value comes from TempEvap. For BRINE and NONE, Double.MaxValue is
    ''' returned, so LowerTemperatureSuffix gives no suffix.
    ''' </summary>
    Private Function MinTemp() As Double
        Dim ret As Double = Double.MaxValue
        Select Case TIPO_DATO_DA_RICERCARE
            Case DATA_TYPE.DRY
                ret = txtTempAirIn.Text
            Case DATA_TYPE.CONDENSER
                ret = txtTempAirIn.Text
            Case DATA_TYPE.UNIT
                ret = TempEvap()
        End Select
        Return ret
    End Function

    Private Function LowerTemperatureSuffix() As String
        ' The comparison is strict: -30 gives ".LT", while exactly -25 gives "".
        If MinTemp() < -25 Then Return ".LT"
        Return ""
    End Function

End Class
