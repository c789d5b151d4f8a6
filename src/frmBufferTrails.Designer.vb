<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBufferTrails
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Overloads Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents btnBuffer As System.Windows.Forms.Button
    Public WithEvents txtBuffer1 As System.Windows.Forms.TextBox
    Public WithEvents chkShowBuffers As System.Windows.Forms.CheckBox
    Public WithEvents cboRoute As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnBuffer = New System.Windows.Forms.Button
        Me.txtBuffer1 = New System.Windows.Forms.TextBox
        Me.chkShowBuffers = New System.Windows.Forms.CheckBox
        Me.cboRoute = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBuffer2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBuffer3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBuffer4 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtBuffer5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBuffer6 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtBuffer7 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtBuffer8 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBuffer9 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtBuffer10 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Button10 = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Location = New System.Drawing.Point(272, 325)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(73, 25)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnBuffer
        '
        Me.btnBuffer.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuffer.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBuffer.Enabled = False
        Me.btnBuffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuffer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBuffer.Location = New System.Drawing.Point(193, 325)
        Me.btnBuffer.Name = "btnBuffer"
        Me.btnBuffer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuffer.Size = New System.Drawing.Size(73, 25)
        Me.btnBuffer.TabIndex = 4
        Me.btnBuffer.Text = "OK"
        Me.btnBuffer.UseVisualStyleBackColor = False
        '
        'txtBuffer1
        '
        Me.txtBuffer1.AcceptsReturn = True
        Me.txtBuffer1.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer1.Location = New System.Drawing.Point(88, 53)
        Me.txtBuffer1.MaxLength = 0
        Me.txtBuffer1.Name = "txtBuffer1"
        Me.txtBuffer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer1.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer1.TabIndex = 2
        '
        'chkShowBuffers
        '
        Me.chkShowBuffers.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowBuffers.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowBuffers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowBuffers.Location = New System.Drawing.Point(13, 330)
        Me.chkShowBuffers.Name = "chkShowBuffers"
        Me.chkShowBuffers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowBuffers.Size = New System.Drawing.Size(100, 17)
        Me.chkShowBuffers.TabIndex = 1
        Me.chkShowBuffers.Text = "Show Buffer(s)"
        Me.chkShowBuffers.UseVisualStyleBackColor = False
        '
        'cboRoute
        '
        Me.cboRoute.BackColor = System.Drawing.SystemColors.Window
        Me.cboRoute.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRoute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoute.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRoute.Location = New System.Drawing.Point(10, 26)
        Me.cboRoute.Name = "cboRoute"
        Me.cboRoute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRoute.Size = New System.Drawing.Size(335, 21)
        Me.cboRoute.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(238, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(53, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "meters"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Buffer Width 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Select route to buffer"
        '
        'txtBuffer2
        '
        Me.txtBuffer2.AcceptsReturn = True
        Me.txtBuffer2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer2.Location = New System.Drawing.Point(88, 79)
        Me.txtBuffer2.MaxLength = 0
        Me.txtBuffer2.Name = "txtBuffer2"
        Me.txtBuffer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer2.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer2.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(238, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(53, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "meters"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(7, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(75, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Buffer Width 2"
        '
        'txtBuffer3
        '
        Me.txtBuffer3.AcceptsReturn = True
        Me.txtBuffer3.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer3.Location = New System.Drawing.Point(88, 105)
        Me.txtBuffer3.MaxLength = 0
        Me.txtBuffer3.Name = "txtBuffer3"
        Me.txtBuffer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer3.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer3.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(238, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 17)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "meters"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(75, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Buffer Width 3"
        '
        'txtBuffer4
        '
        Me.txtBuffer4.AcceptsReturn = True
        Me.txtBuffer4.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer4.Location = New System.Drawing.Point(88, 131)
        Me.txtBuffer4.MaxLength = 0
        Me.txtBuffer4.Name = "txtBuffer4"
        Me.txtBuffer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer4.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer4.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(238, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "meters"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(75, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Buffer Width 4"
        '
        'txtBuffer5
        '
        Me.txtBuffer5.AcceptsReturn = True
        Me.txtBuffer5.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer5.Location = New System.Drawing.Point(88, 157)
        Me.txtBuffer5.MaxLength = 0
        Me.txtBuffer5.Name = "txtBuffer5"
        Me.txtBuffer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer5.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer5.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(238, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(53, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "meters"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(7, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(75, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Buffer Width 5"
        '
        'txtBuffer6
        '
        Me.txtBuffer6.AcceptsReturn = True
        Me.txtBuffer6.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer6.Location = New System.Drawing.Point(88, 183)
        Me.txtBuffer6.MaxLength = 0
        Me.txtBuffer6.Name = "txtBuffer6"
        Me.txtBuffer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer6.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer6.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(238, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(53, 17)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "meters"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(7, 186)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(75, 17)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Buffer Width 6"
        '
        'txtBuffer7
        '
        Me.txtBuffer7.AcceptsReturn = True
        Me.txtBuffer7.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer7.Location = New System.Drawing.Point(88, 209)
        Me.txtBuffer7.MaxLength = 0
        Me.txtBuffer7.Name = "txtBuffer7"
        Me.txtBuffer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer7.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer7.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(238, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(53, 17)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "meters"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(7, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(75, 17)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Buffer Width 7"
        '
        'txtBuffer8
        '
        Me.txtBuffer8.AcceptsReturn = True
        Me.txtBuffer8.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer8.Location = New System.Drawing.Point(88, 235)
        Me.txtBuffer8.MaxLength = 0
        Me.txtBuffer8.Name = "txtBuffer8"
        Me.txtBuffer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer8.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer8.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(238, 238)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(53, 17)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "meters"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(7, 238)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(75, 17)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Buffer Width 8"
        '
        'txtBuffer9
        '
        Me.txtBuffer9.AcceptsReturn = True
        Me.txtBuffer9.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer9.Location = New System.Drawing.Point(88, 261)
        Me.txtBuffer9.MaxLength = 0
        Me.txtBuffer9.Name = "txtBuffer9"
        Me.txtBuffer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer9.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer9.TabIndex = 29
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(238, 264)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(53, 17)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "meters"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(7, 264)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(75, 17)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Buffer Width 9"
        '
        'txtBuffer10
        '
        Me.txtBuffer10.AcceptsReturn = True
        Me.txtBuffer10.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuffer10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuffer10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuffer10.Location = New System.Drawing.Point(88, 287)
        Me.txtBuffer10.MaxLength = 0
        Me.txtBuffer10.Name = "txtBuffer10"
        Me.txtBuffer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuffer10.Size = New System.Drawing.Size(142, 20)
        Me.txtBuffer10.TabIndex = 32
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(238, 290)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(53, 17)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "meters"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(7, 290)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(84, 17)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Buffer Width 10"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(297, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 35
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Blue
        Me.PictureBox1.Location = New System.Drawing.Point(325, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(325, 79)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 38
        Me.PictureBox2.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(297, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 37
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Teal
        Me.PictureBox3.Location = New System.Drawing.Point(325, 105)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 40
        Me.PictureBox3.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(297, 105)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 39
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(325, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.TabIndex = 42
        Me.PictureBox4.TabStop = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(297, 131)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 20)
        Me.Button4.TabIndex = 41
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Cyan
        Me.PictureBox5.Location = New System.Drawing.Point(325, 157)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 44
        Me.PictureBox5.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(297, 157)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 20)
        Me.Button5.TabIndex = 43
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(325, 183)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.TabIndex = 46
        Me.PictureBox6.TabStop = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(297, 183)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(20, 20)
        Me.Button6.TabIndex = 45
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Lime
        Me.PictureBox7.Location = New System.Drawing.Point(325, 209)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.TabIndex = 48
        Me.PictureBox7.TabStop = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(297, 209)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(20, 20)
        Me.Button7.TabIndex = 47
        Me.Button7.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox8.Location = New System.Drawing.Point(325, 235)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox8.TabIndex = 50
        Me.PictureBox8.TabStop = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(297, 235)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(20, 20)
        Me.Button8.TabIndex = 49
        Me.Button8.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(325, 261)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox9.TabIndex = 52
        Me.PictureBox9.TabStop = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(297, 261)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 20)
        Me.Button9.TabIndex = 51
        Me.Button9.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Red
        Me.PictureBox10.Location = New System.Drawing.Point(325, 287)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox10.TabIndex = 54
        Me.PictureBox10.TabStop = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(297, 287)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(20, 20)
        Me.Button10.TabIndex = 53
        Me.Button10.UseVisualStyleBackColor = True
        '
        'frmBufferTrails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(357, 365)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtBuffer10)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtBuffer9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtBuffer8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtBuffer7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtBuffer6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtBuffer5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtBuffer4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtBuffer3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtBuffer2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnBuffer)
        Me.Controls.Add(Me.txtBuffer1)
        Me.Controls.Add(Me.chkShowBuffers)
        Me.Controls.Add(Me.cboRoute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBufferTrails"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buffer Route"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtBuffer2 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtBuffer3 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtBuffer4 As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtBuffer5 As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents txtBuffer6 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents txtBuffer7 As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents txtBuffer8 As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents txtBuffer9 As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents txtBuffer10 As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
#End Region
End Class
