Imports MapWinGIS

Public Class MapTests
    <Fact>
    Public Sub OpenShapefileCreatesTheLayoutThenOpensWithoutOverwriting()
        Dim dir As String = TestSupport.NewFolder()
        ' Each name gets its own field layout when the file is new: 11 fields for calls, 17 for
        ' areas and 15 for trails.
        Assert.Equal(11, Module1.OpenShapefile(dir, "Calls_PNT").NumFields)
        Assert.Equal(17, Module1.OpenShapefile(dir, "Areas_PLY").NumFields)
        Dim sf As MapWinGIS.Shapefile = Module1.OpenShapefile(dir, "Trails_LN")
        Assert.Equal(15, sf.NumFields)
        Assert.Equal("AscElev", sf.Field(14).Name)
        AddLine(sf, "A", 0, 0, 10, 10)
        Assert.True(sf.StopEditingShapes())
        ' Opening an existing file must read it back, not make it anew: the shape saved above and
        ' its text are still there, and field 14 keeps its double type.
        Dim again As MapWinGIS.Shapefile = Module1.OpenShapefile(dir, "Trails_LN")
        Assert.Equal(1, again.NumShapes)
        Assert.Equal("A", again.CellValue(0, 0))
        Assert.Equal(FieldType.DOUBLE_FIELD, again.Field(14).Type)
    End Sub

    <Fact>
    Public Sub ShapefileEditRules()
        Dim dir As String = TestSupport.NewFolder()
        Dim sf As New MapWinGIS.Shapefile
        Assert.True(sf.CreateNew(dir & "\rules.shp", ShpfileType.SHP_POLYLINE))
        Assert.True(sf.EditInsertField(New MapWinGIS.Field With {.Name = "Name"}, 0))
        AddLine(sf, "kept", 0, 0, 1, 1)
        ' The file has only one field, so field 5 is refused and the reason is left in
        ' LastErrorCode.
        Assert.False(sf.EditCellValue(5, 0, "x"))
        Assert.NotEqual(0, sf.LastErrorCode)
        ' Inserting at index NumFields appends the field after the last one.
        Assert.True(sf.EditInsertField(New MapWinGIS.Field With {.Name = "Extra", .Type = FieldType.INTEGER_FIELD}, sf.NumFields))
        Assert.True(sf.EditCellValue(1, 0, 7))
        ' Shapes and table are both saved, so a second Shapefile object reading the files sees the
        ' edits.
        Assert.True(sf.StopEditingShapes(True, True))
        Assert.True(sf.StopEditingTable(True))
        Dim back As New MapWinGIS.Shapefile
        Assert.True(back.Open(dir & "\rules.shp"))
        Assert.Equal("kept", back.CellValue(0, 0))
        Assert.Equal(7, CInt(back.CellValue(1, 0)))
        Assert.Equal(2, back.Shape(0).numPoints)
        ' Asking for a shape past the last one gives Nothing, not an error.
        Assert.Null(back.Shape(1))
        Assert.False(New MapWinGIS.Shapefile().Open(dir & "\missing.shp"))
        ' CreateNew must fail when the folder does not exist rather than make it.
        Assert.False(New MapWinGIS.Shapefile().CreateNew(dir & "\no\such\folder\x.shp", ShpfileType.SHP_POINT))
    End Sub

    <Fact>
    Public Sub TargetsDrawAndClearCirclesAtThePixelRadius()
        Dim map As New AxMapWinGIS.AxMap With {.Width = 100, .Height = 100}
        Dim ext As New Extents
        ' 10000 m over 100 pixels gives 100 m per pixel for the radii checked below.
        ext.SetBounds(0, 0, 0, 10000, 10000, 0)
        map.Extents = ext
        Dim target As New clsTarget With {.Map = map, .MapUnits = clsTarget.DistanceUnits.Meter, .Acquiring = True}
        target.Add(50.0, 50.0, 1.0, clsTarget.DistanceUnits.Kilometer, Color.Red, Color.Blue)
        ' 1 km / 100 m per pixel = 10 pixels.
        Assert.Equal(10, target.PixelRadius(0), 6)
        ' The click at pixel 50 becomes 50 × 100 = 5000 map metres.
        Assert.Equal(5000, target.Center(0).X, 6)
        Assert.Equal(2, map.NumDrawnCircles(1))
        ' Adding a second target is expected to clear the first target's circles, so only the
        ' newest one is drawn.
        Assert.True(target.Add(10.0, 10.0, 2.0, clsTarget.DistanceUnits.Kilometer))
        Assert.Equal(0, map.NumDrawnCircles(1))
        Assert.Equal(3, map.NumDrawnCircles(2))
        ' No unit given means miles: 1609.344 m / 100 = 16.09344 pixels.
        target.Add(10.0, 10.0, 1.0)
        Assert.Equal(16.09344, target.PixelRadius(2), 6)
        ' 1000 ft is 304.8 m, so 3.048 pixels.
        target.Add(10.0, 10.0, 1000.0, clsTarget.DistanceUnits.Foot)
        Assert.Equal(3.048, target.PixelRadius(3), 6)
        target.Clear()
        Assert.Equal(0, map.NumDrawnCircles(4))
        ' After Clear, Count reports -1, not 0.
        Assert.Equal(-1, target.Count)
        target.Acquiring = False
        ' With Acquiring off, Add must refuse the target.
        Assert.False(target.Add(1.0, 1.0, 1.0))
    End Sub

    <Fact>
    Public Sub RouteBuffersComeBackAfterTheMapIsOpenedAgain()
        TestSupport.Start()
        ' DefaultMapPath is a shared global, so it is put back in Finally for the tests that run
        ' after.
        Dim saved As String = DefaultMapPath
        Try
            Dim sf As MapWinGIS.Shapefile = TestSupport.NewRoutesFile()
            AddLine(sf, "Ridge", 0, 0, 1000, 0)
            sf.EditCellValue(3, 0, 42)
            sf.StopEditingShapes()
            pDefaultTrailsCol.Clear()
            Dim main As New frmGISMain
            Dim dlg As New frmBufferTrails With {.sf = main.DrawingSF}
            dlg.UpdateValues()
            dlg.Show()
            dlg.txtBuffer1.Text = "100"
            dlg.btnBuffer.PerformClick()
            ' The collection is emptied before a new main form is made, so the buffer width and
            ' colour checked below can only come from the saved files.
            pDefaultTrailsCol.Clear()
            main = New frmGISMain
            Dim trail As clsTrail = pDefaultTrailsCol(1)
            Assert.Equal(1, trail.numBuffer)
            Assert.Equal(100.0, trail.Buffer1Width)
            Assert.Equal(MapWinUtility.Colors.ColorToInteger(dlg.PictureBox1.BackColor), trail.Buffer1Color)
            dlg = New frmBufferTrails With {.sf = main.DrawingSF}
            dlg.UpdateValues()
            dlg.Show()
            ' Route 1 already has a first buffer, so that box is locked and only the second can be
            ' added.
            Assert.False(dlg.txtBuffer1.Enabled)
            dlg.txtBuffer2.Text = "200"
            dlg.btnBuffer.PerformClick()
            Assert.Equal("Buffer2", main.DrawingSF.CellValue(1, 1))
            dlg.Close()
        Finally
            pDefaultTrailsCol.Clear()
            DefaultMapPath = saved
        End Try
    End Sub

    <Fact>
    Public Sub HandMadeRoutesFileShowsAsRoutesAndLayers()
        TestSupport.Start()
        Dim saved As String = DefaultMapPath
        Try
            Dim sf As MapWinGIS.Shapefile = TestSupport.NewRoutesFile()
            AddLine(sf, "North trail", 0, 0, 100, 100)
            AddLine(sf, "Creek trail", 0, 100, 100, 0)
            sf.StopEditingShapes()
            pDefaultTrailsCol.Clear()
            pDefaultAreasCol.Clear()
            ' An auto-save frequency of 0 is expected to leave the timer at 600000 ms, ten
            ' minutes.
            AppOptions.pAutoSaveFreq = 0
            Dim main As New frmGISMain
            Assert.Equal(600000, main.tmrAutoSave.Interval)
            Assert.Equal(main.DrawingLayer, main.Legend.SelectedLayer)
            Assert.Equal(2, GetAllTrails().Count)
            ' GetAllTrails is 1-based, so item 2 is the second line added.
            Assert.Equal("Creek trail", CType(GetAllTrails()(2), clsTrail).TrailName)
            main.Legend.SelectedIndex = 1
            Assert.Equal(main.RoutesLayer, main.Legend.SelectedLayer)
            Assert.Equal("Routes_LN", main.MapMain.LayerName(main.Legend.SelectedLayer))
            Assert.Same(main.RoutesSF, main.MapMain.GetObject(main.Legend.SelectedLayer))
            Assert.Equal(28, main.DrawingSF.NumFields)
            main.BackupMap()
            ' BackupMap copies the layers into a folder named after the map path with "_Backup"
            ' added.
            Assert.True(IO.File.Exists(DefaultMapPath & "_Backup/Routes_LN.shp"))
            ' A layer added with File > Add Layer, with a date the map stand-in would write as text: auto-save leaves it alone.
            Dim extra As String = TestSupport.NewFolder() & "/extra.shp"
            ' NetTopologySuite writes this file, so its .dbf holds a real date field; comparing
            ' the bytes before and after SaveMap proves the save did not rewrite it.
            Using w = NetTopologySuite.IO.Esri.Shapefile.OpenWrite(extra, New NetTopologySuite.IO.Esri.Shapefiles.Writers.ShapefileWriterOptions(NetTopologySuite.IO.Esri.ShapeType.Point, New NetTopologySuite.IO.Esri.Dbf.Fields.DbfDateField("When")))
                w.Geometry = New NetTopologySuite.Geometries.Point(5, 5)
                w.Fields(0).Value = New Date(2020, 5, 17)
                w.Write()
            End Using
            Dim before() As Byte = IO.File.ReadAllBytes(IO.Path.ChangeExtension(extra, ".dbf"))
            Dim extraSF As New MapWinGIS.Shapefile
            extraSF.Open(extra)
            main.AddMapLayer(extraSF)
            main.SaveMap()
            Assert.Equal(before, IO.File.ReadAllBytes(IO.Path.ChangeExtension(extra, ".dbf")))
            ' The save must have finished and cleared SaveRunning by the time SaveMap returns.
            Assert.False(SaveRunning)
        Finally
            pDefaultTrailsCol.Clear()
            DefaultMapPath = saved
        End Try
    End Sub
End Class
