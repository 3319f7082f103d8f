''' <summary>
''' Shows a set of calculated results in captioned labels and text boxes, and turns them into an
''' on-screen print preview when the print icon is clicked. The click handler discards any earlier
''' preview through RemovePrint, then builds a full-size overlay panel that holds a new DimPrint
''' control. It copies the public fields (file, ourRif, priceText, COD_STAMPA_BATTERIA,
''' printDrawingVisible) into that control, so callers must set them before the click. The content
''' comes either from row arrays built by GetValues from the labels or from the text boxes
''' themselves. The load handler sets which boxes are editable or visible, and cancel hides the
''' parent container.
''' </summary>
Public Class DryResult

    ''' <summary>
    ''' Passed to the print control as its file on each print click and left empty unless a caller
    ''' sets it.
    ''' </summary>
    Public file As String = ""
    ''' <summary>
    ''' Reset to zero when the control loads, and its value is what the load error message box
    ''' reports.
    ''' </summary>
    Public COUNTER_ERROR As Long

    ''' <summary>
    ''' Decides whether the print control's drawing checkbox is shown; it defaults to shown.
    ''' </summary>
    Public printDrawingVisible As Boolean = True

    ''' <summary>
    ''' Written into the print control's reference text box on each print click.
    ''' </summary>
    Public ourRif As String = ""

    ''' <summary>
    ''' Forwarded to the print control only when RenlaZoEnablePrices is set.
    ''' </summary>
    Public priceText As String = ""
    ''' <summary>
    ''' Print control currently on screen, or Nothing when no preview is open; this class creates it
    ''' and disposes it in RemovePrint.
    ''' </summary>
    Private print As DimPrint
    Public COD_STAMPA_BATTERIA As String = ""

    ''' <summary>
    ''' Overlay panel that hosts print; it exists only while a preview is open.
    ''' </summary>
    Private panelPrint As Panel

    ''' <summary>
    ''' Removes print from the panel before disposing it, then does the same for the panel, and sets
    ''' both fields to Nothing. A second call finds panelPrint Nothing and does nothing. Any
    ''' exception during teardown is swallowed.
    ''' </summary>
    Public Sub RemovePrint()
        Try

            If Not panelPrint Is Nothing Then
                If Not print Is Nothing Then
                    panelPrint.Controls.Remove(print)
                    print.Dispose()
                    print = Nothing
                End If
                Me.Controls.Remove(panelPrint)
                panelPrint.Dispose()
                panelPrint = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click

        ' Clears the previous overlay first, so repeated clicks replace the preview instead of
        ' stacking panels.
        RemovePrint()

        panelPrint = New Panel
        ' The panel matches this control's size at the origin, so it covers every result control
        ' beneath it.
        panelPrint.Size = Me.Size
        panelPrint.Location = New Point(0, 0)

        print = New DimPrint

        ' The label takes priority when both it and the text box are visible. The Replace pair
        ' first turns each CRLF into LF, then each LF into CRLF, so mixed endings such as "a" LF
        ' "b" CRLF "c" come out as uniform CRLF without doubled CRs.
        If lblContactTechOffice.Visible Then
            print.contactTechOffice = lblContactTechOffice.Text
        ElseIf txtContactTechOffice.Visible Then
            print.contactTechOffice = txtContactTechOffice.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Else : print.contactTechOffice = ""
        End If

        ' These flags are set on every click, whatever was chosen in a previous preview.
        print.chkPrintNotes.Visible = True
        print.fromDim = False

        print.chkPrintDrawing.Visible = printDrawingVisible

        print.file = file

        print.txtOurRif.Text = ourRif

        ' Without RenlaZoModPrint, rows are rebuilt from the label captions and values. With it,
        ' the editable rich text boxes themselves are handed to the print control, so any user
        ' edits appear in the output.
        If Not GlobalVars.regCtl.RenlaZoModPrint Then
            ' Declared with one element only as placeholders; GetValues replaces them through
            ' ByRef with arrays sized to the rows it collects.
            Dim arrLeft(0) As PrintFunctions.AuxDimPrint
            Dim arrRight1(0) As PrintFunctions.AuxDimPrint
            Dim arrPrices(0) As PrintFunctions.AuxDimPrint

            GetValues(arrLeft, arrRight1, arrPrices)
            print.arrLeft = arrLeft
            print.arrRight = arrRight1
            print.arrPrices = arrPrices
        Else
            print.txtLeft = txtLeft
            print.txtRight1 = txtRight1
            print.txtRight2 = txtRight2
            print.txtPrices = txtPrices
        End If

        ' When prices are disabled the print control's priceText is left untouched.
        If GlobalVars.regCtl.RenlaZoEnablePrices Then
            print.priceText = Me.priceText
        End If

        print.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

        ' Centres the print control in the panel. With a panel 800 wide and a control 600 wide, x
        ' = 100. The division gives a Double that is converted to Integer, so an odd gap of 201
        ' gives 100.5, which rounds to even, 100.
        print.Location = New Point((panelPrint.Size.Width - print.Size.Width) / 2, (panelPrint.Size.Height - print.Size.Height) / 2)
        panelPrint.Controls.Add(print)


        ' Bringing the panel to the front keeps it above the result controls added by the
        ' designer.
        Me.Controls.Add(panelPrint)
        panelPrint.BringToFront()


    End Sub

    Private Sub CondensersResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An error in any of the assignments below jumps to LOAD_ERROR and leaves the later
        ' properties at their designer values.
        On Error GoTo LOAD_ERROR
        COUNTER_ERROR = 0

        ' READONLY__RELEASE locks the left and first right boxes even when RenlaZoModPrint allows
        ' editing. The other two boxes follow RenlaZoModPrint alone.
        txtLeft.ReadOnly = MainForm.READONLY__RELEASE Or Not GlobalVars.regCtl.RenlaZoModPrint
        txtRight1.ReadOnly = MainForm.READONLY__RELEASE Or Not GlobalVars.regCtl.RenlaZoModPrint
        txtRight2.ReadOnly = Not GlobalVars.regCtl.RenlaZoModPrint
        txtPrices.ReadOnly = Not GlobalVars.regCtl.RenlaZoModPrint
        ' The price box and its caption appear only when prices are enabled.
        txtPrices.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
        lblPrice.Visible = GlobalVars.regCtl.RenlaZoEnablePrices

        Exit Sub
LOAD_ERROR:
        MsgBox("Error Counter = " & COUNTER_ERROR)
    End Sub

    ''' <summary>
    ''' Builds print rows from pairs of caption label and value label, in the order they will be
    ''' printed. A TITLE row with an empty value opens a section, END_TITLE rows fill it, and
    ''' AddSpaceToList adds a blank separator. No rows are added to the left list, so arrLeft always
    ''' comes back as a zero-length array.
    ''' </summary>
    Private Sub GetValues(ByRef arrLeft() As PrintFunctions.AuxDimPrint, ByRef arrRight1() As PrintFunctions.AuxDimPrint, ByRef arrPrices() As PrintFunctions.AuxDimPrint)
        Dim lstLeft As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)
        Dim lstRigth1 As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)
        Dim prices As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)

        ' Capacity rows are plain DATA rows placed before any section title.
        GlobalFunctions.AddValueToList(lstRigth1, lblCondCapacity2.Text, lblCapacity2.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondCapacityX.Text, lblCapacityX.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddSpaceToList(lstRigth1)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondAir.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFlow.Text, lblFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondTempIn.Text, lblTempIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondRHIN.Text, lblRHIN.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondAltitude.Text, lblAltitude.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(lstRigth1)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondFluid.Text, lblFluid.Text, PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondTempCond.Text, lblTempCond.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondPressureDrop.Text, lblPressureDrop.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFluidFlow.Text, lblFluidFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFluidVelocity.Text, lblFluidVelocity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(lstRigth1)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondFans.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondNr.Text, lblNr.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondDiameter.Text, lblDiameter.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondRPM.Text, lblRPM.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondSupplyLine.Text, lblSupplyLine.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondCurrent.Text, lblCurrent.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFansCapacity.Text, lblFansCapacity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(lstRigth1)

        ' From the noise section onward, sections follow each other with no spacer rows.
        GlobalFunctions.AddValueToList(lstRigth1, lblCondNoise.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondPressureLevel.Text, lblPressureLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondDistance.Text, lblDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondNoiseSoundPowerLevel.Text, lblNoiseSoundPowerLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' The exchanger title is followed directly by the fins title, so the fins rows sit under
        ' both headings.
        GlobalFunctions.AddValueToList(lstRigth1, lblCondExchanger.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFins.Text, "", PrintFunctions.AuxDimPrintType.TITLE)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondFinsMaterial.Text, lblFinsMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondFinsPitch.Text, lblFinsPitch.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondSurface.Text, lblSurface.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondTubes.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondMaterial.Text, lblMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondVolume.Text, lblVolume.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        GlobalFunctions.AddValueToList(lstRigth1, lblCondHeaders.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondHeadersMaterial.Text, lblHeadersMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondIn.Text, lblIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondOut.Text, lblOut.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        ' The dimensions heading reads its caption from lblDimensions, not from a lblCond label.
        GlobalFunctions.AddValueToList(lstRigth1, lblDimensions.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondLength.Text, lblLength.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondWidth.Text, lblWidth.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondHeight.Text, lblHeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(lstRigth1, lblCondWeight.Text, lblWeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' The price list holds at most one caption-only title row; with prices disabled, arrPrices
        ' is empty.
        If GlobalVars.regCtl.RenlaZoEnablePrices Then
            GlobalFunctions.AddValueToList(prices, lblPrice.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        End If

        ' ToArray copies the rows into new arrays, so clearing the lists below does not empty what
        ' the caller receives.
        arrLeft = lstLeft.ToArray
        arrRight1 = lstRigth1.ToArray
        arrPrices = prices.ToArray

        lstLeft.Clear()
        lstRigth1.Clear()
        prices.Clear()

        lstLeft = Nothing
        lstRigth1 = Nothing
        prices = Nothing
    End Sub

    ''' <summary>
    ''' Hides the parent container, not this control, and leaves any open preview attached until the
    ''' next print click removes it. If Parent is Nothing, the exception is swallowed.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Parent.Visible = False
        Catch ex As Exception

        End Try
    End Sub
End Class
