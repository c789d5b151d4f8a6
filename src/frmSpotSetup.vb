''' <summary>
''' Lets the user add, edit and remove SPOT beacons, keeping SpotGrid in step with the shared
''' 1-based collection pSpotBeaconsCol, so grid row i always mirrors collection item i + 1. Adding
''' and editing both run through the frmAddSpot dialog held in frmSettings, build a clsSpot from its
''' controls, then save the project configuration and refresh the map style. A right-click on the
''' grid records the row in rw and selects it, and the edit menu later acts on that stored row.
''' While frmMain is receiving beacon messages, both the right-click and the context menu are
''' blocked.
''' </summary>
Public Class frmSpotSetup

    Private frmSettings As New frmAddSpot
    Private pSpot As New clsSpot
    Private rw As Integer
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Reply As DialogResult
        Dim totalUnits As Integer
        ' Spot beacons and other tracking units share one license count; for example, with
        ' TrackingLicenses = 5, three beacons and two units make 5, and 5 + 1 > 5 refuses the add.
        totalUnits = pSpotBeaconsCol.Count + pTrackingUnitsCol.Count
        If totalUnits + 1 > TrackingLicenses Then
            MessageBox.Show("You have reached the maximum number of registered Tracking Unit Licenses." & vbCrLf & "To register additional units please complete the Tracking Unit Registration " & vbCrLf & "Form, located under the GIS Module… Help menu", "Tracking Unit Licenses", MessageBoxButtons.OK)
            Exit Sub


        End If
        frmSettings.Text = "Add Beacon"

        frmSettings.ShowDialog()
        If frmSettings.OkSelected = True Then
            If frmSettings.txtCallSign.Text = "" Then
                Reply = MessageBox.Show("You have not selected a call sign to assign to this SPOT beacon.  Please try again.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If frmSettings.txtSpotId.Text = "" Then
                Reply = MessageBox.Show("You have not selected a SPOT Beacon ID to assign to this SPOT beacon.  Please try again.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If frmSettings.txtEmail.Text = "" Then
                Reply = MessageBox.Show("You have not selected an incomming email address to assign to this SPOT beacon.  Please try again.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

            ' Reply is set only by one of the three warnings above, so any empty required field
            ' ends the add here without touching the collection or grid.
            If Reply = DialogResult.OK Then Exit Sub

            Dim currentRow As Integer

            ' UpdateRow only chooses which grid row gets the values; the new clsSpot is still
            ' appended to the collection below.
            If frmSettings.UpdateRow <> -1 Then
                currentRow = frmSettings.UpdateRow
            Else
                ' Rows.Add inserts ahead of the grid's trailing new row when it is shown, so the
                ' added row takes the index Rows.Count - 1 had before the call.
                currentRow = SpotGrid.Rows.Count - 1
                SpotGrid.Rows.Add(1)
            End If
            Dim fs As New clsFontSymbol
            pSpot.EmailAddress = frmSettings.txtEmail.Text
            pSpot.SpotID = frmSettings.txtSpotId.Text
            pSpot.ICCallSign = frmSettings.txtCallSign.Text
            pSpot.Description = frmSettings.txtDesc.Text
            pSpot.Visible = frmSettings.cbxShowSpot.Checked
            pSpot.pColor = MapWinUtility.Colors.ColorToInteger(frmSettings.PictureBox1.BackColor)
            Dim parsingRule As String
            parsingRule = Application.StartupPath & "\GIS\Parsing\" & frmSettings.cboParseRule.Text
            pSpot.ParsingRule = parsingRule

            ' The combo is 0-based while FontSymbols is read from 1, so the first style (index 0)
            ' maps to entry 1.
            fs = FontSymbols(frmSettings.cboPointStyle.SelectedIndex + 1)
            pSpot.UnitID = frmSettings.txtUnitId.Text
            pSpot.SpotChar = fs.CharNumber
            pSpot.SpotCharFont = fs.FontName
            pSpot.SpotCharSize = CInt(frmSettings.cboCharSize.Text)
            pSpot.LogMessages = frmSettings.LogMsgs
            pSpotBeaconsCol.Add(pSpot)
            ' The collection keeps a reference to the added object, so a fresh instance stops the
            ' next add from changing this beacon.
            pSpot = Nothing
            pSpot = New clsSpot
            SpotGrid.Item(0, currentRow).Value = frmSettings.cbxShowSpot.Checked
            SpotGrid.Item(1, currentRow).Value = frmSettings.txtCallSign.Text
            SpotGrid.Item(2, currentRow).Value = frmSettings.txtSpotId.Text

            Dim TrackingFile As New clsGPX
            Dim TrackingPath As String
            TrackingPath = Application.StartupPath & "\My_Tracks\" & "BEACON_" & frmSettings.txtSpotId.Text & ".gpx"
            ' Dir returns an empty string when no file matches, so a track file is created only
            ' for a new beacon ID and an existing one keeps its points.
            If Dir(TrackingPath) = "" Then
                TrackingFile.CreateFile(TrackingPath)
            End If

        End If
        ' This runs even when the dialog was cancelled, so the configuration is saved and the
        ' dialog replaced on every path that reaches here.
        Dim UpdateConfig As New XmlProjectFile
        UpdateConfig.SaveConfig()
        frmSettings.Close()
        frmSettings = New frmAddSpot()

        frmMain.UpdateMapStyle()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmSpotSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sp As clsSpot
        If pSpotBeaconsCol.Count > 0 Then
            SpotGrid.Rows.Add(pSpotBeaconsCol.Count)
        End If
        ' The collection is indexed from 1 and the grid from 0, hence i - 1 for the row.
        For i = 1 To pSpotBeaconsCol.Count
            sp = pSpotBeaconsCol.Item(i)

            SpotGrid.Item(0, i - 1).Value = sp.Visible
            SpotGrid.Item(1, i - 1).Value = sp.ICCallSign
            SpotGrid.Item(2, i - 1).Value = sp.SpotID
        Next

    End Sub

    Private Sub mnuRemoveBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveBeacon.Click

        Dim rwIndex As Integer
        ' The empty new row holds no beacon.
        If SpotGrid.SelectedRows.Count = 0 OrElse SpotGrid.SelectedRows(0).IsNewRow Then Exit Sub
        rwIndex = SpotGrid.SelectedRows(0).Index
        ' Grid row rwIndex mirrors collection item rwIndex + 1, so both are removed to keep them
        ' aligned.
        pSpotBeaconsCol.Remove(rwIndex + 1)
        SpotGrid.Rows.RemoveAt(rwIndex)

    End Sub

    Private Sub mnuEditBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditBeacon.Click
        ' The row comes from the last right-click stored in rw, not from the current selection.
        Dim rwIndex As Integer = rw

        If SpotGrid.SelectedRows.Count = 0 OrElse SpotGrid.Rows(rwIndex).IsNewRow Then
            MessageBox.Show("You must select a row to edit.", "GIS Module", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim pSpot As New clsSpot

        pSpot = pSpotBeaconsCol.Item(rwIndex + 1)
        Dim updSpot As New clsSpot
        Dim UpdateConfig As New XmlProjectFile
        ' The beacon being edited is handed to the dialog before it is shown.
        frmSettings.Spot = pSpot
        frmSettings.btnAdd.Text = "Update Beacon"
        frmSettings.Text = "Edit Beacon"
        frmSettings.ShowDialog()
        If frmSettings.OkSelected = True Then

            Dim fs As New clsFontSymbol
            updSpot.EmailAddress = frmSettings.txtEmail.Text
            updSpot.SpotID = frmSettings.txtSpotId.Text
            updSpot.ICCallSign = frmSettings.txtCallSign.Text
            updSpot.Description = frmSettings.txtDesc.Text
            updSpot.Visible = frmSettings.cbxShowSpot.Checked
            updSpot.pColor = MapWinUtility.Colors.ColorToInteger(frmSettings.PictureBox1.BackColor)
            Dim parsingRule As String
            parsingRule = Application.StartupPath & "\GIS\Parsing\" & frmSettings.cboParseRule.Text
            updSpot.ParsingRule = parsingRule

            fs = FontSymbols(frmSettings.cboPointStyle.SelectedIndex + 1)
            updSpot.SpotChar = fs.CharNumber
            updSpot.SpotCharFont = fs.FontName
            updSpot.SpotCharSize = CInt(frmSettings.cboCharSize.Text)
            updSpot.UnitID = frmSettings.txtUnitId.Text
            ' Unlike the add path, edit reads logging from the checkbox and also sets
            ' ShowCallSign.
            updSpot.LogMessages = frmSettings.cbxLogMessages.Checked
            updSpot.ShowCallSign = frmSettings.cbxCallSign.Checked

            ' Removing and re-adding keeps the beacon at its position; with 3 items, editing row 1
            ' removes item 2, and since 2 is not above the new count of 2 it is inserted before
            ' position 2; editing row 2 makes 3 > 2, so it is appended as item 3.
            pSpotBeaconsCol.Remove(rwIndex + 1)
            If rwIndex + 1 > pSpotBeaconsCol.Count Then
                pSpotBeaconsCol.Add(updSpot)
            Else
                pSpotBeaconsCol.Add(updSpot, , rwIndex + 1)
            End If
            SpotGrid.Item(0, rwIndex).Value = frmSettings.cbxShowSpot.Checked
            SpotGrid.Item(1, rwIndex).Value = frmSettings.txtCallSign.Text
            SpotGrid.Item(2, rwIndex).Value = frmSettings.txtSpotId.Text
            UpdateConfig.SaveConfig()
            frmMain.UpdateMapStyle()
        End If
        ' A new dialog instance makes the next add or edit start from its own values.
        frmSettings.Close()
        frmSettings = New frmAddSpot()
    End Sub

    Private Sub SpotGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SpotGrid.CellContentClick

    End Sub

    Private Sub SpotGrid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SpotGrid.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks are ignored while beacon reception is on, so no row can be chosen for
            ' edit or remove.
            If frmMain.tbbReceiveSpot.Checked Then
                MsgBox("ICPro is currently receiving beacon messages, please turn off this function before editing records.", vbOKOnly, "SPOT Beacon")
                Exit Sub
            End If
            ' sender is the grid, and HitTest converts the mouse position into the row under the
            ' pointer.
            Dim Hinf As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            ' Only cells and row headers set a row, so clicks on column headers or empty space
            ' leave rw unchanged.
            If Hinf.Type = DataGridViewHitTestType.Cell Or Hinf.Type = DataGridViewHitTestType.RowHeader Then
                rw = Hinf.RowIndex
                ' An already selected row keeps the existing selection; otherwise the selection
                ' becomes just the clicked row, which is the row the remove menu reads.
                If SpotGrid.Rows(Hinf.RowIndex).Selected = False Then
                    SpotGrid.ClearSelection()
                    SpotGrid.Rows(Hinf.RowIndex).Selected = True
                End If
            End If
        End If
    End Sub

    Private Sub mnuSpot_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuSpot.Opening
        ' No remove or edit while beacon messages are being received.
        e.Cancel = frmMain.tbbReceiveSpot.Checked
    End Sub
End Class
