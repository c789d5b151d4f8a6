<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjector
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents lvwParameters As AxComctlLib.AxListView
	Public WithEvents txtFilePath As System.Windows.Forms.TextBox
	Public WithEvents btnSelectFromFile As System.Windows.Forms.Button
	Public WithEvents gbFromFile As System.Windows.Forms.GroupBox
	Public WithEvents rbSelectFromList As System.Windows.Forms.RadioButton
	Public WithEvents rbSelectFromFile As System.Windows.Forms.RadioButton
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public WithEvents rbProjected As System.Windows.Forms.RadioButton
	Public WithEvents rbGeographic As System.Windows.Forms.RadioButton
	Public WithEvents cboCoordinateSystem As System.Windows.Forms.ComboBox
	Public WithEvents gbStandard As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjector))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lvwParameters = New AxComctlLib.AxListView
		Me.gbFromFile = New System.Windows.Forms.GroupBox
		Me.txtFilePath = New System.Windows.Forms.TextBox
		Me.btnSelectFromFile = New System.Windows.Forms.Button
		Me.rbSelectFromList = New System.Windows.Forms.RadioButton
		Me.rbSelectFromFile = New System.Windows.Forms.RadioButton
		Me.cmdClose = New System.Windows.Forms.Button
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.gbStandard = New System.Windows.Forms.GroupBox
		Me.rbProjected = New System.Windows.Forms.RadioButton
		Me.rbGeographic = New System.Windows.Forms.RadioButton
		Me.cboCoordinateSystem = New System.Windows.Forms.ComboBox
		CType(Me.lvwParameters, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbFromFile.SuspendLayout()
		Me.gbStandard.SuspendLayout()
		Me.SuspendLayout()
		'
		'lvwParameters
		'
		Me.lvwParameters.Location = New System.Drawing.Point(248, 8)
		Me.lvwParameters.Name = "lvwParameters"
		Me.lvwParameters.OcxState = CType(resources.GetObject("lvwParameters.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lvwParameters.Size = New System.Drawing.Size(169, 65)
		Me.lvwParameters.TabIndex = 10
		'
		'gbFromFile
		'
		Me.gbFromFile.BackColor = System.Drawing.SystemColors.Control
		Me.gbFromFile.Controls.Add(Me.txtFilePath)
		Me.gbFromFile.Controls.Add(Me.btnSelectFromFile)
		Me.gbFromFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.gbFromFile.Location = New System.Drawing.Point(-80, 208)
		Me.gbFromFile.Name = "gbFromFile"
		Me.gbFromFile.Padding = New System.Windows.Forms.Padding(0)
		Me.gbFromFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbFromFile.Size = New System.Drawing.Size(417, 121)
		Me.gbFromFile.TabIndex = 5
		Me.gbFromFile.TabStop = False
		'
		'txtFilePath
		'
		Me.txtFilePath.AcceptsReturn = True
		Me.txtFilePath.BackColor = System.Drawing.SystemColors.Menu
		Me.txtFilePath.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFilePath.Enabled = False
		Me.txtFilePath.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFilePath.Location = New System.Drawing.Point(16, 56)
		Me.txtFilePath.MaxLength = 0
		Me.txtFilePath.Name = "txtFilePath"
		Me.txtFilePath.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFilePath.Size = New System.Drawing.Size(321, 20)
		Me.txtFilePath.TabIndex = 7
		'
		'btnSelectFromFile
		'
		Me.btnSelectFromFile.BackColor = System.Drawing.SystemColors.Control
		Me.btnSelectFromFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSelectFromFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSelectFromFile.Location = New System.Drawing.Point(344, 56)
		Me.btnSelectFromFile.Name = "btnSelectFromFile"
		Me.btnSelectFromFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSelectFromFile.Size = New System.Drawing.Size(57, 25)
		Me.btnSelectFromFile.TabIndex = 6
		Me.btnSelectFromFile.Text = "Select"
		Me.btnSelectFromFile.UseVisualStyleBackColor = False
		'
		'rbSelectFromList
		'
		Me.rbSelectFromList.BackColor = System.Drawing.SystemColors.Control
		Me.rbSelectFromList.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbSelectFromList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbSelectFromList.Location = New System.Drawing.Point(16, 8)
		Me.rbSelectFromList.Name = "rbSelectFromList"
		Me.rbSelectFromList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbSelectFromList.Size = New System.Drawing.Size(233, 33)
		Me.rbSelectFromList.TabIndex = 3
		Me.rbSelectFromList.TabStop = True
		Me.rbSelectFromList.Text = "Select from standard Coordinate Systems"
		Me.rbSelectFromList.UseVisualStyleBackColor = False
		'
		'rbSelectFromFile
		'
		Me.rbSelectFromFile.BackColor = System.Drawing.SystemColors.Control
		Me.rbSelectFromFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbSelectFromFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbSelectFromFile.Location = New System.Drawing.Point(16, 40)
		Me.rbSelectFromFile.Name = "rbSelectFromFile"
		Me.rbSelectFromFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbSelectFromFile.Size = New System.Drawing.Size(113, 25)
		Me.rbSelectFromFile.TabIndex = 2
		Me.rbSelectFromFile.TabStop = True
		Me.rbSelectFromFile.Text = "Select from file"
		Me.rbSelectFromFile.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(352, 232)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(85, 31)
		Me.cmdClose.TabIndex = 1
		Me.cmdClose.Text = "OK"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'gbStandard
		'
		Me.gbStandard.BackColor = System.Drawing.SystemColors.Control
		Me.gbStandard.Controls.Add(Me.rbProjected)
		Me.gbStandard.Controls.Add(Me.rbGeographic)
		Me.gbStandard.Controls.Add(Me.cboCoordinateSystem)
		Me.gbStandard.ForeColor = System.Drawing.SystemColors.ControlText
		Me.gbStandard.Location = New System.Drawing.Point(16, 80)
		Me.gbStandard.Name = "gbStandard"
		Me.gbStandard.Padding = New System.Windows.Forms.Padding(0)
		Me.gbStandard.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbStandard.Size = New System.Drawing.Size(417, 121)
		Me.gbStandard.TabIndex = 0
		Me.gbStandard.TabStop = False
		'
		'rbProjected
		'
		Me.rbProjected.BackColor = System.Drawing.SystemColors.Control
		Me.rbProjected.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbProjected.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbProjected.Location = New System.Drawing.Point(16, 16)
		Me.rbProjected.Name = "rbProjected"
		Me.rbProjected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbProjected.Size = New System.Drawing.Size(193, 17)
		Me.rbProjected.TabIndex = 9
		Me.rbProjected.TabStop = True
		Me.rbProjected.Text = "Projected Coordinate System"
		Me.rbProjected.UseVisualStyleBackColor = False
		'
		'rbGeographic
		'
		Me.rbGeographic.BackColor = System.Drawing.SystemColors.Control
		Me.rbGeographic.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbGeographic.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbGeographic.Location = New System.Drawing.Point(16, 40)
		Me.rbGeographic.Name = "rbGeographic"
		Me.rbGeographic.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbGeographic.Size = New System.Drawing.Size(201, 17)
		Me.rbGeographic.TabIndex = 8
		Me.rbGeographic.TabStop = True
		Me.rbGeographic.Text = "Geographic Coordinate System"
		Me.rbGeographic.UseVisualStyleBackColor = False
		'
		'cboCoordinateSystem
		'
		Me.cboCoordinateSystem.BackColor = System.Drawing.SystemColors.Window
		Me.cboCoordinateSystem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboCoordinateSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboCoordinateSystem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboCoordinateSystem.Location = New System.Drawing.Point(32, 80)
		Me.cboCoordinateSystem.Name = "cboCoordinateSystem"
		Me.cboCoordinateSystem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboCoordinateSystem.Size = New System.Drawing.Size(361, 21)
		Me.cboCoordinateSystem.TabIndex = 4
		'
		'frmProjector
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(449, 275)
		Me.Controls.Add(Me.lvwParameters)
		Me.Controls.Add(Me.gbFromFile)
		Me.Controls.Add(Me.rbSelectFromList)
		Me.Controls.Add(Me.rbSelectFromFile)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.gbStandard)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(58, 68)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProjector"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Coordinate System"
		CType(Me.lvwParameters, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbFromFile.ResumeLayout(False)
		Me.gbFromFile.PerformLayout()
		Me.gbStandard.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
