' Lets the user show or hide call assignments, areas and routes, and edit the symbol of each call
' assignment. The caller must set CallCol, Trails and Areas before calling Setup, which fills the
' two checked lists and works out the paging for call assignments. Checking a list item writes
' Visible back to the clsArea or clsTrail at the same position. FontDisplay draws one page of call
' assignments. A click in its left strip toggles an entry, and a double click on the symbol column
' edits it through frmPointSymbols. Closing only hides the form, and the Close button stores the
' update interval in AppOptions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmDataCon
	Inherits System.Windows.Forms.Form
    Public MainMap As AxMapWinGIS.AxMap
    Public CallCol As Collection
    Public Trails As Collection
    Public Areas As Collection
    Dim count2 As Short
    ''' <summary>
    ''' Loop counter shared by Setup and both ItemCheck handlers, so none of them may call another
    ''' inside its loop.
    ''' </summary>
    Dim count1 As Short
    Dim pTrail As clsTrail
    Dim pArea As clsArea
    Dim pCallAss As clsCallAss
	''' <summary>
	''' Stays False while Setup fills the lists, because SetItemChecked raises ItemCheck and the
	''' handlers would otherwise overwrite Visible flags mid-fill.
	''' </summary>
	Dim Initialized As Boolean

	''' <summary>
	''' Twips position of the last mouse down, which FontDisplay_DoubleClick reads to decide which
	''' column was hit.
	''' </summary>
	Private LastX As Single
	Private LastY As Single
	Private NumPerPage As Short
	Private NumPages As Short
	Private CurrentPage As Short
	''' <summary>
	''' Row height in twips, used both to lay out rows in FontDisplay_Paint and to map a click's Y
	''' back to a row.
	''' </summary>
	Private ItemHeight As Short
	''' <summary>
	''' 1-based index into CallCol of the last clicked row; on a short last page it can exceed
	''' CallCol.Count, so each user checks it first.
	''' </summary>
	Private CurPos As Short
	Private CurrentStart As Short
	Private CurrentEnd As Short
	''' <summary>
	''' Once set, no further painting happens, since nothing shown clears it.
	''' </summary>
	Private PaintErr As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    ''' <summary>
    ''' A CheckState converts to True when non-zero, so Checked (1) gives True and Unchecked (0)
    ''' gives False.
    ''' </summary>
    Public Property ShowCallSigns() As Boolean
        Get
            ShowCallSigns = chkShowCallAssignments.CheckState
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                chkShowCallAssignments.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chkShowCallAssignments.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End Set
    End Property

    Public Property ShowAreas() As Boolean
        Get
            ShowAreas = chkShowAreas.CheckState
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                chkShowAreas.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chkShowAreas.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End Set
    End Property

    Public Property ShowRoutes() As Boolean
        Get
            ShowRoutes = chkShowRoutes.CheckState
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                chkShowRoutes.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chkShowRoutes.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End Set
    End Property

	''' <summary>
	''' The form is hidden before parsing, so a bad value cannot keep it open. Text that CDbl cannot
	''' parse jumps to the handler and gives 1, and "0" or "-2" also become 1, while "0.5" is kept.
	''' </summary>
	Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Hide()
		On Error GoTo ErrHandler
        AppOptions.CallSignUpdateInterval = CDbl(txtUpdateInterval.Text)
        If AppOptions.CallSignUpdateInterval <= 0 Then AppOptions.CallSignUpdateInterval = 1
		Exit Sub
ErrHandler: 
        AppOptions.CallSignUpdateInterval = 1
	End Sub

	''' <summary>
	''' If anything fails here, Initialized stays False and list checks stop updating areas and
	''' routes.
	''' </summary>
	Public Sub Setup()
		On Error GoTo ErrHandler
		Initialized = False
        ' Only a MISSION map enables the first tab; other map types leave it disabled.
        If Module1.MapType = "DEFAULT" Then
            SSTab1.TabPages.Item(1).Text = "Default Areas"
            SSTab1.TabPages.Item(2).Text = "Default Routes"
        Else
            SSTab1.TabPages.Item(1).Text = "Mission Areas"
            SSTab1.TabPages.Item(2).Text = "Mission Routes"
        End If
        If Module1.MapType = "MISSION" Then
            SSTab1.TabPages.Item(0).Enabled = True
        Else
            SSTab1.TabPages.Item(0).Enabled = False
        End If

        lstAreas.Items.Clear()
		lstRoutes.Items.Clear()
		' List order mirrors collection order, which the ItemCheck handlers rely on when matching
		' list index i to collection item i + 1.
		For count1 = 1 To Trails.Count
            pTrail = Trails.Item(count1)
            lstRoutes.Items.Add(pTrail.TrailName)
            lstRoutes.SetItemChecked(lstRoutes.Items.Count - 1, pTrail.Visible)
        Next count1

        For count1 = 1 To Areas.Count
            pArea = Areas.Item(count1)
            lstAreas.Items.Add(pArea.Areaname)
            lstAreas.SetItemChecked(lstAreas.Items.Count - 1, pArea.Visible)
        Next count1

        NumPerPage = 6
		' Example: 7 call signs give Fix(6 / 6) + 1 = 2 pages, 6 give 1; none gives 1 page and hides
		' the paging buttons.
		NumPages = VB.Fix((CallCol.Count - 1) / NumPerPage) + 1
        ' Splits the display height into six rows in twips. For example, 180 pixels at 96 DPI is
        ' 2700 twips, giving rows of 450.
        ItemHeight = VB.Int(PixelsToTwipsY(FontDisplay.Height) / NumPerPage)
		CurrentPage = 0
		If NumPages > 1 Then
			btnPrevious.Visible = True
			btnNext.Visible = True
		Else
			btnPrevious.Visible = False
			btnNext.Visible = False
		End If
		Initialized = True
		Exit Sub
ErrHandler: 
		MsgBox("Error in Setup: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
	End Sub


	''' <summary>
	''' Twips are 1440 per inch, so at 96 DPI one pixel is 15 twips.
	''' </summary>
	Function PixelsToTwips(ByVal p As System.Drawing.PointF) As System.Drawing.PointF
		Dim g As System.Drawing.Graphics
		Dim tp As New System.Drawing.PointF
		g = Me.CreateGraphics()
		tp.X = 1440 / g.DpiX * p.X
		tp.Y = 1440 / g.DpiY * p.Y
		g.Dispose()
		PixelsToTwips = tp
	End Function

	''' <summary>
	''' CShort rounds the result and raises an overflow error past 32767 twips, which is about 2184
	''' pixels at 96 DPI.
	''' </summary>
	Function PixelsToTwipsX(ByVal x As Short) As Short
		Dim g As System.Drawing.Graphics
		g = Me.CreateGraphics()
        PixelsToTwipsX = CShort(1440 / g.DpiX * x)
		g.Dispose()
	End Function

	Function PixelsToTwipsY(ByVal y As Short) As Short
		Dim g As System.Drawing.Graphics
		g = Me.CreateGraphics()
        PixelsToTwipsY = CShort(1440 / g.DpiY * y)
		g.Dispose()
	End Function

	''' <summary>
	''' Inverse of PixelsToTwips. For example, 2000 twips at 96 DPI gives about 133.3 pixels.
	''' </summary>
	Function TwipsToPixels(ByVal t As System.Drawing.PointF) As System.Drawing.PointF
		Dim g As System.Drawing.Graphics
		Dim p As New System.Drawing.PointF
		g = Me.CreateGraphics()
		p.X = t.X / 1440 * g.DpiX
		p.Y = t.Y / 1440 * g.DpiY
		g.Dispose()
		TwipsToPixels = p
	End Function
	
	Private Sub frmDataCon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' A CheckState of 1 is Checked, so every layer starts shown.
		chkShowCallAssignments.CheckState = 1
		chkShowAreas.CheckState = 1
		chkShowRoutes.CheckState = 1
        txtUpdateInterval.Text = CStr(AppOptions.CallSignUpdateInterval)
        ' CStr of a whole-number interval drops the decimal, so 1 is shown as "1.0" to read as a
        ' time value.
        If txtUpdateInterval.Text = "1" Then txtUpdateInterval.Text = "1.0"
	End Sub
	
	Private Sub frmDataCon_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Closing by the user only hides the shared dialog, so Module1.DataDisplayDlg stays usable.
        Dim Cancel As Boolean = eventArgs.Cancel Or UnloadMode = System.Windows.Forms.CloseReason.UserClosing
        Me.Hide()
        eventArgs.Cancel = Cancel
    End Sub

	''' <summary>
	''' ItemCheck fires before the box changes. The clicked item therefore takes its state from
	''' NewValue, while the other areas reread the list, and every area's Visible is rewritten on
	''' each check.
	''' </summary>
	Private Sub lstAreas_ItemCheck(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ItemCheckEventArgs) Handles lstAreas.ItemCheck
		If Initialized = False Then Exit Sub
        For count1 = 1 To Areas.Count
            pArea = Areas.Item(count1)
            If count1 - 1 = eventArgs.Index Then
                pArea.Visible = (eventArgs.NewValue = System.Windows.Forms.CheckState.Checked)
            Else
                pArea.Visible = lstAreas.GetItemChecked(count1 - 1)
            End If
        Next count1
	End Sub
	
	''' <summary>
	''' Same scheme as lstAreas_ItemCheck, applied to Trails and lstRoutes.
	''' </summary>
	Private Sub lstRoutes_ItemCheck(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ItemCheckEventArgs) Handles lstRoutes.ItemCheck
		If Initialized = False Then Exit Sub
        For count1 = 1 To Trails.Count
            pTrail = Trails.Item(count1)
            If count1 - 1 = eventArgs.Index Then
                pTrail.Visible = (eventArgs.NewValue = System.Windows.Forms.CheckState.Checked)
            Else
                pTrail.Visible = lstRoutes.GetItemChecked(count1 - 1)
            End If
        Next count1
	End Sub

    Private Sub btnPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrevious.Click
        Dim e As System.Drawing.Rectangle
		On Error GoTo ErrHandler
		' Page 0 is the floor, so clicking Previous there only repaints.
		If CurrentPage > 0 Then CurrentPage = CurrentPage - 1
		' FontDisplay_Paint draws through FontDisplay.CreateGraphics and never reads eventArgs,
		' but PaintEventArgs does not take Nothing for its Graphics.
		Call FontDisplay_Paint(FontDisplay, New System.Windows.Forms.PaintEventArgs(FontDisplay.CreateGraphics, e))
		Exit Sub
ErrHandler: 
		MsgBox("Error in btnPrevious_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
	End Sub

	Private Sub btnNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext.Click
        Dim e As System.Drawing.Rectangle
		On Error GoTo ErrHandler
		' Clamped to the last page, so clicking Next there only repaints.
		If CurrentPage < NumPages - 1 Then CurrentPage = CurrentPage + 1
		Call FontDisplay_Paint(FontDisplay, New System.Windows.Forms.PaintEventArgs(FontDisplay.CreateGraphics, e))
		Exit Sub
ErrHandler: 
		MsgBox("Error in btnNext_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
	End Sub
	
	
	Private Sub FontDisplay_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FontDisplay.DoubleClick
		On Error GoTo ErrHandler
		
		Dim frmPointSetup As New frmPointSymbols
		' Relies on the MouseDown that precedes every double click having set LastX and CurPos;
		' 1920 to 2220 twips spans the symbol drawn at 2000.
		If LastX > 1920 And LastX < 2220 Then
			If CurPos <= CallCol.Count Then
				pCallAss = CallCol.Item(CurPos)
				frmPointSetup.NameOfFont = pCallAss.FontName
				frmPointSetup.CharNumber = pCallAss.CharNumber
				frmPointSetup.SizeOfFont = pCallAss.FontSize
				frmPointSetup.PointColor = pCallAss.CallColor
                frmPointSetup.Config(False)
                frmPointSetup.ShowDialog()
                ' The call assignment is changed only when the dialog was confirmed; cancelling
                ' leaves all four properties as they were.
                If frmPointSetup.OkPressed = True Then
                    pCallAss.CallColor = frmPointSetup.PointColor
                    pCallAss.FontName = frmPointSetup.NameOfFont
                    pCallAss.CharNumber = frmPointSetup.CharNumber
                    pCallAss.FontSize = frmPointSetup.SizeOfFont
                End If
                frmPointSetup.Dispose()
                frmPointSetup = Nothing
            End If
		End If
		
		Exit Sub
ErrHandler: 
        MsgBox("Error in FontDisplay_DblClick: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

	Private Sub FontDisplay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FontDisplay.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = PixelsToTwipsY(eventArgs.Y)
        Dim e As System.Drawing.Rectangle
		On Error GoTo ErrHandler
		LastX = X
		LastY = Y
        ' Converts Y to a page row, then to a collection index. For example, Y = 1000 with rows of
        ' 450 gives Int(2.22) + 1 = 3, and on page 1 this becomes 6 + 3 = 9.
        CurPos = CShort(VB.Int(Y / ItemHeight) + 1)
		CurPos = CurrentPage * NumPerPage + CurPos
		' 75 to 270 twips is the strip holding the visible or hidden image drawn at 40 twips.
		If X > 75 And X < 270 Then
			If CurPos <= CallCol.Count Then
				pCallAss = CallCol.Item(CurPos)
                pCallAss.Visible = Not pCallAss.Visible
            End If
        End If
        ' Repaints after every mouse down, whether or not anything toggled.
        Call FontDisplay_Paint(FontDisplay, New System.Windows.Forms.PaintEventArgs(FontDisplay.CreateGraphics, e))
		Exit Sub
ErrHandler: 
		MsgBox("Error in FontDisplay_MouseDown: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
	End Sub

    ''' <summary>
    ''' Draws through FontDisplay.CreateGraphics rather than eventArgs, which lets the click and
    ''' paging handlers call it with a throwaway PaintEventArgs.
    ''' </summary>
    Private Sub FontDisplay_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles FontDisplay.Paint
        Dim SymbolRect As System.Drawing.Rectangle
		Dim HorigOffset As Short
		Dim VorigOffset As Short
		Dim Num As Short
        Dim NormalFont As String = "WingDings 2"

        VorigOffset = 40
        HorigOffset = 40
		On Error GoTo ErrHandler
		If PaintErr = True Then Exit Sub
		' With six per page, page 1 covers items 7 to 12, cut to 9 when CallCol holds 9. When
		' CallCol is empty, the end is 0 and no rows are drawn.
		CurrentStart = CurrentPage * NumPerPage + 1
		CurrentEnd = CurrentStart + (NumPerPage - 1)
		If CurrentEnd > CallCol.Count Then CurrentEnd = CallCol.Count
		SymbolRect = New System.Drawing.Rectangle
        Dim CallFont As String
        Dim DisplayWidth As Integer = FontDisplay.Width
        Dim DisplayHeight As Integer = FontDisplay.Height
        ' Painting the whole control white clears the previous page before the rows are redrawn.
        FontDisplay.CreateGraphics.DrawRectangle(System.Drawing.Pens.White, 0, 0, DisplayWidth, DisplayHeight)
        FontDisplay.CreateGraphics.FillRectangle(System.Drawing.Brushes.White, 0, 0, DisplayWidth, DisplayHeight)

        For Num = CurrentStart To CurrentEnd
            pCallAss = CallCol.Item(Num)
            CallFont = pCallAss.FontName
            ' Image 1 marks a visible call assignment and image 2 a hidden one, both drawn at the
            ' row's left edge.
            If pCallAss.Visible = True Then
                Dim TestImage As System.Drawing.Image
                TestImage = ImageList1.ListImages(1)
                FontDisplay.CreateGraphics.DrawImage(TestImage, TwipsToPixels(New System.Drawing.PointF(HorigOffset, VorigOffset + 90)))
            Else
                Dim TestImage As System.Drawing.Image
                TestImage = ImageList1.ListImages(2)
                FontDisplay.CreateGraphics.DrawImage(TestImage, TwipsToPixels(New System.Drawing.PointF(HorigOffset, VorigOffset + 90)))
            End If
            Dim MyFont As String = "Arial"
            Dim MySize As Single = 11
            Dim DrawFont As New System.Drawing.Font(MyFont, MySize, System.Drawing.FontStyle.Regular)
            ' CallColor is treated as a packed ARGB integer.
            Dim MyC As System.Drawing.Color = System.Drawing.Color.FromArgb(pCallAss.CallColor)
            Dim SolidBrush As New System.Drawing.SolidBrush(MyC)
            FontDisplay.CreateGraphics.DrawString(pCallAss.CallName, DrawFont, SolidBrush, TwipsToPixels(New System.Drawing.PointF(500, VorigOffset + 80)))

            ' An empty FontName falls back to NormalFont; either way the symbol drawn is character
            ' code 199.
            If pCallAss.FontName = "" Then
                ' Only font and brush creation is covered by the fallback handler; the DrawString
                ' call goes back under ErrHandler.
                On Error GoTo JustDoIt
                Dim MySize2 As Single = 14
                Dim MyC2 As System.Drawing.Color = System.Drawing.Color.FromArgb(pCallAss.CallColor)
                Dim SolidBrush2 As New System.Drawing.SolidBrush(MyC2)
                Dim DrawFont2 As New System.Drawing.Font(NormalFont, MySize2, System.Drawing.FontStyle.Regular)
                On Error GoTo ErrHandler
                FontDisplay.CreateGraphics.DrawString(Chr(199), DrawFont2, SolidBrush2, TwipsToPixels(New System.Drawing.PointF(2000, VorigOffset + 50)))
            Else
                On Error GoTo Interesting
                Dim MySize2 As Single = 14
                Dim MyC2 As System.Drawing.Color = System.Drawing.Color.FromArgb(pCallAss.CallColor)
                Dim SolidBrush2 As New System.Drawing.SolidBrush(MyC2)
                Dim DrawFont2 As New System.Drawing.Font(CallFont, MySize2, System.Drawing.FontStyle.Regular)
                On Error GoTo ErrHandler
                FontDisplay.CreateGraphics.DrawString(Chr(199), DrawFont2, SolidBrush2, TwipsToPixels(New System.Drawing.PointF(2000, VorigOffset + 50)))
            End If

            ' Advances the drawing offset by one row so that the next item lines up with the rows
            ' used by FontDisplay_MouseDown.
            VorigOffset = VorigOffset + ItemHeight
        Next
		Exit Sub
' Switches the default font to WingDings for later rows and continues at the statement after the
' failing one.
JustDoIt:
        NormalFont = "WingDings"
        Resume Next
' Same fallback as JustDoIt, but for the call assignment's own font.
Interesting:
        CallFont = "WingDings"
        Resume Next
' PaintErr is set before the message so that further repaints exit at once instead of showing the
' box again.
ErrHandler: 
		PaintErr = True
		MsgBox("Error in FontDisplay_Paint: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
	End Sub
End Class
