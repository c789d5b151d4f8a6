<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGISMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddLayer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDataDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBufferRoute = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLabelLayer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBeaconSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGpsUnits = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUnitHealth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnterText = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKmlAction = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWait = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWmsUrl = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegistration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbbReceiveSpot = New System.Windows.Forms.ToolStripButton
        Me.tbbForwardEmail = New System.Windows.Forms.ToolStripButton
        Me.tbbSpotForwarding = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.Legend = New AlteDor.MapLegend
        Me.MapMain = New AxMapWinGIS.AxMap
        Me.tmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoBackup = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddLayer, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        Me.mnuAddLayer.Text = "&Add Layer..."
        Me.mnuExit.Text = "E&xit"
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuDataDisplay, Me.mnuBufferRoute, Me.mnuLabelLayer, Me.mnuBeaconSetup, Me.mnuGpsUnits, Me.mnuUnitHealth, Me.mnuEnterText, Me.mnuKmlAction, Me.mnuWait, Me.mnuWmsUrl, Me.mnuImage})
        Me.mnuTools.Text = "&Tools"
        Me.mnuOptions.Text = "&Options..."
        Me.mnuDataDisplay.Text = "&Data Display..."
        Me.mnuBufferRoute.Text = "&Buffer Route..."
        Me.mnuLabelLayer.Text = "&Label Layer..."
        Me.mnuBeaconSetup.Text = "Beacon &Setup..."
        Me.mnuGpsUnits.Text = "&GPS Units..."
        Me.mnuUnitHealth.Text = "&Unit Health..."
        Me.mnuEnterText.Text = "Enter &Text..."
        Me.mnuKmlAction.Text = "&KML Action..."
        Me.mnuWait.Text = "&Wait..."
        Me.mnuWmsUrl.Text = "W&MS URL..."
        Me.mnuImage.Text = "&Image..."
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegistration, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        Me.mnuRegistration.Text = "Tracking Unit &Registration..."
        Me.mnuAbout.Text = "&About..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbbReceiveSpot, Me.tbbForwardEmail, Me.tbbSpotForwarding})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tbbReceiveSpot.CheckOnClick = True
        Me.tbbReceiveSpot.Text = "Receive Beacons"
        Me.tbbForwardEmail.CheckOnClick = True
        Me.tbbForwardEmail.Text = "Forward Email"
        Me.tbbSpotForwarding.CheckOnClick = True
        Me.tbbSpotForwarding.Text = "Forward Beacons"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'Legend
        '
        Me.Legend.Dock = System.Windows.Forms.DockStyle.Left
        Me.Legend.Name = "Legend"
        Me.Legend.Width = 160
        '
        'MapMain
        '
        Me.MapMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MapMain.Name = "MapMain"
        '
        'frmGISMain
        '
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.MapMain)
        Me.Controls.Add(Me.Legend)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmGISMain"
        Me.Text = "GIS Module"
        Me.MenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDataDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBufferRoute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLabelLayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBeaconSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGpsUnits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitHealth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnterText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKmlAction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWmsUrl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbbReceiveSpot As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbForwardEmail As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbSpotForwarding As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Legend As AlteDor.MapLegend
    Friend WithEvents MapMain As AxMapWinGIS.AxMap
    Friend WithEvents tmrAutoSave As System.Windows.Forms.Timer
    Friend WithEvents tmrAutoBackup As System.Windows.Forms.Timer
End Class
