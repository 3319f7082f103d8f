<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CondensersResult
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è obbligatoria per la Progettazione Windows Form
    'Può essere modificata in cui utilizza Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CondensersResult))
        Me.panModify = New System.Windows.Forms.Panel
        Me.txtRight1 = New System.Windows.Forms.RichTextBox
        Me.txtLeft = New System.Windows.Forms.RichTextBox
        Me.txtRight2 = New System.Windows.Forms.RichTextBox
        Me.txtPrices = New System.Windows.Forms.RichTextBox
        Me.picPrint = New System.Windows.Forms.PictureBox
        Me.lblCapacity = New System.Windows.Forms.Label
        Me.lblCondCapacity = New System.Windows.Forms.Label
        Me.lblCondAir = New System.Windows.Forms.Label
        Me.lblFlow = New System.Windows.Forms.Label
        Me.lblCondFlow = New System.Windows.Forms.Label
        Me.lblTempIn = New System.Windows.Forms.Label
        Me.lblCondTempIn = New System.Windows.Forms.Label
        Me.lblAltitude = New System.Windows.Forms.Label
        Me.lblCondAltitude = New System.Windows.Forms.Label
        Me.lblPressureDrop = New System.Windows.Forms.Label
        Me.lblCondPressureDrop = New System.Windows.Forms.Label
        Me.lblTempCond = New System.Windows.Forms.Label
        Me.lblCondTempCond = New System.Windows.Forms.Label
        Me.lblCondFluid = New System.Windows.Forms.Label
        Me.lblRPM = New System.Windows.Forms.Label
        Me.lblCondRPM = New System.Windows.Forms.Label
        Me.lblDiameter = New System.Windows.Forms.Label
        Me.lblCondDiameter = New System.Windows.Forms.Label
        Me.lblNr = New System.Windows.Forms.Label
        Me.lblCondNr = New System.Windows.Forms.Label
        Me.lblCondFans = New System.Windows.Forms.Label
        Me.lblFansCapacity = New System.Windows.Forms.Label
        Me.lblCondFansCapacity = New System.Windows.Forms.Label
        Me.lblCurrent = New System.Windows.Forms.Label
        Me.lblCondCurrent = New System.Windows.Forms.Label
        Me.lblSupplyLine = New System.Windows.Forms.Label
        Me.lblCondSupplyLine = New System.Windows.Forms.Label
        Me.lblDistance = New System.Windows.Forms.Label
        Me.lblCondDistance = New System.Windows.Forms.Label
        Me.lblPressureLevel = New System.Windows.Forms.Label
        Me.lblCondPressureLevel = New System.Windows.Forms.Label
        Me.lblCondNoise = New System.Windows.Forms.Label
        Me.lblMaterial = New System.Windows.Forms.Label
        Me.lblCondMaterial = New System.Windows.Forms.Label
        Me.lblCondTubes = New System.Windows.Forms.Label
        Me.lblSurface = New System.Windows.Forms.Label
        Me.lblCondSurface = New System.Windows.Forms.Label
        Me.lblFinsPitch = New System.Windows.Forms.Label
        Me.lblCondFinsPitch = New System.Windows.Forms.Label
        Me.lblFinsMaterial = New System.Windows.Forms.Label
        Me.lblCondFinsMaterial = New System.Windows.Forms.Label
        Me.lblCondFins = New System.Windows.Forms.Label
        Me.lblCondExchanger = New System.Windows.Forms.Label
        Me.lblHeadersMaterial = New System.Windows.Forms.Label
        Me.lblCondHeadersMaterial = New System.Windows.Forms.Label
        Me.lblCondHeaders = New System.Windows.Forms.Label
        Me.lblVolume = New System.Windows.Forms.Label
        Me.lblCondVolume = New System.Windows.Forms.Label
        Me.lblOut = New System.Windows.Forms.Label
        Me.lblCondOut = New System.Windows.Forms.Label
        Me.lblIn = New System.Windows.Forms.Label
        Me.lblCondIn = New System.Windows.Forms.Label
        Me.lblWeight = New System.Windows.Forms.Label
        Me.lblCondWeight = New System.Windows.Forms.Label
        Me.lblHeight = New System.Windows.Forms.Label
        Me.lblCondHeight = New System.Windows.Forms.Label
        Me.lblLength = New System.Windows.Forms.Label
        Me.lblCondLength = New System.Windows.Forms.Label
        Me.lblFluid = New System.Windows.Forms.Label
        Me.lblCapacityX = New System.Windows.Forms.Label
        Me.lblCondCapacityX = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.lblCondWidth = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.lblDimensions = New System.Windows.Forms.Label
        Me.lblContactTechOffice = New System.Windows.Forms.Label
        Me.picCancel = New System.Windows.Forms.PictureBox
        Me.txtContactTechOffice = New System.Windows.Forms.RichTextBox
        Me.lblNoiseSoundPowerLevel = New System.Windows.Forms.Label
        Me.lblCondNoiseSoundPowerLevel = New System.Windows.Forms.Label
        Me.lblToREcalc = New System.Windows.Forms.Label
        Me.panModify.SuspendLayout()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panModify
        '
        Me.panModify.Controls.Add(Me.txtRight1)
        Me.panModify.Controls.Add(Me.txtLeft)
        Me.panModify.Controls.Add(Me.txtRight2)
        Me.panModify.Controls.Add(Me.txtPrices)
        Me.panModify.Location = New System.Drawing.Point(0, 3)
        Me.panModify.Name = "panModify"
        Me.panModify.Size = New System.Drawing.Size(708, 430)
        Me.panModify.TabIndex = 0
        Me.panModify.Visible = False
        '
        'txtRight1
        '
        Me.txtRight1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRight1.Location = New System.Drawing.Point(355, 14)
        Me.txtRight1.Name = "txtRight1"
        Me.txtRight1.Size = New System.Drawing.Size(344, 239)
        Me.txtRight1.TabIndex = 31
        Me.txtRight1.Text = ""
        '
        'txtLeft
        '
        Me.txtLeft.AcceptsTab = True
        Me.txtLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeft.Location = New System.Drawing.Point(5, 14)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.ReadOnly = True
        Me.txtLeft.Size = New System.Drawing.Size(344, 406)
        Me.txtLeft.TabIndex = 28
        Me.txtLeft.Text = ""
        '
        'txtRight2
        '
        Me.txtRight2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRight2.Location = New System.Drawing.Point(355, 259)
        Me.txtRight2.Name = "txtRight2"
        Me.txtRight2.Size = New System.Drawing.Size(344, 115)
        Me.txtRight2.TabIndex = 30
        Me.txtRight2.Text = ""
        '
        'txtPrices
        '
        Me.txtPrices.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrices.Location = New System.Drawing.Point(355, 380)
        Me.txtPrices.Name = "txtPrices"
        Me.txtPrices.Size = New System.Drawing.Size(344, 40)
        Me.txtPrices.TabIndex = 29
        Me.txtPrices.Text = ""
        '
        'picPrint
        '
        Me.picPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
        Me.picPrint.Location = New System.Drawing.Point(277, 459)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(48, 48)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPrint.TabIndex = 234
        Me.picPrint.TabStop = False
        '
        'lblCapacity
        '
        Me.lblCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacity.Location = New System.Drawing.Point(216, 2)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(100, 13)
        Me.lblCapacity.TabIndex = 236
        Me.lblCapacity.Text = "-"
        '
        'lblCondCapacity
        '
        Me.lblCondCapacity.AutoSize = True
        Me.lblCondCapacity.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondCapacity.Location = New System.Drawing.Point(5, 2)
        Me.lblCondCapacity.Name = "lblCondCapacity"
        Me.lblCondCapacity.Size = New System.Drawing.Size(94, 13)
        Me.lblCondCapacity.TabIndex = 235
        Me.lblCondCapacity.Text = "Capacity (kW):"
        '
        'lblCondAir
        '
        Me.lblCondAir.AutoSize = True
        Me.lblCondAir.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondAir.Location = New System.Drawing.Point(5, 38)
        Me.lblCondAir.Name = "lblCondAir"
        Me.lblCondAir.Size = New System.Drawing.Size(34, 13)
        Me.lblCondAir.TabIndex = 237
        Me.lblCondAir.Text = "AIR:"
        '
        'lblFlow
        '
        Me.lblFlow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlow.Location = New System.Drawing.Point(216, 57)
        Me.lblFlow.Name = "lblFlow"
        Me.lblFlow.Size = New System.Drawing.Size(100, 13)
        Me.lblFlow.TabIndex = 240
        Me.lblFlow.Text = "-"
        '
        'lblCondFlow
        '
        Me.lblCondFlow.AutoSize = True
        Me.lblCondFlow.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondFlow.Location = New System.Drawing.Point(18, 57)
        Me.lblCondFlow.Name = "lblCondFlow"
        Me.lblCondFlow.Size = New System.Drawing.Size(81, 13)
        Me.lblCondFlow.TabIndex = 239
        Me.lblCondFlow.Text = "Flow (m3/h):"
        '
        'lblTempIn
        '
        Me.lblTempIn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempIn.Location = New System.Drawing.Point(216, 79)
        Me.lblTempIn.Name = "lblTempIn"
        Me.lblTempIn.Size = New System.Drawing.Size(100, 13)
        Me.lblTempIn.TabIndex = 242
        Me.lblTempIn.Text = "-"
        '
        'lblCondTempIn
        '
        Me.lblCondTempIn.AutoSize = True
        Me.lblCondTempIn.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondTempIn.Location = New System.Drawing.Point(18, 79)
        Me.lblCondTempIn.Name = "lblCondTempIn"
        Me.lblCondTempIn.Size = New System.Drawing.Size(94, 13)
        Me.lblCondTempIn.TabIndex = 241
        Me.lblCondTempIn.Text = "Temp. IN (°C):"
        '
        'lblAltitude
        '
        Me.lblAltitude.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltitude.Location = New System.Drawing.Point(216, 101)
        Me.lblAltitude.Name = "lblAltitude"
        Me.lblAltitude.Size = New System.Drawing.Size(100, 13)
        Me.lblAltitude.TabIndex = 244
        Me.lblAltitude.Text = "-"
        '
        'lblCondAltitude
        '
        Me.lblCondAltitude.AutoSize = True
        Me.lblCondAltitude.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondAltitude.Location = New System.Drawing.Point(18, 101)
        Me.lblCondAltitude.Name = "lblCondAltitude"
        Me.lblCondAltitude.Size = New System.Drawing.Size(80, 13)
        Me.lblCondAltitude.TabIndex = 243
        Me.lblCondAltitude.Text = "Altitude (m):"
        '
        'lblPressureDrop
        '
        Me.lblPressureDrop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureDrop.Location = New System.Drawing.Point(216, 168)
        Me.lblPressureDrop.Name = "lblPressureDrop"
        Me.lblPressureDrop.Size = New System.Drawing.Size(100, 13)
        Me.lblPressureDrop.TabIndex = 250
        Me.lblPressureDrop.Text = "-"
        '
        'lblCondPressureDrop
        '
        Me.lblCondPressureDrop.AutoSize = True
        Me.lblCondPressureDrop.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondPressureDrop.Location = New System.Drawing.Point(18, 168)
        Me.lblCondPressureDrop.Name = "lblCondPressureDrop"
        Me.lblCondPressureDrop.Size = New System.Drawing.Size(127, 13)
        Me.lblCondPressureDrop.TabIndex = 249
        Me.lblCondPressureDrop.Text = "Pressure drop (kPa):"
        '
        'lblTempCond
        '
        Me.lblTempCond.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempCond.Location = New System.Drawing.Point(216, 146)
        Me.lblTempCond.Name = "lblTempCond"
        Me.lblTempCond.Size = New System.Drawing.Size(100, 13)
        Me.lblTempCond.TabIndex = 248
        Me.lblTempCond.Text = "-"
        '
        'lblCondTempCond
        '
        Me.lblCondTempCond.AutoSize = True
        Me.lblCondTempCond.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondTempCond.Location = New System.Drawing.Point(18, 146)
        Me.lblCondTempCond.Name = "lblCondTempCond"
        Me.lblCondTempCond.Size = New System.Drawing.Size(115, 13)
        Me.lblCondTempCond.TabIndex = 247
        Me.lblCondTempCond.Text = "Temp. Cond. (°C):"
        '
        'lblCondFluid
        '
        Me.lblCondFluid.AutoSize = True
        Me.lblCondFluid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondFluid.Location = New System.Drawing.Point(5, 124)
        Me.lblCondFluid.Name = "lblCondFluid"
        Me.lblCondFluid.Size = New System.Drawing.Size(50, 13)
        Me.lblCondFluid.TabIndex = 245
        Me.lblCondFluid.Text = "FLUID:"
        '
        'lblRPM
        '
        Me.lblRPM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPM.Location = New System.Drawing.Point(216, 254)
        Me.lblRPM.Name = "lblRPM"
        Me.lblRPM.Size = New System.Drawing.Size(100, 13)
        Me.lblRPM.TabIndex = 257
        Me.lblRPM.Text = "-"
        '
        'lblCondRPM
        '
        Me.lblCondRPM.AutoSize = True
        Me.lblCondRPM.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondRPM.Location = New System.Drawing.Point(18, 254)
        Me.lblCondRPM.Name = "lblCondRPM"
        Me.lblCondRPM.Size = New System.Drawing.Size(92, 13)
        Me.lblCondRPM.TabIndex = 256
        Me.lblCondRPM.Text = "RPM (min^-1):"
        '
        'lblDiameter
        '
        Me.lblDiameter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiameter.Location = New System.Drawing.Point(216, 232)
        Me.lblDiameter.Name = "lblDiameter"
        Me.lblDiameter.Size = New System.Drawing.Size(100, 13)
        Me.lblDiameter.TabIndex = 255
        Me.lblDiameter.Text = "-"
        '
        'lblCondDiameter
        '
        Me.lblCondDiameter.AutoSize = True
        Me.lblCondDiameter.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondDiameter.Location = New System.Drawing.Point(18, 232)
        Me.lblCondDiameter.Name = "lblCondDiameter"
        Me.lblCondDiameter.Size = New System.Drawing.Size(101, 13)
        Me.lblCondDiameter.TabIndex = 254
        Me.lblCondDiameter.Text = "Diameter (mm):"
        '
        'lblNr
        '
        Me.lblNr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNr.Location = New System.Drawing.Point(216, 210)
        Me.lblNr.Name = "lblNr"
        Me.lblNr.Size = New System.Drawing.Size(100, 13)
        Me.lblNr.TabIndex = 253
        Me.lblNr.Text = "-"
        '
        'lblCondNr
        '
        Me.lblCondNr.AutoSize = True
        Me.lblCondNr.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondNr.Location = New System.Drawing.Point(18, 210)
        Me.lblCondNr.Name = "lblCondNr"
        Me.lblCondNr.Size = New System.Drawing.Size(29, 13)
        Me.lblCondNr.TabIndex = 252
        Me.lblCondNr.Text = "Nr.:"
        '
        'lblCondFans
        '
        Me.lblCondFans.AutoSize = True
        Me.lblCondFans.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondFans.Location = New System.Drawing.Point(5, 188)
        Me.lblCondFans.Name = "lblCondFans"
        Me.lblCondFans.Size = New System.Drawing.Size(45, 13)
        Me.lblCondFans.TabIndex = 251
        Me.lblCondFans.Text = "FANS:"
        '
        'lblFansCapacity
        '
        Me.lblFansCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFansCapacity.Location = New System.Drawing.Point(216, 320)
        Me.lblFansCapacity.Name = "lblFansCapacity"
        Me.lblFansCapacity.Size = New System.Drawing.Size(100, 13)
        Me.lblFansCapacity.TabIndex = 263
        Me.lblFansCapacity.Text = "-"
        '
        'lblCondFansCapacity
        '
        Me.lblCondFansCapacity.AutoSize = True
        Me.lblCondFansCapacity.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondFansCapacity.Location = New System.Drawing.Point(18, 320)
        Me.lblCondFansCapacity.Name = "lblCondFansCapacity"
        Me.lblCondFansCapacity.Size = New System.Drawing.Size(93, 13)
        Me.lblCondFansCapacity.TabIndex = 262
        Me.lblCondFansCapacity.Text = "Capacity (Kw):"
        '
        'lblCurrent
        '
        Me.lblCurrent.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.Location = New System.Drawing.Point(216, 298)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(100, 13)
        Me.lblCurrent.TabIndex = 261
        Me.lblCurrent.Text = "-"
        '
        'lblCondCurrent
        '
        Me.lblCondCurrent.AutoSize = True
        Me.lblCondCurrent.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondCurrent.Location = New System.Drawing.Point(18, 298)
        Me.lblCondCurrent.Name = "lblCondCurrent"
        Me.lblCondCurrent.Size = New System.Drawing.Size(78, 13)
        Me.lblCondCurrent.TabIndex = 260
        Me.lblCondCurrent.Text = "Current (A):"
        '
        'lblSupplyLine
        '
        Me.lblSupplyLine.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyLine.Location = New System.Drawing.Point(216, 276)
        Me.lblSupplyLine.Name = "lblSupplyLine"
        Me.lblSupplyLine.Size = New System.Drawing.Size(100, 13)
        Me.lblSupplyLine.TabIndex = 259
        Me.lblSupplyLine.Text = "-"
        '
        'lblCondSupplyLine
        '
        Me.lblCondSupplyLine.AutoSize = True
        Me.lblCondSupplyLine.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondSupplyLine.Location = New System.Drawing.Point(18, 276)
        Me.lblCondSupplyLine.Name = "lblCondSupplyLine"
        Me.lblCondSupplyLine.Size = New System.Drawing.Size(128, 13)
        Me.lblCondSupplyLine.TabIndex = 258
        Me.lblCondSupplyLine.Text = "Supply line (V/P/Hz):"
        '
        'lblDistance
        '
        Me.lblDistance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistance.Location = New System.Drawing.Point(216, 384)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(100, 13)
        Me.lblDistance.TabIndex = 268
        Me.lblDistance.Text = "-"
        '
        'lblCondDistance
        '
        Me.lblCondDistance.AutoSize = True
        Me.lblCondDistance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondDistance.Location = New System.Drawing.Point(18, 384)
        Me.lblCondDistance.Name = "lblCondDistance"
        Me.lblCondDistance.Size = New System.Drawing.Size(86, 13)
        Me.lblCondDistance.TabIndex = 267
        Me.lblCondDistance.Text = "Distance (m):"
        '
        'lblPressureLevel
        '
        Me.lblPressureLevel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureLevel.Location = New System.Drawing.Point(216, 366)
        Me.lblPressureLevel.Name = "lblPressureLevel"
        Me.lblPressureLevel.Size = New System.Drawing.Size(100, 13)
        Me.lblPressureLevel.TabIndex = 266
        Me.lblPressureLevel.Text = "-"
        '
        'lblCondPressureLevel
        '
        Me.lblCondPressureLevel.AutoSize = True
        Me.lblCondPressureLevel.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondPressureLevel.Location = New System.Drawing.Point(18, 366)
        Me.lblCondPressureLevel.Name = "lblCondPressureLevel"
        Me.lblCondPressureLevel.Size = New System.Drawing.Size(140, 13)
        Me.lblCondPressureLevel.TabIndex = 265
        Me.lblCondPressureLevel.Text = "Pressure level (dB(A)):"
        '
        'lblCondNoise
        '
        Me.lblCondNoise.AutoSize = True
        Me.lblCondNoise.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondNoise.Location = New System.Drawing.Point(5, 344)
        Me.lblCondNoise.Name = "lblCondNoise"
        Me.lblCondNoise.Size = New System.Drawing.Size(51, 13)
        Me.lblCondNoise.TabIndex = 264
        Me.lblCondNoise.Text = "NOISE:"
        '
        'lblMaterial
        '
        Me.lblMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.Location = New System.Drawing.Point(580, 129)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(120, 13)
        Me.lblMaterial.TabIndex = 281
        Me.lblMaterial.Text = "-"
        '
        'lblCondMaterial
        '
        Me.lblCondMaterial.AutoSize = True
        Me.lblCondMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondMaterial.Location = New System.Drawing.Point(406, 129)
        Me.lblCondMaterial.Name = "lblCondMaterial"
        Me.lblCondMaterial.Size = New System.Drawing.Size(52, 13)
        Me.lblCondMaterial.TabIndex = 280
        Me.lblCondMaterial.Text = "Material"
        '
        'lblCondTubes
        '
        Me.lblCondTubes.AutoSize = True
        Me.lblCondTubes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondTubes.Location = New System.Drawing.Point(393, 107)
        Me.lblCondTubes.Name = "lblCondTubes"
        Me.lblCondTubes.Size = New System.Drawing.Size(48, 13)
        Me.lblCondTubes.TabIndex = 278
        Me.lblCondTubes.Text = "TUBES"
        '
        'lblSurface
        '
        Me.lblSurface.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSurface.Location = New System.Drawing.Point(580, 85)
        Me.lblSurface.Name = "lblSurface"
        Me.lblSurface.Size = New System.Drawing.Size(120, 13)
        Me.lblSurface.TabIndex = 277
        Me.lblSurface.Text = "-"
        '
        'lblCondSurface
        '
        Me.lblCondSurface.AutoSize = True
        Me.lblCondSurface.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondSurface.Location = New System.Drawing.Point(406, 85)
        Me.lblCondSurface.Name = "lblCondSurface"
        Me.lblCondSurface.Size = New System.Drawing.Size(83, 13)
        Me.lblCondSurface.TabIndex = 276
        Me.lblCondSurface.Text = "Surface (m2)"
        '
        'lblFinsPitch
        '
        Me.lblFinsPitch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinsPitch.Location = New System.Drawing.Point(580, 63)
        Me.lblFinsPitch.Name = "lblFinsPitch"
        Me.lblFinsPitch.Size = New System.Drawing.Size(120, 13)
        Me.lblFinsPitch.TabIndex = 275
        Me.lblFinsPitch.Text = "-"
        '
        'lblCondFinsPitch
        '
        Me.lblCondFinsPitch.AutoSize = True
        Me.lblCondFinsPitch.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondFinsPitch.Location = New System.Drawing.Point(406, 63)
        Me.lblCondFinsPitch.Name = "lblCondFinsPitch"
        Me.lblCondFinsPitch.Size = New System.Drawing.Size(96, 13)
        Me.lblCondFinsPitch.TabIndex = 274
        Me.lblCondFinsPitch.Text = "Fins pitch (mm)"
        '
        'lblFinsMaterial
        '
        Me.lblFinsMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinsMaterial.Location = New System.Drawing.Point(580, 41)
        Me.lblFinsMaterial.Name = "lblFinsMaterial"
        Me.lblFinsMaterial.Size = New System.Drawing.Size(120, 13)
        Me.lblFinsMaterial.TabIndex = 273
        Me.lblFinsMaterial.Text = "-"
        '
        'lblCondFinsMaterial
        '
        Me.lblCondFinsMaterial.AutoSize = True
        Me.lblCondFinsMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondFinsMaterial.Location = New System.Drawing.Point(406, 41)
        Me.lblCondFinsMaterial.Name = "lblCondFinsMaterial"
        Me.lblCondFinsMaterial.Size = New System.Drawing.Size(80, 13)
        Me.lblCondFinsMaterial.TabIndex = 272
        Me.lblCondFinsMaterial.Text = "Fins material"
        '
        'lblCondFins
        '
        Me.lblCondFins.AutoSize = True
        Me.lblCondFins.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondFins.Location = New System.Drawing.Point(393, 19)
        Me.lblCondFins.Name = "lblCondFins"
        Me.lblCondFins.Size = New System.Drawing.Size(38, 13)
        Me.lblCondFins.TabIndex = 270
        Me.lblCondFins.Text = "FINS"
        '
        'lblCondExchanger
        '
        Me.lblCondExchanger.AutoSize = True
        Me.lblCondExchanger.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondExchanger.Location = New System.Drawing.Point(393, 3)
        Me.lblCondExchanger.Name = "lblCondExchanger"
        Me.lblCondExchanger.Size = New System.Drawing.Size(87, 13)
        Me.lblCondExchanger.TabIndex = 269
        Me.lblCondExchanger.Text = "EXCHANGER:"
        '
        'lblHeadersMaterial
        '
        Me.lblHeadersMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadersMaterial.Location = New System.Drawing.Point(580, 195)
        Me.lblHeadersMaterial.Name = "lblHeadersMaterial"
        Me.lblHeadersMaterial.Size = New System.Drawing.Size(120, 13)
        Me.lblHeadersMaterial.TabIndex = 287
        Me.lblHeadersMaterial.Text = "-"
        '
        'lblCondHeadersMaterial
        '
        Me.lblCondHeadersMaterial.AutoSize = True
        Me.lblCondHeadersMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondHeadersMaterial.Location = New System.Drawing.Point(406, 195)
        Me.lblCondHeadersMaterial.Name = "lblCondHeadersMaterial"
        Me.lblCondHeadersMaterial.Size = New System.Drawing.Size(52, 13)
        Me.lblCondHeadersMaterial.TabIndex = 286
        Me.lblCondHeadersMaterial.Text = "Material"
        '
        'lblCondHeaders
        '
        Me.lblCondHeaders.AutoSize = True
        Me.lblCondHeaders.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondHeaders.Location = New System.Drawing.Point(393, 173)
        Me.lblCondHeaders.Name = "lblCondHeaders"
        Me.lblCondHeaders.Size = New System.Drawing.Size(66, 13)
        Me.lblCondHeaders.TabIndex = 284
        Me.lblCondHeaders.Text = "HEADERS"
        '
        'lblVolume
        '
        Me.lblVolume.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolume.Location = New System.Drawing.Point(580, 151)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(120, 13)
        Me.lblVolume.TabIndex = 283
        Me.lblVolume.Text = "-"
        '
        'lblCondVolume
        '
        Me.lblCondVolume.AutoSize = True
        Me.lblCondVolume.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondVolume.Location = New System.Drawing.Point(406, 151)
        Me.lblCondVolume.Name = "lblCondVolume"
        Me.lblCondVolume.Size = New System.Drawing.Size(89, 13)
        Me.lblCondVolume.TabIndex = 282
        Me.lblCondVolume.Text = "Volume (dm3)"
        '
        'lblOut
        '
        Me.lblOut.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut.Location = New System.Drawing.Point(580, 239)
        Me.lblOut.Name = "lblOut"
        Me.lblOut.Size = New System.Drawing.Size(120, 13)
        Me.lblOut.TabIndex = 291
        Me.lblOut.Text = "-"
        '
        'lblCondOut
        '
        Me.lblCondOut.AutoSize = True
        Me.lblCondOut.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondOut.Location = New System.Drawing.Point(406, 239)
        Me.lblCondOut.Name = "lblCondOut"
        Me.lblCondOut.Size = New System.Drawing.Size(67, 13)
        Me.lblCondOut.TabIndex = 290
        Me.lblCondOut.Text = "OUT (mm)"
        '
        'lblIn
        '
        Me.lblIn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn.Location = New System.Drawing.Point(580, 217)
        Me.lblIn.Name = "lblIn"
        Me.lblIn.Size = New System.Drawing.Size(120, 13)
        Me.lblIn.TabIndex = 289
        Me.lblIn.Text = "-"
        '
        'lblCondIn
        '
        Me.lblCondIn.AutoSize = True
        Me.lblCondIn.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondIn.Location = New System.Drawing.Point(406, 217)
        Me.lblCondIn.Name = "lblCondIn"
        Me.lblCondIn.Size = New System.Drawing.Size(56, 13)
        Me.lblCondIn.TabIndex = 288
        Me.lblCondIn.Text = "IN (mm)"
        '
        'lblWeight
        '
        Me.lblWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.Location = New System.Drawing.Point(580, 338)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(120, 13)
        Me.lblWeight.TabIndex = 297
        Me.lblWeight.Text = "-"
        '
        'lblCondWeight
        '
        Me.lblCondWeight.AutoSize = True
        Me.lblCondWeight.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondWeight.Location = New System.Drawing.Point(406, 338)
        Me.lblCondWeight.Name = "lblCondWeight"
        Me.lblCondWeight.Size = New System.Drawing.Size(74, 13)
        Me.lblCondWeight.TabIndex = 296
        Me.lblCondWeight.Text = "Weight (kg)"
        '
        'lblHeight
        '
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.Location = New System.Drawing.Point(580, 316)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(120, 13)
        Me.lblHeight.TabIndex = 295
        Me.lblHeight.Text = "-"
        '
        'lblCondHeight
        '
        Me.lblCondHeight.AutoSize = True
        Me.lblCondHeight.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondHeight.Location = New System.Drawing.Point(406, 316)
        Me.lblCondHeight.Name = "lblCondHeight"
        Me.lblCondHeight.Size = New System.Drawing.Size(101, 13)
        Me.lblCondHeight.TabIndex = 294
        Me.lblCondHeight.Text = "Height (B) (mm)"
        '
        'lblLength
        '
        Me.lblLength.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLength.Location = New System.Drawing.Point(580, 274)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(120, 13)
        Me.lblLength.TabIndex = 293
        Me.lblLength.Text = "-"
        '
        'lblCondLength
        '
        Me.lblCondLength.AutoSize = True
        Me.lblCondLength.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondLength.Location = New System.Drawing.Point(406, 274)
        Me.lblCondLength.Name = "lblCondLength"
        Me.lblCondLength.Size = New System.Drawing.Size(101, 13)
        Me.lblCondLength.TabIndex = 292
        Me.lblCondLength.Text = "Length (L) (mm)"
        '
        'lblFluid
        '
        Me.lblFluid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFluid.Location = New System.Drawing.Point(216, 124)
        Me.lblFluid.Name = "lblFluid"
        Me.lblFluid.Size = New System.Drawing.Size(100, 13)
        Me.lblFluid.TabIndex = 298
        Me.lblFluid.Text = "-"
        '
        'lblCapacityX
        '
        Me.lblCapacityX.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacityX.Location = New System.Drawing.Point(217, 21)
        Me.lblCapacityX.Name = "lblCapacityX"
        Me.lblCapacityX.Size = New System.Drawing.Size(100, 13)
        Me.lblCapacityX.TabIndex = 300
        Me.lblCapacityX.Text = "-"
        '
        'lblCondCapacityX
        '
        Me.lblCondCapacityX.AutoSize = True
        Me.lblCondCapacityX.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondCapacityX.Location = New System.Drawing.Point(6, 21)
        Me.lblCondCapacityX.Name = "lblCondCapacityX"
        Me.lblCondCapacityX.Size = New System.Drawing.Size(94, 13)
        Me.lblCondCapacityX.TabIndex = 299
        Me.lblCondCapacityX.Text = "Capacity (kW):"
        '
        'lblWidth
        '
        Me.lblWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidth.Location = New System.Drawing.Point(580, 295)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(120, 13)
        Me.lblWidth.TabIndex = 302
        Me.lblWidth.Text = "-"
        '
        'lblCondWidth
        '
        Me.lblCondWidth.AutoSize = True
        Me.lblCondWidth.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCondWidth.Location = New System.Drawing.Point(406, 295)
        Me.lblCondWidth.Name = "lblCondWidth"
        Me.lblCondWidth.Size = New System.Drawing.Size(97, 13)
        Me.lblCondWidth.TabIndex = 301
        Me.lblCondWidth.Text = "Width (B) (mm)"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblPrice.Location = New System.Drawing.Point(393, 361)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(35, 13)
        Me.lblPrice.TabIndex = 371
        Me.lblPrice.Text = "Price"
        '
        'lblDimensions
        '
        Me.lblDimensions.AutoSize = True
        Me.lblDimensions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimensions.Location = New System.Drawing.Point(393, 256)
        Me.lblDimensions.Name = "lblDimensions"
        Me.lblDimensions.Size = New System.Drawing.Size(89, 13)
        Me.lblDimensions.TabIndex = 372
        Me.lblDimensions.Text = "DIMENSIONS"
        '
        'lblContactTechOffice
        '
        Me.lblContactTechOffice.AutoSize = True
        Me.lblContactTechOffice.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactTechOffice.Location = New System.Drawing.Point(5, 434)
        Me.lblContactTechOffice.Name = "lblContactTechOffice"
        Me.lblContactTechOffice.Size = New System.Drawing.Size(25, 13)
        Me.lblContactTechOffice.TabIndex = 512
        Me.lblContactTechOffice.Text = "---"
        '
        'picCancel
        '
        Me.picCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCancel.Image = CType(resources.GetObject("picCancel.Image"), System.Drawing.Image)
        Me.picCancel.Location = New System.Drawing.Point(377, 459)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(48, 48)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 517
        Me.picCancel.TabStop = False
        Me.picCancel.Tag = "Back"
        '
        'txtContactTechOffice
        '
        Me.txtContactTechOffice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactTechOffice.Location = New System.Drawing.Point(8, 430)
        Me.txtContactTechOffice.Name = "txtContactTechOffice"
        Me.txtContactTechOffice.Size = New System.Drawing.Size(694, 21)
        Me.txtContactTechOffice.TabIndex = 526
        Me.txtContactTechOffice.Text = ""
        Me.txtContactTechOffice.Visible = False
        '
        'lblNoiseSoundPowerLevel
        '
        Me.lblNoiseSoundPowerLevel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoiseSoundPowerLevel.Location = New System.Drawing.Point(216, 402)
        Me.lblNoiseSoundPowerLevel.Name = "lblNoiseSoundPowerLevel"
        Me.lblNoiseSoundPowerLevel.Size = New System.Drawing.Size(100, 13)
        Me.lblNoiseSoundPowerLevel.TabIndex = 530
        Me.lblNoiseSoundPowerLevel.Text = "-"
        '
        'lblCondNoiseSoundPowerLevel
        '
        Me.lblCondNoiseSoundPowerLevel.AutoSize = True
        Me.lblCondNoiseSoundPowerLevel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondNoiseSoundPowerLevel.Location = New System.Drawing.Point(18, 402)
        Me.lblCondNoiseSoundPowerLevel.Name = "lblCondNoiseSoundPowerLevel"
        Me.lblCondNoiseSoundPowerLevel.Size = New System.Drawing.Size(165, 13)
        Me.lblCondNoiseSoundPowerLevel.TabIndex = 529
        Me.lblCondNoiseSoundPowerLevel.Text = "Sound power level (dB(A)):"
        '
        'lblToREcalc
        '
        Me.lblToREcalc.BackColor = System.Drawing.Color.Transparent
        Me.lblToREcalc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToREcalc.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToREcalc.Location = New System.Drawing.Point(569, 474)
        Me.lblToREcalc.Name = "lblToREcalc"
        Me.lblToREcalc.Size = New System.Drawing.Size(120, 16)
        Me.lblToREcalc.TabIndex = 531
        Me.lblToREcalc.Tag = "-> REcalc"
        Me.lblToREcalc.Text = "-> REcalc"
        Me.lblToREcalc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblToREcalc.Visible = False
        '
        'CondensersResult
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.Controls.Add(Me.lblToREcalc)
        Me.Controls.Add(Me.lblNoiseSoundPowerLevel)
        Me.Controls.Add(Me.lblCondNoiseSoundPowerLevel)
        Me.Controls.Add(Me.txtContactTechOffice)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.lblContactTechOffice)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.lblCondWidth)
        Me.Controls.Add(Me.lblCapacityX)
        Me.Controls.Add(Me.lblCondCapacityX)
        Me.Controls.Add(Me.lblFluid)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.lblCondWeight)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.lblCondHeight)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.lblCondLength)
        Me.Controls.Add(Me.lblOut)
        Me.Controls.Add(Me.lblCondOut)
        Me.Controls.Add(Me.lblIn)
        Me.Controls.Add(Me.lblCondIn)
        Me.Controls.Add(Me.lblHeadersMaterial)
        Me.Controls.Add(Me.lblCondHeadersMaterial)
        Me.Controls.Add(Me.lblCondHeaders)
        Me.Controls.Add(Me.lblVolume)
        Me.Controls.Add(Me.lblCondVolume)
        Me.Controls.Add(Me.lblMaterial)
        Me.Controls.Add(Me.lblCondMaterial)
        Me.Controls.Add(Me.lblCondTubes)
        Me.Controls.Add(Me.lblSurface)
        Me.Controls.Add(Me.lblCondSurface)
        Me.Controls.Add(Me.lblFinsPitch)
        Me.Controls.Add(Me.lblCondFinsPitch)
        Me.Controls.Add(Me.lblFinsMaterial)
        Me.Controls.Add(Me.lblCondFinsMaterial)
        Me.Controls.Add(Me.lblCondFins)
        Me.Controls.Add(Me.lblCondExchanger)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.lblCondDistance)
        Me.Controls.Add(Me.lblPressureLevel)
        Me.Controls.Add(Me.lblCondPressureLevel)
        Me.Controls.Add(Me.lblCondNoise)
        Me.Controls.Add(Me.lblFansCapacity)
        Me.Controls.Add(Me.lblCondFansCapacity)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.lblCondCurrent)
        Me.Controls.Add(Me.lblSupplyLine)
        Me.Controls.Add(Me.lblCondSupplyLine)
        Me.Controls.Add(Me.lblRPM)
        Me.Controls.Add(Me.lblCondRPM)
        Me.Controls.Add(Me.lblDiameter)
        Me.Controls.Add(Me.lblCondDiameter)
        Me.Controls.Add(Me.lblNr)
        Me.Controls.Add(Me.lblCondNr)
        Me.Controls.Add(Me.lblCondFans)
        Me.Controls.Add(Me.lblPressureDrop)
        Me.Controls.Add(Me.lblCondPressureDrop)
        Me.Controls.Add(Me.lblTempCond)
        Me.Controls.Add(Me.lblCondTempCond)
        Me.Controls.Add(Me.lblCondFluid)
        Me.Controls.Add(Me.lblAltitude)
        Me.Controls.Add(Me.lblCondAltitude)
        Me.Controls.Add(Me.lblTempIn)
        Me.Controls.Add(Me.lblCondTempIn)
        Me.Controls.Add(Me.lblFlow)
        Me.Controls.Add(Me.lblCondFlow)
        Me.Controls.Add(Me.lblCondAir)
        Me.Controls.Add(Me.lblCapacity)
        Me.Controls.Add(Me.lblCondCapacity)
        Me.Controls.Add(Me.picPrint)
        Me.Controls.Add(Me.lblDimensions)
        Me.Controls.Add(Me.panModify)
        Me.Name = "CondensersResult"
        Me.Size = New System.Drawing.Size(711, 510)
        Me.panModify.ResumeLayout(False)
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panModify As System.Windows.Forms.Panel
    Friend WithEvents picPrint As System.Windows.Forms.PictureBox
    Public WithEvents txtRight1 As System.Windows.Forms.RichTextBox
    Public WithEvents txtLeft As System.Windows.Forms.RichTextBox
    Public WithEvents txtRight2 As System.Windows.Forms.RichTextBox
    Public WithEvents txtPrices As System.Windows.Forms.RichTextBox
    Friend WithEvents lblCondAir As System.Windows.Forms.Label
    Friend WithEvents lblCondFluid As System.Windows.Forms.Label
    Friend WithEvents lblCondNr As System.Windows.Forms.Label
    Friend WithEvents lblCondFans As System.Windows.Forms.Label
    Friend WithEvents lblCondNoise As System.Windows.Forms.Label
    Public WithEvents lblCapacity As System.Windows.Forms.Label
    Public WithEvents lblCondCapacity As System.Windows.Forms.Label
    Public WithEvents lblFlow As System.Windows.Forms.Label
    Public WithEvents lblCondFlow As System.Windows.Forms.Label
    Public WithEvents lblTempIn As System.Windows.Forms.Label
    Public WithEvents lblCondTempIn As System.Windows.Forms.Label
    Public WithEvents lblAltitude As System.Windows.Forms.Label
    Public WithEvents lblCondAltitude As System.Windows.Forms.Label
    Public WithEvents lblPressureDrop As System.Windows.Forms.Label
    Public WithEvents lblCondPressureDrop As System.Windows.Forms.Label
    Public WithEvents lblTempCond As System.Windows.Forms.Label
    Public WithEvents lblCondTempCond As System.Windows.Forms.Label
    Public WithEvents lblRPM As System.Windows.Forms.Label
    Public WithEvents lblCondRPM As System.Windows.Forms.Label
    Public WithEvents lblDiameter As System.Windows.Forms.Label
    Public WithEvents lblCondDiameter As System.Windows.Forms.Label
    Public WithEvents lblNr As System.Windows.Forms.Label
    Public WithEvents lblFansCapacity As System.Windows.Forms.Label
    Public WithEvents lblCondFansCapacity As System.Windows.Forms.Label
    Public WithEvents lblCurrent As System.Windows.Forms.Label
    Public WithEvents lblCondCurrent As System.Windows.Forms.Label
    Public WithEvents lblSupplyLine As System.Windows.Forms.Label
    Public WithEvents lblCondSupplyLine As System.Windows.Forms.Label
    Public WithEvents lblDistance As System.Windows.Forms.Label
    Public WithEvents lblCondDistance As System.Windows.Forms.Label
    Public WithEvents lblPressureLevel As System.Windows.Forms.Label
    Public WithEvents lblCondPressureLevel As System.Windows.Forms.Label
    Public WithEvents lblMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondTubes As System.Windows.Forms.Label
    Public WithEvents lblSurface As System.Windows.Forms.Label
    Public WithEvents lblCondSurface As System.Windows.Forms.Label
    Public WithEvents lblFinsPitch As System.Windows.Forms.Label
    Public WithEvents lblCondFinsPitch As System.Windows.Forms.Label
    Public WithEvents lblFinsMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondFinsMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondFins As System.Windows.Forms.Label
    Public WithEvents lblCondExchanger As System.Windows.Forms.Label
    Public WithEvents lblHeadersMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondHeadersMaterial As System.Windows.Forms.Label
    Public WithEvents lblCondHeaders As System.Windows.Forms.Label
    Public WithEvents lblVolume As System.Windows.Forms.Label
    Public WithEvents lblCondVolume As System.Windows.Forms.Label
    Public WithEvents lblOut As System.Windows.Forms.Label
    Public WithEvents lblCondOut As System.Windows.Forms.Label
    Public WithEvents lblIn As System.Windows.Forms.Label
    Public WithEvents lblCondIn As System.Windows.Forms.Label
    Public WithEvents lblWeight As System.Windows.Forms.Label
    Public WithEvents lblCondWeight As System.Windows.Forms.Label
    Public WithEvents lblHeight As System.Windows.Forms.Label
    Public WithEvents lblCondHeight As System.Windows.Forms.Label
    Public WithEvents lblLength As System.Windows.Forms.Label
    Public WithEvents lblCondLength As System.Windows.Forms.Label
    Public WithEvents lblFluid As System.Windows.Forms.Label
    Public WithEvents lblCapacityX As System.Windows.Forms.Label
    Public WithEvents lblCondCapacityX As System.Windows.Forms.Label
    Public WithEvents lblWidth As System.Windows.Forms.Label
    Public WithEvents lblCondWidth As System.Windows.Forms.Label
    Public WithEvents lblPrice As System.Windows.Forms.Label
    Public WithEvents lblDimensions As System.Windows.Forms.Label
    Public WithEvents lblContactTechOffice As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Public WithEvents txtContactTechOffice As System.Windows.Forms.RichTextBox
    Public WithEvents lblNoiseSoundPowerLevel As System.Windows.Forms.Label
    Public WithEvents lblCondNoiseSoundPowerLevel As System.Windows.Forms.Label
    Friend WithEvents lblToREcalc As System.Windows.Forms.Label

End Class
