' Holds two parts of the options form: the OK handler, and a character grid that shows a font's
' characters for picking one. The OK handler checks the numeric boxes, copies the form's controls
' into AppOptions and AppInfo, and resets the main form's autosave and autobackup timers. It then
' rebuilds the e-mail forwarding collections from the list boxes, calls SaveConfig on a new
' XmlProjectFile and hides the form with OkPressed set. In the grid, picking a font draws the
' characters from CurrentStart to CurrentEnd in square cells of CellSize, wrapping after Columns
' cells. A mouse click turns the pixel it lands on into a cell Position and a character code, and
' the grid and preview are then redrawn from that shared state. FontDisplay_PaintEvent sets
' CellSize to 34, so a click maps to cells of that size only after the grid has been drawn once.
Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form


    'Track changes to frmOptions which need a validation check for the email settings
    'before sending/retrieving messages

    ''' <summary>
    ''' True when the selection buffer, grid widths and font size hold numbers; else shows a message.
    ''' </summary>
    Private Function NumbersEntered() As Boolean
        ' And does not short-circuit, so all five boxes are tested. IsNumeric also accepts
        ' decimals, which CInt later rounds: "2.5" passes here and is stored as 2. The rounding
        ' and frequency boxes are not tested here.
        If IsNumeric(txtSelBuff.Text) And IsNumeric(txtUTMGridWidth.Text) And IsNumeric(txtLatLonGridDegrees.Text) And IsNumeric(txtLatLonGridMinutes.Text) And IsNumeric(cbxFontSize.Text) Then Return True
        MsgBox("The selection buffer, grid widths and font size must be numbers.", MsgBoxStyle.OkOnly, "GIS Module")
        Return False
    End Function

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ' Nothing is changed while a box that must hold a number does not.
        If Not NumbersEntered() Then Exit Sub
        ' Each group stores its checked button as 1, 2 or 3. If no button in a group is checked,
        ' that byte keeps its earlier value.
        If chkShading.Checked = True Then
            'use the selected options for value and color
            If rbDataDisplay(0).Checked = True Then AppOptions.ValueByte = 1
            If rbDataDisplay(1).Checked = True Then AppOptions.ValueByte = 2
            If rbColorScheme(0).Checked = True Then AppOptions.ColorByte = 1
            If rbColorScheme(1).Checked = True Then AppOptions.ColorByte = 2
            If rbColorScheme(2).Checked = True Then AppOptions.ColorByte = 3
        Else
            'no value shown, and no shading
            AppOptions.ValueByte = 0 : AppOptions.ColorByte = 0
        End If

        'Miscelaneous
        AppOptions.LogMessages = chkLogMessages.Checked
        AppOptions.LogMissBrief = chkLogMissionBrief.Checked

        AppOptions.pAutoBackup = cbxAutoBackup.Checked
        AppOptions.pAutoSave = cbxAutoSave.Checked


        ' The timer runs only when the box holds a positive number, and minutes are turned into
        ' milliseconds: 5 gives 300000 and 1.5 gives 90000. Blank, zero or negative input stops
        ' the timer.
        If cbxAutoSave.Checked = True Then
            If IsNumeric(txtAutoSaveFreq.Text) AndAlso CDbl(txtAutoSaveFreq.Text) > 0 Then
                frmMain.tmrAutoSave.Enabled = True
                frmMain.tmrAutoSave.Interval = CDbl(txtAutoSaveFreq.Text) * 60000
            Else
                frmMain.tmrAutoSave.Enabled = False
            End If
        Else
            frmMain.tmrAutoSave.Enabled = False
        End If


        ' Follows the same rule as autosave: a backup interval of 2 minutes gives 120000 ms.
        ' Otherwise the backup timer is stopped.
        If cbxAutoBackup.Checked = True Then
            If IsNumeric(txtAutoBackupFreq.Text) AndAlso CDbl(txtAutoBackupFreq.Text) > 0 Then
                frmMain.tmrAutoBackup.Enabled = True
                frmMain.tmrAutoBackup.Interval = CDbl(txtAutoBackupFreq.Text) * 60000
            Else
                frmMain.tmrAutoBackup.Enabled = False
            End If
        Else
            frmMain.tmrAutoBackup.Enabled = False
        End If


        ' The frequency is stored in milliseconds even when autosave is unchecked. Non-numeric
        ' text falls back to 600000, which is ten minutes, while a numeric 0 or negative value is
        ' stored as given.
        If IsNumeric(txtAutoSaveFreq.Text) Then
            AppOptions.pAutoSaveFreq = CInt(CDbl(txtAutoSaveFreq.Text) * 60000)
        Else
            AppOptions.pAutoSaveFreq = 600000
        End If
        If IsNumeric(txtAutoBackupFreq.Text) Then
            AppOptions.pAutoBackupFreq = CInt(CDbl(txtAutoBackupFreq.Text) * 60000)
        Else
            AppOptions.pAutoBackupFreq = 600000
        End If

        'Map Display
        AppOptions.ShadeAreas = chkShading.CheckState
        ' These text boxes hold numbers, as checked at the start.
        AppOptions.pSelectionBuffer = CInt(txtSelBuff.Text)

        'Scale Bar Stuff
        If cboScaleBarUnits.SelectedIndex <> -1 Then
            ' When nothing is selected in the list, the earlier unit is kept.
            AppOptions.ScaleBarUnits = cboScaleBarUnits.Text
        End If
        AppOptions.ScaleBarVisible = chkScaleBarVisible.Checked

        'Map Unit Options
        AppOptions.UseMetric = chkUseMetric.Checked
        ' The three format flags are stored separately, one for each radio button, so at most one
        ' is True when the buttons share a group.
        AppOptions.ShowDecimalDegrees = rbDecimalDegrees.Checked
        AppOptions.ShowDegreesMinutes = rbDegreeMinutes.Checked
        AppOptions.showDegreesMinutesSeconds = rbDegreesMinutesSeconds.Checked

        'Utm grid settings
        AppOptions.UTMGridWidth = CShort(txtUTMGridWidth.Text)

        'lat lon grid settings
        Dim frmData As XmlProjectFile
        ' Both values are whole numbers because NumbersEntered has already tested these boxes;
        ' fractional input is rounded by CInt.
        Dim latD As Integer = CInt(txtLatLonGridDegrees.Text)
        Dim latM As Integer = CInt(txtLatLonGridMinutes.Text)

        AppOptions.LatLonGridWidthDeg = latD
        AppOptions.LatLonGridWidthMin = latM

        ' The rounding box is read only while the UTM grid box is checked. NumbersEntered does not
        ' test it, so CInt raises an error here on non-numeric text.
        If chkShowUTMGrid.Checked = True Then
            AppOptions.GridRounding = CInt(txtRounding.Text)
            AppOptions.GratRounding = CInt(txtRounding.Text)
        End If

        ' The checkbox counts only when the grid has some width: 0 degrees and 30 minutes keeps
        ' the user's choice, while 0 and 0 forces the grid off.
        If AppOptions.LatLonGridWidthDeg > 0 Or AppOptions.LatLonGridWidthMin > 0 Then
            AppOptions.ShowLatLonGrid = chkShowLatLonGrid.Checked
        Else
            AppOptions.ShowLatLonGrid = False
        End If
        ' A zero or negative UTM width hides the grid whatever the checkbox shows.
        If AppOptions.UTMGridWidth > 0 Then
            AppOptions.ShowUTMGrid = chkShowUTMGrid.Checked
        Else
            AppOptions.ShowUTMGrid = False
        End If
        AppOptions.GridFont = cbxFont.Text
        AppOptions.GridFontSize = CInt(cbxFontSize.Text)

        AppInfo.SmtpServer = txtSmtp.Text
        AppInfo.Pop3Server = txtPop3.Text
        ' Any state other than the POP3 button being checked is stored as IMAP.
        If rdoPOP3.Checked = True Then
            AppInfo.Pop3Type = "POP3"
        Else
            AppInfo.Pop3Type = "IMAP"
        End If
        AppInfo.Username = txtUsername.Text
        AppInfo.Password = txtPassword.Text
        AppInfo.EmailAddress = txtEmail.Text
        AppInfo.CheckInternet = cbxInetCheck.Checked

        Dim I As Integer
        'clear all the beacon forwarding ID's out
        pBeaconEmailsCol.Clear()
        pKMLEmailsCol.Clear()
        pMsgEmailsCol.Clear()
        pMessageEmailsCol.Clear()

        'add all of the IDs to the collection
        For I = 0 To lstBeaconFwd.Items.Count - 1
            ' Because the collections were just cleared, after each OK they hold the list items in
            ' the list's display order and nothing more.
            pBeaconEmailsCol.Add(lstBeaconFwd.Items.Item(I))
        Next I
        For I = 0 To lstMessageForward.Items.Count - 1
            pMessageEmailsCol.Add(lstMessageForward.Items.Item(I))
        Next I

        ' since thunderbird checks periodically everytime you change a field, it passes it immediately to the email class
        'which will open a connection and throw an error. we need to verify that all the fields are populated before saving
        If ((Pop3Changed = True) Or (SmtpChanged = True) Or (PwordChanged = True) Or EmailChanged = True) Then
            ' The test is only for empty strings, so text made of spaces passes. Answering No
            ' leaves before the save and hide, but AppOptions, AppInfo and both timers have
            ' already been changed above.
            If txtPop3.Text = "" Or txtUsername.Text = "" Or txtSmtp.Text = "" Or txtPassword.Text = "" Or txtEmail.Text = "" Then

                Dim result As DialogResult = MessageBox.Show("You have missed one field which may affect your ability to send/receive email communicaiton.  Do you wish to continue?", "GIS Module", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If result = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        AppInfo.EmailAddress = txtEmail.Text
        AppInfo.Pop3Server = txtPop3.Text
        AppInfo.Username = txtUsername.Text
        AppInfo.Password = txtPassword.Text
        AppInfo.SmtpServer = txtSmtp.Text
        AppInfo.Pop3Port = txtPop3Port.Text
        AppInfo.SMTPPort = txtSMTPPort.Text
        AppInfo.Pop3UseSSL = chkIncommingSSL.Checked
        AppInfo.SMTPEncrypt = cboEncrypt.Text
        AppInfo.UseAuthentication = chkAuth.Checked
        ' The save runs only after every option has been assigned and the e-mail prompt is passed.
        frmData = New XmlProjectFile
        frmData.SaveConfig()

        ' The form is hidden, not closed, so its controls and fields keep their values the next
        ' time it is shown.
        OkPressed = True
        Me.Hide()
    End Sub

    Private Sub chkShading_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkShading.CheckStateChanged

        On Error GoTo ErrHand
        ' Checking the box turns on all five buttons and selects the first of each group;
        ' unchecking turns them off and clears those first buttons.
        If chkShading.CheckState = CheckState.Checked Then
            _rbDataDisplay_0.Enabled = True
            _rbDataDisplay_1.Enabled = True
            _rbColorScheme_0.Enabled = True
            _rbColorScheme_1.Enabled = True
            _rbColorScheme_2.Enabled = True
            _rbDataDisplay_0.Checked = True
            _rbColorScheme_0.Checked = True
        Else
            _rbDataDisplay_0.Enabled = False
            _rbDataDisplay_1.Enabled = False
            _rbColorScheme_0.Enabled = False
            _rbColorScheme_1.Enabled = False
            _rbColorScheme_2.Enabled = False
            _rbDataDisplay_0.Checked = False
            _rbColorScheme_0.Checked = False

        End If

        Exit Sub
ErrHand:
        MsgBox("Error in chkShading_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    Private Sub cboFontList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFontList.SelectedIndexChanged
        On Error GoTo ErrHand

        ' Each new font starts again at the first page before DisplayChars redraws.
        CurrentPage = 1
        CurrentFont = cboFontList.Text

        On Error GoTo ErrHand
        Call DisplayChars()

        Exit Sub
ErrHand:
        MsgBox("Error in cboFontList_Change: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    Private Sub FontDisplay_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles FontDisplay.MouseDoubleClick

    End Sub

    Private Sub FontDisplay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FontDisplay.MouseDown

        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        On Error GoTo ErrHand
        Position = 0
        ' Pixels become 1-based cells: with CellSize 34, X=70 gives Int(2.06)+1 = column 3 and
        ' Y=40 gives row 2. Position is then Columns + 3, and the highlight corner is at PosX=68,
        ' PosY=34.
        CurrentCol = CShort(Int(X / CellSize) + 1)
        CurrentRow = CShort(Int(Y / CellSize) + 1)
        If CurrentRow > 1 Then
            Position = (CurrentRow - 1) * Columns + CurrentCol
        Else
            Position = CurrentCol
        End If
        PosX = (CurrentCol - 1) * CellSize
        PosY = (CurrentRow - 1) * CellSize

        'Idenitifier the Value
        CurrentChar = CShort(Position + CurrentStart - 1)

        'If the Postion is > than the number of Char, reset the position
        If Position > CurrentEnd - CurrentStart + 1 Then
            ' A click past the last character clears Position, so no highlight or preview is
            ' drawn. CurrentChar and the position text still show the computed code.
            Position = 0
        End If

        txtPosition.Text = "Char: " & CStr(CurrentChar)

        'Place the Highlight Box
        FontDisplay_PaintEvent()
        ' The grid is drawn first, so the highlight follows the new Position, and then the preview
        ' of the chosen character.
        Preview_PaintEvent()

        Exit Sub
ErrHand:
        MsgBox("Error in FontDisplay_MouseDown: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    ''' <summary>
    ''' Twips are 1440 per inch: at 96 DPI one pixel is 15 twips. A Graphics object is created only
    ''' to read the screen DPI and is disposed before returning.
    ''' </summary>
    Public Function PixelsToTwips(ByVal p As System.Drawing.PointF) As PointF
        Dim g As System.Drawing.Graphics
        Dim pt As PointF = New PointF
        g = CreateGraphics()
        pt.X = (1440 / g.DpiX) * p.X
        pt.Y = (1440 / g.DpiY) * p.Y
        g.Dispose()
        Return pt
    End Function

    ''' <summary>
    ''' CShort rounds the result and overflows above 32767 twips, that is past about 2184 pixels at
    ''' 96 DPI.
    ''' </summary>
    Public Function PixelsToTwipsX(ByVal x As Short) As Short
        Dim g As System.Drawing.Graphics = CreateGraphics()
        Dim v As Short = CShort((1440 / g.DpiX) * x)
        g.Dispose()
        Return v
    End Function
    Public Function PixelsToTwipsY(ByVal y As Short) As Short
        Dim g As System.Drawing.Graphics = CreateGraphics()
        Dim v As Short = CShort((1440 / g.DpiY) * y)
        g.Dispose()
        Return v
    End Function

    ''' <summary>
    ''' This is the inverse of PixelsToTwips: 1440 twips at 96 DPI gives 96 pixels.
    ''' </summary>
    Public Function TwipsToPixels(ByVal t As System.Drawing.PointF) As System.Drawing.PointF
        Dim g As System.Drawing.Graphics
        Dim p As PointF = New PointF
        g = CreateGraphics()
        p.X = t.X / 1440 * g.DpiX

        p.Y = t.Y / 1440 * g.DpiY
        g.Dispose()
        Return p
    End Function

    Private Sub FontDisplay_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles FontDisplay.Paint

    End Sub

    ''' <summary>
    ''' Draws straight onto the control with CreateGraphics instead of inside the Paint handler.
    ''' Once PaintErr is set by Preview_PaintEvent, nothing here draws again.
    ''' </summary>
    Private Sub FontDisplay_PaintEvent()
        If PaintErr = True Then Exit Sub
        Dim F As Font

        Dim Col As Short, x As Short, y As Short
        Dim Row As Short, mX As Short, mY As Short
        Dim CharIndex As Short

        ' Before any font has been chosen, nothing is drawn.
        If CurrentFont = "" Then Exit Sub

        Row = 0 : Col = 0
        mX = 0 : mY = 0

        'DrawCellNumbers
        Dim dottedPen As New Pen(SystemColors.ControlLight)
        Dim whitebrush As New SolidBrush(Color.White)
        Try
            FontDisplay.CreateGraphics.DrawRectangle(dottedPen, 0, 0, FontDisplay.Width, FontDisplay.Height) 'blank box
            FontDisplay.CreateGraphics.FillRectangle(whitebrush, 0, 0, FontDisplay.Width, FontDisplay.Height)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "GIS Module")
        End Try

        ' Refresh repaints the control at once, so the highlight and characters that follow are
        ' drawn over the new repaint.
        FontDisplay.Refresh()
        'Erase the Position Blank
        Try
            ' The highlight is filled at the cell corner that FontDisplay_MouseDown stored, and
            ' only when the click landed on a character.
            If Position > 0 Then
                Dim dottedPenHilite As New Pen(SystemColors.ControlLight)
                Dim lightBrush As New SolidBrush(SystemColors.ControlLight)
                FontDisplay.CreateGraphics.DrawRectangle(dottedPenHilite, PosX, PosY, CellSize, CellSize)
                FontDisplay.CreateGraphics.FillRectangle(lightBrush, PosX, PosY, CellSize, CellSize)
            End If
        Catch ex As Exception
            MsgBox("POSITION ERROR: " & ex.Message, MsgBoxStyle.OkOnly, "GIS Module")
        End Try

        'The Characters
        Dim CharBrush As SolidBrush

        Try
            ' A 26-pixel font sits in 34-pixel cells, and this is where CellSize gets the value
            ' that the mouse mapping divides by.
            F = New Font(CurrentFont, 26, FontStyle.Regular, GraphicsUnit.Pixel)
            CellSize = 34
            For CharIndex = CurrentStart To CurrentEnd
                'Calculations
                x = CShort(mX + (Col * CellSize))
                y = CShort(mY + (Row * CellSize))

                CharBrush = New SolidBrush(System.Windows.Forms.Control.DefaultForeColor)

                'Display the Character
                FontDisplay.CreateGraphics.DrawString(Chr(CharIndex), F, CharBrush, x, y)

                'Increase our working values
                Col = CShort(Col + 1)
                ' Wrapping happens after Columns cells: if Columns were 10, the 11th character
                ' would go to row 1, column 0, at y=34.
                If Col = Columns Then
                    Col = 0
                    Row = CShort(Row + 1)
                End If
            Next CharIndex
        Catch ex As Exception
            'just ignore the error, bad way to hide a problem
        End Try
    End Sub

    Private Sub Preview_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Preview.Paint

    End Sub

    ''' <summary>
    ''' Blanks the preview box, then draws the selected character at 32 pixels in the top-left
    ''' corner. Any error sets PaintErr, and nothing in this code resets it.
    ''' </summary>
    Private Sub Preview_PaintEvent()
        On Error GoTo ErrHand

        If PaintErr = True Then Exit Sub

        'Reset the border
        Dim lightPen As New Pen(SystemColors.ControlLight)
        Dim whiteBrush As New SolidBrush(Color.White)

        Preview.CreateGraphics.DrawRectangle(lightPen, 0, 0, Preview.Width, Preview.Height)  'blank box
        Preview.CreateGraphics.FillRectangle(whiteBrush, 0, 0, Preview.Width, Preview.Height)

        'Draw the character
        If Position > 0 Then
            Dim CharBrush As New SolidBrush(System.Windows.Forms.Control.DefaultForeColor)
            Dim F As New Font(CurrentFont, 32, FontStyle.Regular, GraphicsUnit.Pixel)

            Preview.CreateGraphics.DrawString(Chr(CurrentChar), F, CharBrush, 0, 0)

        End If
        Exit Sub

ErrHand:
        PaintErr = True
        MsgBox("Error in Preview_Paint: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")

    End Sub
End Class
