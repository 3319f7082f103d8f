''' <summary>
''' Holds one fan record taken from the current row of an OleDb reader. The constructor copies each
''' column into a public field through the DbDataFunctions helpers. When a reader is supplied,
''' K_POTENZA and K_PORTATA are never left at zero, and the three free-text fields are trimmed and
''' never left Nothing. FanFunctions builds cached lists of these records and filters them on V_DIA,
''' V_POLI, FASI, STD, CODICE, V_COSTR and SUPPLY.
''' </summary>
Public Class Fan
    Public V_SIGLA As String
    Public STD As String
    Public DESCRIZIONE As String
    Public CODICE As String
    Public FASI As Integer
    Public V_DIA As Integer
    Public V_POLI As Integer
    Public V_COSTR As String
    Public DIR As String
    Public TIPO As String
    Public TMAX As Double
    Public TMIN As Double
    Public K_POTENZA As Double
    Public K_PORTATA As Double
    Public ERP As String
    Public SUPPLY As String
    Public V_POW_D As Double
    Public V_ALIM_D As Double
    Public V_RPM_D As Double
    Public V_PSON_D As Double
    Public V_POW_S As Double
    Public V_ALIM_S As Double
    Public V_RPM_S As Double
    Public V_PSON_S As Double
    Public V_POW_M As Double
    Public V_ALIM_M As Double
    Public V_RPM_M As Double
    Public V_DIAM As Double
    Public V_PSON_M As Double
    Public PRICE As Double
    Public PRICE_STD As Double
    Public NOTE As String
    Public NOTE_finali As String
    Public parzializzazione As String
    Public gruppo_parzializzazione As Integer

    ''' <summary>
    ''' The constructor reads whatever row the reader is positioned on, so the caller must already
    ''' have called Read. With a Nothing reader it returns at once, leaving every string Nothing and
    ''' every number 0, including NOTE and parzializzazione.
    ''' </summary>
    Public Sub New(ByVal reader As Data.OleDb.OleDbDataReader)
        If reader Is Nothing Then Exit Sub
        V_SIGLA = DbDataFunctions.GetString("V_SIGLA", reader)
        CODICE = DbDataFunctions.GetString("CODICE", reader)
        STD = DbDataFunctions.GetString("STD", reader)
        DESCRIZIONE = DbDataFunctions.GetString("DESCRIZIONE", reader)
        ' FASI, V_DIA and V_POLI are Integer fields filled from GetString, so VB converts the text
        ' implicitly. A non-numeric value raises a conversion exception out of the constructor;
        ' FanFunctions.Init catches and logs it.
        FASI = DbDataFunctions.GetString("FASI", reader)
        V_DIA = DbDataFunctions.GetString("V_DIA", reader)
        V_POLI = DbDataFunctions.GetString("V_POLI", reader)
        V_COSTR = DbDataFunctions.GetString("V_COSTR", reader)
        DIR = DbDataFunctions.GetString("DIR", reader)
        TIPO = DbDataFunctions.GetString("TIPO", reader)
        TMAX = DbDataFunctions.GetDouble("TMAX", reader)
        TMIN = DbDataFunctions.GetDouble("TMIN", reader)
        K_POTENZA = DbDataFunctions.GetDouble("K_POTENZA", reader)
        ' A stored 0 becomes 1, so after construction the coefficient is never zero. For example,
        ' a row with K_POTENZA = 0 yields 1, while 0.9 stays 0.9.
        If K_POTENZA = 0 Then K_POTENZA = 1
        K_PORTATA = DbDataFunctions.GetDouble("K_PORTATA", reader)
        If K_PORTATA = 0 Then K_PORTATA = 1
        ERP = DbDataFunctions.GetString("ERP", reader)
        SUPPLY = DbDataFunctions.GetString("SUPPLY", reader)
        V_POW_D = DbDataFunctions.GetDouble("V_POW_D", reader)
        V_ALIM_D = DbDataFunctions.GetDouble("V_ALIM_D", reader)
        V_RPM_D = DbDataFunctions.GetDouble("V_RPM_D", reader)
        V_PSON_D = DbDataFunctions.GetDouble("V_PSON_D", reader)
        V_POW_S = DbDataFunctions.GetDouble("V_POW_S", reader)
        V_ALIM_S = DbDataFunctions.GetDouble("V_ALIM_S", reader)
        V_RPM_S = DbDataFunctions.GetDouble("V_RPM_S", reader)
        V_PSON_S = DbDataFunctions.GetDouble("V_PSON_S", reader)
        V_POW_M = DbDataFunctions.GetDouble("V_POW_M", reader)
        V_ALIM_M = DbDataFunctions.GetDouble("V_ALIM_M", reader)
        V_RPM_M = DbDataFunctions.GetDouble("V_RPM_M", reader)
        V_PSON_M = DbDataFunctions.GetDouble("V_PSON_M", reader)
        V_DIAM = DbDataFunctions.GetDouble("V_DIAM", reader)
        PRICE = DbDataFunctions.GetDouble("PRICE", reader)
        PRICE_STD = DbDataFunctions.GetDouble("PRICE_STD", reader)
        NOTE = DbDataFunctions.GetString("NOTE", reader)
        ' Trimming and replacing Nothing with "" lets callers compare or concatenate the note
        ' without a null check.
        If NOTE IsNot Nothing Then
            NOTE = NOTE.Trim
        Else
            NOTE = ""
        End If
        NOTE_finali = DbDataFunctions.GetString("NOTE_finali", reader)
        If NOTE_finali IsNot Nothing Then
            NOTE_finali = NOTE_finali.Trim
        Else
            NOTE_finali = ""
        End If
        ' GetFanParzializzazione treats "" as "no value", which is why Nothing is normalised to
        ' the empty string here.
        parzializzazione = DbDataFunctions.GetString("parzializzazione", reader)
        If parzializzazione IsNot Nothing Then
            parzializzazione = parzializzazione.Trim
        Else
            parzializzazione = ""
        End If
        ' Unlike FASI, V_DIA and V_POLI, this integer column is read through GetInt rather than
        ' converted from a string.
        gruppo_parzializzazione = DbDataFunctions.GetInt("gruppo_parzializzazione", reader)
    End Sub

End Class
