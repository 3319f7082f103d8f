' Handles the main form's selection work: filtering fans, listing brine or unit coils, laying out
' inputs for the chosen refrigerant, checking limits before a search, loading data on startup,
' restoring standard inputs and looking up the K1 correction factor. The value of
' TIPO_DATO_DA_RICERCARE picks the branch in almost every method. The AVVIO flag is raised while
' lists and defaults are loaded so that change handlers skip clearing results. CERCA_K1 and
' InterpolaK share the MyRecord reader, so interpolation has to run while the reader is still on
' the row that matched.
Imports RenlaZo.Definitions

Imports System
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False for Nothing and True in CSV mode without applying any filter. Otherwise each
    ''' filter combo that holds a value must match the fan. ERP index 1 accepts NO or &lt;125, index
    ''' 2 accepts 2013, 2015, 2020 or &lt;125, index 3 accepts 2015, 2020 or &lt;125, and index 4
    ''' accepts 2020 or &lt;125. Any other index applies no ERP limit. For example, with index 3
    ''' selected, a fan whose ERP is 2013 is rejected.
    ''' </summary>
    Private Function VerifyFan(selectedFan As Fan) As Boolean

        If selectedFan Is Nothing Then Return False

        If CSVMode Then Return True

        If (cmbFansPrementeAspirante.Text <> "") AndAlso (selectedFan.DIR <> cmbFansPrementeAspirante.Text) Then Return False
        ' The ERP and supplier filters apply only when regCtl.RenlazoFanChoose is set. Without it,
        ' a fan also has to be standard (STD = "S").
        If GlobalVars.regCtl.RenlazoFanChoose AndAlso (cmbFansERP.Text <> "") Then
            If cmbFansERP.SelectedIndex = 1 Then
                If Not (selectedFan.ERP = "NO" Or selectedFan.ERP = "<125") Then Return False
            ElseIf cmbFansERP.SelectedIndex = 2 Then
                If Not (selectedFan.ERP = "2013" Or selectedFan.ERP = "2020" Or selectedFan.ERP = "<125" Or selectedFan.ERP = "2015") Then Return False
            ElseIf cmbFansERP.SelectedIndex = 3 Then
                If Not (selectedFan.ERP = "2015" Or selectedFan.ERP = "2020" Or selectedFan.ERP = "<125") Then Return False
            ElseIf cmbFansERP.SelectedIndex = 4 Then
                If Not (selectedFan.ERP = "2020" Or selectedFan.ERP = "<125") Then Return False
            End If
        End If
        If (cmbFansType.Text <> "") AndAlso (cmbFansType.Text <> selectedFan.TIPO) Then Return False

        If GlobalVars.regCtl.RenlazoFanChoose Then
            ' Supplier index 0 means no supplier filter, which is why the test is SelectedIndex >
            ' 0 and not a text check.
            If (cmbFansSupplier.SelectedIndex > 0) AndAlso (cmbFansSupplier.Text <> selectedFan.V_COSTR) Then Return False

            'if fan category filter is disabled
            If chkNonStandardFans.Checked Then Return True

            Return (selectedFan.STD = "S")
        Else
            Return (selectedFan.STD = "S")
        End If

    End Function

    ''' <summary>
    ''' Rebuilds four parallel combo lists in which entry i of each describes the same coil variant:
    ''' display text, code, coil ID and postfix. Code that reads one list by index depends on them
    ''' staying aligned. cmbAuxSelectedFan is only emptied here.
    ''' </summary>
    Private Sub UpdateBrineUnitList()

        ' Skips the rebuild when the data type and tube material are unchanged since the last
        ' load.
        If lastLoadedItems = TIPO_DATO_DA_RICERCARE And lastLoadedTubesMaterial = Me.cmbTubesMaterial.SelectedItem Then Exit Sub

        If Not TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE And Not TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then Exit Sub

        ' The cache keys are recorded before rebuilding, so a later call with the same inputs
        ' returns at once.
        lastLoadedItems = TIPO_DATO_DA_RICERCARE
        lastLoadedTubesMaterial = CType(Me.cmbTubesMaterial.SelectedItem, String)
        Dim coil As Coil
        Dim coils As List(Of Coil)
        Dim code As String = Nothing
        Me.cmbSelectedUnit.Items.Clear()
        Me.cmbAuxSelectedUnit.Items.Clear()
        Me.cmbAuxSelectedFan.Items.Clear()
        Me.cmbAuxSelectedUnitId.Items.Clear()
        Me.cmbAuxSelectedUnitDove.Items.Clear()
        Dim pre, psp, ext As String, listext As List(Of String), bcd As String
        ' BRINE uses prefix WKW with code letter B, and every other type (here UNIT) uses KW with
        ' C.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
            pre = "WKW"
            bcd = "B"
        Else
            pre = "KW"
            bcd = "C"
        End If

        ' Builds the four postfixes tried for each coil. For BRINE they are WKW, WKWY, WKW6 and
        ' WKW6Y.
        psp = pre & "Y"
        ext = pre & "6"
        Dim pre6y = pre & "6Y"

        listext = New List(Of String)

        listext.Add(pre)
        listext.Add(psp)
        listext.Add(ext)
        listext.Add(pre6y)

        coils = CoilFunctions.GetList(TIPO_DATO_DA_RICERCARE, Obsoleti(), False)

        For Each coil In coils
            ' When a tube material is selected, coils made with a different material are left out
            ' of every list.
            If Not Me.cmbTubesMaterial.SelectedItem Is Nothing AndAlso coil.MATERIALE_TUBI <> Me.cmbTubesMaterial.SelectedItem.ToString Then Continue For
            Dim postfix As String
            For Each postfix In listext
                Dim v As Double = get_wkw_or_kw_value(postfix, coil)
                ' A value of zero means the coil has no such variant, so each coil adds between
                ' zero and four entries.
                If v = 0 Then Continue For
                ' code is shared across iterations, and whatever it holds after this call is added
                ' to cmbSelectedUnit at the same index as res.
                Dim res = CType(GetBrineUnitCode(coil, bcd, postfix, code), String)
                Me.cmbAuxSelectedUnit.Items.Add(res)
                Me.cmbAuxSelectedUnitId.Items.Add(coil.ID)
                Me.cmbAuxSelectedUnitDove.Items.Add(postfix)
                Me.cmbSelectedUnit.Items.Add(code)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Copies the refrigerant text into cmbTypeInvisible, which the Go button later tests for
    ''' R134a. It then rearranges the temperature inputs for the current data type.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
        cmbTypeInvisible.Text = cmbType.Text
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            If Not AVVIO Then
                RIPULISCI2()
            End If

            lblDew.Visible = False

            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                txtTempOut.Visible = True
                lblTempOutUnit.Visible = True
                lblCondOrIn.Text = "IN"
                lblTempOrOut.Text = "OUT"
                lblApproximated.Visible = True
                txtTemp.Top = lblCondOrIn.Top
                Label5.Top = txtTemp.Top
                lblMid.Visible = False
            Else
                txtTempOut.Visible = False
                lblTempOutUnit.Visible = False
                lblCondOrIn.Text = "Cond."
                lblTempOrOut.Text = "Temp."
                lblApproximated.Visible = False
                ' Centres txtTemp between the top of lblCondOrIn and the bottom of lblTempOrOut.
                ' For example, tops of 100 and 120, a label height of 13 and a text height of 20
                ' give (100+120+13-20)/2 = 106.5, which becomes 106 when stored in the integer
                ' Top.
                txtTemp.Top = (lblCondOrIn.Top + lblTempOrOut.Top + lblTempOrOut.Height - txtTemp.Height) / 2
                Label5.Top = txtTemp.Top
                lblMid.Top = Label5.Top + 1

                lblMid.Visible = True
            End If

            ' The English text is kept in Tag before translating, so the untranslated key is still
            ' available after Text is overwritten.
            lblCondOrIn.Tag = lblCondOrIn.Text
            lblTempOrOut.Tag = lblTempOrOut.Text
            lblCondOrIn.Text = Translate(lblCondOrIn.Tag.ToString, countryLang)
            lblTempOrOut.Text = Translate(lblTempOrOut.Tag.ToString, countryLang)
            AGGIORNA_LISTA_REMOTI()
        Else

            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                lblApproximated.Visible = False
            Else
                lblApproximated.Visible = False
            End If


            ' The unit list is rebuilt before Clean so that the cleared results match the current
            ' coil list.
            UpdateBrineUnitList()

            Clean()

            lblMid.Visible = False

            ' BRINE defaults to a delta T of 10, an inlet of 2 and a pressure drop range of 20–60.
            ' UNIT defaults to 8, 0 and 30–80, and also shows the dew label.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                cmbDeltaT.Text = 10
                cmbTempIn.Text = 2
                txtPressureDropMin.Text = "20"
                txtPressureDropMax.Text = "60"
                lblDew.Visible = False
            Else
                cmbDeltaT.Text = 8
                cmbTempIn.Text = 0
                txtPressureDropMin.Text = "30"
                txtPressureDropMax.Text = "80"
                lblMid.Top = cmbDeltaT.Top + 1
                lblDew.Visible = True
            End If


            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                lblCondOrIn.Text = "IN"
                lblTempOrOut.Text = "OUT"
                txtTemp.Top = lblCondOrIn.Top
                Label5.Top = txtTemp.Top

                ChangeSwitchModeVisible(True)
                ' Flow-rate mode shows the flow inputs and hides the outlet temperature. Any other
                ' mode does the reverse.
                If lastBrineInputMode = INPUT_MODE.FLOWRATE Then
                    lblFlow.Visible = True
                    txtFlow.Visible = True
                    cmbFlow.Visible = True
                    lblTempOrOut.Visible = False
                    txtTempOut.Visible = False
                    lblTempOutUnit.Visible = False
                Else
                    lblFlow.Visible = False
                    txtFlow.Visible = False
                    cmbFlow.Visible = False
                    lblTempOrOut.Visible = True
                    txtTempOut.Visible = True
                    lblTempOutUnit.Visible = True
                End If


                lblCondOrIn.Visible = True
                Label5.Visible = True
                lblDeltaT.Visible = False
                lblDegreeDeltaT.Visible = False
                cmbDeltaT.Visible = False
                txtTemp.Visible = True

                lblCondOrIn.Tag = lblCondOrIn.Text
                lblTempOrOut.Tag = lblTempOrOut.Text
                lblCondOrIn.Text = Translate(lblCondOrIn.Tag.ToString, countryLang)
                lblTempOrOut.Text = Translate(lblTempOrOut.Tag.ToString, countryLang)
            End If

            ' Works out which tube materials are allowed. BRINE allows CU, plus INOX304 when
            ' regCtl.RenlaZoINOXTubes is set. Refrigerants starting with R744 allow only CU, and
            ' the three R717 variants allow only INOX304. All other refrigerants allow CU, plus
            ' INOX304 when the same flag is set.
            If Not cmbType.Text Is Nothing Then
                Dim newMaterials As New List(Of String)
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    newMaterials.Add("CU")
                    If GlobalVars.regCtl.RenlaZoINOXTubes Then
                        newMaterials.Add("INOX304")
                    End If
                Else
                    If cmbType.Text.StartsWith("R744") Then
                        newMaterials.Add("CU")
                    ElseIf cmbType.Text = "R717 - DX" Or cmbType.Text = "R717 - 1:3" Or cmbType.Text = "R717 - 1:4" Then
                        newMaterials.Add("INOX304")
                    Else
                        newMaterials.Add("CU")
                        If GlobalVars.regCtl.RenlaZoINOXTubes Then newMaterials.Add("INOX304")
                    End If
                End If


                ' Removes entries that are no longer allowed. k advances only when an item is
                ' kept, because RemoveAt shifts later items down into index k.
                If cmbTubesMaterial.Items.Count > 0 Then
                    Dim k As Integer = 0
                    While k < cmbTubesMaterial.Items.Count
                        If Not newMaterials.Contains(cmbTubesMaterial.Items(k).ToString) Then
                            cmbTubesMaterial.Items.RemoveAt(k)
                        Else
                            k = k + 1
                        End If
                    End While
                End If

                ' Inserts missing materials at their position in newMaterials so the combo order
                ' matches it. For example, starting from [INOX304] with new list [CU, INOX304],
                ' i=0 inserts CU at 0, and at i=1 INOX304 already matches.
                For i As Integer = 0 To newMaterials.Count - 1
                    If (Not cmbTubesMaterial.Items.Count > i) OrElse (Not newMaterials(i).Equals(cmbTubesMaterial.Items(i).ToString, StringComparison.InvariantCultureIgnoreCase)) Then
                        cmbTubesMaterial.Items.Insert(i, newMaterials(i))
                    End If
                Next

                ' Makes sure a material is selected, since UpdateBrineUnitList uses the selection
                ' both as a filter and as a cache key.
                If cmbTubesMaterial.SelectedIndex < 0 Then cmbTubesMaterial.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the second cell of the selected row in the grid for the current data type. It
    ''' returns an empty string when no row or more than one row is selected, or when the cell is
    ''' empty.
    ''' </summary>
    Private Function GetValueFromGrid() As String
        Dim currentGrid As DataGridView
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            currentGrid = gridCondersersDry
        Else
            currentGrid = gridUnitBrine
        End If
        If currentGrid.SelectedRows.Count = 1 Then

            Dim cellCode As Object = currentGrid.SelectedRows(0).Cells(1).Value
            If cellCode Is Nothing Then Return ""

            Dim sillyCellcode As String = cellCode.ToString
            Return (sillyCellcode)

        End If
        Return ""
    End Function



    Private Sub combo2_Click()
        Clean()
    End Sub

    Private Sub combo3_Click()
        Clean()
    End Sub

    Private Sub Text5_Click()
        Clean()
    End Sub

    ''' <summary>
    ''' Sets the ContactTechOffice flag and the warning label together, so the two always agree.
    ''' </summary>
    Public Sub ShowNotStandardConditionMessage(standardCondition As Boolean)
        ContactTechOffice = Not standardCondition
        lblNotReliable.Visible = Not standardCondition
    End Sub

    ''' <summary>
    ''' Checks the inputs, then runs the search. A hard limit clamps the field, flags the condition
    ''' as non-standard and stops before searching. The DRY outlet check only flags and lets the
    ''' search continue.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picGo.Click
        ContactTechOffice = False
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
            ' R134a, compared case-insensitively, has a minimum of -20 and every other refrigerant
            ' -35. For example, -25 with R134a is clamped to -20, -25 with R404A passes, and -40
            ' is clamped to -35.
            If cmbTypeInvisible.Text.ToLower = "R134a".ToLower And CInt(cmbTempIn.Text) < -20 Then
                cmbTempIn.Focus()
                cmbTempIn.Text = "-20"
                cmbTempIn.SelectAll()
                RIPULISCI()
                ShowNotStandardConditionMessage(False)
                Exit Sub
            ElseIf CInt(cmbTempIn.Text) < -35 Then
                cmbTempIn.Focus()
                cmbTempIn.Text = "-35"
                cmbTempIn.SelectAll()
                RIPULISCI()
                ShowNotStandardConditionMessage(False)
                Exit Sub
            End If
        End If

        ' For CONDENSER, an air inlet temperature below 0 is reset to 0 and the search is
        ' cancelled.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            If CInt(txtTempAirIn.Text) < 0 Then
                txtTempAirIn.Focus()
                txtTempAirIn.Text = "0"
                txtTempAirIn.SelectAll()
                RIPULISCI2()
                ShowNotStandardConditionMessage(False)
                Exit Sub
            End If
        End If
        ' For DRY, an outlet temperature above 55 raises the warning but does not stop the search.
        ' Text that is not numeric is ignored.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
            Try
                Dim temp As Integer = CInt(txtTempOut.Text)
                If temp > 55 Then
                    ShowNotStandardConditionMessage(False)
                End If
            Catch ex As Exception
            End Try

        End If

        ' An altitude above 2000 shows a message, resets the field to 2000 and cancels the search.
        ' Altitude text that is not numeric is ignored.
        Try
            Dim a As Integer = CInt(txtASL.Text)
            If a > 2000 Then
                MsgBox("Attention the range of use is not standard, contact our office")
                txtASL.Focus()
                txtASL.Text = "2000"
                txtASL.SelectAll()
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        Dim needToContactTechOffice As Boolean

        ' The warning label's visibility is saved before the clearing calls and restored
        ' afterwards, so a warning raised by the checks above survives the reset.
        needToContactTechOffice = lblNotReliable.Visible
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            If Not AVVIO Then
                RIPULISCI2()
            End If
        Else
            Clean()
        End If

        lblNotReliable.Visible = needToContactTechOffice
        Dim qvUsed As Double = RICAVA_VALORE(Text1.Text)

        ' The search runs only when the value parsed from Text1 is positive.
        If qvUsed > 0 Then

            RICERCA_UNIT()

            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
                ' The grid's selection handler is called directly so the detail fields refresh for
                ' the new results even if the selection event does not fire.
                gridCondersersDry_SelectionChanged(gridCondersersDry, New System.EventArgs)
            Else
                gridUnitBrine_SelectionChanged(gridUnitBrine, New System.EventArgs)
            End If

            ' The warning is cleared only if nothing during the checks or the search set
            ' ContactTechOffice.
            If Not ContactTechOffice Then ShowNotStandardConditionMessage(True)
        End If
    End Sub

    ''' <summary>
    ''' Any edit to Text1 clears results and recomputes QL, which is also why setting Text1 in
    ''' CONDIZIONI_STANDARD refreshes QL.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        Clean()
        QL = RICAVA_VALORE(Text1.Text)
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStandardCondtion.Click
        CONDIZIONI_STANDARD()
    End Sub


    ''' <summary>
    ''' Reads the screen's horizontal and vertical DPI through GetDeviceCaps on the form's device
    ''' context. The HDC is released before the Graphics object is disposed.
    ''' </summary>
    Private Sub Pixel_load()

        Dim DPI As Graphics

        DPI = Me.CreateGraphics()

        Dim dpi_x As Integer
        Dim dpi_y As Integer

        Dim hdc As IntPtr = DPI.GetHdc
        dpi_x = GetDeviceCaps(hdc, LOGPIXELSX)
        dpi_y = GetDeviceCaps(hdc, LOGPIXELSY)

        DPI.ReleaseHdc(hdc)
        DPI.Dispose()

        PIXEL_X__RELEASE = Int(CStr(dpi_x))
        PIXEL_Y__RELEASE = Int(CStr(dpi_y))

    End Sub

    ''' <summary>
    ''' In READONLY__RELEASE mode, scales the design size by DPI/96 and locks the window to that
    ''' size. For example, a 800x600 minimum at 120 DPI gives 1000+16 by 750-8, that is 1016x742.
    ''' AVVIO stays raised while the database connection is opened and the combos are loaded.
    ''' </summary>
    Private Sub Unit_Cooler_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If READONLY__RELEASE Then
            Pixel_load()

            Dim W As Integer, H As Integer

            W = Int(MinimumSize.Width * PIXEL_X__RELEASE / 96)
            H = Int(MinimumSize.Height * PIXEL_Y__RELEASE / 96)

            If PIXEL_X__RELEASE = 120 Then
                W = W + 16
            End If

            If PIXEL_Y__RELEASE = 120 Then
                H = H - 8
            End If


            Me.Size() = New System.Drawing.Size(W, H)
            Me.MaximumSize() = New System.Drawing.Size(W, H)
            Me.MinimumSize() = New System.Drawing.Size(W, H)
        Else
            Pixel_load()
        End If

        AVVIO = True

        cmbType.Items.Clear()
        cmbTypeInvisible.Items.Clear()
        cmdFinsMat.Items.Clear()


        ' Archivio is the connection that CERCA_K1 later queries.
        Archivio = Database.GetSingleDBConnection(TIPO_DATO_DA_RICERCARE)

        Call CARICA_DATI("REFRIGERANT")

        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
            Call CARICA_DATI("DT")
            Call CARICA_DATI("TEMPIN")
        Else
            Call CARICA_DATI("MATERIAL")
            Call CARICA_DATI("FINSTYPE")
        End If
        AVVIO = False

    End Sub

    ''' <summary>
    ''' Builds the price label from the translated word with only its first letter capitalised, so
    ''' PRICE becomes Price. If the translation is empty, Substring throws and the empty text is
    ''' kept.
    ''' </summary>
    Private Sub Unit_Cooler_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim lblPricetext As String = "Price"
        Try
            lblPricetext = Translate(lblPricetext, countryLang)
            lblPricetext = lblPricetext.Substring(0, 1).ToUpper & lblPricetext.Substring(1).ToLower
        Catch ex As Exception

        End Try
        Label26.Text = lblPricetext & " " & PREZZI___

        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then AGGIORNA_LISTA_REMOTI()

    End Sub

    ''' <summary>
    ''' Returns the Comments field from the file version information of the running assembly.
    ''' </summary>
    Public Function Display() As String
        Dim fileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        Display = fileVersion.Comments
    End Function


    ''' <summary>
    ''' Restores the standard inputs for the current data type. Setting SelectedIndex to -1 before
    ''' the target value forces SelectedIndexChanged to fire, so the layout handler runs again even
    ''' if the index had not changed. The While loops call the mode toggle until the input mode is
    ''' TOUT.
    ''' </summary>
    Private Sub CONDIZIONI_STANDARD()

        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
            cmbType.SelectedIndex = -1
            cmbType.SelectedIndex = 0
            cmdFinsMat.Text = "AL"
            cmbConfCondersersBrine.Text = "HORIZ"
            cmbDryCondenser_Supply.SelectedIndex = 3
            cmbFinsTyp.SelectedIndex = 0
            txtTempAirIn.Text = 25
            txtRHIN.Text = 55
            txtTemp.Text = 40
            txtASL.Text = 30
            Text6.Text = ""

            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                txtTempOut.Text = "35"
                While (lastDryInputMode <> INPUT_MODE.TOUT)
                    cmdSwitchMode_Click(Nothing, Nothing)
                End While
                txtPressureDropMin.Text = "30"
                txtPressureDropMax.Text = "80"
                txtREcalcSF.Text = "0"
                txtREcalcCCC.Text = "0"
            Else
                txtTempOut.Text = ""
            End If

            Text1.Text = "25"
            K1 = 1
            K2 = 1
            K3 = 1
            K4 = 1
            K5 = 1

            QL = RICAVA_VALORE(Text1.Text)
        Else
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                cmbType.SelectedIndex = -1
                cmbType.SelectedIndex = 2
                cmbTempIn.Text = "2"
                txtRHIN.Text = "95"
                cmbDeltaT.Text = "10"
                txtASL.Text = "30"
                txtNoiseCoolersDry.Text = ""
                While (lastBrineInputMode <> INPUT_MODE.TOUT)
                    cmdSwitchMode_Click(Nothing, Nothing)
                End While
                txtPressureDropMin.Text = "20"
                txtPressureDropMax.Text = "60"
                txtTemp.Text = "-8"
                txtTempOut.Text = "-4"
                txtREcalcSF.Text = "10"
                txtREcalcCCC.Text = "0"
                K1 = 1
                K2 = 1
                K3 = 1

                QL = RICAVA_VALORE(Text1.Text)

            Else
                cmbType.SelectedIndex = -1
                cmbType.Text = "R404A"
                cmbTempIn.Text = "0"
                cmbDeltaT.Text = "8"
                txtASL.Text = "30"
                txtNoiseCoolersDry.Text = ""
                K1 = 1
                K2 = 1
                K3 = 1

                QL = RICAVA_VALORE(Text1.Text)
            End If

            ' Setting Text1 here triggers Text1_TextChanged, which recomputes QL from the new
            ' value.
            Text1.Text = "25"



        End If


        ' AVVIO is raised around the reset of cmbSelectedUnit so that handlers which test it skip
        ' their clearing.
        AVVIO = True

        cmbSelectedUnit.SelectedIndex = -1

        AVVIO = False

        Me.txtRange.Text = "10"
    End Sub

    ''' <summary>
    ''' True only when every listed field holds exactly the text written by the BRINE branch of
    ''' CONDIZIONI_STANDARD. The comparison is by string, so -8.0 does not count as -8. Delta T,
    ''' humidity and the recalculation fields are not checked.
    ''' </summary>
    Private Function IsStandardSelection_Brine() As Boolean

        Dim condition As Boolean

        condition = (txtTemp.Text = "-8") And (txtTempOut.Text = "-4") And (cmbTempIn.Text = "2") And
            (txtASL.Text = "30") And (txtNoiseCoolersDry.Text = "") And (Text1.Text = "25") And
            lastBrineInputMode = INPUT_MODE.TOUT And (txtPressureDropMin.Text = "20") And (txtPressureDropMax.Text = "60")

        Return condition

    End Function

    ''' <summary>
    ''' Reads rows until the DT column equals the selected delta T, then reads the column named
    ''' after the inlet temperature. If no such column exists, the exception sends the work to
    ''' InterpolaK while the reader is still on that row. If no DT matches, K1 stays 0.
    ''' </summary>
    Private Sub CERCA_K1()
        K1 = 0 '   correzione per temperatura media acqua e deltaT
        Dim MyCommand As OleDbCommand
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
            MyCommand = New OleDbCommand("SELECT * FROM K1W", Archivio)
        Else
            MyCommand = New OleDbCommand("SELECT * FROM K1", Archivio)
        End If

        MyRecord = MyCommand.ExecuteReader()

        Dim trovato As Boolean = False
        While MyRecord.Read()
            If MyRecord("DT") = cmbDeltaT.Text Then
                trovato = True
                Try
                    K1 = MyRecord(cmbTempIn.Text)
                Catch ex As Exception
                    InterpolaK(K1)
                End Try
                Exit While
            End If
        End While

        If Not trovato Then
            MsgBox("Correcting Factor K1 Not Found")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The columns after the first are named by temperature in ascending order. The loop carries
    ''' the previous temperature in t_min until t lies strictly between t_min and the current column
    ''' name. The result is 0 when no bracket is found or when either bracketing value is 0. Both
    ''' lookups by name rely on ToString producing the exact column name, for example -5.
    ''' </summary>
    Private Sub InterpolaK(ByRef var As Double)

        Dim t_min As Double = 0
        Dim t_max As Double = -1000
        t_min = MyRecord(1)
        Dim i As Integer = 1
        Dim t As Double
        Dim v_inf As Double = 0
        Dim v_sup As Double = 0
        t = cmbTempIn.Text

        For i = 1 To MyRecord.FieldCount - 1
            Dim M As String = MyRecord.GetName(i)
            Dim v As Double = MyRecord.GetName(i)
            If t > t_min And t < v Then
                t_max = v
                v_inf = MyRecord(t_min.ToString)
                v_sup = MyRecord(t_max.ToString)
                Exit For
            Else
                t_min = v
            End If
        Next

        If v_inf = 0 Or v_sup = 0 Then
            var = 0
            Exit Sub
        End If

        If t_min = -1000 Or t_max = -1000 Then
            var = 0
            Exit Sub
        End If

        ' Weights the two values by distance from the upper bound. For example, columns -5 and 0
        ' holding 0.9 and 1.0 with t = -2 give 1.0 + 2/5·(0.9−1.0) = 0.96.
        Dim m_sup As Double = t_max - t
        Dim m_inf As Double = t_max - t_min

        If m_sup < 0 Then m_sup = -m_sup
        If m_inf < 0 Then m_inf = -m_inf

        var = v_sup + (m_sup / m_inf * (v_inf - v_sup))

    End Sub

    ''' <summary>
    ''' Straight-line interpolation. For example, values 0.8 and 1.0 at 0 and 10 give 0.9 at t = 5.
    ''' Equal TMIn and TMax divide by zero, which for Double yields Infinity or NaN rather than an
    ''' exception.
    ''' </summary>
    Private Function InterpolaKV(ByVal VMin As Double, ByVal VMax As Double, ByVal TMIn As Double, ByVal TMax As Double, ByVal t As Double) As Double
        Return VMin + (VMax - VMin) * (t - TMIn) / (TMax - TMIn)
    End Function


End Class
