''' <summary>
''' Holds one ring's state: a MapWinGIS shape behind the Ring property, an integer colour behind
''' RingColor, a radius, an ID, strings, label coordinates and flags, and the Rings and TicLines
''' collections. The constructor's initializer gives Rings a fresh empty Collection. TicLines starts
''' empty from its declaration, while MapPnt and Ring stay Nothing until assigned.
''' </summary>
Public Class clsRing
    Private pRing As MapWinGIS.Shape
    Public Property Ring() As MapWinGIS.Shape
        Get
            Ring = pRing
        End Get
        Set(ByVal Value As MapWinGIS.Shape)
            pRing = Value
        End Set
    End Property

    Private mvarRingColor As Integer 'local copy
    Public Selected As Boolean
    Public Overlay As String
    Public Desc As String
    Public Property RingColor() As Integer
        Get
            RingColor = mvarRingColor
        End Get
        Set(ByVal Value As Integer)
            mvarRingColor = Value
        End Set
    End Property
    Public RingID As Integer
    Public Radius As Double
    Public Rings As New Collection
    Public TicLines As New Collection           'clsRingTicLine
    Public MapPnt As MapWinGIS.Point
    Public txtX As Double
    Public txtY As Double
    Public ShowLabel As Boolean
    Private Sub Class_Initialize_Renamed()
        Rings = New Collection
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
