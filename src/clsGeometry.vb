' Builds geometry for a MapWinGIS map: circle, tick and point shapes, extent tests and pans,
' coordinate rotation, bearings, unit conversion, and grid lines laid over an area polygon.
' CreateGridLines drives most of the rest. It writes parallel polylines into a temporary shapefile
' beside the caller's shapefile, and in one mode turns them with RotateCoordinates. It then clips
' them to the polygon through MapWinGeoProc, copies what remains into the caller's shapefile and
' the Area object, and removes the temporary files with DeleteShapefile. The Area field is the
' only shared state, and the grid routine needs it set before it runs.
Imports MapWinGIS

Public Class clsGeometry

    Public GridCount As Integer

    ''' <summary>
    ''' Area object that CreateGridLines writes a grid ID and width into and hands each clipped grid
    ''' line to. It must be assigned before that method runs, because the method dereferences it
    ''' without a check.
    ''' </summary>
    Public Area As AlteDor.clsArea

    '*************************************************************************************
    'function to create a circle poly
    '*************************************************************************************
    Function CreateCircle(ByVal radius As Double, ByVal centerX As Double, ByVal centerY As Double) As Shape
        ' The ring is sampled every 5 degrees from 0 through 360 inclusive, so 73 vertices are
        ' added and the last lands back on the first (up to rounding), which closes the polygon.
        ' Vertices run counter-clockwise from due east of the center: radius 10 at (0, 0) starts
        ' at (10, 0), then about (9.96, 0.87).
        Dim shp As New Shape
        shp.ShapeType = ShpfileType.SHP_POLYGON
        Dim tpt As Point
        Dim hld As Integer
        For i As Integer = 0 To 360 Step 5
            tpt = New Point
            ' Inserting at the current point count appends, so vertices stay in angle order.
            hld = shp.numPoints
            tpt.x = Math.Cos(i * Math.PI / 180) * radius + centerX
            tpt.y = Math.Sin(i * Math.PI / 180) * radius + centerY
            shp.InsertPoint(tpt, hld)
        Next i
        CreateCircle = shp
    End Function

    '*************************************************************************************
    'function to check if a point lies inside the given extent
    '*************************************************************************************
    Function IsInside(ByVal pt As Point, ByVal ext As MapWinGIS.Extents) As Boolean
        ' Edges count as inside: a point exactly on xMin or yMax returns True.
        If pt.x < ext.xMin Or pt.x > ext.xMax Or pt.y < ext.yMin Or pt.y > ext.yMax Then
            IsInside = False
        Else
            IsInside = True
        End If
    End Function

    '*************************************************************************************
    'function to calculate a new extent when a point lies outside the given extent
    'this is used to pan the view when an object goes outside the view extent
    '*************************************************************************************
    Function NewPanExtents(ByVal pt As Point, ByVal ext As Extents) As Extents
        Dim newext As New Extents
        Dim xlen As Double
        Dim ylen As Double
        Dim newxmin As Double
        Dim newymin As Double
        Dim newymax As Double
        Dim newxmax As Double
        ' Each axis keeps its original span, so the pan moves the view without zooming it.
        xlen = ext.xMax - ext.xMin
        ylen = ext.yMax - ext.yMin

        'x
        If pt.x < ext.xMin Then
            ' Example: xMin 0, xMax 100, pt.x -10 gives newxmin -10 - 12 = -22 and newxmax 78, so
            ' the new left edge lies 1.2 times the overshoot beyond the point.
            newxmin = pt.x - 1.2 * (ext.xMin - pt.x)
            newxmax = newxmin + xlen
        End If
        If pt.x > ext.xMin Then
            ' Example: xMin 0, xMax 100, pt.x 150 gives newxmax 150 + 60 = 210 and newxmin 110.
            newxmax = pt.x + 1.2 * (pt.x - ext.xMax)
            newxmin = newxmax - xlen
        End If

        'y
        If pt.y < ext.yMin Then
            newymin = pt.y - 1.2 * (ext.yMin - pt.y)
            newymax = newymin + ylen
        End If
        If pt.y > ext.yMin Then
            newymax = pt.y + 1.2 * (pt.y - ext.yMax)
            newymin = newymax - ylen
        End If

        'no change
        If pt.x >= ext.xMin And pt.x <= ext.xMax Then
            newxmin = ext.xMin
            newxmax = ext.xMax
        End If
        If pt.y >= ext.yMin And pt.y <= ext.yMax Then
            newymin = ext.yMin
            newymax = ext.yMax
        End If
        ' Z bounds are 0 at both ends. A new Extents is returned and the passed one is not
        ' modified.
        newext.SetBounds(newxmin, newymin, 0, newxmax, newymax, 0)
        NewPanExtents = newext
    End Function

    '*************************************************************************************
    'function creates the center ticks when a line grid is drawn
    '*************************************************************************************
    Function CreateCenterTick(ByVal radius As Double, ByVal centerX As Double, ByVal centerY As Double)
        ' Returns two polyline strokes forming a plus sign centered on the point: element 0 is
        ' vertical and element 1 horizontal, each 2 * radius long. With radius 5 at (100, 200)
        ' they run (100, 195)-(100, 205) and (95, 200)-(105, 200). With no As clause the result is
        ' typed as Object, so callers cast it to a Shape array.
        Dim shp As New Shape
        shp.ShapeType = ShpfileType.SHP_POLYLINE
        Dim shp2 As New Shape
        shp2.ShapeType = ShpfileType.SHP_POLYLINE
        Dim pt1 As New Point
        Dim pt2 As New Point
        pt1.x = centerX
        pt1.y = centerY - radius
        pt2.x = centerX
        pt2.y = centerY + radius
        shp.InsertPoint(pt1, shp.numPoints)
        shp.InsertPoint(pt2, shp.numPoints)
        Dim tshp() As Shape
        ' ReDim Preserve grows the array one slot at a time and keeps the vertical stroke when
        ' slot 1 is added below.
        ReDim Preserve tshp(0)
        tshp(0) = shp
        ' New Point objects are made rather than changing pt1 and pt2, so the objects already
        ' passed to shp are not altered.
        pt1 = New Point
        pt2 = New Point
        pt1.x = centerX - radius
        pt1.y = centerY
        pt2.x = centerX + radius
        pt2.y = centerY
        shp2.InsertPoint(pt1, shp2.numPoints)
        shp2.InsertPoint(pt2, shp2.numPoints)
        ReDim Preserve tshp(1)
        tshp(1) = shp2
        CreateCenterTick = tshp
    End Function

    '*************************************************************************************
    'a little trickier....this to create a grid that is larger than our given area
    'and then clip it with our given area.  This will be done in "units" depending on
    'what kind of grid we are asking for
    '*************************************************************************************
    Public Sub CreateGridLines(ByVal aShp As MapWinGIS.Shape, ByVal extents As MapWinGIS.Extents, ByVal offset As Double, ByVal width As Double, ByVal typ As String, ByVal ang As Double, ByVal sf As MapWinGIS.Shapefile, ByVal objid As Integer, ByVal map As AxMapWinGIS.AxMap)
        '*************************************************************************************
        'we want to create a rotation grid...fun, but no sweat, just start with the extent's
        'center and then work to each corner to find out which is the longest...we will
        'use that as our basis for creating grid lines
        '*************************************************************************************
        'for now, lets test with the center
        '*************************************************************************************
        Dim tcp As New Point
        Dim lstarty As Integer
        Dim tshp As New Shape
        Dim tv(1) As Double
        tshp.ShapeType = ShpfileType.SHP_POLYLINE
        Dim sp As New Point
        Dim ep As New Point
        Dim lp As New Point
        Dim mp As New Point
        Dim xlen As Double
        Dim ylen As Double
        ' The map view on entry is saved here and put back at the end, after all shapefile
        ' editing, followed by a redraw.
        Dim savext As MapWinGIS.Extents = map.Extents
        '*************************************************************************************
        'raw length and width of our given extents
        'lengths in the x direction...
        '*************************************************************************************
        xlen = extents.xMax - extents.xMin
        ylen = extents.yMax - extents.yMin

        '*************************************************************************************
        'now...we want to create an overlay extent larger than our current
        'actual shape extents, then clip them to the actual shape.  This will create perfectly
        'aligned grid lines within our shape and we won't have to muck up with where the
        'first grid line setup starts.
        '*************************************************************************************
        'since we have a default grid interval ( 1/10 of actual width or  height)
        'lets see how many evenly divide into xlen and ylen.  We need to extend these
        'by that amount.
        '*************************************************************************************
        Dim xc, yc As Integer
        ' The line count on each axis is the whole number of spacings that fit: xlen 950 with
        ' offset 100 gives xc 9. A zero offset with a positive length makes the quotient infinite,
        ' and CInt then throws an OverflowException. A negative offset gives a negative count, so
        ' the loops below run no passes.
        xc = CInt(Math.Floor(xlen / offset))
        yc = CInt(Math.Floor(ylen / offset))

        '*************************************************************************************
        'make our current center the beginning center for our grid lines
        '*************************************************************************************
        Dim cx, cy As Double
        ' The first line sits one spacing in from the minimum edge. With xlen 1000 and offset 100,
        ' the 10 lines fall at xMin+100 through xMin+1000, the last one on xMax.
        cx = extents.xMin + offset
        cy = extents.yMin + offset
        Dim dx, dy As Double
        Dim leftx As Double
        Dim rightx As Double
        Dim topy As Double
        Dim boty As Double
        Dim x As Double
        leftx = extents.xMin
        rightx = extents.xMax
        topy = extents.yMax
        boty = extents.yMin
        x = 0

        '*************************************************************************************
        'find our center point in the extent
        '*************************************************************************************
        tcp.x = extents.xMin + ((extents.xMax - extents.xMin) / 2)
        ' This center of the extents as passed in is the rotation pivot in the "ud" branch. It is
        ' taken before that branch grows the extents.
        tcp.y = extents.yMin + ((extents.yMax - extents.yMin) / 2)

        '*************************************************************************************
        'the grid ID is actually the areaid, not the area line id
        '*************************************************************************************
        Area.GridID = Area.AreaID

        '*************************************************************************************
        'set the GridWidth (width never changes until grid is redrawn)
        'widths are stored in meters
        '*************************************************************************************
        If AppOptions.UseMetric = True Then
            ' GridWidth is held in meters; with metric on, offset is taken to be meters already.
            Area.GridWidth = offset
        Else
            ' Otherwise offset is taken as feet: 328.0839895 becomes 100. The CStr/CDbl pair
            ' round-trips the quotient through text before it is stored.
            Area.GridWidth = CDbl(CStr(offset / 3.280839895))
        End If

        '*************************************************************************************
        'start at the left of the current extents....
        'line could be rotated...but horizontal
        '*************************************************************************************
        cx = extents.xMin + offset
        ' typ picks the layout. "ud" gives lines across square-grown extents, rotated by ang about
        ' the center. "vert" gives unrotated vertical lines, and "hor" unrotated horizontal ones.
        ' Any other value adds nothing and only the view restore at the end runs.
        If typ = "ud" Then
            '*************************************************************************************
            'Ok...lets try creating a temp shapefile with how many horizontal and vertical
            'lines to create
            '*************************************************************************************
            Dim temp_shp As String
            Dim curfield As MapWinGIS.Field
            Dim sfile As New MapWinGIS.Shapefile
            ' The temporary file sits beside sf's file: the last four characters (extension and
            ' dot) are dropped and "_temp.shp" is appended, so "area.shp" gives "area_temp.shp".
            temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp.shp"
            curfield = New MapWinGIS.Field
            ' The temporary shapefile gets three attribute fields, ID, ObjectType and ObjectID, at
            ' indexes 0 to 2, which the loop below fills by index.
            sfile.CreateNew(temp_shp, ShpfileType.SHP_POLYLINE)
            curfield.Name = "ID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 5
            sfile.EditInsertField(curfield, 0)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectType"
            curfield.Type = FieldType.STRING_FIELD
            curfield.Width = 20
            sfile.EditInsertField(curfield, 1)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 10
            sfile.EditInsertField(curfield, 2)

            '*************************************************************************************
            'first create a shapefile that will eventually be clipped to the extents of the
            'selected area
            '*************************************************************************************
            ' Grows the shorter side by the full length difference at both ends. With xlen 1000
            ' and ylen 600, y spans 1400. Extents is an object, so SetBounds also changes the
            ' caller's extents. tcp stays the center because the growth is symmetric.
            If xlen > ylen Then
                x = xlen - ylen
                boty = boty - x
                topy = topy + x
                extents.SetBounds(leftx, boty, 0, rightx, topy, 0)
            ElseIf ylen > xlen Then
                x = ylen - xlen
                leftx = leftx - x
                rightx = rightx + x
                extents.SetBounds(leftx, boty, 0, rightx, topy, 0)
            Else
                extents = extents
            End If
            ' The lines start and are counted across the grown width.
            cx = extents.xMin + offset
            ' With the 1000 by 600 example and offset 100, the width stays 1000 and xc stays 10.
            ' For 600 wide by 1000 tall the width grows to 1400 and xc becomes 14.
            xc = CInt(Math.Floor((extents.xMax - extents.xMin) / offset))

            ' Shape and table editing are opened before EditInsertShape and EditCellValue. They
            ' are closed after the loop, before the file is handed to the clip by its path.
            sfile.StartEditingShapes(True)
            sfile.StartEditingTable()
            For i As Integer = 0 To xc - 1
                Try
                    dx = cx
                    dy = extents.yMin
                    ' Each line runs from the bottom to the top of the grown extents at x = cx,
                    ' and both ends are turned by ang degrees about tcp, so the lines stay
                    ' parallel and evenly spaced after rotation.
                    tv = RotateCoordinates(dx, dy, tcp.x, tcp.y, ang)
                    sp.x = tv(0)
                    sp.y = tv(1)
                    dx = cx
                    dy = extents.yMax
                    tv = RotateCoordinates(dx, dy, tcp.x, tcp.y, ang)
                    ep.x = tv(0)
                    ep.y = tv(1)
                Catch ei As Exception
                End Try

                Try
                    ' The start point goes in at index 0 and the end point at 1, giving a
                    ' two-vertex polyline.
                    tshp.InsertPoint(sp, 0)
                    tshp.InsertPoint(ep, 1)
                Catch ei As Exception
                    MsgBox("Add point to shp: " & vbCrLf & ei.Message)
                End Try
                Try
                    ' The shape is appended at the current count, and that index is also stored as
                    ' its ID, so IDs run 0, 1, 2 in insertion order.
                    lstarty = sfile.NumShapes
                    sfile.EditInsertShape(tshp, lstarty)
                    sfile.EditCellValue(0, lstarty, lstarty)
                    sfile.EditCellValue(1, lstarty, "Grid Line")
                    sfile.EditCellValue(2, lstarty, objid)

                    'add line color
                    Dim mline As String = "100|100|100"
                    sfile.EditCellValue(17, lstarty, mline)

                    ' A fresh shape and fresh points are made for the next pass, so later
                    ' assignments to sp and ep do not touch the objects just passed to
                    ' EditInsertShape.
                    tshp = New Shape()
                    tshp.ShapeType = ShpfileType.SHP_POLYLINE
                    sp = New Point
                    ep = New Point
                Catch ex As Exception
                    MsgBox("Add cell values: " & vbCrLf & ex.Message)
                End Try
                cx = cx + offset
            Next
            sfile.StopEditingTable()
            sfile.StopEditingShapes()


            '*************************************************************************************
            'test clipping the shapefile against the shape..first close the sfile
            '*************************************************************************************
            Dim clipsf As String
            Dim rsf As MapWinGIS.Shapefile
            Dim status As Boolean
            Try
                ' The clip reads the temporary file by path and writes its result to a second file
                ' ending "_temp_clip.shp"; temp_shp is reused to hold that second path.
                clipsf = sfile.Filename
                temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp_clip.shp"
                rsf = New MapWinGIS.Shapefile

                ' ClipShapesWithPolygon keeps the parts of the lines inside aShp. A False status
                ' is only shown in a message box; the code still opens the output file, and any
                ' exception from that lands in the Catch below.
                status = MapWinGeoProc.SpatialOperations.ClipShapesWithPolygon(clipsf, aShp, temp_shp)

                If Not status Then
                    MsgBox(MapWinGeoProc.Error.GetLastErrorMsg)
                End If

                ' Each clipped line is appended to sf at its current count, labelled "Area Grid"
                ' with the caller's object ID, and also passed to Area.AddGridLine so the Area
                ' object holds the same lines.
                rsf.Open(temp_shp)
                sf.StartEditingShapes(True)
                sf.StartEditingTable()
                For i As Integer = 0 To rsf.NumShapes - 1
                    lstarty = sf.NumShapes
                    sf.EditInsertShape(rsf.Shape(i), lstarty)
                    Area.AddGridLine(rsf.Shape(i))
                    sf.EditCellValue(0, lstarty, lstarty)
                    sf.EditCellValue(1, lstarty, "Area Grid")
                    sf.EditCellValue(2, lstarty, objid)
                    sf.EditCellValue(17, lstarty, "100|100|100")
                    sf.EditCellValue(18, lstarty, 1)
                Next
                sf.StopEditingShapes()
                sf.StopEditingTable()
                ' Both shapefiles are closed before their files are deleted below.
                sfile.Close()
                rsf.Close()
                sfile = Nothing
                rsf = Nothing
                ' Dir returns an empty string when no file matches, so each delete is attempted
                ' only when the .shp exists. DeleteShapefile also checks each of its three files.
                If Dir(clipsf) <> "" Then
                    DeleteShapefile(clipsf)
                End If
                If Dir(temp_shp) <> "" Then
                    DeleteShapefile(temp_shp)
                End If
            Catch exClip As Exception
                MsgBox("Failed clip: " & vbCrLf & exClip.Message)
            End Try

        ElseIf typ = "vert" Then

            Dim temp_shp As String
            Dim curfield As MapWinGIS.Field
            Dim sfile As New MapWinGIS.Shapefile
            temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp.shp"
            curfield = New MapWinGIS.Field
            sfile.CreateNew(temp_shp, ShpfileType.SHP_POLYLINE)
            curfield.Name = "ID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 5
            sfile.EditInsertField(curfield, 0)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectType"
            curfield.Type = FieldType.STRING_FIELD
            curfield.Width = 20
            sfile.EditInsertField(curfield, 1)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 10
            sfile.EditInsertField(curfield, 2)

            sfile.StartEditingShapes(True)
            sfile.StartEditingTable()
            ' Vertical lines run top to bottom at x = cx, unrotated, using xc from the original
            ' width; ang and the square growth play no part here.
            For i As Integer = 0 To xc - 1

                sp.x = cx
                sp.y = extents.yMax
                ep.x = cx
                ep.y = extents.yMin
                Try
                    tshp.InsertPoint(sp, 0)
                    tshp.InsertPoint(ep, 1)
                Catch ei As Exception
                    MsgBox("Add point to shp: " & vbCrLf & ei.Message)
                End Try
                Try
                    lstarty = sfile.NumShapes
                    sfile.EditInsertShape(tshp, lstarty)
                    sfile.EditCellValue(0, lstarty, lstarty)
                    sfile.EditCellValue(1, lstarty, "Grid Line")
                    sfile.EditCellValue(2, lstarty, objid)

                    tshp = New Shape()
                    tshp.ShapeType = ShpfileType.SHP_POLYLINE
                    sp = New Point
                    ep = New Point
                Catch ex As Exception
                    MsgBox("Add cell values: " & vbCrLf & ex.Message)
                End Try
                cx = cx + offset
            Next
            sfile.StopEditingTable()
            sfile.StopEditingShapes()

            Dim clipsf As String
            Dim rsf As MapWinGIS.Shapefile
            Dim status As Boolean
            Try
                clipsf = sfile.Filename
                temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp_clip.shp"
                rsf = New MapWinGIS.Shapefile

                ' Same clip, copy into sf and Area, and cleanup as in the "ud" branch.
                status = MapWinGeoProc.SpatialOperations.ClipShapesWithPolygon(clipsf, aShp, temp_shp)

                If Not status Then
                    MsgBox(MapWinGeoProc.Error.GetLastErrorMsg)
                End If

                rsf.Open(temp_shp)
                sf.StartEditingShapes(True)
                sf.StartEditingTable()
                For i As Integer = 0 To rsf.NumShapes - 1
                    lstarty = sf.NumShapes
                    sf.EditInsertShape(rsf.Shape(i), lstarty)
                    Area.AddGridLine(rsf.Shape(i))
                    sf.EditCellValue(0, lstarty, lstarty)
                    sf.EditCellValue(1, lstarty, "Area Grid")
                    sf.EditCellValue(2, lstarty, objid)
                    sf.EditCellValue(17, lstarty, "100|100|100")
                    sf.EditCellValue(18, lstarty, 1)
                Next
                sf.StopEditingShapes()
                sf.StopEditingTable()
                sfile.Close()
                rsf.Close()
                sfile = Nothing
                rsf = Nothing
                ' These deletes have no presence check of their own; DeleteShapefile skips any of
                ' the .shp, .dbf and .shx that Dir does not find.
                DeleteShapefile(clipsf)
                DeleteShapefile(temp_shp)
            Catch exClip As Exception
                MsgBox("Failed clip: " & vbCrLf & exClip.Message)
            End Try
        ElseIf typ = "hor" Then
            Dim temp_shp As String
            Dim curfield As MapWinGIS.Field
            Dim sfile As New MapWinGIS.Shapefile
            temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp.shp"
            curfield = New MapWinGIS.Field
            sfile.CreateNew(temp_shp, ShpfileType.SHP_POLYLINE)
            curfield.Name = "ID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 5
            sfile.EditInsertField(curfield, 0)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectType"
            curfield.Type = FieldType.STRING_FIELD
            curfield.Width = 20
            sfile.EditInsertField(curfield, 1)
            curfield = New MapWinGIS.Field
            curfield.Name = "ObjectID"
            curfield.Type = FieldType.INTEGER_FIELD
            curfield.Width = 10
            sfile.EditInsertField(curfield, 2)

            sfile.StartEditingShapes(True)
            sfile.StartEditingTable()
            ' Horizontal lines span the full width at y = cy, counted by yc and starting one
            ' spacing above yMin; ang is not used here.
            For i As Integer = 0 To yc - 1
                sp.x = extents.xMin
                sp.y = cy
                ep.x = extents.xMax
                ep.y = cy
                Try
                    tshp.InsertPoint(sp, 0)
                    tshp.InsertPoint(ep, 1)
                Catch ei As Exception
                    MsgBox("Add point to shp: " & vbCrLf & ei.Message)
                End Try
                Try

                    lstarty = sfile.NumShapes
                    sfile.EditInsertShape(tshp, lstarty)
                    sfile.EditCellValue(0, lstarty, lstarty)
                    sfile.EditCellValue(1, lstarty, "Grid Line")
                    sfile.EditCellValue(2, lstarty, objid)

                    tshp = New Shape()
                    tshp.ShapeType = ShpfileType.SHP_POLYLINE
                    sp = New Point
                    ep = New Point
                Catch ex As Exception
                    MsgBox("Add cell values: " & vbCrLf & ex.Message)
                End Try
                cy = cy + offset
            Next
            sfile.StopEditingTable()
            sfile.StopEditingShapes()

            Dim clipsf As String
            Dim rsf As MapWinGIS.Shapefile
            Dim status As Boolean
            Try
                clipsf = sfile.Filename
                temp_shp = Left(sf.Filename, Len(sf.Filename) - 4) & "_temp_clip.shp"
                rsf = New MapWinGIS.Shapefile
                ' Same clip and copy as the other branches, applied to the horizontal lines.
                status = MapWinGeoProc.SpatialOperations.ClipShapesWithPolygon(clipsf, aShp, temp_shp)
                If Not status Then
                    MsgBox(MapWinGeoProc.Error.GetLastErrorMsg)
                End If

                rsf.Open(temp_shp)
                sf.StartEditingShapes(True)
                sf.StartEditingTable()
                For i As Integer = 0 To rsf.NumShapes - 1
                    lstarty = sf.NumShapes
                    sf.EditInsertShape(rsf.Shape(i), lstarty)
                    Area.AddGridLine(rsf.Shape(i))
                    sf.EditCellValue(0, lstarty, lstarty)
                    sf.EditCellValue(1, lstarty, "Area Grid")
                    sf.EditCellValue(2, lstarty, objid)
                    sf.EditCellValue(17, lstarty, "100|100|100")
                    sf.EditCellValue(18, lstarty, 1)
                Next
                sf.StopEditingShapes()
                sf.StopEditingTable()
                sfile.Close()
                rsf.Close()
                sfile = Nothing
                rsf = Nothing
                DeleteShapefile(clipsf)
                DeleteShapefile(temp_shp)
            Catch exClip As Exception
                MsgBox("Failed clip: " & vbCrLf & exClip.Message)
            End Try
        End If
        ' The view saved on entry is restored whichever branch ran, including when typ matched
        ' none.
        map.Extents = savext
        map.Refresh()
    End Sub

    '*************************************************************************************
    'convert between metric and feet from grid settings to db settings to cell values
    '*************************************************************************************
    Public Function ConvertUnits(ByVal funits As String, ByVal tounits As String, ByVal value As Double) As Double
        ' Unit names are matched case-insensitively through LCase and must be meters, feet,
        ' kilometers, miles or nautical miles. An unknown name on either side matches no Case, and
        ' the function returns 0, the default for a Double result. Example: miles to feet
        ' multiplies by 5280, so 2 gives 10560.
        Select Case LCase(funits)
            Case "meters"
                Select Case LCase(tounits)
                    Case "meters"
                        ConvertUnits = value
                    Case "feet"
                        ConvertUnits = value * 3.280839895
                    Case "kilometers"
                        ConvertUnits = value / 1000
                    Case "miles"
                        ' This factor is rounded: 1609.344 meters gives about 1.00005 miles.
                        ConvertUnits = value * 0.0006214
                    Case "nautical miles"
                        ConvertUnits = value * 0.00053995680346
                End Select
            Case "feet"
                Select Case LCase(tounits)
                    Case "meters"
                        ConvertUnits = value / 3.280839895
                    Case "feet"
                        ConvertUnits = value
                    Case "kilometers"
                        ConvertUnits = value * 0.0003048
                    Case "miles"
                        ConvertUnits = value * 0.00018939393939
                    Case "nautical miles"
                        ConvertUnits = value * 0.00016457883369
                End Select
            Case "miles"
                Select Case LCase(tounits)
                    Case "meters"
                        ConvertUnits = value * 1609.344
                    Case "feet"
                        ConvertUnits = value * 5280
                    Case "kilometers"
                        ConvertUnits = value * 1.609344
                    Case "miles"
                        ConvertUnits = value
                    Case "nautical miles"
                        ConvertUnits = value * 0.8689762419
                End Select
            Case "kilometers"
                Select Case LCase(tounits)
                    Case "meters"
                        ConvertUnits = value * 1000
                    Case "feet"
                        ConvertUnits = value * 3280.839895
                    Case "kilometers"
                        ConvertUnits = value
                    Case "miles"
                        ConvertUnits = value * 0.62137119224
                    Case "nautical miles"
                        ConvertUnits = value * 0.53995680346
                End Select
            Case "nautical miles"
                Select Case LCase(tounits)
                    Case "meters"
                        ConvertUnits = value * 1852
                    Case "feet"
                        ConvertUnits = value * 6076.1154856
                    Case "kilometers"
                        ConvertUnits = value * 1.852
                    Case "miles"
                        ConvertUnits = value * 1.150779448
                    Case "nautical miles"
                        ConvertUnits = value
                End Select
        End Select
    End Function

    '*************************************************************************************
    'function to rotate a coordinate
    '*************************************************************************************
    Public Function RotateCoordinates(ByVal x As Double, ByVal y As Double, ByVal cx As Double, ByVal cy As Double, ByVal ang As Double)
        ' Returns a two-element array, element 0 the new x and element 1 the new y; with no As
        ' clause it is typed as Object.
        Dim tv(1) As Double
        ' Negating the angle makes a positive ang turn points clockwise about (cx, cy). Example:
        ' (1, 0) about (0, 0) with ang 90 gives about (0, -1).
        ang = -1 * ang
        Dim angrad As Double
        Dim tx As Double
        Dim ty As Double
        angrad = ang * (Math.PI / 180)
        ' The point is shifted so the pivot is the origin, rotated by the standard 2D formula,
        ' then shifted back.
        tx = (x - cx)
        ty = (y - cy)
        tv(0) = cx + (tx * Math.Cos(angrad) - ty * Math.Sin(angrad))
        tv(1) = cy + (tx * Math.Sin(angrad) + ty * Math.Cos(angrad))
        RotateCoordinates = tv
    End Function

    ''' <summary>
    ''' Converts the direction from the second point to the first into degrees in [0, 360), counting
    ''' counter-clockwise from north. With point 1 due north of point 2 the result is 0, west gives
    ''' 90, south 180 and east 270.
    ''' </summary>
    Public Function GetAngleFromPoints(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double
        Dim x As Double
        ' The doubling here and the halving in both branches cancel. Atan2 gives at most 180 in
        ' magnitude, so the first test catches every negative angle.
        x = 2 * Math.Atan2(y1 - y2, x1 - x2) * 180 / Math.PI
        If x < 0 And x >= -360 Then
            x = Math.Abs(x)
            x = x / 2
            ' Together the branches equal (a + 270) mod 360 for the Atan2 angle a: negative a
            ' gives 270 + a, 0 up to under 90 gives 270 + a, and 90 through 180 gives a - 90.
            x = 270 - x
        Else
            x = x / 2
            If x >= 0 And x < 90 Then
                x = 270 + x
            Else
                x = x - 90
            End If
        End If
        GetAngleFromPoints = x
    End Function

    '*************************************************************************************
    'function to create an offset point
    '*************************************************************************************
    Function CreateOffsetPoint(ByVal startX As Double, ByVal startY As Double, ByVal offset As Double) As Shape
        ' Makes a one-vertex point shape offset units straight above the start. The angle is fixed
        ' at 90 degrees, so y gains offset and x gains only cos(90°) * offset, about 6e-17 times
        ' offset rather than exactly zero. Start (10, 20) with offset 5 gives about (10, 25).
        Dim shp2 As New Shape
        shp2.ShapeType = ShpfileType.SHP_POINT
        Dim pt2 As Point
        Dim hld As Integer
        pt2 = New Point
        hld = shp2.numPoints
        pt2.x = Math.Cos(90 * Math.PI / 180) * offset + startX
        pt2.y = Math.Sin(90 * Math.PI / 180) * offset + startY
        shp2.InsertPoint(pt2, hld)

        CreateOffsetPoint = shp2
    End Function

    '*************************************************************************************
    'functions to convert from degrees and radians to each other
    '*************************************************************************************
    Public Function Deg2Rad(ByVal indeg As Double) As Double
        ' 180 degrees gives Math.PI.
        Deg2Rad = indeg * (Math.PI / 180)
    End Function
    Public Function Rad2Deg(ByVal indeg As Double) As Double
        ' Input is in radians: Math.PI gives 180.
        Rad2Deg = indeg * (180 / Math.PI)
    End Function

    ''' <summary>
    ''' Deletes a shapefile's .shp, .dbf and .shx, building the last two names by replacing the
    ''' final three characters of filename, so the name must end in a three-letter extension such as
    ''' shp. Each file is removed only if Dir finds it. All three deletes share one Try, so if a
    ''' Kill throws, the error is shown and any later files in the order shp, dbf, shx stay on disk.
    ''' </summary>
    Public Sub DeleteShapefile(ByVal filename As String)
        Dim dbf As String
        dbf = Left(filename, Len(filename) - 3) & "dbf"
        Dim shx As String
        shx = Left(filename, Len(filename) - 3) & "shx"

        Try
            If Dir(filename) <> "" Then
                Kill(filename)
            End If

            If Dir(dbf) <> "" Then
                Kill(dbf)
            End If

            If Dir(shx) <> "" Then
                Kill(shx)
            End If
        Catch ex As Exception
            MsgBox("Kill error: " & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
