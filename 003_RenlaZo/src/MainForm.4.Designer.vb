Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.lblREcalcSF.Text = "SF"
        Me.lblHelpdesk.BackColor = System.Drawing.Color.Transparent
        Me.lblHelpdesk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHelpdesk.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpdesk.Location = New System.Drawing.Point(678, 478)
        Me.lblHelpdesk.Name = "lblHelpdesk"
        Me.lblHelpdesk.Size = New System.Drawing.Size(120, 40)
        Me.lblHelpdesk.TabIndex = 176
        Me.lblHelpdesk.Text = "Helpdesk"
        Me.lblHelpdesk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.picEvaporante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEvaporante.Image = CType(resources.GetObject("picEvaporante.Image"), System.Drawing.Image)
        Me.picEvaporante.Location = New System.Drawing.Point(735, 8)
        Me.picEvaporante.Name = "picEvaporante"
        Me.picEvaporante.Size = New System.Drawing.Size(34, 34)
        Me.picEvaporante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEvaporante.TabIndex = 133
        Me.picEvaporante.TabStop = False
        Me.picEvaporante.Tag = "Brine Coolers"
        Me.ToolTip1.SetToolTip(Me.picEvaporante, "Brine Coolers")
        Me.picRaffreddante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRaffreddante.Image = CType(resources.GetObject("picRaffreddante.Image"), System.Drawing.Image)
        Me.picRaffreddante.Location = New System.Drawing.Point(775, 8)
        Me.picRaffreddante.Name = "picRaffreddante"
        Me.picRaffreddante.Size = New System.Drawing.Size(34, 34)
        Me.picRaffreddante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRaffreddante.TabIndex = 132
        Me.picRaffreddante.TabStop = False
        Me.picRaffreddante.Tag = "Dry Coolers"
        Me.ToolTip1.SetToolTip(Me.picRaffreddante, "Dry Coolers")
        Me.picCondensante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCondensante.Image = CType(resources.GetObject("picCondensante.Image"), System.Drawing.Image)
        Me.picCondensante.Location = New System.Drawing.Point(695, 8)
        Me.picCondensante.Name = "picCondensante"
        Me.picCondensante.Size = New System.Drawing.Size(34, 34)
        Me.picCondensante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCondensante.TabIndex = 131
        Me.picCondensante.TabStop = False
        Me.picCondensante.Tag = "Condensers"
        Me.ToolTip1.SetToolTip(Me.picCondensante, "Condensers")
        Me.picRiscaldante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRiscaldante.Image = CType(resources.GetObject("picRiscaldante.Image"), System.Drawing.Image)
        Me.picRiscaldante.ImageLocation = ""
        Me.picRiscaldante.Location = New System.Drawing.Point(655, 8)
        Me.picRiscaldante.Name = "picRiscaldante"
        Me.picRiscaldante.Size = New System.Drawing.Size(34, 34)
        Me.picRiscaldante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRiscaldante.TabIndex = 130
        Me.picRiscaldante.TabStop = False
        Me.picRiscaldante.Tag = "Unit Coolers"
        Me.ToolTip1.SetToolTip(Me.picRiscaldante, "Unit Coolers")
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImageLocation = ""
        Me.PictureBox2.Location = New System.Drawing.Point(615, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 134
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "Cold Room"
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Cold Room")
        Me.picOkLang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOkLang.Image = CType(resources.GetObject("picOkLang.Image"), System.Drawing.Image)
        Me.picOkLang.Location = New System.Drawing.Point(193, 315)
        Me.picOkLang.Name = "picOkLang"
        Me.picOkLang.Size = New System.Drawing.Size(65, 55)
        Me.picOkLang.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOkLang.TabIndex = 163
        Me.picOkLang.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOkLang, "Ok")
        Me.pnlConf.Controls.Add(Me.txtWait)
        Me.pnlConf.Controls.Add(Me.lblTempoAttesa)
        Me.pnlConf.Controls.Add(Me.picOkLang)
        Me.pnlConf.Controls.Add(Me.cmbLinguaStampa)
        Me.pnlConf.Controls.Add(Me.cmbPaese)
        Me.pnlConf.Controls.Add(Me.lblLinguaStampa)
        Me.pnlConf.Controls.Add(Me.lblPaese)
        Me.pnlConf.Controls.Add(Me.picConfUser)
        Me.pnlConf.Location = New System.Drawing.Point(1794, 93)
        Me.pnlConf.Name = "pnlConf"
        Me.pnlConf.Size = New System.Drawing.Size(492, 428)
        Me.pnlConf.TabIndex = 15
        Me.pnlConf.Visible = False
        Me.txtWait.Location = New System.Drawing.Point(248, 197)
        Me.txtWait.Name = "txtWait"
        Me.txtWait.Size = New System.Drawing.Size(166, 20)
        Me.txtWait.TabIndex = 165
        Me.lblTempoAttesa.AutoSize = True
        Me.lblTempoAttesa.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblTempoAttesa.Location = New System.Drawing.Point(34, 201)
        Me.lblTempoAttesa.Name = "lblTempoAttesa"
        Me.lblTempoAttesa.Size = New System.Drawing.Size(142, 13)
        Me.lblTempoAttesa.TabIndex = 164
        Me.lblTempoAttesa.Tag = "Process wait time in ms"
        Me.lblTempoAttesa.Text = "Process wait time in ms"
        Me.cmbLinguaStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLinguaStampa.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.cmbLinguaStampa.FormattingEnabled = True
        Me.cmbLinguaStampa.Items.AddRange(New Object() {"Italiano", "English", "Deutsch", "Français", "Russian", "Polski", "Slovensky", "Svenska", "Espanol", "Nederlands"})
        Me.cmbLinguaStampa.Location = New System.Drawing.Point(314, 262)
        Me.cmbLinguaStampa.Name = "cmbLinguaStampa"
        Me.cmbLinguaStampa.Size = New System.Drawing.Size(100, 21)
        Me.cmbLinguaStampa.TabIndex = 162
        Me.cmbPaese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaese.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.cmbPaese.FormattingEnabled = True
        Me.cmbPaese.Items.AddRange(New Object() {"Italiano", "English", "Deutsch", "Français", "Russian", "Polski", "Slovensky", "Svenska", "Espanol", "Nederlands"})
        Me.cmbPaese.Location = New System.Drawing.Point(110, 262)
        Me.cmbPaese.Name = "cmbPaese"
        Me.cmbPaese.Size = New System.Drawing.Size(100, 21)
        Me.cmbPaese.TabIndex = 161
        Me.lblLinguaStampa.AutoSize = True
        Me.lblLinguaStampa.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblLinguaStampa.Location = New System.Drawing.Point(242, 266)
        Me.lblLinguaStampa.Name = "lblLinguaStampa"
        Me.lblLinguaStampa.Size = New System.Drawing.Size(38, 13)
        Me.lblLinguaStampa.TabIndex = 160
        Me.lblLinguaStampa.Tag = "Print:"
        Me.lblLinguaStampa.Text = "Print:"
        Me.lblPaese.AutoSize = True
        Me.lblPaese.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblPaese.Location = New System.Drawing.Point(23, 266)
        Me.lblPaese.Name = "lblPaese"
        Me.lblPaese.Size = New System.Drawing.Size(58, 13)
        Me.lblPaese.TabIndex = 159
        Me.lblPaese.Tag = "Country:"
        Me.lblPaese.Text = "Country:"
        Me.picConfUser.Image = CType(resources.GetObject("picConfUser.Image"), System.Drawing.Image)
        Me.picConfUser.Location = New System.Drawing.Point(172, 68)
        Me.picConfUser.Name = "picConfUser"
        Me.picConfUser.Size = New System.Drawing.Size(90, 77)
        Me.picConfUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picConfUser.TabIndex = 0
        Me.picConfUser.TabStop = False
        Me.lblGardetroAddress.AutoSize = True
        Me.lblGardetroAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblGardetroAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGardetroAddress.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGardetroAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGardetroAddress.Location = New System.Drawing.Point(133, 17)
        Me.lblGardetroAddress.Name = "lblGardetroAddress"
        Me.lblGardetroAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGardetroAddress.Size = New System.Drawing.Size(191, 24)
        Me.lblGardetroAddress.TabIndex = 136
        Me.lblGardetroAddress.Text = "Città Esempio (XX) Via Esempio 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tel. +00-0000000000  Fax." & _
            "  +00-0000000001"
        Me.lblGardetroTitle.AutoSize = True
        Me.lblGardetroTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblGardetroTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGardetroTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGardetroTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGardetroTitle.Location = New System.Drawing.Point(133, 1)
        Me.lblGardetroTitle.Name = "lblGardetroTitle"
        Me.lblGardetroTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGardetroTitle.Size = New System.Drawing.Size(92, 15)
        Me.lblGardetroTitle.TabIndex = 135
        Me.lblGardetroTitle.Text = "Gardetro Est S.p.A."
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(122, 46)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 138
        Me.PictureBox3.TabStop = False
        Me.pnlHeaderGardetro.Controls.Add(Me.lblGardetroMail)
        Me.pnlHeaderGardetro.Controls.Add(Me.lblGardetroWeb)
        Me.pnlHeaderGardetro.Controls.Add(Me.lblGardetroTitle)
        Me.pnlHeaderGardetro.Controls.Add(Me.lblGardetroAddress)
        Me.pnlHeaderGardetro.Controls.Add(Me.PictureBox3)
        Me.pnlHeaderGardetro.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeaderGardetro.Name = "pnlHeaderGardetro"
        Me.pnlHeaderGardetro.Size = New System.Drawing.Size(330, 50)
        Me.pnlHeaderGardetro.TabIndex = 139
        Me.lblGardetroMail.AutoSize = True
        Me.lblGardetroMail.BackColor = System.Drawing.Color.Transparent
        Me.lblGardetroMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGardetroMail.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGardetroMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGardetroMail.Location = New System.Drawing.Point(241, 36)
        Me.lblGardetroMail.Name = "lblGardetroMail"
        Me.lblGardetroMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGardetroMail.Size = New System.Drawing.Size(82, 12)
        Me.lblGardetroMail.TabIndex = 140
        Me.lblGardetroMail.Text = "info@coldcalc.example"
        Me.lblGardetroWeb.AutoSize = True
        Me.lblGardetroWeb.BackColor = System.Drawing.Color.Transparent
        Me.lblGardetroWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGardetroWeb.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGardetroWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGardetroWeb.Location = New System.Drawing.Point(134, 36)
        Me.lblGardetroWeb.Name = "lblGardetroWeb"
        Me.lblGardetroWeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGardetroWeb.Size = New System.Drawing.Size(78, 12)
        Me.lblGardetroWeb.TabIndex = 139
        Me.lblGardetroWeb.Text = "www.coldcalc.example"
        Me.picBelnotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBelnotor.Image = CType(resources.GetObject("picBelnotor.Image"), System.Drawing.Image)
        Me.picBelnotor.Location = New System.Drawing.Point(0, 0)
        Me.picBelnotor.Name = "picBelnotor"
        Me.picBelnotor.Size = New System.Drawing.Size(330, 50)
        Me.picBelnotor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBelnotor.TabIndex = 141
        Me.picBelnotor.TabStop = False
        Me.picBelnotor.Visible = False
        Me.picTeldeDex.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTeldeDex.Image = CType(resources.GetObject("picTeldeDex.Image"), System.Drawing.Image)
        Me.picTeldeDex.Location = New System.Drawing.Point(0, 0)
        Me.picTeldeDex.Name = "picTeldeDex"
        Me.picTeldeDex.Size = New System.Drawing.Size(330, 50)
        Me.picTeldeDex.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTeldeDex.TabIndex = 140
        Me.picTeldeDex.TabStop = False
        Me.picTeldeDex.Visible = False
        Me.pnlHeader.Controls.Add(Me.panBrivetec)
        Me.pnlHeader.Controls.Add(Me.panCylatia)
        Me.pnlHeader.Controls.Add(Me.pnlHeaderGardetro)
        Me.pnlHeader.Controls.Add(Me.picTeldeDex)
        Me.pnlHeader.Controls.Add(Me.PictureBox2)
        Me.pnlHeader.Controls.Add(Me.lblHeaderTitle)
        Me.pnlHeader.Controls.Add(Me.picEvaporante)
        Me.pnlHeader.Controls.Add(Me.picRaffreddante)
        Me.pnlHeader.Controls.Add(Me.picBelnotor)
        Me.pnlHeader.Controls.Add(Me.picCondensante)
        Me.pnlHeader.Controls.Add(Me.picRiscaldante)
        Me.pnlHeader.Controls.Add(Me.panALTENO)
        Me.pnlHeader.Controls.Add(Me.pan4D)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(834, 50)
        Me.pnlHeader.TabIndex = 142
        Me.pnlHeader.Visible = False
        Me.panBrivetec.Controls.Add(Me.lblBrivetec4)
        Me.panBrivetec.Controls.Add(Me.lblBrivetec1)
        Me.panBrivetec.Controls.Add(Me.lblBrivetec2)
        Me.panBrivetec.Controls.Add(Me.lblBrivetec3)
        Me.panBrivetec.Controls.Add(Me.picBrivetec)
        Me.panBrivetec.Location = New System.Drawing.Point(0, 0)
        Me.panBrivetec.Name = "panBrivetec"
        Me.panBrivetec.Size = New System.Drawing.Size(355, 50)
        Me.panBrivetec.TabIndex = 141
        Me.panBrivetec.Visible = False
        Me.lblBrivetec4.AutoSize = True
        Me.lblBrivetec4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrivetec4.Location = New System.Drawing.Point(2, 38)
        Me.lblBrivetec4.Name = "lblBrivetec4"
        Me.lblBrivetec4.Size = New System.Drawing.Size(163, 12)
        Me.lblBrivetec4.TabIndex = 142
        Me.lblBrivetec4.Text = "Факс (000) 000-00-01 www.partner.example"
        Me.lblBrivetec1.AutoSize = True
        Me.lblBrivetec1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrivetec1.Location = New System.Drawing.Point(0, 2)
        Me.lblBrivetec1.Name = "lblBrivetec1"
        Me.lblBrivetec1.Size = New System.Drawing.Size(69, 12)
        Me.lblBrivetec1.TabIndex = 139
        Me.lblBrivetec1.Text = "<<ПАРТНЕР>>"
        Me.lblBrivetec2.AutoSize = True
        Me.lblBrivetec2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrivetec2.Location = New System.Drawing.Point(1, 14)
        Me.lblBrivetec2.Name = "lblBrivetec2"
        Me.lblBrivetec2.Size = New System.Drawing.Size(207, 12)
        Me.lblBrivetec2.TabIndex = 140
        Me.lblBrivetec2.Text = "000000 Город, ул. Примерная, д. 1"
        Me.lblBrivetec3.AutoSize = True
        Me.lblBrivetec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrivetec3.Location = New System.Drawing.Point(2, 26)
        Me.lblBrivetec3.Name = "lblBrivetec3"
        Me.lblBrivetec3.Size = New System.Drawing.Size(179, 12)
        Me.lblBrivetec3.TabIndex = 141
        Me.lblBrivetec3.Text = "Телефон (000) 000-00-00, (000) 000-00-02"
        Me.picBrivetec.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBrivetec.Image = CType(resources.GetObject("picBrivetec.Image"), System.Drawing.Image)
        Me.picBrivetec.Location = New System.Drawing.Point(130, 1)
        Me.picBrivetec.Name = "picBrivetec"
        Me.picBrivetec.Size = New System.Drawing.Size(323, 46)
        Me.picBrivetec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBrivetec.TabIndex = 138
        Me.picBrivetec.TabStop = False
        Me.panCylatia.Controls.Add(Me.picCylatia)
        Me.panCylatia.Location = New System.Drawing.Point(0, 0)
        Me.panCylatia.Name = "panCylatia"
        Me.panCylatia.Size = New System.Drawing.Size(330, 50)
        Me.panCylatia.TabIndex = 142
        Me.panCylatia.Visible = False
        Me.picCylatia.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCylatia.Image = CType(resources.GetObject("picCylatia.Image"), System.Drawing.Image)
        Me.picCylatia.Location = New System.Drawing.Point(5, 1)
        Me.picCylatia.Name = "picCylatia"
        Me.picCylatia.Size = New System.Drawing.Size(323, 46)
        Me.picCylatia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCylatia.TabIndex = 138
        Me.picCylatia.TabStop = False
        Me.lblHeaderTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderTitle.Location = New System.Drawing.Point(358, 8)
        Me.lblHeaderTitle.Name = "lblHeaderTitle"
        Me.lblHeaderTitle.Size = New System.Drawing.Size(243, 42)
        Me.lblHeaderTitle.TabIndex = 142
        Me.lblHeaderTitle.Text = "Title"
        Me.lblHeaderTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.panALTENO.Controls.Add(Me.picALTENO)
        Me.panALTENO.Location = New System.Drawing.Point(878, 69)
        Me.panALTENO.Name = "panALTENO"
        Me.panALTENO.Size = New System.Drawing.Size(355, 50)
        Me.panALTENO.TabIndex = 179
        Me.panALTENO.Visible = False
        Me.picALTENO.Cursor = System.Windows.Forms.Cursors.Default
        Me.picALTENO.Image = CType(resources.GetObject("picALTENO.Image"), System.Drawing.Image)
        Me.picALTENO.Location = New System.Drawing.Point(3, 0)
        Me.picALTENO.Name = "picALTENO"
        Me.picALTENO.Size = New System.Drawing.Size(135, 47)
        Me.picALTENO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picALTENO.TabIndex = 139
        Me.picALTENO.TabStop = False
        Me.pan4D.Controls.Add(Me.lbl4D)
        Me.pan4D.Controls.Add(Me.pic4D)
        Me.pan4D.Location = New System.Drawing.Point(900, 4)
        Me.pan4D.Name = "pan4D"
        Me.pan4D.Size = New System.Drawing.Size(355, 50)
        Me.pan4D.TabIndex = 178
        Me.pan4D.Visible = False
        Me.lbl4D.AutoSize = True
        Me.lbl4D.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4D.Location = New System.Drawing.Point(130, 7)
        Me.lbl4D.Name = "lbl4D"
        Me.lbl4D.Size = New System.Drawing.Size(140, 29)
        Me.lbl4D.TabIndex = 140
        Me.lbl4D.Text = "BRIRIVIK COILS"
        Me.pic4D.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic4D.Image = CType(resources.GetObject("pic4D.Image"), System.Drawing.Image)
        Me.pic4D.Location = New System.Drawing.Point(3, 0)
        Me.pic4D.Name = "pic4D"
        Me.pic4D.Size = New System.Drawing.Size(109, 42)
        Me.pic4D.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic4D.TabIndex = 139
        Me.pic4D.TabStop = False
        Me.pnlLoading.BackColor = System.Drawing.Color.DarkGray
        Me.pnlLoading.Controls.Add(Me.pnlLoadingCenter)
        Me.pnlLoading.Location = New System.Drawing.Point(1820, 8)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(490, 123)
        Me.pnlLoading.TabIndex = 167
        Me.pnlLoadingCenter.Controls.Add(Me.lblLoading)
        Me.pnlLoadingCenter.Controls.Add(Me.picLoading)
        Me.pnlLoadingCenter.Location = New System.Drawing.Point(50, 8)
        Me.pnlLoadingCenter.Name = "pnlLoadingCenter"
        Me.pnlLoadingCenter.Size = New System.Drawing.Size(233, 96)
        Me.pnlLoadingCenter.TabIndex = 1
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoading.Location = New System.Drawing.Point(122, 38)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(103, 24)
        Me.lblLoading.TabIndex = 1
        Me.lblLoading.Text = "Loading..."
        Me.picLoading.Image = CType(resources.GetObject("picLoading.Image"), System.Drawing.Image)
        Me.picLoading.Location = New System.Drawing.Point(0, 0)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(96, 96)
        Me.picLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLoading.TabIndex = 0
        Me.picLoading.TabStop = False
        Me.dimResult.Location = New System.Drawing.Point(1022, 90)
        Me.dimResult.Name = "dimResult"
        Me.dimResult.Size = New System.Drawing.Size(702, 495)
        Me.dimResult.TabIndex = 17
        Me.dimResult.Visible = False
        Me.ConfProductsColdRoom1.Location = New System.Drawing.Point(3, 50)
        Me.ConfProductsColdRoom1.Name = "ConfProductsColdRoom1"
        Me.ConfProductsColdRoom1.Size = New System.Drawing.Size(708, 513)
        Me.ConfProductsColdRoom1.TabIndex = 166
        Me.ConfProductsColdRoom1.Visible = False
        Me.ConfMaterials1.Location = New System.Drawing.Point(3, 50)
        Me.ConfMaterials1.Name = "ConfMaterials1"
        Me.ConfMaterials1.Size = New System.Drawing.Size(708, 513)
        Me.ConfMaterials1.TabIndex = 143
        Me.ConfMaterials1.Visible = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(846, 604)
        Me.Controls.Add(Me.pnlLoading)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlConf)
        Me.Controls.Add(Me.dimResult)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlAllUnitTypesPanel)
        Me.Controls.Add(Me.ConfProductsColdRoom1)
        Me.Controls.Add(Me.ConfMaterials1)
        Me.Controls.Add(Me.pnlDimProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "RenlaZo"
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUnitCoolers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCondensers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDryCooler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBrineCooler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.picMainTeldedex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMainBelnotor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMainCalmelix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMainCylatia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMain4D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMainALTENO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDimProduct.ResumeLayout(False)
        Me.pnlDimProduct.PerformLayout()
        CType(Me.picConfIsolation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConfProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDimTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDimGo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAllUnitTypesPanel.ResumeLayout(False)
        Me.pnlAllUnitTypesPanel.PerformLayout()
        Me.grpTypeCoolersDry.ResumeLayout(False)
        Me.grpTypeCoolersDry.PerformLayout()
        Me.pnlBottomCondensersBrine.ResumeLayout(False)
        Me.grpRows.ResumeLayout(False)
        Me.grpNoise.ResumeLayout(False)
        Me.grpNoise.PerformLayout()
        Me.grpFans.ResumeLayout(False)
        Me.grpFans.PerformLayout()
        Me.grpModules.ResumeLayout(False)
        Me.grpModules.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlBottomCoolersDry.ResumeLayout(False)
        Me.grpOptionalsCoolersDry.ResumeLayout(False)
        Me.grpOptionalsCoolersDry.PerformLayout()
        Me.grpFinPitch.ResumeLayout(False)
        Me.grpFinPitch.PerformLayout()
        Me.grpPolesCoolersDry.ResumeLayout(False)
        Me.grpPolesCoolersDry.PerformLayout()
        Me.pnlBrineDryNoiseAndSupply.ResumeLayout(False)
        Me.pnlBrineDryNoiseAndSupply.PerformLayout()
        Me.grpFansCoolersDry.ResumeLayout(False)
        Me.grpFansCoolersDry.PerformLayout()
        CType(Me.imgSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightCondensersBrine.ResumeLayout(False)
        Me.pnlRightCondensersBrine.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.picGo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.gridCondersersDry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUnitBrine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpREcalc.ResumeLayout(False)
        Me.grpREcalc.PerformLayout()
        CType(Me.picEvaporante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRaffreddante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCondensante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRiscaldante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOkLang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConf.ResumeLayout(False)
        Me.pnlConf.PerformLayout()
        CType(Me.picConfUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeaderGardetro.ResumeLayout(False)
        Me.pnlHeaderGardetro.PerformLayout()
        CType(Me.picBelnotor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeldeDex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.panBrivetec.ResumeLayout(False)
        Me.panBrivetec.PerformLayout()
        CType(Me.picBrivetec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCylatia.ResumeLayout(False)
        CType(Me.picCylatia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panALTENO.ResumeLayout(False)
        CType(Me.picALTENO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan4D.ResumeLayout(False)
        Me.pan4D.PerformLayout()
        CType(Me.pic4D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoading.ResumeLayout(False)
        Me.pnlLoadingCenter.ResumeLayout(False)
        Me.pnlLoadingCenter.PerformLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
