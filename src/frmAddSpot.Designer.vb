<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddSpot
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCallSign = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSpotId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboParseRule = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboPointStyle = New System.Windows.Forms.ComboBox
        Me.cbxShowSpot = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnColor = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.cbxCallSign = New System.Windows.Forms.CheckBox
        Me.cboCharSize = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUnitId = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.cbxLogMessages = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Display Name"
        '
        'txtCallSign
        '
        Me.txtCallSign.Location = New System.Drawing.Point(16, 113)
        Me.txtCallSign.Name = "txtCallSign"
        Me.txtCallSign.Size = New System.Drawing.Size(283, 20)
        Me.txtCallSign.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Beacon Name"
        '
        'txtSpotId
        '
        Me.txtSpotId.Location = New System.Drawing.Point(18, 30)
        Me.txtSpotId.Name = "txtSpotId"
        Me.txtSpotId.Size = New System.Drawing.Size(281, 20)
        Me.txtSpotId.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtSpotId, "Enter the Beacon Name – exactly as it is registered with the vendor")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Message Forwarding Rule"
        '
        'cboParseRule
        '
        Me.cboParseRule.FormattingEnabled = True
        Me.cboParseRule.Location = New System.Drawing.Point(16, 191)
        Me.cboParseRule.Name = "cboParseRule"
        Me.cboParseRule.Size = New System.Drawing.Size(283, 21)
        Me.cboParseRule.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 265)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(15, 281)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(282, 72)
        Me.txtDesc.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(224, 383)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(143, 383)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "OK"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(146, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "'Receive-From' Email Address"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(16, 152)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(283, 20)
        Me.txtEmail.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Symbol Style"
        '
        'cboPointStyle
        '
        Me.cboPointStyle.FormattingEnabled = True
        Me.cboPointStyle.Location = New System.Drawing.Point(14, 236)
        Me.cboPointStyle.Name = "cboPointStyle"
        Me.cboPointStyle.Size = New System.Drawing.Size(109, 21)
        Me.cboPointStyle.TabIndex = 5
        '
        'cbxShowSpot
        '
        Me.cbxShowSpot.AutoSize = True
        Me.cbxShowSpot.Location = New System.Drawing.Point(16, 360)
        Me.cbxShowSpot.Name = "cbxShowSpot"
        Me.cbxShowSpot.Size = New System.Drawing.Size(95, 17)
        Me.cbxShowSpot.TabIndex = 9
        Me.cbxShowSpot.Text = "Display symbol"
        Me.cbxShowSpot.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(275, 235)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'btnColor
        '
        Me.btnColor.Location = New System.Drawing.Point(249, 234)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(23, 23)
        Me.btnColor.TabIndex = 7
        Me.btnColor.UseVisualStyleBackColor = True
        '
        'cbxCallSign
        '
        Me.cbxCallSign.AutoSize = True
        Me.cbxCallSign.Location = New System.Drawing.Point(117, 360)
        Me.cbxCallSign.Name = "cbxCallSign"
        Me.cbxCallSign.Size = New System.Drawing.Size(89, 17)
        Me.cbxCallSign.TabIndex = 10
        Me.cbxCallSign.Text = "Display name"
        Me.cbxCallSign.UseVisualStyleBackColor = True
        '
        'cboCharSize
        '
        Me.cboCharSize.FormattingEnabled = True
        Me.cboCharSize.Location = New System.Drawing.Point(129, 236)
        Me.cboCharSize.Name = "cboCharSize"
        Me.cboCharSize.Size = New System.Drawing.Size(109, 21)
        Me.cboCharSize.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(126, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Size"
        '
        'txtUnitId
        '
        Me.txtUnitId.Location = New System.Drawing.Point(16, 70)
        Me.txtUnitId.Name = "txtUnitId"
        Me.txtUnitId.Size = New System.Drawing.Size(283, 20)
        Me.txtUnitId.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Beacon Unit ID (or IMEI)"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.GISModule.BeaconTools
        Me.PictureBox2.Location = New System.Drawing.Point(110, 383)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 24)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'cbxLogMessages
        '
        Me.cbxLogMessages.AutoSize = True
        Me.cbxLogMessages.Location = New System.Drawing.Point(212, 360)
        Me.cbxLogMessages.Name = "cbxLogMessages"
        Me.cbxLogMessages.Size = New System.Drawing.Size(95, 17)
        Me.cbxLogMessages.TabIndex = 22
        Me.cbxLogMessages.Text = "Log Messages"
        Me.cbxLogMessages.UseVisualStyleBackColor = True
        '
        'frmAddSpot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 419)
        Me.Controls.Add(Me.cbxLogMessages)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.txtUnitId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboCharSize)
        Me.Controls.Add(Me.cbxCallSign)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cbxShowSpot)
        Me.Controls.Add(Me.cboPointStyle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboParseRule)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSpotId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCallSign)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAddSpot"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Add Beacon"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCallSign As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSpotId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboParseRule As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboPointStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cbxShowSpot As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cbxCallSign As System.Windows.Forms.CheckBox
    Friend WithEvents cboCharSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUnitId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cbxLogMessages As System.Windows.Forms.CheckBox
End Class
