<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DimResult
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DimResult))
        Me.lblInput = New System.Windows.Forms.Label()
        Me.lblDimTExt = New System.Windows.Forms.Label()
        Me.lblDimCovenant = New System.Windows.Forms.Label()
        Me.lblDimSpacePeople = New System.Windows.Forms.Label()
        Me.lblDimLighting = New System.Windows.Forms.Label()
        Me.lblDimPeople = New System.Windows.Forms.Label()
        Me.lblDimTimeCooling = New System.Windows.Forms.Label()
        Me.lblDimIsolation = New System.Windows.Forms.Label()
        Me.lblDimWidth = New System.Windows.Forms.Label()
        Me.lblDimRoomDim = New System.Windows.Forms.Label()
        Me.lbDimRoomT = New System.Windows.Forms.Label()
        Me.lblDimFinalConditions = New System.Windows.Forms.Label()
        Me.lblDimStartConditions = New System.Windows.Forms.Label()
        Me.lblDimWeight = New System.Windows.Forms.Label()
        Me.lblDimProduct = New System.Windows.Forms.Label()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.lblTStart = New System.Windows.Forms.Label()
        Me.lblHStart = New System.Windows.Forms.Label()
        Me.lblTFinal = New System.Windows.Forms.Label()
        Me.lblHFinal = New System.Windows.Forms.Label()
        Me.lblTimeCooling = New System.Windows.Forms.Label()
        Me.lblPeople = New System.Windows.Forms.Label()
        Me.lblCovenant = New System.Windows.Forms.Label()
        Me.lblTExt = New System.Windows.Forms.Label()
        Me.lblSpaceForPerson = New System.Windows.Forms.Label()
        Me.lblLighting = New System.Windows.Forms.Label()
        Me.lblIsolationDispersion = New System.Windows.Forms.Label()
        Me.lblIsolationThickness = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.lblTCell = New System.Windows.Forms.Label()
        Me.lblTotalPower = New System.Windows.Forms.Label()
        Me.lblPeopleLoss = New System.Windows.Forms.Label()
        Me.lblLightLoss = New System.Windows.Forms.Label()
        Me.lblWallsLoss = New System.Windows.Forms.Label()
        Me.lblHeatRespiration = New System.Windows.Forms.Label()
        Me.lblPowerCool = New System.Windows.Forms.Label()
        Me.lblLoadingDensity = New System.Windows.Forms.Label()
        Me.lblEnergyTotal = New System.Windows.Forms.Label()
        Me.lblInternalDim = New System.Windows.Forms.Label()
        Me.lblCellBaseDim = New System.Windows.Forms.Label()
        Me.lblCellVolume = New System.Windows.Forms.Label()
        Me.lblEnergyCoolFromDown = New System.Windows.Forms.Label()
        Me.lblEneryFrost = New System.Windows.Forms.Label()
        Me.lblEnergyCoolFromUp = New System.Windows.Forms.Label()
        Me.lblDeltaT = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.picPrint = New System.Windows.Forms.PictureBox()
        Me.lblSpecificHeatUp = New System.Windows.Forms.Label()
        Me.lblTFreeze = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatUp = New System.Windows.Forms.Label()
        Me.lblDimTFreeze = New System.Windows.Forms.Label()
        Me.lblSpecificHeatDown = New System.Windows.Forms.Label()
        Me.lblSpecificHeatEqual = New System.Windows.Forms.Label()
        Me.lblDimspecificHeatDown = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatEqual = New System.Windows.Forms.Label()
        Me.lblHeatRespirationProduct = New System.Windows.Forms.Label()
        Me.lblDimHeatRespirationProduct = New System.Windows.Forms.Label()
        Me.panDimModify = New System.Windows.Forms.Panel()
        Me.txtInputLeft = New System.Windows.Forms.RichTextBox()
        Me.txtOutputLeft = New System.Windows.Forms.RichTextBox()
        Me.txtOutputRight = New System.Windows.Forms.RichTextBox()
        Me.txtInputRight = New System.Windows.Forms.RichTextBox()
        Me.lblDimIsolationDispersion = New System.Windows.Forms.Label()
        Me.lblDimIsolationThickness = New System.Windows.Forms.Label()
        Me.lblDimHeight = New System.Windows.Forms.Label()
        Me.lblDimLength = New System.Windows.Forms.Label()
        Me.lblDimHFinal = New System.Windows.Forms.Label()
        Me.lblDimTFinal = New System.Windows.Forms.Label()
        Me.lblDimHStart = New System.Windows.Forms.Label()
        Me.lblDimTStart = New System.Windows.Forms.Label()
        Me.DimResultBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.picCancel = New System.Windows.Forms.PictureBox()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDimModify.SuspendLayout()
        CType(Me.DimResultBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInput
        '
        Me.lblInput.AutoSize = True
        Me.lblInput.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput.Location = New System.Drawing.Point(44, -1)
        Me.lblInput.Name = "lblInput"
        Me.lblInput.Size = New System.Drawing.Size(84, 16)
        Me.lblInput.TabIndex = 12
        Me.lblInput.Text = "Input data"
        '
        'lblDimTExt
        '
        Me.lblDimTExt.AutoSize = True
        Me.lblDimTExt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTExt.Location = New System.Drawing.Point(395, 210)
        Me.lblDimTExt.Name = "lblDimTExt"
        Me.lblDimTExt.Size = New System.Drawing.Size(125, 13)
        Me.lblDimTExt.TabIndex = 171
        Me.lblDimTExt.Text = "External temp. (°C):"
        '
        'lblDimCovenant
        '
        Me.lblDimCovenant.AutoSize = True
        Me.lblDimCovenant.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimCovenant.Location = New System.Drawing.Point(395, 49)
        Me.lblDimCovenant.Name = "lblDimCovenant"
        Me.lblDimCovenant.Size = New System.Drawing.Size(123, 13)
        Me.lblDimCovenant.TabIndex = 170
        Me.lblDimCovenant.Text = "Covenant (W/m2K):"
        '
        'lblDimSpacePeople
        '
        Me.lblDimSpacePeople.AutoSize = True
        Me.lblDimSpacePeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpacePeople.Location = New System.Drawing.Point(395, 194)
        Me.lblDimSpacePeople.Name = "lblDimSpacePeople"
        Me.lblDimSpacePeople.Size = New System.Drawing.Size(142, 13)
        Me.lblDimSpacePeople.TabIndex = 169
        Me.lblDimSpacePeople.Text = "Space for person (m2):"
        '
        'lblDimLighting
        '
        Me.lblDimLighting.AutoSize = True
        Me.lblDimLighting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimLighting.Location = New System.Drawing.Point(395, 178)
        Me.lblDimLighting.Name = "lblDimLighting"
        Me.lblDimLighting.Size = New System.Drawing.Size(104, 13)
        Me.lblDimLighting.TabIndex = 168
        Me.lblDimLighting.Text = "Lighting (W/m2):"
        '
        'lblDimPeople
        '
        Me.lblDimPeople.AutoSize = True
        Me.lblDimPeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimPeople.Location = New System.Drawing.Point(395, 33)
        Me.lblDimPeople.Name = "lblDimPeople"
        Me.lblDimPeople.Size = New System.Drawing.Size(50, 13)
        Me.lblDimPeople.TabIndex = 167
        Me.lblDimPeople.Text = "People:"
        '
        'lblDimTimeCooling
        '
        Me.lblDimTimeCooling.AutoSize = True
        Me.lblDimTimeCooling.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTimeCooling.Location = New System.Drawing.Point(395, 17)
        Me.lblDimTimeCooling.Name = "lblDimTimeCooling"
        Me.lblDimTimeCooling.Size = New System.Drawing.Size(105, 13)
        Me.lblDimTimeCooling.TabIndex = 166
        Me.lblDimTimeCooling.Text = "Time cooling (h):"
        '
        'lblDimIsolation
        '
        Me.lblDimIsolation.AutoSize = True
        Me.lblDimIsolation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolation.Location = New System.Drawing.Point(395, 135)
        Me.lblDimIsolation.Name = "lblDimIsolation"
        Me.lblDimIsolation.Size = New System.Drawing.Size(56, 13)
        Me.lblDimIsolation.TabIndex = 164
        Me.lblDimIsolation.Text = "Isolation"
        '
        'lblDimWidth
        '
        Me.lblDimWidth.AutoSize = True
        Me.lblDimWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimWidth.Location = New System.Drawing.Point(424, 107)
        Me.lblDimWidth.Name = "lblDimWidth"
        Me.lblDimWidth.Size = New System.Drawing.Size(69, 13)
        Me.lblDimWidth.TabIndex = 161
        Me.lblDimWidth.Text = "Width (m):"
        '
        'lblDimRoomDim
        '
        Me.lblDimRoomDim.AutoSize = True
        Me.lblDimRoomDim.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimRoomDim.Location = New System.Drawing.Point(395, 77)
        Me.lblDimRoomDim.Name = "lblDimRoomDim"
        Me.lblDimRoomDim.Size = New System.Drawing.Size(72, 13)
        Me.lblDimRoomDim.TabIndex = 160
        Me.lblDimRoomDim.Text = "Dimensions"
        '
        'lbDimRoomT
        '
        Me.lbDimRoomT.AutoSize = True
        Me.lbDimRoomT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDimRoomT.Location = New System.Drawing.Point(395, 65)
        Me.lbDimRoomT.Name = "lbDimRoomT"
        Me.lbDimRoomT.Size = New System.Drawing.Size(115, 13)
        Me.lbDimRoomT.TabIndex = 158
        Me.lbDimRoomT.Text = "Temperature (°C):"
        '
        'lblDimFinalConditions
        '
        Me.lblDimFinalConditions.AutoSize = True
        Me.lblDimFinalConditions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimFinalConditions.Location = New System.Drawing.Point(41, 166)
        Me.lblDimFinalConditions.Name = "lblDimFinalConditions"
        Me.lblDimFinalConditions.Size = New System.Drawing.Size(94, 13)
        Me.lblDimFinalConditions.TabIndex = 156
        Me.lblDimFinalConditions.Text = "Final conditions"
        '
        'lblDimStartConditions
        '
        Me.lblDimStartConditions.AutoSize = True
        Me.lblDimStartConditions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimStartConditions.Location = New System.Drawing.Point(41, 125)
        Me.lblDimStartConditions.Name = "lblDimStartConditions"
        Me.lblDimStartConditions.Size = New System.Drawing.Size(95, 13)
        Me.lblDimStartConditions.TabIndex = 153
        Me.lblDimStartConditions.Text = "Start conditions"
        '
        'lblDimWeight
        '
        Me.lblDimWeight.AutoSize = True
        Me.lblDimWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimWeight.Location = New System.Drawing.Point(41, 112)
        Me.lblDimWeight.Name = "lblDimWeight"
        Me.lblDimWeight.Size = New System.Drawing.Size(79, 13)
        Me.lblDimWeight.TabIndex = 151
        Me.lblDimWeight.Text = "Weight (kg):"
        '
        'lblDimProduct
        '
        Me.lblDimProduct.AutoSize = True
        Me.lblDimProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimProduct.Location = New System.Drawing.Point(42, 17)
        Me.lblDimProduct.Name = "lblDimProduct"
        Me.lblDimProduct.Size = New System.Drawing.Size(55, 13)
        Me.lblDimProduct.TabIndex = 150
        Me.lblDimProduct.Text = "Product:"
        '
        'lblProduct
        '
        Me.lblProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduct.Location = New System.Drawing.Point(286, 17)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(100, 13)
        Me.lblProduct.TabIndex = 172
        Me.lblProduct.Text = "-"
        '
        'lblWeight
        '
        Me.lblWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.Location = New System.Drawing.Point(286, 112)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(100, 13)
        Me.lblWeight.TabIndex = 173
        Me.lblWeight.Text = "-"
        '
        'lblTStart
        '
        Me.lblTStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTStart.Location = New System.Drawing.Point(286, 135)
        Me.lblTStart.Name = "lblTStart"
        Me.lblTStart.Size = New System.Drawing.Size(100, 13)
        Me.lblTStart.TabIndex = 174
        Me.lblTStart.Text = "-"
        '
        'lblHStart
        '
        Me.lblHStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHStart.Location = New System.Drawing.Point(286, 151)
        Me.lblHStart.Name = "lblHStart"
        Me.lblHStart.Size = New System.Drawing.Size(100, 13)
        Me.lblHStart.TabIndex = 175
        Me.lblHStart.Text = "-"
        '
        'lblTFinal
        '
        Me.lblTFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFinal.Location = New System.Drawing.Point(286, 174)
        Me.lblTFinal.Name = "lblTFinal"
        Me.lblTFinal.Size = New System.Drawing.Size(100, 13)
        Me.lblTFinal.TabIndex = 176
        Me.lblTFinal.Text = "-"
        '
        'lblHFinal
        '
        Me.lblHFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHFinal.Location = New System.Drawing.Point(286, 190)
        Me.lblHFinal.Name = "lblHFinal"
        Me.lblHFinal.Size = New System.Drawing.Size(100, 13)
        Me.lblHFinal.TabIndex = 177
        Me.lblHFinal.Text = "-"
        '
        'lblTimeCooling
        '
        Me.lblTimeCooling.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeCooling.Location = New System.Drawing.Point(600, 17)
        Me.lblTimeCooling.Name = "lblTimeCooling"
        Me.lblTimeCooling.Size = New System.Drawing.Size(100, 13)
        Me.lblTimeCooling.TabIndex = 179
        Me.lblTimeCooling.Text = "-"
        '
        'lblPeople
        '
        Me.lblPeople.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeople.Location = New System.Drawing.Point(600, 33)
        Me.lblPeople.Name = "lblPeople"
        Me.lblPeople.Size = New System.Drawing.Size(100, 13)
        Me.lblPeople.TabIndex = 180
        Me.lblPeople.Text = "-"
        '
        'lblCovenant
        '
        Me.lblCovenant.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCovenant.Location = New System.Drawing.Point(600, 49)
        Me.lblCovenant.Name = "lblCovenant"
        Me.lblCovenant.Size = New System.Drawing.Size(100, 13)
        Me.lblCovenant.TabIndex = 181
        Me.lblCovenant.Text = "-"
        '
        'lblTExt
        '
        Me.lblTExt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTExt.Location = New System.Drawing.Point(600, 210)
        Me.lblTExt.Name = "lblTExt"
        Me.lblTExt.Size = New System.Drawing.Size(100, 13)
        Me.lblTExt.TabIndex = 190
        Me.lblTExt.Text = "-"
        '
        'lblSpaceForPerson
        '
        Me.lblSpaceForPerson.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpaceForPerson.Location = New System.Drawing.Point(600, 194)
        Me.lblSpaceForPerson.Name = "lblSpaceForPerson"
        Me.lblSpaceForPerson.Size = New System.Drawing.Size(100, 13)
        Me.lblSpaceForPerson.TabIndex = 189
        Me.lblSpaceForPerson.Text = "-"
        '
        'lblLighting
        '
        Me.lblLighting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLighting.Location = New System.Drawing.Point(600, 178)
        Me.lblLighting.Name = "lblLighting"
        Me.lblLighting.Size = New System.Drawing.Size(100, 13)
        Me.lblLighting.TabIndex = 188
        Me.lblLighting.Text = "-"
        '
        'lblIsolationDispersion
        '
        Me.lblIsolationDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsolationDispersion.Location = New System.Drawing.Point(600, 162)
        Me.lblIsolationDispersion.Name = "lblIsolationDispersion"
        Me.lblIsolationDispersion.Size = New System.Drawing.Size(100, 13)
        Me.lblIsolationDispersion.TabIndex = 187
        Me.lblIsolationDispersion.Text = "-"
        '
        'lblIsolationThickness
        '
        Me.lblIsolationThickness.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsolationThickness.Location = New System.Drawing.Point(600, 146)
        Me.lblIsolationThickness.Name = "lblIsolationThickness"
        Me.lblIsolationThickness.Size = New System.Drawing.Size(100, 13)
        Me.lblIsolationThickness.TabIndex = 186
        Me.lblIsolationThickness.Text = "-"
        '
        'lblHeight
        '
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.Location = New System.Drawing.Point(600, 120)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(100, 13)
        Me.lblHeight.TabIndex = 185
        Me.lblHeight.Text = "-"
        '
        'lblWidth
        '
        Me.lblWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidth.Location = New System.Drawing.Point(600, 104)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(100, 13)
        Me.lblWidth.TabIndex = 184
        Me.lblWidth.Text = "-"
        '
        'lblLength
        '
        Me.lblLength.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLength.Location = New System.Drawing.Point(600, 88)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(100, 13)
        Me.lblLength.TabIndex = 183
        Me.lblLength.Text = "-"
        '
        'lblTCell
        '
        Me.lblTCell.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCell.Location = New System.Drawing.Point(600, 65)
        Me.lblTCell.Name = "lblTCell"
        Me.lblTCell.Size = New System.Drawing.Size(100, 13)
        Me.lblTCell.TabIndex = 182
        Me.lblTCell.Text = "-"
        '
        'lblTotalPower
        '
        Me.lblTotalPower.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPower.Location = New System.Drawing.Point(600, 360)
        Me.lblTotalPower.Name = "lblTotalPower"
        Me.lblTotalPower.Size = New System.Drawing.Size(100, 16)
        Me.lblTotalPower.TabIndex = 232
        Me.lblTotalPower.Text = "-"
        '
        'lblPeopleLoss
        '
        Me.lblPeopleLoss.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeopleLoss.Location = New System.Drawing.Point(600, 296)
        Me.lblPeopleLoss.Name = "lblPeopleLoss"
        Me.lblPeopleLoss.Size = New System.Drawing.Size(100, 13)
        Me.lblPeopleLoss.TabIndex = 228
        Me.lblPeopleLoss.Text = "-"
        '
        'lblLightLoss
        '
        Me.lblLightLoss.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLightLoss.Location = New System.Drawing.Point(600, 280)
        Me.lblLightLoss.Name = "lblLightLoss"
        Me.lblLightLoss.Size = New System.Drawing.Size(100, 13)
        Me.lblLightLoss.TabIndex = 227
        Me.lblLightLoss.Text = "-"
        '
        'lblWallsLoss
        '
        Me.lblWallsLoss.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWallsLoss.Location = New System.Drawing.Point(600, 264)
        Me.lblWallsLoss.Name = "lblWallsLoss"
        Me.lblWallsLoss.Size = New System.Drawing.Size(100, 13)
        Me.lblWallsLoss.TabIndex = 226
        Me.lblWallsLoss.Text = "-"
        '
        'lblHeatRespiration
        '
        Me.lblHeatRespiration.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeatRespiration.Location = New System.Drawing.Point(600, 248)
        Me.lblHeatRespiration.Name = "lblHeatRespiration"
        Me.lblHeatRespiration.Size = New System.Drawing.Size(100, 13)
        Me.lblHeatRespiration.TabIndex = 225
        Me.lblHeatRespiration.Text = "-"
        '
        'lblPowerCool
        '
        Me.lblPowerCool.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerCool.Location = New System.Drawing.Point(600, 232)
        Me.lblPowerCool.Name = "lblPowerCool"
        Me.lblPowerCool.Size = New System.Drawing.Size(100, 13)
        Me.lblPowerCool.TabIndex = 224
        Me.lblPowerCool.Text = "-"
        '
        'lblLoadingDensity
        '
        Me.lblLoadingDensity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadingDensity.Location = New System.Drawing.Point(285, 360)
        Me.lblLoadingDensity.Name = "lblLoadingDensity"
        Me.lblLoadingDensity.Size = New System.Drawing.Size(100, 13)
        Me.lblLoadingDensity.TabIndex = 222
        Me.lblLoadingDensity.Text = "-"
        '
        'lblEnergyTotal
        '
        Me.lblEnergyTotal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnergyTotal.Location = New System.Drawing.Point(285, 296)
        Me.lblEnergyTotal.Name = "lblEnergyTotal"
        Me.lblEnergyTotal.Size = New System.Drawing.Size(100, 13)
        Me.lblEnergyTotal.TabIndex = 221
        Me.lblEnergyTotal.Text = "-"
        '
        'lblInternalDim
        '
        Me.lblInternalDim.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInternalDim.Location = New System.Drawing.Point(285, 344)
        Me.lblInternalDim.Name = "lblInternalDim"
        Me.lblInternalDim.Size = New System.Drawing.Size(100, 13)
        Me.lblInternalDim.TabIndex = 220
        Me.lblInternalDim.Text = "-"
        '
        'lblCellBaseDim
        '
        Me.lblCellBaseDim.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellBaseDim.Location = New System.Drawing.Point(285, 328)
        Me.lblCellBaseDim.Name = "lblCellBaseDim"
        Me.lblCellBaseDim.Size = New System.Drawing.Size(100, 13)
        Me.lblCellBaseDim.TabIndex = 219
        Me.lblCellBaseDim.Text = "-"
        '
        'lblCellVolume
        '
        Me.lblCellVolume.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellVolume.Location = New System.Drawing.Point(285, 312)
        Me.lblCellVolume.Name = "lblCellVolume"
        Me.lblCellVolume.Size = New System.Drawing.Size(100, 13)
        Me.lblCellVolume.TabIndex = 218
        Me.lblCellVolume.Text = "-"
        '
        'lblEnergyCoolFromDown
        '
        Me.lblEnergyCoolFromDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnergyCoolFromDown.Location = New System.Drawing.Point(285, 280)
        Me.lblEnergyCoolFromDown.Name = "lblEnergyCoolFromDown"
        Me.lblEnergyCoolFromDown.Size = New System.Drawing.Size(100, 13)
        Me.lblEnergyCoolFromDown.TabIndex = 217
        Me.lblEnergyCoolFromDown.Text = "-"
        '
        'lblEneryFrost
        '
        Me.lblEneryFrost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEneryFrost.Location = New System.Drawing.Point(285, 264)
        Me.lblEneryFrost.Name = "lblEneryFrost"
        Me.lblEneryFrost.Size = New System.Drawing.Size(100, 13)
        Me.lblEneryFrost.TabIndex = 216
        Me.lblEneryFrost.Text = "-"
        '
        'lblEnergyCoolFromUp
        '
        Me.lblEnergyCoolFromUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnergyCoolFromUp.Location = New System.Drawing.Point(285, 248)
        Me.lblEnergyCoolFromUp.Name = "lblEnergyCoolFromUp"
        Me.lblEnergyCoolFromUp.Size = New System.Drawing.Size(100, 13)
        Me.lblEnergyCoolFromUp.TabIndex = 215
        Me.lblEnergyCoolFromUp.Text = "-"
        '
        'lblDeltaT
        '
        Me.lblDeltaT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeltaT.Location = New System.Drawing.Point(285, 232)
        Me.lblDeltaT.Name = "lblDeltaT"
        Me.lblDeltaT.Size = New System.Drawing.Size(100, 13)
        Me.lblDeltaT.TabIndex = 214
        Me.lblDeltaT.Text = "-"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(389, 358)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(138, 16)
        Me.Label38.TabIndex = 213
        Me.Label38.Text = "Total power (kW):"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(39, 360)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(152, 13)
        Me.Label39.TabIndex = 212
        Me.Label39.Text = "Loading density (kg/m3):"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(40, 344)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(141, 13)
        Me.Label42.TabIndex = 209
        Me.Label42.Text = "Cell total surface (m2):"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(40, 296)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 13)
        Me.Label43.TabIndex = 208
        Me.Label43.Text = "Total energy (kJ):"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(389, 296)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(108, 13)
        Me.Label46.TabIndex = 205
        Me.Label46.Text = "People loss (kW):"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(389, 280)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(97, 13)
        Me.Label47.TabIndex = 204
        Me.Label47.Text = "Light loss (kW):"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(389, 264)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 13)
        Me.Label48.TabIndex = 203
        Me.Label48.Text = "Walls loss (kW):"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(389, 248)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(135, 13)
        Me.Label50.TabIndex = 201
        Me.Label50.Text = "Heat respiration (kW):"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(389, 232)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(126, 13)
        Me.Label51.TabIndex = 200
        Me.Label51.Text = "Power for cool (kW):"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(40, 328)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(159, 13)
        Me.Label52.TabIndex = 199
        Me.Label52.Text = "Cell base dimension (m2):"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(39, 312)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(112, 13)
        Me.Label54.TabIndex = 197
        Me.Label54.Text = "Cell volume (m3):"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(40, 280)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(166, 13)
        Me.Label55.TabIndex = 196
        Me.Label55.Text = "Energy cool from frost (kJ):"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(40, 264)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(128, 13)
        Me.Label57.TabIndex = 194
        Me.Label57.Text = "Energy for frost (kJ):"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(40, 248)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(150, 13)
        Me.Label58.TabIndex = 193
        Me.Label58.Text = "Energy cool to frost (kJ):"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(40, 232)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(60, 13)
        Me.Label59.TabIndex = 192
        Me.Label59.Text = "∆ T (°C):"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or (System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline)), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(42, 212)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(95, 16)
        Me.Label60.TabIndex = 191
        Me.Label60.Text = "Output data"
        '
        'picPrint
        '
        Me.picPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
        Me.picPrint.Location = New System.Drawing.Point(273, 396)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(65, 55)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPrint.TabIndex = 233
        Me.picPrint.TabStop = False
        '
        'lblSpecificHeatUp
        '
        Me.lblSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecificHeatUp.Location = New System.Drawing.Point(286, 49)
        Me.lblSpecificHeatUp.Name = "lblSpecificHeatUp"
        Me.lblSpecificHeatUp.Size = New System.Drawing.Size(100, 13)
        Me.lblSpecificHeatUp.TabIndex = 237
        Me.lblSpecificHeatUp.Text = "-"
        '
        'lblTFreeze
        '
        Me.lblTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTFreeze.Location = New System.Drawing.Point(286, 33)
        Me.lblTFreeze.Name = "lblTFreeze"
        Me.lblTFreeze.Size = New System.Drawing.Size(100, 13)
        Me.lblTFreeze.TabIndex = 236
        Me.lblTFreeze.Text = "-"
        '
        'lblDimSpecificHeatUp
        '
        Me.lblDimSpecificHeatUp.AutoSize = True
        Me.lblDimSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatUp.Location = New System.Drawing.Point(58, 49)
        Me.lblDimSpecificHeatUp.Name = "lblDimSpecificHeatUp"
        Me.lblDimSpecificHeatUp.Size = New System.Drawing.Size(160, 13)
        Me.lblDimSpecificHeatUp.TabIndex = 235
        Me.lblDimSpecificHeatUp.Text = "Specific heat up (kJ/kg K):"
        '
        'lblDimTFreeze
        '
        Me.lblDimTFreeze.AutoSize = True
        Me.lblDimTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTFreeze.Location = New System.Drawing.Point(58, 33)
        Me.lblDimTFreeze.Name = "lblDimTFreeze"
        Me.lblDimTFreeze.Size = New System.Drawing.Size(116, 13)
        Me.lblDimTFreeze.TabIndex = 234
        Me.lblDimTFreeze.Text = "Freeze temp. (°C):"
        '
        'lblSpecificHeatDown
        '
        Me.lblSpecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecificHeatDown.Location = New System.Drawing.Point(286, 81)
        Me.lblSpecificHeatDown.Name = "lblSpecificHeatDown"
        Me.lblSpecificHeatDown.Size = New System.Drawing.Size(100, 13)
        Me.lblSpecificHeatDown.TabIndex = 241
        Me.lblSpecificHeatDown.Text = "-"
        '
        'lblSpecificHeatEqual
        '
        Me.lblSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecificHeatEqual.Location = New System.Drawing.Point(286, 65)
        Me.lblSpecificHeatEqual.Name = "lblSpecificHeatEqual"
        Me.lblSpecificHeatEqual.Size = New System.Drawing.Size(100, 13)
        Me.lblSpecificHeatEqual.TabIndex = 240
        Me.lblSpecificHeatEqual.Text = "-"
        '
        'lblDimspecificHeatDown
        '
        Me.lblDimspecificHeatDown.AutoSize = True
        Me.lblDimspecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimspecificHeatDown.Location = New System.Drawing.Point(58, 81)
        Me.lblDimspecificHeatDown.Name = "lblDimspecificHeatDown"
        Me.lblDimspecificHeatDown.Size = New System.Drawing.Size(176, 13)
        Me.lblDimspecificHeatDown.TabIndex = 239
        Me.lblDimspecificHeatDown.Text = "Specific heat down (kJ/kg K):"
        '
        'lblDimSpecificHeatEqual
        '
        Me.lblDimSpecificHeatEqual.AutoSize = True
        Me.lblDimSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatEqual.Location = New System.Drawing.Point(58, 65)
        Me.lblDimSpecificHeatEqual.Name = "lblDimSpecificHeatEqual"
        Me.lblDimSpecificHeatEqual.Size = New System.Drawing.Size(158, 13)
        Me.lblDimSpecificHeatEqual.TabIndex = 238
        Me.lblDimSpecificHeatEqual.Text = "Freezing enthalpy (kJ/kg):"
        '
        'lblHeatRespirationProduct
        '
        Me.lblHeatRespirationProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeatRespirationProduct.Location = New System.Drawing.Point(286, 97)
        Me.lblHeatRespirationProduct.Name = "lblHeatRespirationProduct"
        Me.lblHeatRespirationProduct.Size = New System.Drawing.Size(100, 13)
        Me.lblHeatRespirationProduct.TabIndex = 243
        Me.lblHeatRespirationProduct.Text = "-"
        '
        'lblDimHeatRespirationProduct
        '
        Me.lblDimHeatRespirationProduct.AutoSize = True
        Me.lblDimHeatRespirationProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHeatRespirationProduct.Location = New System.Drawing.Point(58, 97)
        Me.lblDimHeatRespirationProduct.Name = "lblDimHeatRespirationProduct"
        Me.lblDimHeatRespirationProduct.Size = New System.Drawing.Size(132, 13)
        Me.lblDimHeatRespirationProduct.TabIndex = 242
        Me.lblDimHeatRespirationProduct.Text = "Heat respiration (°C):"
        '
        'panDimModify
        '
        Me.panDimModify.Controls.Add(Me.txtInputLeft)
        Me.panDimModify.Controls.Add(Me.txtOutputLeft)
        Me.panDimModify.Controls.Add(Me.txtOutputRight)
        Me.panDimModify.Controls.Add(Me.txtInputRight)
        Me.panDimModify.Location = New System.Drawing.Point(0, 0)
        Me.panDimModify.Name = "panDimModify"
        Me.panDimModify.Size = New System.Drawing.Size(711, 397)
        Me.panDimModify.TabIndex = 244
        Me.panDimModify.Visible = False
        '
        'txtInputLeft
        '
        Me.txtInputLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputLeft.Location = New System.Drawing.Point(3, 4)
        Me.txtInputLeft.Name = "txtInputLeft"
        Me.txtInputLeft.Size = New System.Drawing.Size(347, 192)
        Me.txtInputLeft.TabIndex = 29
        Me.txtInputLeft.Text = ""
        '
        'txtOutputLeft
        '
        Me.txtOutputLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutputLeft.Location = New System.Drawing.Point(3, 199)
        Me.txtOutputLeft.Name = "txtOutputLeft"
        Me.txtOutputLeft.Size = New System.Drawing.Size(347, 192)
        Me.txtOutputLeft.TabIndex = 31
        Me.txtOutputLeft.Text = ""
        '
        'txtOutputRight
        '
        Me.txtOutputRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutputRight.Location = New System.Drawing.Point(361, 199)
        Me.txtOutputRight.Name = "txtOutputRight"
        Me.txtOutputRight.Size = New System.Drawing.Size(347, 192)
        Me.txtOutputRight.TabIndex = 30
        Me.txtOutputRight.Text = ""
        '
        'txtInputRight
        '
        Me.txtInputRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInputRight.Location = New System.Drawing.Point(361, 4)
        Me.txtInputRight.Name = "txtInputRight"
        Me.txtInputRight.Size = New System.Drawing.Size(347, 192)
        Me.txtInputRight.TabIndex = 28
        Me.txtInputRight.Text = ""
        '
        'lblDimIsolationDispersion
        '
        Me.lblDimIsolationDispersion.AutoSize = True
        Me.lblDimIsolationDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolationDispersion.Location = New System.Drawing.Point(424, 163)
        Me.lblDimIsolationDispersion.Name = "lblDimIsolationDispersion"
        Me.lblDimIsolationDispersion.Size = New System.Drawing.Size(121, 13)
        Me.lblDimIsolationDispersion.TabIndex = 173
        Me.lblDimIsolationDispersion.Text = "Dispersion (W/mK):"
        '
        'lblDimIsolationThickness
        '
        Me.lblDimIsolationThickness.AutoSize = True
        Me.lblDimIsolationThickness.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimIsolationThickness.Location = New System.Drawing.Point(424, 149)
        Me.lblDimIsolationThickness.Name = "lblDimIsolationThickness"
        Me.lblDimIsolationThickness.Size = New System.Drawing.Size(104, 13)
        Me.lblDimIsolationThickness.TabIndex = 172
        Me.lblDimIsolationThickness.Text = "Thickness (mm):"
        '
        'lblDimHeight
        '
        Me.lblDimHeight.AutoSize = True
        Me.lblDimHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHeight.Location = New System.Drawing.Point(424, 123)
        Me.lblDimHeight.Name = "lblDimHeight"
        Me.lblDimHeight.Size = New System.Drawing.Size(73, 13)
        Me.lblDimHeight.TabIndex = 171
        Me.lblDimHeight.Text = "Height (m):"
        '
        'lblDimLength
        '
        Me.lblDimLength.AutoSize = True
        Me.lblDimLength.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimLength.Location = New System.Drawing.Point(424, 91)
        Me.lblDimLength.Name = "lblDimLength"
        Me.lblDimLength.Size = New System.Drawing.Size(75, 13)
        Me.lblDimLength.TabIndex = 170
        Me.lblDimLength.Text = "Length (m):"
        '
        'lblDimHFinal
        '
        Me.lblDimHFinal.AutoSize = True
        Me.lblDimHFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHFinal.Location = New System.Drawing.Point(64, 195)
        Me.lblDimHFinal.Name = "lblDimHFinal"
        Me.lblDimHFinal.Size = New System.Drawing.Size(88, 13)
        Me.lblDimHFinal.TabIndex = 169
        Me.lblDimHFinal.Text = "Humidity (%):"
        '
        'lblDimTFinal
        '
        Me.lblDimTFinal.AutoSize = True
        Me.lblDimTFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTFinal.Location = New System.Drawing.Point(64, 180)
        Me.lblDimTFinal.Name = "lblDimTFinal"
        Me.lblDimTFinal.Size = New System.Drawing.Size(115, 13)
        Me.lblDimTFinal.TabIndex = 168
        Me.lblDimTFinal.Text = "Temperature (°C):"
        '
        'lblDimHStart
        '
        Me.lblDimHStart.AutoSize = True
        Me.lblDimHStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHStart.Location = New System.Drawing.Point(64, 152)
        Me.lblDimHStart.Name = "lblDimHStart"
        Me.lblDimHStart.Size = New System.Drawing.Size(88, 13)
        Me.lblDimHStart.TabIndex = 167
        Me.lblDimHStart.Text = "Humidity (%):"
        '
        'lblDimTStart
        '
        Me.lblDimTStart.AutoSize = True
        Me.lblDimTStart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTStart.Location = New System.Drawing.Point(64, 138)
        Me.lblDimTStart.Name = "lblDimTStart"
        Me.lblDimTStart.Size = New System.Drawing.Size(115, 13)
        Me.lblDimTStart.TabIndex = 166
        Me.lblDimTStart.Text = "Temperature (°C):"
        '
        'DimResultBindingSource
        '
        Me.DimResultBindingSource.DataSource = GetType(DimResult)
        '
        'picCancel
        '
        Me.picCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCancel.Image = CType(resources.GetObject("picCancel.Image"), System.Drawing.Image)
        Me.picCancel.Location = New System.Drawing.Point(373, 396)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(65, 55)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 517
        Me.picCancel.TabStop = False
        Me.picCancel.Tag = "Back"
        '
        'DimResult
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.panDimModify)
        Me.Controls.Add(Me.lblDimIsolationDispersion)
        Me.Controls.Add(Me.lblDimIsolationThickness)
        Me.Controls.Add(Me.lblDimHeight)
        Me.Controls.Add(Me.lblDimLength)
        Me.Controls.Add(Me.lblDimHFinal)
        Me.Controls.Add(Me.lblDimTFinal)
        Me.Controls.Add(Me.lblDimHStart)
        Me.Controls.Add(Me.lblDimTStart)
        Me.Controls.Add(Me.lblHeatRespirationProduct)
        Me.Controls.Add(Me.lblDimHeatRespirationProduct)
        Me.Controls.Add(Me.lblSpecificHeatDown)
        Me.Controls.Add(Me.lblSpecificHeatEqual)
        Me.Controls.Add(Me.lblDimspecificHeatDown)
        Me.Controls.Add(Me.lblDimSpecificHeatEqual)
        Me.Controls.Add(Me.lblSpecificHeatUp)
        Me.Controls.Add(Me.lblTFreeze)
        Me.Controls.Add(Me.lblDimSpecificHeatUp)
        Me.Controls.Add(Me.lblDimTFreeze)
        Me.Controls.Add(Me.picPrint)
        Me.Controls.Add(Me.lblTotalPower)
        Me.Controls.Add(Me.lblPeopleLoss)
        Me.Controls.Add(Me.lblLightLoss)
        Me.Controls.Add(Me.lblWallsLoss)
        Me.Controls.Add(Me.lblHeatRespiration)
        Me.Controls.Add(Me.lblPowerCool)
        Me.Controls.Add(Me.lblLoadingDensity)
        Me.Controls.Add(Me.lblEnergyTotal)
        Me.Controls.Add(Me.lblInternalDim)
        Me.Controls.Add(Me.lblCellBaseDim)
        Me.Controls.Add(Me.lblCellVolume)
        Me.Controls.Add(Me.lblEnergyCoolFromDown)
        Me.Controls.Add(Me.lblEneryFrost)
        Me.Controls.Add(Me.lblEnergyCoolFromUp)
        Me.Controls.Add(Me.lblDeltaT)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.lblTExt)
        Me.Controls.Add(Me.lblSpaceForPerson)
        Me.Controls.Add(Me.lblLighting)
        Me.Controls.Add(Me.lblIsolationDispersion)
        Me.Controls.Add(Me.lblIsolationThickness)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.lblTCell)
        Me.Controls.Add(Me.lblCovenant)
        Me.Controls.Add(Me.lblPeople)
        Me.Controls.Add(Me.lblTimeCooling)
        Me.Controls.Add(Me.lblHFinal)
        Me.Controls.Add(Me.lblTFinal)
        Me.Controls.Add(Me.lblHStart)
        Me.Controls.Add(Me.lblTStart)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblDimTExt)
        Me.Controls.Add(Me.lblDimCovenant)
        Me.Controls.Add(Me.lblDimSpacePeople)
        Me.Controls.Add(Me.lblDimLighting)
        Me.Controls.Add(Me.lblDimPeople)
        Me.Controls.Add(Me.lblDimTimeCooling)
        Me.Controls.Add(Me.lblDimIsolation)
        Me.Controls.Add(Me.lblDimWidth)
        Me.Controls.Add(Me.lblDimRoomDim)
        Me.Controls.Add(Me.lbDimRoomT)
        Me.Controls.Add(Me.lblDimFinalConditions)
        Me.Controls.Add(Me.lblDimStartConditions)
        Me.Controls.Add(Me.lblDimWeight)
        Me.Controls.Add(Me.lblDimProduct)
        Me.Controls.Add(Me.lblInput)
        Me.Name = "DimResult"
        Me.Size = New System.Drawing.Size(711, 451)
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDimModify.ResumeLayout(False)
        CType(Me.DimResultBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInput As System.Windows.Forms.Label
    Friend WithEvents lblDimTExt As System.Windows.Forms.Label
    Friend WithEvents lblDimCovenant As System.Windows.Forms.Label
    Friend WithEvents lblDimSpacePeople As System.Windows.Forms.Label
    Friend WithEvents lblDimLighting As System.Windows.Forms.Label
    Friend WithEvents lblDimPeople As System.Windows.Forms.Label
    Friend WithEvents lblDimTimeCooling As System.Windows.Forms.Label
    Friend WithEvents lblDimIsolation As System.Windows.Forms.Label
    Friend WithEvents lblDimWidth As System.Windows.Forms.Label
    Friend WithEvents lblDimRoomDim As System.Windows.Forms.Label
    Friend WithEvents lbDimRoomT As System.Windows.Forms.Label
    Friend WithEvents lblDimFinalConditions As System.Windows.Forms.Label
    Friend WithEvents lblDimStartConditions As System.Windows.Forms.Label
    Friend WithEvents lblDimWeight As System.Windows.Forms.Label
    Friend WithEvents lblDimProduct As Label
    Friend WithEvents lblProduct As Label
    Friend WithEvents lblWeight As Label
    Friend WithEvents lblTStart As Label
    Friend WithEvents lblHStart As Label
    Friend WithEvents lblTFinal As Label
    Friend WithEvents lblHFinal As Label
    Friend WithEvents lblTimeCooling As Label
    Friend WithEvents lblPeople As Label
    Friend WithEvents lblCovenant As Label
    Friend WithEvents lblTExt As Label
    Friend WithEvents lblSpaceForPerson As Label
    Friend WithEvents lblLighting As Label
    Friend WithEvents lblIsolationDispersion As Label
    Friend WithEvents lblIsolationThickness As Label
    Friend WithEvents lblHeight As Label
    Friend WithEvents lblWidth As Label
    Friend WithEvents lblLength As Label
    Friend WithEvents lblTCell As Label
    Friend WithEvents lblTotalPower As Label
    Friend WithEvents lblPeopleLoss As Label
    Friend WithEvents lblLightLoss As Label
    Friend WithEvents lblWallsLoss As Label
    Friend WithEvents lblHeatRespiration As Label
    Friend WithEvents lblPowerCool As Label
    Friend WithEvents lblLoadingDensity As Label
    Friend WithEvents lblEnergyTotal As Label
    Friend WithEvents lblInternalDim As Label
    Friend WithEvents lblCellBaseDim As Label
    Friend WithEvents lblCellVolume As Label
    Friend WithEvents lblEnergyCoolFromDown As Label
    Friend WithEvents lblEneryFrost As Label
    Friend WithEvents lblEnergyCoolFromUp As Label
    Friend WithEvents lblDeltaT As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents picPrint As System.Windows.Forms.PictureBox
    Friend WithEvents lblSpecificHeatUp As System.Windows.Forms.Label
    Friend WithEvents lblTFreeze As System.Windows.Forms.Label
    Friend WithEvents lblDimSpecificHeatUp As System.Windows.Forms.Label
    Friend WithEvents lblDimTFreeze As System.Windows.Forms.Label
    Friend WithEvents lblSpecificHeatDown As System.Windows.Forms.Label
    Friend WithEvents lblSpecificHeatEqual As System.Windows.Forms.Label
    Friend WithEvents lblDimspecificHeatDown As System.Windows.Forms.Label
    Friend WithEvents lblDimSpecificHeatEqual As System.Windows.Forms.Label
    Friend WithEvents lblHeatRespirationProduct As System.Windows.Forms.Label
    Friend WithEvents lblDimHeatRespirationProduct As System.Windows.Forms.Label
    Friend WithEvents DimResultBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents panDimModify As System.Windows.Forms.Panel
    Friend WithEvents txtInputLeft As System.Windows.Forms.RichTextBox
    Friend WithEvents txtInputRight As System.Windows.Forms.RichTextBox
    Friend WithEvents txtOutputLeft As System.Windows.Forms.RichTextBox
    Friend WithEvents txtOutputRight As System.Windows.Forms.RichTextBox
    Friend WithEvents lblDimIsolationDispersion As System.Windows.Forms.Label
    Friend WithEvents lblDimIsolationThickness As System.Windows.Forms.Label
    Friend WithEvents lblDimHeight As System.Windows.Forms.Label
    Friend WithEvents lblDimLength As System.Windows.Forms.Label
    Friend WithEvents lblDimHFinal As System.Windows.Forms.Label
    Friend WithEvents lblDimTFinal As System.Windows.Forms.Label
    Friend WithEvents lblDimHStart As System.Windows.Forms.Label
    Friend WithEvents lblDimTStart As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
