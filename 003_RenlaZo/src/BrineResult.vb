''' <summary>
''' 10/02/2011 - The object DimPrint has 2 ways to display its informations: through some 
''' arrays of strings or through some richtextbox of the same size of a page.
''' The best way should be that of using arrays: I wonder why I implemented richtextboxes, probably due 
''' to some problems, but it is better to try to correct those problems first, after all changing from richtextboxes
''' to arrays isn't quite easy. Then, when printing come from BrineResultControl the richtextboxes were selected
''' but, described above, this is probably the worst way. Then I substituted this by passing the arrays information,
''' trying to avoid the richtextboxes. 
''' </summary>
''' <remarks></remarks>
Public Class BrineResult
    ''' <summary>
    ''' The DimPrint preview control; picPrint_Click creates it and places it inside panelPrint, and
    ''' RemovePrint disposes it.
    ''' </summary>
    Dim print As DimPrint
    ''' <summary>
    ''' Copied unchanged onto the DimPrint each time a print preview is built.
    ''' </summary>
    Public COD_STAMPA_BATTERIA As String = ""
#Region "STAMPA"
    ''' <summary>
    ''' Overlay panel sized to this whole control, so the preview covers the result view until
    ''' RemovePrint takes it away.
    ''' </summary>
    Dim panelPrint As Panel
    ''' <summary>
    ''' Takes the preview out of the panel and disposes it before removing and disposing the panel
    ''' itself. Both fields are then set to Nothing, so a second call does nothing. Any exception
    ''' raised while tearing down is silently ignored.
    ''' </summary>
    Public Sub RemovePrint()
        Try
            If panelPrint IsNot Nothing Then
                If print IsNot Nothing Then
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
    ''' <summary>
    ''' Each click builds a fresh overlay and preview. RemovePrint runs first, so at most one
    ''' overlay is attached to this control at a time.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Call RemovePrint()

        panelPrint = New Panel
        panelPrint.Size = Me.Size
        panelPrint.Location = New Point(0, 0)

        print = New DimPrint

        ' The visible label wins over the visible textbox. If neither is visible, the contact text
        ' is empty.
        If lblContactTechOffice.Visible Then
            print.contactTechOffice = lblContactTechOffice.Text
        ElseIf txtContactTechOffice.Visible Then
            ' Normalises line endings in two passes: "a" & vbCrLf & "b" & vbLf & "c" becomes
            ' all-vbLf, then every vbLf becomes vbCrLf. Without the first pass, existing vbCrLf
            ' pairs would turn into vbCr & vbCrLf.
            print.contactTechOffice = txtContactTechOffice.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Else
            print.contactTechOffice = ""
        End If

        print.chkPrintNotes.Visible = True
        print.fromDim = False
        print.chkPrintDrawing.Visible = printDrawingVisible
        print.file = Me.file

        print.txtOurRif.Text = ourRif

        ' Without RenlaZoModPrint, the preview gets row arrays rebuilt from the labels. With it,
        ' the preview gets the textboxes themselves, which Load makes editable in that mode, so
        ' edits made by the user are what gets printed.
        If Not regCtl.RenlaZoModPrint Then
            ' These one-element arrays are only placeholders; GetValues replaces them through
            ' ByRef.
            Dim arrLeft(0) As PrintFunctions.AuxDimPrint
            Dim arrRight1(0) As PrintFunctions.AuxDimPrint
            Dim arrPrices(0) As PrintFunctions.AuxDimPrint

            Call GetValues(arrLeft, arrRight1, arrPrices)

            print.arrLeft = arrLeft
            print.arrRight = arrRight1
            print.arrPrices = arrPrices
        Else
            print.txtLeft = txtLeft
            print.txtRight1 = txtRight1
            print.txtRight2 = txtRight2
            print.txtPrices = txtPrices
        End If

        ' The price text reaches the preview only when prices are enabled, matching the visibility
        ' set in Load.
        If regCtl.RenlaZoEnablePrices Then print.priceText = priceText

        print.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

        ' Centres the preview in the panel. For example, a panel width of 1000 and a preview width
        ' of 800 give x = 100. CInt rounds halves to even (50.5 gives 50), and the offset goes
        ' negative if the preview is larger than the panel.
        print.Location = New Point(CInt((panelPrint.Size.Width - print.Size.Width) / 2), CInt((panelPrint.Size.Height - print.Size.Height) / 2))
        panelPrint.Controls.Add(print)
        Me.Controls.Add(panelPrint)
        panelPrint.BringToFront()

    End Sub
#End Region

#Region "EVENTI MENU"
    ''' <summary>
    ''' Any runtime error jumps to line1, which shows COUNTER_ERROR; the counter is reset to 0
    ''' first.
    ''' </summary>
    Private Sub CondensersResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo line1
        COUNTER_ERROR = 0

        ' The left and first right boxes are locked by either flag. The second right box and the
        ' prices box depend only on RenlaZoModPrint.
        txtLeft.ReadOnly = MainForm.READONLY__RELEASE Or Not regCtl.RenlaZoModPrint
        txtRight1.ReadOnly = MainForm.READONLY__RELEASE Or Not regCtl.RenlaZoModPrint
        txtRight2.ReadOnly = Not regCtl.RenlaZoModPrint
        txtPrices.ReadOnly = Not regCtl.RenlaZoModPrint
        ' The prices box and its label are shown only when prices are enabled.
        txtPrices.Visible = regCtl.RenlaZoEnablePrices
        lblPrice.Visible = regCtl.RenlaZoEnablePrices
        Exit Sub
line1:
        MsgBox("Error Counter = " & COUNTER_ERROR)
    End Sub
    ''' <summary>
    ''' Builds the rows for the array print path as label/value pairs, in the order they will print.
    ''' TITLE rows carry a heading with an empty value, END_TITLE rows belong under the last
    ''' heading, DATA rows stand alone, and AddSpaceToList inserts blank separators.
    ''' </summary>
    Private Sub GetValues(ByRef arrLeft() As PrintFunctions.AuxDimPrint, _
                          ByRef arrRight1() As PrintFunctions.AuxDimPrint, _
                          ByRef arrPrices() As PrintFunctions.AuxDimPrint)

        Dim listLeft As New List(Of PrintFunctions.AuxDimPrint)
        Dim lstRight2 As New List(Of PrintFunctions.AuxDimPrint)
        Dim lstPrices As New List(Of PrintFunctions.AuxDimPrint)

        ' RICHTEXTBOX LEFT
        Call AddValueToList(listLeft, lblCondCapacity2.Text, lblCapacity2.Text, PrintFunctions.AuxDimPrintType.DATA)
        Call AddValueToList(listLeft, lblCondCapacityX.Text, lblCapacityX.Text, PrintFunctions.AuxDimPrintType.DATA)
        Call AddSpaceToList(listLeft)

        'AIR
        Call AddValueToList(listLeft, lblCondAir.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(listLeft, lblCondFlow.Text, lblFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondTempIn.Text, lblTempIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondRHIN.Text, lblRHIN.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondAltitude.Text, lblAltitude.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddSpaceToList(listLeft)

        Call AddValueToList(listLeft, lblCondFluid.Text, lblFluid.Text, PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(listLeft, lblCondTempCond.Text, lblTempCond.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondPressureDrop.Text, lblPressureDrop.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondFluidFlow.Text, lblFluidFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondFluidVelocity.Text, lblFluidVelocity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddSpaceToList(listLeft)

        'FANS
        Call AddValueToList(listLeft, lblCondFans.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(listLeft, lblCondNr.Text, lblNr.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondDiameter.Text, lblDiameter.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondRPM.Text, lblRPM.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondSupplyLine.Text, lblSupplyLine.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondCurrent.Text, lblCurrent.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondFansCapacity.Text, lblFansCapacity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddSpaceToList(listLeft)

        'NOISE
        Call AddValueToList(listLeft, lblCondNoise.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(listLeft, lblCondPressureLevel.Text, lblPressureLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(listLeft, lblCondDistance.Text, lblDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'FROST FACTOR
        If lblFrostFactor.Text <> "" Then
            Call AddSpaceToList(listLeft)
            Call AddValueToList(listLeft, lblFrostFactor.Text, "", PrintFunctions.AuxDimPrintType.DATA)
        End If

        ' ------------------------------------------------------------------------------


        ' RICHTEXTBOX RIGHT
        Call AddValueToList(lstRight2, lblCondElectricDefrost.Text, lblElectricDefrost.Text, PrintFunctions.AuxDimPrintType.DATA)
        Call AddSpaceToList(lstRight2)

        'EXCHANGER
        Call AddValueToList(lstRight2, lblCondExchanger.Text, "", PrintFunctions.AuxDimPrintType.TITLE)

        'FINS
        Call AddValueToList(lstRight2, lblCondFins.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(lstRight2, lblCondFinsMaterial.Text, lblFinsMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondFinsPitch.Text, lblFinsPitch.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondSurface.Text, lblSurface.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'TUBES
        Call AddValueToList(lstRight2, lblCondTubes.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(lstRight2, lblCondMaterial.Text, lblMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondVolume.Text, lblVolume.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'HEADERS
        Call AddValueToList(lstRight2, lblCondHeaders.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(lstRight2, lblCondHeadersMaterial.Text, lblHeadersMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondIn.Text, lblIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondOut.Text, lblOut.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'DIMENSIONS
        Call AddValueToList(lstRight2, lblDimensions.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        Call AddValueToList(lstRight2, lblCondLength.Text, lblLength.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondWidth.Text, lblWidth.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondHeight.Text, lblHeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        Call AddValueToList(lstRight2, lblCondFeetDistance.Text, lblFeetDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' Weight is placed at the end of the dimensions group rather than under a heading of its
        ' own.
        Call AddValueToList(lstRight2, lblCondWeight.Text, lblWeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' ------------------------------------------------------------------------------


        ' RICHTEXTBOX PRICES
        If regCtl.RenlaZoEnablePrices Then
            Call AddValueToList(lstPrices, lblPrice.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        End If


        ' ToArray copies the rows into new arrays, which replace the caller's placeholders.
        arrLeft = listLeft.ToArray
        arrRight1 = lstRight2.ToArray
        arrPrices = lstPrices.ToArray

        ' Clearing the lists here does not touch the arrays already built from them.
        listLeft.Clear()
        lstRight2.Clear()
        lstPrices.Clear()

        listLeft = Nothing
        lstRight2 = Nothing
        lstPrices = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Passed to the preview as its file value.
    ''' </summary>
    Public file As String = ""
    ''' <summary>
    ''' Sets whether the preview's print-drawing checkbox is visible.
    ''' </summary>
    Public printDrawingVisible As Boolean = False

    ''' <summary>
    ''' Shown in the preview's txtOurRif box.
    ''' </summary>
    Public ourRif As String = ""
    ''' <summary>
    ''' Forwarded to the preview only when RenlaZoEnablePrices is set.
    ''' </summary>
    Public priceText As String = ""
    ''' <summary>
    ''' Only reset and displayed in this file, by the Load error handler.
    ''' </summary>
    Public COUNTER_ERROR As Long
    Public Sub New()
        InitializeComponent()
    End Sub
   
    ''' <summary>
    ''' Hides the parent container rather than this control, and leaves any print overlay in place.
    ''' If there is no parent, the resulting exception is swallowed.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Me.Parent.Visible = False
        Catch ex As Exception

        End Try
    End Sub
End Class
