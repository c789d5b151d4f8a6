' Loads saved application and mail settings into the options form and runs its symbol picker, a
' grid of cells that shows saved font symbols or, when none exist, a row of drawn default shapes.
' The load handler copies AppOptions and AppInfo values into the tabs, then sets the grid state
' that the other handlers read: CellSize, Columns, Columns2, Position, MissingCount and the
' PaintErr and FontErrors flags. A click on the symbol list turns the mouse position into a cell
' number in slPosition and repaints. The paint handler highlights that cell, checks that each
' saved symbol's font is installed and draws the symbols. The delete button removes the
' FontSymbols entry at slPosition and repaints, so all three handlers share slPosition and
' FontSymbols.
#Region "Imports"
Imports System
Imports MapWinUtility
Imports System.Drawing.Text
#End Region

Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Everything runs inside one Try, so any exception is logged and the rest of the form is left
    ''' as it was when the error happened.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Dim intDat As Integer
            Dim intMsg As Integer
            Dim infont As System.Drawing.Text.InstalledFontCollection
            Dim fonts As System.Drawing.FontFamily
            Dim i As Integer
            Dim fntFSymbol As System.Drawing.Font
            Dim fntLBox As System.Drawing.Font
            Dim fntRBox As System.Drawing.Font

            Dim g8 As System.Drawing.Font
            Dim g6 As System.Drawing.Font
            Dim f6 As System.Drawing.Font

            ' RemoveAt is zero-based, so this drops the third tab page every time the form loads.
            TabOptions.TabPages.RemoveAt(2)

            ' When forwarding is not enabled, GroupBox2 is disabled along with all the controls
            ' inside it.
            If ForwardingEnabled = False Then
                GroupBox2.Enabled = False
            Else
                GroupBox2.Enabled = True
            End If

            lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision

            udLatLonGridWidth.BackColor = Colors.IntegerToColor(AppOptions.LatLonGridColor)
            udUTMGridWidth.BackColor = Colors.IntegerToColor(AppOptions.UTMGridColor)
            txtUTMGridWidth.Text = AppOptions.UTMGridWidth
            txtLatLonGridDegrees.Text = AppOptions.LatLonGridWidthDeg
            txtLatLonGridMinutes.Text = AppOptions.LatLonGridWidthMin

            chkShowLatLonGrid.Checked = AppOptions.ShowLatLonGrid
            chkShowUTMGrid.Checked = AppOptions.ShowUTMGrid

            txtSelBuff.Text = AppOptions.pSelectionBuffer

            chkScaleBarVisible.Checked = AppOptions.ScaleBarVisible
            chkUseMetric.Checked = AppOptions.UseMetric

            cbxAutoBackup.Checked = AppOptions.pAutoBackup
            ' The backup and save intervals are stored in milliseconds and shown in minutes, so
            ' 300000 becomes 5.
            txtAutoBackupFreq.Text = AppOptions.pAutoBackupFreq / 60000
            cbxAutoSave.Checked = AppOptions.pAutoSave
            txtAutoSaveFreq.Text = AppOptions.pAutoSaveFreq / 60000

            ' The e-mail collections are one-based VB Collections, so the loops run from 1 to
            ' Count.
            For intDat = 1 To pBeaconEmailsCol.Count
                lstBeaconFwd.Items.Add(pBeaconEmailsCol.Item(intDat))
            Next intDat

            For intMsg = 1 To pMessageEmailsCol.Count
                lstMessageForward.Items.Add(pMessageEmailsCol.Item(intMsg))
            Next intMsg

            'NOTE: Below Code Needs to be done so that the UD have a value 
            'to cause events or the UD do not set the correct value for the textbox
            txtUTMGridWidth.Text = AppOptions.UTMGridWidth
            txtLatLonGridDegrees.Text = AppOptions.LatLonGridWidthDeg
            txtLatLonGridMinutes.Text = AppOptions.LatLonGridWidthMin
            ' "100" is only the fallback for when neither grid is shown. The two checks below
            ' overwrite it, and when both grids are shown the UTM rounding wins because it is set
            ' last.
            txtRounding.Text = "100"

            chkUseMetric.Checked = AppOptions.UseMetric
            ' The unit labels follow the checkbox that was just set from AppOptions.UseMetric:
            ' kilometres and metres when metric, miles and feet otherwise.
            If chkUseMetric.Checked = True Then
                lblGridUnit.Text = "Km."
                lblSelBuff.Text = "Selection distance in meters."
            Else
                lblGridUnit.Text = "Mi."
                lblSelBuff.Text = "Selection distance in feet."
            End If

            chkShowLatLonGrid.Checked = AppOptions.ShowLatLonGrid
            chkShowUTMGrid.Checked = AppOptions.ShowUTMGrid

            If AppOptions.ShowLatLonGrid Then
                txtRounding.Text = AppOptions.GratRounding
                lblRounding.Text = "Round Lat/Long grid values to (minutes):"
            End If
            If AppOptions.ShowUTMGrid Then
                txtRounding.Text = AppOptions.GridRounding
                If AppOptions.UseMetric Then
                    lblRounding.Text = "Round UTM grid values to (meters):"
                Else
                    lblRounding.Text = "Round UTM grid values to (feet):"
                End If
            End If
            rbDecimalDegrees.Checked = AppOptions.ShowDecimalDegrees
            rbDegreeMinutes.Checked = AppOptions.ShowDegreesMinutes
            rbDegreesMinutesSeconds.Checked = AppOptions.showDegreesMinutesSeconds
            cboScaleBarUnits.Items.Add("Meters")
            cboScaleBarUnits.Items.Add("Centimeters")
            cboScaleBarUnits.Items.Add("Feet")
            cboScaleBarUnits.Items.Add("Inches")
            cboScaleBarUnits.Items.Add("Kilometers")
            cboScaleBarUnits.Items.Add("Miles")
            cboScaleBarUnits.Items.Add("Millimeters")
            cboScaleBarUnits.Items.Add("NauticalMiles")
            cboScaleBarUnits.Items.Add("Yards")

            ' The indexes match the order of the Items.Add calls above. An unknown unit string
            ' matches no case and leaves the combo with no selection.
            Select Case AppOptions.ScaleBarUnits
                Case "Meters"
                    cboScaleBarUnits.SelectedIndex = 0
                Case "Centimeters"
                    cboScaleBarUnits.SelectedIndex = 1
                Case "Feet"
                    cboScaleBarUnits.SelectedIndex = 2
                Case "Inches"
                    cboScaleBarUnits.SelectedIndex = 3
                Case "Kilometers"
                    cboScaleBarUnits.SelectedIndex = 4
                Case "Miles"
                    cboScaleBarUnits.SelectedIndex = 5
                Case "Millimeters"
                    cboScaleBarUnits.SelectedIndex = 6
                Case "NauticalMiles"
                    cboScaleBarUnits.SelectedIndex = 7
                Case "Yards"
                    cboScaleBarUnits.SelectedIndex = 8
            End Select
            rbDecimalDegrees.Checked = AppOptions.ShowDecimalDegrees
            rbDegreeMinutes.Checked = AppOptions.ShowDegreesMinutes
            rbDegreesMinutesSeconds.Checked = AppOptions.showDegreesMinutesSeconds
            chkScaleBarVisible.Checked = AppOptions.ScaleBarVisible

            chkShading.Checked = AppOptions.ShadeAreas

            _rbDataDisplay_0.Text = "Initial Probability of Area"
            _rbDataDisplay_1.Text = "Initial Probability Density"
            _rbColorScheme_0.Text = "RED"
            _rbColorScheme_1.Text = "GREEN"
            _rbColorScheme_2.Text = "BLUE"

            ' Only the disabled state is set here. When shading is on, the radio buttons keep
            ' whatever enabled state the designer gave them.
            If chkShading.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                _rbDataDisplay_0.Enabled = False
                _rbDataDisplay_1.Enabled = False
                _rbColorScheme_0.Enabled = False
                _rbColorScheme_1.Enabled = False
                _rbColorScheme_2.Enabled = False
            End If

            ' ValueByte and ColorByte are mapped to radio buttons one value at a time. Any value
            ' outside 1–2 or 1–3 leaves every button in that group unchecked.
            If AppOptions.ValueByte = 1 Then
                _rbDataDisplay_0.Checked = True
            End If
            If AppOptions.ValueByte = 2 Then
                _rbDataDisplay_1.Checked = True
            End If
            If AppOptions.ColorByte = 1 Then
                _rbColorScheme_0.Checked = True
            End If
            If AppOptions.ColorByte = 2 Then
                _rbColorScheme_1.Checked = True
            End If
            If AppOptions.ColorByte = 3 Then
                _rbColorScheme_2.Checked = True
            End If

            cboFontList.Items.Clear()
            cbxFont.Items.Clear()
            cbxFontSize.Items.Clear()
            FontDisplay.Refresh()

            ' Every installed font family goes into both font combos. A failure on one family is
            ' logged and the loop moves on to the next.
            infont = New InstalledFontCollection
            For Each fonts In infont.Families
                Try
                    cboFontList.Items.Add(fonts.Name)
                    cbxFont.Items.Add(fonts.Name)
                Catch ex As System.Exception
                    MapWinUtility.Logger.Msg("Error loading fonts: " & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ex.StackTrace)
                End Try
            Next

            ' This fills the size list with the 17 sizes from 6 to 22. A saved size below 6 falls
            ' back to the first entry, 6.
            For i = 6 To 22
                cbxFontSize.Items.Add(i)
            Next
            ' An empty saved grid font selects the first installed family. This needs at least one
            ' installed font, and an empty list is caught by the outer Try.
            If AppOptions.GridFont = "" Then
                cbxFont.Text = cbxFont.Items(0)
            Else
                cbxFont.Text = AppOptions.GridFont
            End If
            If AppOptions.GridFontSize < 6 Then
                cbxFontSize.Text = cbxFontSize.Items(0)
            Else
                cbxFontSize.Text = AppOptions.GridFontSize
            End If

            ' Font Options Initialization
            CellSize = 34
            ' CellSize is the pixel width and height of each symbol cell. Columns is used to turn
            ' a click into a cell number, and Columns2 is used to wrap the drawn symbols. Both are
            ' 8 so a click and a drawn symbol map to the same cell.
            Columns = 8
            Columns2 = 8

            fntFSymbol = New System.Drawing.Font(FontDisplay.Font.FontFamily, 18)
            FontDisplay.Font = fntFSymbol
            fntLBox = New System.Drawing.Font(SymbolList.Font.FontFamily, 18)
            SymbolList.Font = fntLBox

            fntRBox = New System.Drawing.Font(Preview.Font.FontFamily, 32)
            Preview.Font = fntRBox


            ' These fields set the starting state for the paint handler. Resetting MissingCount
            ' and FontErrors lets the missing-font check run again each time the form opens.
            Position = 0
            Position2 = 0
            MissingCount = 0
            lblError.Text = ""
            PageCount = 3
            PaintErr = False
            FontErrors = False
            OkPressed = False
            Debugging = False
            SymbolList.Refresh()


            ' Setup Default Options
            TabOptions.SelectedIndex = 0

            txtPop3.Text = AppInfo.Pop3Server
            txtSmtp.Text = AppInfo.SmtpServer
            txtEmail.Text = AppInfo.EmailAddress
            txtUsername.Text = AppInfo.Username
            txtPassword.Text = AppInfo.Password
            txtPop3Port.Text = AppInfo.Pop3Port
            txtSMTPPort.Text = AppInfo.SMTPPort
            chkIncommingSSL.Checked = AppInfo.Pop3UseSSL
            chkAuth.Checked = AppInfo.UseAuthentication
            cbxInetCheck.Checked = AppInfo.CheckInternet
            cboEncrypt.Items.Add("None")
            cboEncrypt.Items.Add("SSL")
            cboEncrypt.Items.Add("TLS")
            cboEncrypt.Text = AppInfo.SMTPEncrypt


            ' Only "POP3" or an empty type selects POP3. Any other stored value selects IMAP.
            If AppInfo.Pop3Type = "POP3" Or AppInfo.Pop3Type = "" Then
                ' Set the GUI
                rdoPOP3.Checked = True
                rdoIMAP.Checked = False
            Else
                ' Set the GUI
                rdoIMAP.Checked = True
                rdoPOP3.Checked = False
            End If
            chkLogMessages.Checked = AppOptions.LogMessages
            chkLogMissionBrief.Checked = AppOptions.LogMissBrief
            ' The two forwarding radio buttons are set as opposites from the single
            ' HelpMessagesOnly flag.
            rdoForwardAll.Checked = Not HelpMessagesOnly
            rdoForwardHelp.Checked = HelpMessagesOnly

            ' The label style mirrors the state of the main form's toolbar buttons: bold text with
            ' the forwarding image when on, regular text with the grey image when off.
            If modMain.frmMain.tbbForwardEmail.Checked = True Then
                fntRBox = New System.Drawing.Font(lblMsgForward.Font, System.Drawing.FontStyle.Bold)
                lblMsgForward.Text = "Email Forwarding is On"
                lblMsgForward.Font = fntRBox
                pbxForwardImage.Image = My.Resources.GISModule.ForwardIncomingMessages
            Else
                g6 = New System.Drawing.Font(lblMsgForward.Font, System.Drawing.FontStyle.Regular)
                lblMsgForward.Text = "Email Forwarding is Off"
                lblMsgForward.Font = g6
                pbxForwardImage.Image = My.Resources.GISModule.NoEmailForwarding_StatusBarGrey
            End If

            If modMain.frmMain.tbbSpotForwarding.Checked = True Then
                f6 = New System.Drawing.Font(lblMsgForward.Font, System.Drawing.FontStyle.Bold)
                lblBeaconForward.Text = "Beacon Forwarding is On"
                lblBeaconForward.Font = f6
                pbxBeaconImage.Image = My.Resources.GISModule.ForwardIncomingMessages
            Else
                g8 = New System.Drawing.Font(lblMsgForward.Font, System.Drawing.FontStyle.Regular)
                lblBeaconForward.Text = "Beacon Forwarding is Off"
                lblBeaconForward.Font = g8
                pbxBeaconImage.Image = My.Resources.GISModule.NoEmailForwarding_StatusBarGrey
            End If


            ' After Clear the index is -1. Selecting 1 and then 0 changes the index twice, so a
            ' selection-changed event is raised and the list ends on the first font. This needs at
            ' least two installed fonts.
            cboFontList.SelectedIndex = 1
            cboFontList.SelectedIndex = 0

            ' End Font Options Initialization

        Catch ex As Exception
            MapWinUtility.Logger.Msg("Error in Form_Load: " & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Button and Shift reduce the MouseButtons and Keys flag values to small numbers: Left
    ''' (&amp;H100000) gives 1 and Right gives 2; Shift (&amp;H10000) gives 1 and Control gives 2.
    ''' </summary>
    Private Sub SymbolList_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles SymbolList.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y
        Try
            ' These variables are used by the Paint Event to determine
            ' if a Paint or MouseDown Event request has been issued and
            ' how to draw a symbol box
            slPosition = 0
            ' Pixel coordinates become one-based column and row numbers. With CellSize 34, a click
            ' at X=70, Y=40 gives column 3 and row 2, so slPosition = (2-1)*8+3 = 11. The
            ' highlight box is then drawn at PosX 68, PosY 34.
            CurrentCol = CShort(Int(X / CellSize) + 1)
            CurrentRow = CShort(Int(Y / CellSize) + 1)
            If CurrentRow > 1 Then
                slPosition = ((CurrentRow - 1) * Columns) + CurrentCol
            Else
                slPosition = CurrentCol
            End If
            PosX = (CurrentCol - 1) * CellSize
            PosY = (CurrentRow - 1) * CellSize
            CurrentChar = (Position + CurrentStart) - 1

            ' A click past the last character in the CurrentStart to CurrentEnd range sets
            ' slPosition back to 0. Paint draws no highlight for 0, and Delete does nothing with
            ' it.
            If slPosition > ((CurrentEnd - CurrentStart) + 1) Then
                slPosition = 0
            End If
            txtPosition.Text = "Char: " & CStr(CurrentChar)
            SymbolList.Refresh()
        Catch
            Logger.Msg("Error in FontDisplay_MouseDown: " & Err.Description, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Paint runs on every Refresh. The handler either draws the default shapes and stops, or stops
    ''' because of a font error, or clears the panel, draws the highlight, checks the fonts and
    ''' draws each saved symbol in the grid.
    ''' </summary>
    Private Sub SymbolList_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles SymbolList.Paint
        Dim X, Y As Short
        Dim Down, Across As Short
        Dim X1, Y1 As Short
        Dim cnt As Object
        Dim cnt2 As Short
        Dim cntX, cntY As Integer
        Dim fntsym As clsFontSymbol
        Dim YN As Boolean
        Dim g As System.Drawing.Graphics
        Dim pen As New System.Drawing.Pen(Color.Black)
        Dim brush As New System.Drawing.SolidBrush(Color.Black)
        Dim numPoints1(2) As Point
        Dim pnt(3) As System.Drawing.Point
        Dim shpSize As Integer = 24
        Dim shpTop As Integer = 6
        Dim shpLeft As Integer = 5
        Dim stringvar As String
        Dim txt As String
        Dim Ans As Short


        g = eventArgs.Graphics

        ' When PaintErr is set, nothing is drawn at all.
        If PaintErr = True Then
            Exit Sub
        End If

        ' Without saved symbols, seven filled 24-pixel shapes are drawn in one row starting at x
        ' 5, 38, 75, 108, 141, 174 and 207. The steps between them are not all equal.
        If FontSymbols Is Nothing Then
            ' DEFAULT SYMBOLS
            ' Draw shapes instead of font chars

            ' dSquare
            ' square body
            Dim square As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' square options
            cntX = shpLeft + (square.Width \ 2) + 3
            g.FillRectangle(brush, square)

            ' dCircle
            ' circle body
            shpLeft = shpLeft + 33
            Dim circle As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' circle options
            g.FillEllipse(brush, circle)

            ' dDiamond
            ' diamond body
            shpLeft = shpLeft + 37
            Dim diamond As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' diamond options
            cntX = shpLeft + (diamond.Height \ 2)
            cntY = shpTop + (diamond.Height \ 2)
            ' The diamond's corners are the middle of each side of its box, in this order: top,
            ' right, bottom, left.
            pnt(0).X = cntX
            pnt(0).Y = diamond.Top
            pnt(1).X = shpLeft + diamond.Width
            pnt(1).Y = cntY
            pnt(2).X = cntX
            pnt(2).Y = diamond.Top + diamond.Height
            pnt(3).X = shpLeft
            pnt(3).Y = cntY
            g.FillPolygon(brush, pnt)

            ' dTriangle Up
            ' triangle body
            shpLeft = shpLeft + 33
            Dim triangleup As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' triangle options
            cntX = shpLeft + (triangleup.Width \ 2)
            numPoints1(0).X = shpLeft
            numPoints1(0).Y = shpTop + triangleup.Height
            numPoints1(1).X = cntX
            numPoints1(1).Y = shpTop
            numPoints1(2).X = shpLeft + triangleup.Width
            numPoints1(2).Y = shpTop + triangleup.Height
            g.FillPolygon(brush, numPoints1)

            ' dTriangle Down
            ' triangle body
            shpLeft = shpLeft + 33
            Dim triangledown As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' triangle options
            cntX = shpLeft + (triangledown.Width \ 2)
            numPoints1(0).X = shpLeft
            numPoints1(0).Y = triangledown.Top
            numPoints1(1).X = shpLeft + triangledown.Width
            numPoints1(1).Y = triangledown.Top
            numPoints1(2).X = cntX
            numPoints1(2).Y = triangledown.Top + triangledown.Height
            g.FillPolygon(brush, numPoints1)

            ' dTriangle Right
            ' triangle body
            shpLeft = shpLeft + 33
            Dim triangleright As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' triangle options
            cntY = shpTop + (triangleright.Height \ 2)
            ' This shape's apex is at the middle of the left edge, and its base runs down the
            ' right edge.
            numPoints1(0).X = shpLeft
            numPoints1(0).Y = cntY
            numPoints1(1).X = shpLeft + triangleright.Width
            numPoints1(1).Y = shpTop
            numPoints1(2).X = shpLeft + triangleright.Width
            numPoints1(2).Y = shpTop + triangleright.Height
            g.FillPolygon(brush, numPoints1)

            ' dTriangle Left
            ' triangle body
            shpLeft = shpLeft + 33
            Dim triangleleft As New Rectangle(shpLeft, shpTop, shpSize, shpSize)
            ' triangle options
            cntY = shpTop + (triangleleft.Height \ 2)
            ' This shape's apex is at the middle of the right edge, and its base runs down the
            ' left edge.
            numPoints1(0).X = shpLeft
            numPoints1(0).Y = shpTop
            numPoints1(1).X = shpLeft + triangleleft.Width
            numPoints1(1).Y = cntY
            numPoints1(2).X = shpLeft
            numPoints1(2).Y = shpTop + triangleleft.Height
            g.FillPolygon(brush, numPoints1)

            pen.Dispose()
            brush.Dispose()
            Across = Across + 7
            ' Now you can exit since the Default Font Symbols are
            ' displayed
            GoTo WEXIT
        End If

        ' Once the user has declined to remove missing symbols, every later paint stops here, so
        ' the question is not asked again.
        If FontErrors = True Then
            ' If errors in the fonts we want to exit here since
            ' the user has to sort it out
            ' So they don't get an empty symbol list
            ' Also, they don't get a repeated warning message
            ' like which would happen if we didn't have this Exit Sub
            GoTo WEXIT
        End If


        '
        ' BEGIN FONT CHARACTER DISPLAY ROUTINE
        '

        Down = 0
        Across = 0
        X1 = 0
        Y1 = 0

        Dim whitePen As New System.Drawing.Pen(Color.White)
        Dim whiteBrush As New System.Drawing.SolidBrush(Color.White)
        Try
            ' The panel is cleared to white using FontDisplay's size before the highlight and the
            ' symbols are drawn over it.
            g.DrawRectangle(whitePen, 0, 0, FontDisplay.Width, FontDisplay.Height)
            g.FillRectangle(whiteBrush, 0, 0, FontDisplay.Width, FontDisplay.Height)
        Catch ex As System.Exception
            MsgBox(ex.Message, , "GIS Module")
        End Try
        Try
            'Defined by the movement of the user's mouse
            If slPosition > 0 And slPosition <= FontSymbols.Count + 7 Then
                Dim pen2 As New Pen(SystemColors.ControlLight)
                Dim brush2 As New SolidBrush(SystemColors.ControlLight)
                g.DrawRectangle(pen2, PosX, PosY, CellSize, CellSize)
                g.FillRectangle(brush2, PosX, PosY, CellSize, CellSize)
            End If
        Catch s As Exception
            MsgBox("POSITION ERROR: " & s.Message, , "GIS Module")
        End Try
        Dim sTempFont As System.Drawing.Font
        ' This pass only records missing fonts, one MissingFonts entry for each symbol whose font
        ' is missing. A font shared by several missing symbols is listed once per symbol.
        For cnt = 1 To FontSymbols.Count

            fntsym = FontSymbols(cnt)

            sTempFont = New System.Drawing.Font(fntsym.FontName, 32)
            ' Checked on the font itself: setting SymbolList.Font here would repaint the list without end.
            If sTempFont.Name <> fntsym.FontName Then
                MissingCount = MissingCount + 1
                MissingFonts(MissingCount) = fntsym.FontName
            End If
            sTempFont.Dispose()
        Next
        Dim fs As New Collection
        ' A Yes answer (MsgBox result 6) rebuilds FontSymbols without any symbol whose font is
        ' listed and clears the count. A No answer sets FontErrors and stops drawing.
        If MissingCount > 0 Then
            txt = "The following fonts are no longer available: " & Chr(10) & Chr(10)
            For cnt = 1 To MissingCount
                txt = txt & "    " & MissingFonts(cnt) & Chr(10)
            Next
            txt = txt & Chr(10)
            txt = txt & "Do you want to remove the missing symbols from the My Symbols list?"
            Ans = MsgBox(txt, MsgBoxStyle.YesNo, "GIS Module")
            If Ans = 6 Then
                For cnt = 1 To FontSymbols.Count
                    fntsym = FontSymbols(cnt)
                    YN = False
                    For cnt2 = 1 To MissingCount
                        If MissingFonts(cnt2) = fntsym.FontName Then YN = True
                    Next
                    If YN = False Then
                        fs.Add(fntsym)
                    End If
                Next
                FontSymbols = fs
                MissingCount = 0
            Else
                FontErrors = True
                GoTo WEXIT
            End If
        End If

        For cnt = 1 To FontSymbols.Count
            fntsym = FontSymbols(cnt)

            Dim font2 As New Drawing.Font(fntsym.FontName, 26, FontStyle.Regular)
            Dim drawBrush As New SolidBrush(Control.DefaultForeColor)

            ' Cells are laid out left to right from the top-left corner. The third symbol (Across
            ' 2, Down 0) is drawn at X 68, Y 0.
            X = X1 + (Across * CellSize)
            Y = Y1 + (Down * CellSize)

            ' The zero padding does not change the number: 7 becomes "007", and CInt turns it back
            ' into 7. So every branch draws Chr of the symbol's CharNumber.
            If Len(CStr(fntsym.CharNumber)) = 1 Then
                stringvar = "00" & CStr(fntsym.CharNumber)
                g.DrawString(Chr(CInt(stringvar)), font2, drawBrush, X, Y)
            ElseIf Len(CStr(fntsym.CharNumber)) = 2 Then
                stringvar = "0" & CStr(fntsym.CharNumber)
                g.DrawString(Chr(CInt(stringvar)), font2, drawBrush, X, Y)
            Else
                g.DrawString(Chr(fntsym.CharNumber), font2, drawBrush, X, Y)
            End If

            ' sList gains one line per symbol on every paint and is not cleared in this handler.
            sList = sList & fntsym.CharNumber & ", " & fntsym.FontName & ", " & vbCrLf
            font2.Dispose()
            drawBrush.Dispose()

            '
            ' COLUMN ADJUSTMENT
            '
            Across = Across + 1
            ' After Columns2 symbols the drawing wraps to the next row. With 8 columns, the ninth
            ' symbol starts row 1 at X 0.
            If Across = Columns2 Then
                Across = 0
                Down = Down + 1
            End If

        Next
WEXIT:

    End Sub

    ''' <summary>
    ''' slPosition is the cell chosen by the last click. VB Collection.Remove takes a one-based
    ''' index, so cell 6 with 10 symbols removes the sixth entry. Position 0 or a position past
    ''' Count removes nothing but still repaints.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        Dim Item As Short
        Dim e As System.Exception
        Try
            ' Positions 1 to 4 are the default symbols; cell N shows FontSymbols(N).
            Item = slPosition
            If slPosition > 4 Then
                If Item <= FontSymbols.Count Then
                    FontSymbols.Remove(slPosition)
                End If
            ElseIf slPosition >= 1 And slPosition <= 4 Then
                MsgBox("This is a default symbol and cannot be deleted", , "GIS Module")
            End If
            SymbolList.Refresh()
        Catch e
            Logger.Msg("Error in btnDelete_Click: " & ControlChars.NewLine & e.Message & ControlChars.NewLine & e.StackTrace)
        End Try
    End Sub

End Class
