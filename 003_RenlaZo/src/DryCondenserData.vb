' Holds one row read from a data reader as public fields, and offers two shared comparers that
' List.Sort uses to order such rows. The constructor copies each column by name through
' DbDataFunctions, string columns with GetString and numeric ones with GetDouble. The same shape
' serves both the DRY and CONDENSER tables shown in the comments above.
Imports System.Data.OleDb
Public Class DryCondenserData

    'DRY
    '---
    'TIPO|SERIE|DIA|RIGA|COL|RR  |GEO   |POLI|CFG |TURBO|COSTR  |PUT|POT_W |PUT_W|POT_C |PORT|PREZZO
    'VHE |100  |315|3  |0  |1.5  |32    |3   |ORI |0    |Lamiera|0.069|20    |10   |15    |1   |0
    '---

    'CONDENSER
    '---------
    'TIPO|SERIE|DIA|RIGA|COL|RR  |GEO   |POLI|CFG |TURBO|COSTR  |PUT|POT_W |PUT_W|POT_C |PORT|PREZZO
    '-   |-    |200|3  |0  |2    |29    |3   |ORI |0    |-      |0.06|30   |0.03 |17    |0   |3006
    '---------

    Public TIPO As String
    Public SERIE As String
    Public DIA As Double
    Public RIGA As Double
    Public COL As Double
    Public RR As Double
    Public GEO As Double
    Public POLI As Double
    Public CFG As String
    Public TURBO As String
    Public COSTR As String
    Public PUT As Double
    Public POT_W As Double
    Public PUT_W As Double
    Public POT_C As Double
    Public PORT As Double
    Public PREZZO As Double     'CONDENSER only
    Public OBSOLETO As String

    ''' <summary>
    ''' Orders by DIA first, and by POLI only when DIA ties. For example, DIA 200 sorts before DIA
    ''' 315 whatever their POLI, and two rows with DIA 315 and POLI 3 and 4 compare negative.
    ''' </summary>
    Public Shared Function CompareTo_DIA_POLI(ByVal item1 As DryCondenserData, ByVal item2 As DryCondenserData) As Integer

        If item1.DIA <> item2.DIA Then
            Return item1.DIA.CompareTo(item2.DIA)
        End If

        Return item1.POLI.CompareTo(item2.POLI)

    End Function

    ''' <summary>
    ''' Uses a three-level key: SERIE through String.CompareTo, which is culture-sensitive, then
    ''' PUT, then POT_W. A later key is consulted only when every earlier one is equal.
    ''' </summary>
    Public Shared Function CompareTo_SERIE_PUT_POT_W(ByVal item1 As DryCondenserData, ByVal item2 As DryCondenserData) As Integer

        If item1.SERIE <> item2.SERIE Then Return item1.SERIE.CompareTo(item2.SERIE)

        If item1.PUT <> item2.PUT Then Return item1.PUT.CompareTo(item2.PUT)

        Return item1.POT_W.CompareTo(item2.POT_W)

    End Function

    Public Sub New(ByVal reader As OleDbDataReader)

        ' With no reader, every string field stays Nothing and every Double stays 0.
        If reader Is Nothing Then Return

        TIPO = DbDataFunctions.GetString("TIPO", reader)
        SERIE = DbDataFunctions.GetString("SERIE", reader)
        DIA = DbDataFunctions.GetDouble("DIA", reader)
        RIGA = DbDataFunctions.GetDouble("RIGA", reader)
        COL = DbDataFunctions.GetDouble("COL", reader)
        RR = DbDataFunctions.GetDouble("RR", reader)
        GEO = DbDataFunctions.GetDouble("GEO", reader)
        POLI = DbDataFunctions.GetDouble("POLI", reader)
        CFG = DbDataFunctions.GetString("CFG", reader)
        TURBO = DbDataFunctions.GetString("TURBO", reader)
        COSTR = DbDataFunctions.GetString("COSTR", reader)
        PUT = DbDataFunctions.GetDouble("PUT", reader)
        POT_W = DbDataFunctions.GetDouble("POT_W", reader)
        PUT_W = DbDataFunctions.GetDouble("PUT_W", reader)
        POT_C = DbDataFunctions.GetDouble("POT_C", reader)
        PORT = DbDataFunctions.GetDouble("PORT", reader)
        ' PREZZO is read for rows of both kinds, not only condenser rows.
        PREZZO = DbDataFunctions.GetDouble("PREZZO", reader)
        OBSOLETO = DbDataFunctions.GetString("OBSOLETO", reader)

    End Sub

End Class
