' Stores one map polygon with its display flags, name, id and colour, plus a set of public numeric
' and text attributes. It also keeps an ordered collection of grid line shapes for that polygon.
' The constructor creates the empty collection, so AddGridLine, GetGridCount and GetGridLine work
' right after construction. ClearGrid swaps in a new empty collection.
Option Strict Off
Option Explicit On 

<System.Runtime.InteropServices.ProgId("clsArea_NET.clsArea")> _
Public Class clsArea

    Private mvarAreaColor As Integer
    Private mvarMapObjects As MapWinGIS.Shape
    Private m_MapArea As Double
    Private AreaNm As String
    Private AreaIDs As Short
    Public Visible As Boolean
    Public ShowLabel As Boolean
    Dim GridLines As Collection
    Public MetArea As Double
    Public ImpArea As Double
    Public AccessHours As Double
    Public ExitHours As Double
    Public BaseLineDesc1 As String
    Public BaseLineDesc2 As String
    Public BaseLineDesc3 As String
    Public BaseLineDesc4 As String
    Public BaseLineLength1 As String
    Public BaseLineLength2 As String
    Public BaseLineLength3 As String
    Public BaseLineLength4 As String
    Public POA1 As Double
    Public POA2 As Double
    Public POA3 As Double
    Public POA4 As Double
    Public POA5 As Double
    Public POA6 As Double
    Public POA As Single
    Public POD As Single
    Public POS As Single
    Public PDEN As Single
    Public ShadeValue As Byte
    Public ShadeColor As Byte
    Public ShadeBool As Boolean
    Public Selected As Boolean
    Public Overlay As String
    Public Desc As String
    Public IdRec As Short
    Public AreaPolygon As MapWinGIS.Shape
    Public GridID As Short
    ''' <summary>
    ''' New areas draw their outline at width 2 unless a caller changes it.
    ''' </summary>
    Public LineWidth As Integer = 2
    Public GridWidth As Double


    Property AreaColor() As Integer
        Get
            AreaColor = mvarAreaColor
        End Get
        Set(ByVal value As Integer)
            mvarAreaColor = value
        End Set
    End Property
    Property Areaname() As String
        Get
            'Return the name of the polygon if set
            Areaname = AreaNm
        End Get
        Set(ByVal Value As String)
            AreaNm = Value
        End Set
    End Property
    Property AreaID() As Short
        Get
            AreaID = AreaIDs
        End Get
        Set(ByVal Value As Short)
            AreaIDs = Value
        End Set
    End Property

    Private Sub Class_Initialize_Renamed()

        GridLines = New Collection
        Visible = True
        Selected = False

    End Sub

    Public Sub New()
        MyBase.New()
        Call Class_Initialize_Renamed()
    End Sub
    Public Sub AddGridLine(ByRef NewLine As MapWinGIS.Shape)
        ' Appends at the end and accepts duplicates, so the first line added is later fetched with
        ' index 1.
        GridLines.Add(NewLine)
    End Sub
    Public Function GetGridCount() As Short
        ' The count is narrowed to Short, so storing more than 32767 lines would overflow here.
        GetGridCount = GridLines.Count
    End Function
    Public Function GetGridLine(ByRef Index As Short) As MapWinGIS.Shape
        ' Collection indexes start at 1, so an index of 0 or above the count raises an error.
        ' Option Strict Off lets the stored Object convert to Shape at run time.
        GetGridLine = GridLines.Item(Index)
    End Function
    Public Sub ClearGrid()
        GridLines = Nothing
        GridLines = New Collection
    End Sub
End Class
