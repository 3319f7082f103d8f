Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.txtDimTFinal.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTFinal.TabIndex = 9
        Me.txtDimHStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimHStart.Location = New System.Drawing.Point(308, 253)
        Me.txtDimHStart.Name = "txtDimHStart"
        Me.txtDimHStart.Size = New System.Drawing.Size(64, 21)
        Me.txtDimHStart.TabIndex = 8
        Me.txtDimTStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTStart.Location = New System.Drawing.Point(308, 229)
        Me.txtDimTStart.Name = "txtDimTStart"
        Me.txtDimTStart.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTStart.TabIndex = 7
        Me.txtDimWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimWeight.Location = New System.Drawing.Point(308, 188)
        Me.txtDimWeight.Name = "txtDimWeight"
        Me.txtDimWeight.Size = New System.Drawing.Size(64, 21)
        Me.txtDimWeight.TabIndex = 6
        Me.picDimTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDimTest.Image = CType(resources.GetObject("picDimTest.Image"), System.Drawing.Image)
        Me.picDimTest.Location = New System.Drawing.Point(159, 437)
        Me.picDimTest.Name = "picDimTest"
        Me.picDimTest.Size = New System.Drawing.Size(65, 55)
        Me.picDimTest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDimTest.TabIndex = 164
        Me.picDimTest.TabStop = False
        Me.picDimTest.Tag = "Test"
        Me.ToolTip1.SetToolTip(Me.picDimTest, "Test")
        Me.lblDimHeatRespiration.AutoSize = True
        Me.lblDimHeatRespiration.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHeatRespiration.Location = New System.Drawing.Point(110, 166)
        Me.lblDimHeatRespiration.Name = "lblDimHeatRespiration"
        Me.lblDimHeatRespiration.Size = New System.Drawing.Size(132, 13)
        Me.lblDimHeatRespiration.TabIndex = 163
        Me.lblDimHeatRespiration.Tag = "Heat respiration (°C):"
        Me.lblDimHeatRespiration.Text = "Heat respiration (°C):"
        Me.lblDimSpecificHeatDown.AutoSize = True
        Me.lblDimSpecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatDown.Location = New System.Drawing.Point(110, 140)
        Me.lblDimSpecificHeatDown.Name = "lblDimSpecificHeatDown"
        Me.lblDimSpecificHeatDown.Size = New System.Drawing.Size(176, 13)
        Me.lblDimSpecificHeatDown.TabIndex = 162
        Me.lblDimSpecificHeatDown.Tag = "Specific heat down (kJ/kg K):"
        Me.lblDimSpecificHeatDown.Text = "Specific heat down (kJ/kg K):"
        Me.lblDimSpecificHeatEqual.AutoSize = True
        Me.lblDimSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatEqual.Location = New System.Drawing.Point(110, 114)
        Me.lblDimSpecificHeatEqual.Name = "lblDimSpecificHeatEqual"
        Me.lblDimSpecificHeatEqual.Size = New System.Drawing.Size(158, 13)
        Me.lblDimSpecificHeatEqual.TabIndex = 161
        Me.lblDimSpecificHeatEqual.Tag = "Freezing enthalpy (kJ/kg):"
        Me.lblDimSpecificHeatEqual.Text = "Freezing enthalpy (kJ/kg):"
        Me.lblDimSpecificHeatUp.AutoSize = True
        Me.lblDimSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatUp.Location = New System.Drawing.Point(110, 88)
        Me.lblDimSpecificHeatUp.Name = "lblDimSpecificHeatUp"
        Me.lblDimSpecificHeatUp.Size = New System.Drawing.Size(160, 13)
        Me.lblDimSpecificHeatUp.TabIndex = 160
        Me.lblDimSpecificHeatUp.Tag = "Specific heat up (kJ/kg K):"
        Me.lblDimSpecificHeatUp.Text = "Specific heat up (kJ/kg K):"
        Me.lblDimTFreeze.AutoSize = True
        Me.lblDimTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTFreeze.Location = New System.Drawing.Point(110, 62)
        Me.lblDimTFreeze.Name = "lblDimTFreeze"
        Me.lblDimTFreeze.Size = New System.Drawing.Size(116, 13)
        Me.lblDimTFreeze.TabIndex = 159
        Me.lblDimTFreeze.Tag = "Freeze temp. (°C):"
        Me.lblDimTFreeze.Text = "Freeze temp. (°C):"
        Me.cmbMaterials.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaterials.FormattingEnabled = True
        Me.cmbMaterials.Location = New System.Drawing.Point(550, 247)
        Me.cmbMaterials.Name = "cmbMaterials"
        Me.cmbMaterials.Size = New System.Drawing.Size(155, 21)
        Me.cmbMaterials.TabIndex = 16
        Me.lblDimMaterial.AutoSize = True
        Me.lblDimMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimMaterial.Location = New System.Drawing.Point(397, 251)
        Me.lblDimMaterial.Name = "lblDimMaterial"
        Me.lblDimMaterial.Size = New System.Drawing.Size(52, 13)
        Me.lblDimMaterial.TabIndex = 152
        Me.lblDimMaterial.Tag = "Material"
        Me.lblDimMaterial.Text = "Material"
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(616, 97)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 151
        Me.PictureBox4.TabStop = False
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 96)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 150
        Me.PictureBox1.TabStop = False
        Me.cmbDimProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimProduct.FormattingEnabled = True
        Me.cmbDimProduct.Location = New System.Drawing.Point(196, 32)
        Me.cmbDimProduct.Name = "cmbDimProduct"
        Me.cmbDimProduct.Size = New System.Drawing.Size(176, 21)
        Me.cmbDimProduct.TabIndex = 0
        Me.lblDimTExt.AutoSize = True
        Me.lblDimTExt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTExt.Location = New System.Drawing.Point(382, 413)
        Me.lblDimTExt.Name = "lblDimTExt"
        Me.lblDimTExt.Size = New System.Drawing.Size(125, 13)
        Me.lblDimTExt.TabIndex = 149
        Me.lblDimTExt.Tag = "External temp. (°C):"
        Me.lblDimTExt.Text = "External temp. (°C):"
        Me.lblDimCovenant.AutoSize = True
        Me.lblDimCovenant.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimCovenant.Location = New System.Drawing.Point(96, 412)
        Me.lblDimCovenant.Name = "lblDimCovenant"
        Me.lblDimCovenant.Size = New System.Drawing.Size(122, 13)
        Me.lblDimCovenant.TabIndex = 147
        Me.lblDimCovenant.Tag = "Covenant (W/m²K):"
        Me.lblDimCovenant.Text = "Covenant (W/m²K):"
        Me.lblDimSpacePeople.AutoSize = True
        Me.lblDimSpacePeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpacePeople.Location = New System.Drawing.Point(382, 389)
        Me.lblDimSpacePeople.Name = "lblDimSpacePeople"
        Me.lblDimSpacePeople.Size = New System.Drawing.Size(141, 13)
        Me.lblDimSpacePeople.TabIndex = 145
        Me.lblDimSpacePeople.Tag = "Space for person (m²):"
        Me.lblDimSpacePeople.Text = "Space for person (m²):"
        Me.lblDimLighting.AutoSize = True
        Me.lblDimLighting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimLighting.Location = New System.Drawing.Point(382, 365)
        Me.lblDimLighting.Name = "lblDimLighting"
        Me.lblDimLighting.Size = New System.Drawing.Size(103, 13)
        Me.lblDimLighting.TabIndex = 143
        Me.lblDimLighting.Tag = "Lighting (W/m²):"
        Me.lblDimLighting.Text = "Lighting (W/m²):"
        Me.lblDimOtherData.AutoSize = True
        Me.lblDimOtherData.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimOtherData.Location = New System.Drawing.Point(96, 341)
        Me.lblDimOtherData.Name = "lblDimOtherData"
        Me.lblDimOtherData.Size = New System.Drawing.Size(86, 16)
        Me.lblDimOtherData.TabIndex = 142
        Me.lblDimOtherData.Tag = "Other data"
        Me.lblDimOtherData.Text = "Other data"
        Me.lblDimPeople.AutoSize = True
        Me.lblDimPeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimPeople.Location = New System.Drawing.Point(96, 388)
        Me.lblDimPeople.Name = "lblDimPeople"
        Me.lblDimPeople.Size = New System.Drawing.Size(50, 13)
        Me.lblDimPeople.TabIndex = 139
        Me.lblDimPeople.Tag = "People:"
        Me.lblDimPeople.Text = "People:"
        Me.lblDimTimeCooling.AutoSize = True
        Me.lblDimTimeCooling.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTimeCooling.Location = New System.Drawing.Point(96, 364)
        Me.lblDimTimeCooling.Name = "lblDimTimeCooling"
        Me.lblDimTimeCooling.Size = New System.Drawing.Size(105, 13)
        Me.lblDimTimeCooling.TabIndex = 138
        Me.lblDimTimeCooling.Tag = "Time cooling (h):"
        Me.lblDimTimeCooling.Text = "Time cooling (h):"
        Me.lblDimIsolationDispersion.AutoSize = True
        Me.lblDimIsolationDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolationDispersion.Location = New System.Drawing.Point(397, 278)
        Me.lblDimIsolationDispersion.Name = "lblDimIsolationDispersion"
        Me.lblDimIsolationDispersion.Size = New System.Drawing.Size(121, 13)
        Me.lblDimIsolationDispersion.TabIndex = 136
        Me.lblDimIsolationDispersion.Tag = "Dispersion (W/mK):"
        Me.lblDimIsolationDispersion.Text = "Dispersion (W/mK):"
        Me.lblDimIsolation.AutoSize = True
        Me.lblDimIsolation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolation.Location = New System.Drawing.Point(382, 198)
        Me.lblDimIsolation.Name = "lblDimIsolation"
        Me.lblDimIsolation.Size = New System.Drawing.Size(56, 13)
        Me.lblDimIsolation.TabIndex = 135
        Me.lblDimIsolation.Tag = "Isolation"
        Me.lblDimIsolation.Text = "Isolation"
        Me.lblDimIsolationThickness.AutoSize = True
        Me.lblDimIsolationThickness.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolationThickness.Location = New System.Drawing.Point(397, 224)
        Me.lblDimIsolationThickness.Name = "lblDimIsolationThickness"
        Me.lblDimIsolationThickness.Size = New System.Drawing.Size(104, 13)
        Me.lblDimIsolationThickness.TabIndex = 133
        Me.lblDimIsolationThickness.Tag = "Thickness (mm):"
        Me.lblDimIsolationThickness.Text = "Thickness (mm):"
        Me.lblDimHeight.AutoSize = True
        Me.lblDimHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHeight.Location = New System.Drawing.Point(397, 165)
        Me.lblDimHeight.Name = "lblDimHeight"
        Me.lblDimHeight.Size = New System.Drawing.Size(73, 13)
        Me.lblDimHeight.TabIndex = 131
        Me.lblDimHeight.Tag = "Height (m):"
        Me.lblDimHeight.Text = "Height (m):"
        Me.lblDimWidth.AutoSize = True
        Me.lblDimWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimWidth.Location = New System.Drawing.Point(397, 132)
        Me.lblDimWidth.Name = "lblDimWidth"
        Me.lblDimWidth.Size = New System.Drawing.Size(69, 13)
        Me.lblDimWidth.TabIndex = 129
        Me.lblDimWidth.Tag = "Width (m):"
        Me.lblDimWidth.Text = "Width (m):"
        Me.lblDimRoomDim.AutoSize = True
        Me.lblDimRoomDim.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimRoomDim.Location = New System.Drawing.Point(382, 75)
        Me.lblDimRoomDim.Name = "lblDimRoomDim"
        Me.lblDimRoomDim.Size = New System.Drawing.Size(72, 13)
        Me.lblDimRoomDim.TabIndex = 128
        Me.lblDimRoomDim.Tag = "Dimensions"
        Me.lblDimRoomDim.Text = "Dimensions"
        Me.lblDimLength.AutoSize = True
        Me.lblDimLength.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimLength.Location = New System.Drawing.Point(397, 99)
        Me.lblDimLength.Name = "lblDimLength"
        Me.lblDimLength.Size = New System.Drawing.Size(75, 13)
        Me.lblDimLength.TabIndex = 126
        Me.lblDimLength.Tag = "Length (m):"
        Me.lblDimLength.Text = "Length (m):"
        Me.lblDimRoomData.AutoSize = True
        Me.lblDimRoomData.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimRoomData.Location = New System.Drawing.Point(378, 9)
        Me.lblDimRoomData.Name = "lblDimRoomData"
        Me.lblDimRoomData.Size = New System.Drawing.Size(87, 16)
        Me.lblDimRoomData.TabIndex = 125
        Me.lblDimRoomData.Tag = "Room data"
        Me.lblDimRoomData.Text = "Room data"
        Me.lbDimRoomT.AutoSize = True
        Me.lbDimRoomT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDimRoomT.Location = New System.Drawing.Point(382, 36)
        Me.lbDimRoomT.Name = "lbDimRoomT"
        Me.lbDimRoomT.Size = New System.Drawing.Size(115, 13)
        Me.lbDimRoomT.TabIndex = 121
        Me.lbDimRoomT.Tag = "Temperature (°C):"
        Me.lbDimRoomT.Text = "Temperature (°C):"
        Me.lblDimHFinal.AutoSize = True
        Me.lblDimHFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHFinal.Location = New System.Drawing.Point(110, 322)
        Me.lblDimHFinal.Name = "lblDimHFinal"
        Me.lblDimHFinal.Size = New System.Drawing.Size(88, 13)
        Me.lblDimHFinal.TabIndex = 119
        Me.lblDimHFinal.Tag = "Humidity (%):"
        Me.lblDimHFinal.Text = "Humidity (%):"
        Me.lblDimFinalConditions.AutoSize = True
        Me.lblDimFinalConditions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimFinalConditions.Location = New System.Drawing.Point(96, 277)
        Me.lblDimFinalConditions.Name = "lblDimFinalConditions"
        Me.lblDimFinalConditions.Size = New System.Drawing.Size(94, 13)
        Me.lblDimFinalConditions.TabIndex = 118
        Me.lblDimFinalConditions.Tag = "Final conditions"
        Me.lblDimFinalConditions.Text = "Final conditions"
        Me.lblDimTFinal.AutoSize = True
        Me.lblDimTFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTFinal.Location = New System.Drawing.Point(110, 297)
        Me.lblDimTFinal.Name = "lblDimTFinal"
        Me.lblDimTFinal.Size = New System.Drawing.Size(115, 13)
        Me.lblDimTFinal.TabIndex = 116
        Me.lblDimTFinal.Tag = "Temperature (°C):"
        Me.lblDimTFinal.Text = "Temperature (°C):"
        Me.lblDimHStart.AutoSize = True
        Me.lblDimHStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHStart.Location = New System.Drawing.Point(110, 257)
        Me.lblDimHStart.Name = "lblDimHStart"
        Me.lblDimHStart.Size = New System.Drawing.Size(88, 13)
        Me.lblDimHStart.TabIndex = 114
        Me.lblDimHStart.Tag = "Humidity (%):"
        Me.lblDimHStart.Text = "Humidity (%):"
        Me.lblDimStartConditions.AutoSize = True
        Me.lblDimStartConditions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimStartConditions.Location = New System.Drawing.Point(96, 212)
        Me.lblDimStartConditions.Name = "lblDimStartConditions"
        Me.lblDimStartConditions.Size = New System.Drawing.Size(95, 13)
        Me.lblDimStartConditions.TabIndex = 113
        Me.lblDimStartConditions.Tag = "Start conditions"
        Me.lblDimStartConditions.Text = "Start conditions"
        Me.lblDimTStart.AutoSize = True
        Me.lblDimTStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTStart.Location = New System.Drawing.Point(110, 233)
        Me.lblDimTStart.Name = "lblDimTStart"
        Me.lblDimTStart.Size = New System.Drawing.Size(115, 13)
        Me.lblDimTStart.TabIndex = 111
        Me.lblDimTStart.Tag = "Temperature (°C):"
        Me.lblDimTStart.Text = "Temperature (°C):"
        Me.picDimGo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDimGo.Image = CType(resources.GetObject("picDimGo.Image"), System.Drawing.Image)
        Me.picDimGo.Location = New System.Drawing.Point(484, 437)
        Me.picDimGo.Name = "picDimGo"
        Me.picDimGo.Size = New System.Drawing.Size(65, 55)
        Me.picDimGo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDimGo.TabIndex = 108
        Me.picDimGo.TabStop = False
        Me.picDimGo.Tag = "Start"
        Me.ToolTip1.SetToolTip(Me.picDimGo, "Start")
        Me.lblDimProductData.AutoSize = True
        Me.lblDimProductData.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimProductData.Location = New System.Drawing.Point(96, 9)
        Me.lblDimProductData.Name = "lblDimProductData"
        Me.lblDimProductData.Size = New System.Drawing.Size(100, 16)
        Me.lblDimProductData.TabIndex = 11
        Me.lblDimProductData.Tag = "Product data"
        Me.lblDimProductData.Text = "Product data"
        Me.lblDimWeight.AutoSize = True
        Me.lblDimWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimWeight.Location = New System.Drawing.Point(96, 192)
        Me.lblDimWeight.Name = "lblDimWeight"
        Me.lblDimWeight.Size = New System.Drawing.Size(79, 13)
        Me.lblDimWeight.TabIndex = 2
        Me.lblDimWeight.Tag = "Weight (kg):"
        Me.lblDimWeight.Text = "Weight (kg):"
        Me.lblDimProduct.AutoSize = True
        Me.lblDimProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimProduct.Location = New System.Drawing.Point(96, 35)
        Me.lblDimProduct.Name = "lblDimProduct"
        Me.lblDimProduct.Size = New System.Drawing.Size(55, 13)
        Me.lblDimProduct.TabIndex = 1
        Me.lblDimProduct.Tag = "Product:"
        Me.lblDimProduct.Text = "Product:"
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.grpTypeCoolersDry)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblList)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.pnlBottomCondensersBrine)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.pnlBottomCoolersDry)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.chkObsolete)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.chkNoObsolete)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.imgSearch)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblFanDescription)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblFanDetails)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbAuxSelectedFan)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblFanCode)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbAuxSelectedUnitDove)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbAuxSelectedUnitId)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbAuxSelectedUnit)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblHomeUnit)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbConfCondersersBrine)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblConfCondersersBrine)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmbSelectedUnit)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblNotReliable)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.pnlRightCondensersBrine)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.ListBox2)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblApproximated)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblSelectedUnit)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.picGo)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.picPrint)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Label26)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox7)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox6)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox5)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox4)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox3)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox2)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.TextBox1)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.txtRange)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.cmdStandardCondtion)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Frame2)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Frame1)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Text1)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Label10)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Label9)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Label2)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.Label1)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.gridCondersersDry)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.gridUnitBrine)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.grpREcalc)
        Me.pnlAllUnitTypesPanel.Controls.Add(Me.lblHelpdesk)
        Me.pnlAllUnitTypesPanel.Location = New System.Drawing.Point(8, 50)
        Me.pnlAllUnitTypesPanel.Name = "pnlAllUnitTypesPanel"
        Me.pnlAllUnitTypesPanel.Size = New System.Drawing.Size(823, 542)
        Me.pnlAllUnitTypesPanel.TabIndex = 14
        Me.pnlAllUnitTypesPanel.Visible = False
        Me.grpTypeCoolersDry.Controls.Add(Me.chkCentrifugal)
        Me.grpTypeCoolersDry.Controls.Add(Me.chkFast)
        Me.grpTypeCoolersDry.Controls.Add(Me.chkFruit)
        Me.grpTypeCoolersDry.Controls.Add(Me.chkSingle)
        Me.grpTypeCoolersDry.Controls.Add(Me.chkDouble)
        Me.grpTypeCoolersDry.Controls.Add(Me.chkCubic)
        Me.grpTypeCoolersDry.Location = New System.Drawing.Point(682, 128)
        Me.grpTypeCoolersDry.Name = "grpTypeCoolersDry"
        Me.grpTypeCoolersDry.Size = New System.Drawing.Size(113, 128)
        Me.grpTypeCoolersDry.TabIndex = 99
        Me.grpTypeCoolersDry.TabStop = False
        Me.grpTypeCoolersDry.Tag = "TYPE"
        Me.grpTypeCoolersDry.Text = "TYPE"
        Me.chkCentrifugal.AutoSize = True
        Me.chkCentrifugal.Checked = True
        Me.chkCentrifugal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCentrifugal.Location = New System.Drawing.Point(6, 104)
        Me.chkCentrifugal.Name = "chkCentrifugal"
        Me.chkCentrifugal.Size = New System.Drawing.Size(101, 17)
        Me.chkCentrifugal.TabIndex = 3
        Me.chkCentrifugal.Tag = "CENTRIFUGAL"
        Me.chkCentrifugal.Text = "CENTRIFUGAL"
        Me.chkFast.AutoSize = True
        Me.chkFast.Checked = True
        Me.chkFast.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFast.Location = New System.Drawing.Point(7, 86)
        Me.chkFast.Name = "chkFast"
        Me.chkFast.Size = New System.Drawing.Size(53, 17)
        Me.chkFast.TabIndex = 2
        Me.chkFast.Tag = "FAST"
        Me.chkFast.Text = "FAST"
        Me.chkFruit.AutoSize = True
        Me.chkFruit.Checked = True
        Me.chkFruit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFruit.Location = New System.Drawing.Point(7, 32)
        Me.chkFruit.Name = "chkFruit"
        Me.chkFruit.Size = New System.Drawing.Size(58, 17)
        Me.chkFruit.TabIndex = 3
        Me.chkFruit.Tag = "FRUIT"
        Me.chkFruit.Text = "FRUIT"
        Me.chkSingle.AutoSize = True
        Me.chkSingle.Checked = True
        Me.chkSingle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSingle.Location = New System.Drawing.Point(7, 68)
        Me.chkSingle.Name = "chkSingle"
        Me.chkSingle.Size = New System.Drawing.Size(65, 17)
        Me.chkSingle.TabIndex = 2
        Me.chkSingle.Tag = "SINGLE"
        Me.chkSingle.Text = "SINGLE"
        Me.chkDouble.AutoSize = True
        Me.chkDouble.Checked = True
        Me.chkDouble.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDouble.Location = New System.Drawing.Point(7, 50)
        Me.chkDouble.Name = "chkDouble"
        Me.chkDouble.Size = New System.Drawing.Size(70, 17)
        Me.chkDouble.TabIndex = 1
        Me.chkDouble.Tag = "DOUBLE"
        Me.chkDouble.Text = "DOUBLE"
        Me.chkCubic.AutoSize = True
        Me.chkCubic.Checked = True
        Me.chkCubic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCubic.Location = New System.Drawing.Point(7, 14)
        Me.chkCubic.Name = "chkCubic"
        Me.chkCubic.Size = New System.Drawing.Size(58, 17)
        Me.chkCubic.TabIndex = 0
        Me.chkCubic.Tag = "CUBIC"
        Me.chkCubic.Text = "CUBIC"
        Me.lblList.BackColor = System.Drawing.Color.Transparent
        Me.lblList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblList.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblList.Location = New System.Drawing.Point(599, 521)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(69, 16)
        Me.lblList.TabIndex = 187
        Me.lblList.Tag = "List"
        Me.lblList.Text = "List"
        Me.lblList.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblList.Visible = False
        Me.pnlBottomCondensersBrine.Controls.Add(Me.grpRows)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.grpNoise)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.grpFans)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.grpModules)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.GroupBox2)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.GroupBox3)
        Me.pnlBottomCondensersBrine.Controls.Add(Me.GroupBox1)
        Me.pnlBottomCondensersBrine.Location = New System.Drawing.Point(7, 309)
        Me.pnlBottomCondensersBrine.Name = "pnlBottomCondensersBrine"
        Me.pnlBottomCondensersBrine.Size = New System.Drawing.Size(665, 205)
        Me.pnlBottomCondensersBrine.TabIndex = 112
        Me.grpRows.Controls.Add(Me.cmbRows)
        Me.grpRows.Location = New System.Drawing.Point(598, 1)
        Me.grpRows.Name = "grpRows"
        Me.grpRows.Size = New System.Drawing.Size(50, 40)
        Me.grpRows.TabIndex = 113
        Me.grpRows.TabStop = False
        Me.grpRows.Tag = "Rows"
        Me.grpRows.Text = "Rows"
        Me.cmbRows.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRows.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRows.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRows.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRows.Items.AddRange(New Object() {"1", "2"})
        Me.cmbRows.Location = New System.Drawing.Point(5, 14)
        Me.cmbRows.Name = "cmbRows"
        Me.cmbRows.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRows.Size = New System.Drawing.Size(41, 21)
        Me.cmbRows.TabIndex = 62
        Me.grpNoise.Controls.Add(Me.cmbNoiseReflectionSurfaces)
        Me.grpNoise.Controls.Add(Me.txtNoiseM)
        Me.grpNoise.Controls.Add(Me.lblNoiseMax)
        Me.grpNoise.Controls.Add(Me.Text6)
        Me.grpNoise.Controls.Add(Me.lblNoiseDbA)
        Me.grpNoise.Controls.Add(Me.lblNoiseM)
        Me.grpNoise.Location = New System.Drawing.Point(392, 1)
        Me.grpNoise.Name = "grpNoise"
        Me.grpNoise.Size = New System.Drawing.Size(200, 40)
        Me.grpNoise.TabIndex = 112
        Me.grpNoise.TabStop = False
        Me.grpNoise.Tag = "Noise"
        Me.grpNoise.Text = "Noise"
        Me.cmbNoiseReflectionSurfaces.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNoiseReflectionSurfaces.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNoiseReflectionSurfaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoiseReflectionSurfaces.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNoiseReflectionSurfaces.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbNoiseReflectionSurfaces.Location = New System.Drawing.Point(145, 14)
        Me.cmbNoiseReflectionSurfaces.Name = "cmbNoiseReflectionSurfaces"
        Me.cmbNoiseReflectionSurfaces.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNoiseReflectionSurfaces.Size = New System.Drawing.Size(51, 21)
        Me.cmbNoiseReflectionSurfaces.TabIndex = 62
        Me.txtNoiseM.AcceptsReturn = True
        Me.txtNoiseM.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoiseM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoiseM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoiseM.Location = New System.Drawing.Point(105, 14)
        Me.txtNoiseM.MaxLength = 0
        Me.txtNoiseM.Name = "txtNoiseM"
        Me.txtNoiseM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoiseM.Size = New System.Drawing.Size(26, 20)
        Me.txtNoiseM.TabIndex = 57
        Me.txtNoiseM.Text = "10"
        Me.lblNoiseMax.AutoSize = True
        Me.lblNoiseMax.Location = New System.Drawing.Point(4, 17)
        Me.lblNoiseMax.Name = "lblNoiseMax"
        Me.lblNoiseMax.Size = New System.Drawing.Size(27, 13)
        Me.lblNoiseMax.TabIndex = 0
        Me.lblNoiseMax.Tag = "Max"
        Me.lblNoiseMax.Text = "Max"
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(33, 14)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(41, 20)
        Me.Text6.TabIndex = 55
        Me.Text6.Text = "Text6"
        Me.lblNoiseDbA.AutoSize = True
        Me.lblNoiseDbA.Location = New System.Drawing.Point(73, 18)
        Me.lblNoiseDbA.Name = "lblNoiseDbA"
        Me.lblNoiseDbA.Size = New System.Drawing.Size(33, 13)
        Me.lblNoiseDbA.TabIndex = 56
        Me.lblNoiseDbA.Tag = ""
        Me.lblNoiseDbA.Text = "dB(A)"
        Me.lblNoiseM.AutoSize = True
        Me.lblNoiseM.Location = New System.Drawing.Point(129, 18)
        Me.lblNoiseM.Name = "lblNoiseM"
        Me.lblNoiseM.Size = New System.Drawing.Size(15, 13)
        Me.lblNoiseM.TabIndex = 58
        Me.lblNoiseM.Tag = ""
        Me.lblNoiseM.Text = "m"
        Me.grpFans.Controls.Add(Me.chkNonStandardFans)
        Me.grpFans.Controls.Add(Me.Label3)
        Me.grpFans.Controls.Add(Me.cmbFansPrementeAspirante)
        Me.grpFans.Controls.Add(Me.cmbFansSupplier)
        Me.grpFans.Controls.Add(Me.cmbFansERP)
        Me.grpFans.Controls.Add(Me.cmbFansType)
        Me.grpFans.Controls.Add(Me.cmbDryCondenser_Supply)
        Me.grpFans.Controls.Add(Me.chkCondenserBrineNoFans)
        Me.grpFans.Controls.Add(Me.lblDryConsenser_Supply)
        Me.grpFans.Location = New System.Drawing.Point(392, 47)
        Me.grpFans.Name = "grpFans"
        Me.grpFans.Size = New System.Drawing.Size(257, 56)
        Me.grpFans.TabIndex = 111
        Me.grpFans.TabStop = False
        Me.grpFans.Tag = "Fans"
        Me.grpFans.Text = "Fans"
        Me.chkNonStandardFans.AutoSize = True
        Me.chkNonStandardFans.Location = New System.Drawing.Point(234, 14)
        Me.chkNonStandardFans.Name = "chkNonStandardFans"
        Me.chkNonStandardFans.Size = New System.Drawing.Size(15, 14)
        Me.chkNonStandardFans.TabIndex = 63
        Me.chkNonStandardFans.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(127, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(35, 14)
        Me.Label3.TabIndex = 62
        Me.Label3.Tag = "Ph/Hz"
        Me.Label3.Text = "Ph/Hz"
        Me.cmbFansPrementeAspirante.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFansPrementeAspirante.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFansPrementeAspirante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFansPrementeAspirante.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFansPrementeAspirante.Items.AddRange(New Object() {"", "A", "P"})
        Me.cmbFansPrementeAspirante.Location = New System.Drawing.Point(4, 11)
        Me.cmbFansPrementeAspirante.Name = "cmbFansPrementeAspirante"
        Me.cmbFansPrementeAspirante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFansPrementeAspirante.Size = New System.Drawing.Size(39, 21)
        Me.cmbFansPrementeAspirante.TabIndex = 61
        Me.cmbFansSupplier.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFansSupplier.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFansSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFansSupplier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFansSupplier.Location = New System.Drawing.Point(45, 11)
        Me.cmbFansSupplier.Name = "cmbFansSupplier"
        Me.cmbFansSupplier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFansSupplier.Size = New System.Drawing.Size(39, 21)
        Me.cmbFansSupplier.TabIndex = 61
        Me.cmbFansERP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFansERP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFansERP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFansERP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFansERP.Items.AddRange(New Object() {"", "No ERP", "ERP 2013", "ERP 2015", "ERP 2020"})
        Me.cmbFansERP.Location = New System.Drawing.Point(130, 11)
        Me.cmbFansERP.Name = "cmbFansERP"
        Me.cmbFansERP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFansERP.Size = New System.Drawing.Size(100, 21)
        Me.cmbFansERP.TabIndex = 60
        Me.cmbFansType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFansType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFansType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFansType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFansType.Items.AddRange(New Object() {"AC", "EC"})
        Me.cmbFansType.Location = New System.Drawing.Point(86, 11)
        Me.cmbFansType.Name = "cmbFansType"
        Me.cmbFansType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFansType.Size = New System.Drawing.Size(41, 21)
        Me.cmbFansType.TabIndex = 59
        Me.cmbDryCondenser_Supply.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDryCondenser_Supply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDryCondenser_Supply.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDryCondenser_Supply.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDryCondenser_Supply.Items.AddRange(New Object() {"230/1/50", "230/1/60", "230/3/60", "400/3/50", "400/3/60", "460/3/60"})
        Me.cmbDryCondenser_Supply.Location = New System.Drawing.Point(44, 32)
        Me.cmbDryCondenser_Supply.Name = "cmbDryCondenser_Supply"
        Me.cmbDryCondenser_Supply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDryCondenser_Supply.Size = New System.Drawing.Size(83, 21)
        Me.cmbDryCondenser_Supply.TabIndex = 58
        Me.chkCondenserBrineNoFans.AutoSize = True
        Me.chkCondenserBrineNoFans.Location = New System.Drawing.Point(180, 36)
        Me.chkCondenserBrineNoFans.Name = "chkCondenserBrineNoFans"
        Me.chkCondenserBrineNoFans.Size = New System.Drawing.Size(73, 17)
        Me.chkCondenserBrineNoFans.TabIndex = 6
        Me.chkCondenserBrineNoFans.Text = "NO FANS"
        Me.lblDryConsenser_Supply.BackColor = System.Drawing.Color.Transparent
        Me.lblDryConsenser_Supply.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDryConsenser_Supply.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDryConsenser_Supply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDryConsenser_Supply.Location = New System.Drawing.Point(1, 36)
        Me.lblDryConsenser_Supply.Name = "lblDryConsenser_Supply"
        Me.lblDryConsenser_Supply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDryConsenser_Supply.Size = New System.Drawing.Size(48, 17)
        Me.lblDryConsenser_Supply.TabIndex = 59
        Me.lblDryConsenser_Supply.Tag = "Supply"
        Me.lblDryConsenser_Supply.Text = "Supply"
        Me.grpModules.Controls.Add(Me.chkK)
        Me.grpModules.Controls.Add(Me.chkV)
        Me.grpModules.Controls.Add(Me.chkB)
        Me.grpModules.Controls.Add(Me.chkL)
        Me.grpModules.Controls.Add(Me.chkG)
        Me.grpModules.Controls.Add(Me.chkH)
        Me.grpModules.Controls.Add(Me.chkI)
        Me.grpModules.Controls.Add(Me.chkJ)
        Me.grpModules.Controls.Add(Me.chkA)
        Me.grpModules.Controls.Add(Me.chkD)
        Me.grpModules.Location = New System.Drawing.Point(13, 1)
        Me.grpModules.Name = "grpModules"
        Me.grpModules.Size = New System.Drawing.Size(373, 40)
        Me.grpModules.TabIndex = 110
        Me.grpModules.TabStop = False
        Me.grpModules.Tag = "Modules"
        Me.grpModules.Text = "Modules"
        Me.chkK.AutoSize = True
        Me.chkK.Checked = True
        Me.chkK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkK.Location = New System.Drawing.Point(123, 16)
        Me.chkK.Name = "chkK"
        Me.chkK.Size = New System.Drawing.Size(33, 17)
        Me.chkK.TabIndex = 15
        Me.chkK.Text = "K"
        Me.chkV.AutoSize = True
        Me.chkV.Checked = True
        Me.chkV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV.Location = New System.Drawing.Point(20, 16)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(33, 17)
        Me.chkV.TabIndex = 14
        Me.chkV.Text = "V"
        Me.chkB.AutoSize = True
        Me.chkB.Checked = True
        Me.chkB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkB.Location = New System.Drawing.Point(329, 16)
        Me.chkB.Name = "chkB"
        Me.chkB.Size = New System.Drawing.Size(33, 17)
        Me.chkB.TabIndex = 13
        Me.chkB.Text = "B"
        Me.chkL.AutoSize = True
        Me.chkL.Checked = True
        Me.chkL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkL.Location = New System.Drawing.Point(286, 16)
        Me.chkL.Name = "chkL"
        Me.chkL.Size = New System.Drawing.Size(32, 17)
        Me.chkL.TabIndex = 12
        Me.chkL.Text = "L"
        Me.chkG.AutoSize = True
        Me.chkG.Checked = True
        Me.chkG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkG.Location = New System.Drawing.Point(256, 16)
        Me.chkG.Name = "chkG"
        Me.chkG.Size = New System.Drawing.Size(34, 17)
        Me.chkG.TabIndex = 11
        Me.chkG.Text = "G"
        Me.chkH.AutoSize = True
        Me.chkH.Checked = True
        Me.chkH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkH.Location = New System.Drawing.Point(226, 16)
        Me.chkH.Name = "chkH"
        Me.chkH.Size = New System.Drawing.Size(34, 17)
        Me.chkH.TabIndex = 10
        Me.chkH.Text = "H"
        Me.chkI.AutoSize = True
        Me.chkI.Checked = True
        Me.chkI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkI.Location = New System.Drawing.Point(196, 16)
        Me.chkI.Name = "chkI"
        Me.chkI.Size = New System.Drawing.Size(29, 17)
        Me.chkI.TabIndex = 9
        Me.chkI.Text = "I"
        Me.chkJ.AutoSize = True
        Me.chkJ.Checked = True
        Me.chkJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJ.Location = New System.Drawing.Point(166, 16)
        Me.chkJ.Name = "chkJ"
        Me.chkJ.Size = New System.Drawing.Size(31, 17)
        Me.chkJ.TabIndex = 8
        Me.chkJ.Text = "J"
        Me.chkA.AutoSize = True
        Me.chkA.Checked = True
        Me.chkA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkA.Location = New System.Drawing.Point(93, 16)
        Me.chkA.Name = "chkA"
        Me.chkA.Size = New System.Drawing.Size(33, 17)
        Me.chkA.TabIndex = 7
        Me.chkA.Text = "A"
        Me.chkD.AutoSize = True
        Me.chkD.Checked = True
        Me.chkD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkD.Location = New System.Drawing.Point(63, 16)
        Me.chkD.Name = "chkD"
        Me.chkD.Size = New System.Drawing.Size(34, 17)
        Me.chkD.TabIndex = 6
        Me.chkD.Text = "D"
        Me.GroupBox2.Controls.Add(Me.chk8PolesConsenderBrine)
        Me.GroupBox2.Controls.Add(Me.chk12PolesConsenderBrine)
        Me.GroupBox2.Controls.Add(Me.chk6PolesConsenderBrine)
        Me.GroupBox2.Controls.Add(Me.chk4PolesConsenderBrine)
        Me.GroupBox2.Location = New System.Drawing.Point(228, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(158, 56)
        Me.GroupBox2.TabIndex = 62
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "Motor Poles"
        Me.GroupBox2.Text = "Motor Poles"
        Me.chk8PolesConsenderBrine.AutoSize = True
        Me.chk8PolesConsenderBrine.Checked = True
        Me.chk8PolesConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk8PolesConsenderBrine.Location = New System.Drawing.Point(87, 16)
        Me.chk8PolesConsenderBrine.Name = "chk8PolesConsenderBrine"
        Me.chk8PolesConsenderBrine.Size = New System.Drawing.Size(60, 17)
        Me.chk8PolesConsenderBrine.TabIndex = 3
        Me.chk8PolesConsenderBrine.Tag = "8 poles"
        Me.chk8PolesConsenderBrine.Text = "8 poles"
        Me.chk12PolesConsenderBrine.AutoSize = True
        Me.chk12PolesConsenderBrine.Checked = True
        Me.chk12PolesConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12PolesConsenderBrine.Location = New System.Drawing.Point(87, 32)
        Me.chk12PolesConsenderBrine.Name = "chk12PolesConsenderBrine"
        Me.chk12PolesConsenderBrine.Size = New System.Drawing.Size(66, 17)
        Me.chk12PolesConsenderBrine.TabIndex = 2
        Me.chk12PolesConsenderBrine.Tag = "12 poles"
        Me.chk12PolesConsenderBrine.Text = "12 poles"
        Me.chk6PolesConsenderBrine.AutoSize = True
        Me.chk6PolesConsenderBrine.Checked = True
        Me.chk6PolesConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk6PolesConsenderBrine.Location = New System.Drawing.Point(9, 32)
        Me.chk6PolesConsenderBrine.Name = "chk6PolesConsenderBrine"
        Me.chk6PolesConsenderBrine.Size = New System.Drawing.Size(60, 17)
        Me.chk6PolesConsenderBrine.TabIndex = 1
        Me.chk6PolesConsenderBrine.Tag = "6 poles"
        Me.chk6PolesConsenderBrine.Text = "6 poles"
        Me.chk4PolesConsenderBrine.AutoSize = True
        Me.chk4PolesConsenderBrine.Checked = True
        Me.chk4PolesConsenderBrine.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub
End Class
