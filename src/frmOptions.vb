' Builds the designer-managed half of an options form with OK and Cancel buttons, tabbed pages,
' text boxes, check boxes and radio buttons. The constructor creates the controls, and Dispose
' releases them. Control references are held in WithEvents fields so that handler methods
' elsewhere in the class can bind to their events with Handles clauses. The plain private fields
' after the designer region hold the form's working state, including an AppOptions instance,
' change flags, font and page counters, and point-style list constants.
Option Strict Off
Option Explicit On

Imports MapWinUtility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOptions
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run before any control field is touched, because every WithEvents
	''' field is Nothing until it assigns them and wires their handlers.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so the component container is
		' released then and skipped on the finalizer path, where managed objects may already be
		' gone.
		If Disposing Then
			' The container can be Nothing when the designer placed no container-owned components,
			' so calling Dispose on it unguarded would throw.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths so the form's own window handle and child controls are
		' always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' ToolTip1 and CommonDialog1Color are declared without WithEvents, so no Handles clause can
	''' bind to their events.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CommonDialog1Color As System.Windows.Forms.ColorDialog
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents btnCancel As System.Windows.Forms.Button
	''' <summary>
	''' Each RadioButtonArray from the VB6 compatibility library groups several radio buttons under
	''' one field, and its events pass the index of the button that raised them.
	''' </summary>
	Public WithEvents rbColorScheme As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents rbDataDisplay As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents tbcMessage As System.Windows.Forms.TabControl
	Friend WithEvents tabBeacon As System.Windows.Forms.TabPage
	Friend WithEvents lstBeaconFwd As System.Windows.Forms.ListBox
	Friend WithEvents tabMessage As System.Windows.Forms.TabPage
	Friend WithEvents lstMessageForward As System.Windows.Forms.ListBox
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents chkIncommingSSL As System.Windows.Forms.CheckBox
	Friend WithEvents txtPop3Port As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents rdoIMAP As System.Windows.Forms.RadioButton
	Friend WithEvents rdoPOP3 As System.Windows.Forms.RadioButton
	Friend WithEvents txtPop3 As System.Windows.Forms.TextBox
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents txtSmtp As System.Windows.Forms.TextBox
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents chkAuth As System.Windows.Forms.CheckBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents cboEncrypt As System.Windows.Forms.ComboBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents txtRounding As System.Windows.Forms.TextBox
	Friend WithEvents lblRounding As System.Windows.Forms.Label
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents cbxAutoSave As System.Windows.Forms.CheckBox
	Friend WithEvents cbxAutoBackup As System.Windows.Forms.CheckBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents txtAutoSaveFreq As System.Windows.Forms.TextBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents txtAutoBackupFreq As System.Windows.Forms.TextBox
	Friend WithEvents cbxInetCheck As System.Windows.Forms.CheckBox
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents lblSelBuff As System.Windows.Forms.Label
	Friend WithEvents txtSelBuff As System.Windows.Forms.TextBox
	Friend WithEvents rdoForwardAll As System.Windows.Forms.RadioButton
	Friend WithEvents rdoForwardHelp As System.Windows.Forms.RadioButton
	Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents pbxForwardImage As System.Windows.Forms.PictureBox
	Friend WithEvents lblMsgForward As System.Windows.Forms.Label
	Friend WithEvents pbxBeaconImage As System.Windows.Forms.PictureBox
	Friend WithEvents lblBeaconForward As System.Windows.Forms.Label
	Friend WithEvents btnSetEmail As System.Windows.Forms.Button
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Public so code outside the form can read the result after the form closes; it starts as
    ''' False like any Boolean field.
    ''' </summary>
    Public OkPressed As Boolean
    Private CurrentFont As String 'current font none=0 minx=1
    Private sList As Object 'the list to draw to  preview
    Private CurrentStart As Short 'current drawing statistics
    Private CurrentEnd As Short
    Private PaintErr As Boolean
    Private CellSize As Short 'cell size of the fonts to display
    Private Columns As Short
    Private Columns2 As Short
    Private Position As Short 'position in the array of the font editor
    'position to draw the font on
    Private slPosition As Short
    Private CurrentRow As Short
    Private CurrentCol As Short
    Private CurrentRow2 As Short
    Private CurrentCol2 As Short
    Private PosX As Short
    Private PosY As Short
    Private PosX2 As Short
    Private PosY2 As Short
    ''' <summary>
    ''' Created together with the form, so each form instance works on its own AppOptions object.
    ''' </summary>
    Private Options As New AppOptions
    ''' <summary>
    ''' These four flags all start False and are independent of each other.
    ''' </summary>
    Private Pop3Changed As Boolean = False
    Private SmtpChanged As Boolean = False
    Private PwordChanged As Boolean = False
    Private EmailChanged As Boolean = False
    Private CurrentChar As Short
    ''' <summary>
    ''' In Visual Basic the bound is the upper index, so this array holds 301 strings, indexes 0
    ''' through 300.
    ''' </summary>
    Private MissingFonts(300) As String
    Private MissingCount As Short
    Private FontErrors As Boolean
    Private Position2 As Short
    Private CurrentChar2 As Short
    Private Debugging As Boolean
    Private PageCount As Short
    Private CurrentPage As Short
    Private DlgProjector As frmProjector

#Region "PointStyles selection dialog"
    ''' <summary>
    ''' These are compile-time constants, so changing spacing, height or style count takes a rebuild
    ''' rather than a setting.
    ''' </summary>
    Private Const c_ItemSpacing As Integer = 3
    Private Const c_ItemHeight As Integer = 30
    Private Const c_NumStyles As Integer = 7

    ''' <summary>
    ''' Starts at -1, below any zero-based index, so no item counts as current until one is
    ''' assigned.
    ''' </summary>
    Private m_CurrentItem As Integer = -1
    Private m_retval As PointStyles
#End Region
End Class
