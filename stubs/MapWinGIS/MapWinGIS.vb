' Stand-in for the MapWinGIS ActiveX library (Windows only, not to be had here): the geometry and
' shapefile types the program calls, with only the members it calls. The shapefile format itself is
' read and written by NetTopologySuite.IO.Esri.Shapefile.
Imports NetTopologySuite.Geometries
Imports NetTopologySuite.IO.Esri
Imports NetTopologySuite.IO.Esri.Dbf
Imports NetTopologySuite.IO.Esri.Dbf.Fields
Imports NetTopologySuite.IO.Esri.Shapefiles.Writers

Namespace MapWinGIS

    ''' <summary>
    ''' Keeps a whole shapefile in memory as two parallel lists, shapes and attribute rows, filled
    ''' by Open and written back in full by Save. Save runs only when StopEditingShapes or
    ''' StopEditingTable is called while editing. Row i always belongs to shape i, because
    ''' EditInsertShape inserts both at the same index and EditInsertField widens every row. Only
    ''' point, polyline and polygon types are mapped, each shape is written as one part, and a
    ''' polygon keeps only its outer ring. A failure stores a code and a message, which
    ''' LastErrorCode and ErrorMsg then report.
    ''' </summary>
    Public Enum ShpfileType
        SHP_NULLSHAPE = 0
        SHP_POINT = 1
        SHP_POLYLINE = 3
        SHP_POLYGON = 5
    End Enum

    Public Enum FieldType
        STRING_FIELD = 0
        INTEGER_FIELD = 1
        DOUBLE_FIELD = 2
    End Enum

    Public Enum tkDrawReferenceList
        dlScreenReferencedList = 0
        dlSpatiallyReferencedList = 1
    End Enum

    Public Class Point
        Public Property X As Double
        Public Property Y As Double
        Public Property Z As Double
    End Class

    Public Class Extents
        Private m_b(5) As Double

        Public Sub SetBounds(ByVal xMin As Double, ByVal yMin As Double, ByVal zMin As Double, ByVal xMax As Double, ByVal yMax As Double, ByVal zMax As Double)
            m_b = New Double() {xMin, yMin, zMin, xMax, yMax, zMax}
        End Sub

        Public ReadOnly Property xMin As Double
            Get
                Return m_b(0)
            End Get
        End Property
        Public ReadOnly Property yMin As Double
            Get
                Return m_b(1)
            End Get
        End Property
        Public ReadOnly Property xMax As Double
            Get
                Return m_b(3)
            End Get
        End Property
        Public ReadOnly Property yMax As Double
            Get
                Return m_b(4)
            End Get
        End Property
    End Class

    Public Class Shape
        Private ReadOnly m_points As New List(Of Point)

        Public Property ShapeType As ShpfileType

        Public ReadOnly Property numPoints As Integer
            Get
                Return m_points.Count
            End Get
        End Property

        ''' <summary>The stored point itself, so its X and Y can be set through it; Nothing past the end.</summary>
        Public ReadOnly Property Point(ByVal PointIndex As Integer) As Point
            Get
                If PointIndex < 0 OrElse PointIndex >= m_points.Count Then Return Nothing
                Return m_points(PointIndex)
            End Get
        End Property

        Public Function InsertPoint(ByVal NewPoint As Point, ByRef PointIndex As Integer) As Boolean
            If NewPoint Is Nothing OrElse PointIndex < 0 OrElse PointIndex > m_points.Count Then Return False
            m_points.Insert(PointIndex, NewPoint)
            Return True
        End Function

        Public ReadOnly Property Extents As Extents
            Get
                Dim ext As New Extents
                If m_points.Count > 0 Then
                    ext.SetBounds(m_points.Min(Function(p) p.X), m_points.Min(Function(p) p.Y), 0, m_points.Max(Function(p) p.X), m_points.Max(Function(p) p.Y), 0)
                End If
                Return ext
            End Get
        End Property

        ''' <summary>Planar area of a polygon (shoelace formula); 0 for other shape types.</summary>
        Public ReadOnly Property Area As Double
            Get
                If ShapeType <> ShpfileType.SHP_POLYGON OrElse m_points.Count < 3 Then Return 0
                Dim sum As Double = 0
                For i As Integer = 0 To m_points.Count - 1
                    Dim a As Point = m_points(i), b As Point = m_points((i + 1) Mod m_points.Count)
                    sum += a.X * b.Y - b.X * a.Y
                Next
                Return Math.Abs(sum) / 2
            End Get
        End Property
    End Class

    Public Class Field
        Public Property Name As String = ""
        Public Property Type As FieldType = FieldType.STRING_FIELD
        Public Property Width As Integer = 10
    End Class

    Public Class FieldClass
        Inherits Field
    End Class

    ''' <summary>A shapefile held in memory; the .shp, .shx and .dbf files are written when edits are applied.</summary>
    Public Class ShapefileClass
        Private m_filename As String = ""
        Private m_type As ShpfileType
        Private ReadOnly m_fields As New List(Of Field)
        Private ReadOnly m_shapes As New List(Of Shape)
        Private ReadOnly m_rows As New List(Of List(Of Object))
        Private m_editingShapes As Boolean
        Private m_editingTable As Boolean
        Private m_lastError As Integer
        Private m_lastMessage As String = ""

        ''' <summary>
        ''' Projection is only a stored string in this stub: Open reads no .prj file and Save writes
        ''' none, whereas MapWinGIS loads and writes the projection with the shapefile.
        ''' </summary>
        Public Property Projection As String = ""

        Public ReadOnly Property Filename As String
            Get
                Return m_filename
            End Get
        End Property

        Public ReadOnly Property ShapefileType As ShpfileType
            Get
                Return m_type
            End Get
        End Property

        Public ReadOnly Property NumShapes As Integer
            Get
                Return m_shapes.Count
            End Get
        End Property

        Public ReadOnly Property NumFields As Integer
            Get
                Return m_fields.Count
            End Get
        End Property

        Public ReadOnly Property Shape(ByVal ShapeIndex As Integer) As Shape
            Get
                If ShapeIndex < 0 OrElse ShapeIndex >= m_shapes.Count Then Return Nothing
                Return m_shapes(ShapeIndex)
            End Get
        End Property

        Public ReadOnly Property Field(ByVal FieldIndex As Integer) As Field
            Get
                If FieldIndex < 0 OrElse FieldIndex >= m_fields.Count Then Return Nothing
                Return m_fields(FieldIndex)
            End Get
        End Property

        Public ReadOnly Property CellValue(ByVal FieldIndex As Integer, ByVal ShapeIndex As Integer) As Object
            Get
                If FieldIndex < 0 OrElse FieldIndex >= m_fields.Count OrElse ShapeIndex < 0 OrElse ShapeIndex >= m_rows.Count Then Return Nothing
                Return m_rows(ShapeIndex)(FieldIndex)
            End Get
        End Property

        Public ReadOnly Property LastErrorCode As Integer
            Get
                Return m_lastError
            End Get
        End Property

        ''' <summary>
        ''' Any code but 0 gives back the last stored message, so the argument hardly matters here,
        ''' unlike MapWinGIS, where each error code maps to its own text.
        ''' </summary>
        Public Function ErrorMsg(ByVal ErrorCode As Integer) As String
            If ErrorCode = 0 Then Return "No Error"
            Return m_lastMessage
        End Function

        Private Function Fail(ByVal Code As Integer, ByVal Message As String) As Boolean
            m_lastError = Code
            m_lastMessage = Message
            Return False
        End Function

        Private Sub Reset(ByVal ShpfileName As String, ByVal ShapeType As ShpfileType)
            m_filename = ShpfileName
            m_type = ShapeType
            m_fields.Clear()
            m_shapes.Clear()
            m_rows.Clear()
            m_lastError = 0
        End Sub

        ''' <summary>Starts an empty shapefile in editing mode; nothing is on disk until the edits are applied.</summary>
        Public Function CreateNew(ByVal ShapefileName As String, ByVal ShapefileType As ShpfileType) As Boolean
            Reset(IO.Path.ChangeExtension(IO.Path.GetFullPath(ShapefileName), ".shp"), ShapefileType)
            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(m_filename)) Then Return Fail(1, "The folder of " & ShapefileName & " does not exist")
            m_editingShapes = True
            m_editingTable = True
            Return True
        End Function

        Public Function Open(ByVal ShapefileName As String, Optional ByVal cBack As Object = Nothing) As Boolean
            Dim path As String = IO.Path.GetFullPath(ShapefileName)
            ' The file name is kept only once the file is read, so a failed Open is never saved over.
            Reset("", ShpfileType.SHP_NULLSHAPE)
            m_editingShapes = False
            m_editingTable = False
            If Not IO.File.Exists(path) Then Return Fail(2, "File not found: " & ShapefileName)
            Try
                Using reader = NetTopologySuite.IO.Esri.Shapefile.OpenRead(path)
                    m_type = FromEsri(reader.ShapeType)
                    For i As Integer = 0 To reader.Fields.Count - 1
                        Dim df As DbfField = reader.Fields(i)
                        Dim f As New Field With {.Name = df.Name, .Width = df.Length, .Type = FieldType.STRING_FIELD}
                        If df.FieldType = DbfType.Numeric AndAlso df.NumericScale = 0 Then f.Type = FieldType.INTEGER_FIELD
                        If (df.FieldType = DbfType.Numeric AndAlso df.NumericScale > 0) OrElse df.FieldType = DbfType.Float Then f.Type = FieldType.DOUBLE_FIELD
                        m_fields.Add(f)
                    Next
                    While reader.Read()
                        m_shapes.Add(ToShape(reader.Geometry))
                        m_rows.Add(New List(Of Object)(reader.Fields.GetValues()))
                    End While
                End Using
                m_filename = path
                Return True
            Catch ex As Exception
                Reset("", ShpfileType.SHP_NULLSHAPE)
                Return Fail(3, ex.Message)
            End Try
        End Function

        Public Function Close() As Boolean
            Reset("", ShpfileType.SHP_NULLSHAPE)
            m_editingShapes = False
            m_editingTable = False
            Return True
        End Function

        ''' <summary>
        ''' The callback arguments of this and the other methods are ignored in this stub, while
        ''' MapWinGIS reports progress through them.
        ''' </summary>
        Public Function StartEditingShapes(Optional ByVal StartEditTable As Boolean = True, Optional ByVal cBack As Object = Nothing) As Boolean
            m_editingShapes = True
            If StartEditTable Then m_editingTable = True
            Return True
        End Function

        Public Function StartEditingTable(Optional ByVal cBack As Object = Nothing) As Boolean
            m_editingTable = True
            Return True
        End Function

        ''' <summary>Writes the files when the shapes or the table were being edited; a quiet no-op otherwise.</summary>
        Public Function StopEditingShapes(Optional ByVal ApplyChanges As Boolean = True, Optional ByVal StopEditTable As Boolean = True, Optional ByVal cBack As Object = Nothing) As Boolean
            If Not (m_editingShapes Or m_editingTable) Then Return True
            m_editingShapes = False
            If StopEditTable Then m_editingTable = False
            If ApplyChanges Then Return Save()
            Return True
        End Function

        ''' <summary>Writes the files when the table was being edited; a quiet no-op when it was not.</summary>
        Public Function StopEditingTable(Optional ByVal ApplyChanges As Boolean = True, Optional ByVal cBack As Object = Nothing) As Boolean
            If Not m_editingTable Then Return True
            m_editingTable = False
            If ApplyChanges Then Return Save()
            Return True
        End Function

        ''' <summary>Inserts a column; existing rows get an empty cell at that position.</summary>
        Public Function EditInsertField(ByVal NewField As Field, ByRef FieldIndex As Integer, Optional ByVal cBack As Object = Nothing) As Boolean
            If NewField Is Nothing Then Return Fail(4, "No field given")
            FieldIndex = Math.Max(0, Math.Min(FieldIndex, m_fields.Count))
            m_fields.Insert(FieldIndex, NewField)
            For Each row In m_rows
                row.Insert(FieldIndex, Nothing)
            Next
            Return True
        End Function

        ''' <summary>
        ''' This stub inserts shapes, fields and cell values whether or not editing was started,
        ''' whereas MapWinGIS refuses such edits with a not-in-edit-mode error.
        ''' </summary>
        Public Function EditInsertShape(ByVal NewShape As Shape, ByRef ShapeIndex As Integer) As Boolean
            If NewShape Is Nothing Then Return Fail(5, "No shape given")
            ShapeIndex = Math.Max(0, Math.Min(ShapeIndex, m_shapes.Count))
            m_shapes.Insert(ShapeIndex, NewShape)
            m_rows.Insert(ShapeIndex, New List(Of Object)(New Object(m_fields.Count - 1) {}))
            Return True
        End Function

        Public Function EditCellValue(ByVal FieldIndex As Integer, ByVal ShapeIndex As Integer, ByVal NewVal As Object) As Boolean
            If FieldIndex < 0 OrElse FieldIndex >= m_fields.Count Then Return Fail(6, "Field index " & FieldIndex & " does not exist")
            If ShapeIndex < 0 OrElse ShapeIndex >= m_rows.Count Then Return Fail(7, "Shape index " & ShapeIndex & " does not exist")
            m_rows(ShapeIndex)(FieldIndex) = NewVal
            Return True
        End Function

        Private Function Save() As Boolean
            If m_filename = "" Then Return Fail(8, "The shapefile has no file name")
            Try
                Dim defs As New List(Of DbfField)
                For Each f In m_fields
                    Select Case f.Type
                        Case FieldType.INTEGER_FIELD : defs.Add(New DbfNumericInt32Field(f.Name))
                        Case FieldType.DOUBLE_FIELD : defs.Add(New DbfNumericDoubleField(f.Name, Math.Max(f.Width, 18), 6))
                        Case Else : defs.Add(New DbfCharacterField(f.Name, If(f.Width > 0, Math.Min(f.Width, 254), 50)))
                    End Select
                Next
                Dim esriType As ShapeType = If(m_type = ShpfileType.SHP_POINT, ShapeType.Point, If(m_type = ShpfileType.SHP_POLYLINE, ShapeType.PolyLine, ShapeType.Polygon))
                Using writer = NetTopologySuite.IO.Esri.Shapefile.OpenWrite(m_filename, New ShapefileWriterOptions(esriType, defs.ToArray()))
                    For i As Integer = 0 To m_shapes.Count - 1
                        writer.Geometry = ToGeometry(m_shapes(i))
                        For j As Integer = 0 To defs.Count - 1
                            writer.Fields(j).Value = ToDbfValue(m_fields(j), m_rows(i)(j))
                        Next
                        writer.Write()
                    Next
                End Using
                m_lastError = 0
                Return True
            Catch ex As Exception
                Return Fail(9, ex.Message)
            End Try
        End Function

        Private Shared Function ToDbfValue(ByVal f As Field, ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            Try
                Select Case f.Type
                    Case FieldType.INTEGER_FIELD : Return CInt(v)
                    Case FieldType.DOUBLE_FIELD : Return CDbl(v)
                    Case Else
                        Dim s As String = CStr(v)
                        Dim w As Integer = If(f.Width > 0, Math.Min(f.Width, 254), 50)
                        Return If(s.Length > w, s.Substring(0, w), s)
                End Select
            Catch ex As InvalidCastException
                Return Nothing
            End Try
        End Function

        Private Shared ReadOnly Factory As New GeometryFactory()

        Private Function ToGeometry(ByVal shp As Shape) As Geometry
            Dim coords As New List(Of Coordinate)
            For i As Integer = 0 To shp.numPoints - 1
                coords.Add(New Coordinate(shp.Point(i).X, shp.Point(i).Y))
            Next
            Select Case m_type
                Case ShpfileType.SHP_POINT
                    If coords.Count = 0 Then Return Nothing
                    Return Factory.CreatePoint(coords(0))
                Case ShpfileType.SHP_POLYLINE
                    If coords.Count < 2 Then Return Nothing
                    Return Factory.CreateMultiLineString(New LineString() {Factory.CreateLineString(coords.ToArray())})
                Case Else
                    If coords.Count < 3 Then Return Nothing
                    If Not coords(0).Equals2D(coords(coords.Count - 1)) Then coords.Add(coords(0).Copy())
                    If coords.Count < 4 Then Return Nothing
                    Return Factory.CreateMultiPolygon(New Polygon() {Factory.CreatePolygon(coords.ToArray())})
            End Select
        End Function

        Private Function ToShape(ByVal g As Geometry) As Shape
            Dim shp As New Shape With {.ShapeType = m_type}
            If g Is Nothing OrElse g.IsEmpty Then Return shp
            Dim coords As Coordinate() = g.Coordinates
            If TypeOf g.GetGeometryN(0) Is Polygon Then coords = CType(g.GetGeometryN(0), Polygon).ExteriorRing.Coordinates
            For Each c In coords
                shp.InsertPoint(New Point With {.X = c.X, .Y = c.Y}, shp.numPoints)
            Next
            Return shp
        End Function

        Private Shared Function FromEsri(ByVal t As ShapeType) As ShpfileType
            If t.IsPoint() Then Return ShpfileType.SHP_POINT
            If t.IsPolyLine() Then Return ShpfileType.SHP_POLYLINE
            If t.IsPolygon() Then Return ShpfileType.SHP_POLYGON
            Return ShpfileType.SHP_NULLSHAPE
        End Function
    End Class

    Public Class Shapefile
        Inherits ShapefileClass
    End Class

End Namespace
