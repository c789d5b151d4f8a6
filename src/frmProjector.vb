''' <summary>
''' The form has two modes, picked by ShowParams before it is shown. In one it lists the parameters
''' of the system in CoordSys. In the other the user picks a projected or geographic system from
''' clsA2ProjectionList, and the chosen number is left in CoordSysNum. In picker mode, Load and the
''' radio-button handlers call ConfigureSource, which calls ConfigureType to refill the combo box.
''' cmdClose_Click turns the selected name into a number. A CoordSysNum of 0 after closing means
''' nothing was chosen or the number could not be converted.
''' </summary>
Friend Class frmProjector
	Inherits System.Windows.Forms.Form
	Private MainMap As AxMapWinGIS.AxMap
	Public ProjDatum As String
	Public CoordSysNum As Integer
	Public ShowParams As Boolean
	Public CoordSys As String
	
	Private Sub frmProjector_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Both group boxes sit at the same spot, so whichever one is visible fills the same area.
		gbFromFile.Top = gbStandard.Top
		gbFromFile.Left = gbStandard.Left
		
		' Reset on every load so no earlier value is returned when nothing is chosen.
		CoordSysNum = 0
		
		If ShowParams Then
			Me.lvwParameters.Visible = True
			Me.lvwParameters.Top = 0
			Me.lvwParameters.Left = 0
			' At 96 DPI these come to 6735 / 1440 * 96 = 449 by 3375 / 1440 * 96 = 225 pixels.
			Me.lvwParameters.Width = TwipsToPixelsX(6735)
			Me.lvwParameters.Height = TwipsToPixelsY(3375)
			rbSelectFromList.Visible = False
			rbSelectFromFile.Visible = False
			gbStandard.Visible = False
			gbFromFile.Visible = False
			WriteParams()
		Else
			Me.Text = "Select Coordinate System"
            Me.lvwParameters.Visible = False
            rbSelectFromList.Visible = True
			rbSelectFromFile.Visible = True
            ' Setting Checked raises the change event only if the value really changes. The direct
            ' ConfigureSource call below sets up the controls even when no event fires.
            rbSelectFromList.Checked = True
			rbSelectFromFile.Checked = False
			ConfigureSource()
		End If
	End Sub
	
	Private Sub ConfigureSource()
		If rbSelectFromList.Checked Then
			gbStandard.Visible = True
			gbFromFile.Visible = False
			' Checking rbProjected may run ConfigureType through its handler and then again below.
			' Each run clears the combo box first, so items are not duplicated.
			rbProjected.Checked = True
			rbGeographic.Checked = False
			ConfigureType()
		Else
			gbStandard.Visible = False
			gbFromFile.Visible = True
		End If
	End Sub
	
	Private Sub ConfigureType()
        Dim GCS(,) As String
        Dim Projections(,) As String
		Dim intcount As Short
        Dim projection As New clsA2ProjectionList

        ' Both arrays are indexed (field, entry), and row 0 holds the display name. UBound(..., 2)
        ' gives the last entry index. Both lists are fetched whatever the chosen type.
        Projections = projection.GetGridProjections()
        GCS = projection.GetGCSProjections()
        cboCoordinateSystem.Items.Clear()
        If rbProjected.Checked Then
            cboCoordinateSystem.Items.Clear()

            For intcount = 0 To UBound(Projections, 2)
                cboCoordinateSystem.Items.Add(Projections(0, intcount))
            Next intcount
        Else
            cboCoordinateSystem.Items.Clear()
            For intcount = 0 To UBound(GCS, 2)
                cboCoordinateSystem.Items.Add(GCS(0, intcount))
            Next intcount
        End If
	End Sub
	
	Private Sub rbGeographic_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbGeographic.CheckedChanged
		' The handler runs both when a button is checked and when it is unchecked. The test makes
		' a switch rebuild the list once, not twice.
		If eventSender.Checked Then
			ConfigureType()
		End If
	End Sub
	
	Private Sub rbProjected_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbProjected.CheckedChanged
		If eventSender.Checked Then
			ConfigureType()
		End If
	End Sub
	
	Private Sub rbSelectFromFile_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbSelectFromFile.CheckedChanged
		If eventSender.Checked Then
			ConfigureSource()
		End If
	End Sub
	
	Private Sub rbSelectFromList_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbSelectFromList.CheckedChanged
		If eventSender.Checked Then
			ConfigureSource()
		End If
	End Sub
	
	Private Sub btnSelectFromFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectFromFile.Click


	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		On Error GoTo ErrHandler
		
        Dim projection As New clsA2ProjectionList
		Dim CS As String
		
		
		' In parameter mode there is nothing to resolve, so the form just closes.
		If ShowParams Then
			Me.Close()
			Exit Sub
		End If
		
		If rbSelectFromList.Checked = True Then
			If Not cboCoordinateSystem.SelectedIndex = -1 Then
				' Element 1 of the returned info is the coordinate system number, the same field
				' WriteParams shows as PCS or GCS Number.
				CS = projection.GetProjInfoFromName(cboCoordinateSystem.Text)(1)
				' A local handler gives a conversion failure its own message instead of the
				' generic one. ErrHandler is restored right after.
				On Error GoTo CS_ERROR
				' CShort raises an error for text that isn't numeric or is above 32767, such as
				' "40000", and control goes to CS_ERROR.
				CoordSysNum = CShort(CS)
				On Error GoTo ErrHandler
				' A zero number counts as a failure. The form stays open so the user can choose
				' again.
				If CoordSysNum = 0 Then
					MsgBox("Could not convert coordinate system number: " & CS, MsgBoxStyle.OkOnly, "GIS Module")
					Exit Sub
				End If
			End If
		End If
        ' This line is also reached when "from file" is chosen or nothing is selected, and then
        ' CoordSysNum stays 0.
        Me.Close()
        Exit Sub

CS_ERROR:
        MsgBox("Could not convert coordinate system number: " & CS, MsgBoxStyle.OkOnly, "GIS Module")
		CoordSysNum = 0
		Exit Sub

ErrHandler:
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
		Exit Sub
		
	End Sub
	
	Public Sub WriteParams()
		Dim i As Short
		Dim projection As New clsA2ProjectionList
		Dim Itm As ComctlLib.ListItem
		Dim ColmnHdr As ComctlLib.ColumnHeader
		Dim [paramarray](,) As String
		Dim paramstring As String
		Dim valuestring As String
        Dim varprojinfo() As String

		ColmnHdr = lvwParameters.ColumnHeaders.Add()
		ColmnHdr.Width = 400
		' ProjType is read from the class itself, not from an instance. When it is empty, a fixed
		' default description is shown and CoordSys is not parsed.
		If clsA2ProjectionList.ProjType = "" Then
			Me.Text = "Projected Coordinate System"
			Itm = lvwParameters.ListItems.Add()
			Itm.Text = "Projection:"
			Itm.SubItems(1) = "Transverse Mercator"
			Itm = lvwParameters.ListItems.Add()
			Itm.Text = "Datum:"
			Itm.SubItems(1) = "D_NorthAmerican_1983"
			Itm = lvwParameters.ListItems.Add()
			Itm.Text = "Spheroid:"
			Itm.SubItems(1) = "GRS_1980"
			Itm = lvwParameters.ListItems.Add()
			Itm.Text = "Units:"
			Itm.SubItems(1) = "Meter"
		Else
            ' The indices used below are 0 name, 1 number, 2 datum, 3 spheroid, 4 units and 6
            ' projection.
            varprojinfo = projection.GetProjInfoFromProj4(CoordSys)
			If clsA2ProjectionList.ProjType = "Projected" Then
				Me.Text = "Projected Coordinate System"
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Name:"
				Itm.SubItems(1) = varprojinfo(0)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "PCS Number:"
				Itm.SubItems(1) = varprojinfo(1)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Projection:"
				Itm.SubItems(1) = varprojinfo(6)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Datum:"
				Itm.SubItems(1) = varprojinfo(2)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Spheroid:"
				Itm.SubItems(1) = varprojinfo(3)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Units:"
				Itm.SubItems(1) = varprojinfo(4)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Parameters:"
                ' Row 0 holds parameter names and row 1 their values. An entry is listed only when
                ' both are set.
                [paramarray] = projection.GetParametersFromProj4(CoordSys)
				For i = 0 To UBound([paramarray], 2)
					If (Not [paramarray](0, i) Is Nothing) And (Not [paramarray](1, i) Is Nothing) Then
						valuestring = [paramarray](1, i)
						paramstring = [paramarray](0, i)
						Itm = lvwParameters.ListItems.Add()
						Itm.Text = "    " & paramstring & ":"
						Itm.SubItems(1) = valuestring
					End If
				Next 
			Else
				' Any ProjType other than empty or "Projected" is shown as geographic, with the
				' units fixed to degrees.
				Me.Text = "Geographic Coordinate System"
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Name:"
				Itm.SubItems(1) = varprojinfo(0)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "GCS Number:"
				Itm.SubItems(1) = varprojinfo(1)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Datum:"
				Itm.SubItems(1) = varprojinfo(2)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Spheroid:"
				Itm.SubItems(1) = varprojinfo(3)
				Itm = lvwParameters.ListItems.Add()
				Itm.Text = "Units:"
				Itm.SubItems(1) = "Degrees"
			End If
		End If
	End Sub
	
	
	Public Sub SetMainMap(ByRef pMainMap As AxMapWinGIS.AxMap)
		Me.MainMap = pMainMap
	End Sub
	
	Public Function PixelsToTwips(ByVal p As PointF) As PointF
        Dim B As PointF
        Dim g As System.Drawing.Graphics
		g = Me.CreateGraphics()
		' There are 1440 twips to the inch, so at 96 DPI one pixel is 15 twips, and 10 pixels
		' become 150 twips. A Graphics object is made and disposed on each call just to read the
		' DPI.
		B.X = ((1440 / g.DpiX) * p.X)
		B.Y = ((1440 / g.DpiY) * p.Y)
		g.Dispose()
		PixelsToTwips = B
	End Function
	
	' Convert x-coordinates from pixels to twips.
	Public Function PixelsToTwipsX(ByVal x As Short) As Short
        Dim g As System.Drawing.Graphics
        Dim ret As Short
		g = Me.CreateGraphics()
        ' CShort rounds to the nearest whole number and overflows above 32767. At 96 DPI, 2184
        ' pixels gives 32760 twips, but 2185 gives 32775 and fails.
        ret = CShort((1440 / g.DpiX) * x)
		g.Dispose()
        PixelsToTwipsX = ret
	End Function
	
	' Convert y-coordinates from pixels to twips.
	Public Function PixelsToTwipsY(ByVal y As Short) As Short
        Dim g As System.Drawing.Graphics
        Dim ret As Short
		g = Me.CreateGraphics()
        ret = CShort((1440 / g.DpiY) * y)
		g.Dispose()
        PixelsToTwipsY = ret
	End Function
	
	' Convert a point from twips to pixels.
	Public Function TwipsToPixels(ByVal t As PointF) As PointF
        Dim B As PointF
        Dim g As System.Drawing.Graphics
		g = Me.CreateGraphics()
		' This is the inverse of PixelsToTwips: at 96 DPI, 1500 twips become 100 pixels.
		B.X = t.X / 1440 * g.DpiX
		B.Y = t.Y / 1440 * g.DpiY
		g.Dispose()
		TwipsToPixels = B
	End Function
	
	' Convert x-coordinates from twips to pixels.
	Public Function TwipsToPixelsX(ByVal x As Short) As Short
        Dim g As System.Drawing.Graphics
        Dim ret As Short
		g = Me.CreateGraphics()
        ' The result is rounded to a whole pixel. For 6735 twips at 96 DPI it is exactly 449.
        ret = CShort(x / 1440 * g.DpiX)
		g.Dispose()
        TwipsToPixelsX = ret
	End Function
	
	' Convert y-coordinates from twips to pixels.
	Public Function TwipsToPixelsY(ByVal y As Short) As Short
        Dim g As System.Drawing.Graphics
        Dim ret As Short
        g = Me.CreateGraphics()
        ret = CShort(y / 1440 * g.DpiY)
		g.Dispose()
		TwipsToPixelsY = ret
	End Function
End Class
