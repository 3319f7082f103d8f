Imports System.Data.OleDb
Imports System.Threading
Imports RenlaZo.Constants
Imports RenlaZo.M3DElaboration
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents colDb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCircuitsCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAirCond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDPCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHoriz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUniv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodiceGardetro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFanCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSoundPowerLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblList As System.Windows.Forms.Label
    Friend WithEvents picMain4D As System.Windows.Forms.PictureBox
    Friend WithEvents pan4D As System.Windows.Forms.Panel
    Friend WithEvents lbl4D As System.Windows.Forms.Label
    Friend WithEvents chkCentrifugal As System.Windows.Forms.CheckBox
    Friend WithEvents panREDIN As System.Windows.Forms.Panel
    Friend WithEvents picMainREDIN As System.Windows.Forms.PictureBox


    Public FIN_TYPE As Integer

    ''' <summary>
    ''' Const values are substituted at each use when compiled, so a change takes effect only after
    ''' a rebuild.
    ''' </summary>
    Const aluPaintPriceFixed As Double = 30
    Const aluPaintPriceCoeff As Double = 1.2

    Private limitNrOfResults As Integer = 100

    ''' <summary>
    ''' Uses the default string comparer, which is ordinal and case-sensitive, so keys differing
    ''' only in case are separate entries. Add with a key already present throws ArgumentException,
    ''' while assigning through the indexer replaces the value. Reading a missing key through the
    ''' indexer throws KeyNotFoundException; TryGetValue returns False instead.
    ''' </summary>
    Dim dictionaryValue As New Dictionary(Of String, String)
    ''' <summary>
    ''' One OleDbConnection held for the form. Commands on it need it open before they execute, and
    ''' it keeps its database handle until Close or Dispose is called.
    ''' </summary>
    Dim Archivio As System.Data.OleDb.OleDbConnection

    Dim condResult As CondensersResult
    Dim panelCondResult As Panel

    Dim unitResult As UnitResult
    Dim panelUnitResult As Panel

    Dim dryResult As DryResult
    Dim panelDryResult As Panel

    Dim brineResult As BrineResult
    Dim panelBrineResult As Panel

    Dim REcalcOk As Boolean
    Dim REcalcAirTOut As Double

    Public frm As MainForm


    Dim ContactTechOffice As Boolean
    Dim _UMIDITA2IN As Double
    Dim _UMIDITA2OUT As Double

    Dim tolerance As Double = 0.9
    Dim CERCA As Boolean = True

    ''' <summary>
    ''' An OleDbDataReader keeps its connection busy until it is closed. If MyRecord and
    ''' MyRecord_TMP come from the same connection, the first must be closed before the second is
    ''' executed, or OleDb throws InvalidOperationException. Both are Public, so code outside this
    ''' class can leave one open.
    ''' </summary>
    Public MyRecord As System.Data.OleDb.OleDbDataReader
    Public MyRecord_TMP As System.Data.OleDb.OleDbDataReader


    Friend CODICE_BATTERIA As String
    Friend CODICE_BATTERIA2 As String
    Friend COD_STAMPA_BATTERIA As String

    Friend CODICE_BELNOTOR As String

    ''' <summary>
    ''' Public fields with no checks on assignment. Any caller can write them, and each keeps its
    ''' last value between calculations until it is overwritten.
    ''' </summary>
    Public CODICE_RECALC As String
    Public N_CIRCUITI As Double
    Public PERDITA_DI_CARICO As Double
    Public PERDITA_DI_CARICO_SIGN As String
    Public PORTATA_ARIA As Double
    Public TEMPERATURA_ARIA As Double
    Public FLUIDO As Integer
    Public PERC_FLUIDO As Double
    Public TEMPERATURA_IN As Double
    Public UMIDITA_RELATIVA As Double
    Public LUNGHEZZA_PACCO As Double
    Public ALTEZZA_PACCO As Double
    Public RANGHI_PACCO As Double
    Public TT_PACCO As Double
    Public PORTATA_FLUIDO As Double
    Public VELOCITA_FLUIDO As Double
    Public CAPACITA_RECALC As Double

    Private PRECISION As Integer
    Private K1 As Double
    Private K2 As Double

    Private GlideString As String

    Private K3 As Double
    Private K4 As Double
    Private K5 As Double

    Private QN As Double
    Private QL As Double

    ''' <summary>
    ''' Short holds -32768 to 32767, and assigning a value outside that range throws
    ''' OverflowException. A Double converted to Short is rounded to the nearest even integer, so
    ''' 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private L As Short
    Private LG As Short
    Private B As Short
    Private H As Short
    Private C As Short
    Private C1 As Short

    Private casing304 As String
    Private casing316 As String
    Private Water_Defrost As String
    Private Hot_Gas_Defrost As String


    Private AVVIO As Boolean

    Public BATTERIA_MULTIPLA As Double
    Public BATTERIA_MULTIPLA_TMP As Double

    ''' <summary>
    ''' Shared, so the values are common to every MainForm instance, including the one held in frm.
    ''' They persist for the whole process, not just one form's lifetime.
    ''' </summary>
    Public Shared PIXEL_X__RELEASE As Integer
    Public Shared PIXEL_Y__RELEASE As Integer

    Private lastLoadedItems As Definitions.DATA_TYPE
    Private lastLoadedTubesMaterial As String
    Private lastLoadedSupply As String

    ''' <summary>
    ''' Property lookup in the same REcalc library, bound on first call like RECALC below. den, cp,
    ''' lambda, mu, tc and Pr are ByRef, so the native code writes its results through their
    ''' addresses. Callers must pass variables to read them back, because an expression is passed as
    ''' a temporary and the written value is dropped. Parameter order and types must match the
    ''' native export exactly.
    ''' </summary>
    Public Declare Function FHCProperties Lib "REcalc" (ByVal fluid As Integer, ByVal n As Double, ByVal t As Double, ByRef den As Double, ByRef cp As Double, ByRef lambda As Double, ByRef mu As Double, ByRef tc As Double, ByRef Pr As Double) As Double

    ''' <summary>
    ''' Entry point "DLLv7" in the REcalc library. A Declare binds on the first call, not at form
    ''' load, so a missing DLL shows up then as DllNotFoundException and a wrong alias as
    ''' EntryPointNotFoundException. Arguments are matched by position only. Adding, removing or
    ''' reordering a parameter here must mirror the native signature exactly, or every later
    ''' argument is read from the wrong slot. Inputs are ByVal. Each ByRef Double passes the address
    ''' of the caller's variable for the library to write a result into, so passing an expression
    ''' instead of a variable loses that result. VB Integer is 32-bit, so the integer flags and the
    ''' millisecond timeout travel as 4-byte values. The string parameters are marshalled as
    ''' ANSI LPStr; the library allocates what it returns in _code and _fluidName.
    ''' </summary>
    Public Declare Function RECALC Lib "REcalc" Alias "DLLv7" ( _
 ByVal mode As Integer, _
 ByVal geometry As Integer, _
 ByVal tubesType As Integer, _
 ByVal finSpacing As Integer, _
 ByVal freeFinSpacing As Double, _
 ByVal finType As Integer, _
 ByVal turboFins As Integer, _
 ByVal fluid As Integer, _
 ByVal fluidSpecification As Double, _
 ByVal headerValue1 As Integer, _
 ByVal headerValue2 As Integer, _
 ByVal circuitsType As Integer, _
 ByVal notUsedTubes As Integer, _
 ByVal maxAllowFluidPressureDrop As Double, _
 ByVal amsl As Double, _
 ByVal foulingFactor As Double, _
 ByVal safetyFactor As Double, _
 ByVal airFlowRate As Double, _
 ByVal airVelocity As Double, _
 ByVal airInletTemperature As Double, _
 ByVal airInletHumidity As Double, _
 ByVal airOutletTemperature As Double, _
 ByVal fluidInletTemperature As Double, _
 ByVal fluidOutletTemperature As Double, _
 ByVal fluidSuperheating As Double, _
 ByVal fluidSubcooling As Double, _
 ByVal tEvaporationOrCondensation As Double, _
 ByVal fluidFlowRate As Double, _
 ByVal tCondensation As Double, _
 ByVal capacity As Double, _
 ByVal length As Double, _
 ByVal height As Double, _
 ByVal nRows As Double, _
 ByVal nCircuits As Double, _
 ByVal headerConfiguration As Integer, _
 ByVal percentualDehumidification As Double, _
 ByRef _airFlowRate As Double, _
 ByRef _airVelocity As Double, _
 ByRef _airInletTemperature As Double, _
 ByRef _airInletHumidity As Double, _
 ByRef _airOutletTemperature As Double, _
 ByRef _airOutletHumidity As Double, _
 ByRef _airPressureDrop As Double, _
 ByRef _SHF As Double, _
 ByRef _condensedWater As Double, _
 ByRef _fluidInletTemperature As Double, _
 ByRef _fluidOutletTemperature As Double, _
 ByRef _fluidSuperheating As Double, _
 ByRef _fluidSubcooling As Double, _
 ByRef _tEvaporationOrCondensation As Double, _
 ByRef _fluidFlowRate As Double, _
 ByRef _fluidVelocity As Double, _
 ByRef _fluidPressureDrop As Double, _
 ByRef _nominalCapacity As Double, _
 ByRef _maxCapacity As Double, _
 ByRef _length As Double, _
 ByRef _height As Double, _
 ByRef _nRows As Double, _
 ByRef _nCircuits As Double, _
 ByRef _primarySurface As Double, _
 ByRef _secondarySurface As Double, _
 ByRef _volume As Double, _
 ByRef _weight As Double, _
 ByRef _airPressure As Double, _
 ByRef _headerPressureDrop As Double, _
 ByRef _airMassFlowRate As Double, _
 ByRef _fluidMassFlowRate As Double, _
 ByRef _inletWaterOnAir As Double, _
 ByRef _outletWaterOnAir As Double, _
 ByRef _inletVaporFraction As Double, _
 <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByRef _code As String, _
 <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByRef _fluidName As String, _
 ByRef _evaporationOrCondensationPressure As Double, _
 <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByRef password As String, _
 ByVal airProperties As Double, _
 <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByRef userDefinedFluidName As String, _
 ByVal userDefinedFluidSpecificHeat As Double, _
 ByVal userDefinedFluidSpecificWeight As Double, _
 ByVal userDefinedFluidViscosity As Double, _
 ByVal userDefinedFluidConductivity As Double, _
 ByVal inverse As Integer, _
 ByVal timeOutMilliSeconds As Integer, _
 ByRef _reynoldsNumber As Double, _
 ByRef _warnings As Integer, _
 ByRef _fluidSpecificHeat As Double, _
 ByRef _fluidSpecificWeight As Double, _
 ByRef _fluidViscosity As Double, _
 ByRef _fluidConductivity As Double, _
 ByVal checkInput As Integer, _
 ByVal calculateDryData As Integer, _
 ByRef _dryAirPressureDrop As Double, _
 ByVal minCapacity As Double, _
 ByVal maxCapacity As Double) As Integer

    ' Manipola le funzioni API GetDeviceCaps per determinare
    Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer

    'MACRO_C_API CELLWORK_RESULT CellWork(
    'IN double TFrost,
    'IN double TGreater,
    'IN double TEqual,
    'IN double TSmaller,
    'IN double HeatRespiration,
    'IN double Weight,
    'IN double TStart,
    'IN double HStart,
    'IN double TFinish,
    'IN double HFinish,
    'IN double TimeCooling,
    'IN double TCell,
    'IN double LengthCell,
    'IN double WidthCell,
    'IN double HeightCell,
    'IN double TicknessIsolation,
    'IN double PhysicalDissipation,
    'IN double Lighting,
    'IN double People,
    'IN double SurfaceForPeople,
    'IN double DissipationForPeople,
    'IN double TOut,
    'OUT double *DeltaT,
    'OUT double *EnergyCoolFromUp,
    'OUT double *EnergyFrost,
    'OUT double *EnergyCoolFromDown,
    'OUT double *EnergyTotal,
    'OUT double *PowerCool,
    'OUT double *EnergyHeatRespiration,
    'OUT double *CellVolume,
    'OUT double *CellBaseDim,
    'OUT double *CellInternalDim,
    'OUT double *LoadingDensity,
    'OUT double *WallsLoss,
    'OUT double *LightLoss,
    'OUT double *PeopleLoss,
    'OUT double *TotalPower);
    Public Declare Function CellWork Lib "lib.dll" ( _
         ByVal TFrost As Double, _
         ByVal TGreater As Double, _
         ByVal TEqual As Double, _
         ByVal TSmaller As Double, _
         ByVal HeatRespiration As Double, _
         ByVal Weight As Double, _
         ByVal TStart As Double, _
         ByVal HStart As Double, _
         ByVal TFinish As Double, _
         ByVal HFinish As Double, _
         ByVal TimeCooling As Double, _
         ByVal TCell As Double, _
         ByVal LengthCell As Double, _
         ByVal WidthCell As Double, _
         ByVal HeightCell As Double, _
         ByVal TicknessIsolation As Double, _
         ByVal PhysicalDissipation As Double, _
         ByVal Lighting As Double, _
         ByVal People As Double, _
         ByVal SurfaceForPeople As Double, _
         ByVal DissipationForPeople As Double, _
         ByVal TOut As Double, _
         ByRef DeltaT As Double, _
         ByRef EnergyCoolFromUp As Double, _
         ByRef EnergyFrost As Double, _
         ByRef EnergyCoolFromDown As Double, _
         ByRef EnergyTotal As Double, _
         ByRef PowerCool As Double, _
         ByRef EnergyHeatRespiration As Double, _
         ByRef CellVolume As Double, _
         ByRef CellBaseDim As Double, _
         ByRef CellInternalDim As Double, _
         ByRef LoadingDensity As Double, _
         ByRef WallsLoss As Double, _
         ByRef LightLoss As Double, _
         ByRef PeopleLoss As Double, _
         ByRef TotalPower As Double) As IntPtr

    Public BATTERIA_RAFFREDDANTE_CODE As String
    Public safetyFactor As Double

    ''' <summary>
    ''' Fields carry the same names and order as the fifteen ByRef outputs of CellWork above, from
    ''' DeltaT to TotalPower. A VB Structure has sequential layout by default, so reordering, adding
    ''' or retyping a field changes how it lines up with native memory of the same shape.
    ''' </summary>
    Public Structure CELLWORK_RESULT
        Public DeltaT As Double
        Public EnergyCoolFromUp As Double
        Public EnergyFrost As Double
        Public EnergyCoolFromDown As Double
        Public EnergyTotal As Double
        Public PowerCool As Double
        Public EnergyHeatRespiration As Double
        Public CellVolume As Double
        Public CellBaseDim As Double
        Public CellInternalDim As Double
        Public LoadingDensity As Double
        Public WallsLoss As Double
        Public LightLoss As Double
        Public PeopleLoss As Double
        Public TotalPower As Double
    End Structure


    Dim flowRateWork As Boolean

    Dim runThread As Boolean

    Dim MyThread As System.Threading.Thread

    ''' <summary>
    ''' Same key rules as dictionaryValue: case-sensitive keys, ArgumentException on a duplicate
    ''' Add, and KeyNotFoundException when the indexer reads a missing key.
    ''' </summary>
    Dim ColdRoomProductsDict As Dictionary(Of String, RenlaZo.ColdRoomProduct)
    Dim ColdRoomMaterialsDict As Dictionary(Of String, RenlaZo.ColdRoomMaterial)

    'tabella stampa computo
    Dim CSVMode As Boolean
    Dim CSVString As String
    Dim CSVDelimiter As String

    ''' <summary>
    ''' Index values for GetDeviceCaps that return the device's logical pixels per inch,
    ''' horizontally for 88 and vertically for 90. 96 is the value at 100% scaling. At 144 the scale
    ''' is 144 / 96 = 1.5, so a 200-pixel measure becomes 300 pixels.
    ''' </summary>
    Private Const LOGPIXELSX As Integer = 88
    Private Const LOGPIXELSY As Integer = 90

    Private _decibelSavedSerie As String
    Private _decibelSavedLength As Double
    Private _decibelSavedHeight As Double
    Private _decibelSavedWidth As Double

End Class
