Imports MapWinGIS

Public Class GeoProcTests
    Private Const Nad83Utm10 As String = "+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs "
    Private Const Nad83LonLat As String = "+proj=longlat +ellps=GRS80 +datum=NAD83 +no_defs "

    ''' <summary>
    ''' xy must hold an even count of values, read as x,y pairs; each point is inserted at index
    ''' numPoints, so the points keep the order given.
    ''' </summary>
    Private Shared Function NewShape(ByVal type As ShpfileType, ByVal ParamArray xy() As Double) As Shape
        Dim shp As New Shape With {.ShapeType = type}
        For i As Integer = 0 To xy.Length - 1 Step 2
            shp.InsertPoint(New MapWinGIS.Point With {.X = xy(i), .Y = xy(i + 1)}, shp.numPoints)
        Next
        Return shp
    End Function

    <Fact>
    Public Sub ReprojectionHelpersProjectPointsAndLines()
        ' These are shared globals, so the test sets them itself: GetProjShape and GetUTMShape are
        ' expected to go from LatDisplay's longitude/latitude to WorldDisplay's UTM metres, and
        ' GetLatLonShape to come back.
        LatDisplay = Nad83LonLat
        WorldDisplay = Nad83Utm10
        Dim pt As Shape = Module1.GetProjShape(NewShape(ShpfileType.SHP_POINT, -123, 45))
        ' Zone 10's central meridian is -180 + 6 × 10 - 3 = -123, so a point on it gets exactly
        ' the 500000 m false easting.
        Assert.Equal(500000.0, pt.Point(0).X, 2)
        Assert.Equal(4982950.4, pt.Point(0).Y, 2)
        ' The line's first vertex is the same point as above, so it must land on the same easting,
        ' and both vertices must come through.
        Dim line As Shape = Module1.GetUTMShape(NewShape(ShpfileType.SHP_POLYLINE, -123, 45, -122.9, 45.1))
        Assert.Equal(2, line.numPoints)
        Assert.Equal(500000.0, line.Point(0).X, 2)
        ' The round trip back to degrees must be exact to 1e-6 degrees, about 0.1 m.
        Dim back As Shape = Module1.GetLatLonShape(pt)
        Assert.Equal(-123.0, back.Point(0).X, 6)
        Assert.Equal(45.0, back.Point(0).Y, 6)
        ' GetLatLonShape2 takes the datum by name, and the test expects each of these three to
        ' give back the starting point to 1e-6 degrees.
        For Each datum In {"NAD83", "WGS84", "WGS72"}
            Dim ll As Shape = Module1.GetLatLonShape2(line, datum)
            Assert.Equal(-123.0, ll.Point(0).X, 6)
            Assert.Equal(45.0, ll.Point(0).Y, 6)
        Next
        ' Datum names are matched case by case: the lower-case spelling is expected to give
        ' Nothing, not a shape.
        Assert.Null(Module1.GetLatLonShape2(line, "nad83"))
    End Sub

    <Fact>
    Public Sub DatumShiftOnlyWhenBothSidesHaveOne()
        Dim x As Double = -123, y As Double = 45
        ' The target names an ellipsoid but no +datum or +towgs84, so no datum shift applies and
        ' the longitude must come back as -123 to 9 decimals, though the ellipsoids differ.
        Assert.True(MapWinGeoProc.SpatialReference.ProjectPoint(x, y, "+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs", "+proj=longlat +ellps=clrk66 +no_defs"))
        Assert.Equal(-123.0, x, 9)
        x = -123 : y = 45
        ' With +towgs84 on the target the shift applies: the longitude moves by 0.00119027
        ' degrees, about 94 m east at 45° north.
        Assert.True(MapWinGeoProc.SpatialReference.ProjectPoint(x, y, "+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs", "+proj=longlat +ellps=clrk66 +towgs84=-8,160,176,0,0,0,0 +no_defs"))
        Assert.Equal(-122.99880973, x, 6)
        Assert.Equal(45.00019489, y, 6)
        ' Lambert conformal conic in US feet and transverse Mercator, against cs2cs.
        x = -122 : y = 37.5
        Assert.True(MapWinGeoProc.SpatialReference.ProjectPoint(x, y, Nad83LonLat, "+proj=lcc +lat_1=38.43333333333333 +lat_2=37.06666666666667 +lat_0=36.5 +lon_0=-120.5 +x_0=2000000.0001016 +y_0=500000.0001016001 +ellps=GRS80 +datum=NAD83 +units=us-ft +no_defs"))
        ' Precision 2 compares to a hundredth of the unit, here hundredths of a US survey foot.
        Assert.Equal(6126548.244, x, 2)
        Assert.Equal(2008012.813, y, 2)
        x = -84 : y = 33
        Assert.True(MapWinGeoProc.SpatialReference.ProjectPoint(x, y, Nad83LonLat, "+proj=tmerc +lat_0=30 +lon_0=-84.16666666666667 +k=0.9999 +x_0=700000 +y_0=0 +ellps=GRS80 +datum=NAD83 +units=m +no_defs"))
        Assert.Equal(715573.987, x, 2)
        Assert.Equal(332613.719, y, 2)
        ' Zone is floor((lon + 180) / 6) + 1: -123 gives floor(9.5) + 1 = 10.
        Assert.Equal(10, MapWinGeoProc.SpatialReference.GetUTMZone(-123))
        Assert.Equal(1, MapWinGeoProc.SpatialReference.GetUTMZone(-180))
        ' The formula alone gives 61 at 180 degrees; the test expects the last zone, 60.
        Assert.Equal(60, MapWinGeoProc.SpatialReference.GetUTMZone(180))
    End Sub

    <Fact>
    Public Sub Nad27RowsAreShiftedToWithinTenMetresOfCs2cs()
        ' Seattle from NAD83 UTM 10 to NAD27 degrees, and Chicago from WGS 84 degrees to NAD27 UTM 16 (EPSG 26716).
        WorldDisplay = Nad83Utm10
        Dim seattle As Shape = Module1.GetLatLonShape2(NewShape(ShpfileType.SHP_POINT, 550354.404, 5273172.275), "NAD27")
        ' One degree of longitude at 47.6° is about 75000 m, and one of latitude about 111000 m,
        ' so both bounds hold each error to within 10 m.
        Assert.InRange((seattle.Point(0).X + 122.32877917) * 75000, -10, 10)
        Assert.InRange((seattle.Point(0).Y - 47.61020641) * 111000, -10, 10)
        LatDisplay = "+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs "
        ' Element 5 of what GetProjInfoFromEPSG returns is taken as the projection string.
        WorldDisplay = New clsA2ProjectionList().GetProjInfoFromEPSG(26716)(5)
        Dim chicago As Shape = Module1.GetProjShape(NewShape(ShpfileType.SHP_POINT, -87.63, 41.88))
        ' The straight-line distance from the expected easting and northing must stay under 10 m.
        Assert.InRange(Math.Sqrt((chicago.Point(0).X - 447726.798) ^ 2 + (chicago.Point(0).Y - 4636429.828) ^ 2), 0, 10)
    End Sub

    <Fact>
    Public Sub BufferRouteAddsPolygonsAroundTheRoute()
        ' Start is called before frmMain.DrawingSF is read, since the dialog draws into that
        ' shapefile.
        TestSupport.Start()
        Dim trail As New clsTrail With {.TrailName = "Ridge", .TrailId = 42, .TrailLine = NewShape(ShpfileType.SHP_POLYLINE, 0, 0, 1000, 0)}
        Dim creek As New clsTrail With {.TrailName = "Creek", .TrailId = 43, .TrailLine = NewShape(ShpfileType.SHP_POLYLINE, 0, 0, 1000, 0)}
        ' The shared collection is emptied so the dialog's route list holds just these two; as a
        ' VB Collection it is 1-based, trail at 1 and creek at 2.
        pDefaultTrailsCol.Clear()
        pDefaultTrailsCol.Add(trail)
        pDefaultTrailsCol.Add(creek)
        Dim before As Integer = frmMain.DrawingSF.NumShapes
        Dim dlg As New frmBufferTrails
        dlg.sf = frmMain.DrawingSF
        dlg.UpdateValues()
        dlg.Show()
        ' A width that is not a number must add no shapes at all.
        dlg.txtBuffer1.Text = "abc"
        dlg.btnBuffer.PerformClick()
        Assert.Equal(before, frmMain.DrawingSF.NumShapes)
        dlg.txtBuffer1.Text = "100"
        dlg.txtBuffer2.Text = "200"
        ' Both widths set, one click adds one polygon for each, hence before + 2.
        dlg.btnBuffer.PerformClick()
        Assert.True(dlg.okclicked)
        Assert.Equal(before + 2, frmMain.DrawingSF.NumShapes)
        ' Same, not Equal: the buffers must be stored on the trail object already in the
        ' collection, not on a copy.
        Dim stored As clsTrail = pDefaultTrailsCol(1)
        Assert.Same(trail, stored)
        Assert.True(stored.Buffer2.Area > stored.Buffer1.Area)
        Assert.Equal(100.0, stored.Buffer1Width)
        ' In the drawing layer, field 2 is expected to hold the trail id and field 17 the buffer
        ' colour as "R|G|B" text.
        Assert.Equal(42, CInt(frmMain.DrawingSF.CellValue(2, before)))
        Assert.Equal(dlg.PictureBox1.BackColor.R & "|" & dlg.PictureBox1.BackColor.G & "|" & dlg.PictureBox1.BackColor.B, frmMain.DrawingSF.CellValue(17, before))
        ' The next route starts with empty boxes, and with UseMetric off its width is in feet.
        dlg.Show()
        ' The combo box is 0-based, so index 1 picks the second route, Creek.
        dlg.cboRoute.SelectedIndex = 1
        Assert.Equal("", dlg.txtBuffer2.Text)
        Dim metric As Boolean = AppOptions.UseMetric
        AppOptions.UseMetric = False
        ' The global UseMetric is put back in Finally, so later tests still see its first value if
        ' the click throws.
        Try
            dlg.txtBuffer1.Text = "100"
            dlg.btnBuffer.PerformClick()
        Finally
            AppOptions.UseMetric = metric
        End Try
        ' 100 ft is 30.48 m; a 1000 m line buffered with round ends covers 2 × 30.48 × 1000 + π ×
        ' 30.48² ≈ 63879 m², with 100 m² leeway.
        Assert.InRange(creek.Buffer1.Area, 2 * 30.48 * 1000 + Math.PI * 30.48 ^ 2 - 100, 2 * 30.48 * 1000 + Math.PI * 30.48 ^ 2 + 100)
        pDefaultTrailsCol.Clear()
        dlg.Close()
    End Sub

    <Fact>
    Public Sub GridLinesAreClippedToTheArea()
        ' A fresh folder each run keeps grid.shp from holding shapes left over from an earlier
        ' run.
        Dim dir As String = TestSupport.NewFolder()
        Dim sf As New MapWinGIS.Shapefile
        sf.CreateNew(dir & "\grid.shp", ShpfileType.SHP_POLYLINE)
        ' The new shapefile gets 19 fields, F0 to F18, before any grid line is written.
        For i As Integer = 0 To 18
            sf.EditInsertField(New MapWinGIS.Field With {.Name = "F" & i}, i)
        Next
        sf.StopEditingShapes()
        Dim area As Shape = NewShape(ShpfileType.SHP_POLYGON, 0, 0, 0, 1000, 500, 1000, 500, 0, 0, 0)
        Dim geo As New clsGeometry With {.Area = New clsArea With {.AreaID = 3}}
        Dim ext As New Extents
        ' SetBounds takes xMin, yMin, zMin, xMax, yMax, zMax; these extents reach 500 past the
        ' area on each side, so every line has to be clipped.
        ext.SetBounds(-500, -500, 0, 1500, 1500, 0)
        geo.CreateGridLines(area, ext, 100, 1, "vert", 0, sf, 3, New AxMapWinGIS.AxMap)
        Assert.True(sf.NumShapes >= 4)
        For i As Integer = 0 To sf.NumShapes - 1
            Dim e As Extents = sf.Shape(i).Extents
            ' The 0.001 leeway allows for rounding where lines are cut at the area's edge.
            Assert.InRange(e.xMin, -0.001, 500.001)
            Assert.InRange(e.yMin, -0.001, 1000.001)
            Assert.InRange(e.yMax, -0.001, 1000.001)
        Next
        ' The area's grid count must match the lines written, and the temporary grid file must be
        ' gone afterwards.
        Assert.Equal(sf.NumShapes, geo.Area.GetGridCount())
        Assert.False(IO.File.Exists(dir & "\grid_temp.shp"))
        ' A rotated grid on an area taller than wide covers the whole area: lines 100 apart over
        ' 500 x 1000 make about 5000 in all.
        Dim shapesBefore As Integer = sf.NumShapes
        Dim tall As New Extents
        tall.SetBounds(0, 0, 0, 500, 1000, 0)
        geo.CreateGridLines(area, tall, 100, 1, "ud", 45, sf, 3, New AxMapWinGIS.AxMap)
        Dim total As Double = 0
        For i As Integer = shapesBefore To sf.NumShapes - 1
            For j As Integer = 1 To sf.Shape(i).numPoints - 1
                total += Math.Sqrt((sf.Shape(i).Point(j).X - sf.Shape(i).Point(j - 1).X) ^ 2 + (sf.Shape(i).Point(j).Y - sf.Shape(i).Point(j - 1).Y) ^ 2)
            Next
        Next
        ' The ±200 bound allows 4% either way for lines cut short at the area's corners.
        Assert.InRange(total, 4800, 5200)
    End Sub

    <Fact>
    Public Sub GeometryHelpersGiveRightValues()
        Dim geo As New clsGeometry
        Dim circle As Shape = geo.CreateCircle(10, 5, 5)
        ' 73 points are 72 segments 5 degrees apart, with the first point repeated to close the
        ' ring.
        Assert.Equal(73, circle.numPoints)
        ' The area is π × 10² ≈ 314.16; a 72-sided ring with its corners on that circle has
        ' 313.76, which still rounds to 314 at zero decimals.
        Assert.Equal(Math.PI * 100, circle.Area, 0)
        Dim ext As New Extents
        ext.SetBounds(0, 0, 0, 100, 100, 0)
        ' A point on the boundary counts as inside; one unit outside does not.
        Assert.True(geo.IsInside(New MapWinGIS.Point With {.X = 100, .Y = 0}, ext))
        Assert.False(geo.IsInside(New MapWinGIS.Point With {.X = 101, .Y = 0}, ext))
        ' The point lies left of the box and within it vertically, so only x moves: the width
        ' stays 100 (-22 to 78) and yMin stays 0.
        Dim pan As Extents = geo.NewPanExtents(New MapWinGIS.Point With {.X = -10, .Y = 50}, ext)
        Assert.Equal(-22.0, pan.xMin, 9)
        Assert.Equal(78.0, pan.xMax, 9)
        Assert.Equal(0.0, pan.yMin, 9)
        ' Unit names are compared without regard to case: 2 miles × 1.609344 = 3.218688 km.
        Assert.Equal(3.218688, geo.ConvertUnits("Miles", "kilometers", 2), 9)
        ' An unknown unit gives 0 rather than an error.
        Assert.Equal(0.0, geo.ConvertUnits("furlongs", "meters", 2))
        ' Turning (1, 0) by 90 about the origin gives (0, -1), so positive angles turn clockwise.
        Dim r() As Double = geo.RotateCoordinates(1, 0, 0, 0, 90)
        Assert.Equal(0.0, r(0), 9)
        Assert.Equal(-1.0, r(1), 9)
        ' Measured from the second point to the first: north is 0, west 90, south 180.
        Assert.Equal(0.0, geo.GetAngleFromPoints(0, 1, 0, 0), 9)
        Assert.Equal(90.0, geo.GetAngleFromPoints(-1, 0, 0, 0), 9)
        Assert.Equal(180.0, geo.GetAngleFromPoints(0, -1, 0, 0), 9)
    End Sub

    <Fact>
    Public Sub BufferGrowsWithWidthAndClipKeepsOnlyInside()
        Dim line As Shape = NewShape(ShpfileType.SHP_POLYLINE, 0, 0, 100, 0)
        Dim small As Shape = Nothing, large As Shape = Nothing
        ' The buffer comes back through the last, ByRef argument; the return value only tells
        ' whether it worked.
        Assert.True(MapWinGeoProc.SpatialOperations.BufferLine(line, 5, MapWinGeoProc.Enumerations.Buffer_LineSide.Buffer_Both, MapWinGeoProc.Enumerations.Buffer_CapStyle.Buffer_Rounded, small))
        Assert.True(MapWinGeoProc.SpatialOperations.BufferLine(line, 10, MapWinGeoProc.Enumerations.Buffer_LineSide.Buffer_Both, MapWinGeoProc.Enumerations.Buffer_CapStyle.Buffer_Rounded, large))
        ' Each call must fill in a new shape, not reuse the one passed in.
        Assert.NotSame(small, large)
        ' A 100 long line buffered by 10 with round ends covers 100 × 20 + π × 10² ≈ 2314.16,
        ' checked to ±10.
        Assert.InRange(large.Area, 100 * 20 + Math.PI * 100 - 10, 100 * 20 + Math.PI * 100 + 10)
        Assert.True(large.Area > small.Area)
        ' A line of a single point cannot be buffered, so the call must return False.
        Assert.False(MapWinGeoProc.SpatialOperations.BufferLine(NewShape(ShpfileType.SHP_POLYLINE, 0, 0), 5, MapWinGeoProc.Enumerations.Buffer_LineSide.Buffer_Both, MapWinGeoProc.Enumerations.Buffer_CapStyle.Buffer_Rounded, small))
        ' A unit name that is not known falls back to Meters.
        Assert.Equal(MapWinGeoProc.UnitOfMeasure.Meters, MapWinGeoProc.UnitConverter.StringToUOM("no such unit"))
        Assert.Equal(MapWinGeoProc.UnitOfMeasure.DecimalDegrees, MapWinGeoProc.UnitConverter.StringToUOM("Decimal Degrees"))
        ' Clipping a file that does not exist must fail and leave an error message behind.
        Assert.False(MapWinGeoProc.SpatialOperations.ClipShapesWithPolygon(TestSupport.NewFolder() & "\none.shp", small, TestSupport.NewFolder() & "\out.shp"))
        Assert.NotEqual("", MapWinGeoProc.Error.GetLastErrorMsg())
    End Sub
End Class
