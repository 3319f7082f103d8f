Imports System.Data.OleDb
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TextBox1 (capacity, air, fluid, fans, noise), TextBox6 (exchanger), TextBox5
    ''' (dimensions, weight) and TextBox4 (prices) for the row selected in the grid. It then
    ''' shows them on a new result panel for the current TIPO_DATO_DA_RICERCARE. When
    ''' TIPO_STAMPA is "RECALC", an actual-capacity line with the safety factor is added and the
    ''' recalculated fluid data is printed. coil drives the brine and unit branch. selectedItem
    ''' is only used for the dry and condenser dimension lookup. Any exception ends in
    ''' ShowErrorMessage, and the text boxes keep whatever was written up to that point.
    ''' </summary>
    Private Sub STAMPA(ByVal TIPO_STAMPA As String, ByVal selectedItem As DryCondenserData, ByVal coil As Coil)
        ' The early Exit Sub returns inside this Try skip the Catch. An empty selection therefore
        ' ends silently with no error message. Every thrown exception reaches the Catch, including
        ' the two raised on purpose when the fan checks fail.
        Try
            ' Cleared at the start so that an earlier fan never survives into a brine or unit
            ' print, or into a run whose fan lookup fails.
            selectedFanForPrint = Nothing
            ' printingCoil is not local to this method. It is set before the selection check, so a
            ' call that exits early because no row is selected still leaves it holding the coil
            ' passed in.
            printingCoil = coil

            ' Computed once before any branch and used only when ourRif is built. It is appended
            ' to CODICE_BELNOTOR on the brine and unit panels and to COD_STAMPA_BATTERIA on the
            ' dry and condenser panels.
            Dim Suffisso_Codice_Belnotor As String = LowerTemperatureSuffix()

            ' The dimension label letters. They are changed to "B" and "E" for codes starting
            ' with "D" or "S".
            Dim PORTA_COSTANTE As String = "F"
            Dim LUNG_COSTANTE As String = "C"
            ' Three-phase by default. Switched to 1 for single-phase fan data, and used to
            ' filter the controller queries.
            Dim FASE_CORRENTE As Integer = 3
            ' Label column width used for padding. It is widened to 30 for the dry and
            ' condenser price list.
            Dim LUNG_MASSIMA As Integer = 26
            Dim FAN_DATA As String

            ' FAN_DATA is a column name, not a value. In the dry and condenser branch it keys
            ' MyRecord directly as "PORT". In the brine and unit branch it starts as "ARIA", takes
            ' the "6" and "Y" suffixes, and is then passed to get_air_value.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
                FAN_DATA = "PORT"
            Else
                FAN_DATA = "ARIA"
            End If

            ' Column names read from the row fetched in the brine and unit branch. They start
            ' without a suffix and are extended there from code characters 14 and 17 before any
            ' field is read through them.
            Dim ARROW_DATA As String = "FRECCIA"
            Dim SPEED_DATA As String = "SPEED"
            Dim BATTERIA_ASSORBIMENTO As String = "ASS_A"
            Dim POTENZA_ASSORBITA As String = "ASS_W"
            Dim FREQ As String = "DB(A)"

            ' UnitsCount is assigned only in the dry and condenser branch. In the brine and unit
            ' branch it keeps its default of 0 and is never read.
            Dim UnitsCount As Double
            Dim RifString As String
            ' These five strings are reused as scratch captions. Each section of the print (air,
            ' fluid, fans, noise, exchanger, dimensions, prices) reassigns them before reading
            ' them, so their names say nothing about what they hold at a given point, and no value
            ' carries from one section into the next.
            Dim Base_Data, Qta_Dati, Lung_Dati, Altezza_Dati, Price_Data As String
            Dim ElectricDefrost As String
            Dim ActualCapacityTitle As String
            Dim Dato_V As String
            Dim FinsPitch As String
            ' TMP_DATA_TYPE holds the record's COLL field. It is used twice: as the key of the
            ' flanges lookup and inside the printed "Flanges (...)" caption.
            Dim TMP_DATA_TYPE As String
            Dim VolumeValue As Double
            ' BatteryPriceString only builds the .wmf drawing name, which every branch stores in
            ' the file property of its result control.
            Dim BatteryPriceString As String
            ' resultText collects the warning shown on the result panel. Nothing means no warning.
            ' The IsNot Nothing checks at the end of each branch turn that into hiding both the
            ' warning label and the warning text box.
            Dim resultText As String

            ' Each Title is the caption of one panel row with its unit in brackets, for example
            ' "Capacity (kW)". Each Value is the text of the matching value label. All of them are
            ' copied onto a result control whether or not the current unit type fills them.
            Dim CapacityTitle, CapacityValue, RecalcCapacityTitle, RecalcCapacityValue, CapacityXTitle, CapacityXValue As String
            Dim AirTitle, AirFlowTitle, AirFlowValue, AirTempTitle, AirTempValue, RHTitle, RHValue, AltitudeTitle, AltitudeValue As String
            Dim FluidTitle, FluidValue, FluidTempTitle, FluidTempValue, PressureDropTitle, PressureDropValue As String
            Dim FluidFlowTitle, FluidFlowValue, FluidVelocityTitle, FluidVelocityValue As String
            Dim FansTitle, FansNrTitle, FansNrValue, DiameterTitle, DiameterValue, RPMTitle, RPMValue As String
            Dim SupplyLineTitle, SupplyLineValue, CurrentTitle, CurrentValue, FansCapacityTitle, FansCapacityValue As String
            Dim NoiseTitle, PressureLevelTitle, PressureLevelValue, DistanceTitle, DistanceValue, SoundPowerTitle, SoundPowerValue As String
            Dim ExchangerTitle, FinsTitle, FinsMaterialTitle, FinsMaterialValue, FinsPitchTitle, FinsPitchValue, SurfaceTitle, SurfaceValue As String
            Dim TubesTitle, TubesMaterialTitle, TubesMaterialValue, VolumeTitle, VolumeText As String
            Dim HeadersTitle, HeadersMaterialTitle, HeadersMaterialValue, InTitle, InValue, OutTitle, OutValue As String
            Dim LengthTitle, LengthValue, WidthTitle, WidthValue, HeightTitle, HeightValue, WeightTitle, WeightValue As String
            Dim ElectricDefrostTitle, ElectricDefrostValue, FeetDistanceTitle, FeetDistanceValue, FrostText As String

            ' The boxes are cleared before the selection check, so an empty selection still
            ' leaves them blank.
            TextBox1.Clear()
            ' TextBox2, TextBox3 and TextBox7 are cleared here and are not written again in this
            ' method, so they are empty after any print.
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox7.Clear()

            ' An empty code or the "Code" header text means no real row is selected.
            Dim tmp As String = GetValueFromGrid()
            If tmp = "" Or tmp = "Code" Then
                Exit Sub
            End If

            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                ' GetBrineUnitCoilCode is called before CERCA_DIM and CERCA_SPECIAL, which
                ' read CODICE_BATTERIA. These lookups also supply the casing and defrost
                ' option prices used further down.
                If gridUnitBrine.SelectedRows.Count = 0 Then Exit Sub
                GetBrineUnitCoilCode()
                ' L, B, H and C are passed in here before any text is built. The dimension block
                ' near the end of this branch prints them as they stand after this call.
                CERCA_DIM(CODICE_BATTERIA, L, B, H, C, C1, casing304, casing316)
                CERCA_SPECIAL(CODICE_BATTERIA, Water_Defrost, Hot_Gas_Defrost)
            Else
                ' The dimension lookup runs with selectedItem before the selection count is
                ' checked. It therefore also runs when the grid has no selected row and the method
                ' then exits.
                CERCA_DIMR(selectedItem, L, B, H, LG)
                If gridCondersersDry.SelectedRows.Count = 0 Then Exit Sub
                RifString = gridCondersersDry.SelectedRows(0).Cells(1).Value

                ' Here CODICE_BATTERIA comes from the grid value read at the top, while the brine
                ' and unit branch gets it from GetBrineUnitCoilCode. Every character test below
                ' reads this code, not the grid.
                CODICE_BATTERIA = tmp
                CODICE_BATTERIA2 = CORREGGI_CODICE(CODICE_BATTERIA)

                ' COD_STAMPA_BATTERIA is the code that is printed. It starts as the grid code, is
                ' shown on the dry and condenser panels and is used in their ourRif.
                COD_STAMPA_BATTERIA = CODICE_BATTERIA
                ' tmp is not empty here, so Len - 1 is at least 0. Without fans, the last code
                ' character is replaced by "N", and then the first letter of the configuration
                ' is appended. For example, "AB12T" with no fans and configuration "H..."
                ' gives "AB12NH".
                If chkCondenserBrineNoFans.Checked Then
                    COD_STAMPA_BATTERIA = Strings.Left(COD_STAMPA_BATTERIA, Len(COD_STAMPA_BATTERIA) - 1) & "N"
                End If
                COD_STAMPA_BATTERIA &= Strings.Left(cmbConfCondersersBrine.Text, 1)
                ' UnitsCount divides the grid capacity and price into per-unit values and
                ' multiplies the price back into the total line. CInt throws on a non-numeric
                ' cell.
                UnitsCount = CInt(gridCondersersDry.SelectedRows(0).Cells(11).Value)
            End If


            ' Every title and value is set to an empty string because all of them are copied
            ' to labels on the result panel. Rows that this unit type does not print then show
            ' blank.
            If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Or TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                CapacityTitle = ""
                RecalcCapacityTitle = ""
                AirTitle = ""
                ElectricDefrostTitle = ""
                AirFlowTitle = ""
                AirTempTitle = ""
                AltitudeTitle = ""
                FluidTitle = ""
                FluidTempTitle = ""
                PressureDropTitle = ""
                FluidFlowTitle = ""
                FluidVelocityTitle = ""
                FansTitle = ""
                FansNrTitle = ""
                DiameterTitle = ""
                RPMTitle = ""
                SupplyLineTitle = ""
                CurrentTitle = ""
                FansCapacityTitle = ""
                NoiseTitle = ""
                PressureLevelTitle = ""
                DistanceTitle = ""
                ExchangerTitle = ""
                FinsTitle = ""
                FinsMaterialTitle = ""
                FinsPitchTitle = ""
                SurfaceTitle = ""
                TubesTitle = ""
                TubesMaterialTitle = ""
                VolumeTitle = ""
                HeadersTitle = ""
                HeadersMaterialTitle = ""
                InTitle = ""
                OutTitle = ""
                LengthTitle = ""
                HeightTitle = ""
                WeightTitle = ""
                CapacityXTitle = ""
                WidthTitle = ""
                FeetDistanceTitle = ""
                FrostText = ""
                RHTitle = ""
                CapacityValue = ""
                RecalcCapacityValue = ""
                ElectricDefrostValue = ""
                AirFlowValue = ""
                AirTempValue = ""
                AltitudeValue = ""
                FluidValue = ""
                FluidTempValue = ""
                PressureDropValue = ""
                FluidFlowValue = ""
                FluidVelocityValue = ""
                FansNrValue = ""
                DiameterValue = ""
                RPMValue = ""
                SupplyLineValue = ""
                CurrentValue = ""
                FansCapacityValue = ""
                PressureLevelValue = ""
                DistanceValue = ""
                FinsMaterialValue = ""
                FinsPitchValue = ""
                SurfaceValue = ""
                TubesMaterialValue = ""
                VolumeText = ""
                HeadersMaterialValue = ""
                InValue = ""
                OutValue = ""
                LengthValue = ""
                HeightValue = ""
                WeightValue = ""
                CapacityXValue = ""
                WidthValue = ""
                FeetDistanceValue = ""
                RHValue = ""


                ' The frost line uses the caption of chkFrost as its text, so the printed wording
                ' is whatever the check box shows. It is appended to the left text of the brine
                ' and unit panels and is never written into TextBox1.
                If chkFrost.Checked Then
                    FrostText = chkFrost.Text
                Else
                    FrostText = ""
                End If


                ' OleDb matches "?" parameters by position, not by name. The AddWithValue
                ' calls must stay in the same order as the placeholders: code characters 6 to
                ' 12 for CODICE, then character 14 for POLI. The result of Read is not
                ' checked. If no row matches, the first field read below throws and ends in
                ' ShowErrorMessage.
                Dim Xdatasource As New OleDb.OleDbCommand("SELECT * FROM " & BrineUnit_AssorbimentoTable() & " WHERE CODICE=? AND " & SQLType(CODICE_BATTERIA) & " AND POLI=?  order by " & SQLOrder(), Archivio)
                Xdatasource.Parameters.AddWithValue("?", Mid(CODICE_BATTERIA, 6, 7))
                Xdatasource.Parameters.AddWithValue("?", Mid(CODICE_BATTERIA, 14, 1))
                ' The reader stays open across the air, fluid, fans and exchanger blocks. Every
                ' Xca field read up to the Close call comes from this single row.
                Dim Xca As OleDbDataReader = Xdatasource.ExecuteReader
                Xca.Read()

                Dim DataAriaFlow As String = Translate("Flow", printLang)
                Dim DataAriaVelocity As String = Translate("Velocity", printLang)
                Dim DataAriaRH As String = Translate("RH IN", printLang)
                ' DataAriaTIn and DataAriaTOut are joined with "/" to form the brine captions for
                ' both the air and the fluid temperatures, in the print language.
                Dim DataAriaTIn As String = Translate("Temp.IN", printLang)
                Dim DataAriaTOut As String = Translate("Temp.OUT", printLang)
                ' PriceRefrigerant holds the pressure-drop caption. Together with
                ' PriceRefrigerantCirc it forms a caption such as "Pressure drop(CC4)", and the
                ' padding is measured on that combined length.
                Dim PriceRefrigerant As String = Translate("Pressure drop", printLang)

                ' The circuit count is added to the pressure-drop label, for example "(CC4)".
                Dim PriceRefrigerantCirc As String = "(CC" & N_CIRCUITI & ")"

                ' Price_Data holds the translated "Capacity" caption only for the capacity lines.
                ' The exchanger block later reassigns it to the "Surface" caption.
                Price_Data = Translate("Capacity", printLang)
                ActualCapacityTitle = Translate("Actual Capacity", printLang)

                ' Appends to the box that was just cleared. A safety factor of 0 prints
                ' "ReCalc". Otherwise the factor is shown as a percentage, for example 0.125
                ' gives "SF: 12.5%".
                If TIPO_STAMPA = "RECALC" Then
                    ' The actual-capacity line uses a fixed four-space pad instead of LUNG_MASSIMA
                    ' minus the caption length. TextBox1 was cleared above, so += starts the sheet
                    ' with this line.
                    TextBox1.Text += ActualCapacityTitle & GetSpace(4) & vbTab & CAPACITA_RECALC & vbTab & "kW" & " ("
                    ' safetyFactor is compared with exactly 0. Any other value, including a
                    ' negative one, is printed as a percentage instead of "ReCalc".
                    If safetyFactor = 0 Then
                        TextBox1.Text &= "ReCalc"
                    Else
                        ' The "#,##0.##" format drops trailing zeros and groups thousands. For
                        ' example, 0.1 prints "SF: 10%", and 12.5 gives 1250, which prints with a
                        ' group separator in the current culture.
                        TextBox1.Text &= "SF: " & (safetyFactor * 100).ToString("#,##0.##") & "%"
                    End If
                    TextBox1.Text &= ")" & vbCrLf
                    CapacityTitle = Price_Data & " (kW)"
                    ' In this branch the grid capacity in column 3 is printed as it stands, with
                    ' no division by a unit count. Only the dry and condenser branch divides by
                    ' UnitsCount.
                    CapacityValue = gridUnitBrine.SelectedRows(0).Cells(3).Value.ToString
                    RecalcCapacityTitle = ActualCapacityTitle & " (kW)"
                    ' The panel value carries the same bracketed note as the text line. The kW
                    ' unit moves into RecalcCapacityTitle instead of following the number.
                    RecalcCapacityValue = CAPACITA_RECALC & " ("
                    If safetyFactor = 0 Then
                        RecalcCapacityValue &= "ReCalc"
                    Else
                        RecalcCapacityValue &= "SF: " & (safetyFactor * 100).ToString("#,##0.##") & "%"
                    End If
                    RecalcCapacityValue &= ")"
                Else
                    ' Assigns rather than appends, so this line starts the sheet. Capacity
                    ' comes from grid column 3.
                    TextBox1.Text = Price_Data & GetSpace(LUNG_MASSIMA - Len(Price_Data)) & vbTab & gridUnitBrine.SelectedRows(0).Cells(3).Value.ToString & vbTab & "kW" & vbCrLf
                    CapacityTitle = Price_Data & " (kW)"
                    ' In a plain print RecalcCapacityTitle and RecalcCapacityValue stay empty, so
                    ' the second capacity row on the brine panel is blank.
                    CapacityValue = gridUnitBrine.SelectedRows(0).Cells(3).Value.ToString
                End If

                ' Column names get a "6" suffix when code character 14 is "6", and a "Y"
                ' suffix when character 17 is "Y", in that order. For example, "ARIA" becomes
                ' "ARIA6Y" and "FRECCIA" becomes "FRECCIA6Y".
                If Mid(CODICE_BATTERIA, 14, 1) = "6" Then
                    FAN_DATA = FAN_DATA & "6"
                    ARROW_DATA = ARROW_DATA & "6"
                End If
                If Mid(CODICE_BATTERIA, 17, 1) = "Y" Then
                    FAN_DATA = FAN_DATA & "Y"
                    ARROW_DATA = ARROW_DATA & "Y"
                End If

                Base_Data = Translate("AIR", printLang)
                Qta_Dati = Translate("Flow", printLang)
                Lung_Dati = Translate("Temp.IN", printLang)
                Altezza_Dati = Translate("Temp.OUT", printLang)
                ' Altitude holds the translated "Air Throw" caption. It fills the panel's altitude
                ' row, and the value beside it is the throw in metres from get_arrow_value, not an
                ' altitude.
                Dim Altitude As String = Translate("Air Throw", printLang)
                ' Air flow is get_air_value for the suffixed column times
                ' BrineUnit_AirFlowRateSupplyCorrection, printed unrounded. For example, 5000 ×
                ' 1.1 prints 5500. Both calls run again for AirFlowValue below, so the panel shows
                ' the same product as the text.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & vbCrLf & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & get_air_value(FAN_DATA, coil) * BrineUnit_AirFlowRateSupplyCorrection(coil) & vbTab & "m³/h" & vbCrLf
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    ' Brine coolers print inlet and outlet air: the inlet exactly as typed in
                    ' cmbTempIn and the outlet REcalcAirTOut rounded to one decimal. For example,
                    ' 20 and 14.37 give "20/14.4".
                    TextBox1.Text = TextBox1.Text & DataAriaTIn & "/" & DataAriaTOut & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & cmbTempIn.Text & "/" & Math.Round(REcalcAirTOut, 1).ToString & vbTab & "°C" & vbCrLf
                    ' Relative humidity in and out are each rounded to one decimal and joined with
                    ' "/". Only brine coolers print this line, so RHTitle stays blank for unit
                    ' coolers.
                    TextBox1.Text = TextBox1.Text & DataAriaRH & GetSpace(LUNG_MASSIMA - Len(DataAriaRH)) & vbTab & Math.Round(_UMIDITA2IN, 1) & "/" & Math.Round(_UMIDITA2OUT, 1) & vbTab & "%" & vbCrLf
                    RHTitle = DataAriaRH & " (%)"
                    RHValue = Math.Round(_UMIDITA2IN, 1) & "/" & Math.Round(_UMIDITA2OUT, 1)
                Else
                    ' Unit coolers print only the inlet air temperature, taken as typed from
                    ' cmbTempIn with no parsing or rounding.
                    TextBox1.Text = TextBox1.Text & Lung_Dati & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & cmbTempIn.Text & vbTab & "°C" & vbCrLf
                End If

                ' The throw value comes from get_arrow_value with the suffixed ARROW_DATA column,
                ' so code characters 14 and 17 decide which throw figure is printed.
                TextBox1.Text = TextBox1.Text & Altitude & GetSpace(LUNG_MASSIMA - Len(Altitude)) & vbTab & get_arrow_value(ARROW_DATA, coil) & vbTab & "m" & vbCrLf
                AirTitle = Base_Data
                AirFlowTitle = Qta_Dati & " (m³/h)"
                ' Assigning the Double product to the String variable converts it with the current
                ' culture. This is the same conversion that was used when the product was
                ' concatenated into TextBox1.
                AirFlowValue = get_air_value(FAN_DATA, coil) * BrineUnit_AirFlowRateSupplyCorrection(coil)
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    AirTempTitle = DataAriaTIn & "/" & DataAriaTOut & " (°C)"
                    ' The panel value repeats the text box: the typed inlet temperature and the
                    ' outlet rounded to one decimal.
                    AirTempValue = cmbTempIn.Text & "/" & Math.Round(REcalcAirTOut, 1).ToString
                Else
                    AirTempTitle = Lung_Dati & " (°C)"
                    AirTempValue = cmbTempIn.Text
                End If

                AltitudeTitle = Altitude & " (m)"
                AltitudeValue = get_arrow_value(ARROW_DATA, coil)

                Base_Data = Translate("FLUID", printLang)
                Qta_Dati = Translate("Temp.Evap.", printLang)
                ' The " (dew)" suffix is added to the evaporating-temperature caption. Only unit
                ' coolers print that caption.
                Qta_Dati = Qta_Dati & " (dew)"

                ' The fluid line has only the caption and the fluid chosen in cmbType, so it
                ' carries no unit column.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & cmbType.Text & vbCrLf
                FluidTitle = Base_Data
                FluidValue = cmbType.Text
                ' TempEvap() is called for both types, but its result is printed and shown only
                ' for unit coolers, in the Else part below.
                Dim OnlyTEv As Double = TempEvap()

                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    ' Brine coolers print the fluid inlet as typed and the outlet from txtTempOut
                    ' rounded to one decimal. CDbl parses txtTempOut with the current culture and
                    ' throws on text that is not a number, which ends the print in the Catch.
                    TextBox1.Text = TextBox1.Text & DataAriaTIn & "/" & DataAriaTOut & GetSpace(4) & vbTab & txtTemp.Text & "/" & CStr(Math.Round(CDbl(txtTempOut.Text), 1)) & vbTab & "°C" & vbCrLf
                    FluidTempTitle = DataAriaTIn & "/" & DataAriaTOut & " (°C)"
                    FluidTempValue = txtTemp.Text & "/" & CStr(Math.Round(CDbl(txtTempOut.Text), 1))
                    ' The pressure drop is rounded to whole kPa, with PERDITA_DI_CARICO_SIGN
                    ' placed right after the number. Flow and velocity are rounded to two
                    ' decimals, so 0.456 l/s prints as 0.46.
                    TextBox1.Text = TextBox1.Text & PriceRefrigerant & PriceRefrigerantCirc & GetSpace(LUNG_MASSIMA - Len(PriceRefrigerant & PriceRefrigerantCirc)) & vbTab & Math.Round(PERDITA_DI_CARICO, 0) & PERDITA_DI_CARICO_SIGN & vbTab & "kPa" & vbCrLf &
                                      DataAriaFlow & GetSpace(LUNG_MASSIMA - Len(DataAriaFlow)) & vbTab & Math.Round(PORTATA_FLUIDO, 2) & vbTab & "l/s" & vbCrLf &
                                      DataAriaVelocity & GetSpace(LUNG_MASSIMA - Len(DataAriaVelocity)) & vbTab & Math.Round(VELOCITA_FLUIDO, 2) & vbTab & "m/s" & vbCrLf
                    ' The circuit count stays in the pressure-drop title, so the panel shows, for
                    ' example, "Pressure drop(CC4) (kPa)".
                    PressureDropTitle = PriceRefrigerant & PriceRefrigerantCirc & " (kPa)"
                    PressureDropValue = Math.Round(PERDITA_DI_CARICO, 0) & PERDITA_DI_CARICO_SIGN
                    FluidFlowTitle = DataAriaFlow & " (l/s)"
                    FluidFlowValue = Math.Round(PORTATA_FLUIDO, 2)
                    FluidVelocityTitle = DataAriaVelocity & " (m/s)"
                    FluidVelocityValue = Math.Round(VELOCITA_FLUIDO, 2)
                Else
                    ' Unit coolers print the evaporating temperature from TempEvap() unrounded and
                    ' get no pressure-drop, flow or velocity lines.
                    TextBox1.Text = TextBox1.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & OnlyTEv & vbTab & "°C" & vbCrLf
                    FluidTempTitle = Qta_Dati & " (°C)"
                    FluidTempValue = OnlyTEv
                End If

                Base_Data = Translate("FANS", printLang)
                Qta_Dati = Translate("Nr.", printLang)
                Lung_Dati = Translate("Diameter", printLang)
                Altezza_Dati = Translate("RPM", printLang)
                Dim Supply_Data As String = Translate("Supply line", printLang)
                Dim Current_Data As String = Translate("Current", printLang)
                Dim Capacity_Data As String = Translate("Capacity|Assorbimento", printLang)
                ' The speed, current, power and noise columns only get the "Y" suffix. The "6"
                ' suffix applies only to air and throw.
                If Mid(CODICE_BATTERIA, 17, 1) = "Y" Then
                    SPEED_DATA = SPEED_DATA & "Y"
                    BATTERIA_ASSORBIMENTO = BATTERIA_ASSORBIMENTO & "Y"
                    POTENZA_ASSORBITA = POTENZA_ASSORBITA & "Y"
                    FREQ = FREQ & "Y"
                End If
                ' The four fan fields are read through the suffixed names. A code with "Y" at
                ' character 17 reads SPEEDY, ASS_AY and ASS_WY instead of SPEED, ASS_A and ASS_W.
                Dim DATO_VENTOLA As String = Xca(SPEED_DATA)
                Dim DATO_ALIMENTAZIONE As String = Xca("ALIM") & "  V/P/Hz"
                ' The per-fan current is rounded to two decimals before it becomes text, so 1.236
                ' gives 1.24.
                Dim DATO_AMPERAGGIO As String = Math.Round(Xca(BATTERIA_ASSORBIMENTO), 2)
                Dim DATO_WATTAGGIO As String = Xca(POTENZA_ASSORBITA)
                ' The fan count MOTORI is printed on its own line and again as the multiplier on
                ' the current and power lines. For example, 4 fans at 1.24 A print "4x1.24". Power
                ' is given in W in this branch.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & vbCrLf & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & Xca("MOTORI") & vbCrLf &
                                                              Lung_Dati & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & Xca("VENTOLA") & vbTab & "mm" & vbCrLf &
                                                              Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & DATO_VENTOLA & vbTab & "min^-1" & vbCrLf &
                                                              Supply_Data & GetSpace(LUNG_MASSIMA - Len(Supply_Data)) & vbTab & DATO_ALIMENTAZIONE & vbTab & vbCrLf &
                                                              Current_Data & GetSpace(LUNG_MASSIMA - Len(Current_Data)) & vbTab & Xca("MOTORI") & "x" & DATO_AMPERAGGIO & vbTab & "A" & vbCrLf &
                                                              Capacity_Data & GetSpace(LUNG_MASSIMA - Len(Capacity_Data)) & vbTab & Xca("MOTORI") & "x" & DATO_WATTAGGIO & vbTab & "W" & vbCrLf

                FansTitle = Base_Data
                FansNrTitle = Qta_Dati
                ' The panel keeps the per-fan figures in the same "count x value" form as the
                ' text. No total current or power is computed in this branch.
                FansNrValue = Xca("MOTORI")
                DiameterTitle = Lung_Dati & " (mm)"
                DiameterValue = Xca("VENTOLA")
                RPMTitle = Altezza_Dati & " (min^-1)"
                RPMValue = DATO_VENTOLA
                SupplyLineTitle = Supply_Data & " (V/P/Hz)"
                ' Removes the unit suffix together with the character before it.
                ' DATO_ALIMENTAZIONE has two spaces before "V/P/Hz", so "400/3/50  V/P/Hz"
                ' becomes "400/3/50 " with one space left.
                SupplyLineValue = DATO_ALIMENTAZIONE.Remove(DATO_ALIMENTAZIONE.IndexOf("V/P/Hz") - 1)
                CurrentTitle = Current_Data & " (A)"
                CurrentValue = Xca("MOTORI") & "x" & DATO_AMPERAGGIO
                FansCapacityTitle = Capacity_Data & " (W)"
                FansCapacityValue = Xca("MOTORI") & "x" & DATO_WATTAGGIO

                Base_Data = Translate("NOISE", printLang)
                Qta_Dati = Translate("Pressure level", printLang)
                ' Grid column 7 supplies the sound pressure level. It is printed as text with no
                ' rounding.
                Lung_Dati = gridUnitBrine.SelectedRows(0).Cells(7).Value.ToString
                Altezza_Dati = Translate("Distance", printLang)
                ' Brine coolers and unit coolers always state the noise at 5 m.
                Dim DistanceText As String = "5"

                ' Unlike the dry and condenser print, this noise block has no sound-power line and
                ' no reflection count after the distance.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & vbCrLf & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & Lung_Dati & vbTab & "dB(A)" & vbCrLf &
                                            Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & DistanceText & vbTab & "m" & vbCrLf
                NoiseTitle = Base_Data
                PressureLevelTitle = Qta_Dati & " (dB(A))"
                PressureLevelValue = Lung_Dati
                DistanceTitle = Altezza_Dati & " (m)"
                DistanceValue = DistanceText

                Base_Data = Translate("EXCHANGER", printLang)
                Qta_Dati = Translate("FINS", printLang)
                Lung_Dati = Translate("Fins material", printLang)
                Altezza_Dati = Translate("Fin pitch", printLang)
                ' Price_Data now holds the "Surface" caption for the exchanger block. Its capacity
                ' caption is no longer needed here.
                Price_Data = Translate("Surface", printLang)
                Dim Headers As String = Translate("TUBES", printLang)
                Dim Modello As String = Translate("Material", printLang)
                Dim PriceVolume As String = Translate("Volume", printLang)
                ' PriceBattery is the headers caption. It switches to the opposite-sides wording
                ' under the rule just below.
                Dim PriceBattery As String

                ' Headers are labelled as being on opposite sides only after a recalculation,
                ' and only when half of TT_PACCO × RANGHI_PACCO is below N_CIRCUITI. For
                ' example, 12 × 4 / 2 = 24 is below 30 circuits, so the label is used. "/" is
                ' floating division, so 5 × 3 / 2 compares 7.5, not 7.
                If TIPO_STAMPA = "RECALC" And TT_PACCO * RANGHI_PACCO / 2 < N_CIRCUITI Then
                    PriceBattery = Translate("HEADERS - ON OPPOSITE SIDES", printLang)
                Else
                    PriceBattery = Translate("HEADERS", printLang)
                End If

                Dim BatteriaIn, BatteriaOut, BatteriaInStandard, BatteriaOutRecommended As String
                ' Code character 2 "B" uses one "IN/OUT" caption for both connections. It shows
                ' the standard header size from coil.COLL_W and the recommended size derived from
                ' CODICE_RECALC. Every other code prints coil.COLL_IN and coil.COLL_OUT as
                ' separate IN and OUT values.
                If Mid(CODICE_BATTERIA, 2, 1) = "B" Then
                    BatteriaIn = Translate("IN/OUT", printLang)
                    BatteriaOut = Translate("IN/OUT", printLang)
                    ' The doubled quote inside the literal is a single inch mark followed by a
                    ' space. A COLL_W of 2 therefore prints as 2, the inch mark, a space and the
                    ' translated "Standard".
                    BatteriaInStandard = coil.COLL_W & """ " & Translate("Standard", printLang)
                    BatteriaOutRecommended = GetHeaderDiameterFromREcalcCode(CODICE_RECALC) & " " & Translate("Recommended", printLang)
                Else
                    BatteriaIn = Translate("IN", printLang)
                    BatteriaOut = Translate("OUT", printLang)
                    BatteriaInStandard = coil.COLL_IN
                    BatteriaOutRecommended = coil.COLL_OUT
                End If
                ElectricDefrost = Translate("Electric Defrost", printLang)
                Dim DATO_BATTERIA_STRING As String
                ' Fin pitch in mm comes from coil character 4. "H" gives 4.5 for coils
                ' starting with "D" and 4 otherwise. An unknown letter leaves FinsPitch
                ' Nothing, which prints as blank.
                DATO_BATTERIA_STRING = Mid(coil.BATTERIA, 4, 1)
                If DATO_BATTERIA_STRING = "S" Then
                    FinsPitch = "3"
                ElseIf DATO_BATTERIA_STRING = "H" Then
                    ' Coil character 1 matters only for the "H" pitch. Each other letter maps to
                    ' one pitch whatever the series.
                    If Strings.Left(coil.BATTERIA, 1) = "D" Then
                        FinsPitch = "4.5"
                    Else
                        FinsPitch = "4"
                    End If
                ElseIf DATO_BATTERIA_STRING = "M" Then
                    FinsPitch = "6"
                ElseIf DATO_BATTERIA_STRING = "L" Then
                    FinsPitch = "8"
                ElseIf DATO_BATTERIA_STRING = "V" Then
                    FinsPitch = "10"
                ElseIf DATO_BATTERIA_STRING = "I" Then
                    FinsPitch = "12"
                End If

                Dim ML As String
                Dim MateriaHeaders As String
                ' Without a tube material on the coil, both tubes and headers default to "CU".
                ' Headers always use the tube material in this branch.
                If coil.MATERIALE_TUBI IsNot Nothing Then
                    ML = coil.MATERIALE_TUBI
                    MateriaHeaders = coil.MATERIALE_TUBI
                Else
                    ML = "CU"
                    MateriaHeaders = "CU"
                End If

                ' The volume comes from get_volume with the coil code and the VOLUME field of the
                ' open reader. It is printed in dm³ without rounding.
                VolumeValue = get_volume(CODICE_BATTERIA, Xca("VOLUME"))
                ' The electric defrost power is ASS_TOT_W in kW, rounded to 1 decimal. For
                ' example, 2370 W gives 2.4 kW. Fin material is always printed as "AL".
                TextBox6.Text = ElectricDefrost & GetSpace(LUNG_MASSIMA - Len(ElectricDefrost)) & vbTab & Math.Round(Xca("ASS_TOT_W") / 1000, 1) & vbTab & "kW" & vbCrLf &
                    vbCrLf &
                    Base_Data & vbCrLf &
                    Qta_Dati & vbCrLf &
                    Lung_Dati & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & "AL" & vbCrLf &
                    Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & FinsPitch & vbTab & "mm" & vbCrLf &
                    Price_Data & GetSpace(LUNG_MASSIMA - Len(Price_Data)) & vbTab & coil.SUP & vbTab & "m²" & vbCrLf &
                    Headers & vbCrLf &
                    Modello & GetSpace(LUNG_MASSIMA - Len(Modello)) & vbTab & ML & vbCrLf &
                    PriceVolume & GetSpace(LUNG_MASSIMA - Len(PriceVolume)) & vbTab & VolumeValue & vbTab & "dm³" & vbCrLf &
                    PriceBattery & vbCrLf &
                    Modello & GetSpace(LUNG_MASSIMA - Len(Modello)) & vbTab & MateriaHeaders & vbCrLf

                ' The electric-defrost value is computed again from ASS_TOT_W for the panel, so it
                ' matches the rounded kW figure on the first line of TextBox6.
                ElectricDefrostTitle = ElectricDefrost & " (kW)"
                ElectricDefrostValue = Math.Round(Xca("ASS_TOT_W") / 1000, 1)
                ' After Close no field of this row can be read. Everything below comes from coil,
                ' the grid and form fields, so any new Xca read has to be placed before this call.
                Xca.Close()
                ExchangerTitle = Base_Data
                FinsTitle = Qta_Dati
                FinsMaterialTitle = Lung_Dati
                ' Fin material is a fixed "AL" in this branch, while the dry and condenser branch
                ' takes it from cmdFinsMat.
                FinsMaterialValue = "AL"
                FinsPitchTitle = Altezza_Dati & " (mm)"
                FinsPitchValue = FinsPitch
                SurfaceTitle = Price_Data & " (m²)"
                ' coil.SUP is shown as stored, with no rounding, both in the text box and on the
                ' panel.
                SurfaceValue = coil.SUP
                TubesTitle = Headers
                TubesMaterialTitle = Modello
                TubesMaterialValue = ML
                VolumeTitle = PriceVolume & " (dm³)"
                VolumeText = VolumeValue
                HeadersTitle = PriceBattery
                HeadersMaterialTitle = Modello
                HeadersMaterialValue = MateriaHeaders

                ' When code character 6 is "2" or "3", unit coolers show connections in mm and
                ' the others use the inch mark. The unit mark is only added when code
                ' character 2 is neither "B" nor "N". The IN line gets one extra space to line
                ' up with the OUT line.
                If Mid(CODICE_BATTERIA, 6, 1) = "2" Or Mid(CODICE_BATTERIA, 6, 1) = "3" Then
                    ' The four-quote literal is a one-character string holding the inch mark. Unit
                    ' coolers replace it with "mm".
                    Dim TMP_UNIT As String = """"
                    If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                        TMP_UNIT = "mm"
                    End If
                    TextBox6.Text = TextBox6.Text & BatteriaIn & GetSpace(LUNG_MASSIMA - Len(BatteriaIn) + 1) & vbTab & BatteriaInStandard & vbTab
                    If Mid(CODICE_BATTERIA, 2, 1) <> "B" And Mid(CODICE_BATTERIA, 2, 1) <> "N" Then
                        TextBox6.Text &= TMP_UNIT
                    End If

                    TextBox6.Text = TextBox6.Text & vbCrLf & BatteriaOut & GetSpace(LUNG_MASSIMA - Len(BatteriaOut)) & vbTab & BatteriaOutRecommended & vbTab
                    If Mid(CODICE_BATTERIA, 2, 1) <> "B" And Mid(CODICE_BATTERIA, 2, 1) <> "N" Then
                        TextBox6.Text &= TMP_UNIT
                    End If
                    TextBox6.Text &= vbCrLf
                    ' In this case the panel captions always carry TMP_UNIT in brackets. This
                    ' includes codes with "B" or "N" at character 2, whose text-box lines have no
                    ' unit mark.
                    InTitle = BatteriaIn & " (" & TMP_UNIT & ")"
                    OutTitle = BatteriaOut & " (" & TMP_UNIT & ")"
                    InValue = BatteriaInStandard
                    OutValue = BatteriaOutRecommended
                ElseIf Mid(CODICE_BATTERIA, 2, 1) = "B" Or Mid(CODICE_BATTERIA, 2, 1) = "N" Then
                    ' For "B" and "N" codes outside the "2"/"3" case, two apostrophes are appended
                    ' to each value as the inch mark, so "2" becomes "2''". The captions then
                    ' carry no unit.
                    BatteriaInStandard &= "''"
                    BatteriaOutRecommended &= "''"
                    TextBox6.Text = TextBox6.Text & BatteriaIn & GetSpace(LUNG_MASSIMA - Len(BatteriaIn) + 1) & vbTab & BatteriaInStandard & vbCrLf &
                                                    BatteriaOut & GetSpace(LUNG_MASSIMA - Len(BatteriaOut)) & vbTab & BatteriaOutRecommended & vbCrLf
                    InTitle = BatteriaIn
                    OutTitle = BatteriaOut
                    InValue = BatteriaInStandard
                    OutValue = BatteriaOutRecommended
                Else
                    ' All remaining codes print both connections with "mm" after the value and in
                    ' the caption.
                    TextBox6.Text = TextBox6.Text & BatteriaIn & GetSpace(LUNG_MASSIMA - Len(BatteriaIn) + 1) & vbTab & BatteriaInStandard & vbTab & "mm" & vbCrLf &
                                                    BatteriaOut & GetSpace(LUNG_MASSIMA - Len(BatteriaOut)) & vbTab & BatteriaOutRecommended & vbTab & "mm" & vbCrLf
                    InTitle = BatteriaIn & " (mm)"
                    OutTitle = BatteriaOut & " (mm)"
                    InValue = BatteriaInStandard
                    OutValue = BatteriaOutRecommended
                End If

                ' Weight is the sum of the coil, motor and heater lookups. All three are
                ' always added.
                Dim PESO As Long
                ' Each weight part comes from CERCA_DATI with the form, the coil code, a column
                ' name and Obsoleti(). Its text goes through RICAVA_VALORE before it is added. If
                ' RICAVA_VALORE returns a fractional number, storing it in the Long PESO rounds
                ' each partial sum to a whole number.
                Dim QUERY_PESO As String = FunzioniUnitSelection.CERCA_DATI(Me, CODICE_BATTERIA, "PESO_BATTERIA", Obsoleti())
                PESO = RICAVA_VALORE(QUERY_PESO)

                QUERY_PESO = FunzioniUnitSelection.CERCA_DATI(Me, CODICE_BATTERIA, "PESO_MOTORI", Obsoleti())
                PESO += RICAVA_VALORE(QUERY_PESO)

                QUERY_PESO = FunzioniUnitSelection.CERCA_DATI(Me, CODICE_BATTERIA, "PESO_RESISTENZE", Obsoleti())
                PESO += RICAVA_VALORE(QUERY_PESO)

                Base_Data = Translate("Weight", printLang)
                Qta_Dati = Translate("Pricelist", printLang)
                ' The translated keys end with "(", and the code closes them with a letter and
                ' ")", for example "Length(" plus "A)". The panel titles then add " (mm)".
                Lung_Dati = Translate("Length(", printLang)
                Altezza_Dati = Translate("Width(", printLang)
                Dim AltezzaTitle As String = Translate("Height(", printLang)
                Dim Grata As String = Translate("Fixing brackets(", printLang)
                Dim ElectricDefrostPlus As String = Translate("With Elect.Defrost", printLang)
                Dim ElectricDefrostMinus As String = Translate("Without Elect.Defrost", printLang)
                Dim WarmMorePlus As String = Translate("Stronger Defrost", printLang)
                Dim IsoplusPlus As String = Translate("Insulated Drip Tray", printLang)
                Dim AroundPlus As String = Translate("Defrost around the fans", printLang)
                Dim CataphoresisPlus As String = Translate("Cataphoresis treatment", printLang)
                Dim ALUPAINTPlus As String = Translate("ALUPaint", printLang)
                Dim Casing304Plus As String = Translate("Casing Inox 304", printLang)
                Dim Casing316Plus As String = Translate("Casing Inox 316L", printLang)
                Dim ECPlus As String = Translate("EC fan", printLang)
                Dim WaterDefrostPlus As String = Translate("Water defrost", printLang)
                Dim HotGasDefrostPlus As String = Translate("Hot gas defrost", printLang)

                ' Codes starting with "D" or "S" label the width "B" and the brackets "E"
                ' instead of "F" and "C".
                If Strings.Left(CODICE_BATTERIA, 1) = "D" Or Strings.Left(CODICE_BATTERIA, 1) = "S" Then
                    PORTA_COSTANTE = "B"
                    LUNG_COSTANTE = "E"
                End If

                ' Two is subtracted from the padding because a letter and ")" are added after
                ' each label.
                TextBox5.Text = Lung_Dati & "A)" & GetSpace(LUNG_MASSIMA - (Len(Lung_Dati) + 2)) & vbTab & L & vbTab & "mm" & vbCrLf &
                                Altezza_Dati & PORTA_COSTANTE & ")" & GetSpace(LUNG_MASSIMA - (Len(Altezza_Dati) + 2)) & vbTab & B & vbTab & "mm" & vbCrLf &
                                AltezzaTitle & "H)" & GetSpace(LUNG_MASSIMA - (Len(AltezzaTitle) + 2)) & vbTab & H & vbTab & "mm" & vbCrLf &
                                Grata & LUNG_COSTANTE & ")" & GetSpace(LUNG_MASSIMA - (Len(Grata) + 2)) & vbTab & C & vbTab & "mm" & vbCrLf &
                                Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & PESO & vbTab & "kg" & vbCrLf

                ' The panel titles repeat the letter labels of the text box, including the "B"/"E"
                ' letters used for codes starting with "D" or "S".
                LengthTitle = Lung_Dati & "A) (mm)"
                WidthTitle = Altezza_Dati & PORTA_COSTANTE & ") (mm)"
                HeightTitle = AltezzaTitle & "H) (mm)"
                FeetDistanceTitle = Grata & LUNG_COSTANTE & ") (mm)"
                WeightTitle = Base_Data & " (kg)"
                ' Fix drops the fraction, so 1234.7 shows as 1234 on the panel. The text box
                ' prints L as it stands.
                LengthValue = CStr(Fix(L))
                WidthValue = CStr(Fix(B))
                HeightValue = CStr(Fix(H))
                FeetDistanceValue = CStr(Fix(C))
                ' PESO is already a whole number, so it needs no Fix step like the dimensions
                ' above.
                WeightValue = PESO

                ' Grid columns 8 and 9 hold the list prices with and without electric defrost.
                TextBox4.Text = Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & gridUnitBrine.SelectedRows(0).Cells(8).Value.ToString & vbTab & "Euro/pz - " & ElectricDefrostPlus & vbCrLf
                ' Both list prices are printed as they appear in the grid, without ManagePrice.
                ' Only the surcharges below go through ManagePrice.
                TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & gridUnitBrine.SelectedRows(0).Cells(9).Value.ToString & vbTab & "Euro/pz - " & ElectricDefrostMinus & vbCrLf

                ' tmp is reused for option prices. The grid code it held is no longer needed
                ' here. Each price goes through ManagePrice before it is printed.
                If chkStrongDefrost.Checked Then
                    ' Each option line starts with "+ " to mark it as a surcharge on the list
                    ' prices above. Several options can be checked at once, and each adds its own
                    ' line.
                    tmp = coil.CU_SBRI_SI_Plus
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & WarmMorePlus & vbCrLf
                End If
                If chkDefrostAroundTheFan.Checked Then
                    tmp = coil.CU_SBRI_GRI
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & AroundPlus & vbCrLf
                End If
                If chkOptDouble.Checked Then
                    tmp = coil.CU_VASC
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & IsoplusPlus & vbCrLf
                End If
                If chkCataphoresisTreatment.Checked Then
                    ' The cataphoresis surcharge is computed by CataphoresisPrice from the coil
                    ' surface coil.SUP.
                    tmp = CataphoresisPrice(coil.SUP)
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & CataphoresisPlus & vbCrLf
                End If
                If chkAluPaint.Checked Then
                    ' The price is 1.03 plus the fixed part plus surface × coefficient,
                    ' rounded to a whole number. For example, 1.03 + 20 + 10 × 3 = 51.03 gives
                    ' 51.
                    tmp = Math.Round(1.03 + (aluPaintPriceFixed + coil.SUP * aluPaintPriceCoeff), 0)
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & ALUPAINTPlus & vbCrLf
                End If
                If chkEC.Checked Then
                    ' The EC fan surcharge is EC_COST minus the 50/60 Hz price difference,
                    ' rounded to a whole number.
                    tmp = Math.Round(coil.EC_COST - BrineUnit_Price5060Hz_Difference(coil), 0)
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ "
                    TextBox4.Text &= tmp
                    TextBox4.Text &= vbTab & "Euro/pz - " & ECPlus & vbCrLf
                End If
                If chkCasingINOX304.Checked Then
                    tmp = casing304
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & Casing304Plus & vbCrLf
                End If
                ' The 304 and 316L casings are tested separately, so with both boxes ticked both
                ' surcharges are listed. casing304 and casing316 were both passed to CERCA_DIM at
                ' the start of this branch.
                If chkCasingINOX316L.Checked Then
                    tmp = casing316
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & Casing316Plus & vbCrLf
                End If
                If chkWaterDefrost.Checked Then
                    ' Water_Defrost and Hot_Gas_Defrost were passed to CERCA_SPECIAL, together
                    ' with the coil code, at the start of this branch.
                    tmp = Water_Defrost
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & WaterDefrostPlus & vbCrLf
                End If
                ' The hot gas line is the last price line here. This branch lists surcharges but
                ' never adds them into a total, unlike the dry and condenser branch.
                If chkHotGasDefrost.Checked Then
                    tmp = Hot_Gas_Defrost
                    ManagePrice(tmp)
                    TextBox4.Text = TextBox4.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & "+ " & tmp & vbTab & "Euro/pz - " & HotGasDefrostPlus & vbCrLf
                End If

                ' Each Copy replaces what is on the clipboard, so after these four calls only
                ' the TextBox6 text is left there. Changing the order changes which block the
                ' user can paste.
                TextBox1.SelectAll()
                TextBox1.Copy()

                TextBox5.SelectAll()
                TextBox5.Copy()

                TextBox4.SelectAll()
                TextBox4.Copy()

                TextBox6.SelectAll()
                TextBox6.Copy()

                ' Only BRINE and UNIT reach this point, so exactly one of the two panels below is
                ' built when no exception occurs.
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
                    ' The previous unit panel is removed before a new one is built. The new
                    ' panel covers the form below the header (its height is the form height
                    ' minus the header bottom).
                    RemoveUnitResult()

                    ' The size is copied from the whole form and then reduced by titleHeight. For
                    ' example, a form 800 high with the header at Y 40 and 60 high gives
                    ' titleHeight 100, so the panel is 700 high and placed at Y 100.
                    panelUnitResult = New Panel
                    Dim titleHeight As Integer = lblHeaderTitle.Height + lblHeaderTitle.Location.Y
                    panelUnitResult.Size = Me.Size
                    panelUnitResult.Height = panelUnitResult.Height - titleHeight
                    panelUnitResult.Location = New Point(0, titleHeight)

                    ' A new UnitResult is created on every print. Its text boxes get the four text
                    ' blocks, and its labels get the titles and values gathered above.
                    unitResult = New UnitResult
                    unitResult.txtLeft.Text = TextBox1.Text
                    ' txtRight1 gets the exchanger block, txtRight2 the dimensions and txtPrices
                    ' the price list. All four result panels use this same mapping.
                    unitResult.txtRight1.Text = TextBox6.Text
                    ' The frost text is added to the panel only after the boxes were copied,
                    ' so the clipboard never contains it.
                    If FrostText <> "" Then unitResult.txtLeft.Text &= vbCrLf & FrostText
                    unitResult.txtRight2.Text = TextBox5.Text
                    unitResult.txtPrices.Text = TextBox4.Text
                    ' priceText receives the text Label26 has at the moment of printing.
                    unitResult.priceText = Label26.Text
                    unitResult.lblFrostFactor.Text = FrostText
                    ' The DIMENSIONS caption is translated first and then upper-cased with the
                    ' current culture.
                    unitResult.lblDimensions.Text = Translate("DIMENSIONS", printLang).ToUpper()
                    unitResult.lblCondCapacity.Text = CapacityTitle
                    unitResult.lblCapacity.Text = CapacityValue
                    ' CapacityXTitle and CapacityXValue are set only in the dry and condenser
                    ' branch, so these two labels on the unit panel are always blank.
                    unitResult.lblCondCapacityX.Text = CapacityXTitle
                    unitResult.lblCapacityX.Text = CapacityXValue
                    unitResult.lblCondAir.Text = AirTitle
                    unitResult.lblCondFlow.Text = AirFlowTitle
                    unitResult.lblFlow.Text = AirFlowValue
                    unitResult.lblCondTempIn.Text = AirTempTitle
                    unitResult.lblTempIn.Text = AirTempValue
                    unitResult.lblCondAltitude.Text = AltitudeTitle
                    unitResult.lblAltitude.Text = AltitudeValue
                    unitResult.lblCondFluid.Text = FluidTitle
                    unitResult.lblFluid.Text = FluidValue
                    unitResult.lblCondTempCond.Text = FluidTempTitle
                    unitResult.lblTempCond.Text = FluidTempValue
                    unitResult.lblCondFans.Text = FansTitle
                    unitResult.lblCondNr.Text = FansNrTitle
                    unitResult.lblNr.Text = FansNrValue
                    unitResult.lblCondDiameter.Text = DiameterTitle
                    unitResult.lblDiameter.Text = DiameterValue
                    unitResult.lblCondRPM.Text = RPMTitle
                    unitResult.lblRPM.Text = RPMValue
                    unitResult.lblCondSupplyLine.Text = SupplyLineTitle
                    unitResult.lblSupplyLine.Text = SupplyLineValue
                    unitResult.lblCondCurrent.Text = CurrentTitle
                    unitResult.lblCurrent.Text = CurrentValue
                    unitResult.lblCondFansCapacity.Text = FansCapacityTitle
                    unitResult.lblFansCapacity.Text = FansCapacityValue
                    unitResult.lblCondNoise.Text = NoiseTitle
                    unitResult.lblCondPressureLevel.Text = PressureLevelTitle
                    unitResult.lblPressureLevel.Text = PressureLevelValue
                    unitResult.lblCondDistance.Text = DistanceTitle
                    unitResult.lblDistance.Text = DistanceValue
                    unitResult.lblCondExchanger.Text = ExchangerTitle
                    unitResult.lblCondFins.Text = FinsTitle
                    unitResult.lblCondFinsMaterial.Text = FinsMaterialTitle
                    unitResult.lblCondFinsPitch.Text = FinsPitchTitle
                    unitResult.lblCondSurface.Text = SurfaceTitle
                    unitResult.lblCondTubes.Text = TubesTitle
                    unitResult.lblCondMaterial.Text = TubesMaterialTitle
                    unitResult.lblCondVolume.Text = VolumeTitle
                    unitResult.lblCondHeaders.Text = HeadersTitle
                    unitResult.lblCondHeadersMaterial.Text = HeadersMaterialTitle
                    unitResult.lblCondIn.Text = InTitle
                    unitResult.lblCondOut.Text = OutTitle
                    unitResult.lblFinsMaterial.Text = FinsMaterialValue
                    unitResult.lblFinsPitch.Text = FinsPitchValue
                    unitResult.lblSurface.Text = SurfaceValue
                    unitResult.lblMaterial.Text = TubesMaterialValue
                    unitResult.lblVolume.Text = VolumeText
                    unitResult.lblHeadersMaterial.Text = HeadersMaterialValue
                    unitResult.lblIn.Text = InValue
                    unitResult.lblOut.Text = OutValue
                    unitResult.lblCondLength.Text = LengthTitle
                    unitResult.lblCondWidth.Text = WidthTitle
                    unitResult.lblCondHeight.Text = HeightTitle
                    unitResult.lblCondWeight.Text = WeightTitle
                    ' lblPrice gets the price block after PurgeStringPriceFromSpaces, while
                    ' txtPrices above keeps the padded text.
                    unitResult.lblPrice.Text = PurgeStringPriceFromSpaces(TextBox4.Text)
                    ' The two length labels are raised within UnitResult before their text is set,
                    ' so they sit above the other controls in its z-order.
                    unitResult.lblCondLength.BringToFront()
                    unitResult.lblLength.BringToFront()
                    unitResult.lblLength.Text = LengthValue
                    unitResult.lblWidth.Text = WidthValue
                    unitResult.lblHeight.Text = HeightValue
                    unitResult.lblWeight.Text = WeightValue
                    ' The electric-defrost and fixing-bracket rows are filled only on the unit and
                    ' brine panels. The dry and condenser panel code does not set them.
                    unitResult.lblCondElectricDefrost.Text = ElectricDefrostTitle
                    unitResult.lblElectricDefrost.Text = ElectricDefrostValue
                    unitResult.lblCondFeetDistance.Text = FeetDistanceTitle
                    unitResult.lblFeetDistance.Text = FeetDistanceValue

                    ' The same RenlaZoModPrint flag decides further down whether the warning goes
                    ' into the text box or into the label.
                    If regCtl.RenlaZoModPrint Then
                        unitResult.panModify.Visible = True
                        unitResult.panModify.BringToFront()
                    End If

                    ' The brine and unit panels build ourRif from CODICE_BELNOTOR rather than
                    ' COD_STAMPA_BATTERIA. COD_STAMPA_BATTERIA is passed separately on the next
                    ' line.
                    unitResult.ourRif = CODICE_BELNOTOR & Suffisso_Codice_Belnotor
                    unitResult.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

                    ' "/" gives a Double, which is rounded when it is converted to the Integer
                    ' coordinates of Point. For example, (1000 - 801) / 2 = 99.5 becomes 100.
                    unitResult.Location = New Point((panelUnitResult.Size.Width - unitResult.Size.Width) / 2,
                                                    (panelUnitResult.Size.Height - unitResult.Size.Height) / 2)
                    ' If the result control is larger than the panel, the centring offset is
                    ' negative and the control starts above or to the left of the panel's visible
                    ' area.
                    panelUnitResult.Controls.Add(unitResult)
                    ' The panel is added to the form and brought to the front, so it covers every
                    ' other form control except the two labels raised right after it.
                    Me.Controls.Add(panelUnitResult)
                    panelUnitResult.BringToFront()
                    ' Raised after the new panel is added, so these two labels stay above it.
                    lblHomeUnit.BringToFront()
                    lblHelpdesk.BringToFront()

                    ' The drawing name is the first coil letter, or a special prefix for the
                    ' series matched below, followed by coil character 9. For example, "D"
                    ' with character 6 "5" and character 9 "4" gives "\D54.wmf".
                    Dim fileName As String = Strings.Left(coil.BATTERIA, 1)
                    ' The prefix tests run in order, and the first match wins. A "D" coil whose
                    ' character 6 is "5" uses "D5", and any other "D" coil falls through to its
                    ' first letter.
                    If fileName = "D" And Mid(coil.BATTERIA, 6, 1) = "5" Then
                        BatteryPriceString = "D5"
                    ElseIf fileName = "C" And Mid(coil.BATTERIA, 6, 2) = "30" Then
                        BatteryPriceString = "C30-"
                    ElseIf fileName = "S" And Mid(coil.BATTERIA, 6, 2) = "25" Then
                        BatteryPriceString = "S25-"
                    ElseIf Strings.Left(coil.BATTERIA, 2) = "CC" And Mid(coil.BATTERIA, 6, 2) = "26" Then
                        BatteryPriceString = "C30-"
                    ElseIf (Strings.Left(coil.BATTERIA, 2) = "KC" Or Strings.Left(coil.BATTERIA, 2) = "KC") And Mid(coil.BATTERIA, 6, 2) = "35" Then
                        BatteryPriceString = "C30-"
                    ElseIf fileName = "S" And Mid(coil.BATTERIA, 6, 1) = "2" Then
                        BatteryPriceString = "S2"
                    ElseIf fileName = "F" Then
                        ' Among "F" and "B" coils, only those starting with "FF" or "BF" get their
                        ' own prefix. All others keep the single letter.
                        If Strings.Left(coil.BATTERIA, 2) = "FF" Then
                            BatteryPriceString = "FF1x"
                        Else
                            BatteryPriceString = fileName
                        End If
                    ElseIf fileName = "B" Then
                        If Strings.Left(coil.BATTERIA, 2) = "BF" Then
                            BatteryPriceString = "BF"
                        Else
                            BatteryPriceString = fileName
                        End If
                    Else
                        BatteryPriceString = fileName
                    End If
                    ' Character 9 is appended for every prefix. A code shorter than 9 characters
                    ' adds nothing, because Mid returns an empty string past the end.
                    BatteryPriceString &= Mid(coil.BATTERIA, 9, 1)
                    unitResult.file = "\" & BatteryPriceString & ".wmf"

                    ' resultText starts as Nothing on each print, so no warning from an earlier
                    ' panel carries over.
                    resultText = Nothing
                    ' The warning text is only set when lblNotReliable is showing. In
                    ' modify-print mode it goes into the editable text box, otherwise into the
                    ' label.
                    If lblNotReliable.Visible Then
                        resultText = lblNotReliable.Text
                    End If

                    If regCtl.RenlaZoModPrint Then
                        unitResult.lblContactTechOffice.Visible = False
                        ' Visibility follows whether any warning text was set. With none, both the
                        ' label and the text box end up hidden.
                        unitResult.txtContactTechOffice.Visible = (resultText IsNot Nothing)
                        unitResult.txtContactTechOffice.Text = resultText
                    Else
                        unitResult.txtContactTechOffice.Visible = False
                        unitResult.lblContactTechOffice.Visible = (resultText IsNot Nothing)
                        unitResult.lblContactTechOffice.Text = resultText
                    End If
                ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
                    ' The brine panel follows the same sequence as the unit panel:
                    ' RemoveBrineResult is called, then panelBrineResult is replaced with a new
                    ' panel of the same size and position.
                    RemoveBrineResult()

                    panelBrineResult = New Panel
                    Dim titleHeight As Integer = lblHeaderTitle.Height + lblHeaderTitle.Location.Y
                    panelBrineResult.Size = Me.Size
                    panelBrineResult.Height = panelBrineResult.Height - titleHeight
                    panelBrineResult.Location = New Point(0, titleHeight)

                    brineResult = New BrineResult
                    brineResult.txtLeft.Text = TextBox1.Text
                    brineResult.txtRight1.Text = TextBox6.Text
                    brineResult.txtRight2.Text = TextBox5.Text
                    brineResult.txtPrices.Text = TextBox4.Text
                    If FrostText <> "" Then brineResult.txtLeft.Text &= vbCrLf & FrostText
                    brineResult.priceText = Label26.Text
                    brineResult.lblDimensions.Text = Translate("DIMENSIONS", printLang).ToUpper()
                    brineResult.lblFrostFactor.Text = FrostText
                    brineResult.lblCondCapacity.Text = CapacityTitle
                    brineResult.lblCapacity.Text = CapacityValue
                    ' Only the brine panel has the second capacity row. RecalcCapacityTitle and
                    ' RecalcCapacityValue are blank here unless the print is "RECALC".
                    brineResult.lblCondCapacity2.Text = RecalcCapacityTitle
                    brineResult.lblCapacity2.Text = RecalcCapacityValue
                    brineResult.lblCondCapacityX.Text = CapacityXTitle
                    brineResult.lblCapacityX.Text = CapacityXValue
                    brineResult.lblCondAir.Text = AirTitle
                    brineResult.lblCondFlow.Text = AirFlowTitle
                    brineResult.lblFlow.Text = AirFlowValue
                    brineResult.lblCondTempIn.Text = AirTempTitle
                    brineResult.lblTempIn.Text = AirTempValue
                    ' RH and the three fluid rows below are set only on the brine panel. The unit
                    ' panel code does not fill them.
                    brineResult.lblCondRHIN.Text = RHTitle
                    brineResult.lblRHIN.Text = RHValue
                    brineResult.lblCondAltitude.Text = AltitudeTitle
                    brineResult.lblAltitude.Text = AltitudeValue
                    brineResult.lblCondFluid.Text = FluidTitle
                    brineResult.lblFluid.Text = FluidValue
                    brineResult.lblCondTempCond.Text = FluidTempTitle
                    brineResult.lblTempCond.Text = FluidTempValue
                    brineResult.lblCondPressureDrop.Text = PressureDropTitle
                    brineResult.lblPressureDrop.Text = PressureDropValue
                    brineResult.lblCondFluidFlow.Text = FluidFlowTitle
                    brineResult.lblFluidFlow.Text = FluidFlowValue
                    brineResult.lblCondFluidVelocity.Text = FluidVelocityTitle
                    brineResult.lblFluidVelocity.Text = FluidVelocityValue
                    brineResult.lblCondFans.Text = FansTitle
                    brineResult.lblCondNr.Text = FansNrTitle
                    brineResult.lblNr.Text = FansNrValue
                    brineResult.lblCondDiameter.Text = DiameterTitle
                    brineResult.lblDiameter.Text = DiameterValue
                    brineResult.lblCondRPM.Text = RPMTitle
                    brineResult.lblRPM.Text = RPMValue
                    brineResult.lblCondSupplyLine.Text = SupplyLineTitle
                    brineResult.lblSupplyLine.Text = SupplyLineValue
                    brineResult.lblCondCurrent.Text = CurrentTitle
                    brineResult.lblCurrent.Text = CurrentValue
                    brineResult.lblCondFansCapacity.Text = FansCapacityTitle
                    brineResult.lblFansCapacity.Text = FansCapacityValue
                    brineResult.lblCondNoise.Text = NoiseTitle
                    brineResult.lblCondPressureLevel.Text = PressureLevelTitle
                    brineResult.lblPressureLevel.Text = PressureLevelValue
                    brineResult.lblCondDistance.Text = DistanceTitle
                    brineResult.lblDistance.Text = DistanceValue
                    brineResult.lblCondExchanger.Text = ExchangerTitle
                    brineResult.lblCondFins.Text = FinsTitle
                    brineResult.lblCondFinsMaterial.Text = FinsMaterialTitle
                    brineResult.lblCondFinsPitch.Text = FinsPitchTitle
                    brineResult.lblCondSurface.Text = SurfaceTitle
                    brineResult.lblCondTubes.Text = TubesTitle
                    brineResult.lblCondMaterial.Text = TubesMaterialTitle
                    brineResult.lblCondVolume.Text = VolumeTitle
                    brineResult.lblCondHeaders.Text = HeadersTitle
                    brineResult.lblCondHeadersMaterial.Text = HeadersMaterialTitle
                    brineResult.lblCondIn.Text = InTitle
                    brineResult.lblCondOut.Text = OutTitle
                    brineResult.lblFinsMaterial.Text = FinsMaterialValue
                    brineResult.lblFinsPitch.Text = FinsPitchValue
                    brineResult.lblSurface.Text = SurfaceValue
                    brineResult.lblMaterial.Text = TubesMaterialValue
                    brineResult.lblVolume.Text = VolumeText
                    brineResult.lblHeadersMaterial.Text = HeadersMaterialValue
                    brineResult.lblIn.Text = InValue
                    brineResult.lblOut.Text = OutValue
                    brineResult.lblCondLength.Text = LengthTitle
                    brineResult.lblCondWidth.Text = WidthTitle
                    brineResult.lblCondHeight.Text = HeightTitle
                    brineResult.lblCondWeight.Text = WeightTitle
                    brineResult.lblPrice.Text = PurgeStringPriceFromSpaces(TextBox4.Text)
                    brineResult.lblCondLength.BringToFront()
                    brineResult.lblLength.BringToFront()
                    brineResult.lblLength.Text = LengthValue
                    brineResult.lblWidth.Text = WidthValue
                    brineResult.lblHeight.Text = HeightValue
                    brineResult.lblWeight.Text = WeightValue
                    brineResult.lblCondElectricDefrost.Text = ElectricDefrostTitle
                    brineResult.lblElectricDefrost.Text = ElectricDefrostValue
                    brineResult.lblCondFeetDistance.Text = FeetDistanceTitle
                    brineResult.lblFeetDistance.Text = FeetDistanceValue

                    If regCtl.RenlaZoModPrint Then
                        brineResult.panModify.Visible = True
                        brineResult.panModify.BringToFront()
                    End If

                    brineResult.ourRif = CODICE_BELNOTOR & Suffisso_Codice_Belnotor
                    brineResult.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

                    brineResult.Location = New Point((panelBrineResult.Size.Width - brineResult.Size.Width) / 2,
                                                     (panelBrineResult.Size.Height - brineResult.Size.Height) / 2)

                    panelBrineResult.Controls.Add(brineResult)
                    Me.Controls.Add(panelBrineResult)
                    panelBrineResult.BringToFront()
                    lblHomeUnit.BringToFront()
                    lblHelpdesk.BringToFront()

                    ' The brine drawing only recognises the "D5" and "F" special cases. Every
                    ' other coil uses its first letter plus character 9.
                    Dim fileName As String = Strings.Left(coil.BATTERIA, 1)
                    If fileName = "D" And Mid(coil.BATTERIA, 6, 1) = "5" Then
                        BatteryPriceString = "D5"
                    ElseIf fileName = "F" Then
                        If Strings.Left(coil.BATTERIA, 2) = "FF" Then
                            BatteryPriceString = "FF1x"
                        Else
                            BatteryPriceString = fileName
                        End If
                    Else
                        BatteryPriceString = fileName
                    End If
                    ' As for unit coolers, code character 9 closes the drawing name. For example,
                    ' "F" followed by "3" gives "\F3.wmf".
                    BatteryPriceString &= Mid(coil.BATTERIA, 9, 1)
                    brineResult.file = "\" & BatteryPriceString & ".wmf"

                    resultText = Nothing
                    If lblNotReliable.Visible Then
                        resultText = lblNotReliable.Text
                    End If
                    ' The fluid-velocity warning is added when velocity is above 2 m/s. It
                    ' goes on a new line after any not-reliable text and is translated with
                    ' countryLang, not printLang.
                    If VELOCITA_FLUIDO > 2 Then
                        ' The velocity warning is joined to any not-reliable text with a line
                        ' break. If there was no earlier text, it starts the text.
                        If resultText Is Nothing Then
                            resultText = ""
                        Else
                            resultText &= vbCrLf
                        End If
                        ' Both sentences are translated with countryLang, so the warning can be in
                        ' a different language from the printed sheet, which uses printLang.
                        resultText = resultText & Translate("Fluid velocity", countryLang) & " > 2 m/s. " & Translate("Please contact the technical department", countryLang)
                    End If

                    If regCtl.RenlaZoModPrint Then
                        brineResult.lblContactTechOffice.Visible = False
                        brineResult.txtContactTechOffice.Visible = (resultText IsNot Nothing)
                        brineResult.txtContactTechOffice.Text = resultText
                    Else
                        brineResult.txtContactTechOffice.Visible = False
                        brineResult.lblContactTechOffice.Visible = (resultText IsNot Nothing)
                        brineResult.lblContactTechOffice.Text = resultText
                    End If
                End If
            Else
                Dim Tempo As String = Mid(CODICE_BATTERIA, 12, 1)
                ' GetData takes code characters 4, 9 and 12 and the fifth character of the
                ' supply text. Substring(4, 1) throws on a supply text shorter than 5
                ' characters. The item read from cmbAuxSelectedFan uses the index of
                ' cmbSelectedUnit, so both lists must stay in the same order.
                Dim SelectedFan As Fan = FanFunctions.GetData(TIPO_DATO_DA_RICERCARE, Mid(CODICE_BATTERIA, 4, 1), Mid(CODICE_BATTERIA, 9, 1), cmbDryCondenser_Supply.Text.Substring(4, 1), Tempo, False, cmbAuxSelectedFan.Items(cmbSelectedUnit.SelectedIndex), cmbDryCondenser_Supply.Text)
                ' Stored before the Nothing check, so a failed lookup leaves
                ' selectedFanForPrint as Nothing when the exception is thrown.
                selectedFanForPrint = SelectedFan
                If SelectedFan Is Nothing Then
                    Throw New Exception("Invalid fan selected")
                End If
                ' Left(Len - 1), then Right 1, takes the second-to-last code character. For
                ' example, "CX12TH" gives "T".
                If Not CheckFanDryCondenser(Strings.Right(Strings.Left(CODICE_BATTERIA, Len(CODICE_BATTERIA) - 1), 1), SelectedFan) Then
                    Throw New Exception("Invalid fan type")
                End If

                ' Same reset as the brine and unit branch. SoundPowerTitle and SoundPowerValue
                ' are only used by the dry and condenser panels, so they are reset only here.
                CapacityTitle = ""
                RecalcCapacityTitle = ""
                AirTitle = ""
                AirFlowTitle = ""
                AirTempTitle = ""
                AltitudeTitle = ""
                FluidTitle = ""
                FluidTempTitle = ""
                PressureDropTitle = ""
                FluidFlowTitle = ""
                FluidVelocityTitle = ""
                FansTitle = ""
                FansNrTitle = ""
                DiameterTitle = ""
                RPMTitle = ""
                SupplyLineTitle = ""
                CurrentTitle = ""
                FansCapacityTitle = ""
                NoiseTitle = ""
                PressureLevelTitle = ""
                DistanceTitle = ""
                SoundPowerTitle = ""
                ExchangerTitle = ""
                FinsTitle = ""
                FinsMaterialTitle = ""
                FinsPitchTitle = ""
                SurfaceTitle = ""
                TubesTitle = ""
                TubesMaterialTitle = ""
                VolumeTitle = ""
                HeadersTitle = ""
                HeadersMaterialTitle = ""
                InTitle = ""
                OutTitle = ""
                LengthTitle = ""
                HeightTitle = ""
                WeightTitle = ""
                CapacityXTitle = ""
                WidthTitle = ""
                RHTitle = ""
                CapacityValue = ""
                RecalcCapacityValue = ""
                AirFlowValue = ""
                AirTempValue = ""
                AltitudeValue = ""
                FluidValue = ""
                FluidTempValue = ""
                PressureDropValue = ""
                FluidFlowValue = ""
                FluidVelocityValue = ""
                FansNrValue = ""
                DiameterValue = ""
                RPMValue = ""
                SupplyLineValue = ""
                CurrentValue = ""
                FansCapacityValue = ""
                PressureLevelValue = ""
                DistanceValue = ""
                SoundPowerValue = ""
                FinsMaterialValue = ""
                FinsPitchValue = ""
                SurfaceValue = ""
                TubesMaterialValue = ""
                VolumeText = ""
                HeadersMaterialValue = ""
                InValue = ""
                OutValue = ""
                LengthValue = ""
                HeightValue = ""
                WeightValue = ""
                CapacityXValue = ""
                WidthValue = ""
                RHValue = ""

                ' Only the RECALC line uses ActualCapacityTitle. The plain print below starts
                ' TextBox1 with the capacity caption instead.
                ActualCapacityTitle = Translate("Actual Capacity", printLang)

                If TIPO_STAMPA = "RECALC" Then
                    ' Here " SF: " has a leading space, so a safety factor of 0.125 prints "( SF:
                    ' 12.5%)". The brine and unit branch prints "(SF: 12.5%)".
                    TextBox1.Text += ActualCapacityTitle & GetSpace(4) & vbTab & CAPACITA_RECALC & vbTab & "kW" & " ("
                    If safetyFactor = 0 Then
                        TextBox1.Text &= "ReCalc"
                    Else
                        TextBox1.Text &= " SF: " & (safetyFactor * 100).ToString("#,##0.##") & "%"
                    End If
                    TextBox1.Text &= ")" & vbCrLf

                    ' In a RECALC print TextBox1 gets only the actual-capacity line. The per-unit
                    ' grid capacity appears only on the panel, through CapacityValue.
                    Dato_V = Translate("Capacity", printLang)
                    CapacityTitle = Dato_V & " (kW)"
                    ' The grid capacity (column 3) is a total for all units, so it is divided
                    ' by UnitsCount. For example, 90 kW over 3 units gives 30 kW.
                    CapacityValue = RICAVA_VALORE(gridCondersersDry.SelectedRows(0).Cells(3).Value) / UnitsCount
                    ' The recalculated value is printed unchanged, with no division by UnitsCount,
                    ' next to the per-unit grid capacity.
                    RecalcCapacityTitle = ActualCapacityTitle & " (kW)"
                    RecalcCapacityValue = CAPACITA_RECALC & " ("
                    If safetyFactor = 0 Then
                        RecalcCapacityValue &= "ReCalc"
                    Else
                        RecalcCapacityValue &= " SF: " & (safetyFactor * 100).ToString("#,##0.##") & "%"
                    End If
                    RecalcCapacityValue &= ")"
                Else
                    Dato_V = Translate("Capacity", printLang)
                    ' The plain print assigns TextBox1, so the per-unit capacity is its first
                    ' line. The quotient is not rounded, so 100 kW over 3 units prints
                    ' 33.3333333333333.
                    TextBox1.Text = Dato_V & GetSpace(LUNG_MASSIMA - Len(Dato_V)) & vbTab & (RICAVA_VALORE(gridCondersersDry.SelectedRows(0).Cells(3).Value) / UnitsCount) & vbTab & "kW" & vbCrLf

                    CapacityTitle = Dato_V & " (kW)"
                    CapacityValue = RICAVA_VALORE(gridCondersersDry.SelectedRows(0).Cells(3).Value) / UnitsCount
                End If
                Dim num As Double
                ' The "(xN)" line is only printed for more than one unit. After a
                ' recalculation the total is CAPACITA_RECALC × UnitsCount. Otherwise it is the
                ' grid value as it stands, which is already a total.
                If UnitsCount > 1 Then
                    If TIPO_STAMPA = "RECALC" Then
                        ' After a recalculation the total is CAPACITA_RECALC times the count. For
                        ' example, 28.5 × 3 = 85.5 kW.
                        num = CAPACITA_RECALC * UnitsCount
                    Else
                        ' CStr followed by CDbl parses the grid cell with the current culture,
                        ' while the per-unit lines above read the same cell through RICAVA_VALORE.
                        num = CDbl(CStr(gridCondersersDry.SelectedRows(0).Cells(3).Value))
                    End If

                    ' The "(xN)" text is part of the caption, so its length counts in the padding.
                    ' For example, 3 units give a caption ending in "(x3)".
                    TextBox1.Text = TextBox1.Text & Dato_V & "(x" & UnitsCount & ")" & GetSpace(LUNG_MASSIMA - Len(Dato_V & "(x" & UnitsCount & ")")) & vbTab & num & vbTab & "kW" & vbCrLf

                    ' CapacityXValue is the Double total converted to text, for example 85.5.
                    CapacityXTitle = Dato_V & "(x" & UnitsCount & ") (kW)"
                    CapacityXValue = num
                End If

                Base_Data = Translate("AIR", printLang)
                Qta_Dati = Translate("Flow", printLang)
                ' Price_Data holds the translated "Flow" label here. The recalculated fluid
                ' block below uses it for the l/s line.
                Price_Data = Qta_Dati
                Lung_Dati = Translate("Temp.IN", printLang)
                Altezza_Dati = Translate("Temp.OUT", printLang)
                Dim PressureDropText As String = Translate("Pressure drop", printLang)
                ' Here the altitude row shows txtASL under the "Altitude" caption. The brine and
                ' unit branch fills the same row with the air throw.
                Dim AltitudeText As String = Translate("Altitude", printLang)
                Dim Dato_Base As String
                Dim AirTempText As String
                Dim RHUmidityInOutPrint As String
                ' Dry coolers show inlet and outlet air plus an RH line. Condensers show only the
                ' inlet air temperature, and their RH string is empty, so it adds nothing to
                ' TextBox1.
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                    Dato_Base = Lung_Dati & "/" & Altezza_Dati
                    ' The air-temperature caption is padded here in advance, because the AIR text
                    ' below places Dato_Base directly before the tab with no GetSpace of its own.
                    Dato_Base = Dato_Base & GetSpace(LUNG_MASSIMA - Len(Dato_Base))
                    ' CInt rounds the outlet air temperature to a whole number, rounding
                    ' halves to even. For example, 35.5 gives 36 and 34.5 gives 34. The brine
                    ' branch keeps 1 decimal.
                    AirTempText = txtTempAirIn.Text & "/" & CInt(REcalcAirTOut).ToString
                    Dim UmiditaUtenza As String = Translate("RH IN", printLang)
                    ' The RH line ends with its own line break. This lets it sit in the middle of
                    ' the AIR block, or drop out completely when it is empty.
                    RHUmidityInOutPrint = UmiditaUtenza & GetSpace(LUNG_MASSIMA - Len(UmiditaUtenza)) & vbTab & Math.Round(_UMIDITA2IN, 1) & "/" & Math.Round(_UMIDITA2OUT, 1) & vbTab & "%" & vbCrLf
                    RHTitle = UmiditaUtenza & " (%)"
                    RHValue = Math.Round(_UMIDITA2IN, 1) & "/" & Math.Round(_UMIDITA2OUT, 1)
                Else
                    Dato_Base = Lung_Dati
                    Dato_Base = Dato_Base & GetSpace(LUNG_MASSIMA - Len(Dato_Base))
                    AirTempText = txtTempAirIn.Text
                    RHUmidityInOutPrint = ""
                End If

                ' Air flow is the record value for FAN_DATA times the fan flow factor, rounded
                ' to a whole number. For example, 12000 × 0.95 = 11400 m³/h.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & vbCrLf &
                                Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & Math.Round(MyRecord(FAN_DATA) * SelectedFan.K_PORTATA, 0) & vbTab & "m³/h" & vbCrLf &
                                Dato_Base & vbTab & AirTempText & vbTab & "°C" & vbCrLf &
                                RHUmidityInOutPrint &
                                AltitudeText & GetSpace(LUNG_MASSIMA - Len(AltitudeText)) & vbTab & txtASL.Text & vbTab & "m" & vbCrLf

                AirTitle = Base_Data
                AirFlowTitle = Qta_Dati & " (m³/h)"
                ' The panel value uses the same rounded product as the text, so both show the same
                ' flow, for example 11400.
                AirFlowValue = Math.Round(MyRecord(FAN_DATA) * SelectedFan.K_PORTATA, 0)
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                    AirTempTitle = Lung_Dati & "/" & Altezza_Dati & " (°C)"
                    AirTempValue = txtTempAirIn.Text & "/" & CInt(REcalcAirTOut).ToString
                Else
                    AirTempTitle = Lung_Dati & " (°C)"
                    AirTempValue = txtTempAirIn.Text
                End If
                AltitudeTitle = AltitudeText & " (m)"
                ' Altitude is the text typed in txtASL, printed and shown without conversion.
                AltitudeValue = txtASL.Text

                Base_Data = Translate("FLUID", printLang)
                Qta_Dati = Translate("Temp.Cond.", printLang)
                ' The " (mid)" suffix marks the condensing-temperature caption, which only
                ' condensers print.
                Qta_Dati = Qta_Dati & " (mid)"
                Dim Velocity_Fluido As String = Translate("Velocity", printLang)

                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & cmbType.Text & vbCrLf
                FluidTitle = Base_Data
                FluidValue = cmbType.Text
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                    ' Dry coolers print the fluid inlet as typed and the outlet rounded to one
                    ' decimal, with a fixed four-space pad as in the brine branch. CDbl throws on
                    ' a non-numeric txtTempOut.
                    TextBox1.Text = TextBox1.Text & Lung_Dati & "/" & Altezza_Dati & GetSpace(4) & vbTab & txtTemp.Text & "/" & CStr(Math.Round(CDbl(txtTempOut.Text), 1)) & vbTab & "°C" & vbCrLf
                    FluidTempTitle = Lung_Dati & "/" & Altezza_Dati & " (°C)"
                    FluidTempValue = txtTemp.Text & "/" & CStr(Math.Round(CDbl(txtTempOut.Text), 1))
                Else
                    ' Condensers print only txtTemp, as typed, under the condensing caption.
                    TextBox1.Text = TextBox1.Text & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & txtTemp.Text & vbTab & "°C" & vbCrLf
                    FluidTempTitle = Qta_Dati & " (°C)"
                    FluidTempValue = txtTemp.Text
                End If

                If TIPO_STAMPA = "RECALC" Then
                    ' Only RECALC prints the circuit count, flow and velocity lines. The plain
                    ' print shows the pressure drop alone.
                    Dim PriceRefrigerantCirc As String = "(CC" & N_CIRCUITI & ")"

                    ' Price_Data still holds the "Flow" caption here, so the l/s line carries the
                    ' same word as the air flow line.
                    TextBox1.Text = TextBox1.Text & PressureDropText & PriceRefrigerantCirc & GetSpace(LUNG_MASSIMA - Len(PressureDropText & PriceRefrigerantCirc)) & vbTab & Math.Round(PERDITA_DI_CARICO, 0) & PERDITA_DI_CARICO_SIGN & vbTab & "kPa" & vbCrLf &
                                      Price_Data & GetSpace(LUNG_MASSIMA - Len(Price_Data)) & vbTab & Math.Round(PORTATA_FLUIDO, 2) & vbTab & "l/s" & vbCrLf &
                                      Velocity_Fluido & GetSpace(LUNG_MASSIMA - Len(Velocity_Fluido)) & vbTab & Math.Round(VELOCITA_FLUIDO, 2) & vbTab & "m/s" & vbCrLf

                    PressureDropTitle = PressureDropText & PriceRefrigerantCirc & " (kPa)"
                    PressureDropValue = Math.Round(PERDITA_DI_CARICO, 0) & PERDITA_DI_CARICO_SIGN
                    FluidFlowTitle = Price_Data & " (l/s)"
                    FluidFlowValue = Math.Round(PORTATA_FLUIDO, 2)
                    FluidVelocityTitle = Velocity_Fluido & " (m/s)"
                    FluidVelocityValue = Math.Round(VELOCITA_FLUIDO, 2)
                Else
                    ' Without a recalculation the pressure drop is always printed as 30 kPa.
                    TextBox1.Text = TextBox1.Text & PressureDropText & GetSpace(LUNG_MASSIMA - Len(PressureDropText)) & vbTab & 30 & vbTab & "kPa" & vbCrLf

                    PressureDropTitle = PressureDropText & " (kPa)"
                    PressureDropValue = CStr(30)
                End If

                Base_Data = Translate("FANS", printLang)
                Qta_Dati = Translate("Nr.", printLang)
                Lung_Dati = Translate("Diameter", printLang)
                Altezza_Dati = Translate("RPM", printLang)
                Dim Supply_Data As String = Translate("Supply line", printLang)
                Dim Current_Data As String = Translate("Current", printLang)
                Dim Capacity_Data As String = Translate("Capacity|Assorbimento", printLang)

                ' The fan count is columns × rows of the coil record. For example, 2 × 3 = 6
                ' fans. It multiplies the current, the power and the service-switch quantity.
                Dim FanA As Integer = MyRecord("COL") * MyRecord("RIGA")

                Dim FanRPM As String
                Dim FanCurrent As String
                Dim FanVoltage As String
                Dim FanPower As String
                ' AmpereTot is the total fan current. The options block uses it as the lower limit
                ' in the controller and inverter queries.
                Dim AmpereTot As Double

                ' The second-to-last code character chooses the fan data. With a "/3/" supply,
                ' "T" uses the _D values and "S" uses the _S values. Any other combination
                ' uses the _M values and switches FASE_CORRENTE to 1, which the controller and
                ' inverter queries below filter on.
                If cmbDryCondenser_Supply.Text.Contains("/3/") And Strings.Right(Strings.Left(CODICE_BATTERIA, Len(CODICE_BATTERIA) - 1), 1) = "T" Then
                    ' All three cases print SelectedFan.SUPPLY followed by " V/P/Hz". Only the
                    ' RPM, current and power figures differ between the _D, _S and _M values.
                    FanRPM = SelectedFan.V_RPM_D
                    FanVoltage = SelectedFan.SUPPLY & " V/P/Hz"
                    FanCurrent = CStr(Math.Round(SelectedFan.V_ALIM_D, 2))
                    ' AmpereTot multiplies the per-fan current after it has been rounded to 2
                    ' decimals. For example, 6 fans × 1.23 A = 7.38 A. This total sizes the
                    ' controllers below.
                    AmpereTot = FanA * Math.Round(SelectedFan.V_ALIM_D, 2)
                    ' The power is rounded to two decimals and printed per fan in kW. No total
                    ' power is computed.
                    FanPower = CStr(Math.Round(SelectedFan.V_POW_D, 2))
                ElseIf cmbDryCondenser_Supply.Text.Contains("/3/") And Strings.Right(Strings.Left(CODICE_BATTERIA, Len(CODICE_BATTERIA) - 1), 1) = "S" Then
                    FanRPM = SelectedFan.V_RPM_S
                    FanVoltage = SelectedFan.SUPPLY & " V/P/Hz"
                    FanCurrent = CStr(Math.Round(SelectedFan.V_ALIM_S, 2))
                    AmpereTot = FanA * Math.Round(SelectedFan.V_ALIM_S, 2)
                    FanPower = CStr(Math.Round(SelectedFan.V_POW_S, 2))
                Else
                    FanRPM = SelectedFan.V_RPM_M
                    FanVoltage = SelectedFan.SUPPLY & " V/P/Hz"
                    ' FASE_CORRENTE changes only here. The "T" and "S" cases keep the default of
                    ' 3.
                    FASE_CORRENTE = 1
                    FanCurrent = CStr(Math.Round(SelectedFan.V_ALIM_M, 2))
                    AmpereTot = FanA * Math.Round(SelectedFan.V_ALIM_M, 2)
                    FanPower = CStr(Math.Round(SelectedFan.V_POW_M, 2))
                End If

                ' A fan note is shown in brackets after the fan count and again in ourRif.
                Dim allNoteString As String = ""
                If SelectedFan.NOTE <> "" Then
                    ' The note is wrapped with a leading space and brackets, so a note "abc"
                    ' becomes " [abc]" after the fan count.
                    allNoteString = allNoteString & " [" & SelectedFan.NOTE & "]"
                End If

                ' The partialisation text is added after the unit on the RPM, current and
                ' power lines. Fan power is given in kW here, not in W as in the brine branch.
                TextBox1.Text = TextBox1.Text & vbCrLf &
                                Base_Data & " " & SelectedFan.DIR & " " & SelectedFan.TIPO & " ERP " & SelectedFan.ERP & "    " & SelectedFan.CODICE & " " & SelectedFan.TMAX.ToString() & "°C" & vbCrLf &
                                Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & FanA & allNoteString & vbCrLf &
                                Lung_Dati & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & SelectedFan.V_DIAM & vbTab & "mm" & vbCrLf &
                                Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & FanRPM & vbTab & "min^-1" & FanFunctions.GetFanParzializzazione(SelectedFan) & vbCrLf &
                                Supply_Data & GetSpace(LUNG_MASSIMA - Len(Supply_Data)) & vbTab & FanVoltage & vbTab & vbCrLf &
                                Current_Data & GetSpace(LUNG_MASSIMA - Len(Current_Data)) & vbTab & FanA & "x" & FanCurrent & vbTab & "A" & FanFunctions.GetFanParzializzazione(SelectedFan) & vbCrLf &
                                Capacity_Data & GetSpace(LUNG_MASSIMA - Len(Capacity_Data)) & vbTab & FanA & "x" & FanPower & vbTab & "kW" & FanFunctions.GetFanParzializzazione(SelectedFan) & vbCrLf

                ' The caption joins the FANS word with SelectedFan.DIR, TIPO, ERP, CODICE and
                ' TMAX. A TMAX of 60 ends it with "60°C".
                FansTitle = Base_Data & " " & SelectedFan.DIR & " " & SelectedFan.TIPO & " ERP " & SelectedFan.ERP & "    " & SelectedFan.CODICE & " " & SelectedFan.TMAX.ToString() & "°C"
                FansNrTitle = Qta_Dati
                FansNrValue = CStr(FanA)
                If SelectedFan.NOTE <> "" Then
                    ' The note is added to the panel count only when it is not empty, the same
                    ' rule as for the text line.
                    FansNrValue &= allNoteString
                End If
                DiameterTitle = Lung_Dati & " (mm)"
                DiameterValue = SelectedFan.V_DIAM
                ' GetFanParzializzazione is called again for each title, so the RPM, current and
                ' power titles carry the same text that the TextBox1 lines show after their units.
                RPMTitle = Altezza_Dati & " (min^-1)" & FanFunctions.GetFanParzializzazione(SelectedFan)
                RPMValue = FanRPM
                SupplyLineTitle = Supply_Data & " (V/P/Hz)"
                ' FanVoltage has a single space before "V/P/Hz", so "400/3/50 V/P/Hz" becomes
                ' "400/3/50".
                SupplyLineValue = FanVoltage.Remove(FanVoltage.IndexOf("V/P/Hz") - 1)
                CurrentTitle = Current_Data & " (A)" & FanFunctions.GetFanParzializzazione(SelectedFan)
                CurrentValue = FanA & "x" & FanCurrent
                FansCapacityTitle = Capacity_Data & " (kW)" & FanFunctions.GetFanParzializzazione(SelectedFan)
                FansCapacityValue = FanA & "x" & FanPower

                Base_Data = Translate("NOISE", printLang)
                Qta_Dati = Translate("Pressure level", printLang)
                ' The sound pressure level comes from column 7 of the dry and condenser grid and
                ' is printed as text.
                Lung_Dati = CStr(gridCondersersDry.SelectedRows(0).Cells(7).Value)
                Altezza_Dati = Translate("Distance", printLang)
                ' CInt rounds the distance to whole metres. A non-zero reflection count is
                ' added in brackets, for example "10 [2]".
                Dim DistanceText As String = CStr(CInt(GetDecibelDistance()))
                ' CInt also rounds the reflection count, with halves going to the even number, so
                ' 2.5 becomes 2.
                Dim tmpNoiseReflection As Integer = CInt(GetDecibelNrOfReflectionSurfaces())
                If tmpNoiseReflection <> 0 Then
                    DistanceText = DistanceText & " [" & tmpNoiseReflection.ToString() & "]"
                End If

                ' The distance line ends without vbCrLf. The sound-power line below starts
                ' with it, so these two must stay together.
                TextBox1.Text = TextBox1.Text & vbCrLf & Base_Data & vbCrLf &
                                Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & Lung_Dati & vbTab & "dB(A)" & vbCrLf &
                                Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & DistanceText & vbTab & "m"
                NoiseTitle = Base_Data
                PressureLevelTitle = Qta_Dati & " (dB(A))"
                DistanceTitle = Altezza_Dati & " (m)"
                PressureLevelValue = Lung_Dati
                DistanceValue = DistanceText

                Qta_Dati = Translate("Sound power level", printLang)
                ' The sound power level comes from grid column 14 and is printed as text, with no
                ' rounding.
                Lung_Dati = CStr(gridCondersersDry.SelectedRows(0).Cells(14).Value)
                TextBox1.Text = TextBox1.Text & vbCrLf & Qta_Dati & GetSpace(LUNG_MASSIMA - Len(Qta_Dati)) & vbTab & Lung_Dati & vbTab & "dB(A)" & vbCrLf
                SoundPowerTitle = Qta_Dati & " (dB(A))"
                SoundPowerValue = Lung_Dati

                Base_Data = Translate("EXCHANGER", printLang)
                Qta_Dati = Translate("FINS", printLang)
                Lung_Dati = Translate("Fins material", printLang)
                Altezza_Dati = Translate("Fin pitch", printLang)
                ' Price_Data is reassigned to the "Surface" caption here, which ends its use as
                ' the flow caption.
                Price_Data = Translate("Surface", printLang)
                Dim Headers As String = Translate("TUBES", printLang)
                Dim Modello As String = Translate("Material", printLang)
                Dim PriceVolume As String = Translate("Volume", printLang)
                Dim PriceBattery As String

                ' Same opposite-sides rule as the brine and unit branch. For example, 12 × 4 /
                ' 2 = 24 is below 30 circuits, so the label is used.
                If TIPO_STAMPA = "RECALC" And TT_PACCO * RANGHI_PACCO / 2 < N_CIRCUITI Then
                    PriceBattery = Translate("HEADERS - ON OPPOSITE SIDES", printLang)
                Else
                    PriceBattery = Translate("HEADERS", printLang)
                End If

                ' Both paths below set BatteriaIn, BatteriaOut, HeadersMaterial, BatteriaInTubes
                ' and BatteriaOutTubes, so all five hold a value when the exchanger text is built.
                Dim BatteriaIn, BatteriaOut, HeadersMaterial, BatteriaInTubes, BatteriaOutTubes As String
                ' Codes starting with "C" have separate IN and OUT connections in mm, taken
                ' from the record. All others show the header size in inches, with the
                ' standard size and the recommended size from CODICE_RECALC.
                If Strings.Left(CODICE_BATTERIA, 1) = "C" Then
                    ' For "C" codes the header material is fixed as "CU", and the IN and OUT
                    ' values are the record's IN and OUT fields in mm.
                    BatteriaIn = Translate("IN", printLang)
                    BatteriaOut = Translate("OUT", printLang)
                    HeadersMaterial = "CU"
                    BatteriaInTubes = MyRecord("IN")
                    BatteriaOutTubes = MyRecord("OUT")

                    ' When DUE_BANCATE is true for code character 5, both connections are
                    ' prefixed with "2x".
                    If DUE_BANCATE(Mid(CODICE_BATTERIA, 5, 1)) Then
                        BatteriaInTubes = "2x" & BatteriaInTubes
                        BatteriaOutTubes = "2x" & BatteriaOutTubes
                    End If
                Else
                    BatteriaIn = Translate("IN/OUT", printLang)
                    BatteriaOut = Translate("IN/OUT", printLang)
                    If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                        HeadersMaterial = "CU"
                    Else
                        ' For codes that do not start with "C", headers are "CU" for dry coolers
                        ' and "FE" for condensers.
                        HeadersMaterial = "FE"
                    End If
                    ' The standard size is the record's COLL field followed by an inch mark and
                    ' the translated "Standard " key, which is looked up with its trailing space.
                    BatteriaInTubes = MyRecord("COLL") & """ " & Translate("Standard ", printLang)
                    ' The recommended size is derived from CODICE_RECALC by the same helper the
                    ' brine and unit branch uses for "B" codes.
                    BatteriaOutTubes = GetHeaderDiameterFromREcalcCode(CODICE_RECALC) & " " & Translate("Recommended", printLang)

                    If DUE_BANCATE(Mid(CODICE_BATTERIA, 5, 1)) Then
                        BatteriaInTubes = "2x" & BatteriaInTubes
                        BatteriaOutTubes = "2x" & BatteriaOutTubes
                    End If

                    ' TMP_DATA_TYPE is only set for codes that do not start with "C". It keys
                    ' the flange lookup.
                    TMP_DATA_TYPE = MyRecord("COLL")
                End If

                ' The volume is the record's VOL field, printed in dm³ as stored.
                VolumeValue = MyRecord("VOL")

                ' Dry coolers and condensers always print fin pitch 2.1 mm and copper tubes.
                ' The fin material comes from the combo box.
                TextBox6.Text = Base_Data & vbCrLf &
                                Qta_Dati & vbCrLf &
                                Lung_Dati & GetSpace(LUNG_MASSIMA - Len(Lung_Dati)) & vbTab & cmdFinsMat.Text & vbCrLf &
                                Altezza_Dati & GetSpace(LUNG_MASSIMA - Len(Altezza_Dati)) & vbTab & "2.1" & vbTab & "mm" & vbCrLf &
                                Price_Data & GetSpace(LUNG_MASSIMA - Len(Price_Data)) & vbTab & MyRecord("SUP") & vbTab & "m²" & vbCrLf &
                                Headers & vbCrLf &
                                Modello & GetSpace(LUNG_MASSIMA - Len(Modello)) & vbTab & "CU" & vbCrLf &
                                PriceVolume & GetSpace(LUNG_MASSIMA - Len(PriceVolume)) & vbTab & VolumeValue & vbTab & "dm³" & vbCrLf &
                                PriceBattery & vbCrLf &
                                Modello & GetSpace(LUNG_MASSIMA - Len(Modello)) & vbTab & HeadersMaterial & vbCrLf

                ExchangerTitle = Base_Data
                FinsTitle = Qta_Dati
                FinsMaterialTitle = Lung_Dati
                FinsPitchTitle = Altezza_Dati & " (mm)"
                SurfaceTitle = Price_Data & " (m²)"
                TubesTitle = Headers
                TubesMaterialTitle = Modello
                VolumeTitle = PriceVolume & " (dm³)"
                HeadersTitle = PriceBattery
                HeadersMaterialTitle = Modello
                ' The panel fin values match the text box: cmdFinsMat as selected, a fixed 2.1 mm
                ' pitch and copper tubes.
                FinsMaterialValue = cmdFinsMat.Text
                FinsPitchValue = "2.1"
                SurfaceValue = MyRecord("SUP")
                TubesMaterialValue = "CU"
                VolumeText = VolumeValue
                HeadersMaterialValue = HeadersMaterial

                If Strings.Left(CODICE_BATTERIA, 1) = "C" Then
                    TextBox6.Text = TextBox6.Text & BatteriaIn & GetSpace(LUNG_MASSIMA - Len(BatteriaIn)) & vbTab & BatteriaInTubes & vbTab & "mm" & vbCrLf &
                                    BatteriaOut & GetSpace(LUNG_MASSIMA - Len(BatteriaOut)) & vbTab & BatteriaOutTubes & vbTab & "mm" & vbCrLf
                    InTitle = BatteriaIn & " (mm)"
                    InValue = BatteriaInTubes
                    OutTitle = BatteriaOut & " (mm)"
                    OutValue = BatteriaOutTubes
                Else
                    ' The IN/OUT caption gets four extra padding spaces on the first line. These
                    ' lines end with a tab and no unit, so the captions carry ('') instead.
                    TextBox6.Text = TextBox6.Text & BatteriaIn & GetSpace(LUNG_MASSIMA - Len(BatteriaIn) + 4) & vbTab & BatteriaInTubes & vbTab & vbCrLf &
                                    BatteriaOut & GetSpace(LUNG_MASSIMA - Len(BatteriaOut)) & vbTab & BatteriaOutTubes & vbTab & vbCrLf
                    InTitle = BatteriaIn & " ('')"
                    InValue = BatteriaInTubes
                    OutTitle = BatteriaOut & " ('')"
                    OutValue = BatteriaOutTubes
                End If

                Base_Data = Translate("Weight", printLang)
                Qta_Dati = Translate("Pricelist", printLang)
                Lung_Dati = Translate("Length(", printLang)
                Altezza_Dati = Translate("Width(", printLang)
                Dim AltezzaTitle As String = Translate("Height(", printLang)
                Dim Grata As String = Translate("Fixing brackets(", printLang)

                Dim Pricedata As String
                ' The configuration letter chooses the layout and price column. "H" (unless
                ' code character 2 is "B") prints three dimensions and uses column 8. "U"
                ' prints two dimensions, with B labelled as height, and uses column 10. Any
                ' other letter uses column 9.
                If Strings.Left(cmbConfCondersersBrine.Text, 1) = "H" And Mid(CODICE_BATTERIA, 2, 1) <> "B" Then
                    ' The "H" layout prints length, width and height and takes its list price from
                    ' grid column 8. The weight comes from the record's PESO field in every
                    ' layout.
                    TextBox5.Text = Lung_Dati & "L)" & GetSpace(LUNG_MASSIMA - (Len(Lung_Dati) + 2)) & vbTab & L & vbTab & "mm" & vbCrLf &
                                    Altezza_Dati & "B)" & GetSpace(LUNG_MASSIMA - (Len(Altezza_Dati) + 2)) & vbTab & B & vbTab & "mm" & vbCrLf &
                                    AltezzaTitle & "H)" & GetSpace(LUNG_MASSIMA - (Len(AltezzaTitle) + 2)) & vbTab & H & vbTab & "mm" & vbCrLf &
                                    Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & MyRecord("PESO") & vbTab & "kg" & vbCrLf
                    ' Pricedata stays as text. RICAVA_VALORE converts it when the per-unit price
                    ' and the total check are computed.
                    Pricedata = CStr(gridCondersersDry.SelectedRows(0).Cells(8).Value)

                    LengthTitle = Lung_Dati & "L) (mm)"
                    WidthTitle = Altezza_Dati & "B) (mm)"
                    HeightTitle = AltezzaTitle & "H) (mm)"
                    WeightTitle = Base_Data & " (kg)"

                    LengthValue = CStr(Fix(L))
                    WidthValue = CStr(Fix(B))
                    HeightValue = CStr(Fix(H))
                    WeightValue = MyRecord("PESO")
                ElseIf Strings.Left(cmbConfCondersersBrine.Text, 1) = "U" Then
                    ' In the "U" layout B is printed under the height caption with the letter
                    ' "B)", and there is no width row. WidthTitle and WidthValue therefore stay
                    ' blank on the panel.
                    TextBox5.Text = Lung_Dati & "L)" & GetSpace(LUNG_MASSIMA - (Len(Lung_Dati) + 2)) & vbTab & L & vbTab & "mm" & vbCrLf &
                                    AltezzaTitle & "B)" & GetSpace(LUNG_MASSIMA - (Len(AltezzaTitle) + 2)) & vbTab & B & vbTab & "mm" & vbCrLf &
                                    Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & MyRecord("PESO") & vbTab & "kg" & vbCrLf
                    Pricedata = CStr(gridCondersersDry.SelectedRows(0).Cells(10).Value)

                    LengthTitle = Lung_Dati & "L) (mm)"
                    HeightTitle = AltezzaTitle & "B) (mm)"
                    WeightTitle = Base_Data & " (kg)"

                    LengthValue = CStr(Fix(L))
                    HeightValue = CStr(Fix(B))
                    WeightValue = MyRecord("PESO")
                Else
                    ' Every other configuration, including "H" with code character 2 "B", uses the
                    ' same two-dimension layout as "U" but takes its price from grid column 9.
                    TextBox5.Text = Lung_Dati & "L)" & GetSpace(LUNG_MASSIMA - (Len(Lung_Dati) + 2)) & vbTab & L & vbTab & "mm" & vbCrLf &
                                    AltezzaTitle & "B)" & GetSpace(LUNG_MASSIMA - (Len(AltezzaTitle) + 2)) & vbTab & B & vbTab & "mm" & vbCrLf &
                                    Base_Data & GetSpace(LUNG_MASSIMA - Len(Base_Data)) & vbTab & MyRecord("PESO") & vbTab & "kg" & vbCrLf
                    Pricedata = CStr(gridCondersersDry.SelectedRows(0).Cells(9).Value)

                    LengthTitle = Lung_Dati & "L) (mm)"
                    HeightTitle = AltezzaTitle & "B) (mm)"
                    WeightTitle = Base_Data & " (kg)"

                    LengthValue = CStr(Fix(L))
                    HeightValue = CStr(Fix(B))
                    WeightValue = MyRecord("PESO")
                End If

                ' PrezzoCarico_x holds the "Pricelist" caption used for the "(xN)" total line at
                ' the end of the price block.
                Dim PrezzoCarico_x As String = Qta_Dati
                ' Per-unit list price. For example, a grid price of 9000 for 3 units gives
                ' 3000.
                Dim PriceScalata As Double = RICAVA_VALORE(Pricedata) / UnitsCount

                ' The label column is 30 characters wide only for the price lines. All text
                ' above it was padded to 26.
                LUNG_MASSIMA = 30
                ' GetStringToPrint pads the caption to LUNG_MASSIMA, and two tabs then separate it
                ' from the per-unit price. The price is not rounded, so 9000 over 7 units prints
                ' 1285.71428571429.
                TextBox4.Text = GetStringToPrint(LUNG_MASSIMA, Qta_Dati) & vbTab & vbTab & PriceScalata & vbTab & "Euro/pz"

                If Strings.Left(cmbConfCondersersBrine.Text, 1) = "U" Then
                    ' " (NO LEGS)" is appended to the same line as the price, after "Euro/pz".
                    TextBox4.Text &= " (NO LEGS)"
                End If

                If chkCondenserBrineNoFans.Checked Then
                    ' The no-fans deduction is the fan PRICE times the fan count, subtracted from
                    ' the per-unit price. For example, 150 × 6 = 900 turns 3000 into 2100.
                    Dim NoFansPrice As Double = SelectedFan.PRICE * FanA
                    PriceScalata -= NoFansPrice
                    TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "NO FANS") & vbTab & vbTab & "- " & NoFansPrice & vbTab & "Euro/pz"
                End If

                Dim PriceFinORtoppo As Double
                PriceFinORtoppo = 0
                ' The fin surcharge is the per-row rate from FINS (ALUPAINT for "AP", COPPER
                ' for "CU") times the numeric value of code characters 6 and 5. For example,
                ' rate 12 × 4 × 2 = 96. Any other non-AL material adds 0. The FINS row is
                ' matched on code character 2 and the numeric value of character 7.
                If cmdFinsMat.Text <> "AL" Then
                    If cmdFinsMat.Text = "AP" Then
                        Dim ALUPAINT_CmdFins As New OleDb.OleDbCommand("SELECT * FROM FINS WHERE (SERIE=? AND [ROWS]=?) ORDER BY SERIE", Archivio)
                        ALUPAINT_CmdFins.Parameters.AddWithValue("?", Mid(CODICE_BATTERIA, 2, 1))
                        ' Val returns 0 when character 7 is not a digit, and the lookup then asks
                        ' for [ROWS]=0.
                        ALUPAINT_CmdFins.Parameters.AddWithValue("?", Val(Mid(CODICE_BATTERIA, 7, 1)))
                        Dim Xca As OleDbDataReader = ALUPAINT_CmdFins.ExecuteReader

                        ' When no FINS row matches, PriceFinORtoppo stays 0, and the fins line
                        ' still prints with a price of 0.
                        If Xca.Read() Then PriceFinORtoppo = Xca("ALUPAINT") * Val(Mid(CODICE_BATTERIA, 6, 1)) * Val(Mid(CODICE_BATTERIA, 5, 1))
                        Xca.Close()

                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "ALUPAINT FINS") & vbTab & vbTab & PriceFinORtoppo & vbTab & "Euro/pz"
                    End If

                    ' The copper case runs the same FINS query and reads the COPPER column instead
                    ' of ALUPAINT.
                    If cmdFinsMat.Text = "CU" Then
                        Dim COPPER_CmdFins As New OleDb.OleDbCommand("SELECT * FROM FINS WHERE (SERIE=? AND [ROWS]=?) ORDER BY SERIE", Archivio)
                        COPPER_CmdFins.Parameters.AddWithValue("?", Mid(CODICE_BATTERIA, 2, 1))
                        COPPER_CmdFins.Parameters.AddWithValue("?", Val(Mid(CODICE_BATTERIA, 7, 1)))
                        Dim Xca As OleDbDataReader = COPPER_CmdFins.ExecuteReader

                        If Xca.Read() Then PriceFinORtoppo = Xca("COPPER") * Val(Mid(CODICE_BATTERIA, 6, 1)) * Val(Mid(CODICE_BATTERIA, 5, 1))
                        Xca.Close()

                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "COPPER FINS") & vbTab & vbTab & PriceFinORtoppo & vbTab & "Euro/pz"
                    End If
                    ' The fin surcharge is part of the per-unit price, so the multi-unit total
                    ' below includes it.
                    PriceScalata += PriceFinORtoppo
                End If

                ' PriceFinORtoppo is reset here because the fin surcharge it held was already
                ' added to PriceScalata above. Without the reset it would be counted twice.
                ' The option prices then collect in it and are added once at the end of this
                ' block.
                If Not chkOptNo.Checked Then
                    PriceFinORtoppo = 0
                    ' EscludiOpzionale is the text that OptionalPriceString returns, and it is
                    ' printed as each option's price.
                    Dim EscludiOpzionale As String

                    If chkOptFlanges.Checked Then
                        ' FLANGES
                        Dim FLANGES_CmdFLanges As New OleDb.OleDbCommand("SELECT * FROM FLANGES WHERE (codice=?) ORDER BY codice", Archivio)
                        ' When the code starts with "C", TMP_DATA_TYPE was never set, and an
                        ' empty string is sent instead of Nothing.
                        FLANGES_CmdFLanges.Parameters.AddWithValue("?", If(TMP_DATA_TYPE, ""))
                        ' The flange price is read with a quantity of 1, and the caption shows the
                        ' lookup key, for example "Flanges (2)". When TMP_DATA_TYPE is Nothing the
                        ' caption reads "Flanges ()".
                        Dim Xca As OleDbDataReader = FLANGES_CmdFLanges.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("prezzo", Xca, 1, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Flanges (" & TMP_DATA_TYPE & ")") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If

                    If chkServiceSwitch.Checked Then
                        ' SERVICE SWITCH
                        Dim SERVICESWITCH_CmdFans As New OleDb.OleDbCommand("SELECT * FROM REGOLATORI WHERE codice='SW0' ORDER BY codice", Archivio)
                        ' The service-switch row is fixed to the code 'SW0', and no coil data
                        ' enters this query.
                        Dim Xca As OleDbDataReader = SERVICESWITCH_CmdFans.ExecuteReader
                        ' The service switch is priced once per fan (FanA). The other options
                        ' are priced once per unit.
                        EscludiOpzionale = OptionalPriceString("prezzo", Xca, FanA, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Service Switch") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If

                    ' The three wiring options read the same WIRING row, matched on the record's
                    ' COL and RIGA. They differ only in the price column passed to
                    ' OptionalPriceString, and each checked option adds its own line.
                    If chkOptWiring.Checked Then
                        Dim WIRING_CmdFins As New OleDb.OleDbCommand("SELECT * FROM WIRING WHERE (COL=? AND RIGA=?) ORDER BY RIGA,COL", Archivio)
                        ' CDbl sends COL and RIGA as Double parameters, whatever type the record
                        ' fields hold.
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("COL")))
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("RIGA")))
                        Dim Xca As OleDbDataReader = WIRING_CmdFins.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("WIRING", Xca, 1, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Wiring") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If
                    If chkOptWiringMotorPrecision.Checked Then
                        Dim WIRING_CmdFins As New OleDb.OleDbCommand("SELECT * FROM WIRING WHERE (COL=? AND RIGA=?) ORDER BY RIGA,COL", Archivio)
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("COL")))
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("RIGA")))
                        Dim Xca As OleDbDataReader = WIRING_CmdFins.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("WIRING+QE", Xca, 1, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Wiring + MP") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If
                    If chkWiringMotorPrecisionBypass.Checked Then
                        Dim WIRING_CmdFins As New OleDb.OleDbCommand("SELECT * FROM WIRING WHERE (COL=? AND RIGA=?) ORDER BY RIGA,COL", Archivio)
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("COL")))
                        WIRING_CmdFins.Parameters.AddWithValue("?", CDbl(MyRecord("RIGA")))
                        Dim Xca As OleDbDataReader = WIRING_CmdFins.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("WIRING+QE+BP", Xca, 1, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Wiring + MP + ByPass") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If

                    If chkOptSpeedController.Checked Then
                        Dim EC_TYPE As Boolean = False
                        Dim M1 As String
                        Dim M2 As String
                        ' EC fans with wiring take the EC controller row without any current
                        ' filter. Every other case takes a "TF" row filtered by FASE_CORRENTE
                        ' and by the current.
                        If cmbFansType.Text = "EC" And chkOptWiring.Checked Then
                            ' EC_TYPE changes both the query and the caption. The query uses Tipo
                            ' 'EC' with no current filter, and the caption reads " EC (0-10V)"
                            ' instead of a current rating.
                            EC_TYPE = True
                            M1 = ""
                            M2 = "EC"
                        Else
                            ' The controller must be rated above the total fan current rounded
                            ' up by adding 0.5. For example, AmpereTot 7.38 gives 7.88, which
                            ' rounds to 8, so Ampere > 8. Math.Round rounds halves to even, so
                            ' 6.0 gives 6.5, which becomes 6.
                            M1 = " AND Ampere>" & Math.Round(AmpereTot + 0.5, 0)
                            ' M2 selects the controller rows by Tipo. Outside the EC case it is
                            ' always "TF", and M1 adds the current limit.
                            M2 = "TF"
                        End If

                        ' Every value built into this filter is a fixed letter, FASE_CORRENTE
                        ' (3 or 1) or a rounded number. Rows come back ordered by RIF.
                        Dim SPEED_CONTROLLER_CmdFans As New OleDb.OleDbCommand("SELECT * FROM REGOLATORI WHERE (Tipo='" & M2 & "' AND switch='N' AND FASE=" & FASE_CORRENTE & M1 & ") ORDER BY RIF", Archivio)
                        Dim Xca As OleDbDataReader = SPEED_CONTROLLER_CmdFans.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("prezzo", Xca, 1, PriceFinORtoppo)
                        Dim StringaAggiunta As String
                        If EC_TYPE Then
                            StringaAggiunta = " EC (0-10V)"
                        Else
                            ' Xca("Ampere") is read after OptionalPriceString has used the reader
                            ' and before Close, so the caption shows the Ampere field of the row
                            ' the reader is on at that point.
                            StringaAggiunta = " (" & Xca("Ampere") & "A)"
                        End If

                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Speed Controller" & StringaAggiunta) & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If
                    If chkSpeedControllerBypass.Checked Then
                        ' Same current and phase filter as the speed controller, but it picks
                        ' rows with switch='S'.
                        Dim SPEED_CONTROLLER_CmdFans As New OleDb.OleDbCommand("SELECT * FROM REGOLATORI WHERE (Tipo='TF' AND switch='S' AND FASE=" & FASE_CORRENTE & " AND Ampere>" & Math.Round(AmpereTot + 0.5, 0) & ") ORDER BY RIF", Archivio)
                        Dim Xca As OleDbDataReader = SPEED_CONTROLLER_CmdFans.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("prezzo", Xca, 1, PriceFinORtoppo)
                        ' The caption shows the Ampere field read from the same reader, for
                        ' example "Speed Controller + Bypass (10A)".
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Speed Controller + Bypass (" & Xca("Ampere") & "A)") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If
                    If chkInverter.Checked Then
                        ' Inverter rows use the same current and phase filter, with Tipo 'I'.
                        Dim INVERTER_CmdFans As New OleDb.OleDbCommand("SELECT * FROM REGOLATORI WHERE (Tipo='I' AND switch='N' AND FASE=" & FASE_CORRENTE & " AND Ampere>" & Math.Round(AmpereTot + 0.5, 0) & ") ORDER BY RIF", Archivio)
                        Dim Xca As OleDbDataReader = INVERTER_CmdFans.ExecuteReader
                        EscludiOpzionale = OptionalPriceString("prezzo", Xca, 1, PriceFinORtoppo)
                        TextBox4.Text = TextBox4.Text & vbCrLf & GetStringToPrint(LUNG_MASSIMA, "Inverter (" & Xca("Ampere") & "A)") & vbTab & vbTab & EscludiOpzionale & vbTab & "Euro/pz"
                        Xca.Close()
                    End If

                    ' The option prices gathered in PriceFinORtoppo are added once here. When
                    ' chkOptNo is checked this block is skipped, and no option reaches the total.
                    PriceScalata += PriceFinORtoppo
                End If

                ' A total line is added when options, fins or the no-fans deduction change the
                ' per-unit price, or when there are several units. For example, a per-unit
                ' price of 3000 × 3 units = 9000.
                If PriceScalata <> RICAVA_VALORE(Pricedata) / UnitsCount Or UnitsCount > 1 Then
                    ' The total is the adjusted per-unit price times the count, for example 2100 ×
                    ' 3 = 6300. A single unit with no option, fin or no-fans change prints no
                    ' total line.
                    TextBox4.Text = TextBox4.Text & vbCrLf & vbCrLf & GetStringToPrint(LUNG_MASSIMA, PrezzoCarico_x & " (x" & UnitsCount & ")") & vbTab & vbTab & (PriceScalata * UnitsCount) & vbTab & "Euro"
                End If

                ' As in the brine and unit branch, each Copy replaces the clipboard content,
                ' so only the last box copied (TextBox6) is left there.
                TextBox1.SelectAll()
                TextBox1.Copy()

                TextBox5.SelectAll()
                TextBox5.Copy()

                TextBox4.SelectAll()
                TextBox4.Copy()

                TextBox6.SelectAll()
                TextBox6.Copy()

                ' Only CONDENSER and DRY reach this branch, so one of these two panels is built
                ' unless an exception occurs.
                If TIPO_DATO_DA_RICERCARE = DATA_TYPE.CONDENSER Then
                    RemoveCondResult()

                    ' The condenser panel is built the same way as the unit and brine panels:
                    ' placed below the header, sized to the rest of the form and centred.
                    panelCondResult = New Panel
                    Dim titleHeight As Integer = lblHeaderTitle.Height + lblHeaderTitle.Location.Y
                    panelCondResult.Size = Me.Size
                    panelCondResult.Height = panelCondResult.Height - titleHeight
                    panelCondResult.Location = New Point(0, titleHeight)

                    condResult = New CondensersResult
                    condResult.txtLeft.Text = TextBox1.Text
                    condResult.txtRight1.Text = TextBox6.Text
                    condResult.txtRight2.Text = TextBox5.Text
                    condResult.txtPrices.Text = TextBox4.Text
                    condResult.priceText = Label26.Text
                    condResult.lblDimensions.Text = Translate("DIMENSIONS", printLang).ToUpper()
                    ' The condenser panel gets no second capacity, RH, fluid-flow or velocity
                    ' rows, so those values appear only inside the TextBox1 text.
                    condResult.lblCondCapacity.Text = CapacityTitle
                    condResult.lblCapacity.Text = CapacityValue
                    condResult.lblCondCapacityX.Text = CapacityXTitle
                    condResult.lblCapacityX.Text = CapacityXValue
                    condResult.lblCondAir.Text = AirTitle
                    condResult.lblCondFlow.Text = AirFlowTitle
                    condResult.lblFlow.Text = AirFlowValue
                    condResult.lblCondTempIn.Text = AirTempTitle
                    condResult.lblTempIn.Text = AirTempValue
                    condResult.lblCondAltitude.Text = AltitudeTitle
                    condResult.lblAltitude.Text = AltitudeValue
                    condResult.lblCondFluid.Text = FluidTitle
                    condResult.lblFluid.Text = FluidValue
                    condResult.lblCondTempCond.Text = FluidTempTitle
                    condResult.lblTempCond.Text = FluidTempValue
                    condResult.lblCondPressureDrop.Text = PressureDropTitle
                    condResult.lblPressureDrop.Text = PressureDropValue
                    condResult.lblCondFans.Text = FansTitle
                    condResult.lblCondNr.Text = FansNrTitle
                    condResult.lblNr.Text = FansNrValue
                    condResult.lblCondDiameter.Text = DiameterTitle
                    condResult.lblDiameter.Text = DiameterValue
                    condResult.lblCondRPM.Text = RPMTitle
                    condResult.lblRPM.Text = RPMValue
                    condResult.lblCondSupplyLine.Text = SupplyLineTitle
                    condResult.lblSupplyLine.Text = SupplyLineValue
                    condResult.lblCondCurrent.Text = CurrentTitle
                    condResult.lblCurrent.Text = CurrentValue
                    condResult.lblCondFansCapacity.Text = FansCapacityTitle
                    condResult.lblFansCapacity.Text = FansCapacityValue
                    condResult.lblCondNoise.Text = NoiseTitle
                    condResult.lblCondPressureLevel.Text = PressureLevelTitle
                    condResult.lblPressureLevel.Text = PressureLevelValue
                    condResult.lblCondDistance.Text = DistanceTitle
                    condResult.lblDistance.Text = DistanceValue
                    ' Sound power appears on the condenser and dry panels only. The brine and unit
                    ' panel code does not set it.
                    condResult.lblCondNoiseSoundPowerLevel.Text = SoundPowerTitle
                    condResult.lblNoiseSoundPowerLevel.Text = SoundPowerValue
                    condResult.lblCondExchanger.Text = ExchangerTitle
                    condResult.lblCondFins.Text = FinsTitle
                    condResult.lblCondFinsMaterial.Text = FinsMaterialTitle
                    condResult.lblCondFinsPitch.Text = FinsPitchTitle
                    condResult.lblCondSurface.Text = SurfaceTitle
                    condResult.lblCondTubes.Text = TubesTitle
                    condResult.lblCondMaterial.Text = TubesMaterialTitle
                    condResult.lblCondVolume.Text = VolumeTitle
                    condResult.lblCondHeaders.Text = HeadersTitle
                    condResult.lblCondHeadersMaterial.Text = HeadersMaterialTitle
                    condResult.lblCondIn.Text = InTitle
                    condResult.lblCondOut.Text = OutTitle
                    condResult.lblFinsMaterial.Text = FinsMaterialValue
                    condResult.lblFinsPitch.Text = FinsPitchValue
                    condResult.lblSurface.Text = SurfaceValue
                    condResult.lblMaterial.Text = TubesMaterialValue
                    condResult.lblVolume.Text = VolumeText
                    condResult.lblHeadersMaterial.Text = HeadersMaterialValue
                    condResult.lblIn.Text = InValue
                    condResult.lblOut.Text = OutValue
                    condResult.lblCondLength.Text = LengthTitle
                    condResult.lblCondWidth.Text = WidthTitle
                    condResult.lblCondHeight.Text = HeightTitle
                    condResult.lblCondWeight.Text = WeightTitle
                    condResult.lblPrice.Text = PurgeStringPriceFromSpaces(TextBox4.Text)
                    condResult.lblLength.Text = LengthValue
                    condResult.lblWidth.Text = WidthValue
                    condResult.lblHeight.Text = HeightValue
                    condResult.lblWeight.Text = WeightValue

                    If regCtl.RenlaZoModPrint Then
                        condResult.panModify.Visible = True
                        condResult.panModify.BringToFront()
                    End If

                    condResult.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

                    condResult.Location = New Point((panelCondResult.Size.Width - condResult.Size.Width) / 2,
                                                    (panelCondResult.Size.Height - condResult.Size.Height) / 2)
                    panelCondResult.Controls.Add(condResult)
                    Me.Controls.Add(panelCondResult)
                    panelCondResult.BringToFront()
                    lblHomeUnit.BringToFront()
                    lblHelpdesk.BringToFront()

                    ' With several units, ourRif carries "(xN)" so the reference matches the
                    ' total price line.
                    If UnitsCount > 1 Then
                        condResult.ourRif = COD_STAMPA_BATTERIA & Suffisso_Codice_Belnotor & " (x" & UnitsCount & ")"
                    Else
                        condResult.ourRif = COD_STAMPA_BATTERIA & Suffisso_Codice_Belnotor
                    End If
                    ' The fan note is added after any "(xN)" suffix, so ourRif reads, for example,
                    ' the code, then " (x3)", then " [note]".
                    If SelectedFan.NOTE <> "" Then
                        condResult.ourRif &= " [" & SelectedFan.NOTE & "]"
                    End If

                    ' The drawing name is a series letter, then rows "x" columns, then the
                    ' configuration letter. Without fans the configuration letter is "N". For
                    ' example, series "B" with 2 rows and 4 columns in "H" gives "\S2x4H.wmf".
                    If MyRecord("SERIE") = "A" Or MyRecord("SERIE") = "D" Then
                        ' SERIE "A" and "D" share the "B" prefix, and "B" becomes "S". "V" and "I"
                        ' keep their own letter, and any other series uses "L".
                        BatteryPriceString = "B"
                    ElseIf MyRecord("SERIE") = "B" Then
                        BatteryPriceString = "S"
                    ElseIf MyRecord("SERIE") = "V" Then
                        BatteryPriceString = "V"
                    ElseIf MyRecord("SERIE") = "I" Then
                        BatteryPriceString = "I"
                    Else
                        BatteryPriceString = "L"
                    End If
                    BatteryPriceString = BatteryPriceString & MyRecord("RIGA") & "x" & MyRecord("COL")
                    ' The name without the configuration letter is kept here so the fallback to
                    ' the "H" drawing below can be built from it.
                    Dim lastBatteryPriceString As String = BatteryPriceString

                    Dim ConfSuffix As String = Nothing
                    If chkCondenserBrineNoFans.Checked Then
                        ' Without fans the drawing suffix is "N" whatever configuration is
                        ' selected in cmbConfCondersersBrine.
                        ConfSuffix = "N"
                    Else
                        ConfSuffix = Strings.Left(cmbConfCondersersBrine.Text, 1)
                    End If
                    BatteryPriceString &= ConfSuffix
                    condResult.file = "\" & BatteryPriceString & ".wmf"

                    ' U and N drawings that do not exist fall back to the H drawing for the
                    ' same coil.
                    If Not File.Exists(condResult.file) And (ConfSuffix = "U" Or ConfSuffix = "N") Then
                        condResult.file = "\" & lastBatteryPriceString & "H.wmf"
                    End If

                    resultText = Nothing
                    If lblNotReliable.Visible Then
                        resultText = lblNotReliable.Text
                    End If
                    ' The warning compares the inlet air text with the fan TMAX. CDbl throws
                    ' if the text is not numeric.
                    If CDbl(txtTempAirIn.Text) > SelectedFan.TMAX Then
                        If resultText Is Nothing Then
                            resultText = ""
                        Else
                            resultText &= vbCrLf
                        End If
                        ' The temperature warning uses countryLang, like the velocity warning, and
                        ' is joined to earlier text with a line break.
                        resultText = resultText & Translate("Tair > Tfan(max)", countryLang) & " . " & Translate("Please contact the technical department", countryLang)
                    End If
                    If regCtl.RenlaZoModPrint Then
                        condResult.lblContactTechOffice.Visible = False
                        condResult.txtContactTechOffice.Visible = (resultText IsNot Nothing)
                        condResult.txtContactTechOffice.Text = resultText
                    Else
                        condResult.txtContactTechOffice.Visible = False
                        condResult.lblContactTechOffice.Visible = (resultText IsNot Nothing)
                        condResult.lblContactTechOffice.Text = resultText
                    End If
                ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
                    RemoveDryResult()

                    panelDryResult = New Panel
                    Dim titleHeight As Integer = lblHeaderTitle.Height + lblHeaderTitle.Location.Y
                    panelDryResult.Size = Me.Size
                    panelDryResult.Height = panelDryResult.Height - titleHeight
                    panelDryResult.Location = New Point(0, titleHeight)

                    dryResult = New DryResult
                    dryResult.txtLeft.Text = TextBox1.Text
                    dryResult.txtRight1.Text = TextBox6.Text
                    dryResult.txtRight2.Text = TextBox5.Text
                    dryResult.txtPrices.Text = TextBox4.Text
                    dryResult.priceText = Label26.Text
                    dryResult.lblDimensions.Text = Translate("DIMENSIONS", printLang).ToUpper()
                    dryResult.lblCondCapacity.Text = CapacityTitle
                    dryResult.lblCapacity.Text = CapacityValue
                    ' Of the dry and condenser panels, only the dry panel shows the second
                    ' capacity, RH, fluid-flow and velocity rows.
                    dryResult.lblCondCapacity2.Text = RecalcCapacityTitle
                    dryResult.lblCapacity2.Text = RecalcCapacityValue
                    dryResult.lblCondCapacityX.Text = CapacityXTitle
                    dryResult.lblCapacityX.Text = CapacityXValue
                    dryResult.lblCondAir.Text = AirTitle
                    dryResult.lblCondFlow.Text = AirFlowTitle
                    dryResult.lblFlow.Text = AirFlowValue
                    dryResult.lblCondTempIn.Text = AirTempTitle
                    dryResult.lblTempIn.Text = AirTempValue
                    dryResult.lblCondRHIN.Text = RHTitle
                    dryResult.lblRHIN.Text = RHValue
                    dryResult.lblCondAltitude.Text = AltitudeTitle
                    dryResult.lblCondFluidFlow.Text = FluidFlowTitle
                    dryResult.lblFluidFlow.Text = FluidFlowValue
                    dryResult.lblCondFluidVelocity.Text = FluidVelocityTitle
                    dryResult.lblFluidVelocity.Text = FluidVelocityValue
                    dryResult.lblAltitude.Text = AltitudeValue
                    dryResult.lblCondFluid.Text = FluidTitle
                    dryResult.lblFluid.Text = FluidValue
                    dryResult.lblCondTempCond.Text = FluidTempTitle
                    dryResult.lblTempCond.Text = FluidTempValue
                    dryResult.lblCondPressureDrop.Text = PressureDropTitle
                    dryResult.lblPressureDrop.Text = PressureDropValue
                    dryResult.lblCondFans.Text = FansTitle
                    dryResult.lblCondNr.Text = FansNrTitle
                    dryResult.lblNr.Text = FansNrValue
                    dryResult.lblCondDiameter.Text = DiameterTitle
                    dryResult.lblDiameter.Text = DiameterValue
                    dryResult.lblCondRPM.Text = RPMTitle
                    dryResult.lblRPM.Text = RPMValue
                    dryResult.lblCondSupplyLine.Text = SupplyLineTitle
                    dryResult.lblSupplyLine.Text = SupplyLineValue
                    dryResult.lblCondCurrent.Text = CurrentTitle
                    dryResult.lblCurrent.Text = CurrentValue
                    dryResult.lblCondFansCapacity.Text = FansCapacityTitle
                    dryResult.lblFansCapacity.Text = FansCapacityValue
                    dryResult.lblCondNoise.Text = NoiseTitle
                    dryResult.lblCondPressureLevel.Text = PressureLevelTitle
                    dryResult.lblPressureLevel.Text = PressureLevelValue
                    dryResult.lblCondDistance.Text = DistanceTitle
                    dryResult.lblDistance.Text = DistanceValue
                    dryResult.lblCondNoiseSoundPowerLevel.Text = SoundPowerTitle
                    dryResult.lblNoiseSoundPowerLevel.Text = SoundPowerValue
                    dryResult.lblCondExchanger.Text = ExchangerTitle
                    dryResult.lblCondFins.Text = FinsTitle
                    dryResult.lblCondFinsMaterial.Text = FinsMaterialTitle
                    dryResult.lblCondFinsPitch.Text = FinsPitchTitle
                    dryResult.lblCondSurface.Text = SurfaceTitle
                    dryResult.lblCondTubes.Text = TubesTitle
                    dryResult.lblCondMaterial.Text = TubesMaterialTitle
                    dryResult.lblCondVolume.Text = VolumeTitle
                    dryResult.lblCondHeaders.Text = HeadersTitle
                    dryResult.lblCondHeadersMaterial.Text = HeadersMaterialTitle
                    dryResult.lblCondIn.Text = InTitle
                    dryResult.lblCondOut.Text = OutTitle
                    dryResult.lblFinsMaterial.Text = FinsMaterialValue
                    dryResult.lblFinsPitch.Text = FinsPitchValue
                    dryResult.lblSurface.Text = SurfaceValue
                    dryResult.lblMaterial.Text = TubesMaterialValue
                    dryResult.lblVolume.Text = VolumeText
                    dryResult.lblHeadersMaterial.Text = HeadersMaterialValue
                    dryResult.lblIn.Text = InValue
                    dryResult.lblOut.Text = OutValue
                    dryResult.lblCondLength.Text = LengthTitle
                    dryResult.lblCondWidth.Text = WidthTitle
                    dryResult.lblCondHeight.Text = HeightTitle
                    dryResult.lblCondWeight.Text = WeightTitle
                    dryResult.lblPrice.Text = PurgeStringPriceFromSpaces(TextBox4.Text)
                    dryResult.lblLength.Text = LengthValue
                    dryResult.lblWidth.Text = WidthValue
                    dryResult.lblHeight.Text = HeightValue
                    dryResult.lblWeight.Text = WeightValue

                    If regCtl.RenlaZoModPrint Then
                        dryResult.panModify.Visible = True
                        dryResult.panModify.BringToFront()
                    End If

                    dryResult.COD_STAMPA_BATTERIA = COD_STAMPA_BATTERIA

                    dryResult.Location = New Point((panelDryResult.Size.Width - dryResult.Size.Width) / 2,
                                                   (panelDryResult.Size.Height - dryResult.Size.Height) / 2)
                    panelDryResult.Controls.Add(dryResult)
                    Me.Controls.Add(panelDryResult)
                    panelDryResult.BringToFront()
                    lblHomeUnit.BringToFront()
                    lblHelpdesk.BringToFront()

                    ' As on the condenser panel, ourRif adds "(xN)" for several units and then the
                    ' fan note.
                    If UnitsCount > 1 Then
                        dryResult.ourRif = COD_STAMPA_BATTERIA & Suffisso_Codice_Belnotor & " (x" & UnitsCount & ")"
                    Else
                        dryResult.ourRif = COD_STAMPA_BATTERIA & Suffisso_Codice_Belnotor
                    End If
                    If SelectedFan.NOTE <> "" Then
                        dryResult.ourRif &= " [" & SelectedFan.NOTE & "]"
                    End If

                    ' The series-to-prefix mapping is the same as for the condenser drawing.
                    If MyRecord("SERIE") = "A" Or MyRecord("SERIE") = "D" Then
                        BatteryPriceString = "B"
                    ElseIf MyRecord("SERIE") = "B" Then
                        BatteryPriceString = "S"
                    ElseIf MyRecord("SERIE") = "V" Then
                        BatteryPriceString = "V"
                    ElseIf MyRecord("SERIE") = "I" Then
                        BatteryPriceString = "I"
                    Else
                        BatteryPriceString = "L"
                    End If
                    ' The dry drawing name always ends with the configuration letter and has
                    ' no fallback drawing.
                    BatteryPriceString = BatteryPriceString & MyRecord("RIGA") & "x" & MyRecord("COL") & Strings.Left(cmbConfCondersersBrine.Text, 1)
                    dryResult.file = "\" & BatteryPriceString & ".wmf"

                    resultText = Nothing
                    If lblNotReliable.Visible Then
                        resultText = lblNotReliable.Text
                    End If
                    ' These two checks replace any text gathered so far with the above-55
                    ' label text instead of appending to it. The velocity and fan-limit checks
                    ' below append, so they must stay after these two.
                    If REcalcAirTOut > 55 And Not dryResult.lblContactTechOffice.Visible Then
                        resultText = dryResult.lblTemperatureAbove55.Text
                    End If
                    ' This check sets the same label text as the check above it, so when both
                    ' conditions hold the result is still that one text.
                    If REcalcAirTOut > SelectedFan.TMAX And Not dryResult.lblContactTechOffice.Visible Then
                        resultText = dryResult.lblTemperatureAbove55.Text
                    End If
                    If VELOCITA_FLUIDO > 2 Then
                        If resultText Is Nothing Then
                            resultText = ""
                        Else
                            resultText &= vbCrLf
                        End If
                        resultText = resultText & Translate("Fluid velocity", countryLang) & " > 2 m/s. " & Translate("Please contact the technical department", countryLang)
                    End If
                    ' The fan temperature limit is checked against the recalculated outlet air
                    ' temperature here. The condenser branch checks it against the inlet air
                    ' text.
                    If REcalcAirTOut > SelectedFan.TMAX Then
                        ' When REcalcAirTOut is above TMAX, the text set above is kept and the
                        ' fan-limit warning is appended after it, so both appear.
                        If resultText Is Nothing Then
                            resultText = ""
                        Else
                            resultText &= vbCrLf
                        End If
                        resultText = resultText & Translate("Tair > Tfan(max)", countryLang) & " . " & Translate("Please contact the technical department", countryLang)
                    End If

                    If regCtl.RenlaZoModPrint Then
                        dryResult.lblContactTechOffice.Visible = False
                        dryResult.txtContactTechOffice.Visible = (resultText IsNot Nothing)
                        dryResult.txtContactTechOffice.Text = resultText
                    Else
                        dryResult.txtContactTechOffice.Visible = False
                        dryResult.lblContactTechOffice.Visible = (resultText IsNot Nothing)
                        dryResult.lblContactTechOffice.Text = resultText
                    End If
                    If regCtl.RenlaZoModPrint Then
                        dryResult.lblContactTechOffice.Visible = False
                    Else
                        dryResult.txtContactTechOffice.Visible = False
                    End If
                End If
            End If

        Catch ex As Exception
            ' Panels that were removed before the failure are not rebuilt. Only the error
            ' message is shown.
            ShowErrorMessage()
        End Try
    End Sub

End Class
