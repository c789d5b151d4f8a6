Option Strict Off
Option Explicit On

Imports MapWinGIS

''' <summary>
''' Holds one trail: its line shape, up to ten buffer shapes each with its own colour and width,
''' elevations, lengths, hours and six Poa values. The ProgId attribute fixes the COM name this
''' class is registered under.
''' </summary>
<System.Runtime.InteropServices.ProgIdAttribute("clsTrail_NET.clsTrail")> Public Class clsTrail
    Private mvarTrailColor As Integer
    Public TrailLine As Shape
    Private mvarMapObjects As Shape
    Private pmoPolygon As Shape
    Private pTrailName As String
    ''' <summary>
    ''' Starts at 0, and nothing in this class updates it.
    ''' </summary>
    Public numBuffer As Integer = 0
    Private pIDs As Integer
    Public StartElevation As Single
    Public EndElevation As Single
    Public DescElevation As Single
    Public AscElevation As Single
    Public Selected As Boolean
    Public Visible As Boolean
    Public Overlay As String
    Public Desc As String
    ''' <summary>
    ''' Buffer shapes, their colours (Buffer1Color to Buffer10Color) and their widths (Buffer1Width
    ''' to Buffer10Width) are separate members. Nothing in this class keeps them in step, so
    ''' changing a width does not rebuild its shape.
    ''' </summary>
    Public Buffer1 As Shape
    Public Buffer2 As Shape
    Public Buffer3 As Shape
    Public Buffer4 As Shape
    Public Buffer5 As Shape
    Public Buffer6 As Shape
    Public Buffer7 As Shape
    Public Buffer8 As Shape
    Public Buffer9 As Shape
    Public Buffer10 As Shape
    Public Direction As String
    Public Condition As String
    Public MetLength As Double
    Public Implength As Double
    Public AccessHours As Double
    Public ExitHours As Double
    Public TaskHours As Double
    ''' <summary>
    ''' IdRec is a separate Short field and is not linked to TrailId.
    ''' </summary>
    Public IdRec As Short
    Public Poa1 As Double
    Public Poa2 As Double
    Public Poa3 As Double
    Public Poa4 As Double
    Public Poa5 As Double
    Public Poa6 As Double
    Private pBuf1Color As Integer
    Private pBuf2Color As Integer
    Private pBuf3Color As Integer
    Private pBuf4Color As Integer
    Private pBuf5Color As Integer
    Private pBuf6Color As Integer
    Private pBuf7Color As Integer
    Private pBuf8Color As Integer
    Private pBuf9Color As Integer
    Private pBuf10Color As Integer
    Public Buffer1Width As Double
    Public Buffer2Width As Double
    Public Buffer3Width As Double
    Public Buffer4Width As Double
    Public Buffer5Width As Double
    Public Buffer6Width As Double
    Public Buffer7Width As Double
    Public Buffer8Width As Double
    Public Buffer9Width As Double
    Public Buffer10Width As Double
    Public ShowLabel As Boolean
    Public BufferVisible As Boolean
    Public LineWidth As Integer

    Public Property TrailName() As String
        Get        'DON'T CHANGE THE FOLLOWING LINE
            TrailName = pTrailName 'pTrailName is a variable (ByVal as string as declared in a Class Module 
        End Get
        Set(ByVal Value As String)
            pTrailName = Value

        End Set
    End Property

    ''' <summary>
    ''' Reads and writes mvarTrailColor only.
    ''' </summary>
    Public Property TrailColor() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            TrailColor = mvarTrailColor
        End Get
        Set(ByVal Value As Integer)
            mvarTrailColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Object but stored as a Shape. The setter casts with CType, so Nothing stays
    ''' Nothing and any value that is not a Shape throws InvalidCastException.
    ''' </summary>
    Public Property BufferPoly() As Object
        Get        'DON'T CHANGE THE FOLLOWING LINE
            BufferPoly = pmoPolygon
        End Get
        Set(ByVal Value As Object)
            pmoPolygon = CType(Value, Shape) 'pmoPolygon is a variable (ByVal as Object as declared in a Class Module)
        End Set
    End Property

    Public Property Buffer1Color() As Integer
        Get    'DON'T CHANGE THE FOLLOWING LINE
            Buffer1Color = pBuf1Color

        End Get
        Set(ByVal Value As Integer)    'DON'T CHANGE THE FOLLOWING LINE
            pBuf1Color = Value
        End Set
    End Property

    Public Property Buffer2Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer2Color = pBuf2Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf2Color = Value
        End Set
    End Property

    Public Property Buffer3Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer3Color = pBuf3Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf3Color = Value
        End Set
    End Property

    Public Property Buffer4Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer4Color = pBuf4Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf4Color = Value
        End Set
    End Property
    Public Property Buffer5Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer5Color = pBuf5Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf5Color = Value
        End Set
    End Property
    Public Property Buffer6Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer6Color = pBuf6Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf6Color = Value
        End Set
    End Property
    Public Property Buffer7Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer7Color = pBuf7Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf7Color = Value
        End Set
    End Property
    Public Property Buffer8Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer8Color = pBuf8Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf8Color = Value
        End Set
    End Property
    Public Property Buffer9Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer9Color = pBuf9Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf9Color = Value
        End Set
    End Property
    Public Property Buffer10Color() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            Buffer10Color = pBuf10Color

        End Get
        Set(ByVal Value As Integer)        'DON'T CHANGE THE FOLLOWING LINE
            pBuf10Color = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes pIDs only.
    ''' </summary>
    Public Property TrailId() As Integer
        Get        'DON'T CHANGE THE FOLLOWING LINE
            TrailId = pIDs
        End Get
        Set(ByVal Value As Integer)
            pIDs = Value
        End Set
    End Property

    ''' <summary>
    ''' Called from New. Only BufferVisible and Visible differ from the field defaults, so a new
    ''' trail is shown with its buffers, is not selected and has no buffer polygon.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        BufferVisible = True
        Visible = True
        Selected = False
        pmoPolygon = Nothing
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
