Option Strict Off
Option Explicit On

''' <summary>
''' COM clients create this class by this ProgId string, so changing the string breaks them.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsConRing_NET.clsConRing")> Public Class clsConRing
    Private pRing As MapWinGIS.Shape
    Public Property ConRing() As MapWinGIS.Shape
        Get
            ConRing = pRing
        End Get
        Set(ByVal Value As MapWinGIS.Shape)
            pRing = Value
        End Set
    End Property
    Private mvarAreaColor As Integer
    Public Property AreaColor() As Integer
        Get
            AreaColor = mvarAreaColor
        End Get
        Set(ByVal Value As Integer)
            mvarAreaColor = Value
        End Set
    End Property
    Public Selected As Boolean 'Stores a variable for whether or not record is selected.
    Public Overlay As String 'Stores a variable to identify records by overlay type.
    Public Desc As String 'Stores the record description.
    Public RingID As Integer 'Stores the record's ID.
    Public Radius As Double 'Stores a variable for the radius of the record.
    Public PoaType As String 'Stores the type of the record and possibly the range.
    Public PoaValue As String 'PoaValue contains the data associated with the PoaType
    Public SubjectType As String 'Describes the subject of the conflict analysis maker - if applicable
    ''' <summary>
    ''' VB Collection indexes start at 1, not 0.
    ''' </summary>
    Public ConRings As Collection
    Public PoaTypes As Collection
    Public MapPnt As MapWinGIS.Point

    ''' <summary>
    ''' Both lists start empty, so callers can add items without checking for Nothing. ConRing and
    ''' MapPnt stay Nothing until they are assigned.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        ConRings = New Collection
        PoaTypes = New Collection
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
