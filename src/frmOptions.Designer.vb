Partial Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAddAddress = New System.Windows.Forms.Button
        Me.btnRemoveAddress = New System.Windows.Forms.Button
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.chkLogMessages = New System.Windows.Forms.CheckBox
        Me.txtPop3 = New System.Windows.Forms.TextBox
        Me.txtSmtp = New System.Windows.Forms.TextBox
        Me.rdoForwardAll = New System.Windows.Forms.RadioButton
        Me.rdoForwardHelp = New System.Windows.Forms.RadioButton
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.chkLogMissionBrief = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tbcMessage = New System.Windows.Forms.TabControl
        Me.tabBeacon = New System.Windows.Forms.TabPage
        Me.lstBeaconFwd = New System.Windows.Forms.ListBox
        Me.tabMessage = New System.Windows.Forms.TabPage
        Me.lstMessageForward = New System.Windows.Forms.ListBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pbxBeaconImage = New System.Windows.Forms.PictureBox
        Me.lblBeaconForward = New System.Windows.Forms.Label
        Me.pbxForwardImage = New System.Windows.Forms.PictureBox
        Me.lblMsgForward = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbxInetCheck = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkIncommingSSL = New System.Windows.Forms.CheckBox
        Me.txtPop3Port = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.rdoIMAP = New System.Windows.Forms.RadioButton
        Me.rdoPOP3 = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboEncrypt = New System.Windows.Forms.ComboBox
        Me.chkAuth = New System.Windows.Forms.CheckBox
        Me.txtSMTPPort = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnSetEmail = New System.Windows.Forms.Button
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Password = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me._TabOptions_TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.chkShading = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._rbDataDisplay_0 = New System.Windows.Forms.RadioButton
        Me._rbDataDisplay_1 = New System.Windows.Forms.RadioButton
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._rbColorScheme_0 = New System.Windows.Forms.RadioButton
        Me._rbColorScheme_1 = New System.Windows.Forms.RadioButton
        Me._rbColorScheme_2 = New System.Windows.Forms.RadioButton
        Me.rbDataDisplay = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.rbColorScheme = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.rbDataDisplay.SetIndex(Me._rbDataDisplay_0, CType(0, Short))
        Me.rbDataDisplay.SetIndex(Me._rbDataDisplay_1, CType(1, Short))
        Me.rbColorScheme.SetIndex(Me._rbColorScheme_0, CType(0, Short))
        Me.rbColorScheme.SetIndex(Me._rbColorScheme_1, CType(1, Short))
        Me.rbColorScheme.SetIndex(Me._rbColorScheme_2, CType(2, Short))
        Me._TabOptions_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.SymbolList = New System.Windows.Forms.PictureBox
        Me.cboFontList = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.FontDisplay = New System.Windows.Forms.PictureBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtPosition = New System.Windows.Forms.TextBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.Preview = New System.Windows.Forms.PictureBox
        Me._TabOptions_TabPage0 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSelBuff = New System.Windows.Forms.Label
        Me.txtSelBuff = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAutoBackupFreq = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAutoSaveFreq = New System.Windows.Forms.TextBox
        Me.cbxAutoBackup = New System.Windows.Forms.CheckBox
        Me.cbxAutoSave = New System.Windows.Forms.CheckBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.chkScaleBarVisible = New System.Windows.Forms.CheckBox
        Me.cboScaleBarUnits = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtRounding = New System.Windows.Forms.TextBox
        Me.lblRounding = New System.Windows.Forms.Label
        Me.cbxFontSize = New System.Windows.Forms.ComboBox
        Me.cbxFont = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblGridUnit = New System.Windows.Forms.Label
        Me.txtLatLonGridMinutes = New System.Windows.Forms.TextBox
        Me.btnLatLonGridColor = New System.Windows.Forms.Button
        Me.txtLatLonGridDegrees = New System.Windows.Forms.TextBox
        Me.btnUTMGridColor = New System.Windows.Forms.Button
        Me.txtUTMGridWidth = New System.Windows.Forms.TextBox
        Me.udUTMGridWidth = New System.Windows.Forms.Label
        Me.chkShowLatLonGrid = New System.Windows.Forms.CheckBox
        Me.chkShowUTMGrid = New System.Windows.Forms.CheckBox
        Me.udLatLonGridWidth = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblDeg = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.rbDegreesMinutesSeconds = New System.Windows.Forms.RadioButton
        Me.rbDegreeMinutes = New System.Windows.Forms.RadioButton
        Me.rbDecimalDegrees = New System.Windows.Forms.RadioButton
        Me.chkUseMetric = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabOptions = New System.Windows.Forms.TabControl
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.tbcMessage.SuspendLayout()
        Me.tabBeacon.SuspendLayout()
        Me.tabMessage.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbxBeaconImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxForwardImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._TabOptions_TabPage2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me._TabOptions_TabPage1.SuspendLayout()
        CType(Me.SymbolList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._TabOptions_TabPage0.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.TabOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddAddress
        '
        Me.btnAddAddress.Location = New System.Drawing.Point(10, 202)
        Me.btnAddAddress.Name = "btnAddAddress"
        Me.btnAddAddress.Size = New System.Drawing.Size(60, 23)
        Me.btnAddAddress.TabIndex = 4
        Me.btnAddAddress.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAddAddress, "Add email address to current tab.")
        Me.btnAddAddress.UseVisualStyleBackColor = True
        '
        'btnRemoveAddress
        '
        Me.btnRemoveAddress.Location = New System.Drawing.Point(76, 202)
        Me.btnRemoveAddress.Name = "btnRemoveAddress"
        Me.btnRemoveAddress.Size = New System.Drawing.Size(60, 23)
        Me.btnRemoveAddress.TabIndex = 3
        Me.btnRemoveAddress.Text = "Remove"
        Me.ToolTip1.SetToolTip(Me.btnRemoveAddress, "Remove currently selecte email address.")
        Me.btnRemoveAddress.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(142, 202)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(60, 23)
        Me.btnClearAll.TabIndex = 1
        Me.btnClearAll.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClearAll, "Clear all email addresses")
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'chkLogMessages
        '
        Me.chkLogMessages.AutoSize = True
        Me.chkLogMessages.Location = New System.Drawing.Point(6, 20)
        Me.chkLogMessages.Name = "chkLogMessages"
        Me.chkLogMessages.Size = New System.Drawing.Size(250, 17)
        Me.chkLogMessages.TabIndex = 3
        Me.chkLogMessages.Text = "Log incoming messages to ""Preplan Notebook"""
        Me.ToolTip1.SetToolTip(Me.chkLogMessages, "Log incomming  messages to the ""Preplan Notebook""")
        Me.chkLogMessages.UseVisualStyleBackColor = True
        '
        'txtPop3
        '
        Me.txtPop3.Location = New System.Drawing.Point(6, 21)
        Me.txtPop3.Name = "txtPop3"
        Me.txtPop3.Size = New System.Drawing.Size(182, 20)
        Me.txtPop3.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtPop3, "Add Incoming mail server mouseover: eg ‘POP3.telus.net or imap.gmail.com'")
        '
        'txtSmtp
        '
        Me.txtSmtp.Location = New System.Drawing.Point(6, 21)
        Me.txtSmtp.Name = "txtSmtp"
        Me.txtSmtp.Size = New System.Drawing.Size(182, 20)
        Me.txtSmtp.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.txtSmtp, "Add Outgoing mail server mouseover: eg ‘smtp.gmail.com’")
        '
        'rdoForwardAll
        '
        Me.rdoForwardAll.AutoSize = True
        Me.rdoForwardAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoForwardAll.Location = New System.Drawing.Point(142, 157)
        Me.rdoForwardAll.Name = "rdoForwardAll"
        Me.rdoForwardAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdoForwardAll.Size = New System.Drawing.Size(128, 17)
        Me.rdoForwardAll.TabIndex = 11
        Me.rdoForwardAll.TabStop = True
        Me.rdoForwardAll.Text = "Forward All Messages"
        Me.ToolTip1.SetToolTip(Me.rdoForwardAll, "Forward all incomming messages to the addresses in the list.")
        Me.rdoForwardAll.UseVisualStyleBackColor = True
        '
        'rdoForwardHelp
        '
        Me.rdoForwardHelp.AutoSize = True
        Me.rdoForwardHelp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoForwardHelp.ForeColor = System.Drawing.Color.Red
        Me.rdoForwardHelp.Location = New System.Drawing.Point(98, 176)
        Me.rdoForwardHelp.Name = "rdoForwardHelp"
        Me.rdoForwardHelp.Size = New System.Drawing.Size(172, 17)
        Me.rdoForwardHelp.TabIndex = 12
        Me.rdoForwardHelp.TabStop = True
        Me.rdoForwardHelp.Text = "Forward SOS/HELP Messages"
        Me.ToolTip1.SetToolTip(Me.rdoForwardHelp, "Forward only messages that contain ""SOS"" or ""HELP"" in the message body, to the addr" & _
                "esses in the list.")
        Me.rdoForwardHelp.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(260, 492)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(107, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Save and Close"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(486, 491)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(107, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(593, 457)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Message Center"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.GISModule.ForwardIncomingMessages
        Me.PictureBox6.Location = New System.Drawing.Point(23, 216)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 15
        Me.PictureBox6.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox5)
        Me.GroupBox3.Controls.Add(Me.PictureBox4)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.chkLogMissionBrief)
        Me.GroupBox3.Controls.Add(Me.chkLogMessages)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(288, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(299, 230)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Beacon/Email Message-Logging (including SOS/Help)"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.GISModule.MissionBriefing20x20_TRANS
        Me.PictureBox5.Location = New System.Drawing.Point(261, 45)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.GISModule.PrePlanNotebook20x20_TRANS
        Me.PictureBox4.Location = New System.Drawing.Point(261, 19)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.GISModule.WorldConnection8
        Me.PictureBox2.Location = New System.Drawing.Point(11, 68)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(250, 156)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'chkLogMissionBrief
        '
        Me.chkLogMissionBrief.AutoSize = True
        Me.chkLogMissionBrief.Location = New System.Drawing.Point(6, 45)
        Me.chkLogMissionBrief.Name = "chkLogMissionBrief"
        Me.chkLogMissionBrief.Size = New System.Drawing.Size(237, 17)
        Me.chkLogMissionBrief.TabIndex = 4
        Me.chkLogMissionBrief.Text = "Log incoming messages to ""Mission Briefing"""
        Me.chkLogMissionBrief.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoForwardHelp)
        Me.GroupBox2.Controls.Add(Me.rdoForwardAll)
        Me.GroupBox2.Controls.Add(Me.tbcMessage)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.btnAddAddress)
        Me.GroupBox2.Controls.Add(Me.btnRemoveAddress)
        Me.GroupBox2.Controls.Add(Me.btnClearAll)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(9, 221)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 230)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "           Alerts - Beacon/Email Forwarding List"
        '
        'tbcMessage
        '
        Me.tbcMessage.Controls.Add(Me.tabBeacon)
        Me.tbcMessage.Controls.Add(Me.tabMessage)
        Me.tbcMessage.Location = New System.Drawing.Point(10, 29)
        Me.tbcMessage.Name = "tbcMessage"
        Me.tbcMessage.SelectedIndex = 0
        Me.tbcMessage.Size = New System.Drawing.Size(257, 119)
        Me.tbcMessage.TabIndex = 10
        '
        'tabBeacon
        '
        Me.tabBeacon.Controls.Add(Me.lstBeaconFwd)
        Me.tabBeacon.Location = New System.Drawing.Point(4, 22)
        Me.tabBeacon.Margin = New System.Windows.Forms.Padding(0)
        Me.tabBeacon.Name = "tabBeacon"
        Me.tabBeacon.Size = New System.Drawing.Size(249, 93)
        Me.tabBeacon.TabIndex = 0
        Me.tabBeacon.Text = "Beacon"
        Me.tabBeacon.UseVisualStyleBackColor = True
        '
        'lstBeaconFwd
        '
        Me.lstBeaconFwd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBeaconFwd.FormattingEnabled = True
        Me.lstBeaconFwd.Location = New System.Drawing.Point(0, 0)
        Me.lstBeaconFwd.Name = "lstBeaconFwd"
        Me.lstBeaconFwd.Size = New System.Drawing.Size(249, 82)
        Me.lstBeaconFwd.TabIndex = 7
        '
        'tabMessage
        '
        Me.tabMessage.Controls.Add(Me.lstMessageForward)
        Me.tabMessage.Location = New System.Drawing.Point(4, 22)
        Me.tabMessage.Name = "tabMessage"
        Me.tabMessage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMessage.Size = New System.Drawing.Size(249, 93)
        Me.tabMessage.TabIndex = 1
        Me.tabMessage.Text = "Email"
        Me.tabMessage.UseVisualStyleBackColor = True
        '
        'lstMessageForward
        '
        Me.lstMessageForward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMessageForward.FormattingEnabled = True
        Me.lstMessageForward.Location = New System.Drawing.Point(3, 3)
        Me.lstMessageForward.Name = "lstMessageForward"
        Me.lstMessageForward.Size = New System.Drawing.Size(243, 82)
        Me.lstMessageForward.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.GISModule.PLBBeaconBlue_Transparent5
        Me.PictureBox3.Location = New System.Drawing.Point(214, 198)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(53, 27)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbxBeaconImage)
        Me.GroupBox1.Controls.Add(Me.lblBeaconForward)
        Me.GroupBox1.Controls.Add(Me.pbxForwardImage)
        Me.GroupBox1.Controls.Add(Me.lblMsgForward)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cbxInetCheck)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btnSetEmail)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.Password)
        Me.GroupBox1.Controls.Add(Me.txtUsername)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(578, 206)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Email Settings"
        '
        'pbxBeaconImage
        '
        Me.pbxBeaconImage.Image = My.Resources.GISModule.ForwardIncomingMessages
        Me.pbxBeaconImage.Location = New System.Drawing.Point(89, 148)
        Me.pbxBeaconImage.Name = "pbxBeaconImage"
        Me.pbxBeaconImage.Size = New System.Drawing.Size(20, 20)
        Me.pbxBeaconImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxBeaconImage.TabIndex = 18
        Me.pbxBeaconImage.TabStop = False
        '
        'lblBeaconForward
        '
        Me.lblBeaconForward.AutoSize = True
        Me.lblBeaconForward.Location = New System.Drawing.Point(109, 153)
        Me.lblBeaconForward.Name = "lblBeaconForward"
        Me.lblBeaconForward.Size = New System.Drawing.Size(126, 13)
        Me.lblBeaconForward.TabIndex = 17
        Me.lblBeaconForward.Text = "Beacon Forwarding is On"
        '
        'pbxForwardImage
        '
        Me.pbxForwardImage.Image = My.Resources.GISModule.ForwardIncomingMessages
        Me.pbxForwardImage.Location = New System.Drawing.Point(89, 171)
        Me.pbxForwardImage.Name = "pbxForwardImage"
        Me.pbxForwardImage.Size = New System.Drawing.Size(20, 20)
        Me.pbxForwardImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxForwardImage.TabIndex = 16
        Me.pbxForwardImage.TabStop = False
        '
        'lblMsgForward
        '
        Me.lblMsgForward.AutoSize = True
        Me.lblMsgForward.Location = New System.Drawing.Point(109, 176)
        Me.lblMsgForward.Name = "lblMsgForward"
        Me.lblMsgForward.Size = New System.Drawing.Size(114, 13)
        Me.lblMsgForward.TabIndex = 15
        Me.lblMsgForward.Text = "Email Forwarding is On"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(407, 157)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(138, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Monitor Internet Connection"
        '
        'cbxInetCheck
        '
        Me.cbxInetCheck.AutoSize = True
        Me.cbxInetCheck.Location = New System.Drawing.Point(550, 157)
        Me.cbxInetCheck.Name = "cbxInetCheck"
        Me.cbxInetCheck.Size = New System.Drawing.Size(15, 14)
        Me.cbxInetCheck.TabIndex = 13
        Me.cbxInetCheck.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(10, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(257, 121)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkIncommingSSL)
        Me.TabPage2.Controls.Add(Me.txtPop3Port)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.rdoIMAP)
        Me.TabPage2.Controls.Add(Me.rdoPOP3)
        Me.TabPage2.Controls.Add(Me.txtPop3)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(249, 95)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Incoming"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkIncommingSSL
        '
        Me.chkIncommingSSL.AutoSize = True
        Me.chkIncommingSSL.Location = New System.Drawing.Point(172, 48)
        Me.chkIncommingSSL.Name = "chkIncommingSSL"
        Me.chkIncommingSSL.Size = New System.Drawing.Size(68, 17)
        Me.chkIncommingSSL.TabIndex = 29
        Me.chkIncommingSSL.Text = "Use SSL"
        Me.chkIncommingSSL.UseVisualStyleBackColor = True
        '
        'txtPop3Port
        '
        Me.txtPop3Port.Location = New System.Drawing.Point(194, 21)
        Me.txtPop3Port.Name = "txtPop3Port"
        Me.txtPop3Port.Size = New System.Drawing.Size(46, 20)
        Me.txtPop3Port.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(191, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Port"
        '
        'rdoIMAP
        '
        Me.rdoIMAP.AutoSize = True
        Me.rdoIMAP.Location = New System.Drawing.Point(7, 70)
        Me.rdoIMAP.Name = "rdoIMAP"
        Me.rdoIMAP.Size = New System.Drawing.Size(51, 17)
        Me.rdoIMAP.TabIndex = 24
        Me.rdoIMAP.TabStop = True
        Me.rdoIMAP.Text = "IMAP"
        Me.rdoIMAP.UseVisualStyleBackColor = True
        '
        'rdoPOP3
        '
        Me.rdoPOP3.AutoSize = True
        Me.rdoPOP3.Location = New System.Drawing.Point(7, 47)
        Me.rdoPOP3.Name = "rdoPOP3"
        Me.rdoPOP3.Size = New System.Drawing.Size(53, 17)
        Me.rdoPOP3.TabIndex = 23
        Me.rdoPOP3.TabStop = True
        Me.rdoPOP3.Text = "POP3"
        Me.rdoPOP3.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Incoming Mail Server"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.cboEncrypt)
        Me.TabPage3.Controls.Add(Me.chkAuth)
        Me.TabPage3.Controls.Add(Me.txtSMTPPort)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtSmtp)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(249, 95)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Outgoing"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(167, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Encryption"
        '
        'cboEncrypt
        '
        Me.cboEncrypt.FormattingEnabled = True
        Me.cboEncrypt.Location = New System.Drawing.Point(170, 64)
        Me.cboEncrypt.Name = "cboEncrypt"
        Me.cboEncrypt.Size = New System.Drawing.Size(70, 21)
        Me.cboEncrypt.TabIndex = 35
        '
        'chkAuth
        '
        Me.chkAuth.AutoSize = True
        Me.chkAuth.Location = New System.Drawing.Point(6, 47)
        Me.chkAuth.Name = "chkAuth"
        Me.chkAuth.Size = New System.Drawing.Size(115, 17)
        Me.chkAuth.TabIndex = 34
        Me.chkAuth.Text = "Use authentication"
        Me.chkAuth.UseVisualStyleBackColor = True
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.Location = New System.Drawing.Point(194, 21)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.Size = New System.Drawing.Size(46, 20)
        Me.txtSMTPPort.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(191, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Port"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Outgoing (SMTP) Server"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.GISModule.Message1
        Me.PictureBox1.Location = New System.Drawing.Point(6, 148)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(68, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'btnSetEmail
        '
        Me.btnSetEmail.Location = New System.Drawing.Point(247, 153)
        Me.btnSetEmail.Name = "btnSetEmail"
        Me.btnSetEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnSetEmail.TabIndex = 10
        Me.btnSetEmail.Text = "Accept"
        Me.btnSetEmail.UseVisualStyleBackColor = True
        Me.btnSetEmail.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(285, 127)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(280, 20)
        Me.txtPassword.TabIndex = 9
        '
        'Password
        '
        Me.Password.AutoSize = True
        Me.Password.Location = New System.Drawing.Point(282, 110)
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(53, 13)
        Me.Password.TabIndex = 8
        Me.Password.Text = "Password"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(285, 83)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(280, 20)
        Me.txtUsername.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(282, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Username"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(285, 40)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(280, 20)
        Me.txtEmail.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(282, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(153, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Message-Center Email Address"
        '
        '_TabOptions_TabPage2
        '
        Me._TabOptions_TabPage2.Controls.Add(Me.Frame3)
        Me._TabOptions_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._TabOptions_TabPage2.Name = "_TabOptions_TabPage2"
        Me._TabOptions_TabPage2.Size = New System.Drawing.Size(593, 457)
        Me._TabOptions_TabPage2.TabIndex = 2
        Me._TabOptions_TabPage2.Text = "Area Shading"
        Me._TabOptions_TabPage2.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkShading)
        Me.Frame3.Controls.Add(Me.Frame1)
        Me.Frame3.Controls.Add(Me.Frame2)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(24, 48)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(545, 249)
        Me.Frame3.TabIndex = 12
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Mission Area Shading Options"
        '
        'chkShading
        '
        Me.chkShading.BackColor = System.Drawing.SystemColors.Control
        Me.chkShading.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShading.Location = New System.Drawing.Point(32, 32)
        Me.chkShading.Name = "chkShading"
        Me.chkShading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShading.Size = New System.Drawing.Size(425, 17)
        Me.chkShading.TabIndex = 20
        Me.chkShading.Text = "Display probabilities for MISSION AREAS created during a mission"
        Me.chkShading.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._rbDataDisplay_0)
        Me.Frame1.Controls.Add(Me._rbDataDisplay_1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(56, 80)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(201, 121)
        Me.Frame1.TabIndex = 17
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Display Data"
        '
        '_rbDataDisplay_0
        '
        Me._rbDataDisplay_0.BackColor = System.Drawing.SystemColors.Control
        Me._rbDataDisplay_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._rbDataDisplay_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._rbDataDisplay_0.Location = New System.Drawing.Point(16, 24)
        Me._rbDataDisplay_0.Name = "_rbDataDisplay_0"
        Me._rbDataDisplay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._rbDataDisplay_0.Size = New System.Drawing.Size(169, 17)
        Me._rbDataDisplay_0.TabIndex = 19
        Me._rbDataDisplay_0.TabStop = True
        Me._rbDataDisplay_0.Text = "Option1"
        Me._rbDataDisplay_0.UseVisualStyleBackColor = False
        '
        '_rbDataDisplay_1
        '
        Me._rbDataDisplay_1.BackColor = System.Drawing.SystemColors.Control
        Me._rbDataDisplay_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._rbDataDisplay_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._rbDataDisplay_1.Location = New System.Drawing.Point(16, 48)
        Me._rbDataDisplay_1.Name = "_rbDataDisplay_1"
        Me._rbDataDisplay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._rbDataDisplay_1.Size = New System.Drawing.Size(161, 17)
        Me._rbDataDisplay_1.TabIndex = 18
        Me._rbDataDisplay_1.TabStop = True
        Me._rbDataDisplay_1.Text = "Option2"
        Me._rbDataDisplay_1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._rbColorScheme_0)
        Me.Frame2.Controls.Add(Me._rbColorScheme_1)
        Me.Frame2.Controls.Add(Me._rbColorScheme_2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(288, 80)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(113, 121)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Color Scheme"
        '
        '_rbColorScheme_0
        '
        Me._rbColorScheme_0.BackColor = System.Drawing.SystemColors.Control
        Me._rbColorScheme_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._rbColorScheme_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._rbColorScheme_0.Location = New System.Drawing.Point(16, 24)
        Me._rbColorScheme_0.Name = "_rbColorScheme_0"
        Me._rbColorScheme_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._rbColorScheme_0.Size = New System.Drawing.Size(81, 25)
        Me._rbColorScheme_0.TabIndex = 16
        Me._rbColorScheme_0.TabStop = True
        Me._rbColorScheme_0.Text = "Option2"
        Me._rbColorScheme_0.UseVisualStyleBackColor = False
        '
        '_rbColorScheme_1
        '
        Me._rbColorScheme_1.BackColor = System.Drawing.SystemColors.Control
        Me._rbColorScheme_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._rbColorScheme_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._rbColorScheme_1.Location = New System.Drawing.Point(16, 48)
        Me._rbColorScheme_1.Name = "_rbColorScheme_1"
        Me._rbColorScheme_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._rbColorScheme_1.Size = New System.Drawing.Size(81, 25)
        Me._rbColorScheme_1.TabIndex = 15
        Me._rbColorScheme_1.TabStop = True
        Me._rbColorScheme_1.Text = "Option3"
        Me._rbColorScheme_1.UseVisualStyleBackColor = False
        '
        '_rbColorScheme_2
        '
        Me._rbColorScheme_2.BackColor = System.Drawing.SystemColors.Control
        Me._rbColorScheme_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._rbColorScheme_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._rbColorScheme_2.Location = New System.Drawing.Point(16, 77)
        Me._rbColorScheme_2.Name = "_rbColorScheme_2"
        Me._rbColorScheme_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._rbColorScheme_2.Size = New System.Drawing.Size(62, 18)
        Me._rbColorScheme_2.TabIndex = 14
        Me._rbColorScheme_2.TabStop = True
        Me._rbColorScheme_2.Text = "Option3"
        Me._rbColorScheme_2.UseVisualStyleBackColor = False
        '
        '_TabOptions_TabPage1
        '
        Me._TabOptions_TabPage1.Controls.Add(Me.Label23)
        Me._TabOptions_TabPage1.Controls.Add(Me.SymbolList)
        Me._TabOptions_TabPage1.Controls.Add(Me.cboFontList)
        Me._TabOptions_TabPage1.Controls.Add(Me.Label1)
        Me._TabOptions_TabPage1.Controls.Add(Me.Label2)
        Me._TabOptions_TabPage1.Controls.Add(Me.lblError)
        Me._TabOptions_TabPage1.Controls.Add(Me.FontDisplay)
        Me._TabOptions_TabPage1.Controls.Add(Me.btnCopy)
        Me._TabOptions_TabPage1.Controls.Add(Me.btnDelete)
        Me._TabOptions_TabPage1.Controls.Add(Me.txtPosition)
        Me._TabOptions_TabPage1.Controls.Add(Me.btnNext)
        Me._TabOptions_TabPage1.Controls.Add(Me.btnPrevious)
        Me._TabOptions_TabPage1.Controls.Add(Me.Preview)
        Me._TabOptions_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._TabOptions_TabPage1.Name = "_TabOptions_TabPage1"
        Me._TabOptions_TabPage1.Size = New System.Drawing.Size(593, 457)
        Me._TabOptions_TabPage1.TabIndex = 1
        Me._TabOptions_TabPage1.Text = "Manage Point Symbols"
        Me._TabOptions_TabPage1.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(79, 432)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(165, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Click left-side of symbol to select…"
        '
        'SymbolList
        '
        Me.SymbolList.BackColor = System.Drawing.SystemColors.HighlightText
        Me.SymbolList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SymbolList.Cursor = System.Windows.Forms.Cursors.Default
        Me.SymbolList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SymbolList.Location = New System.Drawing.Point(311, 21)
        Me.SymbolList.Name = "SymbolList"
        Me.SymbolList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SymbolList.Size = New System.Drawing.Size(279, 369)
        Me.SymbolList.TabIndex = 6
        Me.SymbolList.TabStop = False
        '
        'cboFontList
        '
        Me.cboFontList.BackColor = System.Drawing.SystemColors.Window
        Me.cboFontList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFontList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFontList.Location = New System.Drawing.Point(15, 21)
        Me.cboFontList.Name = "cboFontList"
        Me.cboFontList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFontList.Size = New System.Drawing.Size(281, 21)
        Me.cboFontList.Sorted = True
        Me.cboFontList.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(153, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select symbol font"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(311, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "My Symbols"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.SystemColors.Control
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(88, 460)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(385, 17)
        Me.lblError.TabIndex = 9
        Me.lblError.Text = "Error"
        '
        'FontDisplay
        '
        Me.FontDisplay.BackColor = System.Drawing.SystemColors.HighlightText
        Me.FontDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FontDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.FontDisplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontDisplay.Location = New System.Drawing.Point(15, 53)
        Me.FontDisplay.Name = "FontDisplay"
        Me.FontDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FontDisplay.Size = New System.Drawing.Size(281, 337)
        Me.FontDisplay.TabIndex = 5
        Me.FontDisplay.TabStop = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCopy.Location = New System.Drawing.Point(311, 405)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCopy.Size = New System.Drawing.Size(65, 25)
        Me.btnCopy.TabIndex = 8
        Me.btnCopy.Text = "Add"
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Location = New System.Drawing.Point(383, 405)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete.Size = New System.Drawing.Size(65, 25)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Remove"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'txtPosition
        '
        Me.txtPosition.AcceptsReturn = True
        Me.txtPosition.BackColor = System.Drawing.SystemColors.Menu
        Me.txtPosition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPosition.Enabled = False
        Me.txtPosition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPosition.Location = New System.Drawing.Point(79, 405)
        Me.txtPosition.MaxLength = 0
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPosition.Size = New System.Drawing.Size(89, 20)
        Me.txtPosition.TabIndex = 11
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext.Location = New System.Drawing.Point(239, 405)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNext.Size = New System.Drawing.Size(57, 25)
        Me.btnNext.TabIndex = 27
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrevious.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrevious.Location = New System.Drawing.Point(175, 405)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrevious.Size = New System.Drawing.Size(57, 25)
        Me.btnPrevious.TabIndex = 28
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'Preview
        '
        Me.Preview.BackColor = System.Drawing.Color.White
        Me.Preview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Preview.Cursor = System.Windows.Forms.Cursors.Default
        Me.Preview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Preview.Location = New System.Drawing.Point(15, 397)
        Me.Preview.Name = "Preview"
        Me.Preview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Preview.Size = New System.Drawing.Size(57, 49)
        Me.Preview.TabIndex = 29
        Me.Preview.TabStop = False
        '
        '_TabOptions_TabPage0
        '
        Me._TabOptions_TabPage0.Controls.Add(Me.GroupBox5)
        Me._TabOptions_TabPage0.Controls.Add(Me.GroupBox4)
        Me._TabOptions_TabPage0.Controls.Add(Me.lblVersion)
        Me._TabOptions_TabPage0.Controls.Add(Me.Frame4)
        Me._TabOptions_TabPage0.Controls.Add(Me.Frame5)
        Me._TabOptions_TabPage0.Controls.Add(Me.Frame6)
        Me._TabOptions_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._TabOptions_TabPage0.Name = "_TabOptions_TabPage0"
        Me._TabOptions_TabPage0.Size = New System.Drawing.Size(593, 457)
        Me._TabOptions_TabPage0.TabIndex = 0
        Me._TabOptions_TabPage0.Text = "General"
        Me._TabOptions_TabPage0.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.lblSelBuff)
        Me.GroupBox5.Controls.Add(Me.txtSelBuff)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox5.Location = New System.Drawing.Point(16, 118)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(217, 84)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Selection Distance"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "(default 20m)"
        '
        'lblSelBuff
        '
        Me.lblSelBuff.AutoSize = True
        Me.lblSelBuff.Location = New System.Drawing.Point(45, 33)
        Me.lblSelBuff.Name = "lblSelBuff"
        Me.lblSelBuff.Size = New System.Drawing.Size(169, 13)
        Me.lblSelBuff.TabIndex = 1
        Me.lblSelBuff.Text = "Selection distance in screen pixels"
        '
        'txtSelBuff
        '
        Me.txtSelBuff.Location = New System.Drawing.Point(8, 29)
        Me.txtSelBuff.Name = "txtSelBuff"
        Me.txtSelBuff.Size = New System.Drawing.Size(32, 20)
        Me.txtSelBuff.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtAutoBackupFreq)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtAutoSaveFreq)
        Me.GroupBox4.Controls.Add(Me.cbxAutoBackup)
        Me.GroupBox4.Controls.Add(Me.cbxAutoSave)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox4.Location = New System.Drawing.Point(16, 208)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(218, 80)
        Me.GroupBox4.TabIndex = 33
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Map Auto Save/Backup"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(172, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "minutes."
        '
        'txtAutoBackupFreq
        '
        Me.txtAutoBackupFreq.Location = New System.Drawing.Point(152, 47)
        Me.txtAutoBackupFreq.Name = "txtAutoBackupFreq"
        Me.txtAutoBackupFreq.Size = New System.Drawing.Size(19, 20)
        Me.txtAutoBackupFreq.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(172, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "minutes."
        '
        'txtAutoSaveFreq
        '
        Me.txtAutoSaveFreq.Location = New System.Drawing.Point(152, 17)
        Me.txtAutoSaveFreq.Name = "txtAutoSaveFreq"
        Me.txtAutoSaveFreq.Size = New System.Drawing.Size(19, 20)
        Me.txtAutoSaveFreq.TabIndex = 3
        '
        'cbxAutoBackup
        '
        Me.cbxAutoBackup.AutoSize = True
        Me.cbxAutoBackup.Location = New System.Drawing.Point(6, 50)
        Me.cbxAutoBackup.Name = "cbxAutoBackup"
        Me.cbxAutoBackup.Size = New System.Drawing.Size(143, 17)
        Me.cbxAutoBackup.TabIndex = 1
        Me.cbxAutoBackup.Text = "Map + Image save every"
        Me.cbxAutoBackup.UseVisualStyleBackColor = True
        '
        'cbxAutoSave
        '
        Me.cbxAutoSave.AutoSize = True
        Me.cbxAutoSave.Location = New System.Drawing.Point(5, 19)
        Me.cbxAutoSave.Name = "cbxAutoSave"
        Me.cbxAutoSave.Size = New System.Drawing.Size(105, 17)
        Me.cbxAutoSave.TabIndex = 0
        Me.cbxAutoSave.Text = "Map save every "
        Me.cbxAutoSave.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(16, 456)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(177, 17)
        Me.lblVersion.TabIndex = 32
        Me.lblVersion.Text = "lblVersion"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.chkScaleBarVisible)
        Me.Frame4.Controls.Add(Me.cboScaleBarUnits)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.ForeColor = System.Drawing.Color.Black
        Me.Frame4.Location = New System.Drawing.Point(16, 11)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(218, 101)
        Me.Frame4.TabIndex = 21
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Scale Bar"
        '
        'chkScaleBarVisible
        '
        Me.chkScaleBarVisible.BackColor = System.Drawing.SystemColors.Control
        Me.chkScaleBarVisible.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkScaleBarVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScaleBarVisible.Location = New System.Drawing.Point(15, 19)
        Me.chkScaleBarVisible.Name = "chkScaleBarVisible"
        Me.chkScaleBarVisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkScaleBarVisible.Size = New System.Drawing.Size(105, 25)
        Me.chkScaleBarVisible.TabIndex = 24
        Me.chkScaleBarVisible.Text = "Show ScaleBar"
        Me.chkScaleBarVisible.UseVisualStyleBackColor = False
        '
        'cboScaleBarUnits
        '
        Me.cboScaleBarUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboScaleBarUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScaleBarUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScaleBarUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScaleBarUnits.Location = New System.Drawing.Point(15, 67)
        Me.cboScaleBarUnits.Name = "cboScaleBarUnits"
        Me.cboScaleBarUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScaleBarUnits.Size = New System.Drawing.Size(193, 21)
        Me.cboScaleBarUnits.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(153, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Units"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Label21)
        Me.Frame5.Controls.Add(Me.Label16)
        Me.Frame5.Controls.Add(Me.txtRounding)
        Me.Frame5.Controls.Add(Me.lblRounding)
        Me.Frame5.Controls.Add(Me.cbxFontSize)
        Me.Frame5.Controls.Add(Me.cbxFont)
        Me.Frame5.Controls.Add(Me.Label5)
        Me.Frame5.Controls.Add(Me.Label4)
        Me.Frame5.Controls.Add(Me.lblGridUnit)
        Me.Frame5.Controls.Add(Me.txtLatLonGridMinutes)
        Me.Frame5.Controls.Add(Me.btnLatLonGridColor)
        Me.Frame5.Controls.Add(Me.txtLatLonGridDegrees)
        Me.Frame5.Controls.Add(Me.btnUTMGridColor)
        Me.Frame5.Controls.Add(Me.txtUTMGridWidth)
        Me.Frame5.Controls.Add(Me.udUTMGridWidth)
        Me.Frame5.Controls.Add(Me.chkShowLatLonGrid)
        Me.Frame5.Controls.Add(Me.chkShowUTMGrid)
        Me.Frame5.Controls.Add(Me.udLatLonGridWidth)
        Me.Frame5.Controls.Add(Me.Label8)
        Me.Frame5.Controls.Add(Me.lblDeg)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.Label6)
        Me.Frame5.ForeColor = System.Drawing.Color.Black
        Me.Frame5.Location = New System.Drawing.Point(240, 11)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(337, 277)
        Me.Frame5.TabIndex = 25
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Grids"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(106, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = "(default 1deg.)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(106, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "(default 1Km.)"
        '
        'txtRounding
        '
        Me.txtRounding.Location = New System.Drawing.Point(11, 172)
        Me.txtRounding.Name = "txtRounding"
        Me.txtRounding.Size = New System.Drawing.Size(172, 20)
        Me.txtRounding.TabIndex = 53
        '
        'lblRounding
        '
        Me.lblRounding.AutoSize = True
        Me.lblRounding.Location = New System.Drawing.Point(8, 155)
        Me.lblRounding.Name = "lblRounding"
        Me.lblRounding.Size = New System.Drawing.Size(172, 13)
        Me.lblRounding.TabIndex = 52
        Me.lblRounding.Text = "Round UTM grid values to (meters)"
        '
        'cbxFontSize
        '
        Me.cbxFontSize.FormattingEnabled = True
        Me.cbxFontSize.Location = New System.Drawing.Point(178, 227)
        Me.cbxFontSize.Name = "cbxFontSize"
        Me.cbxFontSize.Size = New System.Drawing.Size(151, 21)
        Me.cbxFontSize.TabIndex = 51
        '
        'cbxFont
        '
        Me.cbxFont.FormattingEnabled = True
        Me.cbxFont.Location = New System.Drawing.Point(12, 227)
        Me.cbxFont.Name = "cbxFont"
        Me.cbxFont.Size = New System.Drawing.Size(151, 21)
        Me.cbxFont.TabIndex = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(175, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Label Font Size:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 210)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Label Font:"
        '
        'lblGridUnit
        '
        Me.lblGridUnit.AutoSize = True
        Me.lblGridUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGridUnit.Location = New System.Drawing.Point(200, 43)
        Me.lblGridUnit.Name = "lblGridUnit"
        Me.lblGridUnit.Size = New System.Drawing.Size(25, 13)
        Me.lblGridUnit.TabIndex = 47
        Me.lblGridUnit.Text = "Km."
        '
        'txtLatLonGridMinutes
        '
        Me.txtLatLonGridMinutes.AcceptsReturn = True
        Me.txtLatLonGridMinutes.BackColor = System.Drawing.SystemColors.Window
        Me.txtLatLonGridMinutes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLatLonGridMinutes.Enabled = False
        Me.txtLatLonGridMinutes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLatLonGridMinutes.Location = New System.Drawing.Point(175, 105)
        Me.txtLatLonGridMinutes.MaxLength = 0
        Me.txtLatLonGridMinutes.Name = "txtLatLonGridMinutes"
        Me.txtLatLonGridMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLatLonGridMinutes.Size = New System.Drawing.Size(25, 20)
        Me.txtLatLonGridMinutes.TabIndex = 45
        Me.txtLatLonGridMinutes.Text = "5"
        '
        'btnLatLonGridColor
        '
        Me.btnLatLonGridColor.BackColor = System.Drawing.SystemColors.Control
        Me.btnLatLonGridColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLatLonGridColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLatLonGridColor.Location = New System.Drawing.Point(253, 102)
        Me.btnLatLonGridColor.Name = "btnLatLonGridColor"
        Me.btnLatLonGridColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLatLonGridColor.Size = New System.Drawing.Size(73, 25)
        Me.btnLatLonGridColor.TabIndex = 43
        Me.btnLatLonGridColor.Text = "Line Color"
        Me.btnLatLonGridColor.UseVisualStyleBackColor = False
        '
        'txtLatLonGridDegrees
        '
        Me.txtLatLonGridDegrees.AcceptsReturn = True
        Me.txtLatLonGridDegrees.BackColor = System.Drawing.SystemColors.Window
        Me.txtLatLonGridDegrees.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLatLonGridDegrees.Enabled = False
        Me.txtLatLonGridDegrees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLatLonGridDegrees.Location = New System.Drawing.Point(108, 104)
        Me.txtLatLonGridDegrees.MaxLength = 0
        Me.txtLatLonGridDegrees.Name = "txtLatLonGridDegrees"
        Me.txtLatLonGridDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLatLonGridDegrees.Size = New System.Drawing.Size(25, 20)
        Me.txtLatLonGridDegrees.TabIndex = 41
        Me.txtLatLonGridDegrees.Text = "0"
        '
        'btnUTMGridColor
        '
        Me.btnUTMGridColor.BackColor = System.Drawing.SystemColors.Control
        Me.btnUTMGridColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUTMGridColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUTMGridColor.Location = New System.Drawing.Point(253, 37)
        Me.btnUTMGridColor.Name = "btnUTMGridColor"
        Me.btnUTMGridColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnUTMGridColor.Size = New System.Drawing.Size(73, 25)
        Me.btnUTMGridColor.TabIndex = 39
        Me.btnUTMGridColor.Text = "Line Color"
        Me.btnUTMGridColor.UseVisualStyleBackColor = False
        '
        'txtUTMGridWidth
        '
        Me.txtUTMGridWidth.AcceptsReturn = True
        Me.txtUTMGridWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtUTMGridWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUTMGridWidth.Enabled = False
        Me.txtUTMGridWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUTMGridWidth.Location = New System.Drawing.Point(108, 40)
        Me.txtUTMGridWidth.MaxLength = 0
        Me.txtUTMGridWidth.Name = "txtUTMGridWidth"
        Me.txtUTMGridWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUTMGridWidth.Size = New System.Drawing.Size(92, 20)
        Me.txtUTMGridWidth.TabIndex = 37
        Me.txtUTMGridWidth.Text = "1"
        '
        'udUTMGridWidth
        '
        Me.udUTMGridWidth.BackColor = System.Drawing.Color.Red
        Me.udUTMGridWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.udUTMGridWidth.Location = New System.Drawing.Point(231, 37)
        Me.udUTMGridWidth.Name = "udUTMGridWidth"
        Me.udUTMGridWidth.Size = New System.Drawing.Size(16, 27)
        Me.udUTMGridWidth.TabIndex = 36
        '
        'chkShowLatLonGrid
        '
        Me.chkShowLatLonGrid.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowLatLonGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowLatLonGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowLatLonGrid.Location = New System.Drawing.Point(12, 84)
        Me.chkShowLatLonGrid.Name = "chkShowLatLonGrid"
        Me.chkShowLatLonGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowLatLonGrid.Size = New System.Drawing.Size(121, 17)
        Me.chkShowLatLonGrid.TabIndex = 33
        Me.chkShowLatLonGrid.Text = "Show Lat / Lon Grid"
        Me.chkShowLatLonGrid.UseVisualStyleBackColor = False
        '
        'chkShowUTMGrid
        '
        Me.chkShowUTMGrid.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowUTMGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowUTMGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowUTMGrid.Location = New System.Drawing.Point(12, 23)
        Me.chkShowUTMGrid.Name = "chkShowUTMGrid"
        Me.chkShowUTMGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowUTMGrid.Size = New System.Drawing.Size(105, 17)
        Me.chkShowUTMGrid.TabIndex = 26
        Me.chkShowUTMGrid.Text = "Show UTM Grid"
        Me.chkShowUTMGrid.UseVisualStyleBackColor = False
        '
        'udLatLonGridWidth
        '
        Me.udLatLonGridWidth.BackColor = System.Drawing.Color.Red
        Me.udLatLonGridWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.udLatLonGridWidth.Location = New System.Drawing.Point(231, 102)
        Me.udLatLonGridWidth.Name = "udLatLonGridWidth"
        Me.udLatLonGridWidth.Size = New System.Drawing.Size(16, 27)
        Me.udLatLonGridWidth.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(200, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Min."
        '
        'lblDeg
        '
        Me.lblDeg.AutoSize = True
        Me.lblDeg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeg.Location = New System.Drawing.Point(133, 108)
        Me.lblDeg.Name = "lblDeg"
        Me.lblDeg.Size = New System.Drawing.Size(30, 13)
        Me.lblDeg.TabIndex = 44
        Me.lblDeg.Text = "Deg."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(36, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(93, 21)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Grid Spacing"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Grid Spacing"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.rbDegreesMinutesSeconds)
        Me.Frame6.Controls.Add(Me.rbDegreeMinutes)
        Me.Frame6.Controls.Add(Me.rbDecimalDegrees)
        Me.Frame6.Controls.Add(Me.chkUseMetric)
        Me.Frame6.Controls.Add(Me.Label13)
        Me.Frame6.ForeColor = System.Drawing.Color.Black
        Me.Frame6.Location = New System.Drawing.Point(16, 294)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(561, 155)
        Me.Frame6.TabIndex = 30
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Measurements"
        '
        'coordinate system buttons
        '
        Me.btnSelectForCallSigns = New System.Windows.Forms.Button With {.Text = "Call signs: select...", .Location = New System.Drawing.Point(320, 50), .Size = New System.Drawing.Size(115, 23)}
        Me.btnCallSignDefault = New System.Windows.Forms.Button With {.Text = "Call signs: default", .Location = New System.Drawing.Point(320, 79), .Size = New System.Drawing.Size(115, 23)}
        Me.btnCallSignShowParams = New System.Windows.Forms.Button With {.Text = "Call signs: params", .Location = New System.Drawing.Point(320, 108), .Size = New System.Drawing.Size(115, 23)}
        Me.btnSelectForGPS = New System.Windows.Forms.Button With {.Text = "GPS: select...", .Location = New System.Drawing.Point(440, 50), .Size = New System.Drawing.Size(115, 23)}
        Me.btnGPSDefault = New System.Windows.Forms.Button With {.Text = "GPS: default", .Location = New System.Drawing.Point(440, 79), .Size = New System.Drawing.Size(115, 23)}
        Me.btnGPSShowParams = New System.Windows.Forms.Button With {.Text = "GPS: parameters", .Location = New System.Drawing.Point(440, 108), .Size = New System.Drawing.Size(115, 23)}
        Me.Frame6.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSelectForCallSigns, Me.btnCallSignDefault, Me.btnCallSignShowParams, Me.btnSelectForGPS, Me.btnGPSDefault, Me.btnGPSShowParams})
        '
        'rbDegreesMinutesSeconds
        '
        Me.rbDegreesMinutesSeconds.BackColor = System.Drawing.SystemColors.Control
        Me.rbDegreesMinutesSeconds.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDegreesMinutesSeconds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDegreesMinutesSeconds.Location = New System.Drawing.Point(64, 119)
        Me.rbDegreesMinutesSeconds.Name = "rbDegreesMinutesSeconds"
        Me.rbDegreesMinutesSeconds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDegreesMinutesSeconds.Size = New System.Drawing.Size(185, 17)
        Me.rbDegreesMinutesSeconds.TabIndex = 63
        Me.rbDegreesMinutesSeconds.TabStop = True
        Me.rbDegreesMinutesSeconds.Text = "Degrees, Minutes and Seconds"
        Me.rbDegreesMinutesSeconds.UseVisualStyleBackColor = False
        '
        'rbDegreeMinutes
        '
        Me.rbDegreeMinutes.BackColor = System.Drawing.SystemColors.Control
        Me.rbDegreeMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDegreeMinutes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDegreeMinutes.Location = New System.Drawing.Point(64, 98)
        Me.rbDegreeMinutes.Name = "rbDegreeMinutes"
        Me.rbDegreeMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDegreeMinutes.Size = New System.Drawing.Size(185, 17)
        Me.rbDegreeMinutes.TabIndex = 62
        Me.rbDegreeMinutes.TabStop = True
        Me.rbDegreeMinutes.Text = "Degrees and Decimal Minutes"
        Me.rbDegreeMinutes.UseVisualStyleBackColor = False
        '
        'rbDecimalDegrees
        '
        Me.rbDecimalDegrees.BackColor = System.Drawing.SystemColors.Control
        Me.rbDecimalDegrees.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDecimalDegrees.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDecimalDegrees.Location = New System.Drawing.Point(64, 77)
        Me.rbDecimalDegrees.Name = "rbDecimalDegrees"
        Me.rbDecimalDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDecimalDegrees.Size = New System.Drawing.Size(113, 17)
        Me.rbDecimalDegrees.TabIndex = 61
        Me.rbDecimalDegrees.TabStop = True
        Me.rbDecimalDegrees.Text = "Decimal Degrees"
        Me.rbDecimalDegrees.UseVisualStyleBackColor = False
        '
        'chkUseMetric
        '
        Me.chkUseMetric.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseMetric.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseMetric.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseMetric.Location = New System.Drawing.Point(32, 24)
        Me.chkUseMetric.Name = "chkUseMetric"
        Me.chkUseMetric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseMetric.Size = New System.Drawing.Size(361, 17)
        Me.chkUseMetric.TabIndex = 31
        Me.chkUseMetric.Text = "Use metric units for specifying values (i.e. distance circles, area grids)"
        Me.chkUseMetric.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(32, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(238, 17)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "Latitude / Longitude status bar display format:"
        '
        'TabOptions
        '
        Me.TabOptions.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabOptions.Controls.Add(Me._TabOptions_TabPage0)
        Me.TabOptions.Controls.Add(Me._TabOptions_TabPage1)
        Me.TabOptions.Controls.Add(Me._TabOptions_TabPage2)
        Me.TabOptions.Controls.Add(Me.TabPage1)
        Me.TabOptions.ItemSize = New System.Drawing.Size(42, 18)
        Me.TabOptions.Location = New System.Drawing.Point(0, 6)
        Me.TabOptions.Name = "TabOptions"
        Me.TabOptions.SelectedIndex = 2
        Me.TabOptions.Size = New System.Drawing.Size(601, 483)
        Me.TabOptions.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(373, 492)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSave.Size = New System.Drawing.Size(107, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(600, 519)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabOptions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tbcMessage.ResumeLayout(False)
        Me.tabBeacon.ResumeLayout(False)
        Me.tabMessage.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbxBeaconImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxForwardImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._TabOptions_TabPage2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me._TabOptions_TabPage1.ResumeLayout(False)
        Me._TabOptions_TabPage1.PerformLayout()
        CType(Me.SymbolList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me._TabOptions_TabPage0.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.TabOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
