<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGpsMic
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboPointStyle = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnColor = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.cboCharSize = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUnitId = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.grpGPSMic = New System.Windows.Forms.GroupBox
        Me.rbTransmit = New System.Windows.Forms.RadioButton
        Me.rbBase = New System.Windows.Forms.RadioButton
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbxVisible = New System.Windows.Forms.CheckBox
        Me.rdbGPSLine = New System.Windows.Forms.RadioButton
        Me.rdbGPSPoint = New System.Windows.Forms.RadioButton
        Me.rdbGPSNone = New System.Windows.Forms.RadioButton
        Me.cbxCallSign = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGPSMic.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(9, 163)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(231, 72)
        Me.txtDesc.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(157, 362)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(76, 362)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.Text = "OK"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Point Style"
        '
        'cboPointStyle
        '
        Me.cboPointStyle.FormattingEnabled = True
        Me.cboPointStyle.Location = New System.Drawing.Point(8, 118)
        Me.cboPointStyle.Name = "cboPointStyle"
        Me.cboPointStyle.Size = New System.Drawing.Size(93, 21)
        Me.cboPointStyle.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(208, 118)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'btnColor
        '
        Me.btnColor.Location = New System.Drawing.Point(179, 118)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(23, 23)
        Me.btnColor.TabIndex = 4
        Me.btnColor.UseVisualStyleBackColor = True
        '
        'cboCharSize
        '
        Me.cboCharSize.FormattingEnabled = True
        Me.cboCharSize.Location = New System.Drawing.Point(108, 118)
        Me.cboCharSize.Name = "cboCharSize"
        Me.cboCharSize.Size = New System.Drawing.Size(65, 21)
        Me.cboCharSize.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(108, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Size"
        '
        'txtUnitId
        '
        Me.txtUnitId.Location = New System.Drawing.Point(9, 31)
        Me.txtUnitId.Name = "txtUnitId"
        Me.txtUnitId.Size = New System.Drawing.Size(220, 20)
        Me.txtUnitId.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Unit ID/Username"
        '
        'grpGPSMic
        '
        Me.grpGPSMic.Controls.Add(Me.rbTransmit)
        Me.grpGPSMic.Controls.Add(Me.rbBase)
        Me.grpGPSMic.Location = New System.Drawing.Point(8, 315)
        Me.grpGPSMic.Name = "grpGPSMic"
        Me.grpGPSMic.Size = New System.Drawing.Size(232, 41)
        Me.grpGPSMic.TabIndex = 22
        Me.grpGPSMic.TabStop = False
        Me.grpGPSMic.Text = "Type"
        '
        'rbTransmit
        '
        Me.rbTransmit.AutoSize = True
        Me.rbTransmit.Location = New System.Drawing.Point(118, 18)
        Me.rbTransmit.Name = "rbTransmit"
        Me.rbTransmit.Size = New System.Drawing.Size(80, 17)
        Me.rbTransmit.TabIndex = 9
        Me.rbTransmit.TabStop = True
        Me.rbTransmit.Text = "Transmitted"
        Me.rbTransmit.UseVisualStyleBackColor = True
        '
        'rbBase
        '
        Me.rbBase.AutoSize = True
        Me.rbBase.Location = New System.Drawing.Point(11, 18)
        Me.rbBase.Name = "rbBase"
        Me.rbBase.Size = New System.Drawing.Size(96, 17)
        Me.rbBase.TabIndex = 8
        Me.rbBase.TabStop = True
        Me.rbBase.Text = "Direct Connect"
        Me.rbBase.UseVisualStyleBackColor = True
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(9, 74)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(220, 20)
        Me.txtGroup.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Group ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxVisible)
        Me.GroupBox1.Controls.Add(Me.rdbGPSLine)
        Me.GroupBox1.Controls.Add(Me.rdbGPSPoint)
        Me.GroupBox1.Controls.Add(Me.rdbGPSNone)
        Me.GroupBox1.Controls.Add(Me.cbxCallSign)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 242)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 67)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GPS Display"
        '
        'cbxVisible
        '
        Me.cbxVisible.AutoSize = True
        Me.cbxVisible.Location = New System.Drawing.Point(9, 19)
        Me.cbxVisible.Name = "cbxVisible"
        Me.cbxVisible.Size = New System.Drawing.Size(96, 17)
        Me.cbxVisible.TabIndex = 12
        Me.cbxVisible.Text = "Display Marker"
        Me.cbxVisible.UseVisualStyleBackColor = True
        '
        'rdbGPSLine
        '
        Me.rdbGPSLine.AutoSize = True
        Me.rdbGPSLine.Location = New System.Drawing.Point(150, 42)
        Me.rdbGPSLine.Name = "rdbGPSLine"
        Me.rdbGPSLine.Size = New System.Drawing.Size(76, 17)
        Me.rdbGPSLine.TabIndex = 11
        Me.rdbGPSLine.TabStop = True
        Me.rdbGPSLine.Text = "Track Line"
        Me.rdbGPSLine.UseVisualStyleBackColor = True
        '
        'rdbGPSPoint
        '
        Me.rdbGPSPoint.AutoSize = True
        Me.rdbGPSPoint.Location = New System.Drawing.Point(66, 42)
        Me.rdbGPSPoint.Name = "rdbGPSPoint"
        Me.rdbGPSPoint.Size = New System.Drawing.Size(80, 17)
        Me.rdbGPSPoint.TabIndex = 10
        Me.rdbGPSPoint.TabStop = True
        Me.rdbGPSPoint.Text = "Track Point"
        Me.rdbGPSPoint.UseVisualStyleBackColor = True
        '
        'rdbGPSNone
        '
        Me.rdbGPSNone.AutoSize = True
        Me.rdbGPSNone.Location = New System.Drawing.Point(11, 42)
        Me.rdbGPSNone.Name = "rdbGPSNone"
        Me.rdbGPSNone.Size = New System.Drawing.Size(51, 17)
        Me.rdbGPSNone.TabIndex = 9
        Me.rdbGPSNone.TabStop = True
        Me.rdbGPSNone.Text = "None"
        Me.rdbGPSNone.UseVisualStyleBackColor = True
        '
        'cbxCallSign
        '
        Me.cbxCallSign.AutoSize = True
        Me.cbxCallSign.Location = New System.Drawing.Point(118, 19)
        Me.cbxCallSign.Name = "cbxCallSign"
        Me.cbxCallSign.Size = New System.Drawing.Size(96, 17)
        Me.cbxCallSign.TabIndex = 8
        Me.cbxCallSign.Text = "Display Unit ID"
        Me.cbxCallSign.UseVisualStyleBackColor = True
        '
        'frmGpsMic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 397)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpGPSMic)
        Me.Controls.Add(Me.txtUnitId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboCharSize)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cboPointStyle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmGpsMic"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Add GPS Radio"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGPSMic.ResumeLayout(False)
        Me.grpGPSMic.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboPointStyle As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cboCharSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUnitId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpGPSMic As System.Windows.Forms.GroupBox
    Friend WithEvents rbTransmit As System.Windows.Forms.RadioButton
    Friend WithEvents rbBase As System.Windows.Forms.RadioButton
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxCallSign As System.Windows.Forms.CheckBox
    Friend WithEvents rdbGPSLine As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGPSPoint As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGPSNone As System.Windows.Forms.RadioButton
    Friend WithEvents cbxVisible As System.Windows.Forms.CheckBox
End Class
