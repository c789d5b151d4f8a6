' Plain data holders for GPS units and their map points: clsGpsMic carries display settings and a
' Points collection, clsGpsPoint pairs a MapWinGIS point with per-point styling, and clsGPSUnit
' keeps a unit's message, name and status. The classes share no state and call none of each
' other's members.
Option Explicit On 
Option Strict On
Imports MapWinGIS

<System.Runtime.InteropServices.ProgIdAttribute("clsArea_NET.clsArea")> _
Public Class clsGpsMic
    Public UnitID As String
    Public GroupID As String
    Public Description As String
    Public pColor As Integer
    Public ShowCallSign As Boolean
    Public Visible As Boolean 'V7
    Public Display As String = "Point"
    Public CharNum As Integer
    Public PointFontName As String
    Public CharSize As Integer
    Public FontName As String
    Public Type As String
    Public Tracking As Boolean = False
    ''' <summary>
    ''' Starts at -1 until a caller assigns a handle.
    ''' </summary>
    Public DrawingHandle As Long = -1
    Public CurrentGPXFile As String
    Public Points As New Collection()

    ''' <summary>
    ''' Reads and writes the public pColor field, so a change through either one is seen through the
    ''' other.
    ''' </summary>
    Public Property PointColor() As Integer
        Get
            Return pColor
        End Get
        Set(ByVal Value As Integer)
            pColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Run from New, so every instance starts with call signs shown and the unit visible, while
    ''' other fields keep their declared defaults, such as Tracking False and Display "Point".
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        ShowCallSign = True
        Visible = True
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
<System.Runtime.InteropServices.ProgIdAttribute("clsPntInt_NET.clsPntInt")> _
Public Class clsGpsPoint
    ''' <summary>
    ''' Each instance gets its own point object, created during construction.
    ''' </summary>
    Public MapPnt As New MapWinGIS.Point
    Public UnitID As String
    Public GroupID As Integer
    Public PntColor As Integer
    Public Overlay As String
    Public Desc As String
    Public Selected As Boolean
    Public CharNumber As Short
    Public FontName As String
    Public FontSize As Short
    Public PointGroup As Long
    Private Sub Class_Initialize_Renamed()
        Selected = False
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
<System.Runtime.InteropServices.ProgIdAttribute("clsBearing_NET.clsBearing")> _
Public Class clsGPSUnit
    ''' <summary>
    ''' Message and Name can be reached from outside only through GPSMessage and GPSName.
    ''' </summary>
    Dim Message As String
    Dim Name As String
    Public sCode As String
    Public GroupID As String

    Public Status As String
    Public Property GPSMessage() As String
        Get
            Return Message
        End Get
        Set(ByVal Value As String)
            Message = Value
        End Set
    End Property
    Public Property GPSName() As String
        Get
            Return Name
        End Get
        Set(ByVal Value As String)
            Name = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

End Class
