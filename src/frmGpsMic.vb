''' <summary>
''' Dialog for adding or editing one GPS unit. On load it fills the controls from GPS, or from
''' defaults when GPS is Nothing, and sets the display radio buttons from Display. The caller then
''' reads the results back from the public fields. btnAdd refuses to set a second unit as base while
''' another unit in pGpsUnitsCol with a different UnitID already has Type "Attached". On success it
''' sets Display and OkSelected and hides the form. The point style list is owner-drawn from
''' FontSymbols, which is indexed from 1, while the combo box is indexed from 0.
''' </summary>
Public Class frmGpsMic
    ''' <summary>
    ''' Read by the caller to tell Add from Cancel; Load resets it to False.
    ''' </summary>
    Public OkSelected As Boolean
    Public CallSign As Boolean
    Public GPS As clsGpsMic
    Public Display As String
    Public UpdateRow As Integer = -1
    Public ConType As String

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim gpscount As Integer
        Dim Message As Boolean
        For gpscount = 1 To pGpsUnitsCol.Count()
            Dim mic As clsGpsMic
            mic = pGpsUnitsCol(gpscount)
            ' The whole check is skipped when ConType is "attached" in any letter case, while
            ' mic.Type is compared case-sensitively against "Attached".
            If LCase(ConType) <> "attached" Then
                'see if there is already attached to a This Computer
                If mic.Type = "Attached" And rbBase.Checked = True And mic.UnitID <> txtUnitId.Text Then
                    ' The form stays open with transmit selected, and Display is left unchanged,
                    ' so the user can press Add again.
                    rbTransmit.Checked = True
                    Message = True
                    OkSelected = False
                    MessageBox.Show("There is already a direct connect GPS assigned.  Only one of this type can be assigned. You can either: " & vbCrLf & _
                                    "1) Change the current direct connect to transmitted or " & vbCrLf & _
                                    "2) Assign this GPS as transmitted.", "GPS Assignment error.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
        Next
        If rdbGPSNone.Checked = True Then
            Display = "None"
        ElseIf rdbGPSPoint.Checked = True Then
            Display = "Point"
        ElseIf rdbGPSLine.Checked = True Then
            Display = "Line"
        Else
            ' Reached only when no display option is checked, so Point is the fallback, matching
            ' Load.
            Display = "Point"
        End If
        OkSelected = True
        ' Hide rather than Close keeps the instance alive, so the caller can still read Display
        ' and OkSelected.
        Me.Hide()
    End Sub

    Private Sub frmGpsMic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OkSelected = False
        txtUnitId.Focus()
        rbBase.Checked = True
        'load the combo box with the point symbol styles
        Dim localSymbolStrings(FontSymbols.Count - 1) As String
        ' Items are placeholder texts, for example three symbols give "Item 0" to "Item 2";
        ' DrawItem paints the real glyphs over them.
        For i As Integer = 1 To FontSymbols.Count
            localSymbolStrings(i - 1) = "Item " & CStr(i - 1)
        Next
        Dim tmpFileInfo() As System.IO.FileInfo
        Dim tmpFile As String
        Dim tmpPath As String
        Dim tmpDirectoryInfo As System.IO.DirectoryInfo
        cboPointStyle.Items.Clear()
        cboPointStyle.Items.AddRange(localSymbolStrings)
        cboPointStyle.DropDownStyle = ComboBoxStyle.DropDownList
        cboPointStyle.DrawMode = DrawMode.OwnerDrawVariable
        ' Lets the drop-down show every symbol without scrolling.
        cboPointStyle.MaxDropDownItems = FontSymbols.Count
        'Fill the pointsize control with a series of size numbers
        For i As Integer = 6 To 22
            cboCharSize.Items.Add(i)
        Next i
        cboCharSize.Text = cboCharSize.Items.Item(0)
        cboPointStyle.Text = cboPointStyle.Items.Item(0)
        If GPS IsNot Nothing Then
            txtUnitId.Text = GPS.UnitID
            txtGroup.Text = GPS.GroupID
            txtDesc.Text = GPS.Description
            PictureBox1.BackColor = MapWinUtility.Colors.IntegerToColor(GPS.pColor)
            cbxCallSign.Checked = GPS.ShowCallSign
            If GPS.Type = "Attached" Then
                rbBase.Checked = True
            Else
                rbTransmit.Checked = True
            End If
            ' Maps the stored character number to a list index; if nothing matches, the first item
            ' set earlier stays selected.
            For i As Integer = 1 To FontSymbols.Count
                Dim objFontSymbol As clsFontSymbol
                objFontSymbol = FontSymbols(i)
                If GPS.CharNum = objFontSymbol.CharNumber Then
                    cboPointStyle.SelectedIndex = i - 1
                    Exit For
                End If
            Next
            cboCharSize.Text = GPS.CharSize
        Else
            txtUnitId.Text = ""
            txtDesc.Text = ""
            cboPointStyle.Text = ""
            PictureBox1.BackColor = Drawing.Color.Black
            cbxCallSign.Checked = True
            cboPointStyle.SelectedIndex = 0
        End If
        If Display = "None" Then
            rdbGPSNone.Checked = True
        ElseIf Display = "Point" Then
            rdbGPSPoint.Checked = True
        ElseIf Display = "Line" Then
            rdbGPSLine.Checked = True
        Else
            rdbGPSPoint.Checked = True
        End If
        tmpPath = System.Windows.Forms.Application.StartupPath
        tmpFile = ""
        tmpDirectoryInfo = New System.IO.DirectoryInfo(tmpPath & "\GIS\Parsing")
        tmpFileInfo = tmpDirectoryInfo.GetFiles("*.xml")
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox1.BackColor = ColorDialog1.Color
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        OkSelected = False
        ' Cancel clears OkSelected so the caller discards any edits.
        Me.Close()
    End Sub

    'when combo box draws an item, this is used...
    Private Sub cboPointStyle_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPointStyle.DrawItem
        Dim currFontSymbol As New clsFontSymbol
        ' Any exception while drawing leaves that item unpainted instead of propagating out of the
        ' paint event.
        Try
            Dim currText As String
            ' An index of -1 means there is no item to draw.
            If e.Index = -1 Then Exit Sub
            ' Adds 1 because FontSymbols starts at 1 while e.Index starts at 0.
            currFontSymbol = FontSymbols(e.Index + 1)
            Using myFont As New Font(currFontSymbol.FontName, 10)
                ' Chr turns the stored character number into the glyph shown in that symbol font.
                currText = Chr(currFontSymbol.CharNumber)
                e.Graphics.DrawString(currText, myFont, Brushes.Black, e.Bounds.Left, e.Bounds.Top)
            End Using
        Catch
        End Try
    End Sub
End Class
