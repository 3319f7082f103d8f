''' <summary>
''' Copies the current row of an OleDb reader into public fields, one column per field, through the
''' DbDataFunctions getters; a Nothing reader leaves every field at its default. Integer fields are
''' filled from GetDouble, so VB's implicit conversion rounds each value to the nearest integer,
''' with halves going to even (2.5 becomes 2, 3.5 becomes 4). The column CU_SBRI_SI+ is stored in
''' CU_SBRI_SI_Plus. REFRIGERANTE is read only when unit is True; CoilFunctions.Init passes False
''' for brine data, so brine coils keep it Nothing, which GetData accepts only for codes without a
''' .CO2, .NH3 or .DHV suffix.
''' </summary>
Public Class Coil
    Public ID As Long
    Public CODICE As String
    Public BATTERIA As String
    Public DESCRIZIONE As String
    Public FORNITORE As String
    Public CODICE_FORNITORE As String
    Public FASI As Integer
    Public KW As Double
    Public ARIA As Integer
    Public FRECCIA As Integer
    Public SUP As Double
    Public WKW As Double
    Public ARIAY As Integer
    Public KWY As Double
    Public FRECCIAY As Integer
    Public WKWY As Double
    Public KW6 As Double
    Public FRECCIA6 As Integer
    Public WKW6 As Double
    Public ARIA6 As Integer
    Public KW6Y As Double
    Public WKW6Y As Double
    Public FRECCIA6Y As Integer
    Public ARIA6Y As Integer
    Public MASSA As Integer
    Public COLL_IN As String
    Public COLL_W As String
    Public COLL_OUT As String
    Public RES_PACCO As Integer
    Public RES_VASC As Integer
    Public RID6 As Integer
    Public CU_SBRI_SI As Integer
    Public CU_SBRI_SI_Plus As Integer
    Public CU_SBRI_GRI As Integer
    Public CU_VASC As Integer
    Public CU_SBRI_NO As Integer
    Public EC_COST As Double
    Public EC_COST_60 As Double
    Public K_POTENZA_60 As Double
    Public K_ARIA_60 As Double
    Public OBSOLETO As String
    Public REFRIGERANTE As String
    Public MATERIALE_TUBI As String
    Public NOTE As String

    Sub New(ByVal reader As OleDb.OleDbDataReader, ByVal unit As Boolean)
        If reader Is Nothing Then Exit Sub
        Me.ID = DbDataFunctions.GetInt("ID", reader)
        Me.CODICE = DbDataFunctions.GetString("CODICE", reader)
        Me.BATTERIA = DbDataFunctions.GetString("BATTERIA", reader)
        Me.DESCRIZIONE = DbDataFunctions.GetString("DESCRIZIONE", reader)
        Me.FORNITORE = DbDataFunctions.GetString("FORNITORE", reader)
        Me.CODICE_FORNITORE = DbDataFunctions.GetString("CODICE_FORNITORE", reader)
        Me.FASI = DbDataFunctions.GetDouble("FASI", reader)
        Me.KW = DbDataFunctions.GetDouble("KW", reader)
        Me.ARIA = DbDataFunctions.GetDouble("ARIA", reader)
        Me.FRECCIA = DbDataFunctions.GetDouble("FRECCIA", reader)
        Me.SUP = DbDataFunctions.GetDouble("SUP", reader)
        Me.WKW = DbDataFunctions.GetDouble("WKW", reader)
        Me.ARIAY = DbDataFunctions.GetDouble("ARIAY", reader)
        Me.KWY = DbDataFunctions.GetDouble("KWY", reader)
        Me.FRECCIAY = DbDataFunctions.GetDouble("FRECCIAY", reader)
        Me.WKWY = DbDataFunctions.GetDouble("WKWY", reader)
        Me.KW6 = DbDataFunctions.GetDouble("KW6", reader)
        Me.FRECCIA6 = DbDataFunctions.GetDouble("FRECCIA6", reader)
        Me.WKW6 = DbDataFunctions.GetDouble("WKW6", reader)
        Me.ARIA6 = DbDataFunctions.GetDouble("ARIA6", reader)
        Me.KW6Y = DbDataFunctions.GetDouble("KW6Y", reader)
        Me.WKW6Y = DbDataFunctions.GetDouble("WKW6Y", reader)
        Me.FRECCIA6Y = DbDataFunctions.GetDouble("FRECCIA6Y", reader)
        Me.ARIA6Y = DbDataFunctions.GetDouble("ARIA6Y", reader)
        Me.MASSA = DbDataFunctions.GetDouble("MASSA", reader)
        Me.COLL_IN = DbDataFunctions.GetString("COLL_IN", reader)
        Me.COLL_W = DbDataFunctions.GetString("COLL_W", reader)
        Me.COLL_OUT = DbDataFunctions.GetString("COLL_OUT", reader)
        Me.RES_PACCO = DbDataFunctions.GetDouble("RES_PACCO", reader)
        Me.RES_VASC = DbDataFunctions.GetDouble("RES_VASC", reader)
        Me.RID6 = DbDataFunctions.GetDouble("RID6", reader)
        Me.CU_SBRI_SI = DbDataFunctions.GetDouble("CU_SBRI_SI", reader)
        Me.CU_SBRI_SI_Plus = DbDataFunctions.GetDouble("CU_SBRI_SI+", reader)
        Me.CU_SBRI_GRI = DbDataFunctions.GetDouble("CU_SBRI_GRI", reader)
        Me.CU_VASC = DbDataFunctions.GetDouble("CU_VASC", reader)
        Me.CU_SBRI_NO = DbDataFunctions.GetDouble("CU_SBRI_NO", reader)
        Me.EC_COST = DbDataFunctions.GetDouble("EC_COST", reader)
        Me.EC_COST_60 = DbDataFunctions.GetDouble("EC_COST_60", reader)
        Me.K_POTENZA_60 = DbDataFunctions.GetDouble("K_POTENZA_60", reader)
        Me.K_ARIA_60 = DbDataFunctions.GetDouble("K_ARIA_60", reader)
        Me.OBSOLETO = DbDataFunctions.GetString("OBSOLETO", reader)
        If unit Then Me.REFRIGERANTE = DbDataFunctions.GetString("REFRIGERANTE", reader)
        Me.MATERIALE_TUBI = DbDataFunctions.GetString("MATERIALE_TUBI", reader)
        Me.NOTE = DbDataFunctions.GetString("NOTE", reader)
    End Sub
End Class
