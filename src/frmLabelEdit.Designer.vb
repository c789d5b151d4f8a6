<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabelEdit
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnFont = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboSize = New System.Windows.Forms.ComboBox
        Me.coldial = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ul = New System.Windows.Forms.RadioButton
        Me.um = New System.Windows.Forms.RadioButton
        Me.ur = New System.Windows.Forms.RadioButton
        Me.cl = New System.Windows.Forms.RadioButton
        Me.cm = New System.Windows.Forms.RadioButton
        Me.cr = New System.Windows.Forms.RadioButton
        Me.ll = New System.Windows.Forms.RadioButton
        Me.lm = New System.Windows.Forms.RadioButton
        Me.lr = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cbxJustify = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbxField = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlText
        Me.PictureBox1.Location = New System.Drawing.Point(13, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(26, 24)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Colour"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(13, 66)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(26, 23)
        Me.btnFont.TabIndex = 2
        Me.btnFont.Text = "..."
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Font"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(95, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Size"
        '
        'cboSize
        '
        Me.cboSize.FormattingEnabled = True
        Me.cboSize.Location = New System.Drawing.Point(98, 118)
        Me.cboSize.Name = "cboSize"
        Me.cboSize.Size = New System.Drawing.Size(60, 21)
        Me.cboSize.TabIndex = 6
        '
        'coldial
        '
        '
        'FontDialog1
        '
        '
        'ul
        '
        Me.ul.AutoSize = True
        Me.ul.Location = New System.Drawing.Point(10, 118)
        Me.ul.Name = "ul"
        Me.ul.Size = New System.Drawing.Size(14, 13)
        Me.ul.TabIndex = 7
        Me.ul.TabStop = True
        Me.ul.UseVisualStyleBackColor = True
        '
        'um
        '
        Me.um.AutoSize = True
        Me.um.Location = New System.Drawing.Point(31, 118)
        Me.um.Name = "um"
        Me.um.Size = New System.Drawing.Size(14, 13)
        Me.um.TabIndex = 8
        Me.um.TabStop = True
        Me.um.UseVisualStyleBackColor = True
        '
        'ur
        '
        Me.ur.AutoSize = True
        Me.ur.Location = New System.Drawing.Point(51, 118)
        Me.ur.Name = "ur"
        Me.ur.Size = New System.Drawing.Size(14, 13)
        Me.ur.TabIndex = 9
        Me.ur.TabStop = True
        Me.ur.UseVisualStyleBackColor = True
        '
        'cl
        '
        Me.cl.AutoSize = True
        Me.cl.Location = New System.Drawing.Point(10, 137)
        Me.cl.Name = "cl"
        Me.cl.Size = New System.Drawing.Size(14, 13)
        Me.cl.TabIndex = 10
        Me.cl.TabStop = True
        Me.cl.UseVisualStyleBackColor = True
        '
        'cm
        '
        Me.cm.AutoSize = True
        Me.cm.Location = New System.Drawing.Point(31, 137)
        Me.cm.Name = "cm"
        Me.cm.Size = New System.Drawing.Size(14, 13)
        Me.cm.TabIndex = 11
        Me.cm.TabStop = True
        Me.cm.UseVisualStyleBackColor = True
        '
        'cr
        '
        Me.cr.AutoSize = True
        Me.cr.Location = New System.Drawing.Point(51, 137)
        Me.cr.Name = "cr"
        Me.cr.Size = New System.Drawing.Size(14, 13)
        Me.cr.TabIndex = 12
        Me.cr.TabStop = True
        Me.cr.UseVisualStyleBackColor = True
        '
        'll
        '
        Me.ll.AutoSize = True
        Me.ll.Location = New System.Drawing.Point(10, 156)
        Me.ll.Name = "ll"
        Me.ll.Size = New System.Drawing.Size(14, 13)
        Me.ll.TabIndex = 13
        Me.ll.TabStop = True
        Me.ll.UseVisualStyleBackColor = True
        '
        'lm
        '
        Me.lm.AutoSize = True
        Me.lm.Location = New System.Drawing.Point(31, 156)
        Me.lm.Name = "lm"
        Me.lm.Size = New System.Drawing.Size(14, 13)
        Me.lm.TabIndex = 14
        Me.lm.TabStop = True
        Me.lm.UseVisualStyleBackColor = True
        '
        'lr
        '
        Me.lr.AutoSize = True
        Me.lr.Location = New System.Drawing.Point(51, 156)
        Me.lr.Name = "lr"
        Me.lr.Size = New System.Drawing.Size(14, 13)
        Me.lr.TabIndex = 15
        Me.lr.TabStop = True
        Me.lr.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Position"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(156, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(75, 196)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cbxJustify
        '
        Me.cbxJustify.FormattingEnabled = True
        Me.cbxJustify.Location = New System.Drawing.Point(98, 73)
        Me.cbxJustify.Name = "cbxJustify"
        Me.cbxJustify.Size = New System.Drawing.Size(124, 21)
        Me.cbxJustify.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(95, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Justify"
        '
        'cbxField
        '
        Me.cbxField.FormattingEnabled = True
        Me.cbxField.Location = New System.Drawing.Point(98, 31)
        Me.cbxField.Name = "cbxField"
        Me.cbxField.Size = New System.Drawing.Size(124, 21)
        Me.cbxField.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(95, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Label Field"
        '
        'frmLabelEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(234, 231)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbxField)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbxJustify)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lr)
        Me.Controls.Add(Me.lm)
        Me.Controls.Add(Me.ll)
        Me.Controls.Add(Me.cr)
        Me.Controls.Add(Me.cm)
        Me.Controls.Add(Me.cl)
        Me.Controls.Add(Me.ur)
        Me.Controls.Add(Me.um)
        Me.Controls.Add(Me.ul)
        Me.Controls.Add(Me.cboSize)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnFont)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmLabelEdit"
        Me.Text = "Edit Label"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSize As System.Windows.Forms.ComboBox
    Friend WithEvents coldial As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ul As System.Windows.Forms.RadioButton
    Friend WithEvents um As System.Windows.Forms.RadioButton
    Friend WithEvents ur As System.Windows.Forms.RadioButton
    Friend WithEvents cl As System.Windows.Forms.RadioButton
    Friend WithEvents cm As System.Windows.Forms.RadioButton
    Friend WithEvents cr As System.Windows.Forms.RadioButton
    Friend WithEvents ll As System.Windows.Forms.RadioButton
    Friend WithEvents lm As System.Windows.Forms.RadioButton
    Friend WithEvents lr As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cbxJustify As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxField As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
