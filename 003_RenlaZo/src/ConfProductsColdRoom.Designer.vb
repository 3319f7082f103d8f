<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfProductsColdRoom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfProductsColdRoom))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picNew = New System.Windows.Forms.PictureBox()
        Me.picEdit = New System.Windows.Forms.PictureBox()
        Me.picEditGray = New System.Windows.Forms.PictureBox()
        Me.picDelGray = New System.Windows.Forms.PictureBox()
        Me.picDel = New System.Windows.Forms.PictureBox()
        Me.lstProducts = New System.Windows.Forms.ListBox()
        Me.txtDimProduct = New System.Windows.Forms.TextBox()
        Me.txtDimTFreeze = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatUp = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatEqual = New System.Windows.Forms.TextBox()
        Me.txtDimSpecificHeatDown = New System.Windows.Forms.TextBox()
        Me.txtDimHeatRespiration = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblDimHeatRespiration = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatDown = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatEqual = New System.Windows.Forms.Label()
        Me.lblDimSpecificHeatUp = New System.Windows.Forms.Label()
        Me.lblDimTFreeze = New System.Windows.Forms.Label()
        Me.lblDimProduct = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditGray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelGray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picNew)
        Me.Panel1.Controls.Add(Me.picEdit)
        Me.Panel1.Controls.Add(Me.picEditGray)
        Me.Panel1.Controls.Add(Me.picDelGray)
        Me.Panel1.Controls.Add(Me.picDel)
        Me.Panel1.Controls.Add(Me.lstProducts)
        Me.Panel1.Controls.Add(Me.txtDimProduct)
        Me.Panel1.Controls.Add(Me.txtDimTFreeze)
        Me.Panel1.Controls.Add(Me.txtDimSpecificHeatUp)
        Me.Panel1.Controls.Add(Me.txtDimSpecificHeatEqual)
        Me.Panel1.Controls.Add(Me.txtDimSpecificHeatDown)
        Me.Panel1.Controls.Add(Me.txtDimHeatRespiration)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.lblDimHeatRespiration)
        Me.Panel1.Controls.Add(Me.lblDimSpecificHeatDown)
        Me.Panel1.Controls.Add(Me.lblDimSpecificHeatEqual)
        Me.Panel1.Controls.Add(Me.lblDimSpecificHeatUp)
        Me.Panel1.Controls.Add(Me.lblDimTFreeze)
        Me.Panel1.Controls.Add(Me.lblDimProduct)
        Me.Panel1.Location = New System.Drawing.Point(15, -7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 513)
        Me.Panel1.TabIndex = 144
        '
        'picNew
        '
        Me.picNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNew.Image = CType(resources.GetObject("picNew.Image"), System.Drawing.Image)
        Me.picNew.Location = New System.Drawing.Point(508, 356)
        Me.picNew.Name = "picNew"
        Me.picNew.Size = New System.Drawing.Size(48, 48)
        Me.picNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNew.TabIndex = 182
        Me.picNew.TabStop = False
        '
        'picEdit
        '
        Me.picEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEdit.Image = CType(resources.GetObject("picEdit.Image"), System.Drawing.Image)
        Me.picEdit.Location = New System.Drawing.Point(425, 356)
        Me.picEdit.Name = "picEdit"
        Me.picEdit.Size = New System.Drawing.Size(48, 48)
        Me.picEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEdit.TabIndex = 180
        Me.picEdit.TabStop = False
        Me.picEdit.Visible = False
        '
        'picEditGray
        '
        Me.picEditGray.Image = CType(resources.GetObject("picEditGray.Image"), System.Drawing.Image)
        Me.picEditGray.Location = New System.Drawing.Point(425, 356)
        Me.picEditGray.Name = "picEditGray"
        Me.picEditGray.Size = New System.Drawing.Size(48, 48)
        Me.picEditGray.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEditGray.TabIndex = 179
        Me.picEditGray.TabStop = False
        '
        'picDelGray
        '
        Me.picDelGray.Image = CType(resources.GetObject("picDelGray.Image"), System.Drawing.Image)
        Me.picDelGray.Location = New System.Drawing.Point(133, 429)
        Me.picDelGray.Name = "picDelGray"
        Me.picDelGray.Size = New System.Drawing.Size(48, 48)
        Me.picDelGray.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDelGray.TabIndex = 178
        Me.picDelGray.TabStop = False
        '
        'picDel
        '
        Me.picDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDel.Image = CType(resources.GetObject("picDel.Image"), System.Drawing.Image)
        Me.picDel.Location = New System.Drawing.Point(133, 429)
        Me.picDel.Name = "picDel"
        Me.picDel.Size = New System.Drawing.Size(48, 48)
        Me.picDel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDel.TabIndex = 177
        Me.picDel.TabStop = False
        Me.picDel.Visible = False
        '
        'lstProducts
        '
        Me.lstProducts.FormattingEnabled = True
        Me.lstProducts.Location = New System.Drawing.Point(28, 128)
        Me.lstProducts.Name = "lstProducts"
        Me.lstProducts.Size = New System.Drawing.Size(248, 290)
        Me.lstProducts.TabIndex = 176
        '
        'txtDimProduct
        '
        Me.txtDimProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimProduct.Location = New System.Drawing.Point(551, 181)
        Me.txtDimProduct.Name = "txtDimProduct"
        Me.txtDimProduct.Size = New System.Drawing.Size(64, 21)
        Me.txtDimProduct.TabIndex = 1
        '
        'txtDimTFreeze
        '
        Me.txtDimTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimTFreeze.Location = New System.Drawing.Point(551, 208)
        Me.txtDimTFreeze.Name = "txtDimTFreeze"
        Me.txtDimTFreeze.Size = New System.Drawing.Size(64, 21)
        Me.txtDimTFreeze.TabIndex = 2
        '
        'txtDimSpecificHeatUp
        '
        Me.txtDimSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatUp.Location = New System.Drawing.Point(551, 234)
        Me.txtDimSpecificHeatUp.Name = "txtDimSpecificHeatUp"
        Me.txtDimSpecificHeatUp.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatUp.TabIndex = 3
        '
        'txtDimSpecificHeatEqual
        '
        Me.txtDimSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatEqual.Location = New System.Drawing.Point(551, 260)
        Me.txtDimSpecificHeatEqual.Name = "txtDimSpecificHeatEqual"
        Me.txtDimSpecificHeatEqual.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatEqual.TabIndex = 4
        '
        'txtDimSpecificHeatDown
        '
        Me.txtDimSpecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimSpecificHeatDown.Location = New System.Drawing.Point(551, 286)
        Me.txtDimSpecificHeatDown.Name = "txtDimSpecificHeatDown"
        Me.txtDimSpecificHeatDown.Size = New System.Drawing.Size(64, 21)
        Me.txtDimSpecificHeatDown.TabIndex = 5
        '
        'txtDimHeatRespiration
        '
        Me.txtDimHeatRespiration.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimHeatRespiration.Location = New System.Drawing.Point(551, 312)
        Me.txtDimHeatRespiration.Name = "txtDimHeatRespiration"
        Me.txtDimHeatRespiration.Size = New System.Drawing.Size(64, 21)
        Me.txtDimHeatRespiration.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(304, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 175
        Me.PictureBox1.TabStop = False
        '
        'lblDimHeatRespiration
        '
        Me.lblDimHeatRespiration.AutoSize = True
        Me.lblDimHeatRespiration.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimHeatRespiration.Location = New System.Drawing.Point(357, 315)
        Me.lblDimHeatRespiration.Name = "lblDimHeatRespiration"
        Me.lblDimHeatRespiration.Size = New System.Drawing.Size(132, 13)
        Me.lblDimHeatRespiration.TabIndex = 174
        Me.lblDimHeatRespiration.Tag = "Heat respiration (°C):"
        Me.lblDimHeatRespiration.Text = "Heat respiration (°C):"
        '
        'lblDimSpecificHeatDown
        '
        Me.lblDimSpecificHeatDown.AutoSize = True
        Me.lblDimSpecificHeatDown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatDown.Location = New System.Drawing.Point(357, 289)
        Me.lblDimSpecificHeatDown.Name = "lblDimSpecificHeatDown"
        Me.lblDimSpecificHeatDown.Size = New System.Drawing.Size(148, 13)
        Me.lblDimSpecificHeatDown.TabIndex = 173
        Me.lblDimSpecificHeatDown.Tag = "Specific heat down (kJ/kg K):"
        Me.lblDimSpecificHeatDown.Text = "Specific heat down (kJ/kg K):"
        '
        'lblDimSpecificHeatEqual
        '
        Me.lblDimSpecificHeatEqual.AutoSize = True
        Me.lblDimSpecificHeatEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatEqual.Location = New System.Drawing.Point(357, 263)
        Me.lblDimSpecificHeatEqual.Name = "lblDimSpecificHeatEqual"
        Me.lblDimSpecificHeatEqual.Size = New System.Drawing.Size(149, 13)
        Me.lblDimSpecificHeatEqual.TabIndex = 172
        Me.lblDimSpecificHeatEqual.Tag = "Freezing enthalpy (kJ/kg):"
        Me.lblDimSpecificHeatEqual.Text = "Freezing enthalpy (kJ/kg):"
        '
        'lblDimSpecificHeatUp
        '
        Me.lblDimSpecificHeatUp.AutoSize = True
        Me.lblDimSpecificHeatUp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSpecificHeatUp.Location = New System.Drawing.Point(357, 237)
        Me.lblDimSpecificHeatUp.Name = "lblDimSpecificHeatUp"
        Me.lblDimSpecificHeatUp.Size = New System.Drawing.Size(132, 13)
        Me.lblDimSpecificHeatUp.TabIndex = 171
        Me.lblDimSpecificHeatUp.Tag = "Specific heat up (kJ/kg K):"
        Me.lblDimSpecificHeatUp.Text = "Specific heat up (kJ/kg K):"
        '
        'lblDimTFreeze
        '
        Me.lblDimTFreeze.AutoSize = True
        Me.lblDimTFreeze.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimTFreeze.Location = New System.Drawing.Point(357, 211)
        Me.lblDimTFreeze.Name = "lblDimTFreeze"
        Me.lblDimTFreeze.Size = New System.Drawing.Size(116, 13)
        Me.lblDimTFreeze.TabIndex = 170
        Me.lblDimTFreeze.Tag = "Freeze temp. (°C):"
        Me.lblDimTFreeze.Text = "Freeze temp. (°C):"
        '
        'lblDimProduct
        '
        Me.lblDimProduct.AutoSize = True
        Me.lblDimProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimProduct.Location = New System.Drawing.Point(357, 184)
        Me.lblDimProduct.Name = "lblDimProduct"
        Me.lblDimProduct.Size = New System.Drawing.Size(55, 13)
        Me.lblDimProduct.TabIndex = 164
        Me.lblDimProduct.Tag = "Product:"
        Me.lblDimProduct.Text = "Product:"
        '
        'ConfProductsColdRoom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ConfProductsColdRoom"
        Me.Size = New System.Drawing.Size(708, 513)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditGray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelGray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblDimHeatRespiration As System.Windows.Forms.Label
	Friend WithEvents lblDimSpecificHeatDown As System.Windows.Forms.Label
	Friend WithEvents lblDimSpecificHeatEqual As System.Windows.Forms.Label
	Friend WithEvents lblDimSpecificHeatUp As System.Windows.Forms.Label
	Friend WithEvents lblDimTFreeze As System.Windows.Forms.Label
	Friend WithEvents lblDimProduct As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents lstProducts As System.Windows.Forms.ListBox
	Friend WithEvents txtDimProduct As System.Windows.Forms.TextBox
	Friend WithEvents txtDimTFreeze As System.Windows.Forms.TextBox
	Friend WithEvents txtDimSpecificHeatUp As System.Windows.Forms.TextBox
	Friend WithEvents txtDimSpecificHeatEqual As System.Windows.Forms.TextBox
	Friend WithEvents txtDimSpecificHeatDown As System.Windows.Forms.TextBox
	Friend WithEvents txtDimHeatRespiration As System.Windows.Forms.TextBox
	Friend WithEvents picNew As System.Windows.Forms.PictureBox
	Friend WithEvents picEdit As System.Windows.Forms.PictureBox
	Friend WithEvents picEditGray As System.Windows.Forms.PictureBox
	Friend WithEvents picDelGray As System.Windows.Forms.PictureBox
	Friend WithEvents picDel As System.Windows.Forms.PictureBox
	
End Class
