' Computes a single unit's result when the user picks a model in cmbSelectedUnit, and keeps that
' combo in step with the result grids. ComboBox1_SelectedValueChanged clears the old results and
' fills one row in either gridUnitBrine (brine and unit data) or gridCondersersDry (dry and
' condenser data). It then selects that row and calls the grid's SelectionChanged handler, which
' writes the combo text back. CERCA is held False during that write-back so the value-changed
' handler does not start another search. The aux combos (cmbAuxSelectedUnit, cmbAuxSelectedUnitId,
' cmbAuxSelectedUnitDove, cmbAuxSelectedFan) are read at cmbSelectedUnit.SelectedIndex, so their
' items must stay aligned with it. Form load applies the licence flags, languages, price settings
' and database setup, and starts an update thread that MainForm_FormClosed stops by clearing
' runThread.
Imports HelpProvider
Imports RegistrationControl

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-reads the DATI row for the selected code and moves cmbSelectedUnit to the item that
    ''' matches both the grid's unit name (column 1) and its fan (column 13).
    ''' </summary>
    Private Sub gridCondersersDry_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridCondersersDry.SelectionChanged
        ' Any exception ends the resync silently. SelectedRows(0) throws when no row is selected,
        ' for example while the grid is being cleared.
        Try
            Dim RIGA As Integer

            Dim sSQL As String
            Dim MY As OleDb.OleDbCommand
            Dim poli As Short
            Dim Numero As String
            ' A row with an empty name has no unit to point the combo at.
            If CStr(gridCondersersDry.SelectedRows(0).Cells(1).Value) = "" Then
                Exit Sub
            End If
            ' The code in column 12 is read by character position: 2 SERIE, 3 TURBO, 4 DIA, 5
            ' RIGA, 6 COL, 7 RR, 8 GEO, 9 POLI, 11 CFG.
            CODICE_BATTERIA = gridCondersersDry.SelectedRows(0).Cells(12).Value
            Numero = CODICE_BATTERIA
            ' Mid gives one character, which is converted to Short. A digit 1 is read as 12, so
            ' '4' queries POLI=4 and '1' queries POLI=12. A non-digit throws and lands in the
            ' Catch.
            poli = Mid(Numero, 9, 1)
            If poli = 1 Then
                poli = 12
            End If

            sSQL = "SELECT * FROM DATI WHERE (SERIE=? AND DIA=? AND RIGA=?" + _
                " AND COL=? AND RR=?" + _
                " AND GEO=? AND POLI=? AND CFG=? AND TURBO=?)"
            ' The condition that ObsoletiSQL builds from Obsoleti() is appended before the ORDER
            ' BY.
            sSQL = sSQL & ObsoletiSQL(Obsoleti(), True, False)
            sSQL = sSQL & " ORDER BY SERIE"
            MY = New OleDb.OleDbCommand(sSQL, Archivio)
            ' OleDb binds parameters by position, not by name, so these AddWithValue calls must
            ' stay in the same order as the ? marks in sSQL.
            MY.Parameters.AddWithValue("@SERIE", Mid(Numero, 2, 1))
            MY.Parameters.AddWithValue("@DIA", CDbl(Mid(Numero, 4, 1)))
            MY.Parameters.AddWithValue("@RIGA", CDbl(Mid(Numero, 5, 1)))
            MY.Parameters.AddWithValue("@COL", CDbl(Mid(Numero, 6, 1)))
            MY.Parameters.AddWithValue("@RR", CDbl(Mid(Numero, 7, 1)))
            MY.Parameters.AddWithValue("@GEO", CDbl(Mid(Numero, 8, 1)))
            MY.Parameters.AddWithValue("@POLI", CInt(poli))
            MY.Parameters.AddWithValue("@CFG", Mid(Numero, 11, 1))
            MY.Parameters.AddWithValue("@TURBO", Mid(Numero, 3, 1))
            ' The first matching row is left current in the form-level MyRecord.
            MyRecord = MY.ExecuteReader
            MyRecord.Read()

            ' With CERCA False, the Text write below does not rerun the search. The fan-label
            ' block in ComboBox1_SelectedValueChanged still runs, because it does not check CERCA.
            CERCA = False
            cmbSelectedUnit.Text = gridCondersersDry.SelectedRows(0).Cells(1).Value

            ' Several items can share the same text. The loop walks back to the first of that run:
            ' with items A,B,B,B and index 3 it stops at 0, then steps forward to 1 because item 0
            ' differs.
            RIGA = cmbSelectedUnit.SelectedIndex
            If RIGA >= 0 Then
                While RIGA > 0
                    Dim a1 As String = cmbSelectedUnit.Items(RIGA)
                    If a1 <> cmbSelectedUnit.Text Then
                        Exit While
                    End If
                    RIGA = RIGA - 1
                End While
                If CStr(cmbSelectedUnit.Items(RIGA)) <> cmbSelectedUnit.Text Then
                    RIGA = RIGA + 1
                End If
                Dim a2 As String = gridCondersersDry.SelectedRows(0).Cells(13).Value
                a2 = (a2)

                Dim SerNum As String = cmbSelectedUnit.Text

                ' Dropping the last character gives a prefix, e.g. XY12A becomes XY12. The scan
                ' below stops at the first item that no longer starts with it.
                SerNum = Microsoft.VisualBasic.Left(SerNum, SerNum.Length - 1)

                ' Both bounds are needed because cmbAuxSelectedFan may hold fewer items than
                ' cmbSelectedUnit.
                While RIGA < cmbSelectedUnit.Items.Count And RIGA < cmbAuxSelectedFan.Items.Count
                    Dim b1 As String = cmbSelectedUnit.Items(RIGA)

                    If b1.StartsWith(SerNum, StringComparison.InvariantCultureIgnoreCase) = False Then
                        Exit While
                    End If

                    If (cmbAuxSelectedFan.Items(RIGA) = a2) Then
                        ' This raises SelectedValueChanged again, but with CERCA False only the
                        ' fan labels update.
                        cmbSelectedUnit.SelectedIndex = RIGA
                        Exit While
                    End If
                    RIGA = RIGA + 1
                End While
            End If
            CERCA = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected brine row's unit name into the combo, with CERCA off so no new search
    ''' starts.
    ''' </summary>
    Private Sub gridUnitBrine_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUnitBrine.SelectionChanged
        Try
            If CStr(gridUnitBrine.SelectedRows(0).Cells(1).Value) = "" Then
                Exit Sub
            End If

            Dim serie As String = gridUnitBrine.SelectedRows(0).Cells(1).Value
            Dim prima As String = serie
            If Mid(serie, 2, 1) = "B" Then
                serie = Microsoft.VisualBasic.Left(serie, 1) + "C" + Mid(serie, 3, 10)
            End If

            CERCA = False
            cmbSelectedUnit.Text = gridUnitBrine.SelectedRows(0).Cells(1).Value
            CERCA = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The search runs only when AVVIO is off and CERCA is on. The fan-label block at the end runs
    ''' whenever the data type is DRY or CONDENSER.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectedUnit.SelectedValueChanged
        If Not AVVIO And CERCA = True Then
            If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.UNIT Then
                'cerco brine
                If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.UNIT Then
                    If Not cmbSelectedUnit.Text Is Nothing And cmbSelectedUnit.Text.EndsWith(".CO2") Then
                        ' The StartsWith test keeps an R744 variant the user already chose.
                        If Not cmbType.Text Is Nothing And Not cmbType.Text.StartsWith("R744") Then
                            cmbType.Text = "R744 - DX"
                        End If
                    ElseIf Not cmbSelectedUnit.Text Is Nothing And cmbSelectedUnit.Text.EndsWith(".NH3") Then
                        If Not cmbType.Text Is Nothing And Not cmbType.Text.StartsWith("R717") Then
                            cmbType.Text = "R717 - DX"
                        End If
                    ElseIf Not cmbType.Text Is Nothing And (cmbType.Text.StartsWith("R744") Or cmbType.Text.StartsWith("R717")) Then
                        cmbType.Text = "R404A"
                    End If
                End If

                ' BRINE and UNIT use the brine grid path. Every other type uses the dry/condenser
                ' path.
                RIPULISCI()
                SingleSearchBrineUnit()
            Else
                RIPULISCI2()
                RICERCA_SINGLE_UNIT()
            End If
        End If

        If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.CONDENSER Then
            ' Without the upper-bound check, a unit with no matching fan entry would index past
            ' cmbAuxSelectedFan.
            If cmbSelectedUnit.SelectedIndex > -1 And cmbSelectedUnit.SelectedIndex < cmbAuxSelectedFan.Items.Count Then
                lblFanCode.Text = cmbAuxSelectedFan.Items(cmbSelectedUnit.SelectedIndex)
                ShowFanDetails()
            Else
                lblFanCode.Text = ""
                lblFanDetails.Text = ""
                lblFanDescription.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the single result row for the selected brine or unit model. The model id and dove
    ''' value are taken from the aux combos at the same index as the selection.
    ''' </summary>
    Private Sub SingleSearchBrineUnit()
        gridUnitBrine.Rows.Clear()

        If cmbSelectedUnit.Text = "" Or cmbSelectedUnit.SelectedIndex < 0 Then Exit Sub

        Dim dove As String, tipo As String
        Dim fan As String, k As Short, Model_ID As Integer

        fan = cmbAuxSelectedUnit.Items(cmbSelectedUnit.SelectedIndex)
        Model_ID = cmbAuxSelectedUnitId.Items(cmbSelectedUnit.SelectedIndex)

        dove = cmbAuxSelectedUnitDove.Items(cmbSelectedUnit.SelectedIndex)

        If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.BRINE Then

            ' Dove prefixes are swapped to fit the data type. For BRINE, KW5 becomes WKW5; for
            ' other types, WKW5 becomes KW5.
            If Microsoft.VisualBasic.Left(dove, 2) = "KW" Then
                dove = "WKW" & Microsoft.VisualBasic.Right(dove, Len(dove) - 2)
            End If

            tipo = "B"
        Else

            If Microsoft.VisualBasic.Left(dove, 3) = "WKW" Then
                dove = "KW" & Microsoft.VisualBasic.Right(dove, Len(dove) - 3)
            End If

            tipo = "C"
        End If

        k = 0

        ' The dry/condenser grid is emptied as well.
        gridCondersersDry.Rows.Clear()

        Try
            Dim DeltaT As Double

            ' UNIT takes DeltaT from its combo. Brine derives it as inlet minus txtTemp, rounded:
            ' 35 − 27.6 = 7.4 gives 7, which is written back to cmbDeltaT.
            If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.UNIT Then
                DeltaT = RICAVA_VALORE(cmbDeltaT.Text)
            Else 'brine
                Dim DoneLocal As Boolean

                ' DoneLocal starts True and is passed to each RICAVA_VALORE call. The checks below
                ' treat False as an unreadable temperature.
                DoneLocal = True
                DeltaT = RICAVA_VALORE(cmbTempIn.Text, DoneLocal) - RICAVA_VALORE(txtTemp.Text, DoneLocal)
                DeltaT = Math.Round(DeltaT, 0)
                cmbDeltaT.Text = DeltaT.ToString

                Dim R As Double

                R = RICAVA_VALORE(cmbTempIn.Text, DoneLocal) - RICAVA_VALORE(txtTempOut.Text, DoneLocal)
                ' These checks apply only when the outlet field is shown. Inlet 35, txtTemp 30 and
                ' out 32 pass both: 35−32 is above 0 and 30−32 is not.
                If txtTempOut.Visible AndAlso (R <= 0 Or Not DoneLocal) Then
                    MsgBox("Temp.Air <= Temp.Out")
                    Exit Sub
                End If

                R = RICAVA_VALORE(txtTemp.Text, DoneLocal) - RICAVA_VALORE(txtTempOut.Text, DoneLocal)
                If txtTempOut.Visible AndAlso (R > 0 Or Not DoneLocal) Then
                    MsgBox("Temp.In > Temp.Out")
                    Exit Sub
                End If

                If Not CheckValueOfFluidForBrine() Then Exit Sub
            End If

            PRECISION = RICAVA_VALORE(txtRange.Text)

            CERCA_K1()

            ' A zero K1 or K2 shows the non-standard-condition message, but the calculation
            ' continues.
            If K1 = 0 Then
                ShowNotStandardConditionMessage(False)
            End If

            CERCA_K2()

            If K2 = 0 Then
                ShowNotStandardConditionMessage(False)
            End If

            CERCA_K3()
            k = 0

            QN = CERCA_QN(QL, K1, K2, K3, K5)

            Dim MYDati As Coil = CoilFunctions.GetDataById(TIPO_DATO_DA_RICERCARE, Model_ID)

            ' If the first add produces no row, a second call with False and 0 still gives the
            ' model a row.
            AddBrineUnitRow(k, tipo, dove, True, QL, MYDati)


            If gridUnitBrine.Rows.Count = 0 Then
                AddBrineUnitRow(k, tipo, dove, False, 0, MYDati)
            End If

        Catch ex As Exception
        End Try
        ' This runs after the Try, so it also runs when the calculation failed part-way. The
        ' handler is called directly and ignores its Nothing arguments.
        If gridUnitBrine.Rows.Count > 0 Then
            gridUnitBrine.Rows(0).Selected = True
            gridUnitBrine_SelectionChanged(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Returns its results through ByRef. DOVE is POT_W or POT_C. TIPO starts as D or C, but is
    ''' replaced by the selected unit code whenever a unit is selected.
    ''' </summary>
    Private Sub GetDryCondenserGetSelectedItem(ByRef selectedItem As DryCondenserData, ByRef selectedFan As Fan, ByRef DOVE As String, ByRef TIPO As String)
        If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.DRY Then
            DOVE = "POT_W"
            TIPO = "D"
        Else
            DOVE = "POT_C"
            TIPO = "C"
        End If
        Dim NAX As String
        ' With no selection, selectedItem and selectedFan are left as the caller passed them.
        ' RICERCA_SINGLE_UNIT passes Nothing and stops when fan_data is Nothing.
        If cmbSelectedUnit.Text = "" Or cmbSelectedUnit.SelectedIndex < 0 Then
            NAX = ""
            gridCondersersDry.Rows.Clear()
            Exit Sub
        Else
            NAX = cmbAuxSelectedUnit.Items(cmbSelectedUnit.SelectedIndex)
            TIPO = NAX
        End If
        Dim poli As Short

        ' Same code layout and 1-to-12 POLI rule as in gridCondersersDry_SelectionChanged.
        poli = Mid(TIPO, 9, 1)
        If poli = 1 Then
            poli = 12
        End If
        'Loads the chosen condenser data
        Dim supply As String = Mid(TIPO, 4, 1)

        selectedItem = DryCondenserDataFunctions.GetBySerieDiaRigaColRrGeoPoliCfgTurbo(TIPO_DATO_DA_RICERCARE, Mid(TIPO, 2, 1), supply, Mid(TIPO, 5, 1), Mid(TIPO, 6, 1), Mid(TIPO, 7, 1), Mid(TIPO, 8, 1), poli, Mid(TIPO, 11, 1), Mid(TIPO, 3, 1), Obsoleti())
        BATTERIA_MULTIPLA_TMP = BATTERIA_MULTIPLA

        'Loads the fan related to the previously set condenser
        Dim NAX_Towel As String = Mid(TIPO, 12, 1)
        ' Substring(4,1) takes the fifth character of the supply text and throws if that text is
        ' shorter than five characters.
        selectedFan = FanFunctions.GetData(TIPO_DATO_DA_RICERCARE, supply, poli, cmbDryCondenser_Supply.Text.Substring(4, 1), NAX_Towel, False, cmbAuxSelectedFan.Items(cmbSelectedUnit.SelectedIndex), cmbDryCondenser_Supply.Text)
    End Sub

    ''' <summary>
    ''' For CONDENSER, the K factors are computed first. The unit is then rejected unless txtTemp
    ''' exceeds the air inlet: 45 − 35 = 10 proceeds, while 30 − 35 shows a message and stops.
    ''' </summary>
    Private Sub RICERCA_SINGLE_UNIT()
        Dim DeltaT As Double
        Dim DOVE2 As String

        PRECISION = RICAVA_VALORE(txtRange.Text)

        If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.CONDENSER Then
            CERCA_K1R()
            CERCA_K2R()
            CERCA_K3R()

            CERCA_K4R()
            CERCA_K5_UnitCondenser()
        End If

        DeltaT = RICAVA_VALORE(txtTemp.Text) - RICAVA_VALORE(txtTempAirIn.Text)

        If DeltaT <= 0 Then
            If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.DRY Then
                MsgBox("Attention Temp.AIR > Temp.IN Glycol")
            Else
                MsgBox("Attenzione Temp.IN > Cond.Temp.")
            End If

            Exit Sub
        End If


        QN = CERCA_QNR(QL, K1, K2, K3, K4, K5, DeltaT)

        Dim fan_data As Fan

        'muovo il recupero dati prima di aggiungere alla griglia
        Dim dataSelected As DryCondenserData = Nothing 'Dati of selected condenser
        fan_data = Nothing
        DOVE2 = Nothing
        Dim NAX_out As String = Nothing
        ' The lookup runs before the grid is cleared, so an early exit leaves the previous rows in
        ' place.
        GetDryCondenserGetSelectedItem(dataSelected, fan_data, DOVE2, NAX_out)

        If fan_data Is Nothing Then Exit Sub

        gridCondersersDry.Rows.Clear()

        'Load the selected fan
        AddDryCondensersRow(Microsoft.VisualBasic.Left(NAX_out, 1), DOVE2, dataSelected, fan_data, DeltaT, True, QL)
        ' The first character of the unit code is passed as the type letter.
        If gridCondersersDry.Rows.Count = 0 Then AddDryCondensersRow(Microsoft.VisualBasic.Left(NAX_out, 1), DOVE2, dataSelected, fan_data, DeltaT, False, 0)
        gridCondersersDry.Rows(0).Selected = True
        ' The direct call makes cmbSelectedUnit and the fan labels follow the new row.
        gridCondersersDry_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows only the configuration panel and reloads the stored languages, so its combos show the
    ''' saved values.
    ''' </summary>
    Private Sub lblConf_Click(sender As Object, e As EventArgs) Handles lblConf.Click
        InvisibleAllPanels(False)
        lblHeaderTitle.Text = CommonFuntions.Translate(lblConf.Tag.ToString(), countryLang)
        lblHeaderTitle.Tag = lblConf.Tag

        pnlConf.Visible = True
        txtWait.Text = TimeoutMS.ToString()

        SelectLanguages()
    End Sub

    ''' <summary>
    ''' Hashes the string's UTF-16 little-endian bytes. The 16-byte MD5 digest always becomes 24
    ''' Base64 characters ending in ==.
    ''' </summary>
    Private Function MakeMd5(ByVal input As String) As String

        ' Create a new instance of the UnicodeEncoding class to
        ' convert the input string into an array of Unicode bytes.
        Dim ByteConverter As New System.Text.UnicodeEncoding()

        Dim bytesToHash As Byte() = ByteConverter.GetBytes(input)

        ' Create an instance of the MD5CryptoServiceProvider class
        ' to compute the message digest.
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

        ' Call the ComputeHash method to compute the hash and return
        ' the resulting byte array.
        Dim result As Byte() = MD5.ComputeHash(bytesToHash)

        Return Convert.ToBase64String(result)
    End Function

    ''' <summary>
    ''' Each branding picture or panel pair is shown when the registration string starts with its
    ''' own prefix. Some prefixes are compared after ToLower and others case-sensitively.
    ''' </summary>
    Sub LogosWork()

        Dim showTeldeDex = GlobalVars.regCtl.RenlaZoPers.StartsWith("pelvavik")
        picMainTeldedex.Visible = showTeldeDex
        picTeldeDex.Visible = showTeldeDex

        Dim ShowMainBelnotor = GlobalVars.regCtl.RenlaZoPers.ToLower.StartsWith("belnotor")

        picMainBelnotor.Visible = ShowMainBelnotor
        picBelnotor.Visible = ShowMainBelnotor

        Dim showMainBrivetec = GlobalVars.regCtl.RenlaZoPers.StartsWith("brivetec")

        picMainCalmelix.Visible = showMainBrivetec
        panBrivetec.Visible = showMainBrivetec

        Dim showMain4d = GlobalVars.regCtl.RenlaZoPers.ToLower.StartsWith("4d")
        picMain4D.Visible = showMain4d
        pan4D.Visible = showMain4d

        Dim showALTENO = GlobalVars.regCtl.RenlaZoPers.ToLower.StartsWith("alteno")
        picMainALTENO.Visible = showALTENO
        panALTENO.Visible = showALTENO

        Dim show5R = GlobalVars.regCtl.RenlaZoPers.StartsWith("telvavik")
        picMainCylatia.Visible = show5R
        panCylatia.Visible = show5R

        ' When several prefixes match, this order decides which brand is brought to the front.
        If ShowMainBelnotor Then
            picBelnotor.BringToFront()
        ElseIf showTeldeDex Then
            picTeldeDex.BringToFront()
        ElseIf showMainBrivetec Then
            panBrivetec.BringToFront()
        ElseIf showMain4d Then
            pan4D.Top = 0
            pan4D.Left = 0
            pan4D.BringToFront()
            pic4D.BringToFront()
        ElseIf showALTENO Then
            panALTENO.Top = 0
            panALTENO.Left = 0
            panALTENO.BringToFront()
            picALTENO.BringToFront()
        ElseIf show5R Then
            panCylatia.BringToFront()
        End If

        ' The default picture shows only when no prefix matched.
        picMain.Visible = Not (showTeldeDex Or ShowMainBelnotor Or showMainBrivetec Or show5R Or showMain4d Or showALTENO)
    End Sub

    ''' <summary>
    ''' All price columns and Label26 follow the same licence flag.
    ''' </summary>
    Sub ColumnsPriceWork()
        colHoriz.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
        colVert.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
        colUniv.Visible = GlobalVars.regCtl.RenlaZoEnablePrices

        colCUS.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
        colCU.Visible = GlobalVars.regCtl.RenlaZoEnablePrices

        Label26.Visible = GlobalVars.regCtl.RenlaZoEnablePrices
    End Sub

    ''' <summary>
    ''' Centres horizontally only; Top is not changed. The Double result is rounded to even: an 800
    ''' container and a 301 control give 249.5, which becomes 250.
    ''' </summary>
    Private Sub CenterCtl(ByRef ctl As Control, ByRef container As Control)
        ctl.Left = (container.Width / 2) - (ctl.Width / 2)
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set first so code reached through GlobalVars during the rest of the load can find this
        ' form.
        GlobalVars.mainForm = Me

        lblRequestCode.Text = "Request code: " & GlobalVars.regCtl.lblRequestCode.Text

        lblList.Visible = GlobalVars.regCtl.RenlaZoList
        chkNoObsolete.Visible = GlobalVars.regCtl.RenlaZoObsoleteModel
        chkObsolete.Visible = GlobalVars.regCtl.RenlaZoObsoleteModel

        cmbFansERP.Visible = GlobalVars.regCtl.RenlazoFanChoose
        cmbFansSupplier.Visible = GlobalVars.regCtl.RenlazoFanChoose
        chkNonStandardFans.Visible = GlobalVars.regCtl.RenlazoFanChoose

        calc_fake()

        CenterCtl(pnlConf, Me)
        CenterCtl(dimResult, Me)

        CenterCtl(lblRequestCode, pnlMain)

        CenterCtl(picMain, pnlMain)
        CenterCtl(picMainCalmelix, pnlMain)
        CenterCtl(picMain4D, pnlMain)
        CenterCtl(picMainALTENO, pnlMain)
        CenterCtl(picMainBelnotor, pnlMain)
        CenterCtl(picMainTeldedex, pnlMain)
        CenterCtl(picMainCylatia, pnlMain)

        'sposto tutti i pan all'interno del container pricipale
        CenterCtl(pnlMain, Me)

        CenterCtl(pnlAllUnitTypesPanel, Me)
        CenterCtl(pnlDimProduct, Me)

        CenterCtl(ConfProductsColdRoom1, Me)
        CenterCtl(ConfMaterials1, Me)

        ' The flow controls take the outlet-temperature positions, so the two sets share the same
        ' spots.
        lblFlow.Location = lblTempOrOut.Location
        txtFlow.Location = txtTempOut.Location
        cmbFlow.Location = lblTempOutUnit.Location

        'Licence passwords
        CalculatePassword()

        Database.InitDB()

        ' runThread must be True before the thread starts, or its loop ends at once.
        ' CalculatePassword runs earlier because the thread sends VersionInfo.Password.
        runThread = True

        ' The update thread is not started for the two Belnotor version types.
        If GlobalVars.ActiveVersion <> GlobalVars.VersionType.BelnotorNoPrices _
            And GlobalVars.ActiveVersion <> GlobalVars.VersionType.BelnotorPrices Then
            MyThread = New System.Threading.Thread(AddressOf UpdateThread)
            MyThread.Start()
        End If
        Me.Text = "RenlaZo " & VersionInfo.Version

        txtDimTimeCooling.Text = "24"
        txtDimPeople.Text = "0"
        ' The Single is turned into text using the current culture, so the decimal separator
        ' follows the system settings.
        txtDimSpacePeople.Text = 1.5F

        SelectLanguages()

        GetPriceConf()

        LogosWork()

        ColumnsPriceWork()

        Database.Init()
        TranslateMe()

        LoadFinsSuppliers()
    End Sub


    ''' <summary>
    ''' A first call into the REcalc library while the form loads: a Declare binds on its first
    ''' call, so the first selection does not wait for the library. Its answer is not used, and a
    ''' missing library is left for the selections to meet.
    ''' </summary>
    Private Sub calc_fake()
        Dim den, cp, lambda, mu, tc, pr As Double
        Try
            FHCProperties(1, 0, 20, den, cp, lambda, mu, tc, pr)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The password that the update service receives with each check (VersionInfo.Password): the
    ''' MD5 of the product's name, user and serial. It plays no part in the licence check.
    ''' </summary>
    Private Sub CalculatePassword()
        VersionInfo.Password = MakeMd5(VersionInfo.Software & VersionInfo.Username & VersionInfo.Serial)
    End Sub

    ''' <summary>
    ''' 3,600,000 ms is one hour, which is 18,000 waits of 200 ms.
    ''' </summary>
    Private Const UPDATE_CHECK_INTERVAL_MS As Integer = 3600000

    ''' <summary>
    ''' Checks for a newer version as frmLoadingAndUpdate does at start, then once an hour while
    ''' runThread is set. It waits in short sleeps, so it ends soon after the form closes
    ''' (MainForm_FormClosed), and as a background thread it never keeps the process alive. A
    ''' failed check waits for the next one.
    ''' </summary>
    Private Sub UpdateThread()
        System.Threading.Thread.CurrentThread.IsBackground = True
        While runThread
            Try
                If UpdateProject.Update.AvailableUpdates("GALVENOR", VersionInfo.Password, "Renlazo", VersionInfo.Version, "", GlobalVars.regCtl.GetProxy) Then
                    If UpdateProject.Update.DownloadLastVersion("GALVENOR", VersionInfo.Password, "Renlazo", VersionInfo.Version, "", "English", GlobalVars.regCtl.GetProxy) Then
                        ' A successful download ends the whole process immediately.
                        Environment.Exit(0)
                    End If
                End If
            Catch ex As Exception
            End Try
            Dim waited As Integer = 0
            While runThread And waited < UPDATE_CHECK_INTERVAL_MS
                System.Threading.Thread.Sleep(200)
                waited += 200
            End While
        End While
    End Sub

    Private Sub MainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The update thread sees this within one 200 ms wait and ends.
        runThread = False
    End Sub
    ''' <summary>
    ''' Std is always item 0. Supplier names follow in the order returned, skipping Nothing and
    ''' keeping any duplicates.
    ''' </summary>
    Private Sub LoadFinsSuppliers()
        Dim suppliers As List(Of String) = FanFunctions.GetSuppliers()

        cmbFansSupplier.Items.Clear()

        cmbFansSupplier.Items.Add("Std")

        For Each value As String In suppliers
            If value Is Nothing Then Continue For

            cmbFansSupplier.Items.Add(value)
        Next
    End Sub

    ''' <summary>
    ''' Reads the Prezzi value from the first Configurazione row. If there is no row, a null value
    ''' or a failed connection, the exception is swallowed and PREZZI___ keeps its previous value.
    ''' </summary>
    Private Sub GetPriceConf()
        Try
            Dim RecordVALUE As OleDb.OleDbCommand
            Dim RecordSet1 As OleDb.OleDbDataReader

            RecordVALUE = New OleDb.OleDbCommand("SELECT * FROM Configurazione", ConfDBConnection)
            RecordSet1 = RecordVALUE.ExecuteReader
            Try
                RecordSet1.Read()

                PREZZI___ = RecordSet1("Prezzi")
            Finally
                RecordSet1.Close()
            End Try

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Loads the interface and print languages from Configurazione and falls back to English. Known
    ''' two-letter codes become names, e.g. DE becomes Deutsch, while unknown ones such as ES are
    ''' kept as they are.
    ''' </summary>
    Private Sub SelectLanguages()
        Dim RecordVALUE As OleDb.OleDbCommand
        Dim RecordSet2 As OleDb.OleDbDataReader = Nothing

        'default
        countryLang = "English"
        printLang = "English"

        Try
            RecordVALUE = New OleDb.OleDbCommand("SELECT * FROM Configurazione", ConfDBConnection)
            RecordSet2 = RecordVALUE.ExecuteReader
            RecordSet2.Read()

            ' A DBNull here throws before the later line runs, so countryLang may be set while
            ' printLang stays English.
            countryLang = RecordSet2("Lingua")
            printLang = RecordSet2("Stampa")

            ' In VB, a string compared with Nothing also matches an empty string, so blanks become
            ' English too.
            If countryLang = Nothing Then countryLang = "English"
            If printLang = Nothing Then printLang = "English"

            If countryLang.Length = 2 Then
                If countryLang = "EN" Then
                    countryLang = "English"
                ElseIf countryLang = "IT" Then
                    countryLang = "Italiano"
                ElseIf countryLang = "DE" Then
                    countryLang = "Deutsch"
                ElseIf countryLang = "FR" Then
                    countryLang = "Français"
                ElseIf countryLang = "RU" Then
                    countryLang = "Russian"
                ElseIf countryLang = "PL" Then
                    countryLang = "Polski"
                ElseIf countryLang = "SK" Then
                    countryLang = "Slovensky"
                ElseIf countryLang = "XX" Then
                    countryLang = "Other"
                End If
            End If
        Catch ex As Exception
        Finally
            ' The reader is closed even after a failed read.
            If RecordSet2 IsNot Nothing Then RecordSet2.Close()
        End Try

        ' Repeats the blank checks for values that stayed blank because the read failed.
        If printLang = "" Then
            printLang = "English"
        End If

        If countryLang = "" Then
            countryLang = "English"
        End If

        'languages
        cmbPaese.Text = countryLang
        cmbLinguaStampa.Text = printLang

    End Sub

End Class
