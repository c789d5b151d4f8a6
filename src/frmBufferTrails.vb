' Lets the user pick a trail, type up to ten buffer widths with a colour for each, and turn each
' accepted width into a polygon around the trail line. UpdateValues fills the route list. Choosing
' a route in cboRoute_SelectedIndexChanged loads Trail, shows its stored widths, locks the slots
' that already hold buffers and enables the OK button. btnBuffer_Click then buffers each enabled
' slot that holds a positive number, in order from 1 to 10. For each one it stores the polygon,
' width and colour on Trail, appends the polygon with five attribute values to the shapefile in
' sf, and finally puts Trail back at its place in the trail collection. Both buttons only hide the
' form, so okclicked, Trail and clr stay readable afterwards, and sf is never assigned in this
' class, so it must be set from outside before OK is pressed.
Imports MapWinGeoProc

Friend Class frmBufferTrails
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True when a route without Buffer1 is loaded or when the loaded trail's numBuffer is 0
    ''' as OK starts. Set to False when the route already has Buffer1 and after UpdateValues fills
    ''' the list.
    ''' </summary>
    Public NewBuffer As Boolean
    ''' <summary>
    ''' The route loaded by cboRoute_SelectedIndexChanged. The OK button stays disabled until a route
    ''' is loaded, so this is set whenever btnBuffer_Click runs.
    ''' </summary>
    Public Trail As clsTrail
    ''' <summary>
    ''' The shapefile that receives one new shape per buffer built in btnBuffer_Click. The attribute
    ''' writes go to fixed column positions 0, 1, 2, 17 and 27, so its table must have at least 28
    ''' fields in that layout.
    ''' </summary>
    Public sf As MapWinGIS.Shapefile
    ''' <summary>
    ''' Holds the map handed in through SetMap.
    ''' </summary>
    Private pMap As AxMapWinGIS.AxMap
    ''' <summary>
    ''' Rewritten from the matching swatch for each slot that btnBuffer_Click processes. After OK it
    ''' holds the colour of the last slot that reached that step.
    ''' </summary>
    Public clr As Color
    Private TrailCol As Collection
    ''' <summary>
    ''' True only after btnBuffer_Click has run to its end, and False after Close. Both paths just
    ''' hide the form, so code that shows it can read this to tell how it was left.
    ''' </summary>
    Public okclicked As Boolean = False

    ''' <summary>
    ''' Handles OK. Box 1 must hold a number or nothing happens and the form stays open. Each of the
    ''' ten slots is then handled on its own: if its box is enabled and holds a positive number, the
    ''' trail line is buffered at that width, and the result is stored on Trail and appended to sf.
    ''' Trail.numBuffer ends at the number of the last slot written. For example, a new trail with
    ''' boxes 1 and 4 filled ends with numBuffer 4. Afterwards the colours are refreshed, Trail
    ''' replaces its entry in the collection, and the form hides.
    ''' </summary>
    Private Sub btnBuffer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBuffer.Click
        ' Widths are typed in the unit the labels show: meters, or feet when UseMetric is off.
        Dim toMeters As Double = If(AppOptions.UseMetric, 1, 0.3048)
        ' Reused by all ten slots, each overwriting it with its own width in map units.
        Dim DD As Double
        ' Starts as Nothing and is refilled by each BufferLine call. Every slot inserts whatever
        ' pPoly holds at that moment.
        Dim pPoly As MapWinGIS.Shape = Nothing
        Dim u As New clsUtilities

        ' Guards the whole handler on box 1 alone. For a new trail, box 1 empty means
        ' IsNumeric("") is False, so the handler exits and no slot is buffered, even if later
        ' boxes hold values. For a trail with Buffer1, the disabled box shows the stored width and
        ' passes.
        If Not (IsNumeric(txtBuffer1.Text)) Then
            Exit Sub
        Else
            ' A trail with no buffers yet counts as a new buffer set.
            If (Trail.numBuffer = 0) Then
                NewBuffer = True
            End If
            ' Any exception not caught by a slot's own handler lands in the outer Catch. Execution
            ' then skips the remaining slots and the colour refresh, but still saves Trail and
            ' hides the form.
            Try
                ' And does not short-circuit, so both tests always run. Boxes that
                ' cboRoute_SelectedIndexChanged disabled because their buffer already exists are
                ' skipped here, so an existing buffer is neither rebuilt nor inserted into sf
                ' again.
                If ((IsNumeric(Me.txtBuffer1.Text)) And (txtBuffer1.Enabled = True)) Then

                    ' Comparing the text with 0 converts it to a number, which is safe because
                    ' IsNumeric has already passed. A zero or negative width falls to the Else
                    ' message instead of being buffered.
                    If ((Me.txtBuffer1.Text <> "") And (txtBuffer1.Text > 0)) Then
                        ' BufferLine receives the typed width in meters, turned into map units by
                        ' Meters2DD.
                        DD = u.Meters2DD(CDbl(txtBuffer1.Text) * toMeters)
                        ' Shows a message but does not leave. Execution goes on to the buffer call
                        ' either way.
                        If (Trail.TrailLine Is Nothing) Then
                            MsgBox("Could not find line")
                        End If
                        Try
                            ' The result polygon comes back through pPoly. Buffer_Both with
                            ' rounded caps yields one shape that surrounds the whole line, ends
                            ' included.
                            SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                            Enumerations.Buffer_LineSide.Buffer_Both, _
                            Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Catch exThis As Exception
                            MsgBox("Error creating buffer: " + Chr(13) + Chr(10) + _
                            exThis.Message + Chr(13) + Chr(10) + exThis.StackTrace)
                        End Try
                        Try
                            ' A polygon with positive area becomes Buffer1. Otherwise Buffer1 is
                            ' cleared, so the next time this trail is chosen, slot 1 opens as
                            ' empty and editable.
                            If (pPoly.Area > 0) Then
                                Trail.Buffer1 = pPoly
                                ' Stored as typed, in the unit the labels show, not in meters.
                                ' cboRoute_SelectedIndexChanged puts this value back into the box
                                ' with CStr.
                                Trail.Buffer1Width = txtBuffer1.Text
                            Else
                                Trail.Buffer1 = Nothing
                            End If
                            clr = Me.PictureBox1.BackColor
                            ' Trail keeps the colour as one integer, while the shapefile gets the
                            ' text form built next.
                            Trail.Buffer1Color = MapWinUtility.Colors.ColorToInteger(clr)
                            ' Channels joined with bars, alpha dropped. For example, pure red
                            ' gives "255|0|0".
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            ' Read before the insert, so the new shape goes at the end of the
                            ' file. For example, with 4 shapes the new one is placed at index 4
                            ' and the count becomes 5.
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                ' Shape and table editing must both be open before EditInsertShape
                                ' and EditCellValue. Both are closed again, with changes kept, at
                                ' the end of this block.
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                ' Read after the insert, so the ID is one more than the index. In
                                ' the example above, index 4 gets ID 5, which makes IDs run from
                                ' 1.
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                ' A failed cell shows the shapefile's own error text but does not
                                ' stop the remaining writes or the save.
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' The slot name goes in column 1, so each shape records which of
                                ' the ten widths produced it.
                                bResult = .EditCellValue(1, iShp, "Buffer1")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 2 ties the shape back to its trail through TrailId.
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                ' Column 17 gets the "R|G|B" text built above.
                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Every buffer shape from every slot gets the constant 2 in column
                                ' 27.
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Passing True keeps the inserted shape and the cell values.
                                ' Closing shape editing before table editing matches the order in
                                ' which the two were opened and written.
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' Reached only when every step of the Try succeeds, so a failure while
                            ' storing leaves numBuffer at its earlier value.
                            Trail.numBuffer = 1
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        ' Reached when box 1 is enabled and numeric but not positive. The other
                        ' slots are still processed afterwards.
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 2 repeats slot 1's steps with txtBuffer2, PictureBox2 and the Buffer2
                ' members of Trail. These five names must change together. Each slot is tested
                ' independently, so an empty box 2 does not stop slots 3 to 10.
                If ((IsNumeric(Me.txtBuffer2.Text)) And (txtBuffer2.Enabled = True)) Then
                    If ((Me.txtBuffer2.Text <> "") And (txtBuffer2.Text > 0)) Then
                        ' The outer tests already required a positive number.
                        DD = u.Meters2DD(CDbl(txtBuffer2.Text) * toMeters)
                        ' Unlike slot 1, this call has no Try of its own. An exception here goes
                        ' straight to the outer Catch, which skips slots 3 to 10 and the colour
                        ' refresh.
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer2 = pPoly
                                ' Kept in the typed unit, like Buffer1Width.
                                Trail.Buffer2Width = txtBuffer2.Text
                            Else
                                Trail.Buffer2 = Nothing
                            End If
                            clr = Me.PictureBox2.BackColor
                            Trail.Buffer2Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            ' Read afresh for this slot, so if slot 1 was just inserted, slot 2
                            ' lands one index later.
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                ' IDs keep running on from the shapes inserted earlier in this
                                ' same click.
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Same columns as slot 1, with only the slot name changed.
                                bResult = .EditCellValue(1, iShp, "Buffer2")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' Overwrites the 1 written by slot 1, so numBuffer follows the highest
                            ' slot that succeeded.
                            Trail.numBuffer = 2
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        ' The same message text is shown for every slot.
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 3 uses txtBuffer3, PictureBox3 and the Buffer3 members.
                If ((IsNumeric(Me.txtBuffer3.Text)) And (txtBuffer3.Enabled = True)) Then
                    If ((Me.txtBuffer3.Text <> "") And (txtBuffer3.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer3.Text) * toMeters)
                        ' As in slot 2, a failure here ends the slot loop through the outer Catch.
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            ' A zero-area result clears Buffer3, so the next load re-enables box 3
                            ' and empties it.
                            If (pPoly.Area > 0) Then
                                Trail.Buffer3 = pPoly
                                Trail.Buffer3Width = txtBuffer3.Text
                            Else
                                Trail.Buffer3 = Nothing
                            End If
                            clr = Me.PictureBox3.BackColor
                            Trail.Buffer3Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            ' Each slot appends after the previous one, so one click can add up to
                            ' ten shapes in slot order.
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' The slot name here must match the Trail member this slot fills,
                                ' or the shapefile rows and Trail disagree.
                                bResult = .EditCellValue(1, iShp, "Buffer3")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' If slots 1 to 3 all succeed, this 3 is what remains unless a later
                            ' slot succeeds.
                            Trail.numBuffer = 3
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 4 uses txtBuffer4, PictureBox4 and the Buffer4 members.
                If ((IsNumeric(Me.txtBuffer4.Text)) And (txtBuffer4.Enabled = True)) Then
                    If ((Me.txtBuffer4.Text <> "") And (txtBuffer4.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer4.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            ' Only a polygon with positive area is kept as Buffer4.
                            If (pPoly.Area > 0) Then
                                Trail.Buffer4 = pPoly
                                Trail.Buffer4Width = txtBuffer4.Text
                            Else
                                Trail.Buffer4 = Nothing
                            End If
                            clr = Me.PictureBox4.BackColor
                            Trail.Buffer4Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            ' The insert index is always the current shape count, never a fixed
                            ' slot position.
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer4" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer4")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' For example, if boxes 1 and 4 are the only ones filled on a new
                            ' trail, numBuffer goes 1, then 4.
                            Trail.numBuffer = 4
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 5 uses txtBuffer5, PictureBox5 and the Buffer5 members.
                If ((IsNumeric(Me.txtBuffer5.Text)) And (txtBuffer5.Enabled = True)) Then
                    If ((Me.txtBuffer5.Text <> "") And (txtBuffer5.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer5.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer5 = pPoly
                                Trail.Buffer5Width = txtBuffer5.Text
                            Else
                                Trail.Buffer5 = Nothing
                            End If
                            ' The swatch colour is read at OK time, so a colour picked with
                            ' Button5 after typing the width still applies.
                            clr = Me.PictureBox5.BackColor
                            Trail.Buffer5Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                ' ID written as the shape count right after this insert.
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(1, iShp, "Buffer5")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' Set only after the shapefile edits and saves in this slot complete.
                            Trail.numBuffer = 5
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 6 uses txtBuffer6, PictureBox6 and the Buffer6 members.
                If ((IsNumeric(Me.txtBuffer6.Text)) And (txtBuffer6.Enabled = True)) Then
                    If ((Me.txtBuffer6.Text <> "") And (txtBuffer6.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer6.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            ' As in the other slots, a zero-area result clears Buffer6 and leaves
                            ' Buffer6Width unchanged.
                            If (pPoly.Area > 0) Then
                                Trail.Buffer6 = pPoly
                                Trail.Buffer6Width = txtBuffer6.Text
                            Else
                                Trail.Buffer6 = Nothing
                            End If
                            clr = Me.PictureBox6.BackColor
                            Trail.Buffer6Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer6" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer6")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' numBuffer follows the last slot that succeeded, here 6.
                            Trail.numBuffer = 6
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 7 uses txtBuffer7, PictureBox7 and the Buffer7 members.
                If ((IsNumeric(Me.txtBuffer7.Text)) And (txtBuffer7.Enabled = True)) Then
                    If ((Me.txtBuffer7.Text <> "") And (txtBuffer7.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer7.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer7 = pPoly
                                Trail.Buffer7Width = txtBuffer7.Text
                            Else
                                Trail.Buffer7 = Nothing
                            End If
                            clr = Me.PictureBox7.BackColor
                            ' The integer form is what the colour refresh after slot 10 recomputes
                            ' for this slot.
                            Trail.Buffer7Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer7" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer7")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' numBuffer follows the last slot that succeeded, here 7.
                            Trail.numBuffer = 7
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 8 uses txtBuffer8, PictureBox8 and the Buffer8 members.
                If ((IsNumeric(Me.txtBuffer8.Text)) And (txtBuffer8.Enabled = True)) Then
                    If ((Me.txtBuffer8.Text <> "") And (txtBuffer8.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer8.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer8 = pPoly
                                ' Stored as typed, in feet or meters depending on UseMetric.
                                Trail.Buffer8Width = txtBuffer8.Text
                            Else
                                Trail.Buffer8 = Nothing
                            End If
                            clr = Me.PictureBox8.BackColor
                            Trail.Buffer8Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer8" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer8")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' numBuffer follows the last slot that succeeded, here 8.
                            Trail.numBuffer = 8
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 9 uses txtBuffer9, PictureBox9 and the Buffer9 members.
                If ((IsNumeric(Me.txtBuffer9.Text)) And (txtBuffer9.Enabled = True)) Then
                    If ((Me.txtBuffer9.Text <> "") And (txtBuffer9.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer9.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer9 = pPoly
                                Trail.Buffer9Width = txtBuffer9.Text
                            Else
                                Trail.Buffer9 = Nothing
                            End If
                            clr = Me.PictureBox9.BackColor
                            Trail.Buffer9Color = MapWinUtility.Colors.ColorToInteger(clr)
                            ' Same "R|G|B" text format as every other slot, so column 17 reads the
                            ' same way for all ten.
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer9" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer9")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' numBuffer follows the last slot that succeeded, here 9.
                            Trail.numBuffer = 9
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' Slot 10 is the last slot, using txtBuffer10, PictureBox10 and the Buffer10
                ' members.
                If ((IsNumeric(Me.txtBuffer10.Text)) And (txtBuffer10.Enabled = True)) Then
                    If ((Me.txtBuffer10.Text <> "") And (txtBuffer10.Text > 0)) Then
                        DD = u.Meters2DD(CDbl(txtBuffer10.Text) * toMeters)
                        SpatialOperations.BufferLine(Trail.TrailLine, DD, _
                        Enumerations.Buffer_LineSide.Buffer_Both, _
                        Enumerations.Buffer_CapStyle.Buffer_Rounded, pPoly)
                        Try
                            If (pPoly.Area > 0) Then
                                Trail.Buffer10 = pPoly
                                Trail.Buffer10Width = txtBuffer10.Text
                            Else
                                Trail.Buffer10 = Nothing
                            End If
                            ' After this slot, clr holds PictureBox10's colour if slot 10 got this
                            ' far.
                            clr = Me.PictureBox10.BackColor
                            Trail.Buffer10Color = MapWinUtility.Colors.ColorToInteger(clr)
                            Dim strColor As String = clr.R & "|" & clr.G & "|" & clr.B
                            Dim bResult As Boolean = False
                            Dim iShp As Integer = sf.NumShapes
                            With sf
                                .StartEditingShapes(True)
                                .EditInsertShape(pPoly, iShp)
                                .StartEditingTable()
                                bResult = .EditCellValue(0, iShp, sf.NumShapes)
                                If (bResult = False) Then
                                    MsgBox("ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                ' Column 1 gets "Buffer10" for this slot.
                                bResult = .EditCellValue(1, iShp, "Buffer10")
                                If (bResult = False) Then
                                    MsgBox("Type: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(2, iShp, Trail.TrailId)
                                If (bResult = False) Then
                                    MsgBox("Associated ID: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If

                                bResult = .EditCellValue(17, iShp, strColor)
                                If (bResult = False) Then
                                    MsgBox("Color: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                bResult = .EditCellValue(27, iShp, 2)
                                If (bResult = False) Then
                                    MsgBox("Width: " + sf.ErrorMsg(sf.LastErrorCode))
                                End If
                                .StopEditingShapes(True, True)
                                .StopEditingTable(True)
                            End With
                            ' Slot 10 success always leaves numBuffer at 10, whatever earlier
                            ' slots did.
                            Trail.numBuffer = 10
                        Catch ex As Exception
                            MsgBox("Update Trail error: " + Chr(13) + Chr(10) + _
                            ex.Message)
                        End Try
                    Else
                        MsgBox("The first buffer width is invalid", MsgBoxStyle.OkOnly, "GIS Module")
                    End If
                End If
                ' This pass also covers disabled boxes, so a locked slot's colour on Trail follows
                ' its swatch even though its shape is not rebuilt. Empty text and a plain "0" are
                ' skipped, leaving the colour that Trail already had.
                If ((Me.txtBuffer1.Text <> "") And (Me.txtBuffer1.Text <> "0") And (IsNumeric(txtBuffer1.Text))) Then
                    Trail.Buffer1Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox1.BackColor)
                End If
                ' Same test for slot 2. All three parts are evaluated because And does not
                ' short-circuit, which is harmless here because none of them can throw.
                If ((Me.txtBuffer2.Text <> "") And (txtBuffer2.Text <> "0") And (IsNumeric(txtBuffer2.Text))) Then
                    Trail.Buffer2Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox2.BackColor)
                End If
                If ((Me.txtBuffer3.Text <> "") And (txtBuffer3.Text <> "0") And (IsNumeric(txtBuffer3.Text))) Then
                    Trail.Buffer3Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox3.BackColor)
                End If
                If ((Me.txtBuffer4.Text <> "") And (txtBuffer4.Text <> "0") And (IsNumeric(txtBuffer4.Text))) Then
                    Trail.Buffer4Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox4.BackColor)
                End If
                If ((Me.txtBuffer5.Text <> "") And (txtBuffer5.Text <> "0") And (IsNumeric(txtBuffer5.Text))) Then
                    Trail.Buffer5Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox5.BackColor)
                End If
                If ((Me.txtBuffer6.Text <> "") And (txtBuffer6.Text <> "0") And (IsNumeric(txtBuffer6.Text))) Then
                    Trail.Buffer6Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox6.BackColor)
                End If
                If ((Me.txtBuffer7.Text <> "") And (txtBuffer7.Text <> "0") And (IsNumeric(txtBuffer7.Text))) Then
                    Trail.Buffer7Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox7.BackColor)
                End If
                If ((Me.txtBuffer8.Text <> "") And (txtBuffer8.Text <> "0") And (IsNumeric(txtBuffer8.Text))) Then
                    Trail.Buffer8Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox8.BackColor)
                End If
                If ((Me.txtBuffer9.Text <> "") And (txtBuffer9.Text <> "0") And (IsNumeric(txtBuffer9.Text))) Then
                    Trail.Buffer9Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox9.BackColor)
                End If
                If ((Me.txtBuffer10.Text <> "") And (txtBuffer10.Text <> "0") And (IsNumeric(txtBuffer10.Text))) Then
                    Trail.Buffer10Color = MapWinUtility.Colors.ColorToInteger(Me.PictureBox10.BackColor)
                End If
            Catch ex As Exception
                MsgBox("pPoly error: " + Chr(13) + Chr(10) + ex.Message + Chr(13) + Chr(10) + ex.StackTrace)
            End Try

            ' Saved whether or not any slot was buffered.
            Trail.BufferVisible = chkShowBuffers.Checked
            ' Mission selects the same collection that cboRoute_SelectedIndexChanged read Trail
            ' from. The two tests must stay the same, or a trail is written into the wrong
            ' collection.
            If Mission > 0 Then
                ' A Nothing Trail is left out, so the collection is unchanged.
                If Not Trail Is Nothing Then
                    ' Collection is 1-based, so combo index 0 is item 1. The edited trail goes in
                    ' before its old entry, which is then removed, so the combo list keeps matching.
                    pTrailsCol.Add(Trail, , cboRoute.SelectedIndex + 1)
                    pTrailsCol.Remove(cboRoute.SelectedIndex + 2)
                End If
            Else
                If Not Trail Is Nothing Then
                    ' Same replace-in-place as above. For example, with SelectedIndex 2 the trail
                    ' is added before item 3, the old entry moves to 4, and Remove(4) drops it.
                    pDefaultTrailsCol.Add(Trail, , cboRoute.SelectedIndex + 1)
                    pDefaultTrailsCol.Remove(cboRoute.SelectedIndex + 2)
                End If
            End If
            ' Set only at the end of this handler, so a return at the first IsNumeric test leaves
            ' it unchanged.
            okclicked = True
            ' Hide keeps the form object and its public fields alive for the code that showed it.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Writes nothing to Trail, sf or the collection. It only marks the dialog as cancelled.
    ''' </summary>
    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        okclicked = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Loads the selected route and shows its stored widths. If Buffer1 exists, all ten boxes are
    ''' disabled first. Each box without a stored buffer is then re-enabled and emptied, so only
    ''' slots that already have buffers stay locked.
    ''' </summary>
    Private Sub cboRoute_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRoute.SelectedIndexChanged
        Dim Reset As Boolean = False
        ' Defaults to True, and is set to False only when the chosen trail already has Buffer1.
        NewBuffer = True
        ' Disabled until a route is loaded. This keeps btnBuffer_Click from running with no Trail.
        btnBuffer.Enabled = False
        ' With no selection (-1) nothing loads and OK stays disabled.
        If cboRoute.SelectedIndex > -1 Then
            If Mission > 0 Then
                ' The same Mission test and the same +1 offset as the save at the end of
                ' btnBuffer_Click, so both read and write the same item.
                Trail = pTrailsCol.Item(cboRoute.SelectedIndex + 1)
            Else
                Trail = pDefaultTrailsCol.Item(cboRoute.SelectedIndex + 1)
            End If
            ' Buffer1 decides the lock: if it exists, all ten boxes are disabled first, and the
            ' Else branches below re-enable only the slots that have no buffer.
            If Not Trail.Buffer1 Is Nothing Then
                txtBuffer1.Enabled = False
                txtBuffer2.Enabled = False
                txtBuffer3.Enabled = False
                txtBuffer4.Enabled = False
                txtBuffer5.Enabled = False
                txtBuffer6.Enabled = False
                txtBuffer7.Enabled = False
                txtBuffer8.Enabled = False
                txtBuffer9.Enabled = False
                txtBuffer10.Enabled = False
                ' Shows the stored width as typed. For example, a width saved as 50 appears as
                ' "50".
                txtBuffer1.Text = CStr(Trail.Buffer1Width)
                NewBuffer = False
                Reset = True
            Else
                NewBuffer = True
                txtBuffer1.Enabled = True
                ' Cleared so a value from the previously chosen route does not carry over.
                txtBuffer1.Text = ""
            End If
            If Not Trail.Buffer2 Is Nothing Then
                ' A slot with a buffer shows its width. Whether it stays locked depends on the
                ' Buffer1 test above.
                txtBuffer2.Text = CStr(Trail.Buffer2Width)
                Reset = True
            Else
                txtBuffer2.Enabled = True
                ' Clearing empty slots means btnBuffer_Click sees only what is typed for this
                ' route.
                txtBuffer2.Text = ""
            End If
            If Not Trail.Buffer3 Is Nothing Then
                txtBuffer3.Text = CStr(Trail.Buffer3Width)
                Reset = True
            Else
                txtBuffer3.Enabled = True
                txtBuffer3.Text = ""
            End If
            If Not Trail.Buffer4 Is Nothing Then
                txtBuffer4.Text = CStr(Trail.Buffer4Width)
                Reset = True
            Else
                txtBuffer4.Enabled = True
                txtBuffer4.Text = ""
            End If
            If Not Trail.Buffer5 Is Nothing Then
                txtBuffer5.Text = CStr(Trail.Buffer5Width)
                Reset = True
            Else
                txtBuffer5.Enabled = True
                txtBuffer5.Text = ""
            End If
            If Not Trail.Buffer6 Is Nothing Then
                txtBuffer6.Text = CStr(Trail.Buffer6Width)
                Reset = True
            Else
                txtBuffer6.Enabled = True
                txtBuffer6.Text = ""
            End If
            If Not Trail.Buffer7 Is Nothing Then
                txtBuffer7.Text = CStr(Trail.Buffer7Width)
                Reset = True
            Else
                txtBuffer7.Enabled = True
                txtBuffer7.Text = ""
            End If
            If Not Trail.Buffer8 Is Nothing Then
                txtBuffer8.Text = CStr(Trail.Buffer8Width)
                Reset = True
            Else
                txtBuffer8.Enabled = True
                txtBuffer8.Text = ""
            End If
            If Not Trail.Buffer9 Is Nothing Then
                txtBuffer9.Text = CStr(Trail.Buffer9Width)
                Reset = True
            Else
                txtBuffer9.Enabled = True
                txtBuffer9.Text = ""
            End If
            If Not Trail.Buffer10 Is Nothing Then
                txtBuffer10.Text = CStr(Trail.Buffer10Width)
                Reset = True
            Else
                txtBuffer10.Enabled = True
                txtBuffer10.Text = ""
            End If
            ' Turned on only after every box has been set for the chosen trail.
            btnBuffer.Enabled = True
            chkShowBuffers.Checked = True
            ' This final assignment decides the checkbox state, so it shows the trail's saved
            ' BufferVisible.
            If Trail.BufferVisible = True Then
                chkShowBuffers.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chkShowBuffers.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

        End If

    End Sub

    ''' <summary>
    ''' Keeps the reference for the form's later use. Calling it again replaces the stored map.
    ''' </summary>
    Public Sub SetMap(ByRef InputMap As AxMapWinGIS.AxMap)
        pMap = InputMap
    End Sub

    ''' <summary>
    ''' Fills the route list from GetAllTrails in collection order. Combo position k stands for
    ''' collection item k+1, and the other handlers index pTrailsCol or pDefaultTrailsCol by that
    ''' rule, so the two lists must share their order. Items are appended, so the combo is expected
    ''' to start empty.
    ''' </summary>
    Public Sub UpdateValues()
        Dim i As Int16
        Dim trailItem As clsTrail
        Dim TrailsColl As New Collection
        TrailsColl = GetAllTrails()
        If TrailsColl.Count > 0 Then
            ' Runs from 1 because Collection is 1-based. The Int16 counter limits the loop to
            ' 32,767 trails.
            For i = 1 To TrailsColl.Count
                trailItem = TrailsColl.Item(i)
                cboRoute.Items.Add(trailItem.TrailName)
            Next i
            ' Only reached when at least one name was added, so Items.Item(0) exists.
            cboRoute.Text = CStr(cboRoute.Items.Item(0))
            NewBuffer = False
        End If
    End Sub

    ''' <summary>
    ''' Only the label text changes here. btnBuffer_Click turns feet into meters.
    ''' </summary>
    Private Sub frmBufferTrails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ten unit labels, one per width box. The conversion in btnBuffer_Click uses the same
        ' UseMetric flag, so the labels and the maths agree.
        If AppOptions.UseMetric = True Then
            Label2.Text = "meters"
            Label4.Text = "meters"
            Label6.Text = "meters"
            Label8.Text = "meters"
            Label10.Text = "meters"
            Label12.Text = "meters"
            Label14.Text = "meters"
            Label16.Text = "meters"
            Label18.Text = "meters"
            Label20.Text = "meters"
        Else
            Label2.Text = "feet"
            Label4.Text = "feet"
            Label6.Text = "feet"
            Label8.Text = "feet"
            Label10.Text = "feet"
            Label12.Text = "feet"
            Label14.Text = "feet"
            Label16.Text = "feet"
            Label18.Text = "feet"
            Label20.Text = "feet"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog is shared by all ten buttons. On Cancel the swatch keeps its color.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox1.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox2 is the colour source for slot 2 in btnBuffer_Click. On Cancel the old colour
    ''' stays.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox2.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox3 is the colour source for slot 3 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox3.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox4 is the colour source for slot 4 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox4.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox5 is the colour source for slot 5 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox5.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox6 is the colour source for slot 6 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox6.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox7 is the colour source for slot 7 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox7.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox8 is the colour source for slot 8 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox8.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox9 is the colour source for slot 9 in btnBuffer_Click.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox9.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' PictureBox10 is the colour source for slot 10 in btnBuffer_Click. The shared dialog opens on
    ''' the last colour chosen for any slot.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox10.BackColor = ColorDialog1.Color
    End Sub
End Class
