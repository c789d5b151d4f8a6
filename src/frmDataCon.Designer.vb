<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataCon
#Region "Windows Form Designer generated code "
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
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents chkShowCallAssignments As System.Windows.Forms.CheckBox
	Public WithEvents btnPrevious As System.Windows.Forms.Button
	Public WithEvents btnNext As System.Windows.Forms.Button
	Public WithEvents FontDisplay As System.Windows.Forms.PictureBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents txtUpdateInterval As System.Windows.Forms.TextBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents chkShowAreas As System.Windows.Forms.CheckBox
	Public WithEvents lstAreas As System.Windows.Forms.CheckedListBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lstRoutes As System.Windows.Forms.CheckedListBox
	Public WithEvents chkShowRoutes As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents ImageList1 As AxComctlLib.AxImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDataCon))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.btnClose = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.chkShowCallAssignments = New System.Windows.Forms.CheckBox
		Me.btnPrevious = New System.Windows.Forms.Button
		Me.btnNext = New System.Windows.Forms.Button
		Me.FontDisplay = New System.Windows.Forms.PictureBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.txtUpdateInterval = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.chkShowAreas = New System.Windows.Forms.CheckBox
		Me.lstAreas = New System.Windows.Forms.CheckedListBox
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.lstRoutes = New System.Windows.Forms.CheckedListBox
		Me.chkShowRoutes = New System.Windows.Forms.CheckBox
		Me.ImageList1 = New AxComctlLib.AxImageList
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Data  Display"
		Me.ClientSize = New System.Drawing.Size(520, 346)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmDataCon"
		Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnClose.Text = "Close"
		Me.btnClose.Size = New System.Drawing.Size(81, 25)
		Me.btnClose.Location = New System.Drawing.Point(424, 312)
		Me.btnClose.TabIndex = 2
		Me.btnClose.BackColor = System.Drawing.SystemColors.Control
		Me.btnClose.CausesValidation = True
		Me.btnClose.Enabled = True
		Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClose.TabStop = True
		Me.btnClose.Name = "btnClose"
		Me.SSTab1.Size = New System.Drawing.Size(521, 305)
		Me.SSTab1.Location = New System.Drawing.Point(0, 0)
		Me.SSTab1.TabIndex = 0
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Name = "SSTab1"
		Me._SSTab1_TabPage0.Text = "Team Tracker"
		Me.Label1.Text = "Tracking Call Signs"
		Me.Label1.Size = New System.Drawing.Size(145, 17)
		Me.Label1.Location = New System.Drawing.Point(323, 32)
		Me.Label1.TabIndex = 11
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Label2.Text = "Displays assignment Call Signs on map from ICS 309 Communications Log:  Location" & _
			" field"
		Me.Label2.Size = New System.Drawing.Size(481, 17)
		Me.Label2.Location = New System.Drawing.Point(16, 264)
		Me.Label2.TabIndex = 12
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label3.Text = "Valid UTM Location data format ( Zone# Easting Northing)  e.g. '10 0489907 546005" & _
			"4'"
		Me.Label3.Size = New System.Drawing.Size(473, 17)
		Me.Label3.Location = New System.Drawing.Point(16, 284)
		Me.Label3.TabIndex = 13
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Enabled = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = False
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Label4.Text = "Update Interval"
		Me.Label4.Size = New System.Drawing.Size(121, 17)
		Me.Label4.Location = New System.Drawing.Point(304, 152)
		Me.Label4.TabIndex = 15
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Enabled = True
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = False
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Label5.Text = "minutes"
		Me.Label5.Size = New System.Drawing.Size(73, 17)
		Me.Label5.Location = New System.Drawing.Point(392, 176)
		Me.Label5.TabIndex = 16
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Enabled = True
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = False
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
		Me.Label6.Text = "(double-click to select symbol)"
		Me.Label6.Size = New System.Drawing.Size(153, 17)
		Me.Label6.Location = New System.Drawing.Point(304, 52)
		Me.Label6.TabIndex = 17
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Enabled = True
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.UseMnemonic = True
		Me.Label6.Visible = True
		Me.Label6.AutoSize = False
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label6.Name = "Label6"
		Me.Image1.Size = New System.Drawing.Size(16, 16)
		Me.Image1.Location = New System.Drawing.Point(304, 32)
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Enabled = True
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image1.Visible = True
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image1.Name = "Image1"
		Me.chkShowCallAssignments.Text = "Show Call Signs"
		Me.chkShowCallAssignments.Size = New System.Drawing.Size(105, 17)
		Me.chkShowCallAssignments.Location = New System.Drawing.Point(304, 224)
		Me.chkShowCallAssignments.TabIndex = 1
		Me.chkShowCallAssignments.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkShowCallAssignments.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.chkShowCallAssignments.BackColor = System.Drawing.SystemColors.Control
		Me.chkShowCallAssignments.CausesValidation = True
		Me.chkShowCallAssignments.Enabled = True
		Me.chkShowCallAssignments.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowCallAssignments.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShowCallAssignments.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShowCallAssignments.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkShowCallAssignments.TabStop = True
		Me.chkShowCallAssignments.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkShowCallAssignments.Visible = True
		Me.chkShowCallAssignments.Name = "chkShowCallAssignments"
		Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnPrevious.Text = "Previous"
		Me.btnPrevious.Size = New System.Drawing.Size(57, 25)
		Me.btnPrevious.Location = New System.Drawing.Point(304, 72)
		Me.btnPrevious.TabIndex = 7
		Me.btnPrevious.BackColor = System.Drawing.SystemColors.Control
		Me.btnPrevious.CausesValidation = True
		Me.btnPrevious.Enabled = True
		Me.btnPrevious.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnPrevious.TabStop = True
		Me.btnPrevious.Name = "btnPrevious"
		Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnNext.Text = "Next"
		Me.btnNext.Size = New System.Drawing.Size(57, 25)
		Me.btnNext.Location = New System.Drawing.Point(304, 104)
		Me.btnNext.TabIndex = 8
		Me.btnNext.BackColor = System.Drawing.SystemColors.Control
		Me.btnNext.CausesValidation = True
		Me.btnNext.Enabled = True
		Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnNext.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnNext.TabStop = True
		Me.btnNext.Name = "btnNext"
		Me.FontDisplay.BackColor = System.Drawing.SystemColors.HighlightText
		Me.FontDisplay.Size = New System.Drawing.Size(273, 227)
		Me.FontDisplay.Location = New System.Drawing.Point(16, 32)
		Me.FontDisplay.TabIndex = 9
		Me.FontDisplay.Dock = System.Windows.Forms.DockStyle.None
		Me.FontDisplay.CausesValidation = True
		Me.FontDisplay.Enabled = True
		Me.FontDisplay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FontDisplay.Cursor = System.Windows.Forms.Cursors.Default
		Me.FontDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FontDisplay.TabStop = True
		Me.FontDisplay.Visible = True
		Me.FontDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.FontDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.FontDisplay.Name = "FontDisplay"
		Me.Text2.AutoSize = False
		Me.Text2.Size = New System.Drawing.Size(49, 25)
		Me.Text2.Location = New System.Drawing.Point(456, 232)
		Me.Text2.TabIndex = 10
		Me.Text2.Text = "Text2"
		Me.Text2.Visible = False
		Me.Text2.AcceptsReturn = True
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.CausesValidation = True
		Me.Text2.Enabled = True
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.HideSelection = True
		Me.Text2.ReadOnly = False
		Me.Text2.Maxlength = 0
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.MultiLine = False
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text2.TabStop = True
		Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text2.Name = "Text2"
		Me.txtUpdateInterval.AutoSize = False
		Me.txtUpdateInterval.Size = New System.Drawing.Size(81, 25)
		Me.txtUpdateInterval.Location = New System.Drawing.Point(304, 168)
		Me.txtUpdateInterval.TabIndex = 14
		Me.txtUpdateInterval.AcceptsReturn = True
		Me.txtUpdateInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUpdateInterval.BackColor = System.Drawing.SystemColors.Window
		Me.txtUpdateInterval.CausesValidation = True
		Me.txtUpdateInterval.Enabled = True
		Me.txtUpdateInterval.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUpdateInterval.HideSelection = True
		Me.txtUpdateInterval.ReadOnly = False
		Me.txtUpdateInterval.Maxlength = 0
		Me.txtUpdateInterval.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUpdateInterval.MultiLine = False
		Me.txtUpdateInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUpdateInterval.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtUpdateInterval.TabStop = True
		Me.txtUpdateInterval.Visible = True
		Me.txtUpdateInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUpdateInterval.Name = "txtUpdateInterval"
		Me._SSTab1_TabPage1.Text = "Default Areas"
		Me.chkShowAreas.Text = "Show Areas"
		Me.chkShowAreas.Size = New System.Drawing.Size(105, 17)
		Me.chkShowAreas.Location = New System.Drawing.Point(400, 48)
		Me.chkShowAreas.TabIndex = 3
		Me.chkShowAreas.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkShowAreas.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.chkShowAreas.BackColor = System.Drawing.SystemColors.Control
		Me.chkShowAreas.CausesValidation = True
		Me.chkShowAreas.Enabled = True
		Me.chkShowAreas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowAreas.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShowAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShowAreas.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkShowAreas.TabStop = True
		Me.chkShowAreas.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkShowAreas.Visible = True
		Me.chkShowAreas.Name = "chkShowAreas"
		Me.lstAreas.Size = New System.Drawing.Size(273, 229)
		Me.lstAreas.Location = New System.Drawing.Point(16, 32)
		Me.lstAreas.TabIndex = 6
		Me.lstAreas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lstAreas.BackColor = System.Drawing.SystemColors.Window
		Me.lstAreas.CausesValidation = True
		Me.lstAreas.Enabled = True
		Me.lstAreas.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstAreas.IntegralHeight = True
		Me.lstAreas.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstAreas.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.lstAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstAreas.Sorted = False
		Me.lstAreas.TabStop = True
		Me.lstAreas.Visible = True
		Me.lstAreas.MultiColumn = False
		Me.lstAreas.Name = "lstAreas"
		Me._SSTab1_TabPage2.Text = "Default Routes"
		Me.lstRoutes.Size = New System.Drawing.Size(273, 229)
		Me.lstRoutes.Location = New System.Drawing.Point(16, 32)
		Me.lstRoutes.TabIndex = 5
		Me.lstRoutes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lstRoutes.BackColor = System.Drawing.SystemColors.Window
		Me.lstRoutes.CausesValidation = True
		Me.lstRoutes.Enabled = True
		Me.lstRoutes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstRoutes.IntegralHeight = True
		Me.lstRoutes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstRoutes.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.lstRoutes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstRoutes.Sorted = False
		Me.lstRoutes.TabStop = True
		Me.lstRoutes.Visible = True
		Me.lstRoutes.MultiColumn = False
		Me.lstRoutes.Name = "lstRoutes"
		Me.chkShowRoutes.Text = "Show Routes"
		Me.chkShowRoutes.Size = New System.Drawing.Size(105, 17)
		Me.chkShowRoutes.Location = New System.Drawing.Point(400, 48)
		Me.chkShowRoutes.TabIndex = 4
		Me.chkShowRoutes.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkShowRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.chkShowRoutes.BackColor = System.Drawing.SystemColors.Control
		Me.chkShowRoutes.CausesValidation = True
		Me.chkShowRoutes.Enabled = True
		Me.chkShowRoutes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowRoutes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShowRoutes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShowRoutes.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkShowRoutes.TabStop = True
		Me.chkShowRoutes.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkShowRoutes.Visible = True
		Me.chkShowRoutes.Name = "chkShowRoutes"
		Me.ImageList1.OcxState = CType(resources.GetObject("ImageList1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.ImageList1.Location = New System.Drawing.Point(8, 304)
		Me.ImageList1.Name = "ImageList1"
		Me.Controls.Add(btnClose)
		Me.Controls.Add(SSTab1)
		Me.Controls.Add(ImageList1)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage2)
		_SSTab1_TabPage0.Controls.Add(Label1)
		_SSTab1_TabPage0.Controls.Add(Label2)
		_SSTab1_TabPage0.Controls.Add(Label3)
		_SSTab1_TabPage0.Controls.Add(Label4)
		_SSTab1_TabPage0.Controls.Add(Label5)
		_SSTab1_TabPage0.Controls.Add(Label6)
		_SSTab1_TabPage0.Controls.Add(Image1)
		_SSTab1_TabPage0.Controls.Add(chkShowCallAssignments)
		_SSTab1_TabPage0.Controls.Add(btnPrevious)
		_SSTab1_TabPage0.Controls.Add(btnNext)
		_SSTab1_TabPage0.Controls.Add(FontDisplay)
		_SSTab1_TabPage0.Controls.Add(Text2)
		_SSTab1_TabPage0.Controls.Add(txtUpdateInterval)
		_SSTab1_TabPage1.Controls.Add(chkShowAreas)
		_SSTab1_TabPage1.Controls.Add(lstAreas)
		_SSTab1_TabPage2.Controls.Add(lstRoutes)
		_SSTab1_TabPage2.Controls.Add(chkShowRoutes)
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class 
