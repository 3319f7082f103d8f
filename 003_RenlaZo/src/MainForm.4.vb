' Looks up values from tables in the Archivio OLE DB database into form fields such as K1 to K5
' and GlideString. It also fills the form's selection lists and screens dry condenser candidates
' against the user's filters. Each lookup opens a new reader into the shared MyRecord field and
' scans until a row matches a control's text; the altitude and air-temperature lookups interpolate
' between rows instead. CARICA_DATI fills cmbType and cmbTypeInvisible in step, so
' GetValuesFromFluid and the fluid lookups can read the untranslated name at the same index.
' VERIFICA_FILTROR runs the capacity, series, noise, rows, supply, diameter, poles, fin-type and
' fan-speed checks in turn, using GetDecibelDryCondenser, which caches unit dimensions between
' calls.
#Region "Imports"

Imports RenlaZo.Definitions.DATA_TYPE

#End Region

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "NOISE FIELDS"

    ''' <summary>
    ''' The last unit whose dimensions GetDecibelDryCondenser looked up. It is compared by
    ''' reference, so a different DryCondenserData instance with identical values still triggers a
    ''' fresh CERCA_DIMR lookup.
    ''' </summary>
    Private _decibelSavedItem As DryCondenserData

#End Region

    ''' <summary>
    ''' For BRINE, K2 comes from the first row of K2W; otherwise it comes from the first K2 row
    ''' whose REFRIGERANT equals the untranslated name in cmbTypeInvisible. The column read is the
    ''' one named by the cmbTempIn text, so the combo texts must match column headers exactly. K2 is
    ''' reset to 0 first, so a refrigerant that is not found leaves 0 after the message.
    ''' </summary>
    Private Sub CERCA_K2()
        Dim MyCommand As OleDb.OleDbCommand
        K2 = 0
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM K2W", Archivio)
            MyRecord = MyCommand.ExecuteReader()

            ' The row is not checked here. If K2W is empty, the reader has no current row, and the
            ' Item read below throws into the InterpolaK fallback.
            MyRecord.Read()
        Else
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM K2", Archivio)
            MyRecord = MyCommand.ExecuteReader()
            Dim TROVATO As Boolean = False
            Do While MyRecord.Read() = True
                If MyRecord.Item("REFRIGERANT") = cmbTypeInvisible.Text Then
                    TROVATO = True
                    Exit Do
                End If
            Loop
            If TROVATO = False Then
                MsgBox("Correcting Factor K2 Not Found")
                Exit Sub
            End If
        End If
        Try
            ' If reading that column fails (for example, when no column has this exact name),
            ' control goes to InterpolaK with K2 passed along.
            K2 = MyRecord.Item(cmbTempIn.Text)
        Catch ex As Exception
            InterpolaK(K2)

        End Try

    End Sub

    ''' <summary>
    ''' Sets only GlideString, from USA_K5 of the matching AN_FLUIDO row; when nothing matches,
    ''' GlideString keeps its previous value. CERCA_K2R runs the same scan and also sets K2.
    ''' </summary>
    Private Sub PreK5()
        Dim MyCommand As OleDb.OleDbCommand
        MyCommand = New OleDb.OleDbCommand("SELECT * FROM AN_FLUIDO", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim TROVATO As Boolean = False
        Do While MyRecord.Read() = True
            If MyRecord.Item("FL_NOME") = cmbTypeInvisible.Text Then
                TROVATO = True
                GlideString = MyRecord.Item("USA_K5")
                Exit Do
            End If
        Loop
        If TROVATO = False Then
            MsgBox("Correcting Factor K2 Not Found")
        End If
    End Sub

    Private Sub CERCA_K3()
        Dim MyCommand As OleDb.OleDbCommand

        K3 = 0
        ' K3 is 1 whenever the cmbTempIn value is above 0 or frost is unchecked, so the table is
        ' read only for frost at 0 or below.
        If RICAVA_VALORE(cmbTempIn.Text) > 0 Or chkFrost.Checked = False Then
            K3 = 1
            Exit Sub
        End If

        MyCommand = New OleDb.OleDbCommand("SELECT * FROM FATDEFROST", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim TROVATO As Boolean = False
        ' Rows are read in stored order with no ORDER BY, and the first row with TEMP at or below
        ' the temperature wins. For example, with TEMP rows 0, -5 and -10 in that order and -7
        ' entered, the -10 row supplies column "6". If no row matches, K3 stays 0.
        Do While MyRecord.Read() = True
            If MyRecord.Item("TEMP") <= RICAVA_VALORE(cmbTempIn.Text) Then
                TROVATO = True
                K3 = MyRecord.Item("6")
                Exit Do
            End If
        Loop
        If TROVATO = False Then
            MsgBox("Correcting Factor K3 Not Found")
            Exit Sub

        End If


    End Sub

    Private Sub CERCA_K5_UnitCondenser()
        ' K5 is a fixed 1 on this path, with no table lookup.
        K5 = 1
    End Sub

    ''' <summary>
    ''' Fills the one list chosen by COSA; any other COSA value does nothing.
    ''' </summary>
    Private Sub CARICA_DATI(ByRef COSA As String)
        Dim MyCommand As OleDb.OleDbCommand
        Dim i As Integer

        If COSA = "REFRIGERANT" Then
            cmbType.Items.Clear()
            cmbTypeInvisible.Items.Clear()
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM AN_FLUIDO ORDER BY FL_ID", Archivio)
            MyRecord = MyCommand.ExecuteReader()
            ' R744 and R717 rows are skipped unless the matching regCtl flag is set. Every kept
            ' row adds one item to each combo in the same order, so an index in cmbType points at
            ' the untranslated name in cmbTypeInvisible.
            While MyRecord.Read() = True
                Dim selectedItem As String = MyRecord.Item("FL_NOME")
                If selectedItem.StartsWith("R744", StringComparison.CurrentCultureIgnoreCase) Then
                    If regCtl.RenlazoEnableCO2 = False Then
                        Continue While
                    End If
                ElseIf selectedItem.StartsWith("R717", StringComparison.CurrentCultureIgnoreCase) Then
                    If regCtl.RenlaZoEnableNH3 = False Then
                        Continue While
                    End If
                End If

                cmbTypeInvisible.Items.Add(MyRecord.Item("FL_NOME"))
                cmbType.Items.Add(Translate(MyRecord.Item("FL_NOME"), countryLang))
            End While

            ' Selecting item 0 in both combos keeps them aligned; if every row was filtered out,
            ' both selections are cleared.
            If cmbType.Items.Count = 0 Then
                cmbType.SelectedItem = Nothing
                cmbTypeInvisible.SelectedItem = Nothing
            Else
                cmbType.SelectedItem = cmbType.Items(0)
                cmbTypeInvisible.SelectedItem = cmbTypeInvisible.Items(0)
            End If

        ElseIf COSA = "MATERIAL" Then
            cmdFinsMat.Items.Clear()
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM AN_MAT ORDER BY AM_NOME", Archivio)
            MyRecord = MyCommand.ExecuteReader()

            While MyRecord.Read() = True
                cmdFinsMat.Items.Add(MyRecord.Item("AM_NOME"))
            End While

        ElseIf COSA = "FINSTYPE" Then
            cmbFinsTyp.Items.Clear()
            ' The order BOTH, STANDARD, TURBO fixes indexes 0, 1 and 2, which VERIFICA_FILTROR
            ' tests through SelectedIndex. Reordering these lines changes that filter.
            cmbFinsTyp.Items.Add(Translate("BOTH", countryLang))
            cmbFinsTyp.Items.Add(Translate("STANDARD", countryLang))
            cmbFinsTyp.Items.Add(Translate("TURBO", countryLang))

        ElseIf COSA = "DT" Then
            cmbDeltaT.Items.Clear()
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM K1", Archivio)
            MyRecord = MyCommand.ExecuteReader()
            While MyRecord.Read() = True
                cmbDeltaT.Items.Add(MyRecord.Item("DT"))
            End While

        ElseIf COSA = "TEMPIN" Then
            cmbTempIn.Items.Clear()
            MyCommand = New OleDb.OleDbCommand("SELECT * FROM K1", Archivio)
            MyRecord = MyCommand.ExecuteReader()
            ' The temperature choices are the TempK entries from index 3 onward; entries 0 to 2
            ' are left out.
            For i = 3 To TempK.Length - 1
                cmbTempIn.Items.Add(TempK(i))
            Next
        End If


    End Sub

    Private Sub RIPULISCI()
        ' While flowRateWork is True, the current results are kept. Otherwise the brine grid, the
        ' not-reliable label and CODICE_BATTERIA are reset.
        If flowRateWork = True Then
            Exit Sub
        End If
        gridUnitBrine.Rows.Clear()
        lblNotReliable.Visible = False
        CODICE_BATTERIA = ""
    End Sub

    ''' <summary>
    ''' Sets K1 from AM_K of the AN_MAT row whose AM_NOME matches the fin material text. K1 is not
    ''' reset first, so a miss leaves its earlier value.
    ''' </summary>
    Private Sub CERCA_K1R()
        Dim MyCommand As OleDb.OleDbCommand
        MyCommand = New OleDb.OleDbCommand("SELECT * FROM AN_MAT", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim TROVATO As Boolean = False
        Do While MyRecord.Read() = True
            If MyRecord.Item("AM_NOME") = cmdFinsMat.Text Then
                TROVATO = True
                K1 = MyRecord.Item("AM_K")
                Exit Do
            End If
        Loop
        If TROVATO = False Then
            MsgBox("Correcting Factor K1 Not Found")
        End If
    End Sub

    ''' <summary>
    ''' On a miss, both K2 and GlideString keep their earlier values, since neither is reset before
    ''' the scan.
    ''' </summary>
    Private Sub CERCA_K2R()
        Dim MyCommand As OleDb.OleDbCommand
        MyCommand = New OleDb.OleDbCommand("SELECT * FROM AN_FLUIDO", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim TROVATO As Boolean = False
        Do While MyRecord.Read() = True
            If MyRecord.Item("FL_NOME") = cmbTypeInvisible.Text Then
                TROVATO = True
                K2 = MyRecord.Item("FL_K")
                GlideString = MyRecord.Item("USA_K5")
                Exit Do
            End If
        Loop
        If TROVATO = False Then
            MsgBox("Correcting Factor K2 Not Found")
        End If
    End Sub

    Private Sub CERCA_K3R()
        Call InterpolaK3()
    End Sub

    ''' <summary>
    ''' Finds K3 from FATALT by the txtASL altitude X, with rows sorted by ALT. Y1 and Y2 are the
    ''' lower and upper altitudes around X, and -1000 marks one as not found; X3k3 and X3 hold their
    ''' K3 values. X4 and X5 follow the last two rows read, for extrapolation.
    ''' </summary>
    Public Sub InterpolaK3()
        Dim X1, X2, Y1, Y2, fX As Double

        Dim MyCommand As OleDb.OleDbCommand
        MyCommand = New OleDb.OleDbCommand("SELECT * FROM FATALT ORDER BY ALT", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim X As Double = RICAVA_VALORE(txtASL.Text)


        Y1 = -1000
        Y2 = -1000
        Dim X3 As Double = 0, X3k3 As Double = 0, X4 As Double = 0, X4k3 As Double = 0, X5 As Double = 0, X5k3 As Double = 0
        While MyRecord.Read() = True
            fX = MyRecord.Item("ALT")
            ' The scan stops at the first row at or above X, while each row below X moves the
            ' lower bound up. The tracking lines below are skipped for the row that stops the
            ' scan.
            If X >= Y1 And X <= fX Then
                Y2 = fX
                X3 = MyRecord.Item("K3")
                Exit While
            ElseIf X > fX Then
                Y1 = fX
                X3k3 = MyRecord.Item("K3")
            End If

            X5 = X4
            X5k3 = X4k3
            X4 = fX
            X4k3 = MyRecord.Item("K3")
        End While

        ' Above the top row, Y2 stays -1000, and the line through the last two rows is extended:
        ' rows 0→1.0 and 1000→0.9 with X=1500 give m=-0.0001, q=1.0 and K3=0.85. At or below the
        ' first row, the loop stops before X4 and X5 change, so both stay 0 and K3 becomes 1.
        If Y1 = -1000 Or Y2 = -1000 Then
            If X4 = X5 Then 'evito 0 al denominatore
                K3 = 1
            Else 'estrapolo
                Dim m As Double = (X4k3 - X5k3) / (X4 - X5)
                Dim q As Double = X4k3 - m * X4
                K3 = m * X + q
            End If
            Return
        End If
        'interpolo
        Dim P1 As Double = Y2 - X
        Dim P2 As Double = Y2 - Y1
        If P1 < 0 Then P1 *= -1
        If P2 < 0 Then P2 *= -1

        ' The weight is measured from the upper row: rows 0→1.0 and 1000→0.9 with X=250 give
        ' P1=750, P2=1000 and K3=0.9+0.75×0.1=0.975.
        K3 = X3 + P1 / P2 * (X3k3 - X3)


    End Sub

    ''' <summary>
    ''' K4 starts at 1 and keeps that value if no FATAMB row has TA above the txtTempAirIn value.
    ''' The first such row ends the scan. With no earlier row, its K4 is used as is; otherwise
    ''' InterpolaKV receives the previous and current K4 and TA values plus the input TA.
    ''' </summary>
    Private Sub CERCA_K4R()
        K4 = 1
        Dim MyCommand As OleDb.OleDbCommand
        MyCommand = New OleDb.OleDbCommand("SELECT * FROM FATAMB ORDER BY TA", Archivio)
        MyRecord = MyCommand.ExecuteReader()
        Dim TROVATO As Boolean = False
        Dim TA As Double = RICAVA_VALORE(txtTempAirIn.Text), TPROV, KPROV, K4PROV, TAPROV As Double
        TAPROV = 0
        K4PROV = 0
        Do While MyRecord.Read() = True
            If MyRecord.Item("TA") > TA Then
                TROVATO = True
                ' A K4PROV of 0 stands for "no earlier row", so an earlier row whose K4 is 0 is
                ' also treated as no earlier row.
                If K4PROV = 0 Then
                    K4 = RICAVA_VALORE(MyRecord.Item("K4"))
                Else
                    K4 = InterpolaKV(K4PROV, RICAVA_VALORE(MyRecord.Item("K4")), TAPROV, RICAVA_VALORE(MyRecord.Item("TA")), TA)
                End If
                Exit Do
            Else
                ' A row whose TA equals the input lands here and becomes the previous point.
                K4PROV = RICAVA_VALORE(MyRecord.Item("K4"))
                TAPROV = RICAVA_VALORE(MyRecord.Item("TA"))
            End If
        Loop
        If TROVATO = False Then
            MsgBox("Correcting Factor K4 Not Found")
        End If
    End Sub

    Private Function IsFanOkDryCondensers(ByVal dia As String, ByVal poli As String)

    End Function

    ''' <summary>
    ''' True only when the fan has a nonzero speed for the chosen supply. On a "/3/" supply, CFG T
    ''' uses V_RPM_D and CFG S uses V_RPM_S; every other case uses V_RPM_M. A Nothing fan or any
    ''' exception gives False.
    ''' </summary>
    Private Function CheckFanDryCondenser(DryCondenserConfTS As [String], fan As Fan) As Boolean
        Dim result As Boolean = False


        Try
            If fan IsNot Nothing Then
                If cmbDryCondenser_Supply.Text.Contains("/3/") And DryCondenserConfTS = "T" Then
                    result = (fan.V_RPM_D <> 0)
                ElseIf cmbDryCondenser_Supply.Text.Contains("/3/") And DryCondenserConfTS = "S" Then
                    result = (fan.V_RPM_S <> 0)
                Else
                    result = (fan.V_RPM_M <> 0)
                End If
            End If
        Catch ex As Exception

        End Try

        Return result
    End Function

#Region "NOISE"

    ''' <summary>
    ''' Adds the distance and reflection-surface count from the noise controls to the fan data, then
    ''' returns the result of SoundPower.GetValue.
    ''' </summary>
    Private Function GetDecibel(nrOfFans As Integer, dB As Double, length As Double, height As Double, width As Double)
        Dim distanceFromUnit As Double = GetDecibelDistance()
        Dim nrOfSurfaces As Integer = GetDecibelNrOfReflectionSurfaces()
        Return SoundPower.GetValue(nrOfFans, dB, length, height, width, distanceFromUnit, nrOfSurfaces)
    End Function

    ''' <summary>
    ''' Defaults to 10. Unparseable text is replaced by 10 in the box, so the screen shows the value
    ''' actually used. Parsing follows the current culture.
    ''' </summary>
    Private Function GetDecibelDistance()
        Dim result As Double = 10
        Dim distance As Double = 0

        If Double.TryParse(txtNoiseM.Text, distance) Then
            result = distance
        Else
            txtNoiseM.Text = result
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same pattern with a default of 0 surfaces, written back when the text does not parse as an
    ''' integer.
    ''' </summary>
    Private Function GetDecibelNrOfReflectionSurfaces()
        Dim result As Integer = 0
        Dim nrOfSurfaces As Integer = 0

        If Integer.TryParse(cmbNoiseReflectionSurfaces.Text, nrOfSurfaces) Then
            result = nrOfSurfaces
        Else
            cmbNoiseReflectionSurfaces.Text = result
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns the value computed for the whole unit, with fans = COL × RIGA (3 × 2 gives 6), and
    ''' passes back the single fan's level through powerSoundLevel. The fan's level column is chosen
    ''' by supply and CFG, the same way CheckFanDryCondenser chooses the speed column.
    ''' </summary>
    Private Function GetDecibelDryCondenser(selectedItem As DryCondenserData, selectedFan As Fan, ByRef powerSoundLevel As Double)
        Dim nrOfFans As Integer = selectedItem.COL * selectedItem.RIGA

        'get the Power sound level of the fan

        Dim dB As Double = 0

        If cmbDryCondenser_Supply.Text.Contains("/3/") And selectedItem.CFG = "T" Then
            dB = selectedFan.V_PSON_D
        ElseIf cmbDryCondenser_Supply.Text.Contains("/3/") And selectedItem.CFG = "S" Then
            dB = selectedFan.V_PSON_S
        Else
            dB = selectedFan.V_PSON_M
        End If

        powerSoundLevel = dB

        Dim length As Double = 0
        Dim height As Double = 0
        Dim serie As String
        Dim width As Double = 0
        Dim nrUnit As Double = 0

        'It checks if the serie of the condenser is the same as the previous. If it is, it does not search the database for the physical measures.
        serie = selectedItem.SERIE
        ' Dimensions are cached for the last unit looked up. They are reused only when the same
        ' unit, with the same SERIE, is evaluated again.
        If serie = _decibelSavedSerie AndAlso Object.ReferenceEquals(selectedItem, _decibelSavedItem) Then
            length = _decibelSavedLength
            height = _decibelSavedHeight
            width = _decibelSavedWidth
        Else
            CERCA_DIMR(selectedItem, length, width, height, nrUnit)
            _decibelSavedSerie = serie
            _decibelSavedItem = selectedItem
            _decibelSavedLength = length
            _decibelSavedHeight = height
            _decibelSavedWidth = width
        End If
        Return GetDecibel(nrOfFans, dB, length, height, width)
    End Function

#End Region

    ''' <summary>
    ''' Returns True only when a candidate passes every filter below, which run in order and return
    ''' at the first failure. In CSVMode, every candidate passes without checks.
    ''' </summary>
    Private Function VERIFICA_FILTROR(selectedItem As DryCondenserData, selectedFan As Fan) As Boolean
        If CSVMode Then
            Return True
        End If

        Dim resp As Boolean = False

        ' Outside DRY mode, series B with a fan diameter below 350 is rejected. Capacity times
        ' BATTERIA_MULTIPLA_TMP must also fall strictly inside QN ± PRECISION percent: QN 100 with
        ' PRECISION 10 accepts 90 < capacity < 110.
        If TIPO_DATO_DA_RICERCARE <> DRY Then
            If selectedItem.SERIE.Equals("B", StringComparison.InvariantCultureIgnoreCase) And selectedFan.V_DIAM < 350 Then
                Return False
            End If

            Dim _QN As Double = QN


            If selectedItem.TURBO = "S" And cmbTypeInvisible.Text = "R410A" Then
                ' For R410A with TURBO "S", the target becomes QN × 1.06/0.97, so QN 100 and
                ' PRECISION 10 move the window to about 98.35–120.21.
                _QN = _QN * 1.06 / 0.97
            End If


            If selectedItem.POT_C * BATTERIA_MULTIPLA_TMP > _QN * (1 - PRECISION / 100) Then
                If selectedItem.POT_C * BATTERIA_MULTIPLA_TMP < _QN * (1 + PRECISION / 100) Then
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If

        ' Each series listed here needs its checkbox ticked; series not listed pass this step.
        Select Case selectedItem.SERIE
            Case "D"
                If chkD.Checked = True Then
                Else
                    Return False
                End If
            Case "A"
                If chkA.Checked = True Then
                Else
                    Return False
                End If
            Case "K"
                If chkK.Checked = True Then
                Else
                    Return False
                End If
            Case "J"
                If chkJ.Checked = True Then
                Else
                    Return False
                End If
            Case "I"
                If chkI.Checked = True Then
                Else
                    Return False
                End If
            Case "H"
                If chkH.Checked = True Then
                Else
                    Return False
                End If
            Case "G"
                If chkG.Checked = True Then
                Else
                    Return False
                End If
            Case "L"
                If chkL.Checked = True Then
                Else
                    Return False
                End If
            Case "B"
                If chkB.Checked = True Then
                Else
                    Return False
                End If
            Case "V"
                If chkV.Checked = True Then
                Else
                    Return False
                End If
        End Select

        If selectedItem.SERIE = "C" Then
            'ok
        ElseIf selectedItem.SERIE = "E" Then
            Return False
        ElseIf selectedItem.SERIE = "F" Then
            Return False
        Else

            Dim fanDecibel As Double = 0


            ' A Text6 value of 0 disables the noise limit. GetDecibelDryCondenser still runs in
            ' that case, so the dimension cache is refreshed for every candidate that reaches this
            ' point.
            If GetDecibelDryCondenser(selectedItem, selectedFan, fanDecibel) > RICAVA_VALORE(Text6.Text) And RICAVA_VALORE(Text6.Text) <> 0 Then
                Return False
            End If

            ' The unit's RIGA must equal the rows chosen in cmbRows.
            If selectedItem.RIGA <> cmbRows.Text Then
                Return False
            End If

            If selectedFan.SUPPLY Is Nothing Then Return False
            ' The fan's SUPPLY text must end with the selected supply text; a fan with no SUPPLY
            ' is rejected.
            If selectedFan.SUPPLY.EndsWith(cmbDryCondenser_Supply.Text) = False Then Return False

            ' DIA codes 3, 4, 5, 6, 8 and 9 each need their checkbox ticked; any other DIA code
            ' passes.
            Select Case selectedItem.DIA
                Case 3
                    If chk0350ConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 4
                    If chk0450ConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 5
                    If chk0500ConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 6
                    If chk0630ConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 8
                    If chk0800ConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 9
                    If chk0910ConsenderBrine.Checked = False Then
                        Return False
                    End If
            End Select

            ' Pole counts 4, 6, 8 and 12 each need their checkbox ticked; any other POLI value
            ' passes.
            Select Case selectedItem.POLI
                Case 4
                    If chk4PolesConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 6
                    If chk6PolesConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 8
                    If chk8PolesConsenderBrine.Checked = False Then
                        Return False
                    End If

                Case 12
                    If chk12PolesConsenderBrine.Checked = False Then
                        Return False
                    End If
            End Select

            ' Index 2 (TURBO) keeps only TURBO "R", index 1 (STANDARD) keeps only TURBO "S", and
            ' index 0 (BOTH) keeps all.
            If cmbFinsTyp.SelectedIndex = 2 And selectedItem.TURBO <> "R" Then
                Return False
            End If

            If cmbFinsTyp.SelectedIndex = 1 And selectedItem.TURBO <> "S" Then
                Return False
            End If

            ' A "/1/" supply rules out CFG "S" units before the fan-speed check.
            If cmbDryCondenser_Supply.Text.Contains("/1/") And selectedItem.CFG = "S" Then
                Return False
            End If

            If Not CheckFanDryCondenser(selectedItem.CFG, selectedFan) Then Return False
            resp = True
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Needs a selection in cmbType, since index -1 would make the Items lookup throw. It reads the
    ''' untranslated name at the same index of cmbTypeInvisible. Glycol names give fluid 2 or 3 and
    ''' a number from the two characters before the last: "ETH. GLYCOL 30%" gives "30%", then "30",
    ''' then 30. WATER gives 1 and 0. Any other name leaves both ByRef arguments unchanged.
    ''' </summary>
    Public Sub GetValuesFromFluid(ByRef fluid As Integer, ByRef fluidSpecification As Double)
        Dim fluidStr As String
        fluidStr = cmbTypeInvisible.Items.Item(cmbType.SelectedIndex).ToString()
        If fluidStr IsNot Nothing Then fluidStr = fluidStr.ToUpper()
        If fluidStr.StartsWith("ETH. GLYCOL") Then
            fluid = 2
            fluidStr = Strings.Right(fluidStr, 3)
            fluidStr = Strings.Left(fluidStr, 2)
            fluidSpecification = CDbl(fluidStr)
        ElseIf fluidStr.StartsWith("PROP. GLYCOL") Then
            fluid = 3
            fluidStr = Strings.Right(fluidStr, 3)
            fluidStr = Strings.Left(fluidStr, 2)
            fluidSpecification = CDbl(fluidStr)
        ElseIf fluidStr = "WATER" Then
            fluid = 1
            fluidSpecification = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns False when RICAVA_VALORE flags the txtTemp text as invalid. It also returns False,
    ''' after a message showing tc rounded to 2 places, when the temperature is below the tc value
    ''' from FHCProperties for the selected fluid; otherwise it returns True.
    ''' </summary>
    Private Function CheckValueOfFluidForBrine() As Object
        CheckValueOfFluidForBrine = False

        Dim fluid As Integer = 0
        Dim fluidSpecification As Double = 0

        Call GetValuesFromFluid(fluid, fluidSpecification)

        Dim Temp As Double
        Dim Den As Double, cp As Double, lambda As Double, Mu As Double, tc As Double, Pr As Double
        Dim n As Double

        Dim validInteger As Boolean = True
        Temp = RICAVA_VALORE(txtTemp.Text, validInteger)

        If validInteger = False Then Exit Function

        Den = 0
        cp = 0
        lambda = 0
        Mu = 0
        tc = 0
        Pr = 0
        Call FHCProperties(fluid, fluidSpecification, n, Den, cp, lambda, Mu, tc, Pr)


        If Temp < tc Then
            MsgBox("Temp.In < " + Math.Round(tc, 2).ToString())
        Else
            'ok
            CheckValueOfFluidForBrine = True
        End If
    End Function

    'End RENLAZOBrine

End Class
