' Handles the options form's controls: paging a font character grid and collecting symbols,
' editing email forwarding lists, linking the grid checkboxes, and saving every setting. The
' symbol picker shows one of three character pages chosen by CurrentPage; DisplayChars applies
' that page's range, clears Position and repaints, and btnCopy_Click adds the picked character and
' font to the shared FontSymbols collection. The Pop3Changed, SmtpChanged, PwordChanged and
' EmailChanged flags are set by text-change handlers and decide whether empty email fields raise a
' warning on apply or save. btnSave_Click copies the controls into AppOptions and AppInfo, starts
' or stops the frmMain timers, refills the email collections and finally calls
' XmlProjectFile.SaveConfig.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic

Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the character in CurrentChar, in font CurrentFont, to FontSymbols. It refuses when the
    ''' list already holds Columns2 * 11 entries or already has the same character in the same font.
    ''' Errors are logged through MapWinUtility.Logger rather than shown to the user.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCopy.Click
        Try
            Dim i As Integer
            Dim RepeatFound As Boolean
            Dim FontItem As clsFontSymbol

            ' A missing collection is created here, and the cap is skipped for it; a new
            ' collection is empty, so it is below any positive cap anyway.
            If FontSymbols Is Nothing Then
                FontSymbols = New Collection
            ElseIf FontSymbols.Count >= Columns2 * 11 Then
                MsgBox("The maximum number of symbols has been reached", , "GIS Module")
                Exit Sub
            End If

            RepeatFound = False
            FontItem = New clsFontSymbol
            If FontSymbols.Count <> 0 Then
                ' Collection is one-based, so the scan runs from 1 to Count. A match needs both
                ' the character number and the font name, so the same code in another font is
                ' accepted.
                For i = 1 To FontSymbols.Count
                    FontItem = FontSymbols.Item(i)
                    If FontItem.CharNumber = CurrentChar And FontItem.FontName = CurrentFont Then
                        Dim myMsgBox As New frmMessageBox
                        myMsgBox.TopMost = True
                        myMsgBox.Text = "Character"
                        myMsgBox.Label1.Text = "This character already exists in the list."
                        myMsgBox.ShowDialog()
                        myMsgBox.Close()
                        ' Redrawing also resets Position to 0, so a following copy adds nothing
                        ' until a character is picked again.
                        DisplayChars()
                        Exit Sub
                    End If
                Next i
            End If

            Dim pNewSymbol As New clsFontSymbol
            ' Position 0 means no character is picked, as DisplayChars sets it; the click then
            ' adds nothing and only refreshes the list.
            If Position > 0 Then
                pNewSymbol.CharNumber = CurrentChar
                pNewSymbol.FontName = CurrentFont

                FontSymbols.Add(pNewSymbol)
            End If

            SymbolList.Refresh()
        Catch ex As Exception
            MapWinUtility.Logger.Msg("Error in btnCopy_Click: " & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    Private Sub btnPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrevious.Click
        Try

            ' Keeps CurrentPage at 1 or more; the page is still redrawn when already on page 1.
            If CurrentPage <= 1 Then
                'Do Nothing
            Else
                CurrentPage = CurrentPage - 1
            End If
            Call DisplayChars()
        Catch ex As Exception
            MapWinUtility.Logger.Msg("Error in btnPrevious_Click: " & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext.Click
        On Error GoTo ErrHandler

        ' Page 3 is the last range DisplayChars maps, so paging stops there.
        If (CurrentPage >= 3) Then
            'Do Nothing
        Else
            CurrentPage = CurrentPage + 1
        End If
        DisplayChars()
        Exit Sub

ErrHandler:
        MsgBox("Error in btnNext_Click: " & Err.Description, , "GIS Module")

    End Sub

    ''' <summary>
    ''' Maps CurrentPage to a character range: page 1 is 33 to 112 and page 2 is 113 to 192, 80
    ''' codes each, and page 3 is 193 to 255, 63 codes. Any other page leaves CurrentStart and
    ''' CurrentEnd unchanged. Position is reset and the grid repainted, so every page change clears
    ''' the picked character.
    ''' </summary>
    Private Sub DisplayChars()
        On Error GoTo ErrHandler
        If CurrentPage = 1 Then
            CurrentStart = CShort(33)
            CurrentEnd = CShort(112)
            txtPosition.Text = "Chars: 33 - 112"
        End If
        If CurrentPage = 2 Then
            CurrentStart = CShort(113)
            CurrentEnd = CShort(192)
            txtPosition.Text = "Chars: 113 - 192"
        End If
        If CurrentPage = 3 Then
            CurrentStart = CShort(193)
            CurrentEnd = CShort(255)
            txtPosition.Text = "Chars: 193 - 255"
        End If
        Position = 0
        FontDisplay_PaintEvent()

        Exit Sub

ErrHandler:
        MsgBox("Error in DisplayChars: " & Err.Description, , "GIS Module")

    End Sub

    ''' <summary>
    ''' Runs only for the page whose control name matches, so renaming that tab page stops the font
    ''' list and grid from being set up here.
    ''' </summary>
    Private Sub TabOptions_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabOptions.Selected
        ' Show stuff only when tab is accessed
        If e.TabPage.Name = "_TabOptions_TabPage1" Then

            cboFontList.SelectedIndex = 0

            DisplayChars()
            FontDisplay_PaintEvent()

        End If

    End Sub

    ''' <summary>
    ''' Copies the email fields into AppInfo without writing them to the configuration file; that is
    ''' done in btnSave_Click. The empty-field warning appears only after the POP3, SMTP, password
    ''' or address box has been edited, and answering No leaves AppInfo untouched.
    ''' </summary>
    Private Sub btnSetEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetEmail.Click
        If Pop3Changed = True Or _
            SmtpChanged = True Or _
            PwordChanged = True Or _
            EmailChanged = True Then
            ' One empty box out of the five is enough; for example, a complete form with a blank
            ' password still asks.
            If txtPop3.Text = "" Or txtUsername.Text = "" Or txtSmtp.Text = "" Or txtPassword.Text = "" Or txtEmail.Text = "" Then
                Dim vbResponse = MessageBox.Show("You have missed one field which may affect your ability to send/receive email communicaiton.  Do you wish to continue?", "GIS Module", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If vbResponse = DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' Email Config
        AppInfo.EmailAddress = txtEmail.Text
        AppInfo.Pop3Server = txtPop3.Text
        AppInfo.Username = txtUsername.Text
        AppInfo.Password = txtPassword.Text
        AppInfo.SmtpServer = txtSmtp.Text
        ' The port boxes are assigned as text; with Option Strict Off any conversion the AppInfo
        ' properties need happens at run time.
        AppInfo.Pop3Port = txtPop3Port.Text
        AppInfo.SMTPPort = txtSMTPPort.Text
        AppInfo.Pop3UseSSL = chkIncommingSSL.Checked
        AppInfo.SMTPEncrypt = cboEncrypt.Text
        AppInfo.UseAuthentication = chkAuth.Checked
    End Sub

    ''' <summary>
    ''' Shows frmAddEmail modally and then reads its combo box, which still exists until Close. OK
    ''' adds the address to the active message tab's list, tab 0 being beacon forwarding; the
    ''' add-to-all choice adds it to both lists.
    ''' </summary>
    Private Sub btnAddAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAddress.Click
        Dim viewForm = New frmAddEmail

        viewForm.ShowDialog()
        If (viewForm.OkPressed = True) Then
            If tbcMessage.SelectedTab Is tbcMessage.TabPages(0) Then
                ' A picked entry is added as its item object; otherwise the typed text is used, so
                ' new addresses can be entered.
                If Not (viewForm.cbxEmailAddress.SelectedItem Is Nothing) Then
                    lstBeaconFwd.Items.Add(viewForm.cbxEmailAddress.SelectedItem)
                Else
                    lstBeaconFwd.Items.Add(viewForm.cbxEmailAddress.Text)
                End If
            Else
                If Not (viewForm.cbxEmailAddress.SelectedItem Is Nothing) Then
                    lstMessageForward.Items.Add(viewForm.cbxEmailAddress.SelectedItem)
                Else
                    lstMessageForward.Items.Add(viewForm.cbxEmailAddress.Text)
                End If
            End If
        End If

        ' Checked separately from OkPressed, so if both flags are set the active tab's list
        ' receives the address twice.
        If (viewForm.OkPressedAll = True) Then
            If Not (viewForm.cbxEmailAddress.SelectedItem Is Nothing) Then
                lstBeaconFwd.Items.Add(viewForm.cbxEmailAddress.SelectedItem)
                lstMessageForward.Items.Add(viewForm.cbxEmailAddress.SelectedItem)
            Else
                lstBeaconFwd.Items.Add(viewForm.cbxEmailAddress.Text)
                lstMessageForward.Items.Add(viewForm.cbxEmailAddress.Text)
            End If
        End If
        viewForm.Close()

    End Sub

    Private Sub btnRemoveAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAddress.Click
        ' Remove from the list on the active tab page
        If tbcMessage.SelectedTab Is tbcMessage.TabPages(0) Then
            ' SelectedIndex is -1 when nothing is selected, so nothing is removed then.
            If lstBeaconFwd.SelectedIndex >= 0 Then
                lstBeaconFwd.Items.RemoveAt(lstBeaconFwd.SelectedIndex)
            End If
        Else
            If lstMessageForward.SelectedIndex >= 0 Then
                lstMessageForward.Items.RemoveAt(lstMessageForward.SelectedIndex)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds the chosen entry to the beacon list only, and only when OK was pressed; the add-to-all
    ''' flag is not read here.
    ''' </summary>
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim viewForm = New frmAddEmail

        viewForm.ShowDialog()
        If (viewForm.OkPressed = True) Then
            lstBeaconFwd.Items.Add(viewForm.cbxEmailAddress.SelectedItem)
        End If

        viewForm.Close()
    End Sub

    Private Sub TabOptions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabOptions.SelectedIndexChanged
        ' if user selects the message tab...then allow them to view message settings
        If Me.TabOptions.SelectedIndex = 1 Then
            Form.ActiveForm.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' The width box is editable only while the UTM grid is shown, but btnSave_Click reads its text
    ''' either way.
    ''' </summary>
    Private Sub chkShowUTMGrid_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowUTMGrid.CheckStateChanged
        If chkShowUTMGrid.Checked = True Then
            txtUTMGridWidth.Enabled = True
        Else
            txtUTMGridWidth.Enabled = False
        End If

    End Sub

    Private Sub chkShowLatLonGrid_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowLatLonGrid.CheckStateChanged
        If chkShowLatLonGrid.Checked = True Then
            txtLatLonGridDegrees.Enabled = True
            txtLatLonGridMinutes.Enabled = True
        Else
            txtLatLonGridDegrees.Enabled = False
            txtLatLonGridMinutes.Enabled = False
        End If
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Only the unit label changes here; btnSave_Click stores the choice from chkUseMetric.
    ''' </summary>
    Private Sub chkUseMetric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseMetric.CheckedChanged
        If chkUseMetric.Checked = True Then
            lblGridUnit.Text = "Km."
        Else
            lblGridUnit.Text = "Mi."
        End If
    End Sub

    ''' <summary>
    ''' Clears only the active tab's list; the other list keeps its addresses.
    ''' </summary>
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        ' Clear the list on the active tab page
        If tbcMessage.SelectedTab Is tbcMessage.TabPages(0) Then
            lstBeaconFwd.Items.Clear()
        Else
            lstMessageForward.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Any change, including Text set by code, marks the SMTP server as edited; nothing in this
    ''' file clears the flag.
    ''' </summary>
    Private Sub txtSmtp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSmtp.TextChanged
        SmtpChanged = True
    End Sub

    Private Sub chkLogMessages_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogMessages.CheckedChanged

    End Sub

    ''' <summary>
    ''' Makes the two grid choices exclusive: checking UTM unchecks the lat/lon box, whose handlers
    ''' then re-enable txtRounding and disable the degree and minute boxes. The label follows the
    ''' saved AppOptions.UseMetric, not the unsaved chkUseMetric box.
    ''' </summary>
    Private Sub chkShowUTMGrid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowUTMGrid.CheckedChanged
        If Me.chkShowUTMGrid.Checked = True Then
            Me.chkShowLatLonGrid.Checked = False


            If AppOptions.UseMetric = True Then
                Me.lblRounding.Text = "Round GRID Values to (meters):"
            Else
                Me.lblRounding.Text = "Round GRID Values to (feet):"
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Rounding is locked while the lat/lon grid is chosen; on save, with UTM unchecked, the box's
    ''' value still goes to GratRounding.
    ''' </summary>
    Private Sub chkShowLatLonGrid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowLatLonGrid.CheckedChanged
        If Me.chkShowLatLonGrid.Checked = True Then
            Me.chkShowUTMGrid.Checked = False
            Me.txtRounding.Enabled = False

        Else
            Me.txtRounding.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Keeps the box a whole number of at least 1: non-numeric or cleared text shows a message and
    ''' becomes 10, "7.6" becomes "8" by CInt rounding, and "0" or "-3" becomes "1". Each Text
    ''' assignment raises this handler again, which finds the value already normalized and changes
    ''' nothing more.
    ''' </summary>
    Private Sub txtRounding_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRounding.TextChanged
        If Not IsNumeric(Me.txtRounding.Text) Then
            MsgBox("This value must be of type integer.  Please enter a different value.", , "GRID Spacing")
            Me.txtRounding.Text = "10"
        Else
            Me.txtRounding.Text = CStr(CInt(Me.txtRounding.Text))
        End If
        If CInt(Me.txtRounding.Text) < 1 Then
            Me.txtRounding.Text = 1
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is changed while a box that must hold a number does not.
        If Not NumbersEntered() Then Exit Sub
        ' General
        If chkShading.Checked = True Then
            ' Data display is coded 1 or 2 and color scheme 1 to 3; with shading off both become
            ' 0. If no button in a group is checked, the previous value stays.
            If rbDataDisplay(0).Checked Then
                AppOptions.ValueByte = 1
            End If
            If rbDataDisplay(1).Checked Then
                AppOptions.ValueByte = 2
            End If
            If rbColorScheme(0).Checked Then
                AppOptions.ColorByte = 1
            End If
            If rbColorScheme(1).Checked Then
                AppOptions.ColorByte = 2
            End If
            If rbColorScheme(2).Checked Then
                AppOptions.ColorByte = 3
            End If
        Else
            AppOptions.ValueByte = 0
            AppOptions.ColorByte = 0
        End If

        If Me.chkLogMessages.Checked = True Then
            AppOptions.LogMessages = True
        Else
            AppOptions.LogMessages = False
        End If

        If Me.chkLogMissionBrief.Checked = True Then
            AppOptions.LogMissBrief = True
        Else
            AppOptions.LogMissBrief = False
        End If

        If Me.cbxAutoBackup.Checked = True Then
            AppOptions.pAutoBackup = True
        Else
            AppOptions.pAutoBackup = False
        End If

        If Me.cbxAutoSave.Checked = True Then
            AppOptions.pAutoSave = True
        Else
            AppOptions.pAutoSave = False
        End If

        ' The frequency is entered in minutes; Timer.Interval is in milliseconds. For example, 10
        ' minutes * 60000 = 600000 ms. A Windows Forms Timer throws if Interval is below 1, so a
        ' frequency that is not positive turns the timer off. Values above about 35791 minutes
        ' overflow CInt.
        If Me.cbxAutoSave.Checked = True Then
            If IsNumeric(Me.txtAutoSaveFreq.Text) = True AndAlso CDbl(Me.txtAutoSaveFreq.Text) > 0 Then
                frmMain.tmrAutoSave.Enabled = True
                frmMain.tmrAutoSave.Interval = CInt((CDbl(Me.txtAutoSaveFreq.Text) * 60000))
            Else
                frmMain.tmrAutoSave.Enabled = False
            End If
        Else
            frmMain.tmrAutoSave.Enabled = False
        End If

        If Me.cbxAutoBackup.Checked = True Then
            If IsNumeric(Me.txtAutoBackupFreq.Text) = True AndAlso CDbl(Me.txtAutoBackupFreq.Text) > 0 Then
                frmMain.tmrAutoBackup.Enabled = True
                frmMain.tmrAutoBackup.Interval = CInt((CDbl(Me.txtAutoBackupFreq.Text) * 60000))
            Else
                frmMain.tmrAutoBackup.Enabled = False
            End If
        Else
            frmMain.tmrAutoBackup.Enabled = False
        End If

        If IsNumeric(Me.txtAutoSaveFreq.Text) = True Then
            ' Stored in milliseconds whether auto-save is on or not; unlike the timer branch, 0 or
            ' a negative value is kept as is, and non-numeric text falls back to 600000, which is
            ' 10 minutes.
            AppOptions.pAutoSaveFreq = CInt((CDbl(Me.txtAutoSaveFreq.Text) * 60000))
        Else
            AppOptions.pAutoSaveFreq = 600000
        End If

        If IsNumeric(Me.txtAutoBackupFreq.Text) = True Then
            AppOptions.pAutoBackupFreq = CInt((CDbl(Me.txtAutoBackupFreq.Text) * 60000))
        Else
            AppOptions.pAutoBackupFreq = 600000
        End If

        ' CheckState is an enum, Unchecked 0, Checked 1, Indeterminate 2; Option Strict Off lets
        ' it be assigned without a cast.
        AppOptions.ShadeAreas = (chkShading.CheckState)
        ' The selection buffer holds a number, as checked at the start.
        AppOptions.pSelectionBuffer = CInt(Me.txtSelBuff.Text)

        ' With no unit picked, the previous ScaleBarUnits is kept.
        If Me.cboScaleBarUnits.SelectedIndex <> -1 Then
            AppOptions.ScaleBarUnits = Me.cboScaleBarUnits.Text
        End If

        AppOptions.ScaleBarVisible = chkScaleBarVisible.Checked
        AppOptions.UseMetric = chkUseMetric.Checked
        AppOptions.ShowDecimalDegrees = Me.rbDecimalDegrees.Checked
        AppOptions.ShowDegreesMinutes = Me.rbDegreeMinutes.Checked
        AppOptions.showDegreesMinutesSeconds = Me.rbDegreesMinutesSeconds.Checked
        ' CShort rounds fractions and accepts only -32768 to 32767.
        AppOptions.UTMGridWidth = CShort(txtUTMGridWidth.Text)
        Dim degrees As Integer = CInt(Me.txtLatLonGridDegrees.Text)
        Dim minutes As Integer = CInt(Me.txtLatLonGridMinutes.Text)

        Dim projectFile As XmlProjectFile

        AppOptions.LatLonGridWidthDeg = degrees
        AppOptions.LatLonGridWidthMin = minutes
        ' One rounding box serves both grids: its value goes to GridRounding while the UTM grid is
        ' checked and to GratRounding otherwise.
        If chkShowUTMGrid.Checked = True Then
            AppOptions.GridRounding = CInt(txtRounding.Text)
        Else
            AppOptions.GratRounding = CInt(txtRounding.Text)
        End If

        ' A grid is shown only with a positive size: 0 degrees and 0 minutes turns the lat/lon
        ' grid off even with its box checked, while 0 degrees 30 minutes keeps it.
        If AppOptions.LatLonGridWidthDeg > 0 Or AppOptions.LatLonGridWidthMin > 0 Then
            AppOptions.ShowLatLonGrid = Me.chkShowLatLonGrid.Checked
        Else
            AppOptions.ShowLatLonGrid = False
        End If

        If AppOptions.UTMGridWidth > 0 Then
            AppOptions.ShowUTMGrid = Me.chkShowUTMGrid.Checked
        Else
            AppOptions.ShowUTMGrid = False
        End If

        AppOptions.GridFont = Me.cbxFont.Text
        AppOptions.GridFontSize = CInt(Me.cbxFontSize.Text)

        AppInfo.SmtpServer = Me.txtSmtp.Text
        AppInfo.Pop3Server = Me.txtPop3.Text
        If Me.rdoPOP3.Checked = True Then
            AppInfo.Pop3Type = "POP3"
        Else
            AppInfo.Pop3Type = "IMAP"
        End If
        AppInfo.Username = Me.txtUsername.Text
        AppInfo.Password = Me.txtPassword.Text
        AppInfo.EmailAddress = Me.txtEmail.Text
        AppInfo.CheckInternet = Me.cbxInetCheck.Checked

        'gets email addresses from listboxes
        Dim varItem As Integer
        ' All four collections are emptied but only the beacon and message lists are refilled, so
        ' pKMLEmailsCol and pMsgEmailsCol are left empty after saving.
        pBeaconEmailsCol.Clear()
        pKMLEmailsCol.Clear()
        pMsgEmailsCol.Clear()
        pMessageEmailsCol.Clear()

        ' ListBox items are zero-based, so the loop runs to Count - 1 and copies them in display
        ' order.
        For varItem = 0 To lstBeaconFwd.Items.Count - 1 Step 1
            pBeaconEmailsCol.Add(lstBeaconFwd.Items(varItem))
        Next varItem

        For varItem = 0 To lstMessageForward.Items.Count - 1 Step 1
            pMessageEmailsCol.Add(lstMessageForward.Items(varItem))
        Next varItem

        ' Answering No here exits after the server, user, password and address were already copied
        ' into AppInfo above, but before the ports, encryption settings and SaveConfig.
        If Pop3Changed = True Or _
                SmtpChanged = True Or _
                PwordChanged = True Or _
                EmailChanged = True Then
            If txtPop3.Text = "" Or txtUsername.Text = "" Or txtSmtp.Text = "" Or txtPassword.Text = "" Or txtEmail.Text = "" Then
                Dim vbResponse = MessageBox.Show("You have missed one field which may affect your ability to send/receive email communicaiton.  Do you wish to continue?", "GIS Module", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If vbResponse = DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' Email Config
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
        AppInfo.CheckInternet = cbxInetCheck.Checked

        ' Runs last, once every AppOptions and AppInfo value above has been set.
        projectFile = New XmlProjectFile
        projectFile.SaveConfig()
    End Sub

    Private Sub rdoForwardAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoForwardAll.CheckedChanged
        ' Both radio handlers set this flag: the forward-all button clears it and the help button
        ' sets it, so the checked button decides the final value.
        HelpMessagesOnly = Not rdoForwardAll.Checked
    End Sub

    Private Sub rdoForwardHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoForwardHelp.CheckedChanged
        HelpMessagesOnly = rdoForwardHelp.Checked
    End Sub

    Private Sub txtPop3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPop3.TextChanged
        Pop3Changed = True
    End Sub

    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        EmailChanged = True
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        PwordChanged = True
    End Sub
End Class
