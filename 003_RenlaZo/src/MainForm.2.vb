Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

     <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
    
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.chk4PolesConsenderBrine.Location = New System.Drawing.Point(9, 16)
        Me.chk4PolesConsenderBrine.Name = "chk4PolesConsenderBrine"
        Me.chk4PolesConsenderBrine.Size = New System.Drawing.Size(60, 17)
        Me.chk4PolesConsenderBrine.TabIndex = 0
        Me.chk4PolesConsenderBrine.Tag = "4 poles"
        Me.chk4PolesConsenderBrine.Text = "4 poles"
        Me.GroupBox3.Controls.Add(Me.chkOptSpeedController)
        Me.GroupBox3.Controls.Add(Me.chkOptWiring)
        Me.GroupBox3.Controls.Add(Me.chkOptNo)
        Me.GroupBox3.Controls.Add(Me.chkInverter)
        Me.GroupBox3.Controls.Add(Me.chkSpeedControllerBypass)
        Me.GroupBox3.Controls.Add(Me.chkWiringMotorPrecisionBypass)
        Me.GroupBox3.Controls.Add(Me.chkOptWiringMotorPrecision)
        Me.GroupBox3.Controls.Add(Me.chkServiceSwitch)
        Me.GroupBox3.Controls.Add(Me.chkOptFlanges)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(638, 74)
        Me.GroupBox3.TabIndex = 111
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "OPTIONALS"
        Me.GroupBox3.Text = "OPTIONALS"
        '
        'chkOptSpeedController
        '
        Me.chkOptSpeedController.AutoSize = True
        Me.chkOptSpeedController.Enabled = False
        Me.chkOptSpeedController.Location = New System.Drawing.Point(23, 53)
        Me.chkOptSpeedController.Name = "chkOptSpeedController"
        Me.chkOptSpeedController.Size = New System.Drawing.Size(138, 17)
        Me.chkOptSpeedController.TabIndex = 7
        Me.chkOptSpeedController.Tag = "SPEED CONTROLLER"
        Me.chkOptSpeedController.Text = "SPEED CONTROLLER"
        '
        'chkOptWiring
        '
        Me.chkOptWiring.AutoSize = True
        Me.chkOptWiring.Enabled = False
        Me.chkOptWiring.Location = New System.Drawing.Point(23, 34)
        Me.chkOptWiring.Name = "chkOptWiring"
        Me.chkOptWiring.Size = New System.Drawing.Size(67, 17)
        Me.chkOptWiring.TabIndex = 4
        Me.chkOptWiring.Tag = "WIRING"
        Me.chkOptWiring.Text = "WIRING"
        '
        'chkOptNo
        '
        Me.chkOptNo.AutoSize = True
        Me.chkOptNo.Checked = True
        Me.chkOptNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOptNo.Location = New System.Drawing.Point(23, 13)
        Me.chkOptNo.Name = "chkOptNo"
        Me.chkOptNo.Size = New System.Drawing.Size(42, 17)
        Me.chkOptNo.TabIndex = 1
        Me.chkOptNo.Tag = "NO"
        Me.chkOptNo.Text = "NO"
        '
        'chkInverter
        '
        Me.chkInverter.AutoSize = True
        Me.chkInverter.Enabled = False
        Me.chkInverter.Location = New System.Drawing.Point(443, 53)
        Me.chkInverter.Name = "chkInverter"
        Me.chkInverter.Size = New System.Drawing.Size(81, 17)
        Me.chkInverter.TabIndex = 9
        Me.chkInverter.Tag = "INVERTER"
        Me.chkInverter.Text = "INVERTER"
        '
        'chkSpeedControllerBypass
        '
        Me.chkSpeedControllerBypass.AutoSize = True
        Me.chkSpeedControllerBypass.Enabled = False
        Me.chkSpeedControllerBypass.Location = New System.Drawing.Point(202, 53)
        Me.chkSpeedControllerBypass.Name = "chkSpeedControllerBypass"
        Me.chkSpeedControllerBypass.Size = New System.Drawing.Size(160, 17)
        Me.chkSpeedControllerBypass.TabIndex = 8
        Me.chkSpeedControllerBypass.Tag = "SPEED CONTR. + BYPASS"
        Me.chkSpeedControllerBypass.Text = "SPEED CONTR. + BYPASS"
        '
        'chkWiringMotorPrecisionBypass
        '
        Me.chkWiringMotorPrecisionBypass.AutoSize = True
        Me.chkWiringMotorPrecisionBypass.Enabled = False
        Me.chkWiringMotorPrecisionBypass.Location = New System.Drawing.Point(443, 34)
        Me.chkWiringMotorPrecisionBypass.Name = "chkWiringMotorPrecisionBypass"
        Me.chkWiringMotorPrecisionBypass.Size = New System.Drawing.Size(186, 17)
        Me.chkWiringMotorPrecisionBypass.TabIndex = 6
        Me.chkWiringMotorPrecisionBypass.Tag = "WIRING + MOTOR P. + BYPASS"
        Me.chkWiringMotorPrecisionBypass.Text = "WIRING + MOTOR P. + BYPASS"
        '
        'chkOptWiringMotorPrecision
        '
        Me.chkOptWiringMotorPrecision.AutoSize = True
        Me.chkOptWiringMotorPrecision.Enabled = False
        Me.chkOptWiringMotorPrecision.Location = New System.Drawing.Point(202, 34)
        Me.chkOptWiringMotorPrecision.Name = "chkOptWiringMotorPrecision"
        Me.chkOptWiringMotorPrecision.Size = New System.Drawing.Size(192, 17)
        Me.chkOptWiringMotorPrecision.TabIndex = 5
        Me.chkOptWiringMotorPrecision.Tag = "WIRING + MOTOR PROTECTION"
        Me.chkOptWiringMotorPrecision.Text = "WIRING + MOTOR PROTECTION"
        '
        'chkServiceSwitch
        '
        Me.chkServiceSwitch.AutoSize = True
        Me.chkServiceSwitch.Enabled = False
        Me.chkServiceSwitch.Location = New System.Drawing.Point(444, 13)
        Me.chkServiceSwitch.Name = "chkServiceSwitch"
        Me.chkServiceSwitch.Size = New System.Drawing.Size(118, 17)
        Me.chkServiceSwitch.TabIndex = 3
        Me.chkServiceSwitch.Tag = "SERVICE SWITCH"
        Me.chkServiceSwitch.Text = "SERVICE SWITCH"
        '
        'chkOptFlanges
        '
        Me.chkOptFlanges.AutoSize = True
        Me.chkOptFlanges.Enabled = False
        Me.chkOptFlanges.Location = New System.Drawing.Point(202, 13)
        Me.chkOptFlanges.Name = "chkOptFlanges"
        Me.chkOptFlanges.Size = New System.Drawing.Size(75, 17)
        Me.chkOptFlanges.TabIndex = 2
        Me.chkOptFlanges.Tag = "FLANGES"
        Me.chkOptFlanges.Text = "FLANGES"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk0350ConsenderBrine)
        Me.GroupBox1.Controls.Add(Me.chk0910ConsenderBrine)
        Me.GroupBox1.Controls.Add(Me.chk0630ConsenderBrine)
        Me.GroupBox1.Controls.Add(Me.chk0800ConsenderBrine)
        Me.GroupBox1.Controls.Add(Me.chk0500ConsenderBrine)
        Me.GroupBox1.Controls.Add(Me.chk0450ConsenderBrine)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 56)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "Ø of FANS"
        Me.GroupBox1.Text = "Ø of FANS"
        '
        'chk0350ConsenderBrine
        '
        Me.chk0350ConsenderBrine.AutoSize = True
        Me.chk0350ConsenderBrine.Checked = True
        Me.chk0350ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0350ConsenderBrine.Location = New System.Drawing.Point(20, 16)
        Me.chk0350ConsenderBrine.Name = "chk0350ConsenderBrine"
        Me.chk0350ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0350ConsenderBrine.TabIndex = 5
        Me.chk0350ConsenderBrine.Text = "Ø 350"
        '
        'chk0910ConsenderBrine
        '
        Me.chk0910ConsenderBrine.AutoSize = True
        Me.chk0910ConsenderBrine.Checked = True
        Me.chk0910ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0910ConsenderBrine.Location = New System.Drawing.Point(143, 32)
        Me.chk0910ConsenderBrine.Name = "chk0910ConsenderBrine"
        Me.chk0910ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0910ConsenderBrine.TabIndex = 4
        Me.chk0910ConsenderBrine.Text = "Ø 910"
        '
        'chk0630ConsenderBrine
        '
        Me.chk0630ConsenderBrine.AutoSize = True
        Me.chk0630ConsenderBrine.Checked = True
        Me.chk0630ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0630ConsenderBrine.Location = New System.Drawing.Point(81, 32)
        Me.chk0630ConsenderBrine.Name = "chk0630ConsenderBrine"
        Me.chk0630ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0630ConsenderBrine.TabIndex = 3
        Me.chk0630ConsenderBrine.Text = "Ø 630"
        '
        'chk0800ConsenderBrine
        '
        Me.chk0800ConsenderBrine.AutoSize = True
        Me.chk0800ConsenderBrine.Checked = True
        Me.chk0800ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0800ConsenderBrine.Location = New System.Drawing.Point(143, 16)
        Me.chk0800ConsenderBrine.Name = "chk0800ConsenderBrine"
        Me.chk0800ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0800ConsenderBrine.TabIndex = 2
        Me.chk0800ConsenderBrine.Text = "Ø 800"
        '
        'chk0500ConsenderBrine
        '
        Me.chk0500ConsenderBrine.AutoSize = True
        Me.chk0500ConsenderBrine.Checked = True
        Me.chk0500ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0500ConsenderBrine.Location = New System.Drawing.Point(81, 16)
        Me.chk0500ConsenderBrine.Name = "chk0500ConsenderBrine"
        Me.chk0500ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0500ConsenderBrine.TabIndex = 1
        Me.chk0500ConsenderBrine.Text = "Ø 500"
        '
        'chk0450ConsenderBrine
        '
        Me.chk0450ConsenderBrine.AutoSize = True
        Me.chk0450ConsenderBrine.Checked = True
        Me.chk0450ConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0450ConsenderBrine.Location = New System.Drawing.Point(20, 32)
        Me.chk0450ConsenderBrine.Name = "chk0450ConsenderBrine"
        Me.chk0450ConsenderBrine.Size = New System.Drawing.Size(55, 17)
        Me.chk0450ConsenderBrine.TabIndex = 0
        Me.chk0450ConsenderBrine.Text = "Ø 450"
        '
        'pnlBottomCoolersDry
        '
        Me.pnlBottomCoolersDry.Controls.Add(Me.lblTubesMaterial)
        Me.pnlBottomCoolersDry.Controls.Add(Me.cmbTubesMaterial)
        Me.pnlBottomCoolersDry.Controls.Add(Me.grpOptionalsCoolersDry)
        Me.pnlBottomCoolersDry.Controls.Add(Me.grpFinPitch)
        Me.pnlBottomCoolersDry.Controls.Add(Me.grpPolesCoolersDry)
        Me.pnlBottomCoolersDry.Controls.Add(Me.pnlBrineDryNoiseAndSupply)
        Me.pnlBottomCoolersDry.Controls.Add(Me.grpFansCoolersDry)
        Me.pnlBottomCoolersDry.Location = New System.Drawing.Point(7, 309)
        Me.pnlBottomCoolersDry.Name = "pnlBottomCoolersDry"
        Me.pnlBottomCoolersDry.Size = New System.Drawing.Size(665, 205)
        Me.pnlBottomCoolersDry.TabIndex = 111
        '
        'lblTubesMaterial
        '
        Me.lblTubesMaterial.BackColor = System.Drawing.Color.Transparent
        Me.lblTubesMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTubesMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTubesMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTubesMaterial.Location = New System.Drawing.Point(52, 181)
        Me.lblTubesMaterial.Name = "lblTubesMaterial"
        Me.lblTubesMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTubesMaterial.Size = New System.Drawing.Size(87, 17)
        Me.lblTubesMaterial.TabIndex = 110
        Me.lblTubesMaterial.Tag = "Tubes material"
        Me.lblTubesMaterial.Text = "Tubes material"
        '
        'cmbTubesMaterial
        '
        Me.cmbTubesMaterial.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTubesMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTubesMaterial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTubesMaterial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTubesMaterial.Items.AddRange(New Object() {"50 Hz", "60 Hz"})
        Me.cmbTubesMaterial.Location = New System.Drawing.Point(145, 178)
        Me.cmbTubesMaterial.Name = "cmbTubesMaterial"
        Me.cmbTubesMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTubesMaterial.Size = New System.Drawing.Size(83, 21)
        Me.cmbTubesMaterial.TabIndex = 109
        '
        'grpOptionalsCoolersDry
        '
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkEC)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkHotGasDefrost)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkWaterDefrost)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkCasingINOX316L)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkCasingINOX304)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkAluPaint)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkCataphoresisTreatment)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkOptDouble)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkDefrostAroundTheFan)
        Me.grpOptionalsCoolersDry.Controls.Add(Me.chkStrongDefrost)
        Me.grpOptionalsCoolersDry.Location = New System.Drawing.Point(291, 104)
        Me.grpOptionalsCoolersDry.Name = "grpOptionalsCoolersDry"
        Me.grpOptionalsCoolersDry.Size = New System.Drawing.Size(371, 92)
        Me.grpOptionalsCoolersDry.TabIndex = 101
        Me.grpOptionalsCoolersDry.TabStop = False
        Me.grpOptionalsCoolersDry.Tag = "OPTIONALS"
        Me.grpOptionalsCoolersDry.Text = "OPTIONALS"
        '
        'chkEC
        '
        Me.chkEC.AutoSize = True
        Me.chkEC.Location = New System.Drawing.Point(14, 52)
        Me.chkEC.Name = "chkEC"
        Me.chkEC.Size = New System.Drawing.Size(58, 17)
        Me.chkEC.TabIndex = 5
        Me.chkEC.Tag = "EC fan"
        Me.chkEC.Text = "EC fan"
        '
        'chkHotGasDefrost
        '
        Me.chkHotGasDefrost.AutoSize = True
        Me.chkHotGasDefrost.Location = New System.Drawing.Point(263, 52)
        Me.chkHotGasDefrost.Name = "chkHotGasDefrost"
        Me.chkHotGasDefrost.Size = New System.Drawing.Size(98, 17)
        Me.chkHotGasDefrost.TabIndex = 9
        Me.chkHotGasDefrost.Tag = "Hot gas defrost"
        Me.chkHotGasDefrost.Text = "Hot gas defrost"
        '
        'chkWaterDefrost
        '
        Me.chkWaterDefrost.AutoSize = True
        Me.chkWaterDefrost.Location = New System.Drawing.Point(164, 52)
        Me.chkWaterDefrost.Name = "chkWaterDefrost"
        Me.chkWaterDefrost.Size = New System.Drawing.Size(90, 17)
        Me.chkWaterDefrost.TabIndex = 8
        Me.chkWaterDefrost.Tag = "Water defrost"
        Me.chkWaterDefrost.Text = "Water defrost"
        '
        'chkCasingINOX316L
        '
        Me.chkCasingINOX316L.AutoSize = True
        Me.chkCasingINOX316L.Location = New System.Drawing.Point(164, 70)
        Me.chkCasingINOX316L.Name = "chkCasingINOX316L"
        Me.chkCasingINOX316L.Size = New System.Drawing.Size(108, 17)
        Me.chkCasingINOX316L.TabIndex = 7
        Me.chkCasingINOX316L.Tag = "Casing Inox 316L"
        Me.chkCasingINOX316L.Text = "Casing Inox 316L"
        '
        'chkCasingINOX304
        '
        Me.chkCasingINOX304.AutoSize = True
        Me.chkCasingINOX304.Location = New System.Drawing.Point(14, 70)
        Me.chkCasingINOX304.Name = "chkCasingINOX304"
        Me.chkCasingINOX304.Size = New System.Drawing.Size(102, 17)
        Me.chkCasingINOX304.TabIndex = 6
        Me.chkCasingINOX304.Tag = "Casing Inox 304"
        Me.chkCasingINOX304.Text = "Casing Inox 304"
        '
        'chkAluPaint
        '
        Me.chkAluPaint.AutoSize = True
        Me.chkAluPaint.Location = New System.Drawing.Point(276, 16)
        Me.chkAluPaint.Name = "chkAluPaint"
        Me.chkAluPaint.Size = New System.Drawing.Size(71, 17)
        Me.chkAluPaint.TabIndex = 2
        Me.chkAluPaint.Tag = "ALUpaint"
        Me.chkAluPaint.Text = "ALUPaint"
        '
        'chkCataphoresisTreatment
        '
        Me.chkCataphoresisTreatment.AutoSize = True
        Me.chkCataphoresisTreatment.Location = New System.Drawing.Point(14, 34)
        Me.chkCataphoresisTreatment.Name = "chkCataphoresisTreatment"
        Me.chkCataphoresisTreatment.Size = New System.Drawing.Size(134, 17)
        Me.chkCataphoresisTreatment.TabIndex = 3
        Me.chkCataphoresisTreatment.Tag = "Cataphoresis treatment"
        Me.chkCataphoresisTreatment.Text = "Cataphoresis treatment"
        '
        'chkOptDouble
        '
        Me.chkOptDouble.AutoSize = True
        Me.chkOptDouble.Location = New System.Drawing.Point(164, 34)
        Me.chkOptDouble.Name = "chkOptDouble"
        Me.chkOptDouble.Size = New System.Drawing.Size(159, 17)
        Me.chkOptDouble.TabIndex = 4
        Me.chkOptDouble.Tag = "Double isolation of Drip Tray"
        Me.chkOptDouble.Text = "Double isolation of Drip Tray"
        '
        'chkDefrostAroundTheFan
        '
        Me.chkDefrostAroundTheFan.AutoSize = True
        Me.chkDefrostAroundTheFan.Location = New System.Drawing.Point(122, 16)
        Me.chkDefrostAroundTheFan.Name = "chkDefrostAroundTheFan"
        Me.chkDefrostAroundTheFan.Size = New System.Drawing.Size(135, 17)
        Me.chkDefrostAroundTheFan.TabIndex = 1
        Me.chkDefrostAroundTheFan.Tag = "Defrost around the Fan"
        Me.chkDefrostAroundTheFan.Text = "Defrost around the Fan"
        '
        'chkStrongDefrost
        '
        Me.chkStrongDefrost.AutoSize = True
        Me.chkStrongDefrost.Location = New System.Drawing.Point(14, 16)
        Me.chkStrongDefrost.Name = "chkStrongDefrost"
        Me.chkStrongDefrost.Size = New System.Drawing.Size(103, 17)
        Me.chkStrongDefrost.TabIndex = 0
        Me.chkStrongDefrost.Tag = "Stronger Defrost"
        Me.chkStrongDefrost.Text = "Stronger Defrost"
        '
        'grpFinPitch
        '
        Me.grpFinPitch.Controls.Add(Me.chkN7)
        Me.grpFinPitch.Controls.Add(Me.chkRecommended)
        Me.grpFinPitch.Controls.Add(Me.chkM6)
        Me.grpFinPitch.Controls.Add(Me.chkI12)
        Me.grpFinPitch.Controls.Add(Me.chkV10)
        Me.grpFinPitch.Controls.Add(Me.chkL8)
        Me.grpFinPitch.Controls.Add(Me.chkH4)
        Me.grpFinPitch.Controls.Add(Me.chkS3)
        Me.grpFinPitch.Location = New System.Drawing.Point(10, 104)
        Me.grpFinPitch.Name = "grpFinPitch"
        Me.grpFinPitch.Size = New System.Drawing.Size(280, 72)
        Me.grpFinPitch.TabIndex = 98
        Me.grpFinPitch.TabStop = False
        Me.grpFinPitch.Tag = "Fin pitch"
        Me.grpFinPitch.Text = "Fin pitch"
        '
        'chkN7
        '
        Me.chkN7.AutoSize = True
        Me.chkN7.Checked = True
        Me.chkN7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkN7.Enabled = False
        Me.chkN7.Location = New System.Drawing.Point(109, 16)
        Me.chkN7.Name = "chkN7"
        Me.chkN7.Size = New System.Drawing.Size(67, 17)
        Me.chkN7.TabIndex = 7
        Me.chkN7.Text = "N /7 mm"
        '
        'chkRecommended
        '
        Me.chkRecommended.AutoSize = True
        Me.chkRecommended.Checked = True
        Me.chkRecommended.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRecommended.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRecommended.Location = New System.Drawing.Point(109, 52)
        Me.chkRecommended.Name = "chkRecommended"
        Me.chkRecommended.Size = New System.Drawing.Size(109, 17)
        Me.chkRecommended.TabIndex = 6
        Me.chkRecommended.Tag = "Recommended"
        Me.chkRecommended.Text = "Recommended"
        '
        'chkM6
        '
        Me.chkM6.AutoSize = True
        Me.chkM6.Checked = True
        Me.chkM6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkM6.Enabled = False
        Me.chkM6.Location = New System.Drawing.Point(15, 52)
        Me.chkM6.Name = "chkM6"
        Me.chkM6.Size = New System.Drawing.Size(68, 17)
        Me.chkM6.TabIndex = 2
        Me.chkM6.Text = "M /6 mm"
        '
        'chkI12
        '
        Me.chkI12.AutoSize = True
        Me.chkI12.Checked = True
        Me.chkI12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkI12.Enabled = False
        Me.chkI12.Location = New System.Drawing.Point(203, 34)
        Me.chkI12.Name = "chkI12"
        Me.chkI12.Size = New System.Drawing.Size(68, 17)
        Me.chkI12.TabIndex = 5
        Me.chkI12.Text = "I /12 mm"
        '
        'chkV10
        '
        Me.chkV10.AutoSize = True
        Me.chkV10.Checked = True
        Me.chkV10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV10.Enabled = False
        Me.chkV10.Location = New System.Drawing.Point(203, 16)
        Me.chkV10.Name = "chkV10"
        Me.chkV10.Size = New System.Drawing.Size(72, 17)
        Me.chkV10.TabIndex = 4
        Me.chkV10.Text = "V /10 mm"
        '
        'chkL8
        '
        Me.chkL8.AutoSize = True
        Me.chkL8.Checked = True
        Me.chkL8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkL8.Enabled = False
        Me.chkL8.Location = New System.Drawing.Point(109, 34)
        Me.chkL8.Name = "chkL8"
        Me.chkL8.Size = New System.Drawing.Size(68, 17)
        Me.chkL8.TabIndex = 3
        Me.chkL8.Text = "L  /8 mm"
        '
        'chkH4
        '
        Me.chkH4.AutoSize = True
        Me.chkH4.Checked = True
        Me.chkH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkH4.Enabled = False
        Me.chkH4.Location = New System.Drawing.Point(15, 34)
        Me.chkH4.Name = "chkH4"
        Me.chkH4.Size = New System.Drawing.Size(67, 17)
        Me.chkH4.TabIndex = 1
        Me.chkH4.Text = "H /4 mm"
        '
        'chkS3
        '
        Me.chkS3.AutoSize = True
        Me.chkS3.Checked = True
        Me.chkS3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkS3.Enabled = False
        Me.chkS3.Location = New System.Drawing.Point(15, 16)
        Me.chkS3.Name = "chkS3"
        Me.chkS3.Size = New System.Drawing.Size(66, 17)
        Me.chkS3.TabIndex = 0
        Me.chkS3.Text = "S /3 mm"
        '
        'grpPolesCoolersDry
        '
        Me.grpPolesCoolersDry.Controls.Add(Me.chkTriangle)
        Me.grpPolesCoolersDry.Controls.Add(Me.chkStar)
        Me.grpPolesCoolersDry.Controls.Add(Me.chk6PolesBrineCoolers)
        Me.grpPolesCoolersDry.Controls.Add(Me.chk4PolesBrineCoolers)
        Me.grpPolesCoolersDry.Location = New System.Drawing.Point(313, 14)
        Me.grpPolesCoolersDry.Name = "grpPolesCoolersDry"
        Me.grpPolesCoolersDry.Size = New System.Drawing.Size(178, 72)
        Me.grpPolesCoolersDry.TabIndex = 97
        Me.grpPolesCoolersDry.TabStop = False
        Me.grpPolesCoolersDry.Tag = "Motor Poles"
        Me.grpPolesCoolersDry.Text = "Motor Poles"
        '
        'chkTriangle
        '
        Me.chkTriangle.AutoSize = True
        Me.chkTriangle.Checked = True
        Me.chkTriangle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTriangle.Location = New System.Drawing.Point(93, 43)
        Me.chkTriangle.Name = "chkTriangle"
        Me.chkTriangle.Size = New System.Drawing.Size(64, 17)
        Me.chkTriangle.TabIndex = 3
        Me.chkTriangle.Tag = "Triangle"
        Me.chkTriangle.Text = "Triangle"
        '
        'chkStar
        '
        Me.chkStar.AutoSize = True
        Me.chkStar.Location = New System.Drawing.Point(93, 19)
        Me.chkStar.Name = "chkStar"
        Me.chkStar.Size = New System.Drawing.Size(55, 17)
        Me.chkStar.TabIndex = 2
        Me.chkStar.Tag = "Y Star"
        Me.chkStar.Text = "Y Star"
        '
        'chk6PolesBrineCoolers
        '
        Me.chk6PolesBrineCoolers.AutoSize = True
        Me.chk6PolesBrineCoolers.Checked = True
        Me.chk6PolesBrineCoolers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk6PolesBrineCoolers.Location = New System.Drawing.Point(19, 43)
        Me.chk6PolesBrineCoolers.Name = "chk6PolesBrineCoolers"
        Me.chk6PolesBrineCoolers.Size = New System.Drawing.Size(60, 17)
        Me.chk6PolesBrineCoolers.TabIndex = 1
        Me.chk6PolesBrineCoolers.Tag = "6 poles"
        Me.chk6PolesBrineCoolers.Text = "6 poles"
        '
        'chk4PolesBrineCoolers
        '
        Me.chk4PolesBrineCoolers.AutoSize = True
        Me.chk4PolesBrineCoolers.Checked = True
        Me.chk4PolesBrineCoolers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk4PolesBrineCoolers.Location = New System.Drawing.Point(19, 19)
        Me.chk4PolesBrineCoolers.Name = "chk4PolesBrineCoolers"
        Me.chk4PolesBrineCoolers.Size = New System.Drawing.Size(60, 17)
        Me.chk4PolesBrineCoolers.TabIndex = 0
        Me.chk4PolesBrineCoolers.Tag = "4 poles"
        Me.chk4PolesBrineCoolers.Text = "4 poles"
        '
        'pnlBrineDryNoiseAndSupply
        '
        Me.pnlBrineDryNoiseAndSupply.Controls.Add(Me.lblUnitBrine_Supply)
        Me.pnlBrineDryNoiseAndSupply.Controls.Add(Me.cmbUnitBrine_Supply)
        Me.pnlBrineDryNoiseAndSupply.Controls.Add(Me.txtNoiseCoolersDry)
        Me.pnlBrineDryNoiseAndSupply.Controls.Add(Me.lblNoiseCoolersDry)
        Me.pnlBrineDryNoiseAndSupply.Controls.Add(Me.lbldBCoolersDry)
        Me.pnlBrineDryNoiseAndSupply.Location = New System.Drawing.Point(512, 14)
        Me.pnlBrineDryNoiseAndSupply.Name = "pnlBrineDryNoiseAndSupply"
        Me.pnlBrineDryNoiseAndSupply.Size = New System.Drawing.Size(151, 90)
        Me.pnlBrineDryNoiseAndSupply.TabIndex = 108
        '
        'lblUnitBrine_Supply
        '
        Me.lblUnitBrine_Supply.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitBrine_Supply.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnitBrine_Supply.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitBrine_Supply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitBrine_Supply.Location = New System.Drawing.Point(2, 61)
        Me.lblUnitBrine_Supply.Name = "lblUnitBrine_Supply"
        Me.lblUnitBrine_Supply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnitBrine_Supply.Size = New System.Drawing.Size(48, 17)
        Me.lblUnitBrine_Supply.TabIndex = 83
        Me.lblUnitBrine_Supply.Tag = "Supply"
        Me.lblUnitBrine_Supply.Text = "Supply"
        '
        'cmbUnitBrine_Supply
        '
        Me.cmbUnitBrine_Supply.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUnitBrine_Supply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbUnitBrine_Supply.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitBrine_Supply.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbUnitBrine_Supply.Items.AddRange(New Object() {"50 Hz", "60 Hz"})
        Me.cmbUnitBrine_Supply.Location = New System.Drawing.Point(54, 57)
        Me.cmbUnitBrine_Supply.Name = "cmbUnitBrine_Supply"
        Me.cmbUnitBrine_Supply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbUnitBrine_Supply.Size = New System.Drawing.Size(83, 21)
        Me.cmbUnitBrine_Supply.TabIndex = 82
        '
        'txtNoiseCoolersDry
        '
        Me.txtNoiseCoolersDry.AcceptsReturn = True
        Me.txtNoiseCoolersDry.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoiseCoolersDry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoiseCoolersDry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoiseCoolersDry.Location = New System.Drawing.Point(56, 26)
        Me.txtNoiseCoolersDry.MaxLength = 0
        Me.txtNoiseCoolersDry.Name = "txtNoiseCoolersDry"
        Me.txtNoiseCoolersDry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoiseCoolersDry.Size = New System.Drawing.Size(41, 20)
        Me.txtNoiseCoolersDry.TabIndex = 79
        Me.txtNoiseCoolersDry.Text = "Text6"
        '
        'lblNoiseCoolersDry
        '
        Me.lblNoiseCoolersDry.BackColor = System.Drawing.Color.Transparent
        Me.lblNoiseCoolersDry.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoiseCoolersDry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoiseCoolersDry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoiseCoolersDry.Location = New System.Drawing.Point(2, 18)
        Me.lblNoiseCoolersDry.Name = "lblNoiseCoolersDry"
        Me.lblNoiseCoolersDry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoiseCoolersDry.Size = New System.Drawing.Size(60, 40)
        Me.lblNoiseCoolersDry.TabIndex = 81
        Me.lblNoiseCoolersDry.Tag = "Noise   (max)"
        Me.lblNoiseCoolersDry.Text = "Noise   (max)"
        '
        'lbldBCoolersDry
        '
        Me.lbldBCoolersDry.BackColor = System.Drawing.Color.Transparent
        Me.lbldBCoolersDry.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldBCoolersDry.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldBCoolersDry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldBCoolersDry.Location = New System.Drawing.Point(99, 20)
        Me.lbldBCoolersDry.Name = "lbldBCoolersDry"
        Me.lbldBCoolersDry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldBCoolersDry.Size = New System.Drawing.Size(48, 32)
        Me.lbldBCoolersDry.TabIndex = 80
        Me.lbldBCoolersDry.Text = "dB(A)  5m"
        '
        'grpFansCoolersDry
        '
        Me.grpFansCoolersDry.Controls.Add(Me.chk0200)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0630)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0560)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0500)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0350)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0450)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0315)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0250)
        Me.grpFansCoolersDry.Controls.Add(Me.chk0300)
        Me.grpFansCoolersDry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFansCoolersDry.Location = New System.Drawing.Point(10, 14)
        Me.grpFansCoolersDry.Name = "grpFansCoolersDry"
        Me.grpFansCoolersDry.Size = New System.Drawing.Size(280, 72)
        Me.grpFansCoolersDry.TabIndex = 96
        Me.grpFansCoolersDry.TabStop = False
        Me.grpFansCoolersDry.Tag = "Ø of FANS"
        Me.grpFansCoolersDry.Text = "Ø of FANS"
        '
        'chk0200
        '
        Me.chk0200.AutoSize = True
        Me.chk0200.Checked = True
        Me.chk0200.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0200.Location = New System.Drawing.Point(23, 16)
        Me.chk0200.Name = "chk0200"
        Me.chk0200.Size = New System.Drawing.Size(60, 17)
        Me.chk0200.TabIndex = 7
        Me.chk0200.Text = "Ø 200"
        '
        'chk0630
        '
        Me.chk0630.AutoSize = True
        Me.chk0630.Checked = True
        Me.chk0630.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0630.Location = New System.Drawing.Point(190, 48)
        Me.chk0630.Name = "chk0630"
        Me.chk0630.Size = New System.Drawing.Size(60, 17)
        Me.chk0630.TabIndex = 6
        Me.chk0630.Text = "Ø 630"
        '
        'chk0560
        '
        Me.chk0560.AutoSize = True
        Me.chk0560.Checked = True
        Me.chk0560.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0560.Location = New System.Drawing.Point(190, 32)
        Me.chk0560.Name = "chk0560"
        Me.chk0560.Size = New System.Drawing.Size(60, 17)
        Me.chk0560.TabIndex = 5
        Me.chk0560.Text = "Ø 560"
        '
        'chk0500
        '
        Me.chk0500.AutoSize = True
        Me.chk0500.Checked = True
        Me.chk0500.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0500.Location = New System.Drawing.Point(190, 16)
        Me.chk0500.Name = "chk0500"
        Me.chk0500.Size = New System.Drawing.Size(60, 17)
        Me.chk0500.TabIndex = 4
        Me.chk0500.Text = "Ø 500"
        '
        'chk0350
        '
        Me.chk0350.AutoSize = True
        Me.chk0350.Checked = True
        Me.chk0350.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0350.Location = New System.Drawing.Point(108, 32)
        Me.chk0350.Name = "chk0350"
        Me.chk0350.Size = New System.Drawing.Size(60, 17)
        Me.chk0350.TabIndex = 3
        Me.chk0350.Text = "Ø 350"
        '
        'chk0450
        '
        Me.chk0450.AutoSize = True
        Me.chk0450.Checked = True
        Me.chk0450.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0450.Location = New System.Drawing.Point(108, 48)
        Me.chk0450.Name = "chk0450"
        Me.chk0450.Size = New System.Drawing.Size(60, 17)
        Me.chk0450.TabIndex = 2
        Me.chk0450.Text = "Ø 450"
        '
        'chk0315
        '
        Me.chk0315.AutoSize = True
        Me.chk0315.Checked = True
        Me.chk0315.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0315.Location = New System.Drawing.Point(108, 16)
        Me.chk0315.Name = "chk0315"
        Me.chk0315.Size = New System.Drawing.Size(60, 17)
        Me.chk0315.TabIndex = 1
        Me.chk0315.Text = "Ø 315"
        '
        'chk0250
        '
        Me.chk0250.AutoSize = True
        Me.chk0250.Checked = True
        Me.chk0250.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0250.Location = New System.Drawing.Point(23, 32)
        Me.chk0250.Name = "chk0250"
        Me.chk0250.Size = New System.Drawing.Size(60, 17)
        Me.chk0250.TabIndex = 0
        Me.chk0250.Text = "Ø 250"
        '
        'chk0300
        '
        Me.chk0300.AutoSize = True
        Me.chk0300.Checked = True
        Me.chk0300.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk0300.Location = New System.Drawing.Point(23, 48)
        Me.chk0300.Name = "chk0300"
        Me.chk0300.Size = New System.Drawing.Size(60, 17)
        Me.chk0300.TabIndex = 0
        Me.chk0300.Text = "Ø 300"
        '
        'chkObsolete
        '
        Me.chkObsolete.AutoSize = True
        Me.chkObsolete.Checked = True
        Me.chkObsolete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkObsolete.Location = New System.Drawing.Point(741, 521)
        Me.chkObsolete.Name = "chkObsolete"
        Me.chkObsolete.Size = New System.Drawing.Size(47, 17)
        Me.chkObsolete.TabIndex = 186
        Me.chkObsolete.Text = "EOL"
        Me.chkObsolete.UseVisualStyleBackColor = True
        '
        'chkNoObsolete
        '
        Me.chkNoObsolete.AutoSize = True
        Me.chkNoObsolete.Checked = True
        Me.chkNoObsolete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoObsolete.Location = New System.Drawing.Point(674, 522)
        Me.chkNoObsolete.Name = "chkNoObsolete"
        Me.chkNoObsolete.Size = New System.Drawing.Size(56, 17)
        Me.chkNoObsolete.TabIndex = 185
        Me.chkNoObsolete.Text = "Actual"
        Me.chkNoObsolete.UseVisualStyleBackColor = True
        '
        'imgSearch
        '
        Me.imgSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgSearch.Image = CType(resources.GetObject("imgSearch.Image"), System.Drawing.Image)
        Me.imgSearch.Location = New System.Drawing.Point(677, 270)
        Me.imgSearch.Name = "imgSearch"
        Me.imgSearch.Size = New System.Drawing.Size(16, 16)
        Me.imgSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgSearch.TabIndex = 184
        Me.imgSearch.TabStop = False
        Me.imgSearch.Tag = "Go"
        Me.ToolTip1.SetToolTip(Me.imgSearch, "Go")
        '
        'lblFanDescription
        '
        Me.lblFanDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblFanDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFanDescription.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFanDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFanDescription.Location = New System.Drawing.Point(672, 475)
        Me.lblFanDescription.Name = "lblFanDescription"
        Me.lblFanDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFanDescription.Size = New System.Drawing.Size(125, 45)
        Me.lblFanDescription.TabIndex = 183
        Me.lblFanDescription.Tag = ""
        Me.lblFanDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFanDetails
        '
        Me.lblFanDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFanDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFanDetails.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFanDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFanDetails.Location = New System.Drawing.Point(672, 328)
        Me.lblFanDetails.Name = "lblFanDetails"
        Me.lblFanDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFanDetails.Size = New System.Drawing.Size(125, 17)
        Me.lblFanDetails.TabIndex = 182
        Me.lblFanDetails.Tag = ""
        Me.lblFanDetails.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbAuxSelectedFan
        '
        Me.cmbAuxSelectedFan.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAuxSelectedFan.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAuxSelectedFan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuxSelectedFan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAuxSelectedFan.Location = New System.Drawing.Point(696, 348)
        Me.cmbAuxSelectedFan.Name = "cmbAuxSelectedFan"
        Me.cmbAuxSelectedFan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAuxSelectedFan.Size = New System.Drawing.Size(105, 21)
        Me.cmbAuxSelectedFan.TabIndex = 178
        Me.cmbAuxSelectedFan.Visible = False
        '
        'lblFanCode
        '
        Me.lblFanCode.BackColor = System.Drawing.Color.Transparent
        Me.lblFanCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFanCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFanCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFanCode.Location = New System.Drawing.Point(685, 310)
        Me.lblFanCode.Name = "lblFanCode"
        Me.lblFanCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFanCode.Size = New System.Drawing.Size(95, 17)
        Me.lblFanCode.TabIndex = 181
        Me.lblFanCode.Tag = ""
        Me.lblFanCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbAuxSelectedUnitDove
        '
        Me.cmbAuxSelectedUnitDove.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAuxSelectedUnitDove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAuxSelectedUnitDove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuxSelectedUnitDove.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAuxSelectedUnitDove.Location = New System.Drawing.Point(662, 370)
        Me.cmbAuxSelectedUnitDove.Name = "cmbAuxSelectedUnitDove"
        Me.cmbAuxSelectedUnitDove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAuxSelectedUnitDove.Size = New System.Drawing.Size(105, 21)
        Me.cmbAuxSelectedUnitDove.TabIndex = 179
        Me.cmbAuxSelectedUnitDove.Visible = False
        '
        'cmbAuxSelectedUnitId
        '
        Me.cmbAuxSelectedUnitId.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAuxSelectedUnitId.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAuxSelectedUnitId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuxSelectedUnitId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAuxSelectedUnitId.Location = New System.Drawing.Point(670, 361)
        Me.cmbAuxSelectedUnitId.Name = "cmbAuxSelectedUnitId"
        Me.cmbAuxSelectedUnitId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAuxSelectedUnitId.Size = New System.Drawing.Size(105, 21)
        Me.cmbAuxSelectedUnitId.TabIndex = 178
        Me.cmbAuxSelectedUnitId.Visible = False
        '
        'cmbAuxSelectedUnit
        '
        Me.cmbAuxSelectedUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAuxSelectedUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAuxSelectedUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuxSelectedUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAuxSelectedUnit.Location = New System.Drawing.Point(696, 354)
        Me.cmbAuxSelectedUnit.Name = "cmbAuxSelectedUnit"
        Me.cmbAuxSelectedUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAuxSelectedUnit.Size = New System.Drawing.Size(105, 21)
        Me.cmbAuxSelectedUnit.TabIndex = 177
        Me.cmbAuxSelectedUnit.Visible = False
        '
        'lblHomeUnit
        '
        Me.lblHomeUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblHomeUnit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHomeUnit.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeUnit.Location = New System.Drawing.Point(678, 458)
        Me.lblHomeUnit.Name = "lblHomeUnit"
        Me.lblHomeUnit.Size = New System.Drawing.Size(120, 16)
        Me.lblHomeUnit.TabIndex = 105
        Me.lblHomeUnit.Tag = "Home"
        Me.lblHomeUnit.Text = "Home"
        Me.lblHomeUnit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHomeUnit.Visible = False
        '
        'cmbConfCondersersBrine
        '
        Me.cmbConfCondersersBrine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbConfCondersersBrine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbConfCondersersBrine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConfCondersersBrine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbConfCondersersBrine.Items.AddRange(New Object() {"HORIZ", "VERT", "UNIV"})
        Me.cmbConfCondersersBrine.Location = New System.Drawing.Point(721, 243)
        Me.cmbConfCondersersBrine.Name = "cmbConfCondersersBrine"
        Me.cmbConfCondersersBrine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbConfCondersersBrine.Size = New System.Drawing.Size(60, 21)
        Me.cmbConfCondersersBrine.TabIndex = 114
        '
        'lblConfCondersersBrine
        '
        Me.lblConfCondersersBrine.AutoSize = True
        Me.lblConfCondersersBrine.BackColor = System.Drawing.Color.Transparent
        Me.lblConfCondersersBrine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConfCondersersBrine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfCondersersBrine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConfCondersersBrine.Location = New System.Drawing.Point(680, 246)
        Me.lblConfCondersersBrine.Name = "lblConfCondersersBrine"
        Me.lblConfCondersersBrine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConfCondersersBrine.Size = New System.Drawing.Size(41, 16)
        Me.lblConfCondersersBrine.TabIndex = 115
        Me.lblConfCondersersBrine.Tag = "Conf."
        Me.lblConfCondersersBrine.Text = "Conf."
        '
        'cmbSelectedUnit
        '
        Me.cmbSelectedUnit.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSelectedUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSelectedUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectedUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSelectedUnit.Location = New System.Drawing.Point(665, 286)
        Me.cmbSelectedUnit.Name = "cmbSelectedUnit"
        Me.cmbSelectedUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSelectedUnit.Size = New System.Drawing.Size(142, 21)
        Me.cmbSelectedUnit.TabIndex = 119
        '
        'lblNotReliable
        '
        Me.lblNotReliable.BackColor = System.Drawing.Color.Transparent
        Me.lblNotReliable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNotReliable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotReliable.ForeColor = System.Drawing.Color.Red
        Me.lblNotReliable.Location = New System.Drawing.Point(0, 0)
        Me.lblNotReliable.Name = "lblNotReliable"
        Me.lblNotReliable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNotReliable.Size = New System.Drawing.Size(672, 16)
        Me.lblNotReliable.TabIndex = 167
        Me.lblNotReliable.Tag = "Values are not reliable with the selected conditions. Please contact technical o" & _
            "ffice"
        Me.lblNotReliable.Text = "Values are not reliable with the selected conditions. Please contact technical o" & _
            "ffice"
        Me.lblNotReliable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblNotReliable.Visible = False
        '
        'pnlRightCondensersBrine
        '
        Me.pnlRightCondensersBrine.Controls.Add(Me.TextBox8)
        Me.pnlRightCondensersBrine.Controls.Add(Me.Label25)
        Me.pnlRightCondensersBrine.Controls.Add(Me.GroupBox4)
        Me.pnlRightCondensersBrine.Controls.Add(Me.chkMoreUnit)
        Me.pnlRightCondensersBrine.Location = New System.Drawing.Point(677, 128)
        Me.pnlRightCondensersBrine.Name = "pnlRightCondensersBrine"
        Me.pnlRightCondensersBrine.Size = New System.Drawing.Size(123, 115)
        Me.pnlRightCondensersBrine.TabIndex = 117
        '
        'TextBox8
        '
        Me.TextBox8.Enabled = False
        Me.TextBox8.Location = New System.Drawing.Point(60, 87)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(24, 20)
        Me.TextBox8.TabIndex = 117
        Me.TextBox8.Text = "1"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(87, 90)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(15, 17)
        Me.Label25.TabIndex = 116
        Me.Label25.Text = "x"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(105, 66)
        Me.GroupBox4.TabIndex = 109
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "Order by"
        Me.GroupBox4.Text = "Order by"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(8, 44)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton3.TabIndex = 61
        Me.RadioButton3.Tag = "SERIE"
        Me.RadioButton3.Text = "SERIE"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton2.TabIndex = 60
        Me.RadioButton2.Text = "FAN Ø"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(8, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton1.TabIndex = 59
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "PRICE"
        Me.RadioButton1.Text = "PRICE"
        '
        'chkMoreUnit
        '
        Me.chkMoreUnit.AutoSize = True
        Me.chkMoreUnit.Location = New System.Drawing.Point(3, 72)
        Me.chkMoreUnit.Name = "chkMoreUnit"
        Me.chkMoreUnit.Size = New System.Drawing.Size(72, 17)
        Me.chkMoreUnit.TabIndex = 116
        Me.chkMoreUnit.Tag = "More Unit"
        Me.chkMoreUnit.Text = "More Unit"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(20, 35)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(96, 4)
        Me.ListBox2.TabIndex = 86
        Me.ListBox2.Visible = False
        '
        'lblApproximated
        '
        Me.lblApproximated.BackColor = System.Drawing.Color.Transparent
        Me.lblApproximated.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblApproximated.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproximated.ForeColor = System.Drawing.Color.Black
        Me.lblApproximated.Location = New System.Drawing.Point(19, 515)
        Me.lblApproximated.Name = "lblApproximated"
        Me.lblApproximated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblApproximated.Size = New System.Drawing.Size(560, 16)
        Me.lblApproximated.TabIndex = 112
        Me.lblApproximated.Tag = "Note: Selection is approximated, Pls. check capacity with ReCalc option"
        Me.lblApproximated.Text = "Note: Selection is approximated, Pls. check capacity with ReCalc option"
        Me.lblApproximated.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblApproximated.Visible = False
        '
        'lblSelectedUnit
        '
        Me.lblSelectedUnit.AutoSize = True
        Me.lblSelectedUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectedUnit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedUnit.ForeColor = System.Drawing.SystemColors.ControlText
      
    End Sub

#End Region

End Class
