' Manages the GPS unit list and the track shapefiles for a MapWinGIS map. Track point and track
' line files are created or extended through MapWinGIS. The optional point columns come from the
' g_Settings log flags, and each file is closed and its global cleared before the method returns.
' Adding, editing and removing units keeps pGpsUnitsCol, a 1-based Collection, in step with the
' 0-based GpsGrid rows, so grid row n pairs with item n+1. A right-click stores the row in rw for
' the edit menu. The eight log checkboxes and btnNMEALog keep the button label matched to the
' boxes, and the sensitivity box turns typed text into a whole-number tracking tolerance.
Imports MapWinUtility
Imports MapWinUtility.Logger
Partial Public Class frmGPSControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can attach to them; the
    ''' eight chkbxLog boxes are the set that btnNMEALog checks or clears together.
    ''' </summary>
    Friend WithEvents txtbxTrackLine As System.Windows.Forms.TextBox
    Friend WithEvents chkbxLogX As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogY As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogPDOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogHDOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogVDOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogElev As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxLogDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtbxTrackPath As System.Windows.Forms.TextBox
    Friend WithEvents GpsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtTrackSensitivity As System.Windows.Forms.TextBox
    Friend WithEvents btnNMEALog As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the unit being built by btnAddGps_Click, so it must hold an instance before that
    ''' handler runs. After each completed add it is replaced by a fresh clsGpsMic, so the next add
    ''' never writes into the object already stored in pGpsUnitsCol.
    ''' </summary>
    Dim pGps As clsGpsMic
    ''' <summary>
    ''' Holds the 0-based GpsGrid row of the last right-click, set by GpsGrid_MouseDown and read by
    ''' mnuEditBeacon_Click. It keeps its old value when a right-click lands outside cells and row
    ''' headers.
    ''' </summary>
    Dim rw As Integer

    ''' <summary>
    ''' This settings dialog is shared by add and edit. The edit handler only fills it, so an
    ''' instance must already exist; the add handler swaps in a new one after each completed use.
    ''' </summary>
    Dim frmSettings As frmGpsMic

    ''' <summary>
    ''' Delegate so that we can pass NMEA informations to the UI thread using Invoke
    ''' </summary>
    ''' <param name="Sentence"></param>
    ''' <remarks></remarks>
    Private Delegate Sub NMEAInvoker(ByVal Sentence As String)
    ''' <summary>
    ''' Same Invoke pattern as NMEAInvoker, shaped for a handler taking a sequence number and four
    ''' string arrays read by position.
    ''' </summary>
    Private Delegate Sub SatInfoInvoker(ByVal CurrSequence As Integer, ByVal SatsID() As String, ByVal SatsAzi() As String, ByVal SatsElev() As String, ByVal SatsSNR() As String)

    ''' <summary>
    ''' Creates a new shapefile setting appropriate columns as settings are for log file
    ''' </summary>
    ''' <param name="path"></param>
    ''' <remarks></remarks>
    Private Sub createNewTrackFile(ByVal path As String)
        'Sets text box value for Form to display path of default file from settings
        txtbxTrackPath.Text = path

        'Saves settings so that track Points File path can be set
        SaveSettings()

        'Create the new shapefile
        g_TrackSF = New MapWinGIS.Shapefile
        ' The file takes the projection of the current MapWindow project rather than one of its
        ' own.
        g_TrackSF.Projection = g_MapWin.Project.ProjectProjection
        ' CreateNew builds an empty point shapefile at path. StartEditingShapes(True) then opens
        ' the shapes and the attribute table for editing, which the EditInsertField calls below
        ' need.
        g_TrackSF.CreateNew(path, MapWinGIS.ShpfileType.SHP_POINT)
        g_TrackSF.StartEditingShapes(True)

        Dim f1 As MapWinGIS.Field
        f1 = New MapWinGIS.Field
        f1.Name = "MWShapeID"
        f1.Type = MapWinGIS.FieldType.INTEGER_FIELD
        ' MWShapeID is always the first column; NumFields is 0 on a freshly created file, so it is
        ' inserted at index 0.
        g_TrackSF.EditInsertField(f1, g_TrackSF.NumFields)

        'Add optional fields
        If g_Settings.LogDate = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "Date"
            fld.Type = MapWinGIS.FieldType.STRING_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogTime = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "Time"
            fld.Type = MapWinGIS.FieldType.STRING_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogLocX = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "LocX"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogLocY = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "LocY"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogElev = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "Elev"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogPDOP = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "PDOP"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogHDOP = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "HDOP"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        If g_Settings.LogVDOP = True Then
            Dim fld As MapWinGIS.Field
            fld = New MapWinGIS.Field
            fld.Name = "VDOP"
            fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
            g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
        End If

        'Closes out shapefile
        g_TrackSF.StopEditingShapes(True, True)
        ' StopEditingShapes(True, True) has applied the new columns and ended table editing. Close
        ' then releases the file and the global is cleared, so the file exists only on disk, with
        ' columns but no shapes, until it is opened again.
        g_TrackSF.Close()
        g_TrackSF = Nothing
    End Sub

    ''' <summary>
    ''' Opens an existing shapefile and adds columns as set in defaults
    ''' </summary>
    ''' <param name="path"></param>
    ''' <remarks></remarks>
    Private Sub appendToTrackFile(ByVal path As String)
        Dim idx As Integer
        txtbxTrackPath.Text = path

        SaveSettings()

        g_TrackSF = New MapWinGIS.Shapefile
        ' Unlike the new-file case, the file is opened from g_Settings.TrackPointsLogPath, which
        ' is read after SaveSettings has run, instead of from the path argument.
        g_TrackSF.Open(g_Settings.TrackPointsLogPath)
        g_TrackSF.StartEditingShapes(True)

        'Add optional fields
        If g_Settings.LogDate = True Then
            ' getShapefileFieldByName gives -1 when no column has that name, and only then is the
            ' column appended. Existing columns are kept whatever their type, MWShapeID is neither
            ' checked nor added, and nothing is removed when a flag is off. For example, a file
            ' holding MWShapeID and Date with LogTime now on gains Time as its third column.
            idx = Globals.getShapefileFieldByName(g_TrackSF, "Date")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "Date"
                fld.Type = MapWinGIS.FieldType.STRING_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogTime = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "Time")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "Time"
                fld.Type = MapWinGIS.FieldType.STRING_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogLocX = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "LocX")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "LocX"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogLocY = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "LocY")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "LocY"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogElev = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "Elev")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "Elev"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogPDOP = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "PDOP")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "PDOP"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogHDOP = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "HDOP")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "HDOP"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        If g_Settings.LogVDOP = True Then
            idx = Globals.getShapefileFieldByName(g_TrackSF, "VDOP")
            If idx = -1 Then
                Dim fld As MapWinGIS.Field
                fld = New MapWinGIS.Field
                fld.Name = "VDOP"
                fld.Type = MapWinGIS.FieldType.DOUBLE_FIELD
                g_TrackSF.EditInsertField(fld, g_TrackSF.NumFields)
            End If
        End If

        'Closes free parameters and releases shapefile
        g_TrackSF.StopEditingShapes(True, True)
        ' Same close-out as createNewTrackFile: edits applied, file closed, global set to Nothing.
        g_TrackSF.Close()
        g_TrackSF = Nothing
    End Sub

    ''' <summary>
    '''Creates a new track line shapefile with the path, assigned from the UI.
    ''' </summary>
    ''' <param name="path"></param>
    ''' <remarks></remarks>
    Private Sub createNewTrackLineFile(ByVal path As String)
        'sets value for UI path
        txtbxTrackLine.Text = path

        'saves settings for track line path
        SaveSettings()

        'creates shapefile
        g_TrackLineSF = New MapWinGIS.Shapefile
        g_TrackLineSF.Projection = g_MapWin.Project.ProjectProjection
        ' The track line file is a polyline shapefile in the project projection, and its only
        ' column is MWShapeID. Like the point file, it is created, given its column and closed
        ' within this one call.
        g_TrackLineSF.CreateNew(path, MapWinGIS.ShpfileType.SHP_POLYLINE)
        g_TrackLineSF.StartEditingShapes(True)


        Dim fid As MapWinGIS.Field
        fid = New MapWinGIS.Field
        fid.Name = "MWShapeID"
        fid.Type = MapWinGIS.FieldType.INTEGER_FIELD
        g_TrackLineSF.EditInsertField(fid, g_TrackLineSF.NumFields)

        'closes shapefile
        g_TrackLineSF.StopEditingShapes(True, True)
        g_TrackLineSF.Close()
        g_TrackLineSF = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows g_GPS.IsReceiving as the text True or False.
        MsgBox(g_GPS.IsReceiving.ToString())
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        g_GPS.StartReceiving()
    End Sub

    Private Sub btnAddGps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGps.Click
        Dim result As DialogResult

        Dim gps As New clsGPSController
        ' A new clsGPSController is created only to read IsConnected; when that is True, the
        ' license message is shown and no unit is added.
        If gps.IsConnected Then
            MessageBox.Show("You have reached the maximum number of registered Tracking Unit Licenses." & vbNewLine _
                & "To register additional units please complete the Tracking Unit Registration " & vbNewLine & _
                "Form, located under the GIS Module… Help menu", "Tracking Unit Licenses", MessageBoxButtons.OK)
            Return
        End If

        'test to see if enough licenses have registered.
        Dim temp, tempa As Integer
        ' Registered units are counted across the SPOT beacon and tracking unit collections, and
        ' the add is refused when one more would exceed TrackingLicenses. Example: 3 beacons and 2
        ' units with 5 licenses give 6 > 5, so it stops; with 6 licenses it goes on.
        temp = pSpotBeaconsCol.Count + pTrackingUnitsCol.Count
        tempa = temp + 1
        If tempa > TrackingLicenses Then
            MessageBox.Show("You have reached the maximum number of registered Tracking Unit Licenses." & vbNewLine _
              & "To register additional units please complete the Tracking Unit Registration " & vbNewLine & _
              "Form, located under the GIS Module… Help menu", "Tracking Unit Licenses", MessageBoxButtons.OK)
            Return
        End If


        frmSettings.Text = "Add GPS Radio"
        frmSettings.Display = "Point"
        ' The dialog is modal, so control returns here only once it closes; OkSelected then tells
        ' whether the user confirmed.
        frmSettings.ShowDialog()
        Dim config As XmlProjectFile

        If frmSettings.OkSelected = True Then
            ' result is not set before this point, so it holds DialogResult.None unless the empty
            ' call-sign warning ran. That warning returns OK, which ends the handler. This early
            ' return also skips the reset and save at the end, so pGps and frmSettings keep their
            ' current instances. A filled call sign passes both checks.
            If frmSettings.txtUnitId.Text = "" Then
                result = MessageBox.Show("You have not selected a call sign to assign to this SPOT beacon.  Please try again.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            If result = DialogResult.OK Then
                Return
            End If
            Dim i As Integer
            ' An UpdateRow other than -1 names an existing grid row to overwrite. Otherwise i is
            ' read before Rows.Add, as the row count minus one at that moment, and one row is
            ' added.
            If frmSettings.UpdateRow <> -1 Then
                i = frmSettings.UpdateRow
            Else
                i = (GpsGrid.Rows.Count - 1)
                GpsGrid.Rows.Add(1)
            End If
            Dim psymbol As clsFontSymbol = New clsFontSymbol

            pGps.GroupID = frmSettings.txtGroup.Text
            pGps.UnitID = frmSettings.txtUnitId.Text
            pGps.Description = frmSettings.txtDesc.Text
            pGps.Visible = frmSettings.cbxVisible.Checked
            pGps.ShowCallSign = frmSettings.cbxCallSign.Checked
            pGps.pColor = Colors.ColorToInteger(frmSettings.PictureBox1.BackColor)
            ' FontSymbols is indexed from 1, so combo SelectedIndex 0 maps to entry 1.
            psymbol = FontSymbols(frmSettings.cboPointStyle.SelectedIndex + 1)
            pGps.UnitID = frmSettings.txtUnitId.Text
            pGps.CharNum = psymbol.CharNumber
            pGps.FontName = psymbol.FontName
            ' CInt throws if the size combo text is not numeric, and nothing in this handler
            ' catches it.
            pGps.CharSize = CInt(frmSettings.cboCharSize.Text)
            pGps.Display = frmSettings.Display
            ' If rbBase is checked, Type is stored as Attached; any other choice stores
            ' Transmitted.
            If frmSettings.rbBase.Checked Then
                pGps.Type = "Attached"
            Else
                pGps.Type = "Transmitted"
            End If

            ' The unit is appended to pGpsUnitsCol on both the new-row and the UpdateRow path.
            ' Grid columns 0 to 3 of row i then show visibility, type, call sign and group.
            pGpsUnitsCol.Add(pGps)
            GpsGrid.Item(0, i).Value = frmSettings.cbxVisible.Checked
            GpsGrid.Item(1, i).Value = pGps.Type
            GpsGrid.Item(2, i).Value = frmSettings.txtUnitId.Text
            GpsGrid.Item(3, i).Value = frmSettings.txtGroup.Text

        End If
        ' Whether the dialog was confirmed or cancelled, a fresh pGps is made and the
        ' configuration is written through XmlProjectFile.SaveConfig. frmSettings is also
        ' replaced, so the next add starts from a new dialog.
        pGps = Nothing
        pGps = New clsGpsMic
        frmSettings.Close()
        config = New XmlProjectFile
        config.SaveConfig()
        frmSettings = New frmGpsMic 'clear the object instance so they get new id's
    End Sub

    Private Sub GpsGrid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GpsGrid.MouseDown
        ' Only right clicks act. The clicked row is remembered in rw for the edit menu. If that
        ' row is not already selected, the selection moves to it alone; a multi-row selection is
        ' kept when the click falls on one of its rows.
        If (e.Button = MouseButtons.Right) Then
            Dim ht As DataGridView.HitTestInfo
            'The MouseDowd event occured. Figure out which row was clicked:
            ht = sender.HitTest(e.X, e.Y)

            ' HitTest is called on sender late-bound. A click on a column header or on empty space
            ' gives another Type and leaves rw and the selection unchanged.
            If ht.Type = System.Windows.Forms.DataGridViewHitTestType.Cell Or ht.Type = System.Windows.Forms.DataGridViewHitTestType.RowHeader Then
                'Check to see if the object (record) being clicked on is selected, if not select it and unselect all others
                rw = ht.RowIndex
                If GpsGrid.Rows.Item(ht.RowIndex).Selected <> True Then
                    GpsGrid.ClearSelection()
                    GpsGrid.Rows.Item(ht.RowIndex).Selected = True
                End If
            End If
        End If
    End Sub
    Private Sub mnuRemoveBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveBeacon.Click
        Dim rw As Integer
        ' This local rw hides the field and comes from the first entry of SelectedRows, not from
        ' the last right-click. With no row selected, Item(0) raises its error here, before the
        ' Try is entered.
        rw = GpsGrid.SelectedRows().Item(0).Index '0 is the first selected row

        Try
            pGpsUnitsCol.Remove(rw + 1) 'Collections are 1 based 
            ' The collection item is removed first. If that throws, the message is shown and the
            ' grid row stays, so grid row n and item n+1 still pair up.
            GpsGrid.Rows.RemoveAt(rw)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub mnuEditBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditBeacon.Click
        Dim gpsMic As clsGpsMic
        Dim rw As Integer

        ' The row edited is the one from the last right-click, held in the field rw; the selection
        ' below is only checked to be non-empty.
        rw = Me.rw
        If GpsGrid.SelectedRows.Count = 0 Then
            MessageBox.Show("You must select a row to edit.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        gpsMic = New clsGpsMic
        ' A row past the end of pGpsUnitsCol is ignored without a message. Otherwise the gpsMic
        ' made just above is replaced by the stored unit, so the dialog's values are written onto
        ' that same object.
        If (rw + 1) <= pGpsUnitsCol.Count Then
            gpsMic = CType(pGpsUnitsCol(rw + 1), clsGpsMic)
            ' The dialog is filled from the unit through GPS, Display and ConType, and its button
            ' is relabelled Update before it is shown modally.
            frmSettings.GPS = gpsMic
            frmSettings.Display = gpsMic.Display
            frmSettings.btnAdd.Text = "Update"
            frmSettings.Text = "Edit GPS Unit Settings"
            frmSettings.cbxVisible.Checked = gpsMic.Visible
            frmSettings.ConType = gpsMic.Type


            frmSettings.ShowDialog()
            If frmSettings.OkSelected = True Then
                Dim psymbol As clsFontSymbol
                psymbol = New clsFontSymbol
                gpsMic.UnitID = frmSettings.txtUnitId.Text
                gpsMic.GroupID = frmSettings.txtGroup.Text
                gpsMic.Description = frmSettings.txtDesc.Text
                ' Display comes from the three radio buttons and falls back to Point when none is
                ' checked.
                If frmSettings.rdbGPSNone.Checked = True Then
                    gpsMic.Display = "None"
                ElseIf frmSettings.rdbGPSPoint.Checked = True Then
                    gpsMic.Display = "Point"
                ElseIf frmSettings.rdbGPSLine.Checked = True Then
                    gpsMic.Display = "Line"
                Else
                    gpsMic.Display = "Point"
                End If
                gpsMic.Visible = frmSettings.cbxVisible.Checked
                gpsMic.pColor = Colors.ColorToInteger(frmSettings.PictureBox1.BackColor)

                psymbol = FontSymbols(frmSettings.cboPointStyle.SelectedIndex + 1)
                gpsMic.CharNum = psymbol.CharNumber
                gpsMic.FontName = psymbol.FontName
                gpsMic.CharSize = CInt(frmSettings.cboCharSize.Text)
                gpsMic.UnitID = frmSettings.txtUnitId.Text
                gpsMic.ShowCallSign = frmSettings.cbxCallSign.Checked
                If frmSettings.rbBase.Checked Then
                    gpsMic.Type = "Attached"
                Else
                    gpsMic.Type = "Transmitted"
                End If
                ' The unit is removed and re-added at the same 1-based position. Example with 3
                ' units: rw 2 removes item 3, leaving 2 items, and 3 > 2, so Add appends it back
                ' as item 3. With rw 0, item 1 is removed and Add with Before 1 puts it back
                ' first.
                pGpsUnitsCol.Remove(rw + 1)
                If (rw + 1) > pGpsUnitsCol.Count Then
                    pGpsUnitsCol.Add(gpsMic)
                Else
                    pGpsUnitsCol.Add(gpsMic, , rw + 1)
                End If
                ' Grid row rw is refreshed with the same four columns that an add writes.
                GpsGrid.Item(0, rw).Value = frmSettings.cbxVisible.Checked
                GpsGrid.Item(1, rw).Value = gpsMic.Type
                GpsGrid.Item(2, rw).Value = frmSettings.txtUnitId.Text
                GpsGrid.Item(3, rw).Value = frmSettings.txtGroup.Text

            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Leave. Text that IsNumeric rejects, including an empty box,
    ''' is cleared after a warning, and TrackingTolerance keeps its old value.
    ''' </summary>
    Private Sub txtTrackSensitivity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTrackSensitivity.Leave
        If IsNumeric(txtTrackSensitivity.Text) = False Then
            MsgBox("All values in this field must be numeric.  Please enter a numeric value.", , "Numeric Value?")
            txtTrackSensitivity.Text = ""
        Else
            ' Checked when the box is left, so a value can be typed whole. For example, "12.6"
            ' becomes "13". Math.Round rounds halves to even by default, so "2.5" becomes "2".
            txtTrackSensitivity.Text = CStr(Math.Round(CDbl(txtTrackSensitivity.Text), 0))
            ' The rounded text is parsed again for AppInfo.TrackingTolerance; CInt throws if the
            ' value is beyond the Integer range.
            AppInfo.TrackingTolerance = CInt(Math.Round(CDbl(txtTrackSensitivity.Text), 0))
        End If
    End Sub

    Private Sub lblLatDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        Dim frm As New frmLicense
        ' ShowDialog blocks until the license form is dismissed.
        frm.ShowDialog()
        frm.Close()
    End Sub

    Private Sub GpsGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmGPSControl_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblWarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkbxLogDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogDate.CheckedChanged
        ' The eight CheckedChanged handlers run the same test. The button reads Select None only
        ' when all eight log boxes are checked, and Select All when any one is clear.
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogElev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogElev.CheckedChanged
        ' Same all-eight test as for the Date box, so changing Elev alone can flip the label.
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogHDOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogHDOP.CheckedChanged
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogPDOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogPDOP.CheckedChanged
        ' Same test again; for example, clearing PDOP while the other seven stay checked turns the
        ' label to Select All.
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogTime.CheckedChanged
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogVDOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogVDOP.CheckedChanged
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogX.CheckedChanged
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub chkbxLogY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxLogY.CheckedChanged
        ' Same test for the Y box, the last of the eight handlers.
        If (chkbxLogDate.Checked = True And chkbxLogElev.Checked = True And chkbxLogHDOP.Checked = True And chkbxLogPDOP.Checked = True And chkbxLogTime.Checked = True And chkbxLogVDOP.Checked = True And chkbxLogX.Checked = True And chkbxLogY.Checked = True) Then
            btnNMEALog.Text = "Select None"
        Else
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub btnNMEALog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNMEALog.Click
        ' The button text is the only state used to choose the action. Each Checked assignment
        ' that changes a box fires that box's CheckedChanged handler, which may rewrite the text
        ' partway through. The final assignment sets the label the handlers reach anyway. For
        ' example, on Select All with seven boxes already checked, only the one clear box fires a
        ' handler, and it already sets Select None.
        If btnNMEALog.Text = "Select All" Then
            chkbxLogDate.Checked = True
            chkbxLogTime.Checked = True
            chkbxLogX.Checked = True
            chkbxLogY.Checked = True
            chkbxLogElev.Checked = True
            chkbxLogPDOP.Checked = True
            chkbxLogHDOP.Checked = True
            chkbxLogVDOP.Checked = True
            btnNMEALog.Text = "Select None"
        Else
            ' Clearing the first box that was checked makes its handler set Select All at once,
            ' and the remaining assignments keep it there.
            chkbxLogDate.Checked = False
            chkbxLogTime.Checked = False
            chkbxLogX.Checked = False
            chkbxLogY.Checked = False
            chkbxLogElev.Checked = False
            chkbxLogPDOP.Checked = False
            chkbxLogHDOP.Checked = False
            chkbxLogVDOP.Checked = False
            btnNMEALog.Text = "Select All"
        End If
    End Sub

    Private Sub lblNMEALog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim box As New AboutBox1
        ' The About box is shown modally.
        box.ShowDialog()
    End Sub

    Private Sub lblGPSUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lstbxNmea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
