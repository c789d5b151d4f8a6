''' <summary>
''' Drives the program's forms by clicking their buttons and menus with PerformClick, and reaches
''' private handlers and fields through reflection, then checks the shared global collections,
''' settings and files those clicks change. TestSupport.Start is called first when a test uses
''' frmMain. TestSupport.Answering runs an action and returns a list of texts that the tests search
''' for message wording; an optional second action is handed each form that opens, and Click narrows
''' that to one form type. As the collections, frmMain, MapType, DefaultMapPath, the culture and the
''' proxy are shared, each test empties or restores what it changed, most often in Finally.
''' </summary>
Public Class ScreenTests
    <Fact>
    Public Sub BeaconAddIsRefusedWithoutLicence()
        TestSupport.Start()
        TrackingLicenses = 0
        Dim dlg As New frmSpotSetup
        dlg.Show()
        Dim seen As List(Of String) = TestSupport.Answering(Sub() dlg.btnAdd.PerformClick())
        Assert.Contains(seen, Function(t) t.Contains("Tracking Unit Licenses"))
        ' A refused add must leave the beacon list empty.
        Assert.Equal(0, pSpotBeaconsCol.Count)
        ' Beacons and tracking units share the licences: one of each fills two.
        TrackingLicenses = 2
        ' With two licences, one beacon and one tracking unit already use both, so the next add is
        ' refused and the count stays at 1.
        pSpotBeaconsCol.Add(New clsSpot With {.SpotID = "0-9"})
        pTrackingUnitsCol.Add(New clsTrackingUnits With {.UnitID = "T1"})
        seen = TestSupport.Answering(Sub() dlg.btnAdd.PerformClick())
        Assert.Contains(seen, Function(t) t.Contains("Tracking Unit Licenses"))
        Assert.Equal(1, pSpotBeaconsCol.Count)
        TrackingLicenses = 0
        pSpotBeaconsCol.Clear()
        pTrackingUnitsCol.Clear()
        dlg.Close()
    End Sub

    <Fact>
    Public Sub BeaconSetupListsKeptBeaconsAndGpxFile()
        TestSupport.Start()
        pSpotBeaconsCol.Clear()
        pSpotBeaconsCol.Add(New clsSpot With {.ICCallSign = "Team 1", .SpotID = "0-123", .Visible = True})
        Dim cfg As New XmlProjectFile
        ' A save, clear and load round trip, so the grid below can only show the beacon if it came
        ' back from the config file.
        cfg.SaveConfig()
        pSpotBeaconsCol.Clear()
        cfg.LoadConfig()
        Dim dlg As New frmSpotSetup
        dlg.Show()
        ' In this grid, column 1 holds the call sign and column 2 the beacon id.
        Assert.Equal("Team 1", dlg.SpotGrid.Item(1, 0).Value)
        Assert.Equal("0-123", dlg.SpotGrid.Item(2, 0).Value)
        dlg.Close()
        CType(pSpotBeaconsCol(1), clsSpot).ShowCallSign = True
        pCapturedSpotCol.Add(New clsCapturedSpot With {.SpotName = "Team 1"})
        ' With ShowCallSign on and a captured spot of the same name, the redraw must put exactly
        ' one label on the drawing layer.
        frmMain.UpdateMapStyle()
        Assert.Equal(1, frmMain.MapMain.NumLabels(frmMain.DrawingLayer))
        pCapturedSpotCol.Clear()
        pSpotBeaconsCol.Clear()
        Dim gpx As String = TestSupport.NewFolder() & "/My_Tracks/BEACON_1.gpx"
        Call New clsGPX().CreateFile(gpx)
        Assert.Contains("<gpx", IO.File.ReadAllText(gpx))
    End Sub

    <Fact>
    Public Sub GpsUnitsScreenLogsChoicesAndMakesTrackFiles()
        TestSupport.Start()
        Dim dlg As New frmGPSControl
        dlg.Show()
        ' The button acts on its own caption: "Select All" ticks every box and turns the caption
        ' to "Select None", and the next click clears them.
        dlg.btnNMEALog.Text = "Select All"
        dlg.btnNMEALog.PerformClick()
        Assert.True(dlg.chkbxLogVDOP.Checked)
        Assert.Equal("Select None", dlg.btnNMEALog.Text)
        dlg.btnNMEALog.PerformClick()
        Assert.False(dlg.chkbxLogDate.Checked)
        TrackingLicenses = 0
        Dim seen As List(Of String) = TestSupport.Answering(Sub() dlg.btnAddGps.PerformClick())
        Assert.Contains(seen, Function(t) t.Contains("Tracking Unit Licenses"))
        dlg.chkbxLogDate.Checked = True
        dlg.chkbxLogX.Checked = True
        Dim path As String = TestSupport.NewFolder() & "/track.shp"
        ' createNewTrackFile is private, so it is found and called by reflection; with Date and X
        ' ticked the new file is expected to have three fields.
        dlg.GetType().GetMethod("createNewTrackFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {path})
        Dim sf As New MapWinGIS.Shapefile
        sf.Open(path)
        Assert.Equal(3, sf.NumFields)
        dlg.chkbxLogElev.Checked = True
        ' Ticking Elev and appending adds an Elev field as the fourth field; a second append must
        ' not add it again.
        dlg.GetType().GetMethod("appendToTrackFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {path})
        sf.Open(path)
        Assert.Equal(4, sf.NumFields)
        Assert.Equal("Elev", sf.Field(3).Name)
        dlg.GetType().GetMethod("appendToTrackFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {path})
        sf.Open(path)
        Assert.Equal(4, sf.NumFields)
        Dim linePath As String = IO.Path.GetDirectoryName(path) & "/line.shp"
        ' A track line file is a polyline shapefile whose first field is MWShapeID.
        dlg.GetType().GetMethod("createNewTrackLineFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {linePath})
        sf.Open(linePath)
        Assert.Equal(MapWinGIS.ShpfileType.SHP_POLYLINE, sf.ShapefileType)
        Assert.Equal("MWShapeID", sf.Field(0).Name)
        Dim leave = dlg.GetType().GetMethod("txtTrackSensitivity_TextChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        dlg.txtTrackSensitivity.Text = "abc"
        ' Text that is not a number gives one message and empties the box.
        seen = TestSupport.Answering(Sub() leave.Invoke(dlg, {dlg, EventArgs.Empty}))
        Assert.Single(seen)
        Assert.Equal("", dlg.txtTrackSensitivity.Text)
        dlg.txtTrackSensitivity.Text = "12.6"
        ' A number is rounded to a whole one, 12.6 to 13, and stored as the tracking tolerance
        ' too.
        leave.Invoke(dlg, {dlg, EventArgs.Empty})
        Assert.Equal("13", dlg.txtTrackSensitivity.Text)
        Assert.Equal(13, AppInfo.TrackingTolerance)
        dlg.chkbxLogDate.Checked = False
        dlg.Close()
        ' Unticking Date and closing must carry the choice into g_Settings.
        Assert.False(g_Settings.LogDate)
        Dim health As New frmUnitHealth
        health.Show()
        ' With no GPS connected the health grid shows a single row saying so.
        Assert.Equal("No GPS connected", health.grdUnitHealth.Rows(0).Cells(0).Value)
        health.Close()
    End Sub

    <Fact>
    Public Sub ErrorLogShowsTheExceptionAndSendsThroughTheProxy()
        Dim log As New frmErrorLog
        ' GetUninitializedObject makes the exception without calling a constructor; Add must leave
        ' such an exception out of the log.
        log.Add(CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Threading.ThreadAbortException)), Exception))
        Assert.Equal("", log.txtLog.Text)
        log.Add(New InvalidOperationException("map broke"))
        Assert.Contains("map broke", log.txtLog.Text)
        Dim listener As New Net.HttpListener
        ' A local listener on port 18765 stands in as the proxy, so whatever address the send
        ' uses, its body is caught here.
        listener.Prefixes.Add("http://*:18765/")
        listener.Start()
        Dim body As String = Nothing
        Dim server = Threading.Tasks.Task.Run(Sub()
                                                  Dim ctx = listener.GetContext()
                                                  body = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                                                  ctx.Response.Close()
                                              End Sub)
        Dim saved = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18765/")
        Try
            TestSupport.Answering(Sub() log.btnSend.PerformClick())
            ' The wait is capped at 5 seconds, so a send that never arrives fails the asserts
            ' below instead of hanging.
            server.Wait(5000)
        Finally
            ' Proxy and listener are restored and stopped even if the send throws, so other tests
            ' are not routed through this port.
            Net.WebRequest.DefaultWebProxy = saved
            listener.Stop()
        End Try
        Assert.StartsWith("prog=OnlineDataPlugin-", body)
        ' The body is form-encoded, so the space in "map broke" arrives as "+".
        Assert.Contains("map+broke", body)
        Assert.Contains("comments=Last Server", body)
        ' A sent log is cleared from the box.
        Assert.Equal("", log.txtLog.Text)
    End Sub

    <Fact>
    Public Sub KmlTextUsesAPointWhateverTheCulture()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        ' German formatting writes decimals with a comma, so "-123,5" would show up if the KML
        ' text followed the thread's culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim kml As String = kml_circle.kml_regular_polygon(New kml_circle.coord(-123.5, 45.25), 1000, 10, 1)
            Assert.Contains("-123.", kml)
            Assert.DoesNotContain("-123,", kml)
            Assert.Contains("<Polygon>", kml_circle.kml_star(New kml_circle.coord(-123.5, 45.25), 1000, 500))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
        ' CalcZone gives 10 for -123 like GetUTMZone does, but 0 for 180 degrees where GetUTMZone
        ' gives 60.
        Assert.Equal(CByte(10), CalcZone(-123.0))
        Assert.Equal(CByte(0), CalcZone(180.0))
        Assert.False(String.IsNullOrEmpty(App.Path))
    End Sub
End Class

Public Class ScreenJobTests
    ''' <summary>
    ''' Wraps a typed action so that forms of any other type reach Answering's callback untouched.
    ''' </summary>
    Private Shared Function Click(Of T As Form)(ByVal act As Action(Of T)) As Action(Of Form)
        Return Sub(f As Form)
                   If TypeOf f Is T Then act(CType(f, T))
               End Sub
    End Function

    <Fact>
    Public Sub BeaconEditAndRemoveKeepTheConfiguration()
        TestSupport.Start()
        pSpotBeaconsCol.Clear()
        pSpotBeaconsCol.Add(New clsSpot With {.ICCallSign = "Team 1", .SpotID = "0-1", .Visible = True, .SpotChar = 110, .SpotCharSize = 10})
        ' Team 2 keeps a rule that is not the first in GIS\Parsing.
        Dim parsing As String = Application.StartupPath & "\GIS\Parsing\"
        IO.File.Copy(parsing & "SPOT.xml", parsing & "Other.xml", True)
        ' The directory listing decides which of the two files comes first; the rule taken is
        ' whichever is not listed first.
        Dim rule As String = parsing & If(New IO.DirectoryInfo(parsing).GetFiles("*.xml")(0).Name = "SPOT.xml", "Other.xml", "SPOT.xml")
        pSpotBeaconsCol.Add(New clsSpot With {.ICCallSign = "Team 2", .SpotID = "0-2", .Visible = True, .SpotChar = 110, .SpotCharSize = 10, .ParsingRule = rule})
        Dim dlg As New frmSpotSetup
        dlg.Show()
        ' No column may be sortable, so grid rows stay in the order of the collection and the row
        ' numbers used below keep naming the right beacon.
        Assert.All(dlg.SpotGrid.Columns.Cast(Of DataGridViewColumn)(), Sub(c) Assert.Equal(DataGridViewColumnSortMode.NotSortable, c.SortMode))
        dlg.SpotGrid.Rows(1).Selected = True
        ' rw is a private field the edit menu reads; setting it to 1 makes the edit act on the
        ' second row.
        dlg.GetType().GetField("rw", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(dlg, 1)
        Dim shown As String = Nothing
        TestSupport.Answering(Sub() dlg.mnuEditBeacon.PerformClick(), Click(Of frmAddSpot)(Sub(f)
                                                                                             shown = f.txtCallSign.Text
                                                                                             f.txtCallSign.Text = "Air 2"
                                                                                             f.cbxCallSign.Checked = True
                                                                                             f.btnAdd.PerformClick()
                                                                                         End Sub))
        Assert.Equal("Team 2", shown)
        Assert.Equal("Air 2", CType(pSpotBeaconsCol(2), clsSpot).ICCallSign)
        Assert.True(CType(pSpotBeaconsCol(2), clsSpot).ShowCallSign)
        ' Editing the call sign must keep the beacon's parsing rule as it was.
        Assert.Equal(rule, CType(pSpotBeaconsCol(2), clsSpot).ParsingRule)
        IO.File.Delete(parsing & "Other.xml")
        Assert.Equal("Air 2", dlg.SpotGrid.Item(1, 1).Value)
        ' An edit is written straight to config.xml in the application data folder.
        Assert.Contains("<ICCallSign>Air 2</ICCallSign>", IO.File.ReadAllText(IO.Path.Combine(XmlProjectFile.GetApplicationDataDir(), "config.xml")))
        dlg.SpotGrid.ClearSelection()
        dlg.SpotGrid.Rows(0).Selected = True
        dlg.mnuRemoveBeacon.PerformClick()
        Assert.Equal(1, pSpotBeaconsCol.Count)
        ' Removing row 0 leaves Air 2 as the only beacon, now in row 0.
        Assert.Equal("Air 2", dlg.SpotGrid.Item(1, 0).Value)
        ' The empty new row can be neither removed nor edited.
        Dim newRow As Rectangle = dlg.SpotGrid.GetCellDisplayRectangle(1, 1, False)
        GetType(DataGridView).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg.SpotGrid, {New MouseEventArgs(MouseButtons.Right, 1, newRow.X + 5, newRow.Y + 5, 0)})
        dlg.mnuRemoveBeacon.PerformClick()
        Assert.Equal(1, pSpotBeaconsCol.Count)
        Assert.Contains(TestSupport.Answering(Sub() dlg.mnuEditBeacon.PerformClick()), Function(t) t.StartsWith("GIS Module"))
        dlg.Close()
        frmMain.tbbReceiveSpot.Checked = True
        ' The dialog is already closed, so the handler is called directly; with receiving switched
        ' on, a right-click must bring a beacon message.
        Dim seen As List(Of String) = TestSupport.Answering(Sub() dlg.GetType().GetMethod("SpotGrid_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {dlg.SpotGrid, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)}))
        Assert.Contains(seen, Function(t) t.StartsWith("SPOT Beacon"))
        frmMain.tbbReceiveSpot.Checked = False
        pSpotBeaconsCol.Clear()
    End Sub

    <Fact>
    Public Sub GpsUnitEditAndRemove()
        TestSupport.Start()
        pGpsUnitsCol.Clear()
        pGpsUnitsCol.Add(New clsGpsMic With {.UnitID = "GPS-7", .GroupID = "Ground", .Type = "Attached", .CharNum = 108, .CharSize = 12, .pColor = MapWinUtility.Colors.ColorToInteger(Color.Red)})
        Dim dlg As New frmGPSControl
        dlg.Show()
        Assert.Equal("GPS-7", dlg.GpsGrid.Item(2, 0).Value)
        dlg.GpsGrid.Rows(0).Selected = True
        ' The colour dialog is cancelled: the unit keeps its colour.
        TestSupport.Answering(Sub() dlg.mnuEditBeacon.PerformClick(), Click(Of frmGpsMic)(Sub(f)
                                                                                           ' Answering cancels the colour dialog, so btnAdd
                                                                                           ' saves the new group while the colour stays red.
                                                                                           f.txtGroup.Text = "Air"
                                                                                           f.btnColor.PerformClick()
                                                                                           f.btnAdd.PerformClick()
                                                                                       End Sub))
        Assert.Equal("Air", CType(pGpsUnitsCol(1), clsGpsMic).GroupID)
        Assert.Equal(MapWinUtility.Colors.ColorToInteger(Color.Red), CType(pGpsUnitsCol(1), clsGpsMic).pColor)
        Assert.Equal("Air", dlg.GpsGrid.Item(3, 0).Value)
        ' Row 0 is still selected, so the remove acts on the only unit and empties the list.
        dlg.mnuRemoveBeacon.PerformClick()
        Assert.Equal(0, pGpsUnitsCol.Count)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub DataDisplayHidesRoutesAndKeepsTheInterval()
        TestSupport.Start()
        pDefaultTrailsCol.Clear()
        pDefaultTrailsCol.Add(New clsTrail With {.TrailName = "North", .IdRec = 0})
        pDefaultTrailsCol.Add(New clsTrail With {.TrailName = "Creek", .IdRec = 1})
        Try
            TestSupport.Answering(Sub() frmMain.mnuDataDisplay.PerformClick(), Click(Of frmDataCon)(Sub(f)
                                                                                                         ' The list is 0-based and the collection 1-based, so
                                                                                                         ' unticking item 1 hides the trail at index 2, which
                                                                                                         ' is shape 1 in the routes layer.
                                                                                                         f.lstRoutes.SetItemChecked(1, False)
                                                                                                         f.txtUpdateInterval.Text = "3"
                                                                                                         f.btnClose.PerformClick()
                                                                                                     End Sub))
            Assert.True(CType(pDefaultTrailsCol(1), clsTrail).Visible)
            Assert.False(CType(pDefaultTrailsCol(2), clsTrail).Visible)
            Assert.True(frmMain.MapMain.ShapeVisible(frmMain.RoutesLayer, 0))
            Assert.False(frmMain.MapMain.ShapeVisible(frmMain.RoutesLayer, 1))
            Assert.Equal(3.0, AppOptions.CallSignUpdateInterval)
            TestSupport.Answering(Sub() frmMain.mnuDataDisplay.PerformClick(), Sub(f) f.Close())
            ' Closing the dialog must leave the shared DataDisplayDlg undisposed.
            Assert.False(DataDisplayDlg.IsDisposed)
        Finally
            pDefaultTrailsCol.Clear()
            ' Redrawing after the clear keeps the two routes made here out of the map style for
            ' later tests.
            frmMain.UpdateMapStyle()
        End Try
    End Sub

    <Fact>
    Public Sub DataDisplayPagesCallSignsInsideTheList()
        TestSupport.Start()
        pCallAssCol.Clear()
        For i As Integer = 1 To 7
            pCallAssCol.Add(New clsCallAss With {.CallName = "Team " & i, .CallColor = Color.Black.ToArgb()})
        Next
        ' Seven call signs fill more than one page, which the clicks below depend on.
        Module1.MapType = "MISSION"
        Dim dlg As New frmDataCon With {.MainMap = frmMain.MapMain, .CallCol = pCallAssCol, .Trails = New Collection, .Areas = New Collection}
        dlg.Setup()
        dlg.Show()
        Try
            ' Paging and a click on the first row's eye redraw without an error box.
            Dim seen As List(Of String) = TestSupport.Answering(Sub()
                                                                     dlg.btnNext.PerformClick()
                                                                     dlg.GetType().GetMethod("FontDisplay_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {dlg.FontDisplay, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)})
                                                                     dlg.btnPrevious.PerformClick()
                                                                 End Sub)
            Assert.Empty(seen)
            ' Six call signs fit on a page, so after Next the first row's eye toggles the seventh
            ' call sign and hides it.
            Assert.False(CType(pCallAssCol(7), clsCallAss).Visible)
            ' The sixth call sign's name lies in the list's last sixth, drawn from twips.
            Dim shot As New Bitmap(dlg.FontDisplay.Width, dlg.FontDisplay.Height)
            Using g As Graphics = Graphics.FromImage(shot)
                g.CopyFromScreen(dlg.FontDisplay.PointToScreen(Point.Empty), Point.Empty, shot.Size)
            End Using
            ' The screen copy must have a dark pixel in the first 120 columns of rows 190 to 209,
            ' where the sixth name is drawn.
            Assert.Contains(Enumerable.Range(0, 120), Function(x) Enumerable.Range(190, 20).Any(Function(y) shot.GetPixel(x, y).GetBrightness() < 0.5))
        Finally
            ' MapType is a global; it goes back to DEFAULT whatever happened above.
            Module1.MapType = "DEFAULT"
            pCallAssCol.Clear()
            dlg.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LabelLayerShowsLabelsAndReplacesTheStoredChoice()
        TestSupport.Start()
        Dim saved As frmGISMain = frmMain, savedPath As String = DefaultMapPath
        Dim sf As MapWinGIS.Shapefile = TestSupport.NewRoutesFile()
        TestSupport.AddLine(sf, "Route 0", 0, 0, 0, 10)
        TestSupport.AddLine(sf, "Route 1", 1, 0, 1, 10)
        sf.StopEditingShapes()
        pDefaultTrailsCol.Clear()
        ' A new main form is built over the routes file made above, and the old one is put back in
        ' Finally.
        frmMain = New frmGISMain
        Try
            frmMain.Legend.SelectedIndex = 1
            pLayerLabelCol.Clear()
            ' Two rounds on the same layer: the first sets size 12 with cm, colour and font, and
            ' the second must open with those choices shown and replace them with size 14.
            For Each size In {"12", "14"}
                Dim shown As String = Nothing, ticked As Boolean
                TestSupport.Answering(Sub() frmMain.mnuLabelLayer.PerformClick(), Click(Of frmLabelEdit)(Sub(f)
                                                                                                              shown = f.cboSize.Text
                                                                                                              ticked = f.cm.Checked
                                                                                                              f.cbxField.SelectedIndex = 0
                                                                                                              ' The size list holds integers, so the text is
                                                                                                              ' converted before it is looked up.
                                                                                                              f.cboSize.SelectedIndex = f.cboSize.Items.IndexOf(CInt(size))
                                                                                                              If size = "12" Then f.cm.Checked = True : f.clr = 255 : f.fnt = "DejaVu Serif"
                                                                                                              f.btnOK.PerformClick()
                                                                                                          End Sub))
                If size = "14" Then Assert.Equal("12", shown) : Assert.True(ticked)
            Next
            ' The second choice must replace the stored one, not add a second entry.
            Assert.Equal(1, pLayerLabelCol.Count)
            Dim stored As clsLayerLabel = pLayerLabelCol(1)
            Assert.Equal("Routes_LN", stored.Name)
            Assert.Equal(14, stored.Size)
            Assert.Equal("cm", stored.Position)
            Assert.Equal(255, stored.Color)
            Assert.Equal("DejaVu Serif", stored.FontFamily)
            ' Both routes carry a name in field 0, so the layer gets two labels.
            Assert.Equal(2, frmMain.MapMain.NumLabels(frmMain.RoutesLayer))
        Finally
            pLayerLabelCol.Clear()
            pDefaultTrailsCol.Clear()
            frmMain = saved
            DefaultMapPath = savedPath
        End Try
    End Sub

    <Fact>
    Public Sub SmallScreensReturnTheirValues()
        TestSupport.Start()
        ' Calls the private mouse handler with a left click at pixel (40, 30), the spot that is
        ' turned into map units below.
        Dim clickMap As Action = Sub() frmMain.GetType().GetMethod("MapMain_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmMain, {frmMain.MapMain, New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0)})
        TestSupport.Answering(AddressOf frmMain.mnuEnterText.PerformClick)
        TestSupport.Answering(clickMap, Click(Of frmTrailName)(Sub(f)
                                                                    f.txtMapText.Text = "Command post"
                                                                    f.btnOK.PerformClick()
                                                                End Sub))
        Dim x, y As Double
        frmMain.MapMain.PixelToProj(40, 30, x, y)
        Dim placed As clsText = pTextCol(pTextCol.Count)
        Assert.Equal("Command post", placed.Text)
        ' The text is placed at the map coordinates of the clicked pixel.
        Assert.Equal(x, placed.x)
        Assert.Equal(y, placed.y)
        TestSupport.Answering(AddressOf frmMain.mnuEnterText.PerformClick)
        TestSupport.Answering(clickMap)
        ' Without an action that presses OK in the name dialog, the click must not add a second
        ' text.
        Assert.Equal(1, pTextCol.Count)
        pTextCol.Clear()
        TestSupport.Answering(Sub() frmMain.mnuKmlAction.PerformClick(), Click(Of frmKmlAction)(Sub(f) f.btnKmlEmail.PerformClick()))
        Assert.Equal("KML: e-mail", frmMain.lblStatus.Text)
        TestSupport.Answering(Sub() frmMain.mnuWmsUrl.PerformClick(), Click(Of frmTrapWMSURL)(Sub(f) f.txtUrl.Text = "http://127.0.0.1/wms"))
        Assert.Equal("WMS URL: http://127.0.0.1/wms", frmMain.lblStatus.Text)
        TestSupport.Answering(AddressOf frmMain.mnuWait.PerformClick)
        Dim wait As frmSynchronousWait = Application.OpenForms.OfType(Of frmSynchronousWait)().Last()
        ' The wait form must be shown modeless, or the test would block here.
        Assert.False(wait.Modal)
        wait.Close()
        Dim opened As New List(Of String)
        TestSupport.Answering(Sub() frmMain.mnuImage.PerformClick(), Sub(f) opened.Add(f.Name))
        ' The image menu must open one form only, frmImageTest.
        Assert.Equal({"frmImageTest"}, opened.ToArray())
    End Sub

    <Fact>
    Public Sub PointSymbolPickerSetsTheCallSignSymbol()
        TestSupport.Start()
        Dim picker As New frmPointSymbols With {.NameOfFont = "D050000L", .CharNumber = 110, .SizeOfFont = 10, .PointColor = Color.Red.ToArgb()}
        picker.Config(False)
        picker.Show()
        ' Character 110 puts the symbol list at index 1; picking index 2 sets character 117 while
        ' size and colour stay as they were.
        Assert.Equal(1, picker.cboSymbol.SelectedIndex)
        picker.cboSymbol.SelectedIndex = 2
        picker.btnOK.PerformClick()
        Assert.True(picker.OkPressed)
        Assert.Equal(CShort(117), picker.CharNumber)
        Assert.Equal(CShort(10), picker.SizeOfFont)
        Assert.Equal(Color.Red.ToArgb(), picker.PointColor)
    End Sub

    <Fact>
    Public Sub UnhandledExceptionsReachTheErrorLogAndKnownOnesAMessage()
        Dim handler As New clsUnhandledExceptionHandler
        ' An unhandled thread exception must open an error log holding just that one line.
        handler.OnThreadException(Nothing, New Threading.ThreadExceptionEventArgs(New InvalidOperationException("layer broke")))
        Dim log As frmErrorLog = Application.OpenForms.OfType(Of frmErrorLog)().Last()
        Assert.Contains("layer broke", log.txtLog.Text)
        Assert.Single(log.txtLog.Text.Trim().Split(ControlChars.Lf))
        log.Close()
        Dim known As New frmErrorLog
        ' An unresolved server name is answered with a message of its own and is not written to
        ' the log.
        Dim seen As List(Of String) = TestSupport.Answering(Sub() known.Add(New Exception("The remote name could not be resolved: 'x'")))
        Assert.Contains(seen, Function(t) t.StartsWith("Server Cannot Be Resolved"))
        Assert.Equal("", known.txtLog.Text)
        known.Show()
        ' Sending an empty log shows no message and leaves the form open.
        Assert.Empty(TestSupport.Answering(Sub() known.btnSend.PerformClick()))
        Assert.True(known.Visible)
        known.Close()
    End Sub
End Class
