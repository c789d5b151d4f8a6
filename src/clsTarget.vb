Imports MapWinGIS

''' <summary>
''' Keeps a growable array of circles and draws them as one drawing layer on an AxMap. Map and
''' MapUnits must be set before circles are added or drawn.
''' </summary>
Public Class clsTarget

#Region "Enumerations"

    ''' <summary>
    ''' The values are tenths of a millimetre and act as scale factors: PixelRadius multiplies the
    ''' radius by its unit value and divides by the MapUnits value. For example, a radius of 2 in
    ''' Kilometer on a Meter map gives 2 * 10000000 / 10000 = 2000 map units. A Degree is taken at
    ''' the equator.
    ''' </summary>
    Public Enum DistanceUnits
        Milimeter = 10
        Centimeter = 100
        Decimeter = 1000
        Meter = 10000
        Decometer = 100000
        Hectometer = 1000000
        Kilometer = 10000000
        Inch = 254
        Foot = 3048
        Yard = 9144
        Chain = 201168
        Furlong = 2011680
        Mile = 16093440
        Degree = 1113194908
    End Enum
#End Region

#Region "Structures"
    ''' <summary>
    ''' This is a Structure, so Circle(i) returns a copy. Changes to that copy reach the array only
    ''' when assigned back through the Circle setter.
    ''' </summary>
    Public Structure stCircle
        'Value by which circle center is specified
        Public Center As MapWinGIS.Point
        'Radius in DistanceUnits (Specified by RadiusUnits)
        Public Radius As Double
        'Inherit from DistanceUnits.  Specify the units of the radius.
        Public RadiusUnits As DistanceUnits

        'Drawing Properties
        Public LineColor As System.Drawing.Color
        Public FillColor As System.Drawing.Color
        Public Visible As Boolean
    End Structure
#End Region

#Region "Private Member Variables"
    'Circles array - must be dynamically dimensioned
    Private m_count As Integer = -1
    ''' <summary>
    ''' Holds indexes 0 to m_count. m_count is -1 when there are no circles.
    ''' </summary>
    Private m_circles() As stCircle

    'Drawing property flags
    Private m_Acquiring As Boolean

    'Handle of currently plotted drawing
    Private m_handle As Integer = -1

    'Link to active map for drawing
    Private m_Map As AxMapWinGIS.AxMap
    'Circle visibility (turns drawing on/off globally, used to hide temporarily
    Private m_Visible As Boolean

    ''' <summary>
    ''' Used when an Add overload takes no units, and in PixelRadius for circles with no unit (0).
    ''' </summary>
    Private m_DefaultRadiusUnits As DistanceUnits = DistanceUnits.Mile
    Private m_MapUnits As DistanceUnits
#End Region

#Region "Methods"
    ''' <summary>
    ''' Adds a circle to the collection where Location is specified as a Point
    ''' </summary>
    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double, _
     ByVal RadiusUnits As DistanceUnits, _
     ByVal LineColor As System.Drawing.Color, ByVal FillColor As System.Drawing.Color) As Boolean

        Dim Projcenter As New MapWinGIS.Point

        'Unless in acquisition mode, don't allow adding points
        If Me.m_Acquiring = False Then
            Add = False
            Exit Function
        End If

        'Resize circle array to make way for new point
        m_count = m_count + 1
        ' Preserve keeps the existing circles while the array grows by one slot.
        ReDim Preserve m_circles(m_count)

        'Convert the pixel value to map coordinates
        'NOTE: This must be done every time we place a circle
        'because this class doesn't get notification of zooms etc.
        If Me.m_Map Is Nothing Then
            Throw New ApplicationException("Please set the Map property to the ActiveX Map object.")
        End If
        ' Location is read as pixel coordinates and stored as projected coordinates, using the
        ' map's view at the time of the call.
        m_Map.PixelToProj(Location.x, Location.y, Projcenter.x, Projcenter.y)


        'Set parameters for new point
        With m_circles(m_count)
            .Center = Projcenter
            .Radius = Radius
            .RadiusUnits = RadiusUnits
            .LineColor = LineColor
            .FillColor = FillColor
            .Visible = True
        End With

        'Plot new target
        DrawTargets()
        Add = True

    End Function

    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double, _
     ByVal LineColor As System.Drawing.Color, ByVal FillColor As System.Drawing.Color) As Boolean

        ' Overloads without units take DefaultRadiusUnits as it stands at call time. Without a
        ' line colour they use Black. Without a fill colour they pass Color.Empty, which
        ' DrawTargets draws with no fill.
        Return Add(Location, Radius, Me.m_DefaultRadiusUnits, LineColor, FillColor)

    End Function

    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double, _
     ByVal RadiusUnits As DistanceUnits, _
     ByVal LineColor As System.Drawing.Color)

        Return Add(Location, Radius, RadiusUnits, LineColor, System.Drawing.Color.Empty)

    End Function
    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double, _
     ByVal LineColor As System.Drawing.Color)

        Return Add(Location, Radius, Me.m_DefaultRadiusUnits, LineColor, System.Drawing.Color.Empty)

    End Function
    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double, _
     ByVal RadiusUnits As DistanceUnits)

        Return Add(Location, Radius, RadiusUnits, System.Drawing.Color.Black, System.Drawing.Color.Empty)

    End Function
    Public Function Add(ByVal Location As MapWinGIS.Point, _
     ByVal Radius As Double)

        Return Add(Location, Radius, Me.m_DefaultRadiusUnits, System.Drawing.Color.Black, System.Drawing.Color.Empty)

    End Function
    ''' <summary>
    ''' Adds a circle to the collection where Location is specified by an X,Y
    ''' </summary>
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double, _
                        ByVal RadiusUnits As DistanceUnits, _
                        ByVal LineColor As System.Drawing.Color, ByVal FillColor As System.Drawing.Color)


        ' The X and Y overloads build a Point and go through the same pixel-to-projected
        ' conversion, so X and Y are pixel values too.
        Return Add(NewPoint(X, Y), Radius, RadiusUnits, LineColor, FillColor)

    End Function
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double, _
                        ByVal LineColor As System.Drawing.Color, ByVal FillColor As System.Drawing.Color)

        Return Add(NewPoint(X, Y), Radius, Me.m_DefaultRadiusUnits, LineColor, FillColor)

    End Function
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double, _
                        ByVal RadiusUnits As DistanceUnits, _
                        ByVal LineColor As System.Drawing.Color)

        Return Add(NewPoint(X, Y), Radius, RadiusUnits, LineColor, System.Drawing.Color.Empty)

    End Function
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double, _
                        ByVal LineColor As System.Drawing.Color)

        ' Goes through the four-argument Point overload, which supplies Color.Empty as the fill.
        Return Add(NewPoint(X, Y), Radius, Me.m_DefaultRadiusUnits, LineColor)

    End Function
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double, _
                        ByVal RadiusUnits As DistanceUnits)

        Return Add(NewPoint(X, Y), Radius, RadiusUnits, System.Drawing.Color.Black, System.Drawing.Color.Empty)

    End Function
    Public Function Add(ByVal X As Double, _
                        ByVal Y As Double, _
                        ByVal Radius As Double)

        Return Add(NewPoint(X, Y), Radius, Me.m_DefaultRadiusUnits, System.Drawing.Color.Black, System.Drawing.Color.Empty)

    End Function

    Private Function NewPoint(ByVal X As Double, ByVal Y As Double) As MapWinGIS.Point
        Dim NewCenter As New MapWinGIS.Point

        NewCenter.x = X
        NewCenter.y = Y

        Return NewCenter
    End Function
    ''' <summary>
    ''' Clears and redraws all visible circles
    ''' </summary>
    Public Sub DrawTargets()
        'Don't do anything if there are no circles to draw
        Dim Index As Integer
        ' With no circles it returns before touching the map, so Map need not be set yet.
        If m_count < 0 Then
            Exit Sub
        End If

        'Link to Map object for drawing
        If Me.m_Map Is Nothing Then
            Throw New ApplicationException("Please set the Map property to the ActiveX Map object.")
        End If

        'Clear and redraw new circles - needed b/c of resize
        If m_handle <> -1 Then
            ' Removes the previous layer, so each redraw replaces the earlier circles instead of
            ' stacking on them.
            m_Map.ClearDrawing(m_handle)
        End If

        ' The new handle is kept so the next redraw or Clear can remove this layer.
        m_handle = m_Map.NewDrawing(MapWinGIS.tkDrawReferenceList.dlSpatiallyReferencedList)

        For Index = 0 To m_count

            ' Hidden circles stay in the array and are skipped. The fill is drawn first and the
            ' outline second, so the outline stays on top. ToWin32 gives the colour as a Win32
            ' integer, which is converted to UInt32 for DrawCircle.
            With m_circles(Index)
                'Only draw if visible property is set
                If .Visible Then
                    'First, draw a filled circle
                    If Not .FillColor.Equals(System.Drawing.Color.Empty) Then
                        m_Map.DrawCircle(.Center.x, .Center.y, Me.PixelRadius(Index), Convert.ToUInt32(System.Drawing.ColorTranslator.ToWin32(.FillColor)), True)
                    End If
                    'Second, draw a same sized nonfilled circle on top of the filled circle to frame
                    m_Map.DrawCircle(.Center.x, .Center.y, Me.PixelRadius(Index), Convert.ToUInt32(System.Drawing.ColorTranslator.ToWin32(.LineColor)), False)
                End If
            End With
        Next Index

    End Sub


    ''' <summary>
    ''' Gives the radius in screen pixels at the current zoom, so the result changes whenever the
    ''' view changes. DrawTargets recomputes it on each redraw.
    ''' </summary>
    Public Function PixelRadius(ByVal CircleIndex As Integer) As Double
        Dim intX1 As Double, intY1 As Double, intY2 As Double
        Dim PixelDimension As Double

        With m_circles(CircleIndex)
            'Convert not specified
            If .RadiusUnits = 0 Then
                ' This writes back into the array, so a circle with no unit keeps
                ' DefaultRadiusUnits from its first draw onward.
                .RadiusUnits = Me.m_DefaultRadiusUnits
            End If

            'Translate radius definition to Projected coordinates
            Dim ProjRadiusY As Double
            ' Offsets the centre vertically by the radius in map units. MapUnits is the divisor,
            ' so it needs a nonzero unit. For example, a radius of 1 Mile on a Meter map puts this
            ' point 1 * 16093440 / 10000 = 1609.344 map units above the centre.
            ProjRadiusY = .Center.y + (.Radius * CInt(.RadiusUnits) / CInt(m_MapUnits))

            'Convert both projected points to pixel coords
            m_Map.ProjToPixel(.Center.x, ProjRadiusY, intX1, intY1)
            m_Map.ProjToPixel(.Center.x, .Center.y, intX1, intY2)

            'Set radius to pixel difference
            PixelDimension = Math.Abs(intY1 - intY2)

        End With
        ' The pixel radius is the vertical pixel distance between the centre and the offset point.
        Return PixelDimension
    End Function

#End Region

#Region "Main Object Methods (Clear, Hide, Show)"

    ''' <summary>
    ''' Removes the drawing and all circles. The handle is reset so the next DrawTargets opens a new
    ''' layer. Map must be set.
    ''' </summary>
    Public Sub Clear()
        'Clear dynamic drawing, reset counters
        m_Map.ClearDrawing(m_handle)
        Erase m_circles
        m_count = -1
        m_handle = -1
    End Sub

    ''' <summary>
    ''' Only changes the flags, so the circles stay on screen until DrawTargets runs again. ShowAll
    ''' works the same way.
    ''' </summary>
    Public Sub HideAll()
        'Don't do anything if there are no circles to draw
        Dim Index As Integer
        If m_count < 0 Then
            Exit Sub
        End If
        For Index = 0 To m_count
            m_circles(Index).Visible = False
        Next
    End Sub

    Public Sub ShowAll()
        'Show all
        Dim Index As Integer
        If m_count < 0 Then
            Exit Sub
        End If
        For Index = 0 To m_count
            m_circles(Index).Visible = True
        Next
    End Sub

#End Region

#Region "Main Object Properties (Individual Circle Properties)"

    ''' <summary>
    ''' Valid indexes run from 0 to Count inclusive. IsValidIndex throws outside that range.
    ''' </summary>
    Default Public Property Circle(ByVal CircleIndex As Integer) As stCircle
        Get
            If Not IsValidIndex(CircleIndex) Then
                Return New stCircle
            End If
            Return m_circles(CircleIndex)
        End Get
        Set(ByVal Value As stCircle)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            m_circles(CircleIndex) = Value
        End Set
    End Property

    'Drawing and display properties
    Property FillColor(ByVal CircleIndex As Integer) As System.Drawing.Color
        Get
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            Return m_circles(CircleIndex).FillColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            ' Setters change the stored circle only. Call DrawTargets to show the change.
            m_circles(CircleIndex).FillColor = Value
        End Set
    End Property
    Property LineColor(ByVal CircleIndex As Integer) As System.Drawing.Color
        Get
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            Return m_circles(CircleIndex).LineColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            m_circles(CircleIndex).LineColor = Value
        End Set
    End Property

    'Circle definition properties
    Property Radius(ByVal CircleIndex As Integer) As Double
        Get
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            Return m_circles(CircleIndex).Radius
        End Get
        Set(ByVal Value As Double)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            ' The radius is in the circle's RadiusUnits, not in map units or pixels.
            m_circles(CircleIndex).Radius = Value
        End Set
    End Property
    Property RadiusUnits(ByVal CircleIndex) As DistanceUnits
        Get
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            Return m_circles(CircleIndex).RadiusUnits
        End Get
        Set(ByVal Value As DistanceUnits)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            m_circles(CircleIndex).RadiusUnits = Value
        End Set
    End Property
    Property Center(ByVal CircleIndex) As MapWinGIS.Point
        Get
            'Check to see that the array is dimensioned
            If Not IsValidIndex(CircleIndex) Then
                Return Nothing
            End If
            Return m_circles(CircleIndex).Center
        End Get
        Set(ByVal Value As MapWinGIS.Point)
            If Not IsValidIndex(CircleIndex) Then
                Exit Property
            End If
            m_circles(CircleIndex).Center = Value
        End Set
    End Property

    'Convenience property setting wrapper for center
    Public Sub SetCenter(ByVal CircleIndex As Integer, ByVal X As Double, ByVal Y As Double)
        'Set the array by specifying indiv. points
        If Not IsValidIndex(CircleIndex) Then
            Exit Sub
        End If
        Dim NewCenter As New MapWinGIS.Point
        NewCenter.x = X
        NewCenter.y = Y
        ' Unlike Add, X and Y are stored as given, so they must already be projected coordinates.
        m_circles(CircleIndex).Center = NewCenter
    End Sub

    ''' <summary>
    ''' Never returns False: a negative index or one past m_count throws instead.
    ''' </summary>
    Private Function IsValidIndex(ByVal CircleIndex As Integer) As Boolean
        'Convenience function to check indexing

        'Check for a non-negative index
        If CircleIndex < 0 Then
            Throw New Exception("Must Specify postive index for CircleIndex.")
        End If

        'Check that the index is within the array
        If CircleIndex > m_count Then
            Throw New Exception("CircleIndex is outside the bounds of the array.")
        End If
        Return True
    End Function

#End Region

#Region "Basic Public Properties (Count, Acquisition)"
    ''' <summary>
    ''' Returns the highest index, not the number of circles: no circles give -1, and 3 circles give
    ''' 2.
    ''' </summary>
    ReadOnly Property Count() As Integer
        Get
            Count = m_count
        End Get
    End Property
    ''' <summary>
    ''' Must be True for any Add overload to store a circle.
    ''' </summary>
    Public Property Acquiring() As Boolean
        Get
            Acquiring = m_Acquiring
        End Get
        Set(ByVal Value As Boolean)
            m_Acquiring = Value
        End Set
    End Property
#End Region

#Region "Other Public Properties"
    ''' <summary>
    ''' The map that Add, DrawTargets and Clear work on.
    ''' </summary>
    Public Property Map() As AxMapWinGIS.AxMap
        Get
            Map = m_Map
        End Get
        Set(ByVal Value As AxMapWinGIS.AxMap)
            m_Map = Value
        End Set
    End Property

    ''' <summary>
    ''' Used as the divisor in PixelRadius. It holds the value 0 until it is set.
    ''' </summary>
    Public Property MapUnits() As DistanceUnits
        Get
            MapUnits = m_MapUnits
        End Get
        Set(ByVal Value As DistanceUnits)
            m_MapUnits = Value
        End Set
    End Property

    Public Property DefaultRadiusUnits() As DistanceUnits
        Get
            DefaultRadiusUnits = m_DefaultRadiusUnits
        End Get
        Set(ByVal Value As DistanceUnits)
            m_DefaultRadiusUnits = Value
        End Set
    End Property

#End Region

End Class
