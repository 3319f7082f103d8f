''' <summary>
''' Displays the input figures and computed results passed to SetValues: each number goes into its
''' value label with two decimals, the caption labels are translated into the given language and,
''' when GlobalVars.regCtl.RenlaZoModPrint is set, both sets are also laid out as two-column text in
''' four RichTextBoxes. GetInputValues and GetOutputValues read caption and value label pairs into
''' ordered AuxDimPrint arrays, and WriteOnTextBox turns such an array into padded lines. Clicking
''' picPrint rebuilds the arrays from the labels and lays a new DimPrint control over this one, and
''' RemovePrint takes any earlier DimPrint away first, so at most one is tracked. The arrays are
''' read from the labels, so they only hold current figures after SetValues has run. picCancel
''' detaches the control from its MainForm and shows that form's pnlDimProduct again.
''' </summary>
Public Class DimResult
    ''' <summary>
    ''' The DimPrint currently shown on top of this control, or Nothing when there is none; it is
    ''' created in picPrint_Click and cleared by RemovePrint.
    ''' </summary>
    Private print As DimPrint

    ''' <summary>
    ''' Both arrays are Nothing until GetInputValues and GetOutputValues first run, and each call
    ''' replaces the array, so a caller holding the old one does not see later changes.
    ''' </summary>
    Public inputValues As PrintFunctions.AuxDimPrint() 'Se utilizarán estos arrays para pasarlo como parámetros a la función de impresión interna de la DLL que será llamada desde aquí
    Public outputValues As PrintFunctions.AuxDimPrint()
    ''' <summary>
    ''' Kept from the last SetValues call; "EN" is used only until SetValues has run once.
    ''' </summary>
    Public lang As String = "EN"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs over the controls that InitializeComponent has just created, so it must stay after
        ' that call.
        SharedFunctions.ConvertTextSize(Me.Controls)
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Detaches the overlay before disposing it and then clears the field, so the next call or a
    ''' new overlay never touches a disposed control; any exception on the way is caught and
    ''' ignored.
    ''' </summary>
    Public Sub RemovePrint()
        Try
            If Not (print Is Nothing) Then
                Me.Controls.Remove(print)
                print.Dispose()
                print = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every numeric argument is shown with ToString("N2"), which uses the current culture, e.g.
    ''' 1234.5 becomes "1,234.50" under an English culture. The lang argument shadows the field, so
    ''' Me is needed to store it.
    ''' </summary>
    Public Sub SetValues(ByVal Product As String, ByVal TFreeze As Double, _
                                          ByVal TSpecificHeatUp As Double, _
                                          ByVal TSpecificHEatEqual As Double, _
                                          ByVal TSpecificHeatDown As Double, _
                                          ByVal THeatRespiration As Double, ByVal Weight As Double, _
                                          ByVal TStart As Double, ByVal HStart As Double, ByVal TFinish As Double, ByVal HFinish As Double, ByVal TimeCooling As Double, _
                                          ByVal TCell As Double, ByVal LengthCell As Double, ByVal WidthCell As Double, ByVal HeightCell As Double, ByVal TicknessIsolation As Double, ByVal PhysicalDissipation As Double, _
                                          ByVal Lighting As Double, ByVal People As Double, ByVal SurfaceForPeople As Double, ByVal DissipationForPeople As Double, ByVal TOut As Double, ByVal DeltaT As Double, ByVal EnergyCoolFromUp As Double, _
                                          ByVal EnergyFrost As Double, ByVal EnergyCoolFromDown As Double, ByVal EnergyTotal As Double, ByVal PowerCool As Double, ByVal EnergyHeatRespiration As Double, ByVal CellVolume As Double, ByVal CellBaseDim As Double, ByVal CellInternalDim As Double, ByVal LoadingDensity As Double, ByVal WallsLoss As Double, ByVal LightLoss As Double, _
                                          ByVal PeopleLoss As Double, ByVal TotalPower As Double, ByVal lang As String)

        ' Any open DimPrint was built from the previous figures, so it is dropped before the
        ' labels change.
        Me.RemovePrint()
        Me.lang = lang

        lblProduct.Text = Product
        lblTFreeze.Text = TFreeze.ToString("N2")
        lblSpecificHeatUp.Text = TSpecificHeatUp.ToString("N2")
        lblSpecificHeatEqual.Text = TSpecificHEatEqual.ToString("N2")
        lblSpecificHeatDown.Text = TSpecificHeatDown.ToString("N2")
        lblHeatRespirationProduct.Text = THeatRespiration.ToString("N2")
        lblWeight.Text = Weight.ToString("N2")
        lblTStart.Text = TStart.ToString("N2")
        lblHStart.Text = HStart.ToString("N2")
        lblTFinal.Text = TFinish.ToString("N2")
        lblHFinal.Text = HFinish.ToString("N2")
        lblTimeCooling.Text = TimeCooling.ToString("N2")
        lblPeople.Text = People.ToString("N2")
        lblCovenant.Text = DissipationForPeople.ToString("N2")
        lblTExt.Text = TOut.ToString("N2")
        lblWidth.Text = WidthCell.ToString("N2")
        lblHeight.Text = HeightCell.ToString("N2")
        lblLength.Text = LengthCell.ToString("N2")
        lblIsolationThickness.Text = TicknessIsolation.ToString("N2")
        lblIsolationDispersion.Text = PhysicalDissipation.ToString("N2")
        lblLighting.Text = Lighting.ToString("N2")
        lblTCell.Text = TCell.ToString("N2")
        lblDeltaT.Text = DeltaT.ToString("N2")
        lblEnergyCoolFromUp.Text = EnergyCoolFromUp.ToString("N2")
        lblEneryFrost.Text = EnergyFrost.ToString("N2")
        lblEnergyCoolFromDown.Text = EnergyCoolFromDown.ToString("N2")
        lblEnergyTotal.Text = EnergyTotal.ToString("N2")
        lblCellVolume.Text = CellVolume.ToString("N2")
        lblCellBaseDim.Text = CellBaseDim.ToString("N2")
        lblSpaceForPerson.Text = SurfaceForPeople.ToString("N2")
        lblInternalDim.Text = CellInternalDim.ToString("N2")
        lblLoadingDensity.Text = LoadingDensity.ToString("N2")
        lblPowerCool.Text = PowerCool.ToString("N2")
        lblHeatRespiration.Text = EnergyHeatRespiration.ToString("N2")
        lblWallsLoss.Text = WallsLoss.ToString("N2")
        lblLightLoss.Text = LightLoss.ToString("N2")
        lblPeopleLoss.Text = PeopleLoss.ToString("N2")
        lblTotalPower.Text = TotalPower.ToString("N2")

        ' Each caption passes its current text to Translate and takes the result back, so what a
        ' label shows after this depends on the text it held when the call was made, and calling
        ' SetValues again translates the already replaced text.
        lblDimProduct.Text = CommonFuntions.Translate(lblDimProduct.Text, lang)
        lblDimTFreeze.Text = CommonFuntions.Translate(lblDimTFreeze.Text, lang)
        lblDimSpecificHeatUp.Text = CommonFuntions.Translate(lblDimSpecificHeatUp.Text, lang)
        lblDimSpecificHeatEqual.Text = CommonFuntions.Translate(lblDimSpecificHeatEqual.Text, lang)
        lblDimspecificHeatDown.Text = CommonFuntions.Translate(lblDimspecificHeatDown.Text, lang)
        lblDimHeatRespirationProduct.Text = CommonFuntions.Translate(lblDimHeatRespirationProduct.Text, lang)
        lblDimWeight.Text = CommonFuntions.Translate(lblDimWeight.Text, lang)
        lblDimTStart.Text = CommonFuntions.Translate(lblDimTStart.Text, lang)
        lblDimHStart.Text = CommonFuntions.Translate(lblDimHStart.Text, lang)
        lblDimTFinal.Text = CommonFuntions.Translate(lblDimTFinal.Text, lang)
        lblDimHFinal.Text = CommonFuntions.Translate(lblDimHFinal.Text, lang)
        lblDimTimeCooling.Text = CommonFuntions.Translate(lblDimTimeCooling.Text, lang)
        lblDimPeople.Text = CommonFuntions.Translate(lblDimPeople.Text, lang)
        lblDimCovenant.Text = CommonFuntions.Translate(lblDimCovenant.Text, lang)
        lblDimTExt.Text = CommonFuntions.Translate(lblDimTExt.Text, lang)
        lblDimWidth.Text = CommonFuntions.Translate(lblDimWidth.Text, lang)
        lblDimHeight.Text = CommonFuntions.Translate(lblDimHeight.Text, lang)
        lblDimLength.Text = CommonFuntions.Translate(lblDimLength.Text, lang)
        lblDimIsolationThickness.Text = CommonFuntions.Translate(lblDimIsolationThickness.Text, lang)
        lblDimIsolationDispersion.Text = CommonFuntions.Translate(lblDimIsolationDispersion.Text, lang)
        lblDimLighting.Text = CommonFuntions.Translate(lblDimLighting.Text, lang)
        lbDimRoomT.Text = CommonFuntions.Translate(lbDimRoomT.Text, lang)
        Label59.Text = CommonFuntions.Translate(Label59.Text, lang)
        Label58.Text = CommonFuntions.Translate(Label58.Text, lang)
        Label57.Text = CommonFuntions.Translate(Label57.Text, lang)
        Label55.Text = CommonFuntions.Translate(Label55.Text, lang)
        Label43.Text = CommonFuntions.Translate(Label43.Text, lang)
        Label54.Text = CommonFuntions.Translate(Label54.Text, lang)
        Label52.Text = CommonFuntions.Translate(Label52.Text, lang)
        lblDimSpacePeople.Text = CommonFuntions.Translate(lblDimSpacePeople.Text, lang)
        Label42.Text = CommonFuntions.Translate(Label42.Text, lang)
        Label39.Text = CommonFuntions.Translate(Label39.Text, lang)
        Label51.Text = CommonFuntions.Translate(Label51.Text, lang)
        Label50.Text = CommonFuntions.Translate(Label50.Text, lang)
        Label48.Text = CommonFuntions.Translate(Label48.Text, lang)
        Label47.Text = CommonFuntions.Translate(Label47.Text, lang)
        Label46.Text = CommonFuntions.Translate(Label46.Text, lang)
        Label38.Text = CommonFuntions.Translate(Label38.Text, lang)
        lblDimStartConditions.Text = CommonFuntions.Translate(lblDimStartConditions.Text, lang)
        lblDimIsolation.Text = CommonFuntions.Translate(lblDimIsolation.Text, lang)
        lblDimFinalConditions.Text = CommonFuntions.Translate(lblDimFinalConditions.Text, lang)
        lblDimRoomDim.Text = CommonFuntions.Translate(lblDimRoomDim.Text, lang)
        lblInput.Text = CommonFuntions.Translate(lblInput.Text, lang)
        Label60.Text = CommonFuntions.Translate(Label60.Text, lang)

        ' The editable text columns are built only when RenlaZoModPrint is set. Otherwise the panel
        ' stays hidden as in the designer.
        If (GlobalVars.regCtl.RenlaZoModPrint) Then
            ' Shown only here and never hidden again by this control, so once a call has seen the
            ' flag set the panel stays visible.
            panDimModify.Visible = True

            ' The arrays are read from the labels, so they must be built after the values and
            ' captions above have been written.
            GetInputValues()
            GetOutputValues()

            'Se escriben las dos columnas de los datos de entrada:
            Dim colsNrLeft As Integer = Math.Floor(inputValues.Length / 2)
            ' With 27 input entries Floor(27 / 2) is 13, so entries 0 to 12 go to the left box
            ' under the heading line and entries 13 to 26 go to the right box. The right box
            ' starts with an empty line so that its first entry sits level with the left box's
            ' first entry.
            txtInputLeft.Text = lblInput.Text + vbNewLine
            txtInputRight.Text = vbNewLine
            WriteOnTextBox(txtInputLeft, txtInputRight, inputValues, colsNrLeft)

            'Se escriben las dos columnas de los datos de salida
            txtOutputLeft.Text = Label60.Text + vbNewLine
            ' The empty first line matches the heading line written to the left output box,
            ' keeping the two columns in step.
            txtOutputRight.Text = vbNewLine
            ' With 16 output entries this gives 8 + 2 = 10, so entries 0 to 9 go left and the
            ' remaining 6, including the blank spacer and the total power, go right.
            colsNrLeft = Math.Floor(outputValues.Length / 2) + 2
            WriteOnTextBox(txtOutputLeft, txtOutputRight, outputValues, colsNrLeft)
        End If


    End Sub


    ''' <summary>
    ''' Appends one line per entry, switching from the left box to the right box once the index
    ''' reaches colsNrLeft; the boxes are expected to already hold their heading or blank first
    ''' line.
    ''' </summary>
    Private Sub WriteOnTextBox(ByVal txtLeft As RichTextBox, ByVal txtRight As RichTextBox, ByVal values As PrintFunctions.AuxDimPrint(), ByVal colsNrLeft As Integer)

        ' Width that every non-title line's indent plus header is padded to before the tab; a
        ' header longer than this makes Space receive a negative count, which throws
        ' ArgumentException, so headers must stay within 45 characters including the indent.
        Dim STR_SEP As Integer = 45
        Dim rowPos As Integer = 0
        Dim rowPosR As Integer = 0
        ' Writing starts in the left box; only the test below changes this, and it never switches
        ' back.
        Dim txt As RichTextBox = txtLeft

        For i As Integer = 0 To values.Length - 1
            ' Compared by equality, so when colsNrLeft is 0 every entry goes right and when it is
            ' at least the array length every entry stays left.
            If (i = colsNrLeft) Then
                'Se empieza a escribir la columna derecha
                txt = txtRight
            End If

            If (txt Is txtLeft) Then
                rowPos += 1
            Else
                rowPosR += 1
            End If

            ' Title rows print only their header on a line of its own; their Value is ignored.
            If (values(i).Type = PrintFunctions.AuxDimPrintType.TITLE) Then
                txt.Text += values(i).Header + vbNewLine
            Else
                Dim sep As String = ""

                ' Rows of this type are indented four spaces so they read as belonging under the
                ' row above them.
                If (values(i).Type = PrintFunctions.AuxDimPrintType.END_TITLE) Then
                    sep = Space(4)
                End If

                ' For an indented header "Length", sep plus header is 10 characters, so 35 spaces
                ' follow to reach 45, then a tab and the value. An entry with an empty header, as
                ' in the output spacer, becomes 45 spaces and a tab, giving a blank-looking line.
                txt.Text += sep + values(i).Header + Space(STR_SEP - Len((sep + values(i).Header))) + vbTab + values(i).Value + vbNewLine
            End If
        Next

    End Sub

    ''' <summary>
    ''' Re-creates the overlay on every click rather than reusing it, so it always reflects the
    ''' labels as they are now.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        RemovePrint()
        print = New DimPrint
        ' Both arrays are refilled from the labels here, even when SetValues skipped building them
        ' because the flag was off.
        GetInputValues()
        GetOutputValues()

        ' Hands the overlay a reference to this control, which exposes the freshly filled public
        ' arrays and lang.
        print.res = Me
        print.Size = Me.Size
        If (GlobalVars.regCtl.RenlaZoModPrint) Then
            ' The text boxes are handed over only when RenlaZoModPrint is set, which matches when
            ' SetValues fills them.
            print.txtInputLeft = txtInputLeft
            ' When the flag is off these fields of the new DimPrint are left unassigned by this
            ' code.
            print.txtInputRight = txtInputRight
            print.txtOutputLeft = txtOutputLeft
            print.txtOutputRight = txtOutputRight
        End If
        ' With the size just copied from this control the two widths are equal and x is 0; if the
        ' DimPrint ends up narrower, say 600 inside 800, x becomes 100. The control is always
        ' placed at the top.
        print.Location = New Point(CInt((Me.Width - print.Width) / 2), 0)
        Me.Controls.Add(print)
        ' Moves the overlay above the labels and boxes that were already in Controls.
        print.BringToFront()

    End Sub


    ''' <summary>
    ''' Builds exactly 27 entries into slots 0 to 26; adding or removing an entry means changing the
    ''' bound of 26 to match, or an index goes out of range or a slot is left Nothing. The order
    ''' here is the order in which the rows appear in the text boxes.
    ''' </summary>
    Private Sub GetInputValues()

        inputValues = New PrintFunctions.AuxDimPrint(26) {}
        Dim i As Integer = 0
        Dim auxDimPrint As PrintFunctions.AuxDimPrint

        ' Each entry pairs a caption label's text as Header with a value label's text as Value, so
        ' the text is the translated, two-decimal form written by SetValues.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimProduct.Text
        auxDimPrint.Value = lblProduct.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        ' These indented rows follow the product row rather than a title row, so they appear
        ' beneath it.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimTFreeze.Text
        auxDimPrint.Value = lblTFreeze.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimSpecificHeatUp.Text
        auxDimPrint.Value = lblSpecificHeatUp.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimSpecificHeatEqual.Text
        auxDimPrint.Value = lblSpecificHeatEqual.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimspecificHeatDown.Text
        auxDimPrint.Value = lblSpecificHeatDown.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimHeatRespirationProduct.Text
        auxDimPrint.Value = lblHeatRespirationProduct.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimWeight.Text
        auxDimPrint.Value = lblWeight.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        ' Title rows carry an empty Value, and the indented rows after them appear as their
        ' sub-items.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimStartConditions.Text
        auxDimPrint.Value = ""
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimTStart.Text
        auxDimPrint.Value = lblTStart.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimHStart.Text
        auxDimPrint.Value = lblHStart.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimFinalConditions.Text
        auxDimPrint.Value = ""
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimTFinal.Text
        auxDimPrint.Value = lblTFinal.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimHFinal.Text
        auxDimPrint.Value = lblHFinal.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimTimeCooling.Text
        auxDimPrint.Value = lblTimeCooling.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimPeople.Text
        auxDimPrint.Value = lblPeople.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimCovenant.Text
        auxDimPrint.Value = lblCovenant.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        ' The room temperature caption is paired with lblTCell, which holds the TCell argument.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lbDimRoomT.Text
        auxDimPrint.Value = lblTCell.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimRoomDim.Text
        auxDimPrint.Value = ""
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimLength.Text
        auxDimPrint.Value = lblLength.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimWidth.Text
        auxDimPrint.Value = lblWidth.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimHeight.Text
        auxDimPrint.Value = lblHeight.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimIsolation.Text
        auxDimPrint.Value = ""
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimIsolationThickness.Text
        auxDimPrint.Value = lblIsolationThickness.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimIsolationDispersion.Text
        auxDimPrint.Value = lblIsolationDispersion.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.END_TITLE
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimLighting.Text
        auxDimPrint.Value = lblLighting.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimSpacePeople.Text
        auxDimPrint.Value = lblSpaceForPerson.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = lblDimTExt.Text
        auxDimPrint.Value = lblTExt.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        inputValues(i) = auxDimPrint
        ' Here i has reached 27, equal to the array length, so every slot has been filled.
        i += 1
    End Sub

    Private Sub GetOutputValues()
        ' Builds exactly 16 entries into slots 0 to 15; the bound must change with the number of
        ' entries, as in GetInputValues.
        outputValues = New PrintFunctions.AuxDimPrint(15) {}
        Dim i As Integer = 0
        Dim auxDimPrint As PrintFunctions.AuxDimPrint

        ' All output entries are plain data rows, so none of them are indented.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label59.Text
        auxDimPrint.Value = lblDeltaT.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label58.Text
        auxDimPrint.Value = lblEnergyCoolFromUp.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label57.Text
        auxDimPrint.Value = lblEneryFrost.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label55.Text
        auxDimPrint.Value = lblEnergyCoolFromDown.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label43.Text
        auxDimPrint.Value = lblEnergyTotal.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label54.Text
        auxDimPrint.Value = lblCellVolume.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label52.Text
        auxDimPrint.Value = lblCellBaseDim.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label42.Text
        auxDimPrint.Value = lblInternalDim.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label39.Text
        auxDimPrint.Value = lblLoadingDensity.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label51.Text
        auxDimPrint.Value = lblPowerCool.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label50.Text
        auxDimPrint.Value = lblHeatRespiration.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label48.Text
        auxDimPrint.Value = lblWallsLoss.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label47.Text
        auxDimPrint.Value = lblLightLoss.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label46.Text
        auxDimPrint.Value = lblPeopleLoss.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        ' An entry with empty Header and Value becomes a blank-looking line that sets the total
        ' power apart from the rows above.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = ""
        auxDimPrint.Value = ""
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

        ' Kept last at index 15, so it ends the right output column.
        auxDimPrint = New PrintFunctions.AuxDimPrint
        auxDimPrint.Header = Label38.Text
        auxDimPrint.Value = lblTotalPower.Text
        auxDimPrint.Type = PrintFunctions.AuxDimPrintType.DATA
        outputValues(i) = auxDimPrint
        i += 1

    End Sub

    ''' <summary>
    ''' If Parent is not a MainForm, or is Nothing, the cast or the member access throws, the
    ''' exception is caught, and the control stays where it is.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim parentForm As MainForm = CType(Me.Parent, MainForm)
            ' The control is only taken off the form here, not disposed.
            parentForm.Controls.Remove(Me)
            parentForm.pnlDimProduct.Visible = True
        Catch ex As Exception

        End Try

    End Sub
End Class
