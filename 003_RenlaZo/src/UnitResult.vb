''' <summary>
''' Shows a unit's calculated results as pairs of caption and value labels, and opens a print view
''' over them. Clicking the print button discards any earlier print panel through RemovePrint. It
''' then builds a full-size overlay panel holding a DimPrint and fills that DimPrint in one of two
''' ways, chosen by regCtl.RenlaZoModPrint. When the flag is off, GetValues turns the label pairs
''' into row arrays. When it is on, the editable text boxes are handed over directly. The Load
''' handler uses the same flags to set which text boxes are read-only and whether the price box is
''' shown.
''' </summary>
Public Class UnitResult

#Region "VARIABLES"

    ''' <summary>
    ''' Passed unchanged to each new print panel.
    ''' </summary>
    Public file As String = ""
    ''' <summary>
    ''' Within this class it is only reset to zero on load and shown by the load error handler.
    ''' </summary>
    Public COUNTER_ERROR As Long
    ''' <summary>
    ''' Sets whether the print panel's drawing checkbox is visible.
    ''' </summary>
    Public printDrawingVisible As Boolean = False
    Public ourRif As String = ""
    Public priceText As String = ""

    ''' <summary>
    ''' The print panel that is currently open, or Nothing when no print overlay exists; it lives
    ''' inside panelPrint.
    ''' </summary>
    Private print As DimPrint

    ''' <summary>
    ''' Copied to every print panel created by picPrint_Click.
    ''' </summary>
    Public COD_STAMPA_BATTERIA As String = ""

#End Region

#Region "PRINT"

    '*********************************************************************************************
    Private panelPrint As Panel 'Variabile che mi setta il panel che dovrà essere messo in primo piano
    ''' <summary>
    ''' Tears down the overlay child first and then the container, setting both to Nothing, so
    ''' calling it again with nothing open does no harm. Any exception is ignored.
    ''' </summary>
    Public Sub RemovePrint()
        Try
            If Not panelPrint Is Nothing Then
                If Not print Is Nothing Then
                    ' The child is detached from the panel before it is disposed, so the panel
                    ' never holds a disposed control.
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
    'Click del pulsante di Print, crea la form con le stampe numeriche
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click


        ' Only one overlay exists at a time, because the previous panel and its print control are
        ' disposed before new ones are made.
        RemovePrint() 'Importante per non memorizzare la stampa in memoria
        Me.panelPrint = New Panel
        ' The panel has the same size as this control and sits at the origin, so once brought to
        ' front it covers all the result labels.
        Me.panelPrint.Size = Me.Size
        Me.panelPrint.Location = New Point(0, 0)

        print = New DimPrint 'Creo il nuovo pannello per la stampa dei risultati
        ' The contact text comes from the label if it is visible, otherwise from the text box if
        ' that is visible, otherwise it is empty.
        If lblContactTechOffice.Visible = True Then
            print.contactTechOffice = lblContactTechOffice.Text
        ElseIf txtContactTechOffice.Visible = True Then
            ' Line breaks are normalised in two steps: CRLF becomes LF, then every LF becomes
            ' CRLF. For example "a\nb\r\nc" becomes "a\r\nb\r\nc", and an existing CRLF is not
            ' turned into CR CR LF.
            print.contactTechOffice = txtContactTechOffice.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Else
            print.contactTechOffice = ""
        End If
        print.chkPrintNotes.Visible = True
        print.fromDim = False
        print.chkPrintDrawing.Visible = printDrawingVisible
        print.file = file
        print.txtOurRif.Text = ourRif

        ' Without modifiable print, structured rows are built from the labels; with it, the text
        ' box controls themselves are given to the print panel.
        If regCtl.RenlaZoModPrint = False Then
            Dim arrLeft() As PrintFunctions.AuxDimPrint
            Dim arrRight1() As PrintFunctions.AuxDimPrint
            Dim arrPrices() As PrintFunctions.AuxDimPrint
            ' These one-element arrays are placeholders, since GetValues replaces all three
            ' through ByRef.
            ReDim arrLeft(0)
            ReDim arrRight1(0)
            ReDim arrPrices(0)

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

        ' The price text is handed over only when prices are enabled; otherwise the print panel
        ' keeps its own value.
        If regCtl.RenlaZoEnablePrices = True Then
            print.priceText = priceText
        End If

        print.COD_STAMPA_BATTERIA = Me.COD_STAMPA_BATTERIA

        ' Centres the print control, e.g. panel 800 wide and print 600 wide gives x = 100. An odd
        ' gap such as 201 / 2 = 100.5 rounds to even (100) when converted to Integer. If the print
        ' control is larger than the panel, the coordinate is negative.
        print.Location = New Point((panelPrint.Size.Width - print.Size.Width) / 2, (panelPrint.Size.Height - print.Size.Height) / 2)
        Me.panelPrint.Controls.Add(print)

        Me.Controls.Add(panelPrint)
        ' Brings the overlay above the result controls, which were added earlier.
        panelPrint.BringToFront()

    End Sub

#End Region

#Region "LOAD"

    ''' <summary>
    ''' Any runtime error in this handler jumps to the label and shows the counter value.
    ''' </summary>
    Private Sub CondensersResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo line
        COUNTER_ERROR = 0

        ' The left and first right boxes also stay read-only when READONLY__RELEASE is set. The
        ' other two depend only on RenlaZoModPrint.
        txtLeft.ReadOnly = MainForm.READONLY__RELEASE Or (Not regCtl.RenlaZoModPrint)
        txtRight1.ReadOnly = MainForm.READONLY__RELEASE Or (Not regCtl.RenlaZoModPrint)
        txtRight2.ReadOnly = Not regCtl.RenlaZoModPrint
        txtPrices.ReadOnly = Not regCtl.RenlaZoModPrint

        ' The price box and its caption appear only when prices are enabled.
        txtPrices.Visible = regCtl.RenlaZoEnablePrices
        lblPrice.Visible = regCtl.RenlaZoEnablePrices

        Exit Sub
line:
        MsgBox("Error Counter = " & COUNTER_ERROR)

    End Sub

#End Region

#Region "PRINT"

    ''' <summary>
    ''' Builds the print rows in display order. TITLE rows are section headings, usually with an
    ''' empty value. END_TITLE rows are the items under the last heading. DATA rows stand alone.
    ''' AddSpaceToList separates groups. The lists are then copied into the three ByRef arrays.
    ''' </summary>
    Private Sub GetValues(ByRef arrLeft() As PrintFunctions.AuxDimPrint, _
                          ByRef arrRight1() As PrintFunctions.AuxDimPrint, _
                          ByRef arrPrices() As PrintFunctions.AuxDimPrint)

        Dim listLeft As New List(Of PrintFunctions.AuxDimPrint)
        Dim listRight1 As New List(Of PrintFunctions.AuxDimPrint)
        Dim listPrices As New List(Of PrintFunctions.AuxDimPrint)

        'Left

        AddValueToList(listLeft, Me.lblCondCapacity.Text, Me.lblCapacity.Text, PrintFunctions.AuxDimPrintType.DATA)
        AddValueToList(listLeft, Me.lblCondCapacityX.Text, Me.lblCapacityX.Text, PrintFunctions.AuxDimPrintType.DATA)

        AddSpaceToList(listLeft)

        AddValueToList(listLeft, Me.lblCondAir.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listLeft, Me.lblCondFlow.Text, Me.lblFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondTempIn.Text, Me.lblTempIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondAltitude.Text, Me.lblAltitude.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddSpaceToList(listLeft)

        AddValueToList(listLeft, Me.lblCondFluid.Text, Me.lblFluid.Text, PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listLeft, Me.lblCondTempCond.Text, Me.lblTempCond.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddSpaceToList(listLeft)

        AddValueToList(listLeft, Me.lblCondFans.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listLeft, Me.lblCondNr.Text, Me.lblNr.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondDiameter.Text, Me.lblDiameter.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondRPM.Text, Me.lblRPM.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondSupplyLine.Text, Me.lblSupplyLine.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondCurrent.Text, Me.lblCurrent.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondFansCapacity.Text, Me.lblFansCapacity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddSpaceToList(listLeft)

        AddValueToList(listLeft, Me.lblCondNoise.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listLeft, Me.lblCondPressureLevel.Text, Me.lblPressureLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listLeft, Me.lblCondDistance.Text, Me.lblDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' The frost factor group, with its leading space, is added only when the label has text.
        ' The label text alone forms the row.
        If lblFrostFactor.Text <> "" Then
            AddSpaceToList(listLeft)

            AddValueToList(listLeft, Me.lblFrostFactor.Text, "", PrintFunctions.AuxDimPrintType.DATA)
        End If

        'Right 1

        AddValueToList(listRight1, Me.lblCondElectricDefrost.Text, Me.lblElectricDefrost.Text, PrintFunctions.AuxDimPrintType.DATA)

        AddSpaceToList(listRight1)

        AddValueToList(listRight1, Me.lblCondExchanger.Text, "", PrintFunctions.AuxDimPrintType.TITLE)

        ' The exchanger heading is followed straight by the fins, tubes, headers and dimensions
        ' subsections, with no spacer rows in between.
        AddValueToList(listRight1, Me.lblCondFins.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listRight1, Me.lblCondFinsMaterial.Text, Me.lblFinsMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondFinsPitch.Text, Me.lblFinsPitch.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondSurface.Text, Me.lblSurface.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddValueToList(listRight1, Me.lblCondTubes.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listRight1, Me.lblCondMaterial.Text, Me.lblMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondVolume.Text, Me.lblVolume.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddValueToList(listRight1, Me.lblCondHeaders.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listRight1, Me.lblCondHeadersMaterial.Text, Me.lblHeadersMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondIn.Text, Me.lblIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondOut.Text, Me.lblOut.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        AddValueToList(listRight1, Me.lblDimensions.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        AddValueToList(listRight1, Me.lblCondLength.Text, Me.lblLength.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondWidth.Text, Me.lblWidth.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondHeight.Text, Me.lblHeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondFeetDistance.Text, Me.lblFeetDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        AddValueToList(listRight1, Me.lblCondWeight.Text, Me.lblWeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'Prices

        If regCtl.RenlaZoEnablePrices = True Then
            AddValueToList(listPrices, Me.lblPrice.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        End If

        ' ToArray copies into new arrays, so clearing the lists below does not affect what the
        ' caller receives.
        arrLeft = listLeft.ToArray
        arrRight1 = listRight1.ToArray
        arrPrices = listPrices.ToArray

        listLeft.Clear()
        listRight1.Clear()
        listPrices.Clear()

        listLeft = Nothing
        listRight1 = Nothing
        listPrices = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' Hides the parent container instead of closing anything. With no parent, the resulting
    ''' exception is swallowed.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Me.Parent.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblToREcalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToREcalc.Click
    End Sub

End Class
