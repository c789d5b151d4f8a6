''' <summary>
''' Builds rings of points on a sphere by turning unit vectors about the axis through the centre.
''' Coords are in degrees and xyz vectors have length one.
''' </summary>
Module kml_circle

    Public Const CRLF As String = vbCrLf

    ' http://gis.stackexchange.com/questions/20031/compute-coordinates-of-destination-point-at-bearing-shortest-the-distance

    ' find bearing between two coords - all in radians
    Public Function bearing(ByVal pt1 As coord, ByVal pt2 As coord) As Double
        Dim dLon As Double
        Dim br As Double

        ' convert coords to rads
        Dim lat1 As Double = toRad(pt1.latitude)
        Dim lat2 As Double = toRad(pt2.latitude)
        ' The longitude difference is not wrapped to ±180, which does no harm because it is only
        ' used through Sin and Cos.
        dLon = toRad(pt2.longitude - pt1.longitude)

        ' Atan2 gets the north component first and the east component second, so the result lies
        ' in (-π, π] and is measured from east, increasing towards north.
        br = Math.Atan2(Math.Cos(lat1) * Math.Sin(lat2) - Math.Sin(lat1) * Math.Cos(lat2) * Math.Cos(dLon), Math.Sin(dLon) * Math.Cos(lat2))
        Return br

    End Function

    Private Function toRad(ByVal deg As Double) As Double

        ' convert to radians
        Return deg * Math.PI / 180

    End Function

    Private Function Earth_radius(ByVal latitude As Double) As Double

        Const WGS84_a = 6378137.0   ' Major semiaxis [m]
        Const WGS84_b = 6356752.0   ' Minor semiaxis [m]

        ' Interpolates linearly from the equatorial to the polar semiaxis by |latitude| in
        ' degrees, so 45 gives 6367444.5 m. Latitude must stay within ±90.
        Return ((WGS84_a * (90 - Math.Abs(latitude)) + WGS84_b * Math.Abs(latitude)) / 90)

    End Function

    ''' <summary>
    ''' Rotates pt about the unit vector vec by phi radians and returns the result in degrees.
    ''' </summary>
    Private Function rotPoint(ByVal vec As xyz, ByVal pt As xyz, ByVal phi As Double) As coord

        ' http://stackoverflow.com/questions/15179330/how-can-i-rotate-a-3d-unit-vector-by-a-given-angle-about-an-arbitrary-3d-unit-ve

        ' vector v defines a line through the origin
        ' point rotates around that line by angle phi, i.e. has no component in the direction of the line
        Dim vx As Double, vy As Double, vz As Double
        Dim px As Double, py As Double, pz As Double
        Dim vpx As Double

        vx = vec.x
        vy = vec.y
        vz = vec.z

        px = pt.x
        py = pt.y
        pz = pt.z

        ' calculate component in direction of v, ensuring v is a unit vector
        vpx = (vx * px) + (vy * py) + (vz * pz)

        Dim cosphi As Double
        Dim sinphi As Double

        ' Rodrigues gives v(v·p) + (p − v(v·p))cosφ + (v×p)sinφ. A positive phi turns
        ' counterclockwise seen from outside the sphere, the same sense as bearing.
        cosphi = Math.Cos(phi)
        sinphi = Math.Sin(phi)

        ' Rodrigues formula
        rotPoint = New coord((vpx * vx) + ((px - vpx * vx) * cosphi) + ((vy * pz - vz * py) * sinphi), (vpx * vy) + ((py - vpx * vy) * cosphi) + ((vz * px - vx * pz) * sinphi), (vpx * vz) + ((pz - vpx * vz) * cosphi) + ((vx * py - vy * px) * sinphi))

        Return rotPoint

    End Function

    Public Function arc_points(ByVal centre As coord, ByVal radius As Double, ByVal start As coord, ByVal finish As coord, Optional ByVal clockwise As Boolean = True, Optional ByVal n As Integer = 60) As coord()

        ' points on a circle of a give radius, subtended between given start and finish points

        ' calculates an arc of a circle given tha centre, start and finish bearing. In particular, it 
        ' caluclates the appropriate bearing range and then uses the circle_points function.

        ' clockwise is true if the arc is to be drawn in a clockwise direction

        Dim bearing1 As Double
        bearing1 = bearing(centre, start)

        Dim bearing2 As Double
        bearing2 = bearing(centre, finish)

        ' the bearing from the centre to the finish, plus 2pi to prevent negative angle, minux the bearing
        ' to the start. It's then possible to have a negative angle so we re-calc the angle to be between
        ' -2pi and 2pi

        Dim angle As Double
        ' With both bearings in (-π, π] the sum lies in (0, 4π), and Mod brings it into [0, 2π).
        ' Bearings 3 and -3 give 0.283 rad.
        angle = (bearing(centre, finish) + (2 * Math.PI) - bearing1) Mod (2 * Math.PI)

        ' if required, get an angle that is negative for drawing in a clockwise direction
        If clockwise = True Then
            ' Clockwise gives [-2π, 0), so equal bearings then give a full turn instead of
            ' nothing.
            angle = angle - (2 * Math.PI)
        End If

        ' scale the number of points to the angle of the arc
        n = (n * Math.Abs(angle)) / (2 * Math.PI)

        ' the radius as an angle
        Dim ang_rad As Double
        ang_rad = radius / (Earth_radius(centre.latitude) * Math.Cos(toRad(centre.latitude)))

        ' define a vector from the centre to the start
        Dim vec As New xyz(toRad(centre.longitude), toRad(centre.latitude))

        ' an array to hold the returned circle data
        Dim arc(n) As coord

        ' set the start and ends of the arc explicitly
        arc(0) = start

        ' calculate the co-ordinates for drawing the arc points
        Dim i As Integer
        Dim Increment As Double
        Dim pnt As xyz
        ' With the default n of 60 and a quarter turn, n becomes 15 and point i is turned by
        ' angle·i/15. Every point keeps the start's angular distance from the centre.
        For i = 1 To (n - 1)
            Increment = (angle * i) / n
            ' Each step rotates the original start, so rounding does not build up along the arc.
            pnt = New xyz(toRad(start.longitude), toRad(start.latitude))
            arc(i) = rotPoint(vec, pnt, Increment)
        Next

        ' If the scaled n rounds to 0, the array has one element and finish replaces start.
        arc(n) = finish

        arc_points = arc

    End Function

    ''' <summary>
    ''' Returns n + 2 points whose last equals the first, closing the ring as a KML LinearRing
    ''' needs. n must be positive, because 0 makes the step infinite.
    ''' </summary>
    Public Function circle_points(ByVal centre As coord, ByVal radius As Double, Optional ByVal n As Integer = 60, Optional ByVal offset As Double = 0.0) As coord()

        ' offset is the angle in degrees from the start

        Dim offs_rad As Double
        offs_rad = toRad(offset)
        Dim ang_rad As Double
        ' Turns metres along the parallel into a longitude angle, since a parallel's radius is
        ' R·cos(latitude). 1000 m at 60° gives about 3.14e-4 rad. At ±90° the divisor is zero.
        ang_rad = radius / (Earth_radius(centre.latitude) * Math.Cos(toRad(centre.latitude)))
        Dim vec As New xyz(toRad(centre.longitude), toRad(centre.latitude))
        ' The first point lies due east of the centre, which is where an offset of 0 starts.
        Dim pt As New xyz(toRad(centre.longitude) + ang_rad, toRad(centre.latitude))
        Dim cd(n + 1) As coord
        For i = 0 To n
            cd(i) = rotPoint(vec, pt, offs_rad + ((2 * Math.PI / n) * i))
        Next
        cd(n + 1) = cd(0)
        circle_points = cd

    End Function

    ''' <summary>
    ''' segments is the number of sides, and every vertex gets the same altitude.
    ''' </summary>
    Public Function kml_regular_polygon(ByVal centre As coord, ByVal meters As Double, ByVal altitude As Double, ByVal extrude As Integer, Optional ByVal alt_mode As String = "absolute", Optional ByVal segments As Integer = 30, Optional ByVal offset As Double = 0.0) As String

        Dim kml As String = "<Polygon>" & CRLF
        kml = kml & "  <extrude>" & CStr(extrude) & "</extrude>" & CRLF
        kml = kml & "  <altitudeMode>" & alt_mode & "</altitudeMode>" & CRLF
        kml = kml & "  <outerBoundaryIs><LinearRing><coordinates>" & CRLF

        For Each pt In circle_points(centre, meters, segments, offset)
            kml = kml & "    " & pt.longitude.ToString(Globalization.CultureInfo.InvariantCulture) & "," & pt.latitude.ToString(Globalization.CultureInfo.InvariantCulture) & "," & altitude.ToString(Globalization.CultureInfo.InvariantCulture) & CRLF
        Next

        kml = kml & "  </coordinates></LinearRing></outerBoundaryIs>" & CRLF
        kml = kml & "</Polygon>" & CRLF
        kml_regular_polygon = kml

    End Function

    Public Function kml_star(ByVal centre As coord, ByVal outer As Double, ByVal inner As Double, Optional ByVal segments As Integer = 10, Optional ByVal offset As Double = 0.0)

        Dim outer_cd() As coord
        outer_cd = circle_points(centre, outer, segments, offset)

        Dim inner_cd() As coord
        ' A turn of half a segment, in degrees, puts each inner point between two outer ones. 10
        ' segments give outer points every 36° and inner ones shifted by 18°.
        inner_cd = circle_points(centre, inner, segments, offset + (180 / segments))

        ' Alternates outer and inner points, starting with an outer tip and closing on it.
        Dim cd(segments * 2) As coord
        For i = 0 To segments - 1
            cd(i * 2) = outer_cd(i)
            cd((i * 2) + 1) = inner_cd(i)
        Next
        cd(segments * 2) = outer_cd(0)

        Dim kml As String = "<Polygon>" & CRLF
        kml = kml & "  <outerBoundaryIs><LinearRing><coordinates>" & CRLF

        For Each pt In cd
            kml = kml & "    " & pt.longitude.ToString(Globalization.CultureInfo.InvariantCulture) & "," & pt.latitude.ToString(Globalization.CultureInfo.InvariantCulture) & CRLF
        Next

        kml = kml & "  </coordinates></LinearRing></outerBoundaryIs>" & CRLF
        kml = kml & "</Polygon>" & CRLF

        kml_star = kml

    End Function

#Region "Structures"

    Structure xyz
        Dim x As Double
        Dim y As Double
        Dim z As Double

        Public Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub

        ''' <summary>
        ''' Arguments are in radians. phi is the colatitude, so the result is a unit vector.
        ''' </summary>
        Public Sub New(ByVal longitude As Double, ByVal latitude As Double)
            Dim theta As Double = longitude
            Dim phi As Double = (Math.PI / 2) - latitude

            Me.x = Math.Cos(theta) * Math.Sin(phi)
            Me.y = Math.Sin(theta) * Math.Sin(phi)
            Me.z = Math.Cos(phi)
        End Sub
    End Structure

    Structure coord
        Dim latitude As Double
        Dim longitude As Double

        ''' <summary>
        ''' Longitude comes first and latitude second.
        ''' </summary>
        Public Sub New(ByVal longitude As Double, ByVal latitude As Double)
            Me.latitude = latitude
            Me.longitude = longitude
        End Sub

        ''' <summary>
        ''' Expects a unit vector, since Acos needs z within [-1, 1]. The result is in degrees.
        ''' </summary>
        Public Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            If x = 0 Then
                Me.longitude = Math.PI / 2
            Else
                Me.longitude = Math.Atan(y / x)
            End If
            Dim roll As Double = Math.Acos(z)
            Me.latitude = Math.PI / 2 - roll
            ' Atan only gives (-π/2, π/2), so for x < 0 adding or subtracting π moves the angle
            ' into the left half. x = -1, y = 1 gives -π/4 + π, which is 135°.
            If x < 0 Then
                If y <= 0 Then
                    Me.longitude -= Math.PI
                Else
                    Me.longitude += Math.PI
                End If
            End If

            Me.longitude *= 180 / Math.PI
            Me.latitude *= 180 / Math.PI
        End Sub

        Public Sub New(ByVal p As xyz)
            Me.New(p.x, p.y, p.z)
        End Sub
    End Structure

#End Region

End Module
