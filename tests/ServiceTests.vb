''' <summary>
''' Checks shared helper routines by calling them directly and asserting on what they return. The
''' routines covered are the circle, arc, bearing and KML builders in kml_circle, the App folder and
''' version properties, the text and number conversions, and the collection lookups. A private
''' haversine distance gives an independent measure of how far generated points lie from the centre.
''' The last test changes shared global collections and the Mission value, so a Finally block clears
''' them again and later tests do not see its data.
''' </summary>
Public Class ServiceTests
    ''' <summary>
    ''' Haversine great-circle distance in metres on a sphere of radius 6371000 m. For example, two
    ''' points one degree of latitude apart give 6371000 × 0.017453, about 111195 m.
    ''' </summary>
    Private Shared Function Distance(ByVal a As kml_circle.coord, ByVal b As kml_circle.coord) As Double
        Dim r As Double = Math.PI / 180
        Dim h As Double = Math.Sin((b.latitude - a.latitude) * r / 2) ^ 2 + Math.Cos(a.latitude * r) * Math.Cos(b.latitude * r) * Math.Sin((b.longitude - a.longitude) * r / 2) ^ 2
        Return 2 * 6371000 * Math.Asin(Math.Sqrt(h))
    End Function

    <Fact>
    Public Sub KmlCircleAndArcPointsLieAtTheRadius()
        Dim centre As New kml_circle.coord(-123, 45)
        ' Asking for 12 points returns 14 coordinates. The first and last share a longitude to
        ' nine places, so the ring closes on itself.
        Dim ring() As kml_circle.coord = kml_circle.circle_points(centre, 1000, 12)
        Assert.Equal(14, ring.Length)
        Assert.Equal(ring(0).longitude, ring(13).longitude, 9)
        For Each p In ring
            ' Every point must lie within 10 m, one percent, of the 1000 m radius by the haversine
            ' measure.
            Assert.InRange(Distance(centre, p), 990, 1010)
        Next
        Dim start As kml_circle.coord = ring(0), finish As kml_circle.coord = ring(3)
        ' The arc runs from ring point 0 to ring point 3. Passing True instead of False for the
        ' same ends yields more points.
        Dim arc() As kml_circle.coord = kml_circle.arc_points(centre, 1000, start, finish, False, 60)
        Assert.Equal(finish.latitude, arc(arc.Length - 1).latitude, 12)
        For Each p In arc
            Assert.InRange(Distance(centre, p), 990, 1010)
        Next
        Assert.True(kml_circle.arc_points(centre, 1000, start, finish, True, 60).Length > arc.Length)
        ' A point one degree due north gives pi/2, so the result is in radians.
        Assert.Equal(Math.PI / 2, kml_circle.bearing(centre, New kml_circle.coord(-123, 46)), 9)
        ' xyz takes radians; the coord constructor turns them back into the original degrees.
        Dim back As New kml_circle.coord(New kml_circle.xyz(-123 * Math.PI / 180, 45 * Math.PI / 180))
        Assert.Equal(-123.0, back.longitude, 9)
        Assert.Equal(45.0, back.latitude, 9)
        Dim kml As String = kml_circle.kml_regular_polygon(centre, 500, 20, 1, "relativeToGround", 8)
        Assert.Contains("<altitudeMode>relativeToGround</altitudeMode>", kml)
        ' Output lines are split on CRLF, and ten of them end in ",20", the value passed as the
        ' third argument.
        Assert.Equal(10, kml.Split({vbCrLf}, StringSplitOptions.None).Count(Function(l) l.EndsWith(",20")))
        Dim star() As String = CStr(kml_circle.kml_star(centre, 1000, 400, 10)).Split({vbCrLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("    -12")).ToArray()
        ' 21 matching lines, with the last repeating the first, fit ten outer and ten inner
        ' vertices plus a closing point.
        Assert.Equal(21, star.Length)
        Assert.Equal(star(0), star(20))
    End Sub

    <Fact>
    Public Sub AppReportsFolderAndVersion()
        Assert.Equal(IO.Path.GetDirectoryName(Application.ExecutablePath), App.Path)
        Assert.Equal(2, App.Major)
        Assert.Equal(1, App.Minor)
        Assert.Equal(0, App.Revision)
        Assert.Equal("2.1.0", App.VersionString)
    End Sub

    <Fact>
    Public Sub Module1TextHelpers()
        ' Text inside the brackets is the code and text before them is the description. Input with
        ' no brackets makes both helpers throw.
        Assert.Equal("abc", StripProjCode("Name [abc]"))
        Assert.Equal("Name", StripProjDesc("Name [abc]"))
        Assert.ThrowsAny(Of Exception)(Function() StripProjCode("Name"))
        Assert.ThrowsAny(Of Exception)(Function() StripProjDesc("Name"))
        ' Commas split the text and each piece is trimmed.
        Dim parts As Collection = ParseText(" a , b,c ")
        Assert.Equal({"a", "b", "c"}, parts.Cast(Of String)().ToArray())
        ' Halves round to the even neighbour: 2.5 gives 2 and 3.5 gives 4. Text that is not a
        ' number, or falls outside the Integer range, gives 0.
        Assert.Equal(2, ToInteger("2.5"))
        Assert.Equal(4, ToInteger("3.5"))
        Assert.Equal(0, ToInteger("x"))
        Assert.Equal(0, ToInteger("99999999999"))
        ' The value is formatted with the current culture, so the round trip holds whatever the
        ' decimal separator is.
        Assert.Equal(1.5, ToDouble((1.5).ToString(), 0))
        Assert.Equal("True", BoolToString(True))
        Assert.Equal("False", BoolToString(False))
        Assert.False(ToBoolean(BoolToString(False), True))
        ' CalcZone takes the longitude ByRef and rewrites it. For -123, (−123 + 180) / 6 = 9.5 is
        ' written back, and the zone is 10.
        Dim lon As Double = -123
        Assert.Equal(CByte(10), CalcZone(lon))
        Assert.Equal(9.5, lon)
        ' 179.9 gives (359.9) / 6 = 59.98, which is zone 60. Exactly -180 and any value over 180
        ' both return 0.
        Assert.Equal(CByte(60), CalcZone(179.9))
        Assert.Equal(CByte(0), CalcZone(-180.0))
        Assert.Equal(CByte(0), CalcZone(200.0))
        DebugText("not written")
        Assert.False(IO.File.Exists("c:\temp\debug.txt"))
    End Sub

    <Fact>
    Public Sub Module1CollectionsAndCallAssignments()
        TestSupport.Start()
        pCallAssCol.Clear()
        pCallAssCol.Add(New clsCallAss With {.CallName = "Team 1"})
        pCallAssCol.Add(New clsCallAss With {.CallName = "team 1"})
        ' The two entries differ only in case, and the lookup returns the second. An unknown name
        ' returns Nothing.
        Assert.Same(pCallAssCol(2), GetCallAss("team 1"))
        Assert.Null(GetCallAss("Team 2"))
        pCallAssCol.Clear()
        pDefaultTrailsCol.Clear() : pTrailsCol.Clear() : pDefaultAreasCol.Clear() : pAreasCol.Clear()
        pDefaultTrailsCol.Add(New clsTrail With {.TrailName = "default"})
        pTrailsCol.Add(New clsTrail With {.TrailName = "mission"})
        pDefaultAreasCol.Add(New clsArea With {.Areaname = "default area"})
        pAreasCol.Add(New clsArea With {.Areaname = "mission area"})
        Try
            ' With Mission at 0 only the default trails come back. Clearing the returned
            ' collection leaves pDefaultTrailsCol intact, so the caller gets a separate
            ' collection.
            Assert.Equal("default", CType(GetAllTrails()(1), clsTrail).TrailName)
            GetAllTrails().Clear()
            Assert.Equal(1, pDefaultTrailsCol.Count)
            ' With a mission set, trails come from the mission list alone, while areas list
            ' mission entries first, then defaults.
            Mission = 1
            Assert.Equal("mission", CType(GetAllTrails()(1), clsTrail).TrailName)
            Assert.Equal(1, GetAllTrails().Count)
            Assert.Equal({"mission area", "default area"}, GetAllAreas().Cast(Of clsArea)().Select(Function(a) a.Areaname).ToArray())
        Finally
            Mission = 0
            pDefaultTrailsCol.Clear() : pTrailsCol.Clear() : pDefaultAreasCol.Clear() : pAreasCol.Clear()
        End Try
    End Sub
End Class
