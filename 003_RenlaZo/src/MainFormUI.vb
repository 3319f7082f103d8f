' Switches the main window between four product search modes (dry coolers, condensers, brine
' coolers and unit coolers), each chosen through one of four click handlers. Each handler first
' saves the outgoing mode's control values with SetValuesDictionary while TIPO_DATO_DA_RICERCARE
' still holds that mode, then sets the new mode. It then lays out the mode's inputs through
' UnitBrine and CondensersDry, reruns the load and activation logic, hides the other panels
' through InvisibleAllPanels, and finally restores the new mode's saved values. Obsoleti picks the
' obsolete-model filter that AGGIORNA_LISTA_REMOTI passes on when it fills the index-aligned unit
' and fan lists for dry coolers and condensers. The Shared fields hold one copy of some texts and
' a fan and coil object for the whole class.
Partial Public Class MainForm
    Inherits Form

    Public WithEvents cmbAirProperties As ComboBox
    Public WithEvents pic4D As PictureBox
    Public WithEvents lblMid As Label
    Public WithEvents lblDew As Label
    Public WithEvents lblTubesMaterial As Label
    Public WithEvents picREDIN As PictureBox

    ''' <summary>
    ''' These six texts are Shared, so every MainForm instance sees the same copy, and they start as
    ''' empty strings rather than Nothing.
    ''' </summary>
    Public Shared txt_Operator As String = ""
    Public Shared txt_Client As String = ""
    Public Shared txt_AttentionOf As String = ""
    Public Shared txt_YourRif As String = ""
    Public Shared txt_Header As String = ""
    Public Shared txt_Trailer As String = ""

    Public Shared selectedFanForPrint As Fan = Nothing


    Public Shared READONLY__RELEASE As Boolean = False


    Public Shared printingCoil As Coil = Nothing

    ''' <summary>
    ''' Filter values returned by DefaultObsolete and Obsoleti and passed to
    ''' DryCondenserDataFunctions.GetListByGeo.
    ''' </summary>
    Public Enum OBSOLETI_MODE
        ALL
        ACTUAL
        OBSOLETE
        NONE
    End Enum

    ''' <summary>
    ''' Unlike Obsoleti, this ignores CSVMode and both check boxes and depends only on the
    ''' RenlaZoObsoleteModel flag.
    ''' </summary>
    Public Function DefaultObsolete() As OBSOLETI_MODE
        If regCtl.RenlaZoObsoleteModel Then
            Return OBSOLETI_MODE.ALL
        Else
            Return OBSOLETI_MODE.ACTUAL
        End If
    End Function

    Public Sub ManagePrice(ByRef v As Double)
    End Sub
    ''' <summary>
    ''' With RenlaZoObsoleteModel off the result is always ACTUAL. With it on, CSVMode forces ALL.
    ''' Otherwise the two boxes map as: both checked ALL, only chkObsolete OBSOLETE, only
    ''' chkNoObsolete ACTUAL, neither NONE.
    ''' </summary>
    Public Function Obsoleti() As OBSOLETI_MODE
        If regCtl.RenlaZoObsoleteModel Then
            If CSVMode Then
                Return OBSOLETI_MODE.ALL
            End If
            If chkObsolete.Checked Then
                If chkNoObsolete.Checked Then
                    Return OBSOLETI_MODE.ALL
                Else
                    Return OBSOLETI_MODE.OBSOLETE
                End If
            Else
                If chkNoObsolete.Checked Then
                    Return OBSOLETI_MODE.ACTUAL
                Else
                    Return OBSOLETI_MODE.NONE
                End If
            End If
        Else
            Return OBSOLETI_MODE.ACTUAL
        End If
    End Function

    ''' <summary>
    ''' Each takes away the result panel that STAMPA laid over the form, with the result control on
    ''' it, and does nothing when none is shown.
    ''' </summary>
    Private Sub RemoveUnitResult()
        RemoveResultPanel(panelUnitResult)
        unitResult = Nothing
    End Sub

    Private Sub RemoveBrineResult()
        RemoveResultPanel(panelBrineResult)
        brineResult = Nothing
    End Sub

    Private Sub RemoveCondResult()
        RemoveResultPanel(panelCondResult)
        condResult = Nothing
    End Sub

    Private Sub RemoveDryResult()
        RemoveResultPanel(panelDryResult)
        dryResult = Nothing
    End Sub

    ''' <summary>
    ''' ByRef lets the caller's field itself be set to Nothing, so a second call finds Nothing and
    ''' returns at the first check instead of disposing the same panel twice.
    ''' </summary>
    Private Sub RemoveResultPanel(ByRef panel As Panel)
        If panel Is Nothing Then Exit Sub
        Me.Controls.Remove(panel)
        panel.Dispose()
        panel = Nothing
    End Sub

    ''' <summary>
    ''' Shown when a data sheet cannot be built, mostly because the model's data are missing.
    ''' </summary>
    Private Sub ShowErrorMessage()
        MsgBox(Translate("Data not found", countryLang), MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Drops all four result panels first; isMain True shows only the main panel, and False hides
    ''' it and shows the header, home and helpdesk labels; every other panel listed is hidden either
    ''' way, so callers show pnlAllUnitTypesPanel again afterwards.
    ''' </summary>
    Private Sub InvisibleAllPanels(ByVal isMain As Boolean)
        RemoveCondResult()
        RemoveDryResult()
        RemoveUnitResult()
        RemoveBrineResult()

        pnlMain.Visible = isMain
        pnlConf.Visible = False
        pnlAllUnitTypesPanel.Visible = False
        pnlDimProduct.Visible = False
        dimResult.Visible = False
        pnlHeader.Visible = Not isMain
        lblHomeUnit.Visible = Not isMain
        ' The helpdesk label copies the home label, so both appear only when the main panel is
        ' hidden.
        lblHelpdesk.Visible = lblHomeUnit.Visible
        ConfProductsColdRoom1.Visible = False
        ConfMaterials1.Visible = False
    End Sub

    ''' <summary>
    ''' The switch-mode button and the pressure-drop range inputs always show or hide together.
    ''' </summary>
    Private Sub ChangeSwitchModeVisible(ByVal visible As Boolean)
        cmdSwitchMode.Visible = visible
        lblPressureDropRange.Visible = visible
        txtPressureDropMax.Visible = visible
        txtPressureDropMin.Visible = visible
        lblPressureDropDivisor.Visible = visible
        lblPressureDropKPa.Visible = visible

    End Sub
    ''' <summary>
    ''' The dry and condenser handlers call this with show True; the brine and unit handlers call it
    ''' with False after setting their own mode, so the DRY branches below never fire on hide.
    ''' </summary>
    Private Sub CondensersDry(ByVal show As Boolean)
        ' Example: in DRY with FLOWRATE input, the flow box replaces the outlet temperature and
        ' stays visible whatever show is; in DRY with any other input mode, the outlet temperature
        ' follows show instead.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY And lastDryInputMode = INPUT_MODE.FLOWRATE Then
            lblFlow.Visible = True
            txtFlow.Visible = True
            cmbFlow.Visible = True
            lblTempOrOut.Visible = False
            txtTempOut.Visible = False
            lblTempOutUnit.Visible = False
            ChangeSwitchModeVisible(True)
        Else
            ' For CONDENSER the switch-mode inputs are hidden; for types other than DRY and
            ' CONDENSER this call leaves them as they were.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                ChangeSwitchModeVisible(True)
            ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
                ChangeSwitchModeVisible(False)
            End If
            lblFlow.Visible = False
            txtFlow.Visible = False
            cmbFlow.Visible = False
            lblTempOrOut.Visible = show
            txtTempOut.Visible = show
            lblTempOutUnit.Visible = show
        End If
        ' The RH inlet inputs and grid columns 2 and 6 are shown only for dry coolers, and the
        ' grid needs at least seven columns for this indexing.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
            lblRHIN.Visible = True
            txtRHIN.Visible = True
            lblRHIN2.Visible = True
            gridCondersersDry.Columns(2).Visible = True
            gridCondersersDry.Columns(6).Visible = True
        Else
            lblRHIN.Visible = False
            txtRHIN.Visible = False
            lblRHIN2.Visible = False
            gridCondersersDry.Columns(2).Visible = False
            gridCondersersDry.Columns(6).Visible = False
        End If

        lblCondOrIn.Visible = show
        Label5.Visible = show
        txtTemp.Visible = show
        txtTempAirIn.Visible = show
        cmdFinsMat.Visible = show
        cmbFinsTyp.Visible = show
        Label14.Visible = show
        Label24.Visible = show
        GroupBox4.Visible = show
        grpModules.Visible = show
        pnlBottomCondensersBrine.Visible = show
        gridCondersersDry.Visible = show
        lblConfCondersersBrine.Visible = show
        cmbConfCondersersBrine.Visible = show
        pnlRightCondensersBrine.Visible = show
        ' grpREcalc shows only for dry coolers with RenlaZoRecalcParms set, and is always hidden
        ' when show is False.
        If show Then
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY And regCtl.RenlaZoRecalcParms Then
                grpREcalc.Visible = True
            Else
                grpREcalc.Visible = False
            End If
        Else
            grpREcalc.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Returns cnt spaces, or an empty string for zero or negative counts, since Space throws on a
    ''' negative count.
    ''' </summary>
    Private Function GetSpace(ByVal cnt As Integer)
        If cnt <= 0 Then
            Return ""
        End If
        Return Space(cnt)
    End Function
    ''' <summary>
    ''' Mirror of CondensersDry for unit and brine modes; both methods set lblRHIN, txtRHIN,
    ''' lblRHIN2 and grpREcalc, so the one called second decides them, and each handler calls its
    ''' own mode's method last.
    ''' </summary>
    Private Sub UnitBrine(ByVal show As Boolean)
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
            ' Only UNIT hides the switch-mode inputs here; for BRINE they keep whatever state the
            ' earlier call left.
            ChangeSwitchModeVisible(False)
        End If
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
            lblRHIN.Visible = True
            txtRHIN.Visible = True
            lblRHIN2.Visible = True
            gridUnitBrine.Columns(2).Visible = True
            gridUnitBrine.Columns(6).Visible = True
        Else
            lblRHIN.Visible = False
            txtRHIN.Visible = False
            lblRHIN2.Visible = False
            gridUnitBrine.Columns(2).Visible = False
            gridUnitBrine.Columns(6).Visible = False
        End If

        lblDegreeDeltaT.Visible = show
        cmbDeltaT.Visible = show
        lblDeltaT.Visible = show
        gridUnitBrine.Visible = show
        grpTypeCoolersDry.Visible = show
        pnlBottomCoolersDry.Visible = show
        cmbTempIn.Visible = show
        chkFrost.Visible = show
        ' grpREcalc appears only for brine coolers with RenlaZoRecalcParms set, and is hidden
        ' whenever show is False.
        If show Then
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE And regCtl.RenlaZoRecalcParms Then
                grpREcalc.Visible = True
            Else
                grpREcalc.Visible = False
            End If
        Else
            grpREcalc.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' One handler serves the picture, label and second picture; clicking while already in DRY
    ''' returns at once, so the current inputs are not saved over or reloaded.
    ''' </summary>
    Private Sub picDryCooler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDryCooler.Click, lblDryCooler.Click, picRaffreddante.Click
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then Exit Sub

        ShowWait()
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        lblFanCode.Visible = regCtl.RenlazoFanChoose
        lblFanDetails.Visible = regCtl.RenlazoFanChoose
        lblFanDescription.Visible = regCtl.RenlazoFanChoose

        ' Dry mode uses two configurations, so a third item (the "UNIV" entry the condenser
        ' handler adds) is removed; the check assumes the third item is that entry.
        If Me.cmbConfCondersersBrine.Items.Count = 3 Then
            Me.cmbConfCondersersBrine.Items.RemoveAt(Me.cmbConfCondersersBrine.Items.Count - 1)
        End If
        lblFanCode.Text = ""
        lblFanDetails.Text = ""
        lblFanDescription.Text = ""
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY
        UnitBrine(False)
        CondensersDry(True)
        RIPULISCI2()
        Dim tmp As String = TIPO_DATO_DA_RICERCARE.ToString
        'Load defaults from dictionary
        Dim ris As String = Nothing
        Try
            ' The saved selection index sits under "<mode>_<combo name>", e.g.
            ' "DRY_cmbDryCondenser_Supply".
            ris = dictionaryValue(tmp + "_" + Me.cmbDryCondenser_Supply.Name)
            If Me.cmbDryCondenser_Supply.Items.Count > 0 Then
                ' Nothing, empty or "-1" selects the first item; a missing key, a non-numeric
                ' value or an index past the list end throws, and the Catch then also picks the
                ' first item, or -1 for an empty list.
                If ris = "" Or ris = "-1" Then
                    Me.cmbDryCondenser_Supply.SelectedIndex = 0
                Else
                    Me.cmbDryCondenser_Supply.SelectedIndex = Convert.ToInt32(ris)
                End If
            Else
                Me.cmbDryCondenser_Supply.SelectedIndex = -1
            End If
        Catch ex As Exception
            If Me.cmbDryCondenser_Supply.Items.Count > 0 Then
                Me.cmbDryCondenser_Supply.SelectedIndex = 0
            Else
                Me.cmbDryCondenser_Supply.SelectedIndex = -1
            End If
        End Try


        ' Called with Nothing arguments to rerun load and activation for the new mode, so
        ' TIPO_DATO_DA_RICERCARE and the layout must already be set.
        Unit_Cooler_Load(Nothing, Nothing)
        Unit_Cooler_Activated(Nothing, Nothing)
        ' InvisibleAllPanels(False) hides every panel, including the mode panel, so it is shown
        ' again two steps later.
        InvisibleAllPanels(False)

        lblHeaderTitle.Text = Translate(lblDryCooler.Tag.ToString, countryLang)
        lblHeaderTitle.Tag = lblDryCooler.Tag
        pnlAllUnitTypesPanel.Visible = True

        txtASL.Enabled = True
        ' Text values and the selected unit are restored after the reload, so they are the last
        ' values written to these controls.
        SetTextValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        SetSelectedUnitDictionary(TIPO_DATO_DA_RICERCARE)
        HideWait()

    End Sub
    ''' <summary>
    ''' Same steps as the dry handler; condensers need a third configuration, so "UNIV" is added
    ''' when only two items exist.
    ''' </summary>
    Private Sub picCondensers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCondensers.Click, lblCondensers.Click, picCondensante.Click
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then Exit Sub

        ShowWait()
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        lblFanCode.Visible = regCtl.RenlazoFanChoose
        lblFanDetails.Visible = regCtl.RenlazoFanChoose
        lblFanDescription.Visible = regCtl.RenlazoFanChoose
        If Me.cmbConfCondersersBrine.Items.Count = 2 Then
            Me.cmbConfCondersersBrine.Items.Add("UNIV")
        End If
        lblFanCode.Text = ""
        lblFanDetails.Text = ""
        lblFanDescription.Text = ""
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER
        UnitBrine(False)
        CondensersDry(True)
        RIPULISCI2()
        'Load defaults from dictionary
        Dim tmp As String = TIPO_DATO_DA_RICERCARE.ToString
        Dim ris As String = Nothing
        Try
            ris = dictionaryValue(tmp + "_" + Me.cmbDryCondenser_Supply.Name)
            If Me.cmbDryCondenser_Supply.Items.Count > 0 Then
                If ris = "" Or ris = "-1" Then
                    Me.cmbDryCondenser_Supply.SelectedIndex = 0
                Else
                    Me.cmbDryCondenser_Supply.SelectedIndex = Convert.ToInt32(ris)
                End If
            Else
                Me.cmbDryCondenser_Supply.SelectedIndex = -1
            End If
        Catch ex As Exception
            If Me.cmbDryCondenser_Supply.Items.Count > 0 Then
                Me.cmbDryCondenser_Supply.SelectedIndex = 0
            Else
                Me.cmbDryCondenser_Supply.SelectedIndex = -1
            End If
        End Try


        Unit_Cooler_Load(Nothing, Nothing)
        Unit_Cooler_Activated(Nothing, Nothing)
        InvisibleAllPanels(False)
        lblHeaderTitle.Text = Translate(lblCondensers.Tag.ToString, countryLang)
        lblHeaderTitle.Tag = lblCondensers.Tag
        pnlAllUnitTypesPanel.Visible = True
        txtASL.Enabled = True
        SetTextValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        SetSelectedUnitDictionary(TIPO_DATO_DA_RICERCARE)
        HideWait()
    End Sub

    ''' <summary>
    ''' Differs from the dry and condenser handlers: the fan labels are always hidden,
    ''' CondensersDry(False) runs before UnitBrine(True), RIPULISCI replaces RIPULISCI2, the supply
    ''' combo is not restored and the altitude box is disabled.
    ''' </summary>
    Private Sub picBrineCooler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBrineCooler.Click, lblBrineCooler.Click, picEvaporante.Click
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then Exit Sub

        ShowWait()
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        lblFanCode.Visible = False
        lblFanDetails.Visible = False
        lblFanDescription.Visible = False
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE
        CondensersDry(False)
        UnitBrine(True)
        RIPULISCI()
        Unit_Cooler_Load(Nothing, Nothing)
        Unit_Cooler_Activated(Nothing, Nothing)
        InvisibleAllPanels(False)
        lblHeaderTitle.Text = Translate(lblBrineCooler.Tag.ToString, countryLang)
        lblHeaderTitle.Tag = lblBrineCooler.Tag
        pnlAllUnitTypesPanel.Visible = True
        ' DropDown style lets the user type an inlet temperature that is not in the list.
        cmbTempIn.DropDownStyle = ComboBoxStyle.DropDown
        txtASL.Enabled = False
        SetTextValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        SetSelectedUnitDictionary(TIPO_DATO_DA_RICERCARE)
        HideWait()
    End Sub
    ''' <summary>
    ''' Same steps as the brine handler, and it also brings gridUnitBrine in front of overlapping
    ''' controls.
    ''' </summary>
    Private Sub picUnitCoolers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUnitCoolers.Click, lblUnitCoolers.Click, picRiscaldante.Click
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then Exit Sub
        ShowWait()
        SetValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        lblFanCode.Visible = False
        lblFanDetails.Visible = False
        lblFanDescription.Visible = False
        TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT
        CondensersDry(False)
        UnitBrine(True)
        RIPULISCI()

        Unit_Cooler_Load(Nothing, Nothing)
        Unit_Cooler_Activated(Nothing, Nothing)
        InvisibleAllPanels(False)
        lblHeaderTitle.Text = Translate(lblUnitCoolers.Tag.ToString, countryLang)
        lblHeaderTitle.Tag = lblUnitCoolers.Tag
        gridUnitBrine.BringToFront()
        pnlAllUnitTypesPanel.Visible = True
        cmbTempIn.DropDownStyle = ComboBoxStyle.DropDown
        txtASL.Enabled = False
        SetTextValuesDictionary(TIPO_DATO_DA_RICERCARE, Me.Controls)
        SetSelectedUnitDictionary(TIPO_DATO_DA_RICERCARE)
        HideWait()
    End Sub

    ''' <summary>
    ''' Rebuilds the unit lists only in dry or condenser mode; item i of cmbAuxSelectedUnit,
    ''' cmbSelectedUnit and cmbAuxSelectedFan belongs to the same model-fan pair, so the three are
    ''' filled together, while the Id and Dove lists are only cleared here.
    ''' </summary>
    Private Sub AGGIORNA_LISTA_REMOTI()

        ' The cache key is the pair of mode and supply text, so a repeat call with an unchanged
        ' pair leaves the lists untouched.
        If lastLoadedItems = TIPO_DATO_DA_RICERCARE _
        And lastLoadedSupply = Me.cmbDryCondenser_Supply.Text Then
            Exit Sub
        End If

        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or _
            TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
            ' The key is stored before the rebuild, so if the rebuild stops early on a Nothing
            ' fan, the next call with the same pair will not retry it.
            lastLoadedItems = TIPO_DATO_DA_RICERCARE
            lastLoadedSupply = Me.cmbDryCondenser_Supply.Text
        Else
            Exit Sub
        End If

        Dim m_remoto As String = Nothing
        'AUSILIARI PER MEMORIZZARE LE DIM, ID DELL'UNITA SCELTA
        cmbSelectedUnit.Items.Clear()
        cmbAuxSelectedUnit.Items.Clear()
        cmbAuxSelectedFan.Items.Clear()
        cmbAuxSelectedUnitId.Items.Clear()
        cmbAuxSelectedUnitDove.Items.Clear()

        Dim vg As Boolean
        Dim tmp As String
        Dim guessPoly As Double

        Dim iii As DryCondenserData = Nothing
        Dim l As List(Of DryCondenserData)
        Dim ret As String
        ' "D" or "C" is the prefix passed to GetDryCondenserCode, and guessPoly (3 for dry, 2 for
        ' condenser) goes to GetListByGeo together with the obsolete filter.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
            ret = "D"
            guessPoly = 3
        Else
            ret = "C"
            guessPoly = 2

        End If
        l = DryCondenserDataFunctions.GetListByGeo(TIPO_DATO_DA_RICERCARE, guessPoly, Obsoleti())

        vg = False
        For Each iii In l
            ' A supply text containing "/1/" skips every model whose CFG is "S", together with all
            ' of its fans.
            If cmbDryCondenser_Supply.Text.Contains("/1/") Then
                If iii.CFG = "S" Then
                    GoTo nxt
                End If
            End If
            ' Fans are looked up per model by its diameter and pole count, converted with CInt,
            ' and by the supply text.
            Dim f As List(Of Fan) = FanFunctions.GetList(TIPO_DATO_DA_RICERCARE, CInt(iii.DIA), CInt(iii.POLI), _
                    Me.cmbDryCondenser_Supply.Text)
            For Each FF In f
                ' A Nothing entry ends this model's fan loop, and the check after nxt then
                ' returns, leaving the lists with only the pairs added so far.
                If FF Is Nothing Then
                    vg = True : Exit For
                End If
                ' With RenlazoFanChoose off, only fans whose STD is "S" are offered.
                If regCtl.RenlazoFanChoose = False Then
                    If Not FF.STD = "S" Then GoTo nxt2
                End If


                If CheckFanDryCondenser(iii.CFG, FF) Then
                Else
                    GoTo nxt2
                End If
                ' For condensers of series "B", compared without regard to case, fans with V_DIAM
                ' below 350 are skipped: 300 is skipped, and 350 is kept.
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER _
                And iii.SERIE.Equals("B", StringComparison.InvariantCultureIgnoreCase) _
                And FF.V_DIAM < 350 Then
                    GoTo nxt2
                End If
                tmp = GetDryCondenserCode(iii, ret, FF, m_remoto)
                cmbAuxSelectedUnit.Items.Add(tmp)
                cmbSelectedUnit.Items.Add(m_remoto)
                cmbAuxSelectedFan.Items.Add(FF.CODICE)

nxt2:
            Next
nxt:

            ' This check sits after the nxt label, so a model skipped by the "/1/" rule reaches it
            ' too; vg can only have been set inside the fan loop.
            If vg Then Exit Sub
        Next

    End Sub

End Class
