<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGPSControl
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnAddGps As System.Windows.Forms.Button
    Friend WithEvents btnLicense As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnTrackPath As System.Windows.Forms.Button
    Friend WithEvents btnTrackLine As System.Windows.Forms.Button
    Friend WithEvents mnuGps As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEditBeacon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveBeacon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpLog As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrackPath As System.Windows.Forms.Label
    Friend WithEvents lblTrackLine As System.Windows.Forms.Label
    Friend WithEvents lblTolerance As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
        frmSettings = New frmGpsMic
        pGps = New clsGpsMic
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GpsGrid = New System.Windows.Forms.DataGridView
        Me.mnuGps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemoveBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddGps = New System.Windows.Forms.Button
        Me.btnLicense = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpLog = New System.Windows.Forms.GroupBox
        Me.chkbxLogDate = New System.Windows.Forms.CheckBox
        Me.chkbxLogTime = New System.Windows.Forms.CheckBox
        Me.chkbxLogX = New System.Windows.Forms.CheckBox
        Me.chkbxLogY = New System.Windows.Forms.CheckBox
        Me.chkbxLogElev = New System.Windows.Forms.CheckBox
        Me.chkbxLogPDOP = New System.Windows.Forms.CheckBox
        Me.chkbxLogHDOP = New System.Windows.Forms.CheckBox
        Me.chkbxLogVDOP = New System.Windows.Forms.CheckBox
        Me.btnNMEALog = New System.Windows.Forms.Button
        Me.lblTrackPath = New System.Windows.Forms.Label
        Me.txtbxTrackPath = New System.Windows.Forms.TextBox
        Me.btnTrackPath = New System.Windows.Forms.Button
        Me.lblTrackLine = New System.Windows.Forms.Label
        Me.txtbxTrackLine = New System.Windows.Forms.TextBox
        Me.btnTrackLine = New System.Windows.Forms.Button
        Me.lblTolerance = New System.Windows.Forms.Label
        Me.txtTrackSensitivity = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.GpsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GpsGrid
        '
        Me.GpsGrid.AllowUserToAddRows = True
        Me.GpsGrid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn With {.HeaderText = "Visible", .Width = 50})
        Me.GpsGrid.Columns.Add("colType", "Type")
        Me.GpsGrid.Columns.Add("colUnit", "Unit ID")
        Me.GpsGrid.Columns.Add("colGroup", "Group")
        Me.GpsGrid.Columns("colType").SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GpsGrid.Columns("colUnit").SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GpsGrid.Columns("colGroup").SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GpsGrid.ContextMenuStrip = Me.mnuGps
        Me.GpsGrid.Location = New System.Drawing.Point(12, 12)
        Me.GpsGrid.Name = "GpsGrid"
        Me.GpsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GpsGrid.Size = New System.Drawing.Size(420, 150)
        '
        'mnuGps
        '
        Me.mnuGps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditBeacon, Me.mnuRemoveBeacon})
        Me.mnuEditBeacon.Text = "Edit GPS Unit"
        Me.mnuRemoveBeacon.Text = "Remove GPS Unit"
        '
        'buttons
        '
        Me.btnAddGps.Location = New System.Drawing.Point(440, 12)
        Me.btnAddGps.Size = New System.Drawing.Size(110, 23)
        Me.btnAddGps.Text = "Add GPS Unit"
        Me.btnLicense.Location = New System.Drawing.Point(440, 41)
        Me.btnLicense.Size = New System.Drawing.Size(110, 23)
        Me.btnLicense.Text = "Registration..."
        Me.btnAbout.Location = New System.Drawing.Point(440, 70)
        Me.btnAbout.Size = New System.Drawing.Size(110, 23)
        Me.btnAbout.Text = "About..."
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(440, 330)
        Me.btnClose.Size = New System.Drawing.Size(110, 23)
        Me.btnClose.Text = "Close"
        '
        'grpLog
        '
        Me.grpLog.Location = New System.Drawing.Point(12, 170)
        Me.grpLog.Size = New System.Drawing.Size(420, 80)
        Me.grpLog.Text = "NMEA values to log"
        Dim boxes() As System.Windows.Forms.CheckBox = {Me.chkbxLogDate, Me.chkbxLogTime, Me.chkbxLogX, Me.chkbxLogY, Me.chkbxLogElev, Me.chkbxLogPDOP, Me.chkbxLogHDOP, Me.chkbxLogVDOP}
        Dim names() As String = {"Date", "Time", "X", "Y", "Elevation", "PDOP", "HDOP", "VDOP"}
        For i As Integer = 0 To 7
            boxes(i).Text = names(i)
            boxes(i).Location = New System.Drawing.Point(10 + (i Mod 4) * 80, 20 + (i \ 4) * 25)
            boxes(i).Size = New System.Drawing.Size(78, 22)
            Me.grpLog.Controls.Add(boxes(i))
        Next
        Me.btnNMEALog.Location = New System.Drawing.Point(330, 45)
        Me.btnNMEALog.Size = New System.Drawing.Size(80, 23)
        Me.btnNMEALog.Text = "Select All"
        Me.grpLog.Controls.Add(Me.btnNMEALog)
        '
        'track files
        '
        Me.lblTrackPath.Location = New System.Drawing.Point(12, 262)
        Me.lblTrackPath.Size = New System.Drawing.Size(100, 20)
        Me.lblTrackPath.Text = "Track points file:"
        Me.txtbxTrackPath.Location = New System.Drawing.Point(115, 260)
        Me.txtbxTrackPath.Size = New System.Drawing.Size(280, 20)
        Me.btnTrackPath.Location = New System.Drawing.Point(400, 258)
        Me.btnTrackPath.Size = New System.Drawing.Size(32, 23)
        Me.btnTrackPath.Text = "..."
        Me.lblTrackLine.Location = New System.Drawing.Point(12, 292)
        Me.lblTrackLine.Size = New System.Drawing.Size(100, 20)
        Me.lblTrackLine.Text = "Track line file:"
        Me.txtbxTrackLine.Location = New System.Drawing.Point(115, 290)
        Me.txtbxTrackLine.Size = New System.Drawing.Size(280, 20)
        Me.btnTrackLine.Location = New System.Drawing.Point(400, 288)
        Me.btnTrackLine.Size = New System.Drawing.Size(32, 23)
        Me.btnTrackLine.Text = "..."
        Me.lblTolerance.Location = New System.Drawing.Point(12, 322)
        Me.lblTolerance.Size = New System.Drawing.Size(140, 20)
        Me.lblTolerance.Text = "Tracking tolerance:"
        Me.txtTrackSensitivity.Location = New System.Drawing.Point(155, 320)
        Me.txtTrackSensitivity.Size = New System.Drawing.Size(60, 20)
        Me.PictureBox1.Location = New System.Drawing.Point(440, 100)
        Me.PictureBox1.Size = New System.Drawing.Size(110, 110)
        '
        'frmGPSControl
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(562, 365)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GpsGrid, Me.btnAddGps, Me.btnLicense, Me.btnAbout, Me.btnClose, Me.grpLog, Me.lblTrackPath, Me.txtbxTrackPath, Me.btnTrackPath, Me.lblTrackLine, Me.txtbxTrackLine, Me.btnTrackLine, Me.lblTolerance, Me.txtTrackSensitivity, Me.PictureBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmGPSControl"
        Me.Text = "GPS Units"
        CType(Me.GpsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>Lists the GPS units and shows the logging settings.</summary>
    Private Sub frmGPSControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 1 To pGpsUnitsCol.Count
            Dim unit As clsGpsMic = pGpsUnitsCol(i)
            GpsGrid.Rows.Add(unit.Visible, unit.Type, unit.UnitID, unit.GroupID)
        Next
        chkbxLogDate.Checked = g_Settings.LogDate
        chkbxLogTime.Checked = g_Settings.LogTime
        chkbxLogX.Checked = g_Settings.LogLocX
        chkbxLogY.Checked = g_Settings.LogLocY
        chkbxLogElev.Checked = g_Settings.LogElev
        chkbxLogPDOP.Checked = g_Settings.LogPDOP
        chkbxLogHDOP.Checked = g_Settings.LogHDOP
        chkbxLogVDOP.Checked = g_Settings.LogVDOP
        txtbxTrackPath.Text = g_Settings.TrackPointsLogPath
        txtbxTrackLine.Text = g_Settings.TrackLineLogPath
        If AppInfo.TrackingTolerance <> 0 Then txtTrackSensitivity.Text = CStr(AppInfo.TrackingTolerance)
    End Sub

    ''' <summary>Takes the logging choices and track file paths into g_Settings and keeps them.</summary>
    Private Sub SaveSettings()
        g_Settings.LogDate = chkbxLogDate.Checked
        g_Settings.LogTime = chkbxLogTime.Checked
        g_Settings.LogLocX = chkbxLogX.Checked
        g_Settings.LogLocY = chkbxLogY.Checked
        g_Settings.LogElev = chkbxLogElev.Checked
        g_Settings.LogPDOP = chkbxLogPDOP.Checked
        g_Settings.LogHDOP = chkbxLogHDOP.Checked
        g_Settings.LogVDOP = chkbxLogVDOP.Checked
        g_Settings.TrackPointsLogPath = txtbxTrackPath.Text
        g_Settings.TrackLineLogPath = txtbxTrackLine.Text
        Dim cfg As New XmlProjectFile
        cfg.SaveConfig()
    End Sub

    Private Sub frmGPSControl_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        SaveSettings()
    End Sub

    ''' <summary>Chooses the track points file: an existing one gets the chosen columns, a new one is created.</summary>
    Private Sub btnTrackPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTrackPath.Click
        Using dlg As New SaveFileDialog With {.Filter = "Shapefiles (*.shp)|*.shp", .OverwritePrompt = False}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            If IO.File.Exists(dlg.FileName) Then appendToTrackFile(dlg.FileName) Else createNewTrackFile(dlg.FileName)
        End Using
    End Sub

    Private Sub btnTrackLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTrackLine.Click
        Using dlg As New SaveFileDialog With {.Filter = "Shapefiles (*.shp)|*.shp"}
            If dlg.ShowDialog() = DialogResult.OK Then createNewTrackLineFile(dlg.FileName)
        End Using
    End Sub
End Class
