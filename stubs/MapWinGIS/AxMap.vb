' Stand-in for the AxMapWinGIS.AxMap ActiveX map control (a renderer, Windows only): a plain
' WinForms control that holds the map's layers and drawings and draws them simply. Its pixel and
' map coordinates follow the linear transform between the control's size and its extents (y up).
Imports MapWinGIS

Namespace AxMapWinGIS

    Public Enum tkHJustification
        hjLeft = 0
        hjCenter = 1
        hjRight = 2
    End Enum

    Public Class AxMap
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Class Layer
            Public Handle As Integer
            Public Item As Object
            Public Name As String = ""
            Public Visible As Boolean = True
            Public Hidden As New HashSet(Of Integer)
            Public Labels As New List(Of Tuple(Of String, UInteger, Double, Double, tkHJustification))
            Public FontName As String = "Arial"
            Public FontSize As Integer = 8
        End Class

        ''' <summary>A circle, or a text when Text is set.</summary>
        Private Class Circle
            Public X, Y, Radius As Double
            Public Color As UInteger
            Public Fill As Boolean
            Public Text, FontName As String
            Public FontSize As Integer
        End Class

        Private ReadOnly m_layers As New List(Of Layer)
        Private ReadOnly m_drawings As New Dictionary(Of Integer, List(Of Circle))
        Private m_nextHandle As Integer
        Private m_nextDrawing As Integer
        Private m_ext As New Extents

        Public Sub New()
            m_ext.SetBounds(0, 0, 0, 100, 100, 0)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        ''' <summary>The ActiveX state the designer hands over; the stand-in keeps no state in it.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Function FindLayer(ByVal LayerHandle As Integer) As Layer
            Return m_layers.Find(Function(l) l.Handle = LayerHandle)
        End Function

        ''' <summary>Adds a layer (a Shapefile); the map's extents then cover the shapes of all its layers.</summary>
        Public Function AddLayer(ByVal Obj As Object, ByVal Visible As Boolean) As Integer
            Dim lyr As New Layer With {.Handle = m_nextHandle, .Item = Obj, .Visible = Visible}
            m_nextHandle += 1
            If TypeOf Obj Is ShapefileClass Then lyr.Name = IO.Path.GetFileNameWithoutExtension(CType(Obj, ShapefileClass).Filename)
            m_layers.Add(lyr)
            ZoomToLayers()
            Invalidate()
            Return lyr.Handle
        End Function

        Private Sub ZoomToLayers()
            Dim x0 = Double.MaxValue, y0 = Double.MaxValue, x1 = Double.MinValue, y1 = Double.MinValue
            For Each sf In m_layers.Select(Function(l) TryCast(l.Item, ShapefileClass)).Where(Function(s) s IsNot Nothing)
                For i As Integer = 0 To sf.NumShapes - 1
                    Dim e As Extents = sf.Shape(i).Extents
                    If sf.Shape(i).numPoints = 0 Then Continue For
                    x0 = Math.Min(x0, e.xMin) : y0 = Math.Min(y0, e.yMin) : x1 = Math.Max(x1, e.xMax) : y1 = Math.Max(y1, e.yMax)
                Next
            Next
            If x0 > x1 Then Exit Sub
            Dim pad As Double = Math.Max(Math.Max(x1 - x0, y1 - y0) * 0.05, 1)
            m_ext.SetBounds(x0 - pad, y0 - pad, 0, x1 + pad, y1 + pad, 0)
        End Sub

        Public Function GetObject(ByVal LayerHandle As Integer) As Object
            Dim lyr As Layer = FindLayer(LayerHandle)
            Return If(lyr Is Nothing, Nothing, lyr.Item)
        End Function

        Public Property LayerName(ByVal LayerHandle As Integer) As String
            Get
                Dim lyr As Layer = FindLayer(LayerHandle)
                Return If(lyr Is Nothing, "", lyr.Name)
            End Get
            Set(ByVal value As String)
                Dim lyr As Layer = FindLayer(LayerHandle)
                If lyr IsNot Nothing Then lyr.Name = value
            End Set
        End Property

        Public Property ShapeVisible(ByVal LayerHandle As Integer, ByVal Shape As Integer) As Boolean
            Get
                Dim lyr As Layer = FindLayer(LayerHandle)
                Return lyr IsNot Nothing AndAlso Not lyr.Hidden.Contains(Shape)
            End Get
            Set(ByVal value As Boolean)
                Dim lyr As Layer = FindLayer(LayerHandle)
                If lyr Is Nothing Then Exit Property
                If value Then lyr.Hidden.Remove(Shape) Else lyr.Hidden.Add(Shape)
                Invalidate()
            End Set
        End Property

        Public Sub LayerFont(ByVal LayerHandle As Integer, ByVal FontName As String, ByVal FontSize As Integer)
            Dim lyr As Layer = FindLayer(LayerHandle)
            If lyr Is Nothing Then Exit Sub
            lyr.FontName = FontName
            lyr.FontSize = FontSize
        End Sub

        Public Sub AddLabel(ByVal LayerHandle As Integer, ByVal Text As String, ByVal Color As UInteger, ByVal x As Double, ByVal y As Double, ByVal hJustification As tkHJustification)
            Dim lyr As Layer = FindLayer(LayerHandle)
            If lyr Is Nothing Then Exit Sub
            lyr.Labels.Add(Tuple.Create(Text, Color, x, y, hJustification))
            Invalidate()
        End Sub

        Public Sub ClearLabels(ByVal LayerHandle As Integer)
            Dim lyr As Layer = FindLayer(LayerHandle)
            If lyr IsNot Nothing Then lyr.Labels.Clear()
            Invalidate()
        End Sub

        Public ReadOnly Property NumLabels(ByVal LayerHandle As Integer) As Integer
            Get
                Dim lyr As Layer = FindLayer(LayerHandle)
                Return If(lyr Is Nothing, 0, lyr.Labels.Count)
            End Get
        End Property

        ''' <summary>A copy of the map's extents; setting it copies the given bounds.</summary>
        Public Property Extents As Extents
            Get
                Dim e As New Extents
                e.SetBounds(m_ext.xMin, m_ext.yMin, 0, m_ext.xMax, m_ext.yMax, 0)
                Return e
            End Get
            Set(ByVal value As Extents)
                If value Is Nothing Then Exit Property
                m_ext = New Extents
                m_ext.SetBounds(value.xMin, value.yMin, 0, value.xMax, value.yMax, 0)
                Invalidate()
            End Set
        End Property

        Public Sub PixelToProj(ByVal pixelX As Double, ByVal pixelY As Double, ByRef projX As Double, ByRef projY As Double)
            projX = m_ext.xMin + pixelX * (m_ext.xMax - m_ext.xMin) / Math.Max(Width, 1)
            projY = m_ext.yMax - pixelY * (m_ext.yMax - m_ext.yMin) / Math.Max(Height, 1)
        End Sub

        Public Sub ProjToPixel(ByVal projX As Double, ByVal projY As Double, ByRef pixelX As Double, ByRef pixelY As Double)
            pixelX = (projX - m_ext.xMin) * Math.Max(Width, 1) / (m_ext.xMax - m_ext.xMin)
            pixelY = (m_ext.yMax - projY) * Math.Max(Height, 1) / (m_ext.yMax - m_ext.yMin)
        End Sub

        ''' <summary>
        ''' Projection is ignored here, so every drawing's coordinates are treated as map
        ''' coordinates. The MapWinGIS control instead takes a screen-referenced drawing's
        ''' coordinates as pixels.
        ''' </summary>
        Public Function NewDrawing(ByVal Projection As tkDrawReferenceList) As Integer
            m_nextDrawing += 1
            m_drawings(m_nextDrawing) = New List(Of Circle)
            Return m_nextDrawing
        End Function

        Public Sub ClearDrawing(ByVal DrawHandle As Integer)
            m_drawings.Remove(DrawHandle)
            Invalidate()
        End Sub

        Public ReadOnly Property NumDrawnCircles(ByVal DrawHandle As Integer) As Integer
            Get
                Return If(m_drawings.ContainsKey(DrawHandle), m_drawings(DrawHandle).Count, 0)
            End Get
        End Property

        ''' <summary>Draws a circle at map position x, y with a radius in pixels on the newest drawing.</summary>
        Public Sub DrawCircle(ByVal x As Double, ByVal y As Double, ByVal pixelRadius As Double, ByVal Color As UInteger, ByVal fill As Boolean)
            If m_drawings.Count = 0 Then NewDrawing(tkDrawReferenceList.dlSpatiallyReferencedList)
            m_drawings(m_nextDrawing).Add(New Circle With {.X = x, .Y = y, .Radius = pixelRadius, .Color = Color, .Fill = fill})
            Invalidate()
        End Sub

        ''' <summary>Writes Text with its left top at map position x, y in the given font on the newest drawing.</summary>
        Public Sub DrawText(ByVal x As Double, ByVal y As Double, ByVal Text As String, ByVal FontName As String, ByVal FontSize As Integer, ByVal Color As UInteger)
            If m_drawings.Count = 0 Then NewDrawing(tkDrawReferenceList.dlSpatiallyReferencedList)
            m_drawings(m_nextDrawing).Add(New Circle With {.X = x, .Y = y, .Text = Text, .FontName = FontName, .FontSize = FontSize, .Color = Color})
            Invalidate()
        End Sub

        Private Function ToScreen(ByVal p As MapWinGIS.Point) As PointF
            Dim px, py As Double
            ProjToPixel(p.X, p.Y, px, py)
            Return New PointF(CSng(px), CSng(py))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim colours() As Color = {Color.SaddleBrown, Color.DarkGreen, Color.Navy, Color.Purple, Color.DarkCyan}
            For Each lyr In m_layers
                Dim sf = TryCast(lyr.Item, ShapefileClass)
                If Not lyr.Visible OrElse sf Is Nothing Then Continue For
                Using pen As New Pen(colours(lyr.Handle Mod colours.Length), 2)
                    For i As Integer = 0 To sf.NumShapes - 1
                        Dim shp As Shape = sf.Shape(i)
                        If lyr.Hidden.Contains(i) OrElse shp.numPoints = 0 Then Continue For
                        Dim pts(shp.numPoints - 1) As PointF
                        For j As Integer = 0 To shp.numPoints - 1
                            pts(j) = ToScreen(shp.Point(j))
                        Next
                        If shp.ShapeType = ShpfileType.SHP_POINT OrElse pts.Length = 1 Then
                            g.FillRectangle(pen.Brush, pts(0).X - 3, pts(0).Y - 3, 6, 6)
                        ElseIf shp.ShapeType = ShpfileType.SHP_POLYGON AndAlso pts.Length > 2 Then
                            g.DrawPolygon(pen, pts)
                        Else
                            g.DrawLines(pen, pts)
                        End If
                    Next
                End Using
                Using f As New Font(lyr.FontName, Math.Max(lyr.FontSize, 1))
                    For Each lbl In lyr.Labels
                        Dim p As PointF = ToScreen(New MapWinGIS.Point With {.X = lbl.Item3, .Y = lbl.Item4})
                        Dim size As SizeF = g.MeasureString(lbl.Item1, f)
                        If lbl.Item5 = tkHJustification.hjCenter Then p.X -= size.Width / 2
                        If lbl.Item5 = tkHJustification.hjRight Then p.X -= size.Width
                        Using b As New SolidBrush(ColorTranslator.FromWin32(CInt(lbl.Item2 And &HFFFFFFUI)))
                            g.DrawString(lbl.Item1, f, b, p)
                        End Using
                    Next
                End Using
            Next
            For Each circles In m_drawings.Values
                For Each c In circles
                    Dim p As PointF = ToScreen(New MapWinGIS.Point With {.X = c.X, .Y = c.Y})
                    Dim r As Single = CSng(c.Radius)
                    Dim col As Color = ColorTranslator.FromWin32(CInt(c.Color And &HFFFFFFUI))
                    If c.Text IsNot Nothing Then
                        Using f As New Font(c.FontName, Math.Max(c.FontSize, 1)), b As New SolidBrush(col)
                            g.DrawString(c.Text, f, b, p)
                        End Using
                    ElseIf c.Fill Then
                        Using b As New SolidBrush(col)
                            g.FillEllipse(b, p.X - r, p.Y - r, 2 * r, 2 * r)
                        End Using
                    Else
                        Using pen As New Pen(col)
                            g.DrawEllipse(pen, p.X - r, p.Y - r, 2 * r, 2 * r)
                        End Using
                    End If
                Next
            Next
        End Sub
    End Class

End Namespace
