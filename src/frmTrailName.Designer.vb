<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTrailName
	Inherits System.Windows.Forms.Form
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cboFontSizes As System.Windows.Forms.ComboBox
	Public WithEvents cboFontList As System.Windows.Forms.ComboBox
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents txtMapText As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AlteDor.frmTrailName))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cboFontSizes = New System.Windows.Forms.ComboBox
		Me.cboFontList = New System.Windows.Forms.ComboBox
		Me.btnOK = New System.Windows.Forms.Button
		Me.txtMapText = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "Enter Text"
		Me.ClientSize = New System.Drawing.Size(312, 156)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmTrailName"
		Me.cboFontSizes.Size = New System.Drawing.Size(129, 21)
		Me.cboFontSizes.Location = New System.Drawing.Point(16, 112)
		Me.cboFontSizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFontSizes.TabIndex = 4
		Me.cboFontSizes.BackColor = System.Drawing.SystemColors.Window
		Me.cboFontSizes.CausesValidation = True
		Me.cboFontSizes.Enabled = True
		Me.cboFontSizes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFontSizes.IntegralHeight = True
		Me.cboFontSizes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFontSizes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFontSizes.Sorted = False
		Me.cboFontSizes.TabStop = True
		Me.cboFontSizes.Visible = True
		Me.cboFontSizes.Name = "cboFontSizes"
		Me.cboFontList.Size = New System.Drawing.Size(129, 21)
		Me.cboFontList.Location = New System.Drawing.Point(16, 64)
		Me.cboFontList.Sorted = True
		Me.cboFontList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFontList.TabIndex = 2
		Me.cboFontList.BackColor = System.Drawing.SystemColors.Window
		Me.cboFontList.CausesValidation = True
		Me.cboFontList.Enabled = True
		Me.cboFontList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFontList.IntegralHeight = True
		Me.cboFontList.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFontList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFontList.TabStop = True
		Me.cboFontList.Visible = True
		Me.cboFontList.Name = "cboFontList"
		Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnOK.Text = "OK"
		Me.btnOK.Size = New System.Drawing.Size(89, 25)
		Me.btnOK.Location = New System.Drawing.Point(208, 120)
		Me.btnOK.TabIndex = 1
		Me.btnOK.BackColor = System.Drawing.SystemColors.Control
		Me.btnOK.CausesValidation = True
		Me.btnOK.Enabled = True
		Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnOK.TabStop = True
		Me.btnOK.Name = "btnOK"
		Me.txtMapText.AutoSize = False
		Me.txtMapText.Size = New System.Drawing.Size(281, 19)
		Me.txtMapText.Location = New System.Drawing.Point(16, 8)
		Me.txtMapText.TabIndex = 0
		Me.txtMapText.AcceptsReturn = True
		Me.txtMapText.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMapText.BackColor = System.Drawing.SystemColors.Window
		Me.txtMapText.CausesValidation = True
		Me.txtMapText.Enabled = True
		Me.txtMapText.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMapText.HideSelection = True
		Me.txtMapText.ReadOnly = False
		Me.txtMapText.MaxLength = 0
		Me.txtMapText.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMapText.MultiLine = False
		Me.txtMapText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMapText.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtMapText.TabStop = True
		Me.txtMapText.Visible = True
		Me.txtMapText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMapText.Name = "txtMapText"
		Me.Label2.Text = "Size"
		Me.Label2.Size = New System.Drawing.Size(97, 17)
		Me.Label2.Location = New System.Drawing.Point(16, 96)
		Me.Label2.TabIndex = 5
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
		Me.Label1.Text = "Font"
		Me.Label1.Size = New System.Drawing.Size(129, 17)
		Me.Label1.Location = New System.Drawing.Point(16, 48)
		Me.Label1.TabIndex = 3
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
		Me.Controls.Add(cboFontSizes)
		Me.Controls.Add(cboFontList)
		Me.Controls.Add(btnOK)
		Me.Controls.Add(txtMapText)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
