' Converts product type strings between several fixed-position code layouts, reads packaging sizes
' and weights for a type from OleDb tables, and does the scaling arithmetic between QL and QN
' values using factors K1–K5 and DT. The shared TIPO_DATO_DA_RICERCARE decides which connection is
' used and, in CERCA_CODICE_GARDETRO, whether a code is resolved through the DATI table or rebuilt
' purely by string slicing. Several functions form pairs: CORREGGI_CODICE_2 builds the compact
' code that CERCA_CODICE_GARDETRO_2 reads back, and CORREGGI_CODICER writes the power-and-series
' code that the database branch of CERCA_CODICE_GARDETRO parses. Parsing relies on Mid positions,
' so inputs must keep the exact character layout each function expects.
Imports System.Data.OleDb

Module FunzioniUnitSelection
    ''' <summary>
    ''' This shared setting chooses the database in CERCA_DATI and the branch in
    ''' CERCA_CODICE_GARDETRO, so it must be set before either is called.
    ''' </summary>
    Public TIPO_DATO_DA_RICERCARE As Definitions.DATA_TYPE = Definitions.DATA_TYPE.NONE
    Public TIPO_DATO_DA_SALVARE As Definitions.DATA_TYPE

    ''' <summary>
    ''' Extension overload that discards the success flag, so callers get 0 for both empty and
    ''' unconvertible text and cannot tell the two apart.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function RICAVA_VALORE(ByVal X As String) As Double
        Dim ok As Boolean = False

        Return RICAVA_VALORE(X, ok)
    End Function

    ''' <summary>
    ''' A '.' anywhere sends the text through Val, which reads the leading number with '.' as
    ''' decimal separator and ignores the rest ("3.75 kW" gives 3.75). Text without a dot goes
    ''' through the implicit String-to-Double conversion, which follows the current culture and
    ''' throws on non-numeric text. Empty input gives 0, and any exception sets ok to False and
    ''' returns 0.
    ''' </summary>
    Public Function RICAVA_VALORE(ByVal X As String, ByRef ok As Boolean) As Double
        Try
            If X <> "" Then
                Dim LUNGHEZZA As Short = Len(X)
                Dim DECIMALI As Boolean = False
                Dim I As Object

                For I = 1 To LUNGHEZZA 'cerca il punto su tutta la stringa
                    If Mid(X, I, 1) = "." Then DECIMALI = True : Exit For 'se c'è un punto
                Next I

                If DECIMALI = True Then
                    RICAVA_VALORE = Val(X)
                Else
                    ' Implicit conversion: "42" becomes 42, while "12abc" throws and is handled by
                    ' the Catch.
                    RICAVA_VALORE = X
                End If
            Else
                RICAVA_VALORE = 0
            End If
        Catch ex As Exception
            ok = False
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Divides QL by each of K1–K5 and then by DT/15, so DT = 15 leaves the quotient unchanged; QL
    ''' = 30 with all K = 1 and DT = 10 gives 30 / (10/15) = 45. A zero K returns 0 instead of
    ''' dividing. DT = 0 gives an infinite or NaN result, because Double division does not throw.
    ''' </summary>
    Public Function CERCA_QNR(ByVal QL_TEMP As Double, ByVal K1_TEMP As Double, ByVal K2_TEMP As Double, ByVal K3_TEMP As Double, ByVal K4_TEMP As Double, ByVal K5_TEMP As Double, ByVal DT_TEMP As Double) As Double
        Dim QNR_TEMP As Double
        If K1_TEMP = 0 Or K2_TEMP = 0 Or K3_TEMP = 0 Or K4_TEMP = 0 Or K5_TEMP = 0 Then
            QNR_TEMP = 0
        Else
            QNR_TEMP = (QL_TEMP / K1_TEMP / K2_TEMP / K3_TEMP / K4_TEMP / K5_TEMP) / (DT_TEMP / 15)
        End If
        CERCA_QNR = QNR_TEMP
    End Function

    ''' <summary>
    ''' Multiplies back by K1–K5 and DT/15, the inverse of CERCA_QNR: QN = 45, all K = 1, DT = 10
    ''' gives 45 × 10/15 = 30, recovering the QL above. No factor is checked; a zero K simply yields
    ''' 0.
    ''' </summary>
    Public Function CERCA_QLR(ByVal QN_TEMP As Double, ByVal K1_TEMP As Double, ByVal K2_TEMP As Double, ByVal K3_TEMP As Double, ByVal K4_TEMP As Double, ByVal K5_TEMP As Double, ByVal DT_TEMP As Double) As Double
        'Determina solo la QLR, senza salvarla in DB.
        Dim QLR_TEMP As Double
        QLR_TEMP = QN_TEMP * K1_TEMP * K2_TEMP * K3_TEMP * K4_TEMP * K5_TEMP * (DT_TEMP / 15)
        CERCA_QLR = QLR_TEMP
    End Function

    ''' <summary>
    ''' Same division as CERCA_QNR but with K1, K2, K3 and K5 only and no DT term; QL = 24 with K1 =
    ''' 2, K2 = 3, K3 = 1, K5 = 2 gives 24/2/3/1/2 = 2. Any of those four being zero returns 0.
    ''' </summary>
    Public Function CERCA_QN(ByVal QL_TEMP As Double, ByVal K1_TEMP As Double, ByVal K2_TEMP As Double, ByVal K3_TEMP As Double, ByVal K5_TEMP As Double) As Double
        Dim QN_TEMP As Double
        If K1_TEMP = 0 Or K2_TEMP = 0 Or K3_TEMP = 0 Or K5_TEMP = 0 Then
            QN_TEMP = 0
        Else
            QN_TEMP = (QL_TEMP / K1_TEMP / K2_TEMP / K3_TEMP / K5_TEMP)
        End If
        CERCA_QN = QN_TEMP
    End Function

    ''' <summary>
    ''' Multiplies by K1–K3 only, so it undoes CERCA_QN only when K5 is 1; with the numbers above, 2
    ''' × 2 × 3 × 1 = 12 rather than 24.
    ''' </summary>
    Public Function CERCA_QL(ByVal QN_TEMP As Double, ByVal K1_TEMP As Double, ByVal K2_TEMP As Double, ByVal K3_TEMP As Double) As Double
        Dim QL_TEMP As Double
        If K1_TEMP = 0 Or K2_TEMP = 0 Or K3_TEMP = 0 Then
            QL_TEMP = 0
        Else
            QL_TEMP = QN_TEMP * K1_TEMP * K2_TEMP * K3_TEMP
        End If
        CERCA_QL = QL_TEMP
    End Function

    ''' <summary>
    ''' Chooses one of three prepared queries by COSA and returns a single value as text: either the
    ''' packaging outline joined with "x", or a mass. Each branch reads only the first row. With no
    ''' row the column access throws, and the Finally closes the reader before the exception leaves.
    ''' A COSA outside the listed values runs no query.
    ''' </summary>
    Public Function CERCA_DATI(ByVal mainForm As MainForm, ByVal TIPO_BATTERIA As String, ByVal COSA As String, ByVal Obsoleti As MainForm.OBSOLETI_MODE) As String
        '+ COSA: IMBALLO - PESO_IMBALLO - PESO_BATTERIA - PESO_MOTORI - PESO_RESISTENZE - PESO_RESISTENZE+
        Dim con As OleDbConnection = Database.GetSingleDBConnection(TIPO_DATO_DA_RICERCARE)
        Dim PREDISPOSTA_TEMP As Boolean
        Dim Q_RISPOSTA As OleDbDataReader = Nothing
        Dim CMD_Batteria As OleDbCommand
        Dim CMD_Motori As OleDbCommand
        Dim CMD_Imballi As OleDbCommand
        Dim SQL As String
        Dim BATTERIA As String
        Dim RISPOSTA As String
        Dim NUM_RESISTENZE As Double
        ' Types ending in .CO2 or .NH3, or starting with FF or BF, are looked up by their first 12
        ' characters unchanged. All others have their second character replaced by D (D or S
        ' types) or C, so "DB.M.23.4.08-4" is looked up as "DD.M.23.4.08".
        PREDISPOSTA_TEMP = TIPO_BATTERIA.EndsWith(".CO2") Or TIPO_BATTERIA.EndsWith(".NH3")
        If PREDISPOSTA_TEMP Then
            SQL = "SELECT * FROM BATTERIE WHERE BATTERIA=?"
            BATTERIA = Mid(TIPO_BATTERIA, 1, 12)

        ElseIf Left(TIPO_BATTERIA, 2) = "FF" Or Left(TIPO_BATTERIA, 2) = "BF" Then
            SQL = "SELECT * FROM BATTERIE WHERE BATTERIA=?"
            BATTERIA = Mid(TIPO_BATTERIA, 1, 12)

        Else
            If Left(TIPO_BATTERIA, 1) = "D" Or Left(TIPO_BATTERIA, 1) = "S" Then
                SQL = "SELECT * FROM BATTERIE WHERE BATTERIA=?"
                BATTERIA = Left(TIPO_BATTERIA, 1) & "D" & Mid(TIPO_BATTERIA, 3, 10)
            Else
                SQL = "SELECT * FROM BATTERIE WHERE BATTERIA=?"
                BATTERIA = Left(TIPO_BATTERIA, 1) & "C" & Mid(TIPO_BATTERIA, 3, 10)
            End If
        End If

        ' The obsolete-items text from mainForm lands between the BATTERIA condition and ORDER BY.
        SQL &= mainForm.ObsoletiSQL(Obsoleti, True, False)
        SQL &= " ORDER BY CODICE "

        ' OleDb binds ? placeholders by position, not by the @ names, so each AddWithValue must
        ' follow the order of the ? marks in its SQL.
        CMD_Batteria = New OleDbCommand(SQL, con)
        CMD_Batteria.Parameters.AddWithValue("@BATTERIA", BATTERIA)
        ' The motor query matches CODICE on characters 6–12 and POLI on character 14 of the type;
        ' for "DB.M.23.4.08-4" these are "23.4.08" and "4". The SQLType condition sits between the
        ' two ? marks.
        CMD_Motori = New OleDbCommand("SELECT * FROM " & mainForm.BrineUnit_AssorbimentoTable & " WHERE CODICE=?" & " AND " + mainForm.SQLType(TIPO_BATTERIA) + " AND POLI=?" & " ORDER BY " + mainForm.SQLOrder + ", CODICE ", con)
        CMD_Motori.Parameters.AddWithValue("@CODICE", Mid(TIPO_BATTERIA, 6, 7))
        CMD_Motori.Parameters.AddWithValue("@POLI", Mid(TIPO_BATTERIA, 14, 1))
        CMD_Imballi = New OleDbCommand("SELECT * FROM IMBALLI WHERE " + mainForm.SQLType(TIPO_BATTERIA) + " AND CODICE=?" & " ORDER BY " + mainForm.SQLOrder + ", CODICE ", con)
        ' Packaging rows are keyed with the last two positions as "xx": characters 6–10 plus "xx",
        ' so "DB.M.23.4.08-4" searches for CODICE "23.4.xx".
        CMD_Imballi.Parameters.AddWithValue("@CODICE", Mid(TIPO_BATTERIA, 6, 5) & "xx")

        Try
            If COSA = "IMBALLO" Then
                Q_RISPOSTA = CMD_Imballi.ExecuteReader
                Q_RISPOSTA.Read()
                RISPOSTA = Q_RISPOSTA("LUNG_EST") & "x" & Q_RISPOSTA("LARG_EST") & "x" & Q_RISPOSTA("ALT_EST")

            ElseIf COSA = "PESO_IMBALLO" Then
                Q_RISPOSTA = CMD_Imballi.ExecuteReader
                Q_RISPOSTA.Read()
                RISPOSTA = Q_RISPOSTA("MASSA")

            ElseIf COSA = "PESO_BATTERIA" Then
                Q_RISPOSTA = CMD_Batteria.ExecuteReader
                Q_RISPOSTA.Read()
                RISPOSTA = Q_RISPOSTA("MASSA")

            ElseIf COSA = "PESO_MOTORI" Then
                Q_RISPOSTA = CMD_Motori.ExecuteReader
                Q_RISPOSTA.Read()
                ' Total motor weight is the per-motor mass times the motor count, both taken from
                ' the same row.
                RISPOSTA = (Q_RISPOSTA("MASSA_MOTORE") * Q_RISPOSTA("MOTORI"))


            ElseIf COSA = "PESO_RESISTENZE" Or COSA = "PESO_RESISTENZE+" Then
                Q_RISPOSTA = CMD_Motori.ExecuteReader
                Q_RISPOSTA.Read()
                ' The heater count comes from RESISTENZE, or from RESISTENZE+ for the "+" variant.
                ' The reader is closed before the battery query runs, so only one reader is open
                ' on the connection at a time.
                NUM_RESISTENZE = Q_RISPOSTA("RESISTENZE")
                If COSA = "PESO_RESISTENZE+" Then
                    NUM_RESISTENZE = Q_RISPOSTA("RESISTENZE+")
                End If
                Q_RISPOSTA.Close()
                Q_RISPOSTA = Nothing
                Q_RISPOSTA = CMD_Batteria.ExecuteReader
                Q_RISPOSTA.Read()
                ' Characters 21–24 of Codice_Fornitore are read with Val, which yields 0 when they
                ' do not start with a number; 3 heaters and "1500" give 3 × 1500 × 0.0002 = 0.9.
                ' The Double result becomes text on assignment.
                RISPOSTA = NUM_RESISTENZE * Val(Mid(Q_RISPOSTA("Codice_Fornitore"), 21, 4)) * 0.0002
            End If
        Finally
            ' Also reached when COSA matched no branch: Q_RISPOSTA is then Nothing, and the
            ' exception from Close is swallowed here.
            Try
                Q_RISPOSTA.Close()
                Q_RISPOSTA = Nothing
            Catch ex As Exception
            End Try
        End Try
        Return (RISPOSTA)
    End Function

    ''' <summary>
    ''' Builds a compact code from a dotted type by position. Character 2 selects series G (for B)
    ''' or E, characters 11–12 map 04/06/08/10/12 to 1–5, and the three characters from position 3
    ''' map the letter code to a two-digit number. "DB.M.23.4.08-4" gives "GBI-F4*23-4P-3/06"; a
    ''' non-D type such as "CB.M.23.4.08-4" gives "GC-F2*4-3/06".
    ''' </summary>
    Public Function CORREGGI_CODICE(ByVal TIPO_B As String) As String
        Dim Codicer As String
        Dim TEMP_CODICE_ATTACCHI As String = Mid(TIPO_B, 11, 2)
        Dim TEMP_SERIE As String
        Dim IDR As String
        Dim ATTACCHI As String

        If Mid(TIPO_B, 2, 1) = "B" Then TEMP_SERIE = "G" Else TEMP_SERIE = "E"

        Select Case TEMP_CODICE_ATTACCHI 'Cambio attacchi nella loro definizione
            Case "04"
                IDR = "1"
            Case "06"
                IDR = "2"
            Case "08"
                IDR = "3"
            Case "10"
                IDR = "4"
            Case "12"
                IDR = "5"
            Case Else
                IDR = "X"
        End Select

        If Mid(TIPO_B, 3, 3) = ".I." Then
            ATTACCHI = "12"
        ElseIf Mid(TIPO_B, 3, 3) = ".V." Then
            ATTACCHI = "10"
        ElseIf Mid(TIPO_B, 3, 3) = ".L." Then
            ATTACCHI = "08"
        ElseIf Mid(TIPO_B, 3, 3) = ".M." Then
            ATTACCHI = "06"
        ElseIf Mid(TIPO_B, 3, 3) = ".H." Then
            ATTACCHI = "04"
        ElseIf Mid(TIPO_B, 3, 3) = ".S." Then
            ATTACCHI = "03"
        Else
            ' Unrecognised letter codes fall back to the single character at position 4, so ".Q."
            ' yields "Q" rather than two digits.
            ATTACCHI = Mid(TIPO_B, 4, 1)
        End If

        If Left(TIPO_B, 1) = "D" Then
            Codicer = TEMP_SERIE & "BI-F" & Mid(TIPO_B, 9, 1) & "*" & Mid(TIPO_B, 6, 2) & "-" & Mid(TIPO_B, 14, 1) & "P-" & IDR & "/" & ATTACCHI
        Else
            Codicer = TEMP_SERIE & "C-F" & Mid(TIPO_B, 6, 1) & "*" & Mid(TIPO_B, 9, 1) & "-" & IDR & "/" & ATTACCHI
        End If

        Return Codicer
    End Function

    ''' <summary>
    ''' Same slicing as CORREGGI_CODICE, but in the layout CERCA_CODICE_GARDETRO_2 reads. The
    ''' attachment code becomes its last digit (10 → 0, 12 → 2), .N. maps to 07, and unknown letter
    ''' codes fall back to the two characters at positions 4–5.
    ''' </summary>
    Public Function CORREGGI_CODICE_2(ByVal TIPO_B As String) As String
        Dim Codicer As String
        Dim TEMP_CODICE_ATTACCHI As String = Mid(TIPO_B, 11, 2)
        Dim TEMP_SERIE As String
        Dim IDR As String
        Dim ATTACCHI As String
        Dim POLI As String

        If Mid(TIPO_B, 2, 1) = "B" Then TEMP_SERIE = "G" Else TEMP_SERIE = "E"

        Select Case TEMP_CODICE_ATTACCHI 'Cambio attacchi nella loro definizione
            Case "04"
                IDR = "4"
            Case "06"
                IDR = "6"
            Case "08"
                IDR = "8"
            Case "10"
                IDR = "0"
            Case "12"
                IDR = "2"
            Case Else
                IDR = "X"
        End Select

        If Mid(TIPO_B, 3, 3) = ".I." Then
            ATTACCHI = "12"
        ElseIf Mid(TIPO_B, 3, 3) = ".V." Then
            ATTACCHI = "10"
        ElseIf Mid(TIPO_B, 3, 3) = ".L." Then
            ATTACCHI = "08"
        ElseIf Mid(TIPO_B, 3, 3) = ".N." Then
            ATTACCHI = "07"
        ElseIf Mid(TIPO_B, 3, 3) = ".M." Then
            ATTACCHI = "06"
        ElseIf Mid(TIPO_B, 3, 3) = ".H." Then
            ATTACCHI = "04"
        ElseIf Mid(TIPO_B, 3, 3) = ".S." Then
            ATTACCHI = "03"
        Else
            ATTACCHI = Mid(TIPO_B, 4, 2)
        End If
        ' Example: "DB.M.23.4.08-4" gives "GD-423-806". A "6" at char 14 appends " L", which
        ' CERCA_CODICE_GARDETRO_2 detects at char 12 or 13.
        If Mid(TIPO_B, 14, 1) = "6" Then POLI = " L" Else POLI = ""

        ' D and S types keep their own letter after the series, F types become "F" and all others
        ' "C". Only the D/S form carries the " L" suffix.
        If Left(TIPO_B, 1) = "D" Or Left(TIPO_B, 1) = "S" Then
            Codicer = TEMP_SERIE & Left(TIPO_B, 1) & "-" & Mid(TIPO_B, 9, 1) & _
                Mid(TIPO_B, 6, 2) & "-" & IDR & ATTACCHI & _
                POLI
        ElseIf Left(TIPO_B, 1) = "F" Then
            Codicer = TEMP_SERIE & "F-" & Mid(TIPO_B, 9, 1) & _
                Mid(TIPO_B, 6, 2) & "-" & IDR & ATTACCHI
        Else
            Codicer = TEMP_SERIE & "C-" & Mid(TIPO_B, 9, 1) & _
                Mid(TIPO_B, 6, 2) & "-" & IDR & ATTACCHI
        End If
        Return Codicer
    End Function

    ''' <summary>
    ''' For DRY and CONDENSER data, the type is matched against the DATI table and rebuilt with that
    ''' row's RR value. For any other setting, the code is rebuilt from string slices alone, turning
    ''' the "BI-F"/"SI-F" form made by CORREGGI_CODICE back into a dotted code.
    ''' </summary>
    Public Function CERCA_CODICE_GARDETRO(ByVal TIPO_B As String) As String
        Dim Codicer As String
        If TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.DRY Or TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.CONDENSER Then
            Dim COMMAND As OleDbCommand
            Dim Connessione As OleDbConnection
            Dim SQL As String
            Dim Q_RISPOSTA As OleDbDataReader = Nothing
            Dim TEMP_POLI As String
            ' Reads the layout CORREGGI_CODICER writes: six characters, '-', three power digits,
            ' the series letter (third from the end) and two trailing characters.
            Dim TEMP_SERIE As String = Left(Right(TIPO_B, 3), 1)
            Dim TEMP_CODICE As String = Left(TIPO_B, 6)

            ' Series letter to pole count, the reverse of CORREGGI_CODICER: E → 1, S → 8, L → 6,
            ' anything else 4.
            If TEMP_SERIE = "E" Then
                TEMP_POLI = "1"
            ElseIf TEMP_SERIE = "S" Then
                TEMP_POLI = "8"
            ElseIf TEMP_SERIE = "L" Then 'LONG PASSO
                TEMP_POLI = "6"
            Else
                TEMP_POLI = "4"
            End If

            Dim POLI_RICERCA As String = TEMP_POLI
            ' Under late binding the string "1" compares equal to the number 1, so series E
            ' searches POLI=12 while the rebuilt code still carries "1".
            If POLI_RICERCA = 1 Then
                POLI_RICERCA = 12
            End If

            Connessione = Database.GetSingleDBConnection(TIPO_DATO_DA_RICERCARE)

            ' The WHERE clause is filled from single characters of the type: SERIE from position
            ' 2, TURBO 3, DIA 4, RIGA 5, COL 6, and CFG from the last character.
            SQL = "SELECT * FROM DATI WHERE " &
            "(SERIE='" & Mid(TIPO_B, 2, 1) & _
            "' AND DIA=" & Mid(TIPO_B, 4, 1) & _
            " AND RIGA=" & Mid(TIPO_B, 5, 1) & _
            " AND COL=" & Mid(TIPO_B, 6, 1) & _
            " AND POLI=" & POLI_RICERCA & _
            " AND CFG='" & Right(TIPO_B, 1) & "'" & _
            " AND TURBO='" & Mid(TIPO_B, 3, 1) & "')" &
            " ORDER BY SERIE"

            COMMAND = New OleDbCommand(SQL, Connessione)
            Q_RISPOSTA = COMMAND.ExecuteReader
            ' Power is taken from position 8 up to the next-to-last character, and Val stops at
            ' the series letter, so "045N0" gives 45.
            Dim POT As String = Val(Mid(TIPO_B, 8, (Len(TIPO_B) - 8)))

            Try
                ' Stops on the first row whose rounded POT_W (D types) or POT_C (others) equals
                ' the power. If no row matches, the loop runs past the end, the RR read that
                ' follows has no current row and throws, and the Finally still closes the reader.
                While Q_RISPOSTA.Read
                    If Left(TIPO_B, 1) = "D" Then
                        If Math.Round(Q_RISPOSTA("POT_W"), 0) = POT Then
                            Exit While
                        End If
                    Else
                        If Math.Round(Q_RISPOSTA("POT_C"), 0) = POT Then
                            Exit While
                        End If
                    End If
                End While

                ' The result is the first six characters, RR from the matched row, 3 for D types
                ' or 2 otherwise, the pole digit, and the last two characters.
                If Left(TIPO_B, 1) = "D" Then
                    Codicer = TEMP_CODICE & Q_RISPOSTA("RR") & "3" & TEMP_POLI & Right(TIPO_B, 2)
                Else
                    Codicer = TEMP_CODICE & Q_RISPOSTA("RR") & "2" & TEMP_POLI & Right(TIPO_B, 2)
                End If
            Finally
                Q_RISPOSTA.Close()
            End Try
            Q_RISPOSTA = Nothing
        Else
            Dim POLI, SERIE, ATTACCHI, D_C, MOTORI, TIPOL_MOT_COMP, CFG As String
            ' Parses the D-type layout from CORREGGI_CODICE. "GBI-F4*23-4P-3/06" gives pole digit
            ' 3 → 08, attachments 06 → .M., series 4, motors 23, compressor 4 plus "M" and prefix
            ' DB, so the result is "DB.M.23.4.08-4M06", ending with the input's last two
            ' characters.
            If Mid(TIPO_B, 2, 4) = "BI-F" Or Mid(TIPO_B, 2, 4) = "SI-F" Then
                POLI = Mid(TIPO_B, 14, 1)
                ATTACCHI = Mid(TIPO_B, 16, 2)
                SERIE = Mid(TIPO_B, 6, 1)
                MOTORI = Mid(TIPO_B, 8, 2)
                D_C = "D"
                If (Mid(TIPO_B, 2, 1) = "S") Then
                    D_C = "S"
                End If
                TIPOL_MOT_COMP = Mid(TIPO_B, 11, 1)
                ' Motor code 50 gets a T suffix; every other value gets M.
                If MOTORI = "50" Then
                    TIPOL_MOT_COMP = TIPOL_MOT_COMP & "T"
                Else
                    TIPOL_MOT_COMP = TIPOL_MOT_COMP & "M"
                End If
                If Left(TIPO_B, 1) = "G" Then
                    D_C = D_C & "B"
                Else
                    D_C = D_C & "D"
                End If

            Else
                POLI = Mid(TIPO_B, 9, 1)
                ATTACCHI = Mid(TIPO_B, 11, 2)
                SERIE = Mid(TIPO_B, 7, 1)
                MOTORI = Mid(TIPO_B, 5, 1)
                TIPOL_MOT_COMP = "4T"
                If MOTORI = "5" Then
                    MOTORI = "50"
                    D_C = "I"
                ElseIf MOTORI = "6" Then
                    MOTORI = "63"
                    D_C = "I"
                ElseIf MOTORI = "4" Then
                    MOTORI = "45"
                    D_C = "I"
                Else
                    MOTORI = MOTORI & "5"
                    D_C = "C"
                    TIPOL_MOT_COMP = "4M"
                End If
                If Left(TIPO_B, 1) = "G" Then
                    D_C = D_C & "B"
                Else
                    D_C = D_C & "C"
                End If
            End If
            ' Pole digit 1–5 back to 04–12, the inverse of the IDR table in CORREGGI_CODICE;
            ' anything else gives "xx".
            Select Case POLI
                Case "1"
                    CFG = "04"
                Case "2"
                    CFG = "06"
                Case "3"
                    CFG = "08"
                Case "4"
                    CFG = "10"
                Case "5"
                    CFG = "12"
                Case Else
                    CFG = "xx"

            End Select
            Dim TIPOL_ATTACCHI As String
            If ATTACCHI = "12" Then
                TIPOL_ATTACCHI = ".I."
            ElseIf ATTACCHI = "10" Then
                TIPOL_ATTACCHI = ".V."
            ElseIf ATTACCHI = "08" Then
                TIPOL_ATTACCHI = ".L."
            ElseIf ATTACCHI = "07" Then
                TIPOL_ATTACCHI = ".N."
            ElseIf ATTACCHI = "06" Then
                TIPOL_ATTACCHI = ".M."
            ElseIf ATTACCHI = "04" Then
                TIPOL_ATTACCHI = ".H."
            ElseIf ATTACCHI = "03" Then
                TIPOL_ATTACCHI = ".S."
            Else
                TIPOL_ATTACCHI = ".x."
            End If
            Codicer = D_C & TIPOL_ATTACCHI &
                        MOTORI & "." & SERIE &
                        "." & CFG & "-" & TIPOL_MOT_COMP &
                        Right(TIPO_B, 2)
        End If
        Return (Codicer)

    End Function
    ''' <summary>
    ''' Reverses CORREGGI_CODICE_2. For "GD-423-806": series 4 is at position 4, motor index 23 at
    ''' 5–6, digit 8 at position 8 → 08, and 06 at 9–10 → .M.; with no L this gives 4M, and GD gives
    ''' DB, so the result is "DB.M.23.4.08-4M06". With the " L" suffix the pole becomes 6 and the
    ''' trailing two characters are " L".
    ''' </summary>
    Public Function CERCA_CODICE_GARDETRO_2(ByVal TIPO_B As String) As String
        Dim Codicer As String
        Dim SERIE_TEMP As String
        Dim CFG As String
        Dim POLI As String
        Dim ATTACCHI As String
        Dim TIPOL_ATTACCHI As String
        Dim MOTORI As String = Mid(TIPO_B, 8, 1)
        Dim TIPOL_MOTORI As String = Mid(TIPO_B, 9, 2)
        Dim SERIE As String = Mid(TIPO_B, 4, 1)
        Dim IND_ATT_MOT As String = Mid(TIPO_B, 5, 2)
        If Mid(TIPO_B, 12, 1) = "L" Or Mid(TIPO_B, 13, 1) = "L" Then 'Cerco se trovo la specifica long-passo
            POLI = "6" 'altrimenti lascio settato di default come se fosse normale, quindi a 4 poli
        Else
            POLI = "4"
        End If

        If IND_ATT_MOT = "45" Or IND_ATT_MOT = "50" Or IND_ATT_MOT = "63" Then
            POLI = POLI & "T"
            TIPOL_ATTACCHI = "I"
        Else
            POLI = POLI & "M"
            TIPOL_ATTACCHI = "C"
        End If

        SERIE_TEMP = Left(TIPO_B, 2)

        Select Case SERIE_TEMP
            Case "ED"
                TIPOL_ATTACCHI = "DD"
            Case "GD"
                TIPOL_ATTACCHI = "DB"

            Case "EC"
                TIPOL_ATTACCHI = TIPOL_ATTACCHI & "C"
            Case "GC"
                TIPOL_ATTACCHI = TIPOL_ATTACCHI & "B"

            Case "ES"
                TIPOL_ATTACCHI = "SD"
            Case "GS"
                TIPOL_ATTACCHI = "SB"

            Case "EF"
                TIPOL_ATTACCHI = "FC"
            Case "GF"
                TIPOL_ATTACCHI = "FB"
        End Select

        Select Case MOTORI
            Case "4"
                CFG = "04"
            Case "6"
                CFG = "06"
            Case "8"
                CFG = "08"
            Case "0"
                CFG = "10"
            Case "2"
                CFG = "12"
            Case Else
                CFG = "xx"

        End Select

        If TIPOL_MOTORI = "12" Then
            ATTACCHI = ".I."
        ElseIf TIPOL_MOTORI = "10" Then
            ATTACCHI = ".V."
        ElseIf TIPOL_MOTORI = "08" Then
            ATTACCHI = ".L."
        ElseIf TIPOL_MOTORI = "07" Then
            ATTACCHI = ".N."
        ElseIf TIPOL_MOTORI = "06" Then
            ATTACCHI = ".M."
        ElseIf TIPOL_MOTORI = "04" Then
            ATTACCHI = ".H."
        ElseIf TIPOL_MOTORI = "03" Then
            ATTACCHI = ".S."
        Else
            ATTACCHI = ".x."
        End If

        Codicer = TIPOL_ATTACCHI &
                ATTACCHI & IND_ATT_MOT & "." & SERIE &
                "." & CFG & "-" & POLI &
                Right(TIPO_B, 2)
        Return (Codicer)

    End Function

    ''' <summary>
    ''' Produces the layout read by the database branch of CERCA_CODICE_GARDETRO: first six
    ''' characters, '-', the row's power rounded and zero-padded to three digits, a series letter
    ''' from the pole digit at position 9 (1 → E, 8 → S, 6 → L, else N), and the last two
    ''' characters. MyRecord must already be on a row. Math.Round rounds halves to even, so 44.5
    ''' gives "044".
    ''' </summary>
    Public Function CORREGGI_CODICER(ByVal TIPO_B As String, ByRef MyRecord As OleDbDataReader) As String
        'Restituisce il codice GARDETRO 000 dato il BLR completo
        Dim Codicer As String
        Dim TEMP_CODdr As String = Left(TIPO_B, 6) & "-"
        Dim TEMP_SERIEr As String
        Dim MYPOLI As String = Mid(TIPO_B, 9, 1)

        Select Case MYPOLI
            Case "1"
                TEMP_SERIEr = "E"
            Case "8"
                TEMP_SERIEr = "S"
            Case "6"
                TEMP_SERIEr = "L"
            Case Else
                TEMP_SERIEr = "N"
        End Select

        If Left(TIPO_B, 1) = "D" Then
            Codicer = TEMP_CODdr & CONVERTI_STRINGA_000(Math.Round(MyRecord("POT_W"), 0)) & TEMP_SERIEr & Right(TIPO_B, 2)
        Else
            Codicer = TEMP_CODdr & CONVERTI_STRINGA_000(Math.Round(MyRecord("POT_C"), 0)) & TEMP_SERIEr & Right(TIPO_B, 2)
        End If

        Return (Codicer)

    End Function

    ''' <summary>
    ''' Left-pads to three characters by keeping the last three of "000" &amp; X: 7 → "007", 45 →
    ''' "045". Values above 999 lose their leading digits, so 1234 → "234". The parameter and return
    ''' are untyped, so any value that concatenates to text is accepted.
    ''' </summary>
    Public Function CONVERTI_STRINGA_000(ByVal X)
        CONVERTI_STRINGA_000 = Right("000" & X, 3)
    End Function
End Module
