' Stand-in for MapWindow's MapWinGeoProc library (not served by any registry): the calls the program
' makes, doing the work through ProjNET (coordinate transforms) and NetTopologySuite (geometry).
Imports System.Globalization
Imports NetTopologySuite.Geometries
Imports NetTopologySuite.Operation.Buffer
Imports ProjNet.CoordinateSystems
Imports ProjNet.CoordinateSystems.Transformations

Namespace MapWinGeoProc

    ''' <summary>
    ''' ProjectPoint parses each proj4 string into a key map and ToWkt rebuilds it as WKT for
    ''' ProjNET. A TOWGS84 shift enters both systems only when each side yields one, either from a
    ''' towgs84 key or from a known datum. BufferLine and ClipShapesWithPolygon convert MapWinGIS
    ''' shapes to single geometries and back. The failures these methods check or catch leave their
    ''' message in Error.LastMessage for GetLastErrorMsg.
    ''' </summary>
    Public Class Enumerations
        Public Enum Buffer_LineSide
            Buffer_Both = 0
            Buffer_Left = 1
            Buffer_Right = 2
        End Enum
        Public Enum Buffer_CapStyle
            Buffer_Rounded = 0
            Buffer_Flat = 1
            Buffer_Square = 2
        End Enum
    End Class

    Public Enum UnitOfMeasure
        DecimalDegrees
        Meters
        Feet
        Kilometers
        Miles
        NauticalMiles
        Yards
        Centimeters
        Millimeters
        Inches
    End Enum

    Public Class UnitConverter
        ''' <summary>The unit named by the text (case and spaces ignored); Meters when it names none.</summary>
        Public Shared Function StringToUOM(ByVal UOM As String) As UnitOfMeasure
            Dim u As UnitOfMeasure
            If [Enum].TryParse(Replace(If(UOM, ""), " ", ""), True, u) Then Return u
            Return UnitOfMeasure.Meters
        End Function
    End Class

    Public Class [Error]
        Friend Shared LastMessage As String = ""
        Public Shared Function GetLastErrorMsg() As String
            Return LastMessage
        End Function
    End Class

    Public Class SpatialReference

        ''' <summary>The UTM zone (1 to 60) of a longitude.</summary>
        Public Shared Function GetUTMZone(ByVal Longitude As Double) As Integer
            Return Math.Max(1, Math.Min(60, CInt(Math.Floor((Longitude + 180) / 6)) + 1))
        End Function

        Private Shared Function Parse(ByVal proj4 As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part In If(proj4, "").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim kv() As String = part.TrimStart("+"c).Split(New Char() {"="c}, 2)
                d(kv(0)) = If(kv.Length > 1, kv(1), "")
            Next
            Return d
        End Function

        Private Shared Function Num(ByVal d As Dictionary(Of String, String), ByVal key As String, ByVal def As Double) As Double
            Return If(d.ContainsKey(key), Double.Parse(d(key), CultureInfo.InvariantCulture), def)
        End Function

        Private Shared Function F(ByVal v As Double) As String
            Return v.ToString("R", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Semi-major axis and inverse flattening of the proj4 ellipsoid names the program uses.</summary>
        Private Shared Function Ellipsoid(ByVal name As String) As Double()
            Select Case LCase(name)
                Case "grs80" : Return {6378137, 298.257222101}
                Case "clrk66" : Return {6378206.4, 294.978698213898}
                Case "wgs72" : Return {6378135, 298.26}
                Case "intl" : Return {6378388, 297}
                Case "bessel" : Return {6377397.155, 299.1528128}
                Case "clrk80" : Return {6378249.145, 293.465}
                Case "airy" : Return {6377563.396, 299.3249646}
                Case Else : Return {6378137, 298.257223563}
            End Select
        End Function

        ''' <summary>Builds the coordinate system of a proj4 string as WKT; towgs84 only when both sides have one.</summary>
        Private Shared Function ToWkt(ByVal d As Dictionary(Of String, String), ByVal shift As Boolean) As String
            Dim ellps As String = If(d.ContainsKey("ellps"), d("ellps"), "WGS84")
            Dim datum As String = If(d.ContainsKey("datum"), d("datum"), "")
            If UCase(datum) = "NAD83" AndAlso Not d.ContainsKey("ellps") Then ellps = "GRS80"
            If UCase(datum) = "NAD27" AndAlso Not d.ContainsKey("ellps") Then ellps = "clrk66"
            Dim e() As Double = Ellipsoid(ellps)
            Dim towgs As String = ""
            If shift Then towgs = ",TOWGS84[" & String.Join(",", (ToWgs84(d) & ",0,0,0,0").Split(","c).Take(7)) & "]"
            Dim geo As String = "GEOGCS[""geo"",DATUM[""d"",SPHEROID[""" & ellps & """," & F(e(0)) & "," & F(e(1)) & "]" & towgs &
                "],PRIMEM[""Greenwich"",0],UNIT[""degree"",0.0174532925199433]]"
            Dim proj As String = If(d.ContainsKey("proj"), LCase(d("proj")), "longlat")
            If proj = "longlat" OrElse proj = "latlong" Then Return geo
            Dim unit As Double = Num(d, "to_meter", 1)
            If d.ContainsKey("units") Then
                Select Case LCase(d("units"))
                    Case "us-ft" : unit = 1200 / 3937
                    Case "ft" : unit = 0.3048
                    Case "km" : unit = 1000
                End Select
            End If
            Dim prm As New List(Of String)
            Dim projection As String
            If proj = "utm" Then
                projection = "Transverse_Mercator"
                prm.Add("latitude_of_origin,0")
                prm.Add("central_meridian," & F(-183 + 6 * Num(d, "zone", 1)))
                prm.Add("scale_factor,0.9996")
                prm.Add("false_easting,500000")
                prm.Add("false_northing," & If(d.ContainsKey("south"), "10000000", "0"))
                unit = 1
            Else
                projection = If(proj = "lcc", "Lambert_Conformal_Conic_2SP", "Transverse_Mercator")
                If proj = "lcc" Then
                    prm.Add("standard_parallel_1," & F(Num(d, "lat_1", 0)))
                    prm.Add("standard_parallel_2," & F(Num(d, "lat_2", Num(d, "lat_1", 0))))
                Else
                    prm.Add("scale_factor," & F(Num(d, "k_0", Num(d, "k", 1))))
                End If
                prm.Add("latitude_of_origin," & F(Num(d, "lat_0", 0)))
                prm.Add("central_meridian," & F(Num(d, "lon_0", 0)))
                ' false easting and northing are given in metres in proj4 and in the unit in WKT
                prm.Add("false_easting," & F(Num(d, "x_0", 0) / unit))
                prm.Add("false_northing," & F(Num(d, "y_0", 0) / unit))
            End If
            Return "PROJCS[""proj""," & geo & ",PROJECTION[""" & projection & """]," &
                String.Join(",", prm.Select(Function(p) "PARAMETER[""" & p.Split(","c)(0) & """," & p.Split(","c)(1) & "]")) &
                ",UNIT[""unit""," & F(unit) & "]]"
        End Function

        Private Shared Function ToWgs84(ByVal d As Dictionary(Of String, String)) As String
            If d.ContainsKey("towgs84") Then Return d("towgs84")
            Dim datum As String = If(d.ContainsKey("datum"), UCase(d("datum")), "")
            If datum = "NAD83" OrElse datum = "WGS84" Then Return "0,0,0"
            If datum = "NAD27" Then Return "-8,160,176"
            Return Nothing
        End Function

        Private Shared Function Geographic(ByVal cs As CoordinateSystem) As CoordinateSystem
            If TypeOf cs Is ProjectedCoordinateSystem Then Return CType(cs, ProjectedCoordinateSystem).GeographicCoordinateSystem
            Return cs
        End Function

        Private Shared Function Transform(ByVal fromCs As CoordinateSystem, ByVal toCs As CoordinateSystem, ByVal xy() As Double) As Double()
            If fromCs Is toCs Then Return xy
            Return New CoordinateTransformationFactory().CreateFromCoordinateSystems(fromCs, toCs).MathTransform.Transform(xy)
        End Function

        ''' <summary>Transforms x, y from one proj4 coordinate system to another, in place.</summary>
        Public Shared Function ProjectPoint(ByRef x As Double, ByRef y As Double, ByVal sourceProj As String, ByVal destProj As String) As Boolean
            ' Only the proj4 keys read by ToWkt are understood here: longlat, utm and lcc, with
            ' any other proj treated as transverse Mercator. MapWinGeoProc hands the strings to
            ' the proj4 library, which handles many more projections.
            Try
                Dim src = Parse(sourceProj), dst = Parse(destProj)
                Dim shift As Boolean = ToWgs84(src) IsNot Nothing AndAlso ToWgs84(dst) IsNot Nothing
                Dim factory As New CoordinateSystemFactory()
                Dim srcCs As CoordinateSystem = factory.CreateFromWkt(ToWkt(src, shift))
                Dim dstCs As CoordinateSystem = factory.CreateFromWkt(ToWkt(dst, shift))
                Dim r() As Double = {x, y}
                If shift Then
                    r = Transform(srcCs, dstCs, r)
                Else
                    ' Without a datum shift the longitude and latitude carry over between the two ellipsoids.
                    r = Transform(srcCs, Geographic(srcCs), r)
                    r = Transform(Geographic(dstCs), dstCs, r)
                End If
                x = r(0)
                y = r(1)
                Return True
            Catch ex As Exception
                [Error].LastMessage = ex.Message
                Return False
            End Try
        End Function
    End Class

    Public Class SpatialOperations
        Private Shared ReadOnly Factory As New GeometryFactory()

        Private Shared Function Coords(ByVal shp As MapWinGIS.Shape) As Coordinate()
            Dim c As New List(Of Coordinate)
            For i As Integer = 0 To shp.numPoints - 1
                c.Add(New Coordinate(shp.Point(i).X, shp.Point(i).Y))
            Next
            Return c.ToArray()
        End Function

        Private Shared Function ToShape(ByVal coords As Coordinate(), ByVal type As MapWinGIS.ShpfileType) As MapWinGIS.Shape
            Dim shp As New MapWinGIS.Shape With {.ShapeType = type}
            For Each c In coords
                shp.InsertPoint(New MapWinGIS.Point With {.X = c.X, .Y = c.Y}, shp.numPoints)
            Next
            Return shp
        End Function

        ''' <summary>A new polygon around the line at the given distance (both sides, rounded ends).</summary>
        Public Shared Function BufferLine(ByVal Line As MapWinGIS.Shape, ByVal Distance As Double, ByVal Side As Enumerations.Buffer_LineSide, ByVal CapStyle As Enumerations.Buffer_CapStyle, ByRef Result As MapWinGIS.Shape) As Boolean
            Result = New MapWinGIS.Shape With {.ShapeType = MapWinGIS.ShpfileType.SHP_POLYGON}
            If Line Is Nothing OrElse Line.numPoints < 2 Then
                [Error].LastMessage = "The line has fewer than two points"
                Return False
            End If
            Dim prm As New BufferParameters With {.EndCapStyle = If(CapStyle = Enumerations.Buffer_CapStyle.Buffer_Rounded, EndCapStyle.Round, If(CapStyle = Enumerations.Buffer_CapStyle.Buffer_Flat, EndCapStyle.Flat, EndCapStyle.Square))}
            If Side <> Enumerations.Buffer_LineSide.Buffer_Both Then prm.IsSingleSided = True
            Dim g As Geometry = Factory.CreateLineString(Coords(Line)).Buffer(If(Side = Enumerations.Buffer_LineSide.Buffer_Right, -Distance, Distance), prm)
            Dim largest As Polygon = Nothing
            For i As Integer = 0 To g.NumGeometries - 1
                Dim p = TryCast(g.GetGeometryN(i), Polygon)
                If p IsNot Nothing AndAlso (largest Is Nothing OrElse p.Area > largest.Area) Then largest = p
            Next
            If largest IsNot Nothing Then Result = ToShape(largest.ExteriorRing.Coordinates, MapWinGIS.ShpfileType.SHP_POLYGON)
            Return True
        End Function

        ''' <summary>Writes to a new shapefile the parts of the input's shapes that lie inside the polygon.</summary>
        Public Shared Function ClipShapesWithPolygon(ByVal InputSFPath As String, ByVal ClipPolygon As MapWinGIS.Shape, ByVal ResultSFPath As String) As Boolean
            Dim inSf As New MapWinGIS.Shapefile
            If Not inSf.Open(InputSFPath) Then
                [Error].LastMessage = inSf.ErrorMsg(inSf.LastErrorCode)
                Return False
            End If
            Dim outSf As New MapWinGIS.Shapefile
            If Not outSf.CreateNew(ResultSFPath, inSf.ShapefileType) Then
                [Error].LastMessage = outSf.ErrorMsg(outSf.LastErrorCode)
                Return False
            End If
            For f As Integer = 0 To inSf.NumFields - 1
                outSf.EditInsertField(New MapWinGIS.Field With {.Name = inSf.Field(f).Name, .Type = inSf.Field(f).Type, .Width = inSf.Field(f).Width}, f)
            Next
            Dim ring As Coordinate() = Coords(ClipPolygon)
            If ring.Length > 0 AndAlso Not ring(0).Equals2D(ring(ring.Length - 1)) Then ring = ring.Concat({ring(0).Copy()}).ToArray()
            Dim clip As Geometry = Factory.CreatePolygon(ring)
            For s As Integer = 0 To inSf.NumShapes - 1
                Dim shp As MapWinGIS.Shape = inSf.Shape(s)
                Dim g As Geometry
                If shp.ShapeType = MapWinGIS.ShpfileType.SHP_POINT Then g = Factory.CreatePoint(Coords(shp)(0)) Else g = Factory.CreateLineString(Coords(shp))
                Dim inside As Geometry = g.Intersection(clip)
                For p As Integer = 0 To inside.NumGeometries - 1
                    If inside.GetGeometryN(p).IsEmpty Then Continue For
                    Dim idx As Integer = outSf.NumShapes
                    outSf.EditInsertShape(ToShape(inside.GetGeometryN(p).Coordinates, shp.ShapeType), idx)
                    For f As Integer = 0 To inSf.NumFields - 1
                        outSf.EditCellValue(f, idx, inSf.CellValue(f, s))
                    Next
                Next
            Next
            If Not outSf.StopEditingShapes(True, True) Then
                [Error].LastMessage = outSf.ErrorMsg(outSf.LastErrorCode)
                Return False
            End If
            outSf.Close()
            inSf.Close()
            Return True
        End Function
    End Class
End Namespace
