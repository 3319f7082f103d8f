<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfMaterials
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfMaterials))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picNew = New System.Windows.Forms.PictureBox
        Me.picEdit = New System.Windows.Forms.PictureBox
        Me.picEditGray = New System.Windows.Forms.PictureBox
        Me.picDelGray = New System.Windows.Forms.PictureBox
        Me.picDel = New System.Windows.Forms.PictureBox
        Me.lstMaterials = New System.Windows.Forms.ListBox
        Me.txtMaterial = New System.Windows.Forms.TextBox
        Me.txtDispersion = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblDispersion = New System.Windows.Forms.Label
        Me.lblMaterial = New System.Windows.Forms.Label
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
        Me.Panel1.Controls.Add(Me.lstMaterials)
        Me.Panel1.Controls.Add(Me.txtMaterial)
        Me.Panel1.Controls.Add(Me.txtDispersion)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.lblDispersion)
        Me.Panel1.Controls.Add(Me.lblMaterial)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 513)
        Me.Panel1.TabIndex = 145
        '
        'picNew
        '
        Me.picNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNew.Image = CType(resources.GetObject("picNew.Image"), System.Drawing.Image)
        Me.picNew.Location = New System.Drawing.Point(518, 282)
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
        Me.picEdit.Location = New System.Drawing.Point(435, 282)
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
        Me.picEditGray.Location = New System.Drawing.Point(435, 282)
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
        'lstMaterials
        '
        Me.lstMaterials.FormattingEnabled = True
        Me.lstMaterials.Location = New System.Drawing.Point(28, 128)
        Me.lstMaterials.Name = "lstMaterials"
        Me.lstMaterials.Size = New System.Drawing.Size(248, 290)
        Me.lstMaterials.TabIndex = 176
        '
        'txtMaterial
        '
        Me.txtMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterial.Location = New System.Drawing.Point(551, 209)
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.Size = New System.Drawing.Size(64, 21)
        Me.txtMaterial.TabIndex = 1
        '
        'txtDispersion
        '
        Me.txtDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispersion.Location = New System.Drawing.Point(551, 236)
        Me.txtDispersion.Name = "txtDispersion"
        Me.txtDispersion.Size = New System.Drawing.Size(64, 21)
        Me.txtDispersion.TabIndex = 2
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
        'lblDispersion
        '
        Me.lblDispersion.AutoSize = True
        Me.lblDispersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDispersion.Location = New System.Drawing.Point(357, 239)
        Me.lblDispersion.Name = "lblDispersion"
        Me.lblDispersion.Size = New System.Drawing.Size(121, 13)
        Me.lblDispersion.TabIndex = 170
        Me.lblDispersion.Tag = "Dispersion (W/mK):"
        Me.lblDispersion.Text = "Dispersion (W/mK):"
        '
        'lblMaterial
        '
        Me.lblMaterial.AutoSize = True
        Me.lblMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.Location = New System.Drawing.Point(357, 212)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(52, 13)
        Me.lblMaterial.TabIndex = 164
        Me.lblMaterial.Tag = "Material"
        Me.lblMaterial.Text = "Material"
        '
        'ConfMaterials
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ConfMaterials"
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
    Friend WithEvents picNew As System.Windows.Forms.PictureBox
    Friend WithEvents picEdit As System.Windows.Forms.PictureBox
    Friend WithEvents picEditGray As System.Windows.Forms.PictureBox
    Friend WithEvents picDelGray As System.Windows.Forms.PictureBox
    Friend WithEvents picDel As System.Windows.Forms.PictureBox
    Friend WithEvents lstMaterials As System.Windows.Forms.ListBox
    Friend WithEvents txtMaterial As System.Windows.Forms.TextBox
    Friend WithEvents txtDispersion As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDispersion As System.Windows.Forms.Label
    Friend WithEvents lblMaterial As System.Windows.Forms.Label
End Class
