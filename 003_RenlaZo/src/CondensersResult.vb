''' <summary>
''' Shows condenser selection results and can lay a print preview over them. Clicking the print
''' image first tears down any earlier overlay through RemovePrint, then builds a panel the size of
''' this control and centres a DimPrint inside it. The DimPrint is loaded with the contact text,
''' reference, file, optional price text and print code. Registry flags decide the rest: without
''' editable printing, GetValues flattens label captions and values into titled rows, and with it
''' the text boxes themselves are handed over. Load applies the same flags to text box read-only
''' state and price visibility, and cancel hides the parent container.
''' </summary>
Public Class CondensersResult

    Public file As String = ""
    ''' <summary>
    ''' Reset to zero on load and shown in the message box when loading fails.
    ''' </summary>
    Public COUNTER_ERROR As Long 'DEBUG
    ''' <summary>
    ''' Copied to the drawing checkbox visibility of each new preview.
    ''' </summary>
    Public printDrawingVisible As Boolean = True
    Public ourRif As String = ""
    Public priceText As String = ""

    ''' <summary>
    ''' Current preview control; Nothing whenever no overlay is shown.
    ''' </summary>
    Private print As DimPrint

    'HRF05-3045 BEGIN 23/10/2019
    Public COD_STAMPA_BATTERIA As String = ""

    ''' <summary>
    ''' Overlay panel that hosts the preview and covers this whole control.
    ''' </summary>
    Private panelPrint As Panel

#Region "PRINT"
    ''' <summary>
    ''' Tears down the overlay in child-then-parent order and clears both fields, so a second call
    ''' does nothing; any exception is swallowed.
    ''' </summary>
    Public Sub RemovePrint()
        Try
            If Not panelPrint Is Nothing Then
                If Not print Is Nothing Then
                    ' Detached from the panel before disposal so the panel no longer holds a
                    ' disposed child.
                    panelPrint.Controls.Remove(print)

                    print.Dispose()
                    print = Nothing
                End If

                Me.Controls.Remove(panelPrint)

                panelPrint.Dispose()
                panelPrint = Nothing
            End If
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the preview from scratch on every click, so at most one overlay is attached at a
    ''' time.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click

        RemovePrint()

        ' Matching this control's size at the origin makes the panel hide everything underneath
        ' it.
        panelPrint = New Panel
        panelPrint.Size = Me.Size
        panelPrint.Location = New Point(0, 0)

        print = New DimPrint

        'HRT03-BEGIN
        If lblContactTechOffice.Visible Then
            print.contactTechOffice = lblContactTechOffice.Text
        Else
            If txtContactTechOffice.Visible Then
                ' Collapsing CRLF to LF and then expanding every LF to CRLF gives uniform line
                ' breaks without doubling existing pairs: "a\r\nb\nc" becomes "a\nb\nc" and then
                ' "a\r\nb\r\nc".
                print.contactTechOffice = txtContactTechOffice.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            Else
                print.contactTechOffice = ""
            End If
        End If
        'HRT03-END

        print.chkPrintNotes.Visible = True
        print.fromDim = False
        print.chkPrintDrawing.Visible = printDrawingVisible
        print.file = file

        print.txtOurRif.Text = ourRif


        ' With editable printing off, fixed rows are built from the labels; with it on, the
        ' preview gets the live text boxes and reads whatever the user typed.
        If Not GlobalVars.regCtl.RenlaZoModPrint Then

            ' One-element placeholders only; GetValues replaces all three through ByRef.
            Dim arrLeft(0) As PrintFunctions.AuxDimPrint
            Dim arrRight(0) As PrintFunctions.AuxDimPrint
            Dim arrPrices(0) As PrintFunctions.AuxDimPrint
            GetValues(arrLeft, arrRight, arrPrices)

            print.arrLeft = arrLeft
            print.arrRight = arrRight
            print.arrPrices = arrPrices
        Else
            print.txtLeft = txtLeft
            print.txtRight1 = txtRight1
            print.txtRight2 = txtRight2
            print.txtPrices = txtPrices
        End If

        ' Price text reaches the preview only when prices are enabled, matching the visibility set
        ' on load.
        If GlobalVars.regCtl.RenlaZoEnablePrices Then
            print.priceText = priceText
        End If

        'HRF05-3045 BEGIN 23/10/2019
        print.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA
        'HRF05-3045 END 23/10/2019

        print.Location = New Point(CInt((panelPrint.Size.Width - print.Size.Width) / 2), CInt((panelPrint.Size.Height - print.Size.Height) / 2))

        panelPrint.Controls.Add(print)

        Me.Controls.Add(panelPrint)

        ' Keeps the overlay above the result controls already on this surface.
        panelPrint.BringToFront()
    End Sub

    ''' <summary>
    ''' Any failure jumps to L0 and shows a message instead of raising.
    ''' </summary>
    Private Sub CondensersResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        On Error GoTo L0
        COUNTER_ERROR = 0

        ' Left and first right boxes are also locked in read-only release mode, while the second
        ' right box and prices depend only on the editable-print flag.
        txtLeft.ReadOnly = MainForm.READONLY__RELEASE Or Not GlobalVars.regCtl.RenlaZoModPrint
        txtRight1.ReadOnly = MainForm.READONLY__RELEASE Or Not GlobalVars.regCtl.RenlaZoModPrint
        txtRight2.ReadOnly = Not GlobalVars.regCtl.RenlaZoModPrint
        txtPrices.ReadOnly = Not GlobalVars.regCtl.RenlaZoModPrint

        ' The price box and its caption appear only when prices are enabled.
        txtPrices.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
        lblPrice.Visible = GlobalVars.regCtl.RenlaZoEnablePrices

        Exit Sub
L0:
        MsgBox("Error Counter = " & COUNTER_ERROR) 'DEBUG
    End Sub

    ''' <summary>
    ''' Returns the print rows as arrays through ByRef. Each row pairs a caption with a value: TITLE
    ''' rows head a group, END_TITLE rows sit beneath it, and spacers separate the upper groups. No
    ''' rows are added for the left column, so arrLeft comes back as an empty array.
    ''' </summary>
    Private Sub GetValues(ByRef arrLeft() As PrintFunctions.AuxDimPrint, ByRef arrRight1() As PrintFunctions.AuxDimPrint, ByRef arrPrices() As PrintFunctions.AuxDimPrint)

        Dim arrLeft_tmp As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)
        Dim arrRight1_tmp As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)
        Dim arrPrices_tmp As List(Of PrintFunctions.AuxDimPrint) = New List(Of PrintFunctions.AuxDimPrint)

        'HRT01-BEGIN
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondCapacity.Text, Me.lblCapacity.Text, PrintFunctions.AuxDimPrintType.DATA)
        ' The second capacity row comes right after the first, and a spacer then closes the
        ' capacity block.
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondCapacityX.Text, Me.lblCapacityX.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddSpaceToList(arrRight1_tmp)

        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondAir.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFlow.Text, Me.lblFlow.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondTempIn.Text, Me.lblTempIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondAltitude.Text, Me.lblAltitude.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(arrRight1_tmp)

        ' Unlike the air and fans headings, the fluid heading carries the fluid value itself.
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFluid.Text, Me.lblFluid.Text, PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondTempCond.Text, Me.lblTempCond.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondPressureDrop.Text, Me.lblPressureDrop.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(arrRight1_tmp)

        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFans.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondNr.Text, Me.lblNr.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondDiameter.Text, Me.lblDiameter.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondRPM.Text, Me.lblRPM.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondSupplyLine.Text, Me.lblSupplyLine.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondCurrent.Text, Me.lblCurrent.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFansCapacity.Text, Me.lblFansCapacity.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddSpaceToList(arrRight1_tmp)

        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondNoise.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondPressureLevel.Text, Me.lblPressureLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondDistance.Text, Me.lblDistance.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        'HRF05-765 BEGIN 06/04/2019 'REV 2019
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondNoiseSoundPowerLevel.Text, Me.lblNoiseSoundPowerLevel.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        'HRF05-765 END 06/04/2019 'REV 2019


        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondExchanger.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        ' Fins is a second TITLE straight after the exchanger heading, which has no value, so the
        ' exchanger section opens with two headings in a row.
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFins.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFinsMaterial.Text, Me.lblFinsMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondFinsPitch.Text, Me.lblFinsPitch.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondSurface.Text, Me.lblSurface.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondTubes.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondMaterial.Text, Me.lblMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondVolume.Text, Me.lblVolume.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondHeaders.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondHeadersMaterial.Text, Me.lblHeadersMaterial.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondIn.Text, Me.lblIn.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondOut.Text, Me.lblOut.Text, PrintFunctions.AuxDimPrintType.END_TITLE)

        ' The dimensions heading uses a caption label without the Cond prefix that the other rows
        ' use.
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblDimensions.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondLength.Text, Me.lblLength.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondWidth.Text, Me.lblWidth.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondHeight.Text, Me.lblHeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        GlobalFunctions.AddValueToList(arrRight1_tmp, Me.lblCondWeight.Text, Me.lblWeight.Text, PrintFunctions.AuxDimPrintType.END_TITLE)
        'HRT01-END

        If GlobalVars.regCtl.RenlaZoEnablePrices Then
            ' The prices array holds only a caption row with no value, and only when prices are
            ' enabled; otherwise it stays empty.
            GlobalFunctions.AddValueToList(arrPrices_tmp, Me.lblPrice.Text, "", PrintFunctions.AuxDimPrintType.TITLE)
        End If

        ' ToArray copies the lists into new arrays, so clearing the lists below leaves the
        ' caller's arrays intact.
        arrLeft = arrLeft_tmp.ToArray
        arrRight1 = arrRight1_tmp.ToArray
        arrPrices = arrPrices_tmp.ToArray

        arrLeft_tmp.Clear()
        arrRight1_tmp.Clear()
        arrPrices_tmp.Clear()

        arrLeft_tmp = Nothing
        arrRight1_tmp = Nothing
        arrPrices_tmp = Nothing
    End Sub
#End Region

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub


    ''' <summary>
    ''' Hides the parent container instead of this control; if there is no parent, the resulting
    ''' exception is caught and ignored.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Me.Parent.Visible = False
        Catch ex As Exception
            'DO NOTHING
        End Try
    End Sub
End Class
