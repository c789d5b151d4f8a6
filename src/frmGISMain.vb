Imports MapWinGIS

''' <summary>
''' The main window: the map and its legend, the menu that opens each screen, the toolbar's
''' beacon and forwarding switches, and the auto-save and auto-backup timers.
''' </summary>
Public Class frmGISMain

    ''' <summary>
    ''' Project.MapUnits is read through frmMain by clsUtilities.Meters2DD to convert metres into
    ''' map units.
    ''' </summary>
    Public Project As New MapProject
    Public RoutesSF As MapWinGIS.Shapefile
    Public AreasSF As MapWinGIS.Shapefile
    ''' <summary>The drawing layer the screens write polygons into by column index.</summary>
    Public DrawingSF As MapWinGIS.Shapefile
    ''' <summary>
    ''' Each handle is -1 until OpenDefaultMap adds the layer through AddMapLayer.
    ''' </summary>
    Public RoutesLayer As Integer = -1
    Public AreasLayer As Integer = -1
    Public DrawingLayer As Integer = -1
    ''' <summary>
    ''' These hold the drawing lists UpdateMapStyle rebuilds on each redraw; -1 means none has been
    ''' made yet, so there is nothing to clear the first time.
    ''' </summary>
    Private m_BeaconDrawing As Integer = -1
    Private m_TextDrawing As Integer = -1
    ''' <summary>
    ''' Set by Enter Text; the next MouseDown on the map consumes it.
    ''' </summary>
    Private m_EnterText As Boolean

    Public Sub New()
        InitializeComponent()
        ' Timer.Interval rejects values below 1, so a frequency below 1 falls back to 600000 ms
        ' (ten minutes); otherwise the option is used directly as milliseconds.
        tmrAutoSave.Interval = If(AppOptions.pAutoSaveFreq < 1, 600000, CInt(AppOptions.pAutoSaveFreq))
        tmrAutoSave.Enabled = AppOptions.pAutoSave
        tmrAutoBackup.Interval = If(AppOptions.pAutoBackupFreq < 1, 600000, CInt(AppOptions.pAutoBackupFreq))
        tmrAutoBackup.Enabled = AppOptions.pAutoBackup
        ' This runs after InitializeComponent because it adds layers to MapMain and Legend.
        OpenDefaultMap()
    End Sub

    ''' <summary>
    ''' Opens (or creates) the default map's routes, areas and drawing layers in DefaultMapPath and
    ''' fills the default route and area collections from their records.
    ''' </summary>
    Public Sub OpenDefaultMap()
        If Dir(DefaultMapPath, FileAttribute.Directory) = "" Then MkDir(DefaultMapPath)
        ' Both layers are taken out of edit mode; SaveMap starts editing only to write them back.
        RoutesSF = OpenShapefile(DefaultMapPath, "Routes_LN")
        RoutesSF.StopEditingShapes()
        AreasSF = OpenShapefile(DefaultMapPath, "Areas_PLY")
        AreasSF.StopEditingShapes()
        DrawingSF = New MapWinGIS.Shapefile
        ' When Drawing.shp cannot be opened, a new polygon file is created with 28 columns,
        ' numbered 0 to 27.
        If Not DrawingSF.Open(DefaultMapPath & "\Drawing.shp") Then
            DrawingSF.CreateNew(DefaultMapPath & "\Drawing.shp", ShpfileType.SHP_POLYGON)
            For i As Integer = 0 To 27
                Dim fld As New MapWinGIS.Field
                ' Named columns come from the list's position plus 2, and any other column falls
                ' to choice 1. For example, i = 17 is at position 3 and becomes choice 5, "Color";
                ' i = 5 is not in the list, so position -1 becomes choice 1, "Field5".
                fld.Name = Choose(Array.IndexOf(New Integer() {0, 1, 2, 17, 27}, i) + 2, "Field" & i, "ID", "ObjectType", "ObjectID", "Color", "Width")
                ' Columns 0 and 2 (ID and ObjectID) are integers, and every other column is text
                ' of width 20.
                fld.Type = If(i = 0 Or i = 2, FieldType.INTEGER_FIELD, FieldType.STRING_FIELD)
                fld.Width = 20
                DrawingSF.EditInsertField(fld, i)
            Next
            DrawingSF.StopEditingShapes()
        End If

        ' IdRec is the record index, which UpdateMapStyle later uses as the shape index in
        ' RoutesLayer. Values are read by column name, so a missing column yields empty text.
        For i As Integer = 0 To RoutesSF.NumShapes - 1
            Dim pTrail As New clsTrail
            pTrail.TrailLine = RoutesSF.Shape(i)
            pTrail.IdRec = i
            pTrail.TrailName = Cell(RoutesSF, "Name", i)
            pTrail.TrailId = ToInteger(Cell(RoutesSF, "ID", i))
            pTrail.Desc = Cell(RoutesSF, "Desc", i)
            pTrail.Overlay = Cell(RoutesSF, "Overlay", i)
            pTrail.TrailColor = ToInteger(Cell(RoutesSF, "Color", i))
            pTrail.LineWidth = ToInteger(Cell(RoutesSF, "LineWidth", i))
            pTrail.StartElevation = ToDouble(Cell(RoutesSF, "StartElev", i), 0)
            pTrail.EndElevation = ToDouble(Cell(RoutesSF, "EndElev", i), 0)
            pTrail.DescElevation = ToDouble(Cell(RoutesSF, "DescElev", i), 0)
            pTrail.AscElevation = ToDouble(Cell(RoutesSF, "AscElev", i), 0)
            pDefaultTrailsCol.Add(pTrail)
        Next
        ' Buffer Route's polygons: drawing rows Buffer1 to Buffer10 (column 1) of the route whose ID
        ' is in column 2, colour "R|G|B" in column 17. The width follows from the polygon's area A
        ' and the route's length L, A = 2wL + pi*w^2.
        For i As Integer = 0 To DrawingSF.NumShapes - 1
            ' An empty cell comes back as Nothing and is replaced with "" so that the Like test
            ' works.
            Dim kind As String = CStr(If(DrawingSF.CellValue(1, i), ""))
            If Not kind Like "Buffer*" Then Continue For
            ' Column 2 holds the route's TrailId, not its record index.
            Dim routeId As Integer = ToInteger(CStr(DrawingSF.CellValue(2, i)))
            For Each pTrail As clsTrail In pDefaultTrailsCol
                If pTrail.TrailId <> routeId Then Continue For
                Dim L As Double = 0
                ' L is the route's length in map units, summed over its straight segments; a route
                ' with a single point gives 0.
                For j As Integer = 1 To pTrail.TrailLine.numPoints - 1
                    L += Math.Sqrt((pTrail.TrailLine.Point(j).X - pTrail.TrailLine.Point(j - 1).X) ^ 2 + (pTrail.TrailLine.Point(j).Y - pTrail.TrailLine.Point(j - 1).Y) ^ 2)
                Next
                ' The colour text is split into its parts; for example, "255|0|0" gives rgb(0) =
                ' "255".
                Dim rgb() As String = Split(CStr(DrawingSF.CellValue(17, i)), "|")
                ' The property is chosen by the kind's name. For example, "Buffer3" receives the
                ' polygon, "Buffer3Width" the width and "Buffer3Color" the colour, so clsTrail
                ' needs a property for each such name.
                CallByName(pTrail, kind, CallType.Let, DrawingSF.Shape(i))
                ' Solving pi*w^2 + 2Lw - A = 0 gives w = (sqrt(L^2 + pi*A) - L)/pi. For example, L
                ' = 100 and w = 10 give A ≈ 2314.16, then sqrt(17270.2) ≈ 131.42 and w = 31.42/pi
                ' = 10. When the metric option is off, the width is divided by 0.3048, so 10
                ' becomes 33 after rounding.
                CallByName(pTrail, kind & "Width", CallType.Let, Math.Round((Math.Sqrt(L * L + Math.PI * DrawingSF.Shape(i).Area) - L) / Math.PI / If(AppOptions.UseMetric, 1, 0.3048)))
                CallByName(pTrail, kind & "Color", CallType.Let, MapWinUtility.Colors.ColorToInteger(Color.FromArgb(ToInteger(rgb(0)), ToInteger(rgb(1)), ToInteger(rgb(2)))))
                ' Mid(kind, 7) is the number after "Buffer"; for example, "Buffer3" gives 3.
                ' numBuffer keeps the highest number found.
                pTrail.numBuffer = Math.Max(pTrail.numBuffer, ToInteger(Mid(kind, 7)))
                pTrail.BufferVisible = True
            Next
        Next
        For i As Integer = 0 To AreasSF.NumShapes - 1
            Dim pArea As New clsArea
            pArea.AreaPolygon = AreasSF.Shape(i)
            ' As with routes, IdRec is the shape index that UpdateMapStyle uses in AreasLayer.
            pArea.IdRec = i
            pArea.Areaname = Cell(AreasSF, "Name", i)
            pArea.AreaID = ToInteger(Cell(AreasSF, "ID", i))
            pArea.Desc = Cell(AreasSF, "Desc", i)
            pArea.Overlay = Cell(AreasSF, "Overlay", i)
            pArea.AreaColor = ToInteger(Cell(AreasSF, "Color", i))
            pArea.POD = ToDouble(Cell(AreasSF, "POD", i), 0)
            pArea.PDEN = ToDouble(Cell(AreasSF, "PDEN", i), 0)
            pArea.POS = ToDouble(Cell(AreasSF, "POS", i), 0)
            pDefaultAreasCol.Add(pArea)
        Next

        ' The handles are kept for the ShapeVisible calls in UpdateMapStyle.
        AreasLayer = AddMapLayer(AreasSF)
        RoutesLayer = AddMapLayer(RoutesSF)
        DrawingLayer = AddMapLayer(DrawingSF)
    End Sub

    ''' <summary>The value of the named column of a record as text; empty when the column is missing.</summary>
    Private Shared Function Cell(ByVal sf As MapWinGIS.Shapefile, ByVal FieldName As String, ByVal ShapeIndex As Integer) As String
        Dim idx As Integer = Globals.getShapefileFieldByName(sf, FieldName)
        ' A missing column and an empty cell both give "".
        If idx = -1 Then Return ""
        Return CStr(If(sf.CellValue(idx, ShapeIndex), ""))
    End Function

    Public Function AddMapLayer(ByVal sf As MapWinGIS.Shapefile) As Integer
        ' The layer is added as visible; its legend entry takes the map's layer name, and
        ' MapLegend.AddLayer selects the new entry.
        Dim handle As Integer = MapMain.AddLayer(sf, True)
        Legend.AddLayer(handle, MapMain.LayerName(handle))
        Return handle
    End Function

    ''' <summary>
    ''' Redraws the map from the program's state: route and area visibility, the labels of the
    ''' layers in pLayerLabelCol, and the beacons.
    ''' </summary>
    Public Sub UpdateMapStyle()
        ' Until the Data Display dialog has been opened, routes and areas are shown.
        Dim showRoutes As Boolean = DataDisplayDlg Is Nothing OrElse DataDisplayDlg.ShowRoutes
        Dim showAreas As Boolean = DataDisplayDlg Is Nothing OrElse DataDisplayDlg.ShowAreas
        For Each pTrail As clsTrail In GetAllTrails()
            ' A route is shown only when both its own flag and the global routes switch are on.
            MapMain.ShapeVisible(RoutesLayer, pTrail.IdRec) = pTrail.Visible And showRoutes
            ' The route's buffers: drawing-layer rows of type Buffer1 to Buffer10 whose object ID is the route's.
            For i As Integer = 0 To DrawingSF.NumShapes - 1
                ' Every drawing row is scanned for each route. CStr of an empty cell gives "",
                ' which fails the Like test.
                If CStr(DrawingSF.CellValue(1, i)) Like "Buffer*" AndAlso ToInteger(CStr(DrawingSF.CellValue(2, i))) = pTrail.TrailId Then
                    MapMain.ShapeVisible(DrawingLayer, i) = pTrail.Visible And pTrail.BufferVisible And showRoutes
                End If
            Next
        Next
        For Each pArea As clsArea In GetAllAreas()
            MapMain.ShapeVisible(AreasLayer, pArea.IdRec) = pArea.Visible And showAreas
        Next

        For Each entry As MapLegend.LegendEntry In Legend.Items
            ' The labels of every legend layer are cleared and rebuilt. Settings match layers by
            ' name, and only settings in the "Show" state apply.
            MapMain.ClearLabels(entry.Handle)
            For Each pLabel As clsLayerLabel In pLayerLabelCol
                If pLabel.Name <> MapMain.LayerName(entry.Handle) OrElse pLabel.State <> "Show" Then Continue For
                Dim sf As MapWinGIS.Shapefile = MapMain.GetObject(entry.Handle)
                MapMain.LayerFont(entry.Handle, pLabel.FontFamily, pLabel.Size)
                ' Any Justification other than "Right" or "Center" gives left alignment.
                Dim just As AxMapWinGIS.tkHJustification = AxMapWinGIS.tkHJustification.hjLeft
                If pLabel.Justification = "Right" Then just = AxMapWinGIS.tkHJustification.hjRight
                If pLabel.Justification = "Center" Then just = AxMapWinGIS.tkHJustification.hjCenter
                For i As Integer = 0 To sf.NumShapes - 1
                    ' Hidden shapes get no label.
                    If Not MapMain.ShapeVisible(entry.Handle, i) Then Continue For
                    Dim ext As MapWinGIS.Extents = sf.Shape(i).Extents
                    ' Position names are row (u, c, l) then column (l, m, r) of the shape's extents.
                    Dim x As Double = Choose(InStr("lmr", Mid(pLabel.Position, 2, 1)), ext.xMin, (ext.xMin + ext.xMax) / 2, ext.xMax)
                    ' For example, Position "ur" takes InStr 1 in "ucl", which gives yMax, and 3
                    ' in "lmr", which gives xMax: the upper right corner. A letter not in the
                    ' string makes InStr 0, Choose returns Nothing, and the coordinate becomes 0.
                    Dim y As Double = Choose(InStr("ucl", Mid(pLabel.Position, 1, 1)), ext.yMax, (ext.yMin + ext.yMax) / 2, ext.yMin)
                    ' The mask keeps the colour in the range 0 to 16777215, so CUInt gets no
                    ' negative value.
                    MapMain.AddLabel(entry.Handle, CStr(If(sf.CellValue(pLabel.LabelField, i), "")), CUInt(pLabel.Color And &HFFFFFF), x, y, just)
                Next
            Next
        Next

        ' Beacons: the captured positions of the visible beacons, in their colours, with their call signs.
        If m_BeaconDrawing <> -1 Then MapMain.ClearDrawing(m_BeaconDrawing)
        ' The old list is cleared so repeated redraws do not stack circles. A spatially referenced
        ' list keeps the circles at their map coordinates when the view moves.
        m_BeaconDrawing = MapMain.NewDrawing(tkDrawReferenceList.dlSpatiallyReferencedList)
        For Each pSpot As clsSpot In pSpotBeaconsCol
            If Not pSpot.Visible Then Continue For
            For Each pCaptured As clsCapturedSpot In pCapturedSpotCol
                ' Captured positions are matched to beacons by call sign, and each match is drawn.
                If pCaptured.SpotName <> pSpot.ICCallSign Then Continue For
                ' The circle's size is never below 4.
                MapMain.DrawCircle(pCaptured.MapPnt.X, pCaptured.MapPnt.Y, Math.Max(pSpot.SpotCharSize, 4), CUInt(pSpot.pColor And &HFFFFFF), True)
                ' These labels go on the drawing layer, whose labels the loop above has just
                ' cleared, so call signs are rebuilt rather than added again.
                If pSpot.ShowCallSign Then MapMain.AddLabel(DrawingLayer, pSpot.ICCallSign, CUInt(pSpot.pColor And &HFFFFFF), pCaptured.MapPnt.X, pCaptured.MapPnt.Y, AxMapWinGIS.tkHJustification.hjLeft)
            Next
        Next
        ' The texts placed with Enter Text.
        If m_TextDrawing <> -1 Then MapMain.ClearDrawing(m_TextDrawing)
        m_TextDrawing = MapMain.NewDrawing(tkDrawReferenceList.dlSpatiallyReferencedList)
        For Each pText As clsText In pTextCol
            MapMain.DrawText(pText.x, pText.y, pText.Text, pText.Font, pText.size, CUInt(pText.Color And &HFFFFFF))
        Next
        ' The map is refreshed once, after every change.
        MapMain.Refresh()
    End Sub

    ''' <summary>Writes the program's own layers (routes, areas, drawing) and the configuration to disk.</summary>
    Public Sub SaveMap()
        ' The flag is reset in Finally, so it goes back to False even when saving throws.
        SaveRunning = True
        Try
            For Each sf As MapWinGIS.Shapefile In {RoutesSF, AreasSF, DrawingSF}
                ' Opening an edit session and closing it with changes applied writes each layer's
                ' shapes and table back to disk.
                sf.StartEditingShapes(True)
                sf.StopEditingShapes(True, True)
            Next
            Dim config As New XmlProjectFile
            config.SaveConfig()
        Finally
            SaveRunning = False
        End Try
    End Sub

    ''' <summary>Copies the default map's folder to a backup folder beside it.</summary>
    Public Sub BackupMap()
        BackupRunning = True
        Try
            ' The backup folder is the map folder's name with "_Backup" appended; overwrite True
            ' replaces files left by an earlier backup.
            My.Computer.FileSystem.CopyDirectory(DefaultMapPath, DefaultMapPath & "_Backup", True)
        Finally
            BackupRunning = False
        End Try
    End Sub

    ' Mono raises a timer's Tick outside Application.ThreadException; its errors are handed on there.
    Private Sub tmrAuto_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAutoSave.Tick, tmrAutoBackup.Tick
        Try
            ' One handler serves both timers, told apart by sender; a failure leaves the timer
            ' running, so the next tick tries again.
            If sender Is tmrAutoSave Then SaveMap() Else BackupMap()
        Catch ex As Exception
            Application.OnThreadException(ex)
        End Try
    End Sub

    ''' <summary>The forwarding lists can be edited (Options, Message Center) while either forwarding switch is on.</summary>
    Private Sub tbbForwarding_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbbForwardEmail.CheckedChanged, tbbSpotForwarding.CheckedChanged
        ForwardingEnabled = tbbForwardEmail.Checked Or tbbSpotForwarding.Checked
    End Sub

    Private Sub mnuAddLayer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddLayer.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Shapefiles (*.shp)|*.shp"
            ' The folder of the last layer added is offered first.
            If AppOptions.AddLayerPath <> "" Then dlg.InitialDirectory = AppOptions.AddLayerPath
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim sf As New MapWinGIS.Shapefile
            If Not sf.Open(dlg.FileName) Then
                MsgBox("Could not open " & dlg.FileName & ": " & sf.ErrorMsg(sf.LastErrorCode), MsgBoxStyle.OkOnly, "GIS Module")
                Exit Sub
            End If
            AddMapLayer(sf)
            ' The folder is remembered only after the layer has opened.
            AppOptions.AddLayerPath = IO.Path.GetDirectoryName(dlg.FileName)
        End Using
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptions.Click
        Dim dlg As New frmOptions
        dlg.ShowDialog()
        ' The map is redrawn only when the options were accepted.
        If dlg.OkPressed Then UpdateMapStyle()
    End Sub

    Private Sub mnuDataDisplay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDataDisplay.Click
        ' The dialog is created once and reused, so its ShowRoutes and ShowAreas switches, which
        ' UpdateMapStyle reads, last between openings; its route and area lists are set again each
        ' time so it sees the current ones.
        If DataDisplayDlg Is Nothing Then DataDisplayDlg = New frmDataCon
        DataDisplayDlg.MainMap = MapMain
        DataDisplayDlg.CallCol = pCallAssCol
        DataDisplayDlg.Trails = GetAllTrails()
        DataDisplayDlg.Areas = GetAllAreas()
        DataDisplayDlg.Setup()
        DataDisplayDlg.ShowDialog()
        ' The map is redrawn however the dialog closed.
        UpdateMapStyle()
    End Sub

    Private Sub mnuBufferRoute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBufferRoute.Click
        Dim dlg As New frmBufferTrails
        ' The dialog works on DrawingSF directly; UpdateMapStyle then shows the buffer rows it
        ' holds.
        dlg.sf = DrawingSF
        dlg.SetMap(MapMain)
        dlg.UpdateValues()
        dlg.ShowDialog()
        If dlg.okclicked Then UpdateMapStyle()
    End Sub

    Private Sub mnuLabelLayer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLabelLayer.Click
        Dim dlg As New frmLabelEdit
        dlg.ShowDialog()
        If dlg.okclicked Then UpdateMapStyle()
    End Sub

    Private Sub mnuBeaconSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBeaconSetup.Click
        Dim dlg As New frmSpotSetup
        dlg.ShowDialog()
        KeepConfig()
    End Sub

    Private Sub mnuGpsUnits_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGpsUnits.Click
        Dim dlg As New frmGPSControl
        dlg.ShowDialog()
        KeepConfig()
    End Sub

    ''' <summary>Saves the configuration after a screen whose removals and edits do not save it themselves, and redraws.</summary>
    Private Sub KeepConfig()
        Dim config As New XmlProjectFile
        config.SaveConfig()
        UpdateMapStyle()
    End Sub

    Private Sub mnuUnitHealth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUnitHealth.Click
        Dim dlg As New frmUnitHealth
        dlg.ShowDialog()
    End Sub

    Private Sub mnuEnterText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEnterText.Click
        m_EnterText = True
        lblStatus.Text = "Click the map where the text goes"
    End Sub

    ''' <summary>After Enter Text, a click on the map asks for the text and places it there.</summary>
    Private Sub MapMain_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MapMain.MouseDown
        If Not m_EnterText Then Exit Sub
        ' The flag is cleared before the dialog, so one click places at most one text, even when
        ' the dialog is cancelled.
        m_EnterText = False
        lblStatus.Text = ""
        Dim dlg As New frmTrailName
        dlg.ShowDialog()
        If Not dlg.OkClicked Then Exit Sub
        Dim pText As New clsText With {.Text = dlg.txtMapText.Text, .Font = dlg.cboFontList.Text, .size = CInt(dlg.cboFontSizes.Text), .Color = dlg.FontColor}
        ' PixelToProj writes the map coordinates of the clicked pixel into pText.x and pText.y.
        MapMain.PixelToProj(e.X, e.Y, pText.x, pText.y)
        pTextCol.Add(pText)
        UpdateMapStyle()
    End Sub

    Private Sub mnuKmlAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuKmlAction.Click
        Dim dlg As New frmKmlAction
        dlg.ShowDialog()
        lblStatus.Text = "KML: " & If(dlg.GeClicked, "Google Earth", If(dlg.EmailClicked, "e-mail", If(dlg.FolderClicked, "folder", "cancelled")))
    End Sub

    Private Sub mnuWait_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWait.Click
        ' The wait box is shown without blocking; a 30-second timer disposes itself and then
        ' closes the box.
        Dim dlg As New frmSynchronousWait(30000)
        dlg.lblCurrentTask.Text = "Current Task: none"
        dlg.Show()
        Dim t As New Timer With {.Interval = 30000, .Enabled = True}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               dlg.Close()
                           End Sub
    End Sub

    Private Sub mnuWmsUrl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWmsUrl.Click
        Dim dlg As New frmTrapWMSURL
        dlg.ShowDialog()
        ' The status shows the text box's contents however the dialog was closed.
        lblStatus.Text = "WMS URL: " & dlg.txtUrl.Text
    End Sub

    Private Sub mnuRegistration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegistration.Click
        Dim dlg As New frmLicense
        dlg.ShowDialog()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
        Dim dlg As New AboutBox1
        dlg.ShowDialog()
    End Sub

    Private Sub mnuImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImage.Click
        Dim dlg As New frmImageTest
        dlg.ShowDialog()
    End Sub
End Class

''' <summary>The map's project settings: its units and its projection (proj4).</summary>
Public Class MapProject
    ''' <summary>
    ''' Meters2DD converts distances using this unit text.
    ''' </summary>
    Public MapUnits As String = "Meters"
    Public ProjectProjection As String = "+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs "
End Class

''' <summary>The map's legend: a list of its layers; SelectedLayer is the handle of the chosen one.</summary>
Public Class MapLegend
    Inherits ListBox

    Public Class LegendEntry
        Public Handle As Integer
        Public Name As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Sub AddLayer(ByVal Handle As Integer, ByVal Name As String)
        ' Items.Add returns the new entry's index, which selects it.
        SelectedIndex = Items.Add(New LegendEntry With {.Handle = Handle, .Name = Name})
    End Sub

    ''' <summary>The handle of the selected layer, or -1 when none is selected.</summary>
    Public ReadOnly Property SelectedLayer As Integer
        Get
            Dim entry = TryCast(SelectedItem, LegendEntry)
            ' With nothing selected, SelectedItem is Nothing and the result is -1.
            Return If(entry Is Nothing, -1, entry.Handle)
        End Get
    End Property
End Class
