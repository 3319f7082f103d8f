Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla tramite l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.picMain = New System.Windows.Forms.PictureBox()
        Me.picDim = New System.Windows.Forms.PictureBox()
        Me.lblDim = New System.Windows.Forms.Label()
        Me.lblUnitCoolers = New System.Windows.Forms.Label()
        Me.picUnitCoolers = New System.Windows.Forms.PictureBox()
        Me.lblCondensers = New System.Windows.Forms.Label()
        Me.picCondensers = New System.Windows.Forms.PictureBox()
        Me.lblDryCooler = New System.Windows.Forms.Label()
        Me.picDryCooler = New System.Windows.Forms.PictureBox()
        Me.lblBrineCooler = New System.Windows.Forms.Label()
        Me.picBrineCooler = New System.Windows.Forms.PictureBox()
        Me.lblConf = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblSellingConditions = New System.Windows.Forms.Label()
        Me.lblRequestCode = New System.Windows.Forms.Label()
        Me.lblHelpdeskMain = New System.Windows.Forms.Label()
        Me.picMainTeldedex = New System.Windows.Forms.PictureBox()
        Me.picMainBelnotor = New System.Windows.Forms.PictureBox()
        Me.picMainCalmelix = New System.Windows.Forms.PictureBox()
        Me.picMainCylatia = New System.Windows.Forms.PictureBox()
        Me.picMain4D = New System.Windows.Forms.PictureBox()
        Me.picMainALTENO = New System.Windows.Forms.PictureBox()
        Me.pnlDimProduct = New System.Windows.Forms.Panel()
        Me.lblDimHome = New System.Windows.Forms.Label()
        Me.picConfIsolation = New System.Windows.Forms.PictureBox()
        Me.picConfProduct = New System.Windows.Forms.PictureBox()
        Me.txtDimTFreeze = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatUp = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatEqual = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatDown = New System.Windows.Forms.TextBox()
        Me.txtDimHeatRespiration = New System.Windows.Forms.TextBox()
        Me.txtDimTExt = New System.Windows.Forms.TextBox()
        Me.txtDimCovenant = New System.Windows.Forms.TextBox()
        Me.txtDimSpacePeople = New System.Windows.Forms.TextBox()
        Me.txtDimLighting = New System.Windows.Forms.TextBox()
        Me.txtDimPeople = New System.Windows.Forms.TextBox()
        Me.txtDimTimeCooling = New System.Windows.Forms.TextBox()
        Me.txtDimIsolationDispersion = New System.Windows.Forms.TextBox()
        Me.txtDimIsolationThickness = New System.Windows.Forms.TextBox()
        Me.txtDimHeight = New System.Windows.Forms.TextBox()
        Me.txtDimWidth = New System.Windows.Forms.TextBox()
        Me.txtDimLength = New System.Windows.Forms.TextBox()
        Me.txtDimRoomT = New System.Windows.Forms.TextBox()
        Me.txtDimHFinal = New System.Windows.Forms.TextBox()
        Me.txtDimTFinal = New System.Windows.Forms.TextBox()
        Me.txtDimHStart = New System.Windows.Forms.TextBox()
        Me.txtDimTStart = New System.Windows.Forms.TextBox()
        Me.txtDimWeight = New System.Windows.Forms.TextBox()
        Me.picDimTest = New System.Windows.Forms.PictureBox()
        Me.lblDimHeatRespiration = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatDown = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatEqual = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatUp = New System.Windows.Forms.Label()
        Me.lblDimTFreeze = New System.Windows.Forms.Label()
        Me.cmbMaterials = New System.Windows.Forms.ComboBox()
        Me.lblDimMaterial = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbDimProduct = New System.Windows.Forms.ComboBox()
        Me.lblDimTExt = New System.Windows.Forms.Label()
        Me.lblDimCovenant = New System.Windows.Forms.Label()
        Me.lblDimSpacePeople = New System.Windows.Forms.Label()
        Me.lblDimLighting = New System.Windows.Forms.Label()
        Me.lblDimOtherData = New System.Windows.Forms.Label()
        Me.lblDimPeople = New System.Windows.Forms.Label()
        Me.lblDimTimeCooling = New System.Windows.Forms.Label()
        Me.lblDimIsolationDispersion = New System.Windows.Forms.Label()
        Me.lblDimIsolation = New System.Windows.Forms.Label()
        Me.lblDimIsolationThickness = New System.Windows.Forms.Label()
        Me.lblDimHeight = New System.Windows.Forms.Label()
        Me.lblDimWidth = New System.Windows.Forms.Label()
        Me.lblDimRoomDim = New System.Windows.Forms.Label()
        Me.lblDimLength = New System.Windows.Forms.Label()
        Me.lblDimRoomData = New System.Windows.Forms.Label()
        Me.lbDimRoomT = New System.Windows.Forms.Label()
        Me.lblDimHFinal = New System.Windows.Forms.Label()
        Me.lblDimFinalConditions = New System.Windows.Forms.Label()
        Me.lblDimTFinal = New System.Windows.Forms.Label()
        Me.lblDimHStart = New System.Windows.Forms.Label()
        Me.lblDimStartConditions = New System.Windows.Forms.Label()
        Me.lblDimTStart = New System.Windows.Forms.Label()
        Me.picDimGo = New System.Windows.Forms.PictureBox()
        Me.lblDimProductData = New System.Windows.Forms.Label()
        Me.lblDimWeight = New System.Windows.Forms.Label()
        Me.lblDimProduct = New System.Windows.Forms.Label()
        Me.pnlAllUnitTypesPanel = New System.Windows.Forms.Panel()
        Me.grpTypeCoolersDry = New System.Windows.Forms.GroupBox()
        Me.chkCentrifugal = New System.Windows.Forms.CheckBox()
        Me.chkFast = New System.Windows.Forms.CheckBox()
        Me.chkFruit = New System.Windows.Forms.CheckBox()
        Me.chkSingle = New System.Windows.Forms.CheckBox()
        Me.chkDouble = New System.Windows.Forms.CheckBox()
        Me.chkCubic = New System.Windows.Forms.CheckBox()
        Me.lblList = New System.Windows.Forms.Label()
        Me.pnlBottomCondensersBrine = New System.Windows.Forms.Panel()
        Me.grpRows = New System.Windows.Forms.GroupBox()
        Me.cmbRows = New System.Windows.Forms.ComboBox()
        Me.grpNoise = New System.Windows.Forms.GroupBox()
        Me.cmbNoiseReflectionSurfaces = New System.Windows.Forms.ComboBox()
        Me.txtNoiseM = New System.Windows.Forms.TextBox()
        Me.lblNoiseMax = New System.Windows.Forms.Label()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.lblNoiseDbA = New System.Windows.Forms.Label()
        Me.lblNoiseM = New System.Windows.Forms.Label()
        Me.grpFans = New System.Windows.Forms.GroupBox()
        Me.chkNonStandardFans = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbFansPrementeAspirante = New System.Windows.Forms.ComboBox()
        Me.cmbFansSupplier = New System.Windows.Forms.ComboBox()
        Me.cmbFansERP = New System.Windows.Forms.ComboBox()
        Me.cmbFansType = New System.Windows.Forms.ComboBox()
        Me.cmbDryCondenser_Supply = New System.Windows.Forms.ComboBox()
        Me.chkCondenserBrineNoFans = New System.Windows.Forms.CheckBox()
        Me.lblDryConsenser_Supply = New System.Windows.Forms.Label()
        Me.grpModules = New System.Windows.Forms.GroupBox()
        Me.chkK = New System.Windows.Forms.CheckBox()
        Me.chkV = New System.Windows.Forms.CheckBox()
        Me.chkB = New System.Windows.Forms.CheckBox()
        Me.chkL = New System.Windows.Forms.CheckBox()
        Me.chkG = New System.Windows.Forms.CheckBox()
        Me.chkH = New System.Windows.Forms.CheckBox()
        Me.chkI = New System.Windows.Forms.CheckBox()
        Me.chkJ = New System.Windows.Forms.CheckBox()
        Me.chkA = New System.Windows.Forms.CheckBox()
        Me.chkD = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk8PolesConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk12PolesConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk6PolesConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk4PolesConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkOptSpeedController = New System.Windows.Forms.CheckBox()
        Me.chkOptWiring = New System.Windows.Forms.CheckBox()
        Me.chkOptNo = New System.Windows.Forms.CheckBox()
        Me.chkInverter = New System.Windows.Forms.CheckBox()
        Me.chkSpeedControllerBypass = New System.Windows.Forms.CheckBox()
        Me.chkWiringMotorPrecisionBypass = New System.Windows.Forms.CheckBox()
        Me.chkOptWiringMotorPrecision = New System.Windows.Forms.CheckBox()
        Me.chkServiceSwitch = New System.Windows.Forms.CheckBox()
        Me.chkOptFlanges = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk0350ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk0910ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk0630ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk0800ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk0500ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.chk0450ConsenderBrine = New System.Windows.Forms.CheckBox()
        Me.pnlBottomCoolersDry = New System.Windows.Forms.Panel()
        Me.lblTubesMaterial = New System.Windows.Forms.Label()
        Me.cmbTubesMaterial = New System.Windows.Forms.ComboBox()
        Me.grpOptionalsCoolersDry = New System.Windows.Forms.GroupBox()
        Me.chkEC = New System.Windows.Forms.CheckBox()
        Me.chkHotGasDefrost = New System.Windows.Forms.CheckBox()
        Me.chkWaterDefrost = New System.Windows.Forms.CheckBox()
        Me.chkCasingINOX316L = New System.Windows.Forms.CheckBox()
        Me.chkCasingINOX304 = New System.Windows.Forms.CheckBox()
        Me.chkAluPaint = New System.Windows.Forms.CheckBox()
        Me.chkCataphoresisTreatment = New System.Windows.Forms.CheckBox()
        Me.chkOptDouble = New System.Windows.Forms.CheckBox()
        Me.chkDefrostAroundTheFan = New System.Windows.Forms.CheckBox()
        Me.chkStrongDefrost = New System.Windows.Forms.CheckBox()
        Me.grpFinPitch = New System.Windows.Forms.GroupBox()
        Me.chkN7 = New System.Windows.Forms.CheckBox()
        Me.chkRecommended = New System.Windows.Forms.CheckBox()
        Me.chkM6 = New System.Windows.Forms.CheckBox()
        Me.chkI12 = New System.Windows.Forms.CheckBox()
        Me.chkV10 = New System.Windows.Forms.CheckBox()
        Me.chkL8 = New System.Windows.Forms.CheckBox()
        Me.chkH4 = New System.Windows.Forms.CheckBox()
        Me.chkS3 = New System.Windows.Forms.CheckBox()
        Me.grpPolesCoolersDry = New System.Windows.Forms.GroupBox()
        Me.chkTriangle = New System.Windows.Forms.CheckBox()
        Me.chkStar = New System.Windows.Forms.CheckBox()
        Me.chk6PolesBrineCoolers = New System.Windows.Forms.CheckBox()
        Me.chk4PolesBrineCoolers = New System.Windows.Forms.CheckBox()
        Me.pnlBrineDryNoiseAndSupply = New System.Windows.Forms.Panel()
        Me.lblUnitBrine_Supply = New System.Windows.Forms.Label()
        Me.cmbUnitBrine_Supply = New System.Windows.Forms.ComboBox()
        Me.txtNoiseCoolersDry = New System.Windows.Forms.TextBox()
        Me.lblNoiseCoolersDry = New System.Windows.Forms.Label()
        Me.lbldBCoolersDry = New System.Windows.Forms.Label()
        Me.grpFansCoolersDry = New System.Windows.Forms.GroupBox()
        Me.chk0200 = New System.Windows.Forms.CheckBox()
        Me.chk0630 = New System.Windows.Forms.CheckBox()
        Me.chk0560 = New System.Windows.Forms.CheckBox()
        Me.chk0500 = New System.Windows.Forms.CheckBox()
        Me.chk0350 = New System.Windows.Forms.CheckBox()
        Me.chk0450 = New System.Windows.Forms.CheckBox()
        Me.chk0315 = New System.Windows.Forms.CheckBox()
        Me.chk0250 = New System.Windows.Forms.CheckBox()
        Me.chk0300 = New System.Windows.Forms.CheckBox()
        Me.chkObsolete = New System.Windows.Forms.CheckBox()
        Me.chkNoObsolete = New System.Windows.Forms.CheckBox()
        Me.imgSearch = New System.Windows.Forms.PictureBox()
        Me.lblFanDescription = New System.Windows.Forms.Label()
        Me.lblFanDetails = New System.Windows.Forms.Label()
        Me.cmbAuxSelectedFan = New System.Windows.Forms.ComboBox()
        Me.lblFanCode = New System.Windows.Forms.Label()
        Me.cmbAuxSelectedUnitDove = New System.Windows.Forms.ComboBox()
        Me.cmbAuxSelectedUnitId = New System.Windows.Forms.ComboBox()
        Me.cmbAuxSelectedUnit = New System.Windows.Forms.ComboBox()
        Me.lblHomeUnit = New System.Windows.Forms.Label()
        Me.cmbConfCondersersBrine = New System.Windows.Forms.ComboBox()
        Me.lblConfCondersersBrine = New System.Windows.Forms.Label()
        Me.cmbSelectedUnit = New System.Windows.Forms.ComboBox()
        Me.lblNotReliable = New System.Windows.Forms.Label()
        Me.pnlRightCondensersBrine = New System.Windows.Forms.Panel()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.chkMoreUnit = New System.Windows.Forms.CheckBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.lblApproximated = New System.Windows.Forms.Label()
        Me.lblSelectedUnit = New System.Windows.Forms.Label()
        Me.picGo = New System.Windows.Forms.PictureBox()
        Me.picPrint = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtRange = New System.Windows.Forms.TextBox()
        Me.cmdStandardCondtion = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.lblRHIN2 = New System.Windows.Forms.Label()
        Me.txtRHIN = New System.Windows.Forms.TextBox()
        Me.lblRHIN = New System.Windows.Forms.Label()
        Me.cmbFinsTyp = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTempAirIn = New System.Windows.Forms.TextBox()
        Me.cmdFinsMat = New System.Windows.Forms.ComboBox()
        Me.cmbTempIn = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkFrost = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lblDew = New System.Windows.Forms.Label()
        Me.lblMid = New System.Windows.Forms.Label()
        Me.txtPressureDropMax = New System.Windows.Forms.TextBox()
        Me.txtPressureDropMin = New System.Windows.Forms.TextBox()
        Me.cmbFlow = New System.Windows.Forms.ComboBox()
        Me.txtFlow = New System.Windows.Forms.TextBox()
        Me.lblFlow = New System.Windows.Forms.Label()
        Me.cmdSwitchMode = New System.Windows.Forms.Button()
        Me.cmbTypeInvisible = New System.Windows.Forms.ComboBox()
        Me.txtTemp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTempOutUnit = New System.Windows.Forms.Label()
        Me.cmbDeltaT = New System.Windows.Forms.ComboBox()
        Me.txtTempOut = New System.Windows.Forms.TextBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.lblTempOrOut = New System.Windows.Forms.Label()
        Me.lblDeltaT = New System.Windows.Forms.Label()
        Me.lblDegreeDeltaT = New System.Windows.Forms.Label()
        Me.lblCondOrIn = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtASL = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblPressureDropDivisor = New System.Windows.Forms.Label()
        Me.lblPressureDropKPa = New System.Windows.Forms.Label()
        Me.lblPressureDropRange = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gridCondersersDry = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCircuitsCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAirCond = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDPCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHoriz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUniv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodiceGardetro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFanCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSoundPowerLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridUnitBrine = New System.Windows.Forms.DataGridView()
        Me.colN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCircuitsUB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWorkC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNomC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDPUB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpREcalc = New System.Windows.Forms.GroupBox()
        Me.cmbAirProperties = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtREcalcCCC = New System.Windows.Forms.TextBox()
        Me.txtREcalcSF = New System.Windows.Forms.TextBox()
        Me.lblREcalcCCC = New System.Windows.Forms.Label()
        Me.lblREcalcSF = New System.Windows.Forms.Label()
        Me.lblHelpdesk = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picEvaporante = New System.Windows.Forms.PictureBox()
        Me.picRaffreddante = New System.Windows.Forms.PictureBox()
        Me.picCondensante = New System.Windows.Forms.PictureBox()
        Me.picRiscaldante = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picOkLang = New System.Windows.Forms.PictureBox()
        Me.pnlConf = New System.Windows.Forms.Panel()
        Me.txtWait = New System.Windows.Forms.TextBox()
        Me.lblTempoAttesa = New System.Windows.Forms.Label()
        Me.cmbLinguaStampa = New System.Windows.Forms.ComboBox()
        Me.cmbPaese = New System.Windows.Forms.ComboBox()
        Me.lblLinguaStampa = New System.Windows.Forms.Label()
        Me.lblPaese = New System.Windows.Forms.Label()
        Me.picConfUser = New System.Windows.Forms.PictureBox()
        Me.lblGardetroAddress = New System.Windows.Forms.Label()
        Me.lblGardetroTitle = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.pnlHeaderGardetro = New System.Windows.Forms.Panel()
        Me.lblGardetroMail = New System.Windows.Forms.Label()
        Me.lblGardetroWeb = New System.Windows.Forms.Label()
        Me.picBelnotor = New System.Windows.Forms.PictureBox()
        Me.picTeldeDex = New System.Windows.Forms.PictureBox()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.panBrivetec = New System.Windows.Forms.Panel()
        Me.lblBrivetec4 = New System.Windows.Forms.Label()
        Me.lblBrivetec1 = New System.Windows.Forms.Label()
        Me.lblBrivetec2 = New System.Windows.Forms.Label()
        Me.lblBrivetec3 = New System.Windows.Forms.Label()
        Me.picBrivetec = New System.Windows.Forms.PictureBox()
        Me.panCylatia = New System.Windows.Forms.Panel()
        Me.picCylatia = New System.Windows.Forms.PictureBox()
        Me.lblHeaderTitle = New System.Windows.Forms.Label()
        Me.panALTENO = New System.Windows.Forms.Panel()
        Me.picALTENO = New System.Windows.Forms.PictureBox()
        Me.pan4D = New System.Windows.Forms.Panel()
        Me.lbl4D = New System.Windows.Forms.Label()
        Me.pic4D = New System.Windows.Forms.PictureBox()
        Me.pnlLoading = New System.Windows.Forms.Panel()
        Me.pnlLoadingCenter = New System.Windows.Forms.Panel()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.dimResult = New RenlaZo.DimResult()
        Me.ConfProductsColdRoom1 = New RenlaZo.ConfProductsColdRoom()
        Me.ConfMaterials1 = New RenlaZo.ConfMaterials()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUnitCoolers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCondensers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDryCooler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBrineCooler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.picMainTeldedex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMainBelnotor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMainCalmelix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMainCylatia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMain4D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMainALTENO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDimProduct.SuspendLayout()
        CType(Me.picConfIsolation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConfProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDimTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDimGo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAllUnitTypesPanel.SuspendLayout()
        Me.grpTypeCoolersDry.SuspendLayout()
        Me.pnlBottomCondensersBrine.SuspendLayout()
        Me.grpRows.SuspendLayout()
        Me.grpNoise.SuspendLayout()
        Me.grpFans.SuspendLayout()
        Me.grpModules.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlBottomCoolersDry.SuspendLayout()
        Me.grpOptionalsCoolersDry.SuspendLayout()
        Me.grpFinPitch.SuspendLayout()
        Me.grpPolesCoolersDry.SuspendLayout()
        Me.pnlBrineDryNoiseAndSupply.SuspendLayout()
        Me.grpFansCoolersDry.SuspendLayout()
        CType(Me.imgSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightCondensersBrine.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picGo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.gridCondersersDry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUnitBrine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpREcalc.SuspendLayout()
        CType(Me.picEvaporante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRaffreddante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCondensante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRiscaldante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOkLang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConf.SuspendLayout()
        CType(Me.picConfUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeaderGardetro.SuspendLayout()
        CType(Me.picBelnotor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeldeDex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.panBrivetec.SuspendLayout()
        CType(Me.picBrivetec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCylatia.SuspendLayout()
        CType(Me.picCylatia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panALTENO.SuspendLayout()
        CType(Me.picALTENO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan4D.SuspendLayout()
        CType(Me.pic4D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoading.SuspendLayout()
        Me.pnlLoadingCenter.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.picMain.Image = CType(resources.GetObject("picMain.Image"), System.Drawing.Image)
        Me.picMain.Location = New System.Drawing.Point(800, 15)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(640, 480)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMain.TabIndex = 0
        Me.picMain.TabStop = False
        '
        'picDim
        '
        Me.picDim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDim.Image = CType(resources.GetObject("picDim.Image"), System.Drawing.Image)
        Me.picDim.Location = New System.Drawing.Point(87, 181)
        Me.picDim.Name = "picDim"
        Me.picDim.Size = New System.Drawing.Size(100, 100)
        Me.picDim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDim.TabIndex = 1
        Me.picDim.TabStop = False
        Me.picDim.Tag = "Cold room"
        Me.ToolTip1.SetToolTip(Me.picDim, "Cold room")
        '
        'lblDim
        '
        Me.lblDim.BackColor = System.Drawing.Color.Transparent
        Me.lblDim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDim.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDim.Location = New System.Drawing.Point(77, 284)
        Me.lblDim.Name = "lblDim"
        Me.lblDim.Size = New System.Drawing.Size(110, 40)
        Me.lblDim.TabIndex = 2
        Me.lblDim.Tag = "Cold Room"
        Me.lblDim.Text = "Cold Room"
        Me.lblDim.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUnitCoolers
        '
        Me.lblUnitCoolers.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitCoolers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUnitCoolers.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitCoolers.Location = New System.Drawing.Point(195, 284)
        Me.lblUnitCoolers.Name = "lblUnitCoolers"
        Me.lblUnitCoolers.Size = New System.Drawing.Size(110, 40)
        Me.lblUnitCoolers.TabIndex = 4
        Me.lblUnitCoolers.Tag = "Unit Coolers"
        Me.lblUnitCoolers.Text = "Unit Coolers"
        Me.lblUnitCoolers.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picUnitCoolers
        '
        Me.picUnitCoolers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picUnitCoolers.Image = CType(resources.GetObject("picUnitCoolers.Image"), System.Drawing.Image)
        Me.picUnitCoolers.ImageLocation = ""
        Me.picUnitCoolers.Location = New System.Drawing.Point(203, 181)
        Me.picUnitCoolers.Name = "picUnitCoolers"
        Me.picUnitCoolers.Size = New System.Drawing.Size(100, 100)
        Me.picUnitCoolers.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUnitCoolers.TabIndex = 3
        Me.picUnitCoolers.TabStop = False
        Me.picUnitCoolers.Tag = "Unit coolers"
        Me.ToolTip1.SetToolTip(Me.picUnitCoolers, "Unit coolers")
        '
        'lblCondensers
        '
        Me.lblCondensers.BackColor = System.Drawing.Color.Transparent
        Me.lblCondensers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCondensers.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondensers.Location = New System.Drawing.Point(307, 284)
        Me.lblCondensers.Name = "lblCondensers"
        Me.lblCondensers.Size = New System.Drawing.Size(110, 40)
        Me.lblCondensers.TabIndex = 6
        Me.lblCondensers.Tag = "Condensers"
        Me.lblCondensers.Text = "Condensers"
        Me.lblCondensers.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picCondensers
        '
        Me.picCondensers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCondensers.Image = CType(resources.GetObject("picCondensers.Image"), System.Drawing.Image)
        Me.picCondensers.Location = New System.Drawing.Point(318, 181)
        Me.picCondensers.Name = "picCondensers"
        Me.picCondensers.Size = New System.Drawing.Size(100, 100)
        Me.picCondensers.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCondensers.TabIndex = 5
        Me.picCondensers.TabStop = False
        Me.picCondensers.Tag = "Condensers"
        Me.ToolTip1.SetToolTip(Me.picCondensers, "Condensers")
        '
        'lblDryCooler
        '
        Me.lblDryCooler.BackColor = System.Drawing.Color.Transparent
        Me.lblDryCooler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDryCooler.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDryCooler.Location = New System.Drawing.Point(535, 284)
        Me.lblDryCooler.Name = "lblDryCooler"
        Me.lblDryCooler.Size = New System.Drawing.Size(110, 40)
        Me.lblDryCooler.TabIndex = 8
        Me.lblDryCooler.Tag = "Dry Coolers"
        Me.lblDryCooler.Text = "Dry Coolers"
        Me.lblDryCooler.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picDryCooler
        '
        Me.picDryCooler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDryCooler.Image = CType(resources.GetObject("picDryCooler.Image"), System.Drawing.Image)
        Me.picDryCooler.Location = New System.Drawing.Point(543, 181)
        Me.picDryCooler.Name = "picDryCooler"
        Me.picDryCooler.Size = New System.Drawing.Size(100, 100)
        Me.picDryCooler.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDryCooler.TabIndex = 7
        Me.picDryCooler.TabStop = False
        Me.picDryCooler.Tag = "Dry coolers"
        Me.ToolTip1.SetToolTip(Me.picDryCooler, "Dry coolers")
        '
        'lblBrineCooler
        '
        Me.lblBrineCooler.BackColor = System.Drawing.Color.Transparent
        Me.lblBrineCooler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBrineCooler.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrineCooler.Location = New System.Drawing.Point(418, 284)
        Me.lblBrineCooler.Name = "lblBrineCooler"
        Me.lblBrineCooler.Size = New System.Drawing.Size(110, 40)
        Me.lblBrineCooler.TabIndex = 10
        Me.lblBrineCooler.Tag = "Brine Coolers"
        Me.lblBrineCooler.Text = "Brine Coolers"
        Me.lblBrineCooler.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picBrineCooler
        '
        Me.picBrineCooler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBrineCooler.Image = CType(resources.GetObject("picBrineCooler.Image"), System.Drawing.Image)
        Me.picBrineCooler.Location = New System.Drawing.Point(431, 181)
        Me.picBrineCooler.Name = "picBrineCooler"
        Me.picBrineCooler.Size = New System.Drawing.Size(100, 100)
        Me.picBrineCooler.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBrineCooler.TabIndex = 9
        Me.picBrineCooler.TabStop = False
        Me.picBrineCooler.Tag = "Brine coolers"
        Me.ToolTip1.SetToolTip(Me.picBrineCooler, "Brine coolers")
        '
        'lblConf
        '
        Me.lblConf.BackColor = System.Drawing.Color.Transparent
        Me.lblConf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblConf.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConf.Location = New System.Drawing.Point(578, 475)
        Me.lblConf.Name = "lblConf"
        Me.lblConf.Size = New System.Drawing.Size(120, 40)
        Me.lblConf.TabIndex = 12
        Me.lblConf.Tag = "Configuration"
        Me.lblConf.Text = "Configuration"
        Me.lblConf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblSellingConditions)
        Me.pnlMain.Controls.Add(Me.lblRequestCode)
        Me.pnlMain.Controls.Add(Me.lblHelpdeskMain)
        Me.pnlMain.Controls.Add(Me.lblConf)
        Me.pnlMain.Controls.Add(Me.lblBrineCooler)
        Me.pnlMain.Controls.Add(Me.picBrineCooler)
        Me.pnlMain.Controls.Add(Me.lblDryCooler)
        Me.pnlMain.Controls.Add(Me.picDryCooler)
        Me.pnlMain.Controls.Add(Me.lblCondensers)
        Me.pnlMain.Controls.Add(Me.picCondensers)
        Me.pnlMain.Controls.Add(Me.lblUnitCoolers)
        Me.pnlMain.Controls.Add(Me.picUnitCoolers)
        Me.pnlMain.Controls.Add(Me.lblDim)
        Me.pnlMain.Controls.Add(Me.picDim)
        Me.pnlMain.Controls.Add(Me.picMain)
        Me.pnlMain.Controls.Add(Me.picMainTeldedex)
        Me.pnlMain.Controls.Add(Me.picMainBelnotor)
        Me.pnlMain.Controls.Add(Me.picMainCalmelix)
        Me.pnlMain.Controls.Add(Me.picMainCylatia)
        Me.pnlMain.Controls.Add(Me.picMain4D)
        Me.pnlMain.Controls.Add(Me.picMainALTENO)
        Me.pnlMain.Location = New System.Drawing.Point(2000, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(714, 592)
        Me.pnlMain.TabIndex = 13
        '
        'lblSellingConditions
        '
        Me.lblSellingConditions.BackColor = System.Drawing.Color.Transparent
        Me.lblSellingConditions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSellingConditions.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellingConditions.Location = New System.Drawing.Point(10, 475)
        Me.lblSellingConditions.Name = "lblSellingConditions"
        Me.lblSellingConditions.Size = New System.Drawing.Size(120, 40)
        Me.lblSellingConditions.TabIndex = 180
        Me.lblSellingConditions.Tag = "Selling conditions"
        Me.lblSellingConditions.Text = "Selling conditions"
        Me.lblSellingConditions.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSellingConditions.Visible = False
        '
        'lblRequestCode
        '
        Me.lblRequestCode.AutoSize = True
        Me.lblRequestCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRequestCode.Location = New System.Drawing.Point(369, 570)
        Me.lblRequestCode.Name = "lblRequestCode"
        Me.lblRequestCode.Size = New System.Drawing.Size(10, 13)
        Me.lblRequestCode.TabIndex = 179
        Me.lblRequestCode.Text = "-"
        '
        'lblHelpdeskMain
        '
        Me.lblHelpdeskMain.BackColor = System.Drawing.Color.Transparent
        Me.lblHelpdeskMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelpdeskMain.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpdeskMain.Location = New System.Drawing.Point(578, 495)
        Me.lblHelpdeskMain.Name = "lblHelpdeskMain"
        Me.lblHelpdeskMain.Size = New System.Drawing.Size(120, 40)
        Me.lblHelpdeskMain.TabIndex = 177
        Me.lblHelpdeskMain.Text = "Helpdesk"
        Me.lblHelpdeskMain.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picMainTeldedex
        '
        Me.picMainTeldedex.Image = CType(resources.GetObject("picMainTeldedex.Image"), System.Drawing.Image)
        Me.picMainTeldedex.Location = New System.Drawing.Point(1030, 15)
        Me.picMainTeldedex.Name = "picMainTeldedex"
        Me.picMainTeldedex.Size = New System.Drawing.Size(640, 480)
        Me.picMainTeldedex.TabIndex = 0
        Me.picMainTeldedex.TabStop = False
        Me.picMainTeldedex.Visible = False
        '
        'picMainBelnotor
        '
        Me.picMainBelnotor.Image = CType(resources.GetObject("picMainBelnotor.Image"), System.Drawing.Image)
        Me.picMainBelnotor.Location = New System.Drawing.Point(1031, 16)
        Me.picMainBelnotor.Name = "picMainBelnotor"
        Me.picMainBelnotor.Size = New System.Drawing.Size(640, 480)
        Me.picMainBelnotor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMainBelnotor.TabIndex = 13
        Me.picMainBelnotor.TabStop = False
        Me.picMainBelnotor.Visible = False
        '
        'picMainCalmelix
        '
        Me.picMainCalmelix.Image = CType(resources.GetObject("picMainCalmelix.Image"), System.Drawing.Image)
        Me.picMainCalmelix.Location = New System.Drawing.Point(1030, 15)
        Me.picMainCalmelix.Name = "picMainCalmelix"
        Me.picMainCalmelix.Size = New System.Drawing.Size(640, 480)
        Me.picMainCalmelix.TabIndex = 14
        Me.picMainCalmelix.TabStop = False
        Me.picMainCalmelix.Visible = False
        '
        'picMainCylatia
        '
        Me.picMainCylatia.Image = CType(resources.GetObject("picMainCylatia.Image"), System.Drawing.Image)
        Me.picMainCylatia.Location = New System.Drawing.Point(1031, 16)
        Me.picMainCylatia.Name = "picMainCylatia"
        Me.picMainCylatia.Size = New System.Drawing.Size(640, 480)
        Me.picMainCylatia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMainCylatia.TabIndex = 177
        Me.picMainCylatia.TabStop = False
        Me.picMainCylatia.Visible = False
        '
        'picMain4D
        '
        Me.picMain4D.Image = CType(resources.GetObject("picMain4D.Image"), System.Drawing.Image)
        Me.picMain4D.Location = New System.Drawing.Point(1040, 56)
        Me.picMain4D.Name = "picMain4D"
        Me.picMain4D.Size = New System.Drawing.Size(640, 480)
        Me.picMain4D.TabIndex = 181
        Me.picMain4D.TabStop = False
        Me.picMain4D.Visible = False
        '
        'picMainALTENO
        '
        Me.picMainALTENO.Image = CType(resources.GetObject("picMainALTENO.Image"), System.Drawing.Image)
        Me.picMainALTENO.Location = New System.Drawing.Point(-67, 0)
        Me.picMainALTENO.Name = "picMainALTENO"
        Me.picMainALTENO.Size = New System.Drawing.Size(640, 480)
        Me.picMainALTENO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMainALTENO.TabIndex = 182
        Me.picMainALTENO.TabStop = False
        '
        'pnlDimProduct
        '
        Me.pnlDimProduct.Controls.Add(Me.lblDimHome)
        Me.pnlDimProduct.Controls.Add(Me.picConfIsolation)
        Me.pnlDimProduct.Controls.Add(Me.picConfProduct)
        Me.pnlDimProduct.Controls.Add(Me.txtDimTFreeze)
        Me.pnlDimProduct.Controls.Add(Me.txtDimSpecificHeatUp)
        Me.pnlDimProduct.Controls.Add(Me.txtDimSpecificHeatEqual)
        Me.pnlDimProduct.Controls.Add(Me.txtDimSpecificHeatDown)
        Me.pnlDimProduct.Controls.Add(Me.txtDimHeatRespiration)
        Me.pnlDimProduct.Controls.Add(Me.txtDimTExt)
        Me.pnlDimProduct.Controls.Add(Me.txtDimCovenant)
        Me.pnlDimProduct.Controls.Add(Me.txtDimSpacePeople)
        Me.pnlDimProduct.Controls.Add(Me.txtDimLighting)
        Me.pnlDimProduct.Controls.Add(Me.txtDimPeople)
        Me.pnlDimProduct.Controls.Add(Me.txtDimTimeCooling)
        Me.pnlDimProduct.Controls.Add(Me.txtDimIsolationDispersion)
        Me.pnlDimProduct.Controls.Add(Me.txtDimIsolationThickness)
        Me.pnlDimProduct.Controls.Add(Me.txtDimHeight)
        Me.pnlDimProduct.Controls.Add(Me.txtDimWidth)
        Me.pnlDimProduct.Controls.Add(Me.txtDimLength)
        Me.pnlDimProduct.Controls.Add(Me.txtDimRoomT)
        Me.pnlDimProduct.Controls.Add(Me.txtDimHFinal)
        Me.pnlDimProduct.Controls.Add(Me.txtDimTFinal)
        Me.pnlDimProduct.Controls.Add(Me.txtDimHStart)
        Me.pnlDimProduct.Controls.Add(Me.txtDimTStart)
        Me.pnlDimProduct.Controls.Add(Me.txtDimWeight)
        Me.pnlDimProduct.Controls.Add(Me.picDimTest)
        Me.pnlDimProduct.Controls.Add(Me.lblDimHeatRespiration)
        Me.pnlDimProduct.Controls.Add(Me.lblDimSpecificHeatDown)
        Me.pnlDimProduct.Controls.Add(Me.lblDimSpecificHeatEqual)
        Me.pnlDimProduct.Controls.Add(Me.lblDimSpecificHeatUp)
        Me.pnlDimProduct.Controls.Add(Me.lblDimTFreeze)
        Me.pnlDimProduct.Controls.Add(Me.cmbMaterials)
        Me.pnlDimProduct.Controls.Add(Me.lblDimMaterial)
        Me.pnlDimProduct.Controls.Add(Me.PictureBox4)
        Me.pnlDimProduct.Controls.Add(Me.PictureBox1)
        Me.pnlDimProduct.Controls.Add(Me.cmbDimProduct)
        Me.pnlDimProduct.Controls.Add(Me.lblDimTExt)
        Me.pnlDimProduct.Controls.Add(Me.lblDimCovenant)
        Me.pnlDimProduct.Controls.Add(Me.lblDimSpacePeople)
        Me.pnlDimProduct.Controls.Add(Me.lblDimLighting)
        Me.pnlDimProduct.Controls.Add(Me.lblDimOtherData)
        Me.pnlDimProduct.Controls.Add(Me.lblDimPeople)
        Me.pnlDimProduct.Controls.Add(Me.lblDimTimeCooling)
        Me.pnlDimProduct.Controls.Add(Me.lblDimIsolationDispersion)
        Me.pnlDimProduct.Controls.Add(Me.lblDimIsolation)
        Me.pnlDimProduct.Controls.Add(Me.lblDimIsolationThickness)
        Me.pnlDimProduct.Controls.Add(Me.lblDimHeight)
        Me.pnlDimProduct.Controls.Add(Me.lblDimWidth)
        Me.pnlDimProduct.Controls.Add(Me.lblDimRoomDim)
        Me.pnlDimProduct.Controls.Add(Me.lblDimLength)
        Me.pnlDimProduct.Controls.Add(Me.lblDimRoomData)
        Me.pnlDimProduct.Controls.Add(Me.lbDimRoomT)
        Me.pnlDimProduct.Controls.Add(Me.lblDimHFinal)
        Me.pnlDimProduct.Controls.Add(Me.lblDimFinalConditions)
        Me.pnlDimProduct.Controls.Add(Me.lblDimTFinal)
        Me.pnlDimProduct.Controls.Add(Me.lblDimHStart)
        Me.pnlDimProduct.Controls.Add(Me.lblDimStartConditions)
        Me.pnlDimProduct.Controls.Add(Me.lblDimTStart)
        Me.pnlDimProduct.Controls.Add(Me.picDimGo)
        Me.pnlDimProduct.Controls.Add(Me.lblDimProductData)
        Me.pnlDimProduct.Controls.Add(Me.lblDimWeight)
        Me.pnlDimProduct.Controls.Add(Me.lblDimProduct)
        Me.pnlDimProduct.Location = New System.Drawing.Point(3, 50)
        Me.pnlDimProduct.Name = "pnlDimProduct"
        Me.pnlDimProduct.Size = New System.Drawing.Size(708, 513)
        Me.pnlDimProduct.TabIndex = 16
        Me.pnlDimProduct.Visible = False
        '
        'lblDimHome
        '
        Me.lblDimHome.BackColor = System.Drawing.Color.Transparent
        Me.lblDimHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDimHome.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHome.Location = New System.Drawing.Point(294, 462)
        Me.lblDimHome.Name = "lblDimHome"
        Me.lblDimHome.Size = New System.Drawing.Size(120, 16)
        Me.lblDimHome.TabIndex = 167
        Me.lblDimHome.Tag = "Home"
        Me.lblDimHome.Text = "Home"
        Me.lblDimHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picConfIsolation
        '
        Me.picConfIsolation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picConfIsolation.Image = CType(resources.GetObject("picConfIsolation.Image"), System.Drawing.Image)
        Me.picConfIsolation.Location = New System.Drawing.Point(372, 243)
        Me.picConfIsolation.Name = "picConfIsolation"
        Me.picConfIsolation.Size = New System.Drawing.Size(26, 26)
        Me.picConfIsolation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picConfIsolation.TabIndex = 166
        Me.picConfIsolation.TabStop = False
        '
        'picConfProduct
        '
        Me.picConfProduct.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picConfProduct.Image = CType(resources.GetObject("picConfProduct.Image"), System.Drawing.Image)
        Me.picConfProduct.Location = New System.Drawing.Point(68, 28)
        Me.picConfProduct.Name = "picConfProduct"
        Me.picConfProduct.Size = New System.Drawing.Size(26, 26)
        Me.picConfProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picConfProduct.TabIndex = 165
        Me.picConfProduct.TabStop = False
        '
        'txtDimTFreeze
        '
        Me.txtDimTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTFreeze.Location = New System.Drawing.Point(308, 58)
        Me.txtDimTFreeze.Name = "txtDimTFreeze"
        Me.txtDimTFreeze.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTFreeze.TabIndex = 1
        '
        'txtDimSpecificHeatUp
        '
        Me.txtDimSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatUp.Location = New System.Drawing.Point(308, 84)
        Me.txtDimSpecificHeatUp.Name = "txtDimSpecificHeatUp"
        Me.txtDimSpecificHeatUp.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatUp.TabIndex = 2
        '
        'txtDimSpecificHeatEqual
        '
        Me.txtDimSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatEqual.Location = New System.Drawing.Point(308, 110)
        Me.txtDimSpecificHeatEqual.Name = "txtDimSpecificHeatEqual"
        Me.txtDimSpecificHeatEqual.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatEqual.TabIndex = 3
        '
        'txtDimSpecificHeatDown
        '
        Me.txtDimSpecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatDown.Location = New System.Drawing.Point(308, 136)
        Me.txtDimSpecificHeatDown.Name = "txtDimSpecificHeatDown"
        Me.txtDimSpecificHeatDown.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatDown.TabIndex = 4
        '
        'txtDimHeatRespiration
        '
        Me.txtDimHeatRespiration.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimHeatRespiration.Location = New System.Drawing.Point(308, 162)
        Me.txtDimHeatRespiration.Name = "txtDimHeatRespiration"
        Me.txtDimHeatRespiration.Size = New System.Drawing.Size(64, 21)
        Me.txtDimHeatRespiration.TabIndex = 5
        '
        'txtDimTExt
        '
        Me.txtDimTExt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTExt.Location = New System.Drawing.Point(551, 409)
        Me.txtDimTExt.Name = "txtDimTExt"
        Me.txtDimTExt.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTExt.TabIndex = 23
        '
        'txtDimCovenant
        '
        Me.txtDimCovenant.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimCovenant.Location = New System.Drawing.Point(308, 408)
        Me.txtDimCovenant.Name = "txtDimCovenant"
        Me.txtDimCovenant.Size = New System.Drawing.Size(64, 21)
        Me.txtDimCovenant.TabIndex = 22
        '
        'txtDimSpacePeople
        '
        Me.txtDimSpacePeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpacePeople.Location = New System.Drawing.Point(551, 385)
        Me.txtDimSpacePeople.Name = "txtDimSpacePeople"
        Me.txtDimSpacePeople.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpacePeople.TabIndex = 21
        '
        'txtDimLighting
        '
        Me.txtDimLighting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimLighting.Location = New System.Drawing.Point(551, 361)
        Me.txtDimLighting.Name = "txtDimLighting"
        Me.txtDimLighting.Size = New System.Drawing.Size(64, 21)
        Me.txtDimLighting.TabIndex = 19
        '
        'txtDimPeople
        '
        Me.txtDimPeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimPeople.Location = New System.Drawing.Point(308, 384)
        Me.txtDimPeople.Name = "txtDimPeople"
        Me.txtDimPeople.Size = New System.Drawing.Size(64, 21)
        Me.txtDimPeople.TabIndex = 20
        '
        'txtDimTimeCooling
        '
        Me.txtDimTimeCooling.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTimeCooling.Location = New System.Drawing.Point(308, 360)
        Me.txtDimTimeCooling.Name = "txtDimTimeCooling"
        Me.txtDimTimeCooling.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTimeCooling.TabIndex = 18
        '
        'txtDimIsolationDispersion
        '
        Me.txtDimIsolationDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimIsolationDispersion.Location = New System.Drawing.Point(551, 274)
        Me.txtDimIsolationDispersion.Name = "txtDimIsolationDispersion"
        Me.txtDimIsolationDispersion.Size = New System.Drawing.Size(64, 21)
        Me.txtDimIsolationDispersion.TabIndex = 17
        '
        'txtDimIsolationThickness
        '
        Me.txtDimIsolationThickness.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimIsolationThickness.Location = New System.Drawing.Point(550, 220)
        Me.txtDimIsolationThickness.Name = "txtDimIsolationThickness"
        Me.txtDimIsolationThickness.Size = New System.Drawing.Size(64, 21)
        Me.txtDimIsolationThickness.TabIndex = 15
        '
        'txtDimHeight
        '
        Me.txtDimHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimHeight.Location = New System.Drawing.Point(550, 161)
        Me.txtDimHeight.Name = "txtDimHeight"
        Me.txtDimHeight.Size = New System.Drawing.Size(64, 21)
        Me.txtDimHeight.TabIndex = 14
        '
        'txtDimWidth
        '
        Me.txtDimWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimWidth.Location = New System.Drawing.Point(550, 128)
        Me.txtDimWidth.Name = "txtDimWidth"
        Me.txtDimWidth.Size = New System.Drawing.Size(64, 21)
        Me.txtDimWidth.TabIndex = 13
        '
        'txtDimLength
        '
        Me.txtDimLength.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimLength.Location = New System.Drawing.Point(550, 95)
        Me.txtDimLength.Name = "txtDimLength"
        Me.txtDimLength.Size = New System.Drawing.Size(64, 21)
        Me.txtDimLength.TabIndex = 12
        '
        'txtDimRoomT
        '
        Me.txtDimRoomT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimRoomT.Location = New System.Drawing.Point(550, 32)
        Me.txtDimRoomT.Name = "txtDimRoomT"
        Me.txtDimRoomT.Size = New System.Drawing.Size(64, 21)
        Me.txtDimRoomT.TabIndex = 11
        '
        'txtDimHFinal
        '
        Me.txtDimHFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimHFinal.Location = New System.Drawing.Point(308, 318)
        Me.txtDimHFinal.Name = "txtDimHFinal"
        Me.txtDimHFinal.Size = New System.Drawing.Size(64, 21)
        Me.txtDimHFinal.TabIndex = 10
        '
        'txtDimTFinal
        '
        Me.txtDimTFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTFinal.Location = New System.Drawing.Point(308, 293)
        Me.txtDimTFinal.Name = "txtDimTFinal"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
