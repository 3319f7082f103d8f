<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DimPrint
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DimPrint))
        Me.lblOperator = New System.Windows.Forms.Label
        Me.txtOperator = New System.Windows.Forms.TextBox
        Me.lblClient = New System.Windows.Forms.Label
        Me.txtClient = New System.Windows.Forms.TextBox
        Me.lblAttentionOf = New System.Windows.Forms.Label
        Me.txtAttentionOf = New System.Windows.Forms.TextBox
        Me.lblYourRif = New System.Windows.Forms.Label
        Me.txtYourRif = New System.Windows.Forms.TextBox
        Me.lblOurRif = New System.Windows.Forms.Label
        Me.txtOurRif = New System.Windows.Forms.TextBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.txtHeader = New System.Windows.Forms.TextBox
        Me.lblTrailer = New System.Windows.Forms.Label
        Me.txtTrailer = New System.Windows.Forms.TextBox
        Me.chkPrintNotes = New System.Windows.Forms.CheckBox
        Me.chkPrintDrawing = New System.Windows.Forms.CheckBox
        Me.picPrint = New System.Windows.Forms.PictureBox
        Me.picCancel = New System.Windows.Forms.PictureBox
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOperator
        '
        Me.lblOperator.AutoSize = True
        Me.lblOperator.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperator.Location = New System.Drawing.Point(20, 23)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(59, 13)
        Me.lblOperator.TabIndex = 0
        Me.lblOperator.Tag = "Operator:"
        Me.lblOperator.Text = "Operator:"
        '
        'txtOperator
        '
        Me.txtOperator.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperator.Location = New System.Drawing.Point(150, 20)
        Me.txtOperator.Name = "txtOperator"
        Me.txtOperator.Size = New System.Drawing.Size(420, 22)
        Me.txtOperator.TabIndex = 1
        '
        'lblClient
        '
        Me.lblClient.AutoSize = True
        Me.lblClient.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClient.Location = New System.Drawing.Point(20, 53)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(42, 13)
        Me.lblClient.TabIndex = 2
        Me.lblClient.Tag = "Client:"
        Me.lblClient.Text = "Client:"
        '
        'txtClient
        '
        Me.txtClient.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClient.Location = New System.Drawing.Point(150, 50)
        Me.txtClient.Name = "txtClient"
        Me.txtClient.Size = New System.Drawing.Size(420, 22)
        Me.txtClient.TabIndex = 3
        '
        'lblAttentionOf
        '
        Me.lblAttentionOf.AutoSize = True
        Me.lblAttentionOf.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttentionOf.Location = New System.Drawing.Point(20, 83)
        Me.lblAttentionOf.Name = "lblAttentionOf"
        Me.lblAttentionOf.Size = New System.Drawing.Size(78, 13)
        Me.lblAttentionOf.TabIndex = 4
        Me.lblAttentionOf.Tag = "Attention of:"
        Me.lblAttentionOf.Text = "Attention of:"
        '
        'txtAttentionOf
        '
        Me.txtAttentionOf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttentionOf.Location = New System.Drawing.Point(150, 80)
        Me.txtAttentionOf.Name = "txtAttentionOf"
        Me.txtAttentionOf.Size = New System.Drawing.Size(420, 22)
        Me.txtAttentionOf.TabIndex = 5
        '
        'lblYourRif
        '
        Me.lblYourRif.AutoSize = True
        Me.lblYourRif.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYourRif.Location = New System.Drawing.Point(20, 113)
        Me.lblYourRif.Name = "lblYourRif"
        Me.lblYourRif.Size = New System.Drawing.Size(60, 13)
        Me.lblYourRif.TabIndex = 6
        Me.lblYourRif.Tag = "Your ref.:"
        Me.lblYourRif.Text = "Your ref.:"
        '
        'txtYourRif
        '
        Me.txtYourRif.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYourRif.Location = New System.Drawing.Point(150, 110)
        Me.txtYourRif.Name = "txtYourRif"
        Me.txtYourRif.Size = New System.Drawing.Size(420, 22)
        Me.txtYourRif.TabIndex = 7
        '
        'lblOurRif
        '
        Me.lblOurRif.AutoSize = True
        Me.lblOurRif.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOurRif.Location = New System.Drawing.Point(20, 143)
        Me.lblOurRif.Name = "lblOurRif"
        Me.lblOurRif.Size = New System.Drawing.Size(57, 13)
        Me.lblOurRif.TabIndex = 8
        Me.lblOurRif.Tag = "Our ref.:"
        Me.lblOurRif.Text = "Our ref.:"
        '
        'txtOurRif
        '
        Me.txtOurRif.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOurRif.Location = New System.Drawing.Point(150, 140)
        Me.txtOurRif.Name = "txtOurRif"
        Me.txtOurRif.Size = New System.Drawing.Size(420, 22)
        Me.txtOurRif.TabIndex = 9
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(20, 173)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(50, 13)
        Me.lblHeader.TabIndex = 10
        Me.lblHeader.Tag = "Header:"
        Me.lblHeader.Text = "Header:"
        '
        'txtHeader
        '
        Me.txtHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeader.Location = New System.Drawing.Point(150, 170)
        Me.txtHeader.Multiline = True
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHeader.Size = New System.Drawing.Size(420, 55)
        Me.txtHeader.TabIndex = 11
        '
        'lblTrailer
        '
        Me.lblTrailer.AutoSize = True
        Me.lblTrailer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrailer.Location = New System.Drawing.Point(20, 238)
        Me.lblTrailer.Name = "lblTrailer"
        Me.lblTrailer.Size = New System.Drawing.Size(46, 13)
        Me.lblTrailer.TabIndex = 12
        Me.lblTrailer.Tag = "Trailer:"
        Me.lblTrailer.Text = "Trailer:"
        '
        'txtTrailer
        '
        Me.txtTrailer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrailer.Location = New System.Drawing.Point(150, 235)
        Me.txtTrailer.Multiline = True
        Me.txtTrailer.Name = "txtTrailer"
        Me.txtTrailer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTrailer.Size = New System.Drawing.Size(420, 55)
        Me.txtTrailer.TabIndex = 13
        '
        'chkPrintNotes
        '
        Me.chkPrintNotes.AutoSize = True
        Me.chkPrintNotes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintNotes.Location = New System.Drawing.Point(150, 300)
        Me.chkPrintNotes.Name = "chkPrintNotes"
        Me.chkPrintNotes.Size = New System.Drawing.Size(85, 17)
        Me.chkPrintNotes.TabIndex = 14
        Me.chkPrintNotes.Tag = "Print notes"
        Me.chkPrintNotes.Text = "Print notes"
        Me.chkPrintNotes.UseVisualStyleBackColor = True
        Me.chkPrintNotes.Visible = False
        '
        'chkPrintDrawing
        '
        Me.chkPrintDrawing.AutoSize = True
        Me.chkPrintDrawing.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintDrawing.Location = New System.Drawing.Point(330, 300)
        Me.chkPrintDrawing.Name = "chkPrintDrawing"
        Me.chkPrintDrawing.Size = New System.Drawing.Size(97, 17)
        Me.chkPrintDrawing.TabIndex = 15
        Me.chkPrintDrawing.Tag = "Print drawing"
        Me.chkPrintDrawing.Text = "Print drawing"
        Me.chkPrintDrawing.UseVisualStyleBackColor = True
        Me.chkPrintDrawing.Visible = False
        '
        'picPrint
        '
        Me.picPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
        Me.picPrint.Location = New System.Drawing.Point(234, 333)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(48, 48)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPrint.TabIndex = 16
        Me.picPrint.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCancel.Image = CType(resources.GetObject("picCancel.Image"), System.Drawing.Image)
        Me.picCancel.Location = New System.Drawing.Point(318, 333)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(48, 48)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 17
        Me.picCancel.TabStop = False
        '
        'DimPrint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picPrint)
        Me.Controls.Add(Me.chkPrintDrawing)
        Me.Controls.Add(Me.chkPrintNotes)
        Me.Controls.Add(Me.txtTrailer)
        Me.Controls.Add(Me.lblTrailer)
        Me.Controls.Add(Me.txtHeader)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.txtOurRif)
        Me.Controls.Add(Me.lblOurRif)
        Me.Controls.Add(Me.txtYourRif)
        Me.Controls.Add(Me.lblYourRif)
        Me.Controls.Add(Me.txtAttentionOf)
        Me.Controls.Add(Me.lblAttentionOf)
        Me.Controls.Add(Me.txtClient)
        Me.Controls.Add(Me.lblClient)
        Me.Controls.Add(Me.txtOperator)
        Me.Controls.Add(Me.lblOperator)
        Me.Name = "DimPrint"
        Me.Size = New System.Drawing.Size(600, 400)
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblOperator As System.Windows.Forms.Label
    Friend WithEvents txtOperator As System.Windows.Forms.TextBox
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents txtClient As System.Windows.Forms.TextBox
    Friend WithEvents lblAttentionOf As System.Windows.Forms.Label
    Friend WithEvents txtAttentionOf As System.Windows.Forms.TextBox
    Friend WithEvents lblYourRif As System.Windows.Forms.Label
    Friend WithEvents txtYourRif As System.Windows.Forms.TextBox
    Friend WithEvents lblOurRif As System.Windows.Forms.Label
    Public WithEvents txtOurRif As System.Windows.Forms.TextBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents lblTrailer As System.Windows.Forms.Label
    Friend WithEvents txtTrailer As System.Windows.Forms.TextBox
    Public WithEvents chkPrintNotes As System.Windows.Forms.CheckBox
    Public WithEvents chkPrintDrawing As System.Windows.Forms.CheckBox
    Friend WithEvents picPrint As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox

End Class
