' Drives the RECALC engine for the form's selected coil and turns its results into the shared
' fields the rest of the form reads. calc_cooling (brine coils) and calc_heating (dry coolers)
' each gather inputs from text boxes, combos and pack fields, make one engine run at a given
' circuit count, and rescale the outputs into CAPACITA_RECALC, PERDITA_DI_CARICO and related
' fields. calc_heating_cycle and calc_cooling_cycle repeat those runs, changing the circuit count
' until the pressure drop lies between the typed limits, then set CODICE_RECALC and N_CIRCUITI
' from the last run. DIMENSIONI_PACCO has to run before any engine run, since the pack size and
' the circuit ceiling come from the _PACCO fields it sets. picPrint_Click picks one of these flows
' by data type before calling STAMPA, and the check box handlers keep the wiring and speed-control
' options mutually exclusive.
Imports System.Data.SqlClient
Imports RenlaZo.TracerToolManager
Imports RenlaZo.Definitions
Imports System.Data.Odbc

Partial Public Class MainForm
   Inherits Form

   ''' <summary>
   ''' Makes one engine run for a brine coil at nCircuits circuits. nRows, maxTubes and tubesForRank
   ''' come back from the coil code, code gets the engine's coil code, and rvCalc gets the engine's
   ''' return value, or -1 when the call throws. minCapacity and maxCapacity are the capacity band
   ''' in thousands (0 and 0 when there is none) and go to the engine unchanged. Text that does not
   ''' convert makes CDbl throw before the engine call; nothing here catches it, so the exception
   ''' reaches the caller's Catch.
   ''' </summary>
   Public Sub calc_cooling(coilCode As String,
                            nCircuits As Int32,
                            airFlowRate As Double,
                            ByRef maxTubes As Double,
                            ByRef nRows As Integer,
                            ByRef tubesForRank As Double,
                            ByRef code As String,
                           minCapacity As Double,
                            maxCapacity As Double,
                            ByRef rvCalc As Int32)


      ' Set at the start so a failure from an earlier pass of the cycle does not carry over; only
      ' a nonzero engine return clears it again, at the end.
      REcalcOk = True


      ' These locals are read after the RECALC call as its results; only some of them are copied
      ' into form fields below.
      Dim CAPACITA_KW As Double
      Dim DEW_POINT As Double
      Dim UMIDITA_ASSOLUTA_USCITA As Double
      Dim TEMPERATURA_AR_USCITA As Double
      Dim CONSUMO As Double
      Dim ENERGY_DISSIPATION As Double
      Dim MATERIAL_FACTOR As Double
      Dim ENTHALPY_INDEX As Double
      Dim TEMPERATURA_FLUIDO_USCITA As Double
      Dim PORTATA_FLUIDO_CALC As Double
      Dim VELOCITA_FLUIDO_CALC As Double
      Dim PERDITA_DI_CARICO_CALC As Double
      Dim CAPACITA_CALC As Double
      Dim CAPACITA_RECALC_BATTERIA_VUOTA As Double
      Dim ENTALPIA_FLUIDO_USCITA As Double
      Dim PORTATA_FRIGORIGENO As Double
      Dim TITRAZIONE_USCITA As Double
      Dim VALORE_CIRCOLAZIONE As Double
      Dim FATTORE_RIDUZIONE As Double
      Dim LIQUID_TEMPERATURE As Double
      Dim FLUID_STEAM As Double
      Dim FLUID_VOLUME As Double
      Dim ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA As Double
      Dim ENTALPIA_FLUIDO_USCITA_RFG As Double
      Dim FLUID_PRESSURE As Double
      Dim KG_H_D_FLUID_EVAPORATION As Double
      Dim PERDITA_DI_CARICO_ARIA As Double
      Dim VELOCITA_ARIA As Double
      Dim UMIDITA_RELATIVA_USCITA As Double

      ' Brine runs pass 2 here, while calc_heating passes 1.
      Dim GRAVITA As Integer = 2
      Dim MATERIALE_TUBI As Integer = 0
      Dim OUT_MESSAGE As String
      Dim GEOMETRIA As Integer = 0
      Dim MS_USCITA As Integer = 0
      Dim LEV_JPBAT As Integer = 0
      Dim PASSO_ALETTE As Double = 0
      Dim ALTEZZA_BATTERIA As Integer = 0
      Dim LUNGHEZZA_BATTERIA As Integer = 0

      ' Also fills the caller's nRows, maxTubes and tubesForRank, because they are passed straight
      ' through ByRef.
      GetPropertiesFromCoilCode(coilCode, MATERIALE_TUBI, GEOMETRIA, MS_USCITA, LEV_JPBAT, PASSO_ALETTE, ALTEZZA_BATTERIA, LUNGHEZZA_BATTERIA, nRows, maxTubes, tubesForRank)

      Dim TIPO_FLUIDO_RAFF As Integer = 0
      Dim PERC_GLICOLE As Double = 0
      GetValuesFromFluid(TIPO_FLUIDO_RAFF, PERC_GLICOLE)

      Dim TEMPERATURA_ARIA_IN As Double = CDbl(cmbTempIn.Text)
      ' The box holds a percentage and the engine takes a fraction, so 60 becomes 0.6.
      Dim UMIDITA_RELATIVA_IN As Double = CDbl(txtRHIN.Text) / 100.0
      Dim TEMPERATURA_FLUIDO_IN As Double = CDbl(txtTemp.Text)

      Dim PORTATA_FLUIDO_USCITA_RFG As Double = 0
      Dim PORTATA_FLUIDO_USCITA As Double = 0
      ' Only one of the two brine inputs is set and the other stays 0: in flow-rate mode the flow
      ' (txtFlow / 1000, so 2500 becomes 2.5), otherwise the outlet temperature from txtTempOut.
      If lastBrineInputMode = INPUT_MODE.FLOWRATE Then
         PORTATA_FLUIDO_USCITA = CDbl(txtFlow.Text) / 1000
      Else
         PORTATA_FLUIDO_USCITA_RFG = CDbl(txtTempOut.Text)
      End If

      Dim TIPO_CALC As Integer = 0

      Dim NEp As Double = 1
      Dim RF_SURRISCALDAMENTO_GAS As Double = -1
      Dim xN_CIRCUITI As Double = 3

      Dim ANTIELECTROSPARK_NRIGHE As Integer = 0

      Dim SF_RECALC As Double = 200000
      Dim WPO As Double = 0
      ' safetyFactor is a form field. Blank or non-numeric text leaves it 0, a negative value is
      ' clamped to 0, and 10 becomes 0.1.
      safetyFactor = 0
      Try
         safetyFactor = Double.Parse(txtREcalcSF.Text) / 100.0
      Catch ex As Exception
      End Try
      If safetyFactor <= 0 Then safetyFactor = 0

      Dim ASL As Double = CDbl(txtASL.Text)
      Dim POT_FRIGO_FLUIDO_USCITA As Double = 0
      Dim TEMPERATURA_ARIA_USCITA As Double = 0
      Dim TEMPERATURA_ARIA_USCITA2 As Double = 0
      Dim UMIDITA_ASSOLUTA_USCITA2 As Double = 0
      Dim UMIDITA_RELATIVA_USCITA2 As Double = 0
      Dim XCALC As Double = 0
      Dim YCALC As Double = 0
      Dim TipoModello As Integer = 1
      Dim FATTORE_SPORCAMENTO As Double = 1
      Dim COEFF_ICE_THICKNESS As Double = 0
      ' The combo's index is passed as a number; with nothing selected SelectedIndex is -1.
      Dim AIRPROP As Double = cmbAirProperties.SelectedIndex
      Dim OUT_INFO As String = 0
      Dim ICE_THICKNESS_USER As Double = 0
      Dim BP_REH As Double = 0
      Dim COMPRESSOR_POWER As Double = 0
      Dim DROPLET_DISTANCE As Double = 0
      Dim LOGGER_ENABLE As Integer = 1
      Dim SURFACE_AREA As Double = 0
      Dim PERIMETER As Double = 0
      Dim FLUID_SURFACE_AREA As Double = 0
      Dim CONSUMO_OUT_ASP As Double = 0
      Dim EMPTY_PASS As Integer = 0
      Dim CONFRONTO_LIMITE_VEL As Double = 0
      Dim CONFRONTO_LIMITE_AR_SECCA As Double = 0
      Dim AR_SECCA As Double = 0
      Dim CONFRONTO_LIMITE_MINIMO_AR_SECCA As Double = 0
      Dim TERMOSTATO_ENABLE As Integer = 0
      Dim CONTROLLO_USCITA_ABBATTITORE As Double = 0

      Dim REcalcPassword As String = GlobalVars.regCtl.REcalcPassword

      Try
         ' All the inputs go to the engine in one call. The results come back in the locals
         ' declared above and in the form fields _UMIDITA2IN and _UMIDITA2OUT.
         rvCalc = RECALC(GRAVITA, MATERIALE_TUBI, GEOMETRIA, LEV_JPBAT, PASSO_ALETTE, MS_USCITA, TIPO_CALC,
                         TIPO_FLUIDO_RAFF, PERC_GLICOLE, NEp, RF_SURRISCALDAMENTO_GAS, xN_CIRCUITI, ANTIELECTROSPARK_NRIGHE,
                         SF_RECALC, ASL, WPO, safetyFactor, airFlowRate, POT_FRIGO_FLUIDO_USCITA, TEMPERATURA_ARIA_IN,
                         UMIDITA_RELATIVA_IN, TEMPERATURA_ARIA_USCITA, TEMPERATURA_FLUIDO_IN, PORTATA_FLUIDO_USCITA_RFG,
                         TEMPERATURA_ARIA_USCITA2, UMIDITA_ASSOLUTA_USCITA2, UMIDITA_RELATIVA_USCITA2, PORTATA_FLUIDO_USCITA,
                         XCALC, YCALC, LUNGHEZZA_BATTERIA, ALTEZZA_BATTERIA, nRows, nCircuits, TipoModello, FATTORE_SPORCAMENTO,
                         CAPACITA_KW, DEW_POINT, UMIDITA_ASSOLUTA_USCITA, _UMIDITA2IN, TEMPERATURA_AR_USCITA, _UMIDITA2OUT,
                         CONSUMO, ENERGY_DISSIPATION, MATERIAL_FACTOR, ENTHALPY_INDEX, TEMPERATURA_FLUIDO_USCITA,
                         SURFACE_AREA, PERIMETER, FLUID_SURFACE_AREA, PORTATA_FLUIDO_CALC, VELOCITA_FLUIDO_CALC,
                         PERDITA_DI_CARICO_CALC, CAPACITA_CALC, CAPACITA_RECALC_BATTERIA_VUOTA, ENTALPIA_FLUIDO_USCITA,
                         PORTATA_FRIGORIGENO, TITRAZIONE_USCITA, VALORE_CIRCOLAZIONE, FATTORE_RIDUZIONE, LIQUID_TEMPERATURE,
                         FLUID_STEAM, FLUID_VOLUME, ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA, ENTALPIA_FLUIDO_USCITA_RFG,
                         FLUID_PRESSURE, KG_H_D_FLUID_EVAPORATION, PERDITA_DI_CARICO_ARIA, VELOCITA_ARIA, UMIDITA_RELATIVA_USCITA,
                         code, OUT_MESSAGE, COEFF_ICE_THICKNESS, REcalcPassword, AIRPROP, OUT_INFO,
                         ICE_THICKNESS_USER, BP_REH, COMPRESSOR_POWER, DROPLET_DISTANCE, LOGGER_ENABLE, GlobalVars.TimeoutMS,
                         CONSUMO_OUT_ASP, EMPTY_PASS, CONFRONTO_LIMITE_VEL, CONFRONTO_LIMITE_AR_SECCA, AR_SECCA,
                         CONFRONTO_LIMITE_MINIMO_AR_SECCA, 0, TERMOSTATO_ENABLE, CONTROLLO_USCITA_ABBATTITORE,
                         minCapacity, maxCapacity)

      Catch ex As Exception
         ' -1 is neither 0, 1041 nor 1042, so ContinueRecalc treats it as an engine failure and
         ' ends the search.
         rvCalc = -1
      End Try

      ' In flow-rate mode the computed outlet temperature is shown back to the user. flowRateWork
      ' is True only around this write, and RIPULISCI2 returns at once while it is set.
      If lastBrineInputMode = INPUT_MODE.FLOWRATE Then
         flowRateWork = True
         txtTempOut.Text = TEMPERATURA_FLUIDO_USCITA
         flowRateWork = False
      End If


      ' Fractions back to percentages: 0.45 becomes 45.
      _UMIDITA2IN *= 100.0
      _UMIDITA2OUT *= 100.0
      PERDITA_DI_CARICO_ARIA *= 1000.0
      ' This undoes the /1000 applied to the flow on input, so 2.5 becomes 2500 again.
      PORTATA_FLUIDO_CALC *= 1000.0

      VELOCITA_FLUIDO = VELOCITA_FLUIDO_CALC

      PORTATA_FLUIDO = PORTATA_FLUIDO_CALC

      PERDITA_DI_CARICO_CALC *= 0.001

      ' PERDITA_DI_CARICO is the value both cycle functions compare against the pressure-drop
      ' limits, after the 0.001 scale (45000 becomes 45).
      PERDITA_DI_CARICO = PERDITA_DI_CARICO_CALC

      CAPACITA_CALC *= 0.001

      ' Scaled by 0.001 as well: 123456 becomes 123.456. The rounded CAPACITA_RECALC is what the
      ' cycles test against the capacity band divided by 1000.
      CAPACITA_RECALC = CAPACITA_CALC

      ' Rounding depends on size: 45.678 gives 45.68, 123.456 gives 123.5 and 456.7 gives 457. A
      ' value of exactly 100 passes neither of the first two tests and is rounded to a whole
      ' number.
      If CAPACITA_RECALC < 100 Then
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 2)
      ElseIf ((CAPACITA_RECALC > 100) And (CAPACITA_RECALC < 300)) Then
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 1)
      Else
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 0)
      End If

      ' When the engine gives 0 for the empty-coil capacity, the run's capacity is used in its
      ' place.
      If CAPACITA_RECALC_BATTERIA_VUOTA = 0 Then
         CAPACITA_RECALC_BATTERIA_VUOTA = CAPACITA_CALC
      End If
      CAPACITA_RECALC_BATTERIA_VUOTA *= 0.001

      ENTALPIA_FLUIDO_USCITA *= 1000.0

      PORTATA_FRIGORIGENO *= 1000.0

      ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA *= 0.001

      ENTALPIA_FLUIDO_USCITA_RFG *= 0.001

      ' Any nonzero engine return, including the -1 from an exception, marks the run as failed for
      ' the calling cycle.
      If rvCalc <> 0 Then REcalcOk = False

      ' picPrint_Click resets this to Nothing before every print, so it only holds a value after a
      ' run in the current print.
      REcalcAirTOut = TEMPERATURA_AR_USCITA


   End Sub
   ''' <summary>
   ''' Searches for a dry-cooler circuit count. It steps inline on the pressure drop, running
   ''' calc_heating once per pass, and returns the REcalcOk of the last run. It returns False at
   ''' once for an empty code, and also when a failed run leaves ContinueRecalc no next count.
   ''' </summary>
   Public Function calc_heating_cycle(batteryCode As String,
                                      selectedItem As DryCondenserData,
                                      selectedFan As Fan,
                                      capacityFilter As Boolean,
                                      capacityValueForFilter As Double) As Boolean
      ' Returns before touching any shared field, so the results of the previous calculation stay
      ' as they were.
      If batteryCode = "" Then Return False

      ' Both calls must come before the loop: calc_heating passes the _PACCO sizes and the fields
      ' set by DATI_TECNICI to the engine, and TT_PACCO * RANGHI_PACCO is the circuit ceiling
      ' below.
      DIMENSIONI_PACCO(batteryCode)
      DATI_TECNICI(selectedItem)
      REcalcOk = True

      Dim code As String
      Dim MAX_EXPANDED As Boolean
      MAX_EXPANDED = False
      Dim iterations As Int32
      Dim NCIRC_ As Integer = 1
      Dim con_NCIRC As Boolean = False


      Try
         ' A count typed in txtREcalcCCC fixes the circuits, and con_NCIRC then ends the loop
         ' after one run. Blank or non-integer text keeps 1 and searches. In the one-line If
         ' below, both statements run only when the count is zero or negative, so such a value
         ' also falls back to searching from 1.
         NCIRC_ = Integer.Parse(txtREcalcCCC.Text)
         con_NCIRC = True
      Catch ex As Exception
      End Try
      If NCIRC_ <= 0 Then NCIRC_ = 1 : con_NCIRC = False

      Dim pressureDropMin, pressureDropMax As Double
      ' These conversions sit outside any Try, so limits that do not convert throw to the caller.
      pressureDropMin = CDbl(txtPressureDropMin.Text)
      pressureDropMax = CDbl(txtPressureDropMax.Text)

      iterations = 16
      code = Nothing
      Dim filterMinCapacity As Double = 0, filterMaxCapacity As Double = 0

      If capacityFilter = True Then
         ' The band is kept in thousands and the checks divide by 1000 again, so the two factors
         ' cancel. Dividing by BATTERIA_MULTIPLA_TMP gives each coil its share of the requested
         ' capacity.
         filterMinCapacity = capacityValueForFilter * (1.0 - PRECISION / 100.0) * tolerance * 1000 / BATTERIA_MULTIPLA_TMP
         filterMaxCapacity = capacityValueForFilter * (1.0 + PRECISION / 100.0) * (1 + tolerance) * 1000 / BATTERIA_MULTIPLA_TMP

      End If
      Dim circuitsId As Integer = 0
      Dim convertedCapacity As Int32 = 0
      ' Holds every count already run, so ContinueRecalc never sends the search back to one of
      ' them.
      Dim countsForStopLoop As New List(Of Int32)
      Dim previousCircuits As Int32 = 0
      Dim lastIncreaseDecrease As Int32 = 0
      Do


         ' Compared with NCIRC_ at the end of the pass; a pass that leaves the count unchanged
         ' ends the loop.
         previousCircuits = NCIRC_
         Try
            calc_heating(NCIRC_, selectedItem, selectedFan, code, filterMinCapacity, filterMaxCapacity, convertedCapacity)
         Catch ex As Exception
            ' An input that does not convert (flow, outlet temperature, altitude) fails the run, as
            ' an engine failure does.
            convertedCapacity = -1
            REcalcOk = False
         End Try
         ' A fixed count ends after its single run, whatever its pressure drop or capacity.
         If con_NCIRC Then

            Exit Do
         End If
         ' Checked only when the run succeeded and a band exists. 1041 and 1042 are the codes
         ' ContinueRecalc still accepts as able to steer the count.
         If REcalcOk = True And filterMinCapacity > 0 Then
            If CAPACITA_RECALC < filterMinCapacity / 1000 Then
               convertedCapacity = 1041
               REcalcOk = False
            Else
               If CAPACITA_RECALC > filterMaxCapacity / 1000 Then
                  convertedCapacity = 1042
                  REcalcOk = False
               End If
            End If
         End If
         ' For a failed run, ContinueRecalc either moves NCIRC_ (capacity out of band with a drop
         ' outside the limits) or ends the search, in which case the whole cycle fails.
         If REcalcOk = False Then
            If Not ContinueRecalc(False, circuitsId, iterations, NCIRC_, lastIncreaseDecrease, convertedCapacity, pressureDropMin, pressureDropMax, countsForStopLoop) Then Return False
            Continue Do
         End If
         ' ContinueRecalc records the count and returns False when inRange is True, so a run
         ' inside the limits ends the search here.
         If PERDITA_DI_CARICO > pressureDropMin And
            PERDITA_DI_CARICO < pressureDropMax Then
            If Not ContinueRecalc(True, circuitsId, iterations, NCIRC_, lastIncreaseDecrease, convertedCapacity, pressureDropMin, pressureDropMax, countsForStopLoop) Then
               Exit Do
            End If
            Continue Do
         End If
         ' Remembers the last count whose drop was outside the limits.
         circuitsId = NCIRC_
         ' A drop at or above the maximum calls for more circuits, up to one per tube.
         If PERDITA_DI_CARICO >= pressureDropMax Then 'troppa perdita

            If NCIRC_ >= TT_PACCO * RANGHI_PACCO Then
               Exit Do
            End If
            ' MAX_EXPANDED is set when an earlier pass had just stepped up by 1 and found the drop
            ' too low, so the count reverses at the finest step and the search stops.
            If MAX_EXPANDED = True Then
               Exit Do
            End If
            If lastIncreaseDecrease = -1 Then 'cambio comportamento
               Exit Do
            ElseIf lastIncreaseDecrease >= 0 Then
               If NCIRC_ = TT_PACCO * RANGHI_PACCO Then
                  Exit Do
               End If
               Do While iterations > 1 And (NCIRC_ + iterations) <= TT_PACCO * RANGHI_PACCO
                  iterations = iterations / 4
               Loop
               lastIncreaseDecrease = iterations
            Else
               NCIRC_ = NCIRC_ + lastIncreaseDecrease
               iterations = iterations / 4
               lastIncreaseDecrease = -iterations
            End If
            ' With the capacity filter, a count whose capacity falls outside the recomputed band
            ' ends the search instead of stepping further.
            If capacityFilter = True Then
               filterMinCapacity = capacityValueForFilter * (1.0 - PRECISION / 100.0) * 1000 / BATTERIA_MULTIPLA_TMP
               filterMaxCapacity = capacityValueForFilter * (1.0 + PRECISION / 100.0) * (1 + tolerance) * 1000 / BATTERIA_MULTIPLA_TMP
               If CAPACITA_RECALC < filterMinCapacity / 1000 Then
                  Exit Do
               Else
                  If CAPACITA_RECALC > filterMaxCapacity / 1000 Then
                     Exit Do
                  End If
               End If
            End If
         Else

            ' A drop too low at one circuit cannot be raised by removing circuits.
            If NCIRC_ = 1 Then 'poco, ma non posso ridurre
               Exit Do
            End If

            If lastIncreaseDecrease = 1 Then
               MAX_EXPANDED = True
            End If
            If lastIncreaseDecrease >= 0 Then
               If NCIRC_ = 1 Then
                  Exit Do
               End If

               Do While iterations > 1 And (NCIRC_ - iterations) > 0
                  iterations = iterations / 4
               Loop
               lastIncreaseDecrease = -iterations
            Else
               NCIRC_ = NCIRC_ - lastIncreaseDecrease
               iterations = iterations / 4
               lastIncreaseDecrease = iterations
            End If
            If capacityFilter = True Then
               filterMinCapacity = capacityValueForFilter * (1.0 - PRECISION / 100.0) * tolerance * 1000 / BATTERIA_MULTIPLA_TMP
               filterMaxCapacity = capacityValueForFilter * (1.0 + PRECISION / 100.0) * 1000 / BATTERIA_MULTIPLA_TMP
               If CAPACITA_RECALC < filterMinCapacity / 1000 Then
                  Exit Do
               Else
                  If CAPACITA_RECALC > filterMaxCapacity / 1000 Then
                     Exit Do
                  End If
               End If
            End If
         End If

         ' Applies the chosen step and caps the count at the number of tubes, TT_PACCO *
         ' RANGHI_PACCO.
         NCIRC_ += lastIncreaseDecrease
         NCIRC_ = Math.Min(NCIRC_, TT_PACCO * RANGHI_PACCO)

         If previousCircuits = NCIRC_ Then
            Exit Do
         End If
      Loop


      ' Both limits are exclusive, so a final drop equal to either limit also gets the "*" mark.
      If PERDITA_DI_CARICO > pressureDropMin And
        PERDITA_DI_CARICO < pressureDropMax Then
         PERDITA_DI_CARICO_SIGN = ""
      Else
         PERDITA_DI_CARICO_SIGN = "*"
      End If
      ' Set from the last run, which may lie outside the limits when the search ended at a bound.
      CODICE_RECALC = code
      N_CIRCUITI = NCIRC_
      Return REcalcOk
   End Function
   ''' <summary>
   ''' The twin of calc_heating_cycle for a brine-cooler coil: it searches for a circuit count
   ''' whose pressure drop lies strictly between the two limits, each pass running calc_cooling
   ''' once, and ContinueRecalc picks every next count. A coil that comes in as Nothing is looked
   ''' up from the code and handed back. The air flow is the coil's for the code's variant
   ''' (character 14 "6" and character 17 "Y", as STAMPA reads them), corrected for the supply.
   ''' A brine unit has one coil, so the capacity band is not split as for the dry coolers.
   ''' </summary>
   Public Function calc_cooling_cycle(code As String,
                                      ByRef coil As Coil,
                                      capacityFilter As Boolean,
                                      capacityValueForFilter As Double) As Boolean
      If code = "" Then Return False
      If coil Is Nothing Then
         ' The coil found here goes back to the caller through ByRef, so a second call with the
         ' same variable skips the lookup.
         coil = CoilFunctions.GetData(TIPO_DATO_DA_RICERCARE, code, Obsoleti(), cmbTubesMaterial.Text)
         If coil Is Nothing Then Return False
      End If
      REcalcOk = True

      Dim airData As String = "ARIA"
      If Mid(code, 14, 1) = "6" Then airData &= "6"
      If Mid(code, 17, 1) = "Y" Then airData &= "Y"
      ' The coil's tabled air flow for the variant, multiplied by the supply correction. It is
      ' worked out once and is the same for every pass.
      Dim airFlowRate As Double = get_air_value(airData, coil) * BrineUnit_AirFlowRateSupplyCorrection(coil)

      Dim recalcCode As String = Nothing
      Dim maxTubes As Double = 0
      Dim nRows As Integer = 0
      Dim tubesForRank As Double = 0
      Dim iterations As Int32 = 16
      Dim NCIRC_ As Integer = 1
      Dim con_NCIRC As Boolean = False
      Try
         ' Same rule as calc_heating_cycle: a positive count typed in txtREcalcCCC runs once, and
         ' anything else searches from 1.
         NCIRC_ = Integer.Parse(txtREcalcCCC.Text)
         con_NCIRC = True
      Catch ex As Exception
      End Try
      If NCIRC_ <= 0 Then NCIRC_ = 1 : con_NCIRC = False

      Dim pressureDropMin, pressureDropMax As Double
      pressureDropMin = CDbl(txtPressureDropMin.Text)
      pressureDropMax = CDbl(txtPressureDropMax.Text)

      Dim filterMinCapacity As Double = 0, filterMaxCapacity As Double = 0
      If capacityFilter = True Then
         ' Kept in thousands, like the band in calc_heating_cycle; calc_cooling passes it to the
         ' engine as it is.
         filterMinCapacity = capacityValueForFilter * (1.0 - PRECISION / 100.0) * tolerance * 1000
         filterMaxCapacity = capacityValueForFilter * (1.0 + PRECISION / 100.0) * (1 + tolerance) * 1000
      End If
      Dim circuitsId As Integer = 0
      Dim convertedCapacity As Int32 = 0
      Dim countsForStopLoop As New List(Of Int32)
      Dim lastIncreaseDecrease As Int32 = 0
      Do
         Try
            ' An exception from calc_cooling, such as text that does not convert, counts as a
            ' failed run with code -1.
            calc_cooling(code, NCIRC_, airFlowRate, maxTubes, nRows, tubesForRank, recalcCode, filterMinCapacity, filterMaxCapacity, convertedCapacity)
         Catch ex As Exception
            convertedCapacity = -1
            REcalcOk = False
         End Try
         If con_NCIRC Then Exit Do
         ' 1041 marks a capacity below the band and 1042 one above it, as in calc_heating_cycle.
         If REcalcOk = True And filterMinCapacity > 0 Then
            If CAPACITA_RECALC < filterMinCapacity / 1000 Then
               convertedCapacity = 1041
               REcalcOk = False
            ElseIf CAPACITA_RECALC > filterMaxCapacity / 1000 Then
               convertedCapacity = 1042
               REcalcOk = False
            End If
         End If
         ' REcalcOk is part of the test, so a run whose capacity is outside the band counts as out
         ' of range even when its drop lies inside the limits.
         Dim inRange As Boolean = REcalcOk And PERDITA_DI_CARICO > pressureDropMin And PERDITA_DI_CARICO < pressureDropMax
         ' When the search ends on a failed run the whole cycle fails; otherwise the last count
         ' run is the answer, in the band or not.
         If Not ContinueRecalc(inRange, circuitsId, iterations, NCIRC_, lastIncreaseDecrease, convertedCapacity, pressureDropMin, pressureDropMax, countsForStopLoop) Then
            ' A search that ends on a failed run returns at once, without setting CODICE_RECALC or
            ' N_CIRCUITI.
            If REcalcOk = False Then Return False
            Exit Do
         End If
      Loop

      If PERDITA_DI_CARICO > pressureDropMin And
        PERDITA_DI_CARICO < pressureDropMax Then
         PERDITA_DI_CARICO_SIGN = ""
      Else
         PERDITA_DI_CARICO_SIGN = "*"
      End If
      CODICE_RECALC = recalcCode
      N_CIRCUITI = NCIRC_
      Return REcalcOk
   End Function

   ''' <summary>
   ''' Moves nCirc to the next circuit count of the search and returns True, or returns False to
   ''' end it. A count in the band (inRange) is the answer. Otherwise only a run that gave a
   ''' pressure drop can steer: a good run (convertedCapacity 0) or one whose capacity fell outside
   ''' the band (1041, 1042); any other code is an engine failure. More circuits lower the drop,
   ''' so a drop at or above the maximum steps up and one at or below the minimum steps down; a
   ''' drop inside the band leaves only the capacity out, which no count mends. The step is
   ''' iterations (16) and is quartered at each change of direction (16, 4, 1), since the band
   ''' then lies between the last two counts. The count stays between 1 and all the tubes
   ''' (TT_PACCO * RANGHI_PACCO); the end of that range, or a count already tried
   ''' (countsForStopLoop), ends the search. circuitsId keeps the last count outside the band.
   ''' </summary>
   Friend Function ContinueRecalc(ByVal inRange As Boolean,
                                  ByRef circuitsId As Integer,
                                  ByRef iterations As Integer,
                                  ByRef nCirc As Integer,
                                  ByRef lastIncreaseDecrease As Integer,
                                  ByVal convertedCapacity As Integer,
                                  ByVal pressureDropMin As Double,
                                  ByVal pressureDropMax As Double,
                                  ByVal countsForStopLoop As List(Of Integer)) As Boolean
      ' Recorded before any return, so every count that reaches here, including the one that ends
      ' the search, is treated as tried.
      If Not countsForStopLoop.Contains(nCirc) Then countsForStopLoop.Add(nCirc)
      If inRange Then Return False
      ' -1 from a thrown exception, or any other engine code, ends the search without moving
      ' nCirc.
      If convertedCapacity <> 0 And convertedCapacity <> 1041 And convertedCapacity <> 1042 Then Return False

      Dim direction As Integer
      If PERDITA_DI_CARICO >= pressureDropMax Then
         direction = 1
      ElseIf PERDITA_DI_CARICO <= pressureDropMin Then
         direction = -1
      Else
         Return False
      End If
      circuitsId = nCirc

      ' Worked trace: from 1 with the drop too high the step is +16, giving 17. If 17 is too low,
      ' the direction reverses, 16 becomes 4 and the next count is 13. Another reversal makes it
      ' 1. Integer division rounds, so 4 / 4 gives 1, and the iterations > 1 guard keeps it from
      ' reaching 0.
      If lastIncreaseDecrease * direction < 0 And iterations > 1 Then iterations = iterations / 4
      Dim nextCirc As Integer = nCirc + direction * Math.Max(iterations, 1)
      ' With 30 tubes, 17 + 16 gives 30. A pack of 0 tubes, from a code with no pack, clamps every
      ' count to 1.
      nextCirc = Math.Max(1, Math.Min(nextCirc, CInt(TT_PACCO * RANGHI_PACCO)))
      ' At the clamp, for example still too high at 30 of 30, nextCirc equals nCirc and the search
      ' stops.
      If nextCirc = nCirc Or countsForStopLoop.Contains(nextCirc) Then Return False

      lastIncreaseDecrease = nextCirc - nCirc
      nCirc = nextCirc
      Return True
   End Function

   ''' <summary>
   ''' Decodes a brine-cooler coil code into the engine's inputs. The fin pitch in mm comes from
   ''' character 4, as STAMPA prints it: S 3, H 4 (4.5 for "D" coils), M 6, N 7, L 8, V 10, I 12;
   ''' another letter gives 0, which leaves the engine its default. Tubes, geometry, fin level and
   ''' aluminium fins take the dry coolers' values of calc_heating (3, 3, 4, 2). Length, height,
   ''' rows and tubes per row are the coil's pack (DIMENSIONI_PACCO), and all its tubes are the
   ''' most circuits it can have.
   ''' </summary>
   Public Sub GetPropertiesFromCoilCode(ByVal code As String,
                                        ByRef tubesMat As Integer,
                                        ByRef geometry As Integer,
                                        ByRef MS_USCITA As Integer,
                                        ByRef LEV_JPBAT As Integer,
                                        ByRef PASSO_ALETTE As Double,
                                        ByRef height As Integer,
                                        ByRef length As Integer,
                                        ByRef nRows As Integer,
                                        ByRef maxTubes As Double,
                                        ByRef tubesForRank As Double)
      ' These are set unconditionally, so every brine coil gets the same tube, geometry, fin level
      ' and fin material inputs.
      tubesMat = 3
      geometry = 3
      LEV_JPBAT = 4
      MS_USCITA = 2

      ' Mid is 1-based and returns "" for a code shorter than 4 characters, which falls to Case
      ' Else.
      Select Case Mid(code, 4, 1)
         Case "S"
            PASSO_ALETTE = 3
         Case "H"
            If Strings.Left(code, 1) = "D" Then
               PASSO_ALETTE = 4.5
            Else
               PASSO_ALETTE = 4
            End If
         Case "M"
            PASSO_ALETTE = 6
         Case "N"
            PASSO_ALETTE = 7
         Case "L"
            PASSO_ALETTE = 8
         Case "V"
            PASSO_ALETTE = 10
         Case "I"
            PASSO_ALETTE = 12
         Case Else
            PASSO_ALETTE = 0
      End Select

      ' Besides filling this method's outputs, this overwrites the shared _PACCO fields. An
      ' unknown pack therefore gives 0 rows and 0 tubes here as well.
      DIMENSIONI_PACCO(code)
      length = LUNGHEZZA_PACCO
      height = ALTEZZA_PACCO
      nRows = RANGHI_PACCO
      tubesForRank = TT_PACCO
      maxTubes = TT_PACCO * RANGHI_PACCO
   End Sub

   ''' <summary>
   ''' Sets the _PACCO fields from the pack of the coil in the code (PackFunctions), or all to 0
   ''' when there is none. A dry code keys its pack by DIA, COL, RR and GEO (characters 4, 6, 7 and
   ''' 8): one bank's pack, whatever RIGA. A brine code keys it as CERCA_DIM keys DIMENSIONI:
   ''' characters 6 to 9, or 6 to 12 when they start with "20" or "22".
   ''' </summary>
   Public Sub DIMENSIONI_PACCO(ByVal code As String)
      Dim CODICE As String
      If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
         ' The four key characters are put together in order; for example "X" at position 4 and
         ' "ABC" at 6 to 8 give "XABC".
         CODICE = Mid(code, 4, 1) & Mid(code, 6, 3)
      Else
         CODICE = Mid(code, 6, 4)
         If CODICE.StartsWith("20") Or CODICE.StartsWith("22") Then
            ' Seven characters from position 6, covering positions 6 to 12.
            CODICE = Mid(code, 6, 7)
         End If
      End If

      Dim pack As Pack = PackFunctions.GetData(TIPO_DATO_DA_RICERCARE, CODICE)
      ' All four fields go to zero together, so an unknown pack leaves a circuit ceiling of 0.
      If pack Is Nothing Then
         LUNGHEZZA_PACCO = 0
         ALTEZZA_PACCO = 0
         RANGHI_PACCO = 0
         TT_PACCO = 0
      Else
         LUNGHEZZA_PACCO = pack.LUNGHEZZA
         ALTEZZA_PACCO = pack.ALTEZZA
         RANGHI_PACCO = pack.RANGHI
         TT_PACCO = pack.TUBI
      End If
   End Sub

   ''' <summary>
   ''' Sets the dry cooler's engine inputs, read as calc_cooling reads its own: the fluid and its
   ''' concentration, the air and fluid inlet temperatures, the relative humidity as a fraction
   ''' (55 becomes 0.55), and the model's air flow (PORT), which calc_heating scales by the fan's
   ''' K_PORTATA.
   ''' </summary>
   Public Sub DATI_TECNICI(ByVal selectedItem As DryCondenserData)
      ' Reset first, so any value GetValuesFromFluid does not set reads as 0 and not as the
      ' previous selection's.
      FLUIDO = 0
      PERC_FLUIDO = 0
      GetValuesFromFluid(FLUIDO, PERC_FLUIDO)
      ' CDbl throws on text that does not convert. calc_heating_cycle calls this outside its Try,
      ' so the exception reaches picPrint_Click.
      TEMPERATURA_ARIA = CDbl(txtTempAirIn.Text)
      UMIDITA_RELATIVA = CDbl(txtRHIN.Text) / 100.0
      TEMPERATURA_IN = CDbl(txtTemp.Text)
      PORTATA_ARIA = selectedItem.PORT
   End Sub
   ''' <summary>
   ''' Makes one engine run for one bank of a dry cooler at nCircuits circuits. For a two-bank model
   ''' (DUE_BANCATE) the fluid flow, the air flow and the capacity band are halved, and the capacity
   ''' and flow results are doubled back to whole-unit values. The ByRef code and rvCalc work as in
   ''' calc_cooling.
   ''' </summary>
   Public Sub calc_heating(nCircuits As Int32,
                          selectedItem As DryCondenserData,
                          selectedFan As Fan,
                          ByRef code As String,
                      minCapacity As Double, maxCapacity As Double,
                          ByRef rvCalc As Int32)

      REcalcOk = True


      Dim CAPACITA_KW As Double
      Dim DEW_POINT As Double
      Dim UMIDITA_ASSOLUTA_USCITA As Double
      Dim TEMPERATURA_AR_USCITA As Double
      Dim CONSUMO As Double
      Dim ENERGY_DISSIPATION As Double
      Dim MATERIAL_FACTOR As Double
      Dim ENTHALPY_INDEX As Double
      Dim TEMPERATURA_FLUIDO_USCITA As Double
      Dim PORTATA_FLUIDO_CALC As Double
      Dim VELOCITA_FLUIDO_CALC As Double
      Dim PERDITA_DI_CARICO_CALC As Double
      Dim CAPACITA_CALC As Double
      Dim CAPACITA_RECALC_BATTERIA_VUOTA As Double
      Dim ENTALPIA_FLUIDO_USCITA As Double
      Dim PORTATA_FRIGORIGENO As Double
      Dim TITRAZIONE_USCITA As Double
      Dim VALORE_CIRCOLAZIONE As Double
      Dim FATTORE_RIDUZIONE As Double
      Dim LIQUID_TEMPERATURE As Double
      Dim FLUID_STEAM As Double
      Dim FLUID_VOLUME As Double
      Dim ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA As Double
      Dim ENTALPIA_FLUIDO_USCITA_RFG As Double
      Dim FLUID_PRESSURE As Double
      Dim KG_H_D_FLUID_EVAPORATION As Double
      Dim PERDITA_DI_CARICO_ARIA As Double
      Dim VELOCITA_ARIA As Double
      Dim UMIDITA_RELATIVA_USCITA As Double


      ' Dry runs pass 1 here, while calc_cooling passes 2.
      Dim GRAVITA As Integer = 1

      Dim MATERIALE_TUBI As Integer = 3

      Dim OUT_MESSAGE As String

      Dim GEOMETRIA As Integer = 3

      Dim LEV_JPBAT As Integer = 4
      Dim PASSO_ALETTE As Double = 0
      Dim MS_USCITA As Integer

      MS_USCITA = 2
      ' FIN_TYPE is set before the fin-material override, so it stays 2 whatever fins are chosen;
      ' only the engine input MS_USCITA changes.
      FIN_TYPE = MS_USCITA
      ' "CU" gives 10, "AP" gives 7, and any other fin material keeps 2.
      If cmdFinsMat.Text = "CU" Then
         MS_USCITA = 10
      ElseIf cmdFinsMat.Text = "AP" Then
         MS_USCITA = 7
      End If


      Dim TIPO_CALC As Integer = 0

      Dim NEp As Double = 1
      Dim RF_SURRISCALDAMENTO_GAS As Double = -1
      Dim xN_CIRCUITI As Double = 3

      Dim ANTIELECTROSPARK_NRIGHE As Integer = 0

      Dim SF_RECALC As Double = 200000
      Dim WPO As Double = 0
      safetyFactor = 0
      Try
         safetyFactor = Double.Parse(txtREcalcSF.Text) / 100.0
      Catch ex As Exception
      End Try
      If safetyFactor <= 0 Then safetyFactor = 0

      Dim PORTATA_FLUIDO_USCITA_RFG As Double = 0
      Dim PORTATA_FLUIDO_USCITA As Double = 0
      If lastDryInputMode = INPUT_MODE.FLOWRATE Then
         PORTATA_FLUIDO_USCITA = CDbl(txtFlow.Text) / 1000
         ' Each bank carries half the flow: 3000 in the box gives 3, then 1.5 per bank.
         If DUE_BANCATE(selectedItem.RIGA) Then
            PORTATA_FLUIDO_USCITA = PORTATA_FLUIDO_USCITA / 2
         End If
      Else
         PORTATA_FLUIDO_USCITA_RFG = CDbl(txtTempOut.Text)
      End If


      Dim PORTATA_ARIA_BANCATA As Double

      ' The air flow is the model's PORT times the fan's K_PORTATA, halved for two banks: PORT
      ' 20000 with K_PORTATA 0.9 gives 9000 per bank.
      If DUE_BANCATE(selectedItem.RIGA) Then
         PORTATA_ARIA_BANCATA = (PORTATA_ARIA / 2) * selectedFan.K_PORTATA
      Else
         PORTATA_ARIA_BANCATA = PORTATA_ARIA * selectedFan.K_PORTATA
      End If


      Dim ASL As Double = CDbl(txtASL.Text)
      Dim POT_FRIGO_FLUIDO_USCITA As Double = 0
      Dim TEMPERATURA_ARIA_USCITA As Double = 0
      Dim TEMPERATURA_ARIA_USCITA2 As Double = 0
      Dim UMIDITA_ASSOLUTA_USCITA2 As Double = 0
      Dim UMIDITA_RELATIVA_USCITA2 As Double = 0
      Dim XCALC As Double = 0
      Dim YCALC As Double = 0
      Dim TipoModello As Integer = 1
      Dim FATTORE_SPORCAMENTO As Double = 1
      Dim COEFF_ICE_THICKNESS As Double = 0
      Dim AIRPROP As Double = cmbAirProperties.SelectedIndex
      Dim OUT_INFO As String = 0
      Dim ICE_THICKNESS_USER As Double = 0
      Dim BP_REH As Double = 0
      Dim COMPRESSOR_POWER As Double = 0
      Dim DROPLET_DISTANCE As Double = 0
      Dim LOGGER_ENABLE As Integer = 1
      Dim SURFACE_AREA As Double = 0
      Dim PERIMETER As Double = 0
      Dim FLUID_SURFACE_AREA As Double = 0
      Dim CONSUMO_OUT_ASP As Double = 0
      Dim EMPTY_PASS As Integer = 0
      Dim CONFRONTO_LIMITE_VEL As Double = 0
      Dim CONFRONTO_LIMITE_AR_SECCA As Double = 0
      Dim AR_SECCA As Double = 0
      Dim CONFRONTO_LIMITE_MINIMO_AR_SECCA As Double = 0
      Dim TERMOSTATO_ENABLE As Integer = 0
      Dim CONTROLLO_USCITA_ABBATTITORE As Double = 0

      ' The band is halved to match the single-bank run. Both parameters are ByVal, so the
      ' caller's band is not changed.
      If DUE_BANCATE(selectedItem.RIGA) Then
         minCapacity = minCapacity / 2
         maxCapacity = maxCapacity / 2
      End If

      Dim REcalcPassword As String = GlobalVars.regCtl.REcalcPassword

      Try
         rvCalc = RECALC(GRAVITA, MATERIALE_TUBI, GEOMETRIA, LEV_JPBAT, PASSO_ALETTE, MS_USCITA, TIPO_CALC,
                         FLUIDO, PERC_FLUIDO, NEp, RF_SURRISCALDAMENTO_GAS, xN_CIRCUITI, ANTIELECTROSPARK_NRIGHE,
                         SF_RECALC, ASL, WPO, safetyFactor, PORTATA_ARIA_BANCATA, POT_FRIGO_FLUIDO_USCITA, TEMPERATURA_ARIA,
                         UMIDITA_RELATIVA, TEMPERATURA_ARIA_USCITA, TEMPERATURA_IN, PORTATA_FLUIDO_USCITA_RFG,
                         TEMPERATURA_ARIA_USCITA2, UMIDITA_ASSOLUTA_USCITA2, UMIDITA_RELATIVA_USCITA2, PORTATA_FLUIDO_USCITA,
                         XCALC, YCALC, LUNGHEZZA_PACCO, ALTEZZA_PACCO, RANGHI_PACCO, nCircuits, TipoModello, FATTORE_SPORCAMENTO,
                         CAPACITA_KW, DEW_POINT, UMIDITA_ASSOLUTA_USCITA, _UMIDITA2IN, TEMPERATURA_AR_USCITA, _UMIDITA2OUT,
                         CONSUMO, ENERGY_DISSIPATION, MATERIAL_FACTOR, ENTHALPY_INDEX, TEMPERATURA_FLUIDO_USCITA,
                         SURFACE_AREA, PERIMETER, FLUID_SURFACE_AREA, PORTATA_FLUIDO_CALC, VELOCITA_FLUIDO_CALC,
                         PERDITA_DI_CARICO_CALC, CAPACITA_CALC, CAPACITA_RECALC_BATTERIA_VUOTA, ENTALPIA_FLUIDO_USCITA,
                         PORTATA_FRIGORIGENO, TITRAZIONE_USCITA, VALORE_CIRCOLAZIONE, FATTORE_RIDUZIONE, LIQUID_TEMPERATURE,
                         FLUID_STEAM, FLUID_VOLUME, ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA, ENTALPIA_FLUIDO_USCITA_RFG,
                         FLUID_PRESSURE, KG_H_D_FLUID_EVAPORATION, PERDITA_DI_CARICO_ARIA, VELOCITA_ARIA, UMIDITA_RELATIVA_USCITA,
                         code, OUT_MESSAGE, COEFF_ICE_THICKNESS, REcalcPassword, AIRPROP, OUT_INFO,
                         ICE_THICKNESS_USER, BP_REH, COMPRESSOR_POWER, DROPLET_DISTANCE, LOGGER_ENABLE, GlobalVars.TimeoutMS,
                         CONSUMO_OUT_ASP, EMPTY_PASS, CONFRONTO_LIMITE_VEL, CONFRONTO_LIMITE_AR_SECCA, AR_SECCA,
                         CONFRONTO_LIMITE_MINIMO_AR_SECCA, 0, TERMOSTATO_ENABLE, CONTROLLO_USCITA_ABBATTITORE,
                         minCapacity, maxCapacity)

      Catch ex As Exception
         rvCalc = -1
      End Try


      If lastDryInputMode = INPUT_MODE.FLOWRATE Then
         flowRateWork = True
         txtTempOut.Text = TEMPERATURA_FLUIDO_USCITA
         flowRateWork = False
      End If


      _UMIDITA2IN *= 100.0
      _UMIDITA2OUT *= 100.0
      PERDITA_DI_CARICO_ARIA *= 1000.0
      PORTATA_FLUIDO_CALC *= 1000.0

      VELOCITA_FLUIDO = VELOCITA_FLUIDO_CALC

      PORTATA_FLUIDO = PORTATA_FLUIDO_CALC

      PERDITA_DI_CARICO_CALC *= 0.001

      PERDITA_DI_CARICO = PERDITA_DI_CARICO_CALC

      CAPACITA_CALC *= 0.001

      CAPACITA_RECALC = CAPACITA_CALC

      If CAPACITA_RECALC < 100 Then
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 2)
      ElseIf ((CAPACITA_RECALC > 100) And (CAPACITA_RECALC < 300)) Then
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 1)
      Else
         CAPACITA_RECALC = Math.Round(CAPACITA_RECALC, 0)
      End If

      If CAPACITA_RECALC_BATTERIA_VUOTA = 0 Then
         CAPACITA_RECALC_BATTERIA_VUOTA = CAPACITA_CALC
      End If
      CAPACITA_RECALC_BATTERIA_VUOTA *= 0.001

      ' Doubled after rounding, so 123.5 per bank gives 247 for the unit. The band check in
      ' calc_heating_cycle therefore sees the whole-unit capacity.
      If DUE_BANCATE(selectedItem.RIGA) Then
         CAPACITA_RECALC_BATTERIA_VUOTA *= 2
         CAPACITA_RECALC *= 2
         PORTATA_FLUIDO *= 2
      End If

      ENTALPIA_FLUIDO_USCITA *= 1000.0

      PORTATA_FRIGORIGENO *= 1000.0

      ENTALPIA_FLUIDO_USCITA_BATTERIA_VUOTA *= 0.001

      ENTALPIA_FLUIDO_USCITA_RFG *= 0.001

      If rvCalc <> 0 Then REcalcOk = False

      REcalcAirTOut = TEMPERATURA_AR_USCITA

   End Sub

   ''' <summary>
   ''' Prints the selected row. A brine coil and a dry cooler are recalculated first, and other data
   ''' types print with no recalculation.
   ''' </summary>
   Private Sub picPrint_Click(sender As Object, e As EventArgs) Handles picPrint.Click
      REcalcAirTOut = Nothing
      Dim INFO_PERFORMANCES As Coil = Nothing
      ' A brine unit prints its tabled coil data without running the engine.
      If TIPO_DATO_DA_RICERCARE = DATA_TYPE.UNIT Then
         If gridUnitBrine.SelectedRows.Count = 0 Then
            Exit Sub
         End If


         ' CODICE_BATTERIA is read right after this call.
         GetBrineUnitCoilCode()
         INFO_PERFORMANCES = CoilFunctions.GetData(TIPO_DATO_DA_RICERCARE, CODICE_BATTERIA, Obsoleti(), cmbTubesMaterial.Text)
         STAMPA("", Nothing, INFO_PERFORMANCES)
      ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.BRINE Then
         If gridUnitBrine.SelectedRows.Count = 0 Then
            Exit Sub
         End If


         GetBrineUnitCoilCode()
         ' The first attempt uses a band around QL. If it fails, the search runs again with no
         ' band, and only a second failure skips the print. INFO_PERFORMANCES, filled by the first
         ' call's lookup, is reused by the second.
         If Not calc_cooling_cycle(CODICE_BATTERIA, INFO_PERFORMANCES, True, QL) Then
            If Not calc_cooling_cycle(CODICE_BATTERIA, INFO_PERFORMANCES, False, 0) Then
               Exit Sub
            End If
         End If
         STAMPA("RECALC", Nothing, INFO_PERFORMANCES)


      ElseIf TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then
         Dim BATTERY_NAME As String
         Dim FAN_MODEL As Fan
         Dim SELECTED_ITEM As DryCondenserData = Nothing

         FAN_MODEL = Nothing
         BATTERY_NAME = Nothing
         Dim drySize As String = Nothing
         GetDryCondenserGetSelectedItem(SELECTED_ITEM, FAN_MODEL, BATTERY_NAME, drySize)


         If FAN_MODEL Is Nothing Then Exit Sub
         ' Without the band, the second call's result is not checked, so the print happens even
         ' after a failed run.
         If Not calc_heating_cycle(CODICE_BATTERIA, SELECTED_ITEM, FAN_MODEL, True, QL) Then
            calc_heating_cycle(CODICE_BATTERIA, SELECTED_ITEM, FAN_MODEL, False, 0)
         End If
         STAMPA("RECALC", SELECTED_ITEM, INFO_PERFORMANCES)
      Else
         Dim BATTERY_NAME As String
         Dim FAN_MODEL As Fan
         Dim SELECTED_ITEM As DryCondenserData = Nothing

         FAN_MODEL = Nothing
         BATTERY_NAME = Nothing
         Dim drySize As String = Nothing
         GetDryCondenserGetSelectedItem(SELECTED_ITEM, FAN_MODEL, BATTERY_NAME, drySize)


         ' The plain print needs both a fan and a coil code; RIPULISCI2 empties the code.
         If FAN_MODEL Is Nothing Then Exit Sub
         If CODICE_BATTERIA = "" Then Exit Sub
         STAMPA("NORMALE", SELECTED_ITEM, INFO_PERFORMANCES)
      End If

   End Sub
   ''' <summary>
   ''' Any change to chkMoreUnit clears the grid. TextBox8 is editable only while chkS3 is checked;
   ''' otherwise it is reset to 1, which fires TextBox8_TextChanged and sets BATTERIA_MULTIPLA to 1.
   ''' </summary>
   Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles chkMoreUnit.CheckedChanged
      gridCondersersDry.Rows.Clear()
      If chkS3.Checked = True Then
         TextBox8.Enabled = True   '->*20100531
      Else
         TextBox8.Text = 1
         TextBox8.Enabled = False   '->*20100531
      End If
   End Sub

   Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
      gridCondersersDry.Rows.Clear()
      ' Any value below 1 becomes 1, so later code always has a multiple of at least 1. The grid
      ' is cleared because its rows were computed for the previous count.
      BATTERIA_MULTIPLA = FunzioniUnitSelection.RICAVA_VALORE(TextBox8.Text)
      If BATTERIA_MULTIPLA < 1 Then
         BATTERIA_MULTIPLA = 1
      End If


   End Sub


   ''' <summary>
   ''' Rebuilds a coil code: the first six characters of TIPO_B, a "-", the rounded POT_W (codes
   ''' starting with "D") or POT_C of MyRecord_TMP passed through CONVERTI_STRINGA_000, a letter
   ''' chosen by character 9, and the last two characters. For example, "8" at position 9 gives "S".
   ''' </summary>
   Public Function CORREGGI_CODICE2(ByVal TIPO_B As String) As String

      Dim CODxxx As String


      ' RICOSTRUZIONE CODICE BATTERIA

      Dim COD2 As String = Strings.Left(TIPO_B, 6) & "-"

      Dim POTENZA As String

      ' ricostruzione codice batteria. importante negli automatici !!!

      Select Case Mid(TIPO_B, 9, 1)  ' conversione vecchio-nuovo codice
         Case "1"
            POTENZA = "E"
         Case "8"
            POTENZA = "S"
         Case "6"
            POTENZA = "L"
         Case Else
            POTENZA = "N"
      End Select


      If Strings.Left(TIPO_B, 1) = "D" Then   '->*20101020
         CODxxx = COD2 & CONVERTI_STRINGA_000(Math.Round(MyRecord_TMP("POT_W"), 0)) & POTENZA & Strings.Right(TIPO_B, 2)     ' RICOSTRUZIONE CODICE BATTERIA
      Else
         CODxxx = COD2 & CONVERTI_STRINGA_000(Math.Round(MyRecord_TMP("POT_C"), 0)) & POTENZA & Strings.Right(TIPO_B, 2)     ' RICOSTRUZIONE CODICE BATTERIA
      End If


      Return CODxxx

   End Function
   ''' <summary>
   ''' Clears the shown results. Emptying CODICE_BATTERIA makes calc_heating_cycle return False at
   ''' once and makes the plain print in picPrint_Click exit. It does nothing while flowRateWork is
   ''' set, which covers the outlet-temperature write in the calc methods.
   ''' </summary>
   Private Sub RIPULISCI2()
      If flowRateWork Then Exit Sub
      gridCondersersDry.Rows.Clear()
      lblNotReliable.Visible = False
      CODICE_BATTERIA = ""

   End Sub
   Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptNo.CheckedChanged
      If chkOptNo.Checked = True Then
         NO_OPTIONALS()

      Else

         ' When optionals are allowed again, flanges are offered only for dry coolers, and the two
         ' precision-wiring options are offered only for fans other than "EC". Speed controller
         ' and inverter stay disabled until a precision-wiring option enables them.
         If TIPO_DATO_DA_RICERCARE = DATA_TYPE.DRY Then  '->*20180117
            chkOptFlanges.Enabled = True
         Else
            chkOptFlanges.Enabled = False
         End If

         chkServiceSwitch.Enabled = True
         chkOptWiring.Enabled = True
         chkOptWiringMotorPrecision.Enabled = Not (cmbFansType.Text = "EC")   '->*20101020
         chkWiringMotorPrecisionBypass.Enabled = Not (cmbFansType.Text = "EC")   '->*20101020

      End If
   End Sub
   ''' <summary>
   ''' The boxes are unchecked before they are disabled, because unchecking fires the CheckedChanged
   ''' handlers below, which can enable controls; the Enabled lines that follow leave all eight
   ''' disabled.
   ''' </summary>
   Private Sub NO_OPTIONALS()   '->*20101020

      chkOptFlanges.Checked = False
      chkServiceSwitch.Checked = False
      chkOptWiring.Checked = False
      chkOptWiringMotorPrecision.Checked = False
      chkWiringMotorPrecisionBypass.Checked = False
      chkOptSpeedController.Checked = False
      chkSpeedControllerBypass.Checked = False
      chkInverter.Checked = False

      chkOptFlanges.Enabled = False
      chkServiceSwitch.Enabled = False
      chkOptWiring.Enabled = False
      chkOptWiringMotorPrecision.Enabled = False
      chkWiringMotorPrecisionBypass.Enabled = False
      chkOptSpeedController.Enabled = False
      chkSpeedControllerBypass.Enabled = False
      chkInverter.Enabled = False

   End Sub


   Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptWiring.CheckedChanged

      ' Plain wiring excludes both precision wirings, and ECWiringWork runs on every change,
      ' checked or not.
      If chkOptWiring.Checked Then
         chkOptWiringMotorPrecision.Checked = False
         chkWiringMotorPrecisionBypass.Checked = False

      End If

      ECWiringWork()

   End Sub


   ''' <summary>
   ''' Precision wiring excludes the other two wirings and offers the speed controller and its
   ''' bypass, but not the inverter. When it is unchecked, the three are cleared and are disabled
   ''' only if the bypass wiring is off as well.
   ''' </summary>
   Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptWiringMotorPrecision.CheckedChanged
      If chkOptWiringMotorPrecision.Checked = True Then   '->*20100818
         chkOptWiring.Checked = False
         chkWiringMotorPrecisionBypass.Checked = False
         chkOptSpeedController.Enabled = True
         chkSpeedControllerBypass.Enabled = True
         chkInverter.Enabled = False
      Else
         If chkWiringMotorPrecisionBypass.Checked = False Then
            chkOptSpeedController.Checked = False
            chkSpeedControllerBypass.Checked = False
            chkInverter.Checked = False
            chkOptSpeedController.Enabled = False
            chkSpeedControllerBypass.Enabled = False
            chkInverter.Enabled = False
         Else
            chkOptSpeedController.Checked = False
            chkSpeedControllerBypass.Checked = False
            chkInverter.Checked = False
         End If
      End If

   End Sub
   Private Sub CheckBox17_CheckedChanged(sender As Object, e As EventArgs) Handles chkWiringMotorPrecisionBypass.CheckedChanged
      ' Bypass wiring is the counterpart of the handler above, but it offers the speed controller
      ' and the inverter, not the speed-controller bypass.
      If chkWiringMotorPrecisionBypass.Checked = True Then   '->*20100818
         chkOptWiring.Checked = False
         chkOptWiringMotorPrecision.Checked = False
         chkOptSpeedController.Enabled = True
         chkSpeedControllerBypass.Enabled = False
         chkInverter.Enabled = True
      Else
         If chkOptWiringMotorPrecision.Checked = False Then
            chkOptSpeedController.Checked = False
            chkSpeedControllerBypass.Checked = False
            chkInverter.Checked = False
            chkOptSpeedController.Enabled = False
            chkSpeedControllerBypass.Enabled = False
            chkInverter.Enabled = False
         Else
            chkOptSpeedController.Checked = False
            chkSpeedControllerBypass.Checked = False
            chkInverter.Checked = False
         End If
      End If

   End Sub
   Private Sub CheckBox20_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptSpeedController.CheckedChanged
      ' This handler and the two below make speed controller, speed-controller bypass and inverter
      ' mutually exclusive: checking one unchecks the other two.
      If chkOptSpeedController.Checked = True Then
         chkSpeedControllerBypass.Checked = False
         chkInverter.Checked = False
      End If

   End Sub
   Private Sub CheckBox21_CheckedChanged(sender As Object, e As EventArgs) Handles chkSpeedControllerBypass.CheckedChanged
      If chkSpeedControllerBypass.Checked = True Then
         chkOptSpeedController.Checked = False
         chkInverter.Checked = False
      End If

   End Sub

   Private Sub CheckBox22_CheckedChanged(sender As Object, e As EventArgs) Handles chkInverter.CheckedChanged
      If chkInverter.Checked = True Then
         chkOptSpeedController.Checked = False
         chkSpeedControllerBypass.Checked = False
      End If

   End Sub

   ''' <summary>
   ''' Returns a condition on OBSOLETO with a leading space. NONE gives a condition that is never
   ''' true, so a query using it matches no rows. addAnd wins over where, and with neither the bare
   ''' condition is returned. For example, ACTUAL with where gives " WHERE  OBSOLETO &lt;&gt; 'S'".
   ''' A mode outside the three cases gives Nothing.
   ''' </summary>
   Public Function ObsoletiSQL(Obsoleti As OBSOLETI_MODE, addAnd As Boolean, where As Boolean) As String
      Dim sql As String = Nothing
      Select Case Obsoleti
         Case OBSOLETI_MODE.ACTUAL
            sql = " OBSOLETO <> 'S'"
         Case OBSOLETI_MODE.OBSOLETE
            sql = " OBSOLETO = 'S'"
         Case OBSOLETI_MODE.NONE
            sql = " 'N' = 'S'"
      End Select
      If sql IsNot Nothing Then
         If addAnd Then
            sql = " AND " & sql
         ElseIf where Then
            sql = " WHERE " & sql
         End If
      End If
      Return sql
   End Function
End Class
