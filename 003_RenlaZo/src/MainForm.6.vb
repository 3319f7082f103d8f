' Builds the brine and unit cooler selection for this form. VERIFICA_FILTRO sets a flag saying
' whether a Coil passes the refrigerant, tube material, series, family, capacity, noise, fan and
' pole filters. AddBrineUnitRow either appends a Coil as a CSV line or computes its capacity and
' writes a row to gridUnitBrine. The lookups against Archivio (the assorbimento table, DIMENSIONI
' and SPECIAL) all combine SQLType with SQLOrder and read only the first row, so of several TIPO
' patterns fitting a code the most specific one wins. CSVMode, TIPO_DATO_DA_RICERCARE and the form
' controls are state read by both main methods, and results of the dimension and defrost lookups
' come back through ByRef parameters.
Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

#Region " Private Variables "

#End Region

#Region "Unit Brine Selection"
#End Region


    ''' <summary>
    ''' Matches TIPO against three patterns built from characters 1, 2 and 4 of the code, so
    ''' character 3 never matters: for a code starting "ABCD" the patterns are 'AB**', 'A**D' and
    ''' 'A***'.
    ''' </summary>
    Public Function SQLType(ByVal coilCode As String)
        Return " (TIPO='" + Microsoft.VisualBasic.Left(coilCode, 2) + "**' OR TIPO='" + Microsoft.VisualBasic.Left(coilCode, 1) + "**" + Mid(coilCode, 4, 1) + "' OR TIPO='" + Microsoft.VisualBasic.Left(coilCode, 1) + "***' ) "
    End Function

    ''' <summary>
    ''' With % as the LIKE wildcard the asterisks are matched literally. 'A***' is tested first
    ''' because it would also pass the two-asterisk test and gets 3. 'AB**' gets 1, and 'A**D' falls
    ''' to the always-true '1' condition and gets 2. Ascending order therefore puts AB**, then A**D,
    ''' then A*** first.
    ''' </summary>
    Public Function SQLOrder() As String
        'la switch serve per riconoscere valori numerici( dando priorità 1 per il massimo, 2 per il colonnato, 3 per il minimo)
        Return " switch(TIPO LIKE '%***', 3, TIPO LIKE '%%**', 1, '1', 2)"
    End Function

    ''' <summary>
    ''' Adds one candidate unit either to CSVString or to gridUnitBrine at row pos, and advances pos
    ''' only when a grid row is really written, so skipped units leave no gaps.
    ''' </summary>
    Private Sub AddBrineUnitRow(ByRef pos As Integer, ByVal TIPO As String, ByVal DOVE As String, ByVal capacityFilter As Boolean, ByVal capacityValueForFilter As Double, ByVal coil As Coil)
        If CSVMode = False Then
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                'Se siamo qui, sto lavorando con unit Brine, e quindi sto cercando all'interno di una lista di batterie ben definita
                If gridUnitBrine.Rows.Count < limitNrOfResults = False Then
                    ' The test reads as (Count < limitNrOfResults) = False, so this stops once the
                    ' grid already holds the limit. The cap applies only to BRINE searches outside
                    ' CSV mode.
                    Exit Sub
                End If
            End If
        End If


        Dim conn2 As OleDb.OleDbCommand
        Dim drconn2 As OleDb.OleDbDataReader
        Dim Temp As String

        ' "6Y" must be tested before the single-character suffixes, or a DOVE such as "WKW6Y"
        ' would map to ARIA6 instead of ARIA6Y; "WKWY" gives ARIAY and "WKW" gives ARIA.
        If Microsoft.VisualBasic.Right(DOVE, 2) = "6Y" Then
            Temp = "ARIA6Y"
        ElseIf Microsoft.VisualBasic.Right(DOVE, 1) = "6" Then
            Temp = "ARIA6"
        ElseIf Microsoft.VisualBasic.Right(DOVE, 1) = "Y" Then
            Temp = "ARIAY"
        Else
            Temp = "ARIA"
        End If

        Dim ActualCapacity As Double 'kw
        Dim Temp_Code As String = Nothing
        Dim CODICE_I As String
        Dim aria As Double
        Dim Temp_additional_price As Double

        ' Temp_Code starts as Nothing and is what the CSV line and grid column 1 show as the unit
        ' code. CODICE_I is later cut into CODICE and POLI for the noise query.
        CODICE_I = GetBrineUnitCode(coil, TIPO, DOVE, Temp_Code)
        Temp_additional_price = BrineUnit_Price5060Hz_Difference(coil)


        Dim new_price_defrost As Double 'EUR
        Dim new_price_50 As Double 'EUR

        ' Both prices carry the same 60 Hz surcharge, which is 0 unless the supply combo has index
        ' 1.
        new_price_defrost = coil.CU_SBRI_SI + Temp_additional_price 'EUR
        new_price_50 = coil.CU_SBRI_NO + Temp_additional_price 'EUR

        Dim kw_or_wkw As Double

        If CSVMode Then
            ' CSV output skips every DOVE ending in "Y", and no capacity is computed for CSV
            ' lines.
            If (Microsoft.VisualBasic.Right(DOVE, 1) = "Y") Then
                Exit Sub
            End If
            Dim Unit As String

            ' Wrapping the code and the supply text as ="..." makes spreadsheet programs keep them
            ' as text. The fields are code, supply, defrost price, no-defrost price and OBSOLETO.
            Unit = "=""" & Temp_Code & """" & CSVDelimiter & "=""" & cmbUnitBrine_Supply.Text & """" & CSVDelimiter & new_price_defrost & CSVDelimiter & new_price_50 & CSVDelimiter & coil.OBSOLETO & vbCrLf
            CSVString &= Unit
        Else
            ActualCapacity = 0
            If CSVMode = False Then
                kw_or_wkw = get_wkw_or_kw_value(DOVE, coil)
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    ' For BRINE data the capacity comes from the cooling-cycle calculation through
                    ' CAPACITA_RECALC; a failed calculation drops the unit.
                    If calc_cooling_cycle(CODICE_I, coil, capacityFilter, capacityValueForFilter) = False Then
                        Exit Sub
                    Else
                        ActualCapacity = CAPACITA_RECALC
                        If capacityFilter = True Then
                            ' Keeps capacities within PRECISION percent of the target: PRECISION
                            ' 10 and target 20 kW accept 18 to 22 kW.
                            If (ActualCapacity < capacityValueForFilter * (1 - PRECISION / 100)) Or (ActualCapacity > capacityValueForFilter * (1 + PRECISION / 100)) Then
                                'Questa parte è da mettere in base alla precisione che voglio sulla prestazione.
                                Exit Sub
                            End If
                        End If
                    End If
                Else
                    ' Other data types scale the nominal value by the supply correction, look it
                    ' up through CERCA_QL with K1 to K3, then raise both the actual and the
                    ' nominal values by 5, 8 or 10 percent for the three listed refrigerant
                    ' ratios.
                    ActualCapacity = CERCA_QL(kw_or_wkw * BrineUnit_CapacitySupplyCorrection(coil), K1, K2, K3)
                    If cmbType.Text = "R744 - 1:1.7" Then
                        ActualCapacity = ActualCapacity * 1.05
                        kw_or_wkw = kw_or_wkw * 1.05
                    ElseIf cmbType.Text = "R717 - 1:3" Then
                        ActualCapacity = ActualCapacity * 1.08
                        kw_or_wkw = kw_or_wkw * 1.08
                    ElseIf cmbType.Text = "R717 - 1:4" Then
                        ActualCapacity = ActualCapacity * 1.1
                        kw_or_wkw = kw_or_wkw * 1.1
                    End If
                    If capacityFilter = True Then
                        If (ActualCapacity < (capacityValueForFilter * tolerance)) Or (ActualCapacity > (capacityValueForFilter * (1 + tolerance))) Then
                            'Questa parte è da mettere in base alla precisione che voglio sulla prestazione.
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Rows are addressed by pos right after Rows.Add, so pos must equal the index of the
            ' newly added row.
            gridUnitBrine.Rows.Add()
            gridUnitBrine.Rows(pos).Cells(0).Value = CStr(pos)
            gridUnitBrine.Rows(pos).Cells(1).Value = Temp_Code
            gridUnitBrine.Rows(pos).Cells(2).Value = N_CIRCUITI

            gridUnitBrine.Rows(pos).Cells(3).Value = CStr(Math.Round(ActualCapacity, 2))

            gridUnitBrine.Rows(pos).Cells(4).Value = CStr(Math.Round(kw_or_wkw, 2))

            aria = get_air_value(Temp, coil)

            ' A zero air flow shows as an empty cell rather than 0.
            If aria = 0 Then
                gridUnitBrine.Rows(pos).Cells(5).Value = ""
            Else
                gridUnitBrine.Rows(pos).Cells(5).Value = CStr(aria * BrineUnit_AirFlowRateSupplyCorrection(coil))
            End If

            gridUnitBrine.Rows(pos).Cells(6).Value = Replace(Math.Round(PERDITA_DI_CARICO, 0), ",", ".")

            ' Characters 6 to 12 of CODICE_I give CODICE and character 14 gives POLI; only the
            ' first, most specific row is read.
            conn2 = New OleDb.OleDbCommand("SELECT * FROM " & BrineUnit_AssorbimentoTable() & " WHERE (" + SQLType(coil) + "AND CODICE='" & Mid(CODICE_I, 6, 7) & "' AND POLI='" & Mid(CODICE_I, 14, 1) & "')  order by " + SQLOrder(), Archivio)
            drconn2 = conn2.ExecuteReader()
            drconn2.Read()
            ' Y variants take their noise level from the DB(A)Y column instead of DB(A).
            If Microsoft.VisualBasic.Right(DOVE, 1) = "Y" Then
                gridUnitBrine.Rows(pos).Cells(7).Value = CStr(Math.Round(drconn2.Item("DB(A)Y"), 0))
            Else
                gridUnitBrine.Rows(pos).Cells(7).Value = CStr(Math.Round(drconn2.Item("DB(A)"), 0))
            End If
            drconn2.Close()
            drconn2 = Nothing


            ' Both prices go through ManagePrice before they are written to columns 8 and 9.
            ManagePrice(new_price_defrost)
            ManagePrice(new_price_50)

            gridUnitBrine.Rows(pos).Cells(8).Value = new_price_defrost

            gridUnitBrine.Rows(pos).Cells(9).Value = CStr(new_price_50)

            ' Incremented only here, after every cell of the row is filled.
            pos = pos + 1
        End If
    End Sub

    ''' <summary>
    ''' Returns the 60 Hz extra cost rounded to whole units when supply index 1 is selected,
    ''' otherwise 0; EC_COST_60 of 37.6 gives 38.
    ''' </summary>
    Private Function BrineUnit_Price5060Hz_Difference(ByVal coil As Coil) As Double
        Dim Price_5060Hz_Difference As Double = 0
        If ((cmbUnitBrine_Supply Is Nothing) = False) And (cmbUnitBrine_Supply.SelectedIndex = 1) Then
            Price_5060Hz_Difference = Math.Round(coil.EC_COST_60, 0)
        End If
        Return Price_5060Hz_Difference
    End Function

    ''' <summary>
    ''' Derives overall dimensions from the series cost record: with RIGA 2, S_LRG 500 and S_D_LRG
    ''' 100, B is 2 × 500 + 100 = 1100. LG is the length of one column module.
    ''' </summary>
    Private Sub CERCA_DIMR(ByVal selectedItem As DryCondenserData, ByRef L As Short, ByRef B As Short, ByRef H As Short, ByRef LG As Short)
        'Recupero i costi legati alla tipologia di unità scelta
        Dim anagraficaData As AN_D_COSTO = AN_D_COSTOFunctions.GetData(TIPO_DATO_DA_RICERCARE, selectedItem.SERIE)
        B = selectedItem.RIGA * anagraficaData.S_LRG + anagraficaData.S_D_LRG
        H = anagraficaData.S_ALT + anagraficaData.S_H_ALT
        L = selectedItem.COL * anagraficaData.S_LNG + anagraficaData.S_D_LNG
        LG = anagraficaData.S_LNG
    End Sub

    Private Function CERCA_DIM(ByRef BATTERIA As String, ByRef L As Short, ByRef B As Short, ByRef H As Short, ByRef C As Short, ByRef C1 As Short, ByRef casing304 As String, ByRef casing316 As String)
        Dim conn2 As OleDb.OleDbCommand
        Dim drconn2 As OleDb.OleDbDataReader
        ' Codes whose characters 6 and 7 are "20" or "22" are looked up by 7 characters from
        ' position 6, all others by 4.
        Dim CODICE As String = Mid(BATTERIA, 6, 4)
        If CODICE.StartsWith("20") Or CODICE.StartsWith("22") Then
            CODICE = Mid(BATTERIA, 6, 7)
        End If
        conn2 = New OleDb.OleDbCommand("SELECT * FROM DIMENSIONI WHERE CODICE='" + CODICE & "' AND " + SQLType(BATTERIA) + " ORDER BY " + SQLOrder() + ", CODICE ", Archivio)
        drconn2 = conn2.ExecuteReader()
        ' When no row matches, the ByRef outputs keep whatever values the caller passed in.
        If drconn2.Read() Then
            B = drconn2.Item("F")
            H = drconn2.Item("H")
            L = drconn2.Item("A")
            C = drconn2.Item("C")
            C1 = drconn2.Item("C1")
            casing304 = UnitBrineDefrostAndCasingString(drconn2.Item("CASING304"))
            casing316 = UnitBrineDefrostAndCasingString(drconn2.Item("CASING316"))
        End If
        drconn2.Close()
        drconn2 = Nothing
        conn2 = Nothing
    End Function

    Private Sub CERCA_SPECIAL(ByRef BATTERIA As String, ByRef Water_Defrost As String, ByRef Hot_Gas_Defrost As String)
        Dim conn2 As OleDb.OleDbCommand
        Dim drconn2 As OleDb.OleDbDataReader
        ' Unlike CERCA_DIM, the SPECIAL lookup always uses 7 characters from position 6.
        Dim CODICE As String = Mid(BATTERIA, 6, 7)

        conn2 = New OleDb.OleDbCommand("SELECT * FROM SPECIAL WHERE CODICE='" + CODICE & "' AND " + SQLType(BATTERIA) + " ORDER BY " + SQLOrder() + ", CODICE ", Archivio)
        drconn2 = conn2.ExecuteReader()
        drconn2.Read()
        ' Both defrost values come back as a number in string form or as "Not found".
        Water_Defrost = UnitBrineDefrostAndCasingString(drconn2.Item("WATER_DEFROST"))
        Hot_Gas_Defrost = UnitBrineDefrostAndCasingString(drconn2.Item("HOTGAS_DEFROST"))
        drconn2.Close()
        drconn2 = Nothing
        conn2 = Nothing
    End Sub

    ''' <summary>
    ''' Turns a database field into text: Nothing, DBNull or text that Double.TryParse rejects under
    ''' the current culture all give "Not found". Any other value is parsed to a Double and returned
    ''' as its string form.
    ''' </summary>
    Private Function UnitBrineDefrostAndCasingString(ByVal obj As Object) As String
        If (obj Is Nothing) Then
            Return "Not found"
        End If
        If (obj.GetType() Is GetType(System.DBNull)) Then
            Return "Not found"
        End If
        Dim value As Double = 0
        If Double.TryParse(CStr(obj), value) = False Then
            Return "Not found"
        End If
        Return value
    End Function

    ''' <summary>
    ''' Sets FILTRO to True only when the coil passes every check; CSV mode accepts every coil
    ''' without checking.
    ''' </summary>
    Private Sub VERIFICA_FILTRO(ByVal coil As Coil, ByRef FILTRO As Boolean, ByRef DOVE As String, ByVal filter_by_capacity As Boolean)
        If CSVMode Then
            FILTRO = True
            Exit Sub
        End If

        ' Each early exit below leaves FILTRO False.
        FILTRO = False
        ' R744 types need REFRIGERANTE "C", the three R717 types "N", and R290, R455A and R152A
        ' "R1". Any other type rejects "C" and "N" but accepts a coil with no refrigerant.
        If cmbType.Text.StartsWith("R744") Then
            If coil.REFRIGERANTE Is Nothing Or coil.REFRIGERANTE <> "C" Then
                Exit Sub
            End If
        ElseIf cmbType.Text = "R717 - DX" Or cmbType.Text = "R717 - 1:3" Or cmbType.Text = "R717 - 1:4" Then
            If coil.REFRIGERANTE Is Nothing Or coil.REFRIGERANTE <> "N" Then
                Exit Sub
            End If
        ElseIf (cmbType.Text = "R290") Or (cmbType.Text = "R455A") Or (cmbType.Text = "R152A") Then
            If (coil.REFRIGERANTE Is Nothing) Or (coil.REFRIGERANTE <> "R1") Then
                Exit Sub
            End If
        Else
            If coil.REFRIGERANTE Is Nothing = False Then
                If (coil.REFRIGERANTE = "C") Or (coil.REFRIGERANTE = "N") Then
                    Exit Sub
                End If
            End If
        End If


        ' The tube material must equal the combo text exactly.
        If coil.MATERIALE_TUBI <> cmbTubesMaterial.Text Then
            Exit Sub
        End If

        Dim conn2 As OleDb.OleDbCommand
        Dim drconn2 As OleDb.OleDbDataReader

        Dim EXIT_FUNCTION As Boolean
        Dim POLI As Integer

        ' A DOVE ending "6Y" fails the first test, so the second branch is what gives it 6 poles;
        ' every other suffix gives 4.
        If Microsoft.VisualBasic.Right(DOVE, 1) = "6" Then
            POLI = 6
        ElseIf Microsoft.VisualBasic.Right(DOVE, 2) = "6Y" Then
            POLI = 6
        Else
            POLI = 4
        End If

        If chkRecommended.Checked Then
            Dim serie As String = Mid(coil.BATTERIA, 4, 1)
            If serie = "S" Then
                If RICAVA_VALORE(cmbTempIn.Text) < 10 Then
                    Exit Sub
                End If
            ElseIf serie = "H" Then
                If RICAVA_VALORE(cmbTempIn.Text) < 5 Then
                    Exit Sub
                End If
            ElseIf serie = "M" Then
                If RICAVA_VALORE(cmbTempIn.Text) < 0 Then
                    Exit Sub
                End If
            ElseIf serie = "N" Then
                If RICAVA_VALORE(cmbTempIn.Text) > 15 Then
                    Exit Sub
                End If
                If RICAVA_VALORE(cmbTempIn.Text) < -20 Then
                    Exit Sub
                End If
            ElseIf serie = "L" Then
                If RICAVA_VALORE(cmbTempIn.Text) > 0 Then
                    Exit Sub
                End If
                If RICAVA_VALORE(cmbTempIn.Text) < -25 Then
                    Exit Sub
                End If
            ElseIf serie = "V" Then
                If RICAVA_VALORE(cmbTempIn.Text) > -20 Then
                    Exit Sub
                End If
            ElseIf serie = "I" Then
                If RICAVA_VALORE(cmbTempIn.Text) > -25 Then
                    Exit Sub
                End If
            End If
        Else
            ' Otherwise each series needs its own checkbox, and series letters not listed pass.
            Dim serie As String = Mid(coil.BATTERIA, 4, 1)
            If serie = "S" Then
                If chkS3.Checked = False Then Exit Sub
            ElseIf serie = "H" Then
                If chkH4.Checked = False Then Exit Sub
            ElseIf serie = "M" Then
                If chkM6.Checked = False Then Exit Sub
            ElseIf serie = "N" Then
                If chkN7.Checked = False Then Exit Sub
            ElseIf serie = "L" Then
                If chkL8.Checked = False Then Exit Sub
            ElseIf serie = "V" Then
                If chkV10.Checked = False Then Exit Sub
            ElseIf serie = "I" Then
                If chkI12.Checked = False Then Exit Sub
            End If
        End If

        Dim Family As String = Microsoft.VisualBasic.Left(coil.BATTERIA, 1)
        If Family = "C" Then
            If chkCubic.Checked = False Then
                Exit Sub
            End If
        ElseIf Family = "K" Then
            If chkCubic.Checked = False Then ' Sett 2011
                Exit Sub
            End If
        ElseIf Family = "I" Then
            If chkCubic.Checked = False Then ' Sett 2011
                Exit Sub
            End If
        ElseIf Family = "D" Then
            If chkDouble.Checked = False Then Exit Sub
        ElseIf Family = "S" Then
            If chkSingle.Checked = False Then Exit Sub
        ElseIf Family = "B" Then
            If chkFast.Checked = False Then Exit Sub
        ElseIf Family = "F" Then
            If Microsoft.VisualBasic.Left(coil.BATTERIA, 2) = "FF" Then
                If chkFast.Checked = False Then Exit Sub
            Else
                If chkFruit.Checked = False Then Exit Sub
            End If
        ElseIf Family = "U" Then
            If chkCentrifugal.Checked = False Then Exit Sub
        End If

        Dim KW As Double
        KW = get_wkw_or_kw_value(DOVE, coil)

        ' Nominal capacity must lie within PRECISION percent of QN: with QN 10 and PRECISION 5 the
        ' range is 9.5 to 10.5.
        If filter_by_capacity = True Then
            If KW < QN * (1 - PRECISION / 100) Then
                Exit Sub
            End If
            If KW > QN * (1 + PRECISION / 100) Then
                Exit Sub
            End If
        End If

        ' A coil with no nominal value for this DOVE is never selected.
        If KW = 0 Then
            Exit Sub
        End If

        ' Here CODICE is the last 7 characters of BATTERIA.
        conn2 = New OleDb.OleDbCommand("SELECT * FROM " & BrineUnit_AssorbimentoTable() & " WHERE " + SQLType(coil) + " AND CODICE='" & Microsoft.VisualBasic.Right(coil.BATTERIA, 7) & "' AND POLI='" & POLI & "'  order by " + SQLOrder(), Archivio)
        drconn2 = conn2.ExecuteReader()

        EXIT_FUNCTION = False

        ' A missing row or any error while reading rejects the coil, and the reader is closed
        ' before leaving.
        Try
            If drconn2.Read() = False Then
                EXIT_FUNCTION = True
                Exit Try
            End If
            If Microsoft.VisualBasic.Right(DOVE, 1) = "Y" Then
                ' A noise limit of 0 turns the noise check off; otherwise a level above the limit
                ' rejects the coil.
                If (RICAVA_VALORE(txtNoiseCoolersDry.Text) <> 0) And (drconn2.Item("dB(A)Y") > RICAVA_VALORE(txtNoiseCoolersDry.Text)) Then
                    EXIT_FUNCTION = True
                End If
            Else
                If (RICAVA_VALORE(txtNoiseCoolersDry.Text) <> 0) And (drconn2.Item("dB(A)") > RICAVA_VALORE(txtNoiseCoolersDry.Text)) Then
                    EXIT_FUNCTION = True
                End If
            End If
        Catch ex As Exception
            EXIT_FUNCTION = True
        End Try

        If EXIT_FUNCTION Then
            Try
                drconn2.Close()
            Catch ex As Exception
            End Try
            drconn2 = Nothing
            Exit Sub
        End If

        ' From here FILTRO is True, and only the fan and pole checkboxes can turn it back to
        ' False; family U skips both checks.
        FILTRO = True

        If Microsoft.VisualBasic.Left(coil.BATTERIA, 1) <> "U" Then
            ' Fan diameters not listed leave FILTRO True.
            Select Case drconn2.Item("VENTOLA")
                Case Is = 200
                    If chk0200.Checked = False Then FILTRO = False
                Case Is = 250
                    If chk0250.Checked = False Then FILTRO = False
                Case Is = 300
                    If chk0300.Checked = False Then FILTRO = False
                Case Is = 315
                    If chk0315.Checked = False Then FILTRO = False
                Case Is = 350
                    If chk0350.Checked = False Then FILTRO = False
                Case Is = 450
                    If chk0450.Checked = False Then FILTRO = False
                Case Is = 500
                    If chk0500.Checked = False Then FILTRO = False
                Case Is = 560
                    If chk0560.Checked = False Then FILTRO = False
                Case Is = 630
                    If chk0630.Checked = False Then FILTRO = False
            End Select
            Select Case POLI
                Case Is = "4"
                    If chk4PolesBrineCoolers.Checked = False Then FILTRO = False
                Case Is = "6"
                    If chk6PolesBrineCoolers.Checked = False Then FILTRO = False
            End Select
        End If

        drconn2.Close()
        drconn2 = Nothing
    End Sub

    Private Function PurgeStringPriceFromSpaces(ByVal input As String) As String
        Dim output As String = input

        ' Repeats the replacement because one pass can leave double spaces: "a   b" becomes "a  b"
        ' after the first pass and "a b" after the second. A Nothing input throws on IndexOf.
        Dim index As Integer = output.IndexOf("  ")
        While (index <> -1)
            output = output.Replace("  ", " ")
            index = output.IndexOf("  ")
        End While

        Return output
    End Function


    Private Function GetStringToPrint(ByVal stringLength As Integer, ByVal s As String)
        ' PadRight never truncates, so strings longer than stringLength come back unchanged.
        Dim output As Object = s.PadRight(stringLength, " "c)
        Return output
    End Function

    ''' <summary>
    ''' Needs at least one selected row, because SelectedRows(0) throws otherwise. Column 1 holds
    ''' the unit code. Codes starting "E" are mapped through CERCA_CODICE_GARDETRO_2, and others are
    ''' used as they are.
    ''' </summary>
    Private Sub GetBrineUnitCoilCode()
        CODICE_BELNOTOR = gridUnitBrine.SelectedRows(0).Cells(1).Value.ToString
        If Microsoft.VisualBasic.Left(CODICE_BELNOTOR, 1) = "E" Then
            CODICE_BATTERIA = CERCA_CODICE_GARDETRO_2(CODICE_BELNOTOR)
        Else
            CODICE_BATTERIA = CODICE_BELNOTOR
        End If
    End Sub



    ''' <summary>
    ''' The Coil field named by dove: KW, KWY, KW6 or KW6Y for unit coolers, WKW, WKWY, WKW6 or
    ''' WKW6Y for brine coolers. An unknown name throws.
    ''' </summary>
    Public Function get_wkw_or_kw_value(ByVal dove As String, ByVal coil As Coil) As Double
        Return ReflectionFunctions.GetDouble(dove, coil)
    End Function

    ''' <summary>
    ''' The air flow in m³/h of the Coil field named: ARIA, ARIAY, ARIA6 or ARIA6Y.
    ''' </summary>
    Public Function get_air_value(ByVal field As String, ByVal coil As Coil) As Double
        Return ReflectionFunctions.GetDouble(field, coil)
    End Function

    ''' <summary>
    ''' The air throw in m of the Coil field named: FRECCIA, FRECCIAY, FRECCIA6 or FRECCIA6Y.
    ''' </summary>
    Public Function get_arrow_value(ByVal field As String, ByVal coil As Coil) As Double
        Return ReflectionFunctions.GetDouble(field, coil)
    End Function

    ''' <summary>
    ''' The coil volume in dm³ that the ASSORBIMENTO row of the code holds; an empty field gives 0.
    ''' </summary>
    Public Function get_volume(ByVal code As String, ByVal volume As Object) As Double
        If volume Is Nothing OrElse IsDBNull(volume) Then Return 0
        ' A value that CDbl cannot convert, such as non-numeric text, throws instead of giving 0.
        Return CDbl(volume)
    End Function

End Class
