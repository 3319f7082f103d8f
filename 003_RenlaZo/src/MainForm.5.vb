' Searches the product catalogs for models that match the form's inputs and lists them in the
' results grid, or as CSV text for the price-list export. RICERCA_UNIT chooses one of two paths by
' TIPO_DATO_DA_RICERCARE. Brine and unit coils are tried in four connection variants and handed to
' AddBrineUnitRow. Dry coolers and condensers are tried with every matching fan and every coil
' multiplier up to BATTERIA_MULTIPLA, then handed to AddDryCondensersRow. The row builders depend
' on form-level state that the search sets first, such as CSVMode, PRECISION, the K factors, QN
' and BATTERIA_MULTIPLA_TMP, so they only give sound results when called from inside the search
' loops.
Imports RenlaZo.FunzioniUnitSelection
Imports RenlaZo.Definitions

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tube material selector read by GetBrineUnitCode; the INOX304 entry adds .IN to every
    ''' brine/unit code.
    ''' </summary>
    Public WithEvents cmbTubesMaterial As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Outside CSV mode, reads and checks the form inputs, sets PRECISION, the K factors and QN,
    ''' and stops with a message box on invalid temperatures. In CSV mode all of that is skipped, so
    ''' DT stays 0 and QN is not recomputed. Each candidate must pass VERIFICA_FILTRO or
    ''' VERIFICA_FILTROR before a row is added.
    ''' </summary>
    Private Sub RICERCA_UNIT()
        Dim TIPO As String
        Dim TIPO2 As String
        Dim TIPO3 As String
        Dim TIPO_WORDING As String
        Dim POSTE As String
        Dim DT As Double
        Dim nBatteria As Integer
        Dim myObsFilter As Short
        Dim DT_EFFETTIVO As Double = 0

        Dim ListOfCoils As List(Of Coil)

        Dim FiltroOk As Boolean

        ' Brine and unit coils share this path; every other data type falls through to the dry
        ' cooler / condenser branch.
        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
            'UNIT & BRINE

            Dim value As Double
            ' Passed with each temperature read; the checks below stop the search whenever it
            ' comes back False.
            Dim myValueCheck As Boolean = True

            If Not CSVMode Then

                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                    'DAI DELTA TEMP. PER LA FILTERAZIONE
                    value = RICAVA_VALORE(cmbDeltaT.Text)
                    ' DT_EFFETTIVO is the delta used later for filtering; for units it is the
                    ' typed delta taken as is.
                    DT_EFFETTIVO = value
                Else
                    'DAI DELTA T PER LA FILTERAZIONE
                    value = RICAVA_VALORE(cmbTempIn.Text, myValueCheck) - RICAVA_VALORE(txtTemp.Text, myValueCheck)
                    ' The delta is rounded to whole degrees before it is shown, e.g. cmbTempIn 12
                    ' and txtTemp 4.6 give 7.4, written back as 7.
                    value = Math.Round(value, 0)

                    DT_EFFETTIVO = value
                    'DT_EFFETTIVO è modificabile mentre value è fisso

                    cmbDeltaT.Text = value.ToString

                    'Verifica Condizioni Standard
                    Dim DeltaT As Double


                    DeltaT = RICAVA_VALORE(cmbTempIn.Text, myValueCheck) - RICAVA_VALORE(txtTempOut.Text, myValueCheck)
                    ' Checked only when the outlet field is visible: cmbTempIn must be strictly
                    ' above txtTempOut, e.g. 12 and 8 pass, while 8 and 8 stop the search.
                    If txtTempOut.Visible AndAlso (DeltaT <= 0 Or (Not myValueCheck)) Then
                        MsgBox("Temp.Air <= Temp.Out")
                        Exit Sub
                    End If

                    DeltaT = RICAVA_VALORE(txtTemp.Text, myValueCheck) - RICAVA_VALORE(txtTempOut.Text, myValueCheck)
                    ' txtTemp must not exceed txtTempOut; equal values pass, e.g. 4 and 8 pass,
                    ' while 9 and 8 stop the search.
                    If txtTempOut.Visible AndAlso (DeltaT > 0 Or (Not myValueCheck)) Then
                        MsgBox("Temp.In > Temp.Out")
                        Exit Sub
                    End If

                    If Not CheckValueOfFluidForBrine() Then Exit Sub
                End If

                PRECISION = RICAVA_VALORE(txtRange.Text)

                CERCA_K1()
                ' A zero factor raises the non-standard-conditions message, but the search still
                ' goes on with that factor.
                If K1 = 0 Then
                    ShowNotStandardConditionMessage(False)
                End If

                CERCA_K2()
                If K2 = 0 Then
                    ShowNotStandardConditionMessage(False)
                End If

                CERCA_K3()

                ' K5 is fixed to 1 for these families before QN is derived from QL and the
                ' factors.
                K5 = 1
                myObsFilter = 0

                QN = CERCA_QN(QL, K1, K2, K3, K5)
            End If


            ListOfCoils = CoilFunctions.GetList(TIPO_DATO_DA_RICERCARE, Obsoleti(), True)

            If (TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE) Then
                TIPO = "WKW"
                TIPO_WORDING = "B"
            Else
                TIPO = "KW"
                TIPO_WORDING = "C"
            End If

            ' From the base type three more variants are built, e.g. KW gives KWY, KW6 and KW6Y;
            ' the two ending in Y are listed under chkStar, the other two under chkTriangle.
            TIPO2 = TIPO & "Y"
            TIPO3 = TIPO & "6"
            POSTE = TIPO & "6Y"

            If Not CSVMode Then

                'AGGIUNTO IL 22 NOVEMRE 2010
                DT = DT_EFFETTIVO

                ' Writes the effective delta back to the form; DT is not used further in this
                ' branch.
                cmbDeltaT.Text = DT.ToString

            End If

            Dim bIsUnit As Boolean = False
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then bIsUnit = True

            ' Each coil is offered in all four variants. CSV mode ignores the star and triangle
            ' checkboxes and exports every variant that passes the filter.
            For Each myCoil In ListOfCoils

                VERIFICA_FILTRO(myCoil, FiltroOk, TIPO, bIsUnit)
                If FiltroOk And (CSVMode Or chkTriangle.Checked) Then AddBrineUnitRow(myObsFilter, TIPO_WORDING, TIPO, True, QL, myCoil)

                VERIFICA_FILTRO(myCoil, FiltroOk, TIPO2, bIsUnit)
                If FiltroOk And (CSVMode Or chkStar.Checked) Then AddBrineUnitRow(myObsFilter, TIPO_WORDING, TIPO2, True, QL, myCoil)

                VERIFICA_FILTRO(myCoil, FiltroOk, TIPO3, bIsUnit)
                If FiltroOk And (CSVMode Or chkTriangle.Checked) Then AddBrineUnitRow(myObsFilter, TIPO_WORDING, TIPO3, True, QL, myCoil)

                VERIFICA_FILTRO(myCoil, FiltroOk, POSTE, bIsUnit)
                If FiltroOk And (CSVMode Or chkStar.Checked) Then AddBrineUnitRow(myObsFilter, TIPO_WORDING, POSTE, True, QL, myCoil)

            Next myCoil

        Else
            'DRY CONDENSERS & CONDENSER UNIT

            If Not CSVMode Then
                PRECISION = RICAVA_VALORE(txtRange.Text)

                'CONDENSER UNIT
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
                    CERCA_K1R()
                    CERCA_K2R()
                    CERCA_K3R()
                    CERCA_K4R()
                    CERCA_K5_UnitCondenser()
                End If

                myObsFilter = 0
                ' DT must be positive, e.g. txtTemp 45 and txtTempAirIn 35 give DT 10, while 35
                ' and 35 give 0 and stop the search with a type-specific message.
                DT = RICAVA_VALORE(txtTemp.Text) - RICAVA_VALORE(txtTempAirIn.Text)
                If DT <= 0 Then
                    If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                        MsgBox("Attention Temp.AIR > Temp.IN Glycol")
                    Else
                        MsgBox("Attention Temp.IN > Cond.Temp.")
                    End If
                    Exit Sub
                End If

                QN = CERCA_QNR(QL, K1, K2, K3, K4, K5, DT)
            End If

            ' Result order: price when RadioButton1 is checked, diameter/poles when RadioButton2
            ' is checked, otherwise the SERIE_PUT_POT_W ordering.
            Dim myOrderType As DryCondenserDataFunctions.ORDER_TYPE = DryCondenserDataFunctions.ORDER_TYPE.SERIE_PUT_POT_W
            If RadioButton1.Checked Then
                myOrderType = DryCondenserDataFunctions.ORDER_TYPE.PREZZO
            Else
                If RadioButton2.Checked Then
                    myOrderType = DryCondenserDataFunctions.ORDER_TYPE.DIA_POLI
                End If
            End If

            Dim ListOfDryCondenserData As List(Of DryCondenserData) = DryCondenserDataFunctions.GetOrderedList(TIPO_DATO_DA_RICERCARE, myOrderType, Obsoleti())
            Dim myDryCondenserData As DryCondenserData = Nothing

            Dim CAPACITA_COMPARAZIONE As String

            ' CAPACITA_COMPARAZIONE names the DryCondenserData field that AddDryCondensersRow
            ' reads by reflection: POT_W for dry coolers, POT_C for condenser units. TIPO_WORDING
            ' becomes the first letter of the code.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                CAPACITA_COMPARAZIONE = "POT_W"
                TIPO_WORDING = "D"
            Else
                CAPACITA_COMPARAZIONE = "POT_C"
                TIPO_WORDING = "C"
            End If

            For Each myDryCondenserData In ListOfDryCondenserData

                ' Each model is also tried as 1 up to BATTERIA_MULTIPLA coils;
                ' BATTERIA_MULTIPLA_TMP carries the current count into the capacity, price, feet
                ' and legs calculations.
                For nBatteria = 1 To BATTERIA_MULTIPLA

                    'VA TENUTO PER FARLO USARE AL DRY CONDENSER UNIT PER TENER CONTO DEL PREZZO DEI PIEDI
                    'Conta il numero delle Batterie presenti nell'array da 1 a 4
                    BATTERIA_MULTIPLA_TMP = nBatteria

                    ' Fans matching the model's DIA, POLI and the chosen supply are fetched again
                    ' on each multiplier pass.
                    Dim ListOfFan As List(Of Fan) = FanFunctions.GetList(TIPO_DATO_DA_RICERCARE, myDryCondenserData.DIA, myDryCondenserData.POLI, cmbDryCondenser_Supply.Text) 'Aggiunto in data 06/07/2010

                    For Each myFan In ListOfFan

                        ' A fan is listed only if it passes both the model filter and VerifyFan.
                        FiltroOk = VERIFICA_FILTROR(myDryCondenserData, myFan)

                        If FiltroOk Then

                            'Verify now if to show fan only
                            If Not VerifyFan(myFan) Then
                                Continue For
                            End If

                            AddDryCondensersRow(TIPO_WORDING, CAPACITA_COMPARAZIONE, myDryCondenserData, myFan,
                                                DT, True, QL)

                        End If

                    Next myFan

                Next nBatteria

            Next myDryCondenserData

        End If

    End Sub

    Private Sub lblList_Click(sender As Object, e As EventArgs) Handles lblList.Click
        ShowWait()
        ' In CSV mode the search reads no form input and skips every filter, so all models of the
        ' family, with their prices, are appended to CSVString instead of the grid.
        CSVMode = True
        ' Uses the culture's list separator, e.g. a semicolon where the decimal mark is a comma,
        ' so a spreadsheet in the same locale splits the columns correctly.
        CSVDelimiter = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
        CSVString = ""
        RICERCA_UNIT()
        ' Reset straight after the export so later searches read the form and fill the grid again.
        CSVMode = False
        HideWait()

        ' Named and opened as the PDF prints are. The file is written first, so it stays in the
        ' temporary folder when no program can open it.
        Dim nomeFile As String = System.IO.Path.GetTempFileName() + ".csv"
        System.IO.File.WriteAllText(nomeFile, CSVString)
        Try
            Process.Start(nomeFile)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the untranslated code and puts the translated variant in CodeTraduced. With no model
    ''' it returns an empty string and leaves CodeTraduced untouched.
    ''' </summary>
    Public Function GetDryCondenserCode(ByVal item As DryCondenserData, ByRef TIPO As String, ByVal selectedFan As Fan, ByRef CodeTraduced As String)
        Dim myCodice As Object

        If item Is Nothing Then Return ""

        ' Model fields are joined in a fixed order, using only the first character of POLI and a
        ' space before CFG, e.g. POLI 6 contributes 6 but POLI 12 contributes 1.
        myCodice = TIPO & item.SERIE & item.TURBO & item.DIA & item.RIGA & item.COL & item.RR & item.GEO & Strings.Left(item.POLI.ToString, 1) & " " & item.CFG
        CodeTraduced = myCodice

        'Tradurre il codice PopRadial Stagger
        If cmbDryCondenser_Supply.Text.Contains("/1/") Then
            ' For supplies whose text contains /1/, the last character of the translated code,
            ' which is the end of CFG, becomes M; the returned code keeps the original character.
            CodeTraduced = Strings.Left(CodeTraduced, Len(CodeTraduced) - 1) & "M"
        End If

        'Adds suffix to code
        CodeTraduced = CodeTraduced & selectedFan.V_COSTR
        ' The V_COSTR suffix is added to both codes after the M substitution, so the substitution
        ' never touches the suffix.
        myCodice += selectedFan.V_COSTR

        ' Only for the personalization tested here, with chkFruit checked and a unit or brine data
        ' type, CORREGGI_CODICER rewrites the translated code from MyRecord; the returned code
        ' stays as built.
        If GlobalVars.regCtl.RenlaZoPers.ToLower.StartsWith("belnotor") And chkFruit.Checked And (TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE) Then
            CodeTraduced = CORREGGI_CODICER(CodeTraduced, MyRecord)
        End If

        Return myCodice

    End Function

    ''' <summary>
    ''' Builds a brine/unit code from BATTERIA, a -6 or -4 part, a phase letter and a connection
    ''' part, then tube and refrigerant suffixes. The returned code and CodeTraduced receive the
    ''' same suffixes but may differ in their core.
    ''' </summary>
    Public Function GetBrineUnitCode(ByVal myCoil As Coil, ByRef TIPO As String, ByRef DOVE As String, ByRef CodeTraduced As String)
        Dim myCodice As Object
        Dim TIPO_RAFF As String

        If myCoil Is Nothing Then Return ""

        If TIPO = "B" Then
            ' When BATTERIA has 12 characters, this replaces its second character with B: first
            ' character, then B, then the last 10.
            myCodice = Strings.Left(myCoil.BATTERIA, 1) & TIPO & Strings.Right(myCoil.BATTERIA, 10)
        Else
            myCodice = myCoil.BATTERIA
        End If

        'MODIFICATO 05/06/2009 MANUALE PRODUTTOR
        If Strings.Right(DOVE, 2) = "6Y" Or Strings.Right(DOVE, 1) = "6" Then
            myCodice = myCodice & "-6"
        Else
            myCodice = myCodice & "-4"
        End If

        ' FASI 1 gives M (single phase); any other value gives T.
        If myCoil.FASI = "1" Then
            myCodice = myCodice & "M"
        Else
            myCodice = myCodice & "T"
        End If

        ' myCirc keeps the code before the connection part, so the translation below can start
        ' from it.
        Dim myCirc As String = myCodice

        TIPO_RAFF = ""

        ' Only coils that are not single phase get a connection part: -Y when DOVE ends in Y, else
        ' -D. For example, FASI 3 with DOVE KW6Y ends in -6T-Y.
        If myCoil.FASI <> 1 Then
            If Strings.Right(DOVE, 1) = "Y" Then
                TIPO_RAFF = "-Y"
            Else
                TIPO_RAFF = "-D"
            End If

            myCodice = myCirc & TIPO_RAFF
        End If

        CodeTraduced = myCodice

        'Tradurre il codice F automatico
        If GlobalVars.regCtl.RenlaZoPers.ToLower.StartsWith("belnotor") And Mid(myCodice, 1, 1) = "F" Then
            CodeTraduced = CORREGGI_CODICE_2(myCirc) & TIPO_RAFF
        End If


        Dim TIPO_ATTACCO_TUBO As String = ""

        ' INOX304 tubes add .IN first, then refrigerant codes N, C and R1 append .NH3, .CO2 or
        ' .DHV, e.g. INOX304 with N gives .IN.NH3. Any other refrigerant code adds nothing.
        If cmbTubesMaterial.Text = "INOX304" Then TIPO_ATTACCO_TUBO = ".IN"

        If myCoil.REFRIGERANTE IsNot Nothing Then

            If myCoil.REFRIGERANTE = "N" Then
                TIPO_ATTACCO_TUBO = TIPO_ATTACCO_TUBO & ".NH3"
            ElseIf myCoil.REFRIGERANTE = "C" Then
                TIPO_ATTACCO_TUBO = TIPO_ATTACCO_TUBO & ".CO2"
            ElseIf myCoil.REFRIGERANTE = "R1" Then
                TIPO_ATTACCO_TUBO = TIPO_ATTACCO_TUBO & ".DHV"
            End If

        End If

        myCodice += TIPO_ATTACCO_TUBO
        CodeTraduced = CodeTraduced & TIPO_ATTACCO_TUBO

        Return myCodice

    End Function

    ''' <summary>
    ''' Prices one model/fan/multiplier combination, then appends a CSV line or adds a grid row.
    ''' DOVE is the capacity field name and TIPO the code prefix. It relies on
    ''' BATTERIA_MULTIPLA_TMP, the K factors and PRECISION already set by RICERCA_UNIT.
    ''' </summary>
    Public Sub AddDryCondensersRow(ByRef TIPO As String, ByRef DOVE As String, ByVal selectedItem As DryCondenserData, ByVal selectedFan As Fan, ByRef DT As Double,
                                  ByVal capacityFilter As Boolean, ByVal capacityValueForFilter As Double)

        ' Dry-cooler grid output stops once limitNrOfResults rows exist; the CSV export and the
        ' other types have no cap.
        If Not CSVMode And TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY And gridCondersersDry.Rows.Count >= limitNrOfResults Then
            Exit Sub
        End If

        Dim CodeTraduced As String = Nothing
        Dim POT_SINGOLA As Double
        Dim myCodice As String = GetDryCondenserCode(selectedItem, TIPO, selectedFan, CodeTraduced)

        Dim RR As String = DOVE

        Dim n_batterie As Double
        Dim myLimit As Integer
        Dim DecibelMonofase As Double
        Dim PREZZO_W As Double
        Dim Datagrid_Tot As Double
        Dim Datagrid_Tot_Orizz As Double
        Dim Datagrid_Tot_Vert As Double
        Dim Delta_Prezzo As Double

        'Selection of the calculation depending on type: DRYCONDENSER or DRYCONDENSERUNIT
        POT_SINGOLA = CERCA_QLR(ReflectionFunctions.GetDouble(RR, selectedItem), K1, K2, K3, K4, K5, DT)

        Delta_Prezzo = 0

        Dim SQL_COMAND As OleDb.OleDbCommand
        Dim MyRecordSQL As OleDb.OleDbDataReader
        Dim PORTATA As Double
        Dim n_batterie_trasversali As Integer

        If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then

            'DRY

            If Not CSVMode Then

                Dim CAPACITY_REACHED As Boolean = False

                ' A False result drops the combination; CAPACITA_RECALC, read after this call,
                ' replaces the CERCA_QLR capacity below.
                If Not calc_heating_cycle(myCodice, selectedItem, selectedFan, capacityFilter, capacityValueForFilter) Then
                    Exit Sub
                End If

                'Filter da rimuovere nella versione Start, esitbile nella versione Pro
                If capacityFilter Then
                    ' The total, multiplier times CAPACITA_RECALC, must lie within plus or minus
                    ' PRECISION percent of the request. For example, a target of 100 with
                    ' PRECISION 10 accepts 90 to 110, so two coils of 50 pass and two of 60 fail.
                    If (BATTERIA_MULTIPLA_TMP * CAPACITA_RECALC < capacityValueForFilter * (1 - (PRECISION / 100))) Then
                        Exit Sub
                    End If
                    If (BATTERIA_MULTIPLA_TMP * CAPACITA_RECALC > capacityValueForFilter * (1 + (PRECISION / 100))) Then
                        Exit Sub
                    End If
                End If

                CAPACITY_REACHED = True
                POT_SINGOLA = CAPACITA_RECALC

            End If

        Else


            ' Only when cmbTypeInvisible is R410A: TURBO S raises capacity by 1.06/0.97 (about
            ' 1.093) outside CSV mode, and a fin cost from FINS is added to the price delta.
            If cmbTypeInvisible.Text = "R410A" Then

                Dim TURBO As String = selectedItem.TURBO

                'Verify the extra cost of the fins in case of RS
                If Not CSVMode Then
                    If TURBO = "S" Then POT_SINGOLA = POT_SINGOLA * 1.06 / 0.97
                End If

                SQL_COMAND = New OleDb.OleDbCommand("SELECT * FROM FINS WHERE (SERIE=? AND [ROWS]=?) ORDER BY SERIE", Archivio)
                SQL_COMAND.Parameters.AddWithValue("@SERIE", If(selectedItem.SERIE, ""))
                SQL_COMAND.Parameters.AddWithValue("@ROWS", selectedItem.RR)
                MyRecordSQL = SQL_COMAND.ExecuteReader
                PORTATA = 0

                ' The column is chosen by TURBO; when no FINS row matches, the extra cost stays 0.
                If MyRecordSQL.Read() Then
                    If TURBO = "S" Then
                        PORTATA = MyRecordSQL("R410A-S")
                    Else
                        PORTATA = MyRecordSQL("R410A-R")
                    End If
                End If

                ' The per-section value is scaled by COL*RIGA, e.g. 3 columns by 2 rows makes it
                ' six times larger.
                n_batterie_trasversali = selectedItem.COL * selectedItem.RIGA

                PORTATA = PORTATA * n_batterie_trasversali

                Delta_Prezzo += PORTATA

                MyRecordSQL.Read()
                MyRecordSQL.Close()
                MyRecordSQL = Nothing
                SQL_COMAND = Nothing

            End If

        End If

        'CALCULATE THE TOTAL COST OD THE CONDENSER/UNIT
        '################################################################################################

        n_batterie = selectedItem.COL * selectedItem.RIGA

        ' Swaps the standard fan price for the selected fan's price at each of the COL*RIGA
        ' positions, e.g. 6 positions at 100 standard and 150 selected add 300.
        Delta_Prezzo = Delta_Prezzo - selectedFan.PRICE_STD * n_batterie + selectedFan.PRICE * n_batterie

        PREZZO_W = selectedItem.PREZZO
        PREZZO_W = PREZZO_W + Delta_Prezzo

        ' Three totals: the base total, the total with vertical feet in place of horizontal legs,
        ' and the total without legs. The feet and legs prices already include the multiplier, so
        ' they are not multiplied again here.
        Datagrid_Tot = BATTERIA_MULTIPLA_TMP * PREZZO_W
        Datagrid_Tot_Vert = BATTERIA_MULTIPLA_TMP * PREZZO_W - PREZZO_ORIZZONTALE(selectedItem) + PREZZO_VERTICALE(selectedItem)

        Datagrid_Tot_Orizz = BATTERIA_MULTIPLA_TMP * PREZZO_W - PREZZO_ORIZZONTALE(selectedItem)

        If CSVMode Then

            ' Models with CFG S are left out of the export.
            If selectedItem.CFG = "S" Then
                Exit Sub
            End If

            ' Text fields are written as ="..." so a spreadsheet keeps them as text, e.g. codes
            ' with leading zeros; numeric fields are written raw.
            CSVString = CSVString & "=" & ControlChars.Quote & CodeTraduced & ControlChars.Quote & CSVDelimiter & "=" & ControlChars.Quote & selectedFan.CODICE & ControlChars.Quote & CSVDelimiter
            CSVString = CSVString & "=" & ControlChars.Quote & selectedFan.DIR & ControlChars.Quote & CSVDelimiter
            CSVString = CSVString & "=" & ControlChars.Quote & selectedFan.TIPO & ControlChars.Quote & CSVDelimiter
            CSVString = CSVString & "=" & ControlChars.Quote & selectedFan.V_COSTR & ControlChars.Quote & CSVDelimiter
            CSVString = CSVString & "=" & ControlChars.Quote & selectedFan.ERP & ControlChars.Quote & CSVDelimiter

            CSVString = CSVString & selectedFan.TMIN.ToString("#,##0.#") & CSVDelimiter
            CSVString = CSVString & selectedFan.TMAX.ToString("#,##0.#") & CSVDelimiter
            CSVString = CSVString & selectedFan.SUPPLY & CSVDelimiter
            CSVString = CSVString & Datagrid_Tot & CSVDelimiter


            CSVString = CSVString & Datagrid_Tot_Vert & CSVDelimiter
            CSVString = CSVString & Datagrid_Tot_Orizz & CSVDelimiter
            CSVString = CSVString & selectedItem.OBSOLETO & ControlChars.NewLine

            Exit Sub
        End If

        With gridCondersersDry

            .Rows.Add()
            ' The new row's index is also its sequence number, shown in cell 0.
            myLimit = .Rows.Count - 1

            .Rows.Item(myLimit).Cells(0).Value = CStr(myLimit)
            .Rows.Item(myLimit).Cells(1).Value = CodeTraduced
            .Rows.Item(myLimit).Cells(2).Value = N_CIRCUITI

            Dim TMP_POT_SUM As Double = 0

            ' Non-dry capacities are scaled by the fan's K_POTENZA. Both cases round the
            ' single-coil value to 2 decimals before multiplying.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                TMP_POT_SUM = BATTERIA_MULTIPLA_TMP * System.Math.Round(POT_SINGOLA, 2)
            Else
                TMP_POT_SUM = BATTERIA_MULTIPLA_TMP * System.Math.Round(POT_SINGOLA * selectedFan.K_POTENZA, 2)
            End If

            ' Commas become dots, so the grid shows a dot decimal separator whatever the culture.
            .Rows.Item(myLimit).Cells(3).Value = REPLACE(TMP_POT_SUM, ",", ".")

            .Rows.Item(myLimit).Cells(4).Value = REPLACE(Math.Round(ReflectionFunctions.GetDouble(DOVE, selectedItem) * selectedFan.K_POTENZA, 2), ",", ".")  'QL
            .Rows.Item(myLimit).Cells(5).Value = REPLACE(Math.Round(selectedItem.PORT * selectedFan.K_PORTATA, 0), ",", ".") 'PORTATA
            .Rows.Item(myLimit).Cells(6).Value = REPLACE(Math.Round(PERDITA_DI_CARICO, 0), ",", ".")

            DecibelMonofase = 0
            ' GetDecibelDryCondenser also fills DecibelMonofase, which is shown in cell 14.
            .Rows.Item(myLimit).Cells(7).Value = REPLACE(Math.Round(GetDecibelDryCondenser(selectedItem, selectedFan, DecibelMonofase), 0), ",", ".")

            ' Only the grid totals pass through ManagePrice; the CSV line writes them without it.
            ManagePrice(Datagrid_Tot)
            ManagePrice(Datagrid_Tot_Vert)
            ManagePrice(Datagrid_Tot_Orizz)

            .Rows.Item(myLimit).Cells(8).Value = REPLACE(Datagrid_Tot, ",", ".")
            .Rows.Item(myLimit).Cells(9).Value = REPLACE(Datagrid_Tot_Vert, ",", ".")
            .Rows.Item(myLimit).Cells(10).Value = REPLACE(Datagrid_Tot_Orizz, ",", ".")
            .Rows.Item(myLimit).Cells(11).Value = REPLACE(BATTERIA_MULTIPLA_TMP, ",", ".")
            .Rows.Item(myLimit).Cells(12).Value = myCodice
            .Rows.Item(myLimit).Cells(13).Value = selectedFan.CODICE
            .Rows.Item(myLimit).Cells(14).Value = CStr(Math.Round(DecibelMonofase, 0))

            ' Non-standard fans are shown red, standard EC fans green, and other standard fans
            ' keep the default colour.
            If selectedFan.STD <> "S" Then
                .Rows.Item(myLimit).DefaultCellStyle.BackColor = Color.FromArgb(250, 53, 59)
            Else
                If selectedFan.TIPO.Equals("EC", StringComparison.InvariantCultureIgnoreCase) Then
                    .Rows.Item(myLimit).DefaultCellStyle.BackColor = Color.FromArgb(163, 250, 169)
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Finds the PIEDI row whose TIPO contains the model's SERIE letter and whose N equals COL+1,
    ''' e.g. COL 4 needs N 5, and returns its LISTINO times BATTERIA_MULTIPLA_TMP. Rows are read in
    ''' TIPO,N order and the first match wins; with no match it returns 0, with a message outside
    ''' CSV mode.
    ''' </summary>
    Public Function PREZZO_VERTICALE(ByVal selectedItem As DryCondenserData) As Integer
        Dim SQL_COMAND As New OleDb.OleDbCommand("SELECT * FROM PIEDI ORDER BY TIPO,N", Archivio)
        Dim SERIE As String
        Dim MyRecord As OleDb.OleDbDataReader = SQL_COMAND.ExecuteReader
        Dim I As Object
        Dim N_PIEDI As Short
        Dim FOUND As Boolean
        Dim PREZZO_UNITARIO As Integer

        SERIE = selectedItem.SERIE

        N_PIEDI = selectedItem.COL + 1

        FOUND = False

        Do While MyRecord.Read
            ' Each character of TIPO is compared on its own, so one row serves several series,
            ' e.g. TIPO AB matches SERIE A and SERIE B.
            For I = 1 To Len(MyRecord("TIPO"))
                If Mid(MyRecord("TIPO"), I, 1) = SERIE And MyRecord("N") = N_PIEDI Then
                    FOUND = True
                    PREZZO_UNITARIO = MyRecord("LISTINO")
                    Exit Do
                End If
            Next
        Loop

        'FOUND=false significherebbe che i piedi possono anche non esserci
        If FOUND = False Then
            If Not CSVMode Then
                MsgBox("Feet price not found")
            End If
            PREZZO_VERTICALE = 0
        Else
            PREZZO_VERTICALE = BATTERIA_MULTIPLA_TMP * PREZZO_UNITARIO
        End If

        Try
            MyRecord.Close()
            MyRecord = Nothing
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' True only when riga is exactly 2; any other value gives False.
    ''' </summary>
    Public Function DUE_BANCATE(ByVal riga As Double)
        If riga = 2 Then
            DUE_BANCATE = True
        Else
            DUE_BANCATE = False
        End If

    End Function

    ''' <summary>
    ''' Uses the same per-character series match as PREZZO_VERTICALE, over the GambeFunctions list,
    ''' and returns LISTINO times BATTERIA_MULTIPLA_TMP. With no match it returns 0, with a message
    ''' outside CSV mode.
    ''' </summary>
    Public Function PREZZO_ORIZZONTALE(ByVal selectedItem As DryCondenserData) As Integer

        Dim MyList As List(Of Gambe) = GambeFunctions.GetList(TIPO_DATO_DA_RICERCARE)

        Dim I As Object
        Dim SERIE As String
        Dim N_GAMBE_CENTRALI As Short
        Dim PREZZO_UNITARIO As Integer
        Dim FOUND_PRICE As Boolean
        Dim FOUND As Boolean
        Dim myGambeItem As Gambe = Nothing

        SERIE = selectedItem.SERIE

        'Se SERIE= "V" è un condensatore monobancata
        N_GAMBE_CENTRALI = (selectedItem.COL * 2 + 2)
        ' Central legs are COL*2+2, or COL+1 for series V, e.g. COL 3 needs 8 legs, or 4 for V.
        If selectedItem.SERIE = "V" Then
            N_GAMBE_CENTRALI = selectedItem.COL + 1
        End If

        FOUND = False

        For Each myGambeItem In MyList
            For I = 1 To Len(myGambeItem.TIPO)
                If Mid(myGambeItem.TIPO, I, 1) = SERIE And myGambeItem.N_GAMBE_CEN = N_GAMBE_CENTRALI Then
                    FOUND = True
                    PREZZO_UNITARIO = myGambeItem.LISTINO
                    FOUND_PRICE = True
                    Exit For
                End If
            Next I
            ' After the inner Exit For, FOUND_PRICE also ends the outer loop, so the first
            ' matching item wins.
            If FOUND_PRICE Then Exit For
        Next

        If Not FOUND Then
            If Not CSVMode Then
                MsgBox("PREZZO GAMBE non TROVATO")
            End If
            PREZZO_ORIZZONTALE = 0
        Else
            PREZZO_ORIZZONTALE = BATTERIA_MULTIPLA_TMP * PREZZO_UNITARIO
        End If

    End Function

#Region "Specific Brine Unit Handling Functions"

    'Brine Units special functions

    Private Function BrineUnit_SupplySuffix()
        ' The second supply entry (index 1) selects the _60 variants; any other choice keeps the
        ' base table and a factor of 1.
        If Not cmbUnitBrine_Supply Is Nothing And cmbUnitBrine_Supply.SelectedIndex = 1 Then
            Return "_60"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Gives ASSORBIMENTO, or ASSORBIMENTO_60 for the second supply entry.
    ''' </summary>
    Public Function BrineUnit_AssorbimentoTable()
        Return "ASSORBIMENTO" & BrineUnit_SupplySuffix()
    End Function

    ''' <summary>
    ''' Airflow factor: the coil's K_ARIA_60 for the second supply entry, else 1.
    ''' </summary>
    Private Function BrineUnit_AirFlowRateSupplyCorrection(myCoil As Coil)
        If Not cmbUnitBrine_Supply Is Nothing And cmbUnitBrine_Supply.SelectedIndex = 1 Then
            Return myCoil.K_ARIA_60
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Capacity factor: the coil's K_POTENZA_60 for the second supply entry, else 1.
    ''' </summary>
    Private Function BrineUnit_CapacitySupplyCorrection(myCoil As Coil)
        If Not cmbUnitBrine_Supply Is Nothing And cmbUnitBrine_Supply.SelectedIndex = 1 Then
            Return myCoil.K_POTENZA_60
        End If
        Return 1
    End Function

#End Region

    Private Function SQLType(myCoil As Coil)

        ' Passes the coil's BATTERIA value to SQLType and returns that result.
        Return SQLType(myCoil.BATTERIA)

    End Function

End Class
