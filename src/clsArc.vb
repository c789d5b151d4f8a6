''' <summary>
''' Holds one map line shape together with its display state, name, colour and numeric id. The
''' constructor runs the initialization routine, so each new instance starts visible and unselected
''' with no polygon attached.
''' </summary>
Public Class clsArc

    Private mvarArcColor As Integer
    Private mvarMapObjects As MapWinGIS.Shape
    Private pmoPolygon As MapWinGIS.Shape
    Private pArcName As String
    Private pIDs As Integer
    Public Selected As Boolean
    Public Visible As Boolean
    Public Overlay As String

    Public ArcLine As MapWinGIS.Shape
    Public LineWidth As Integer

    Property ArcName() As String
        Get
            ArcName = pArcName
        End Get
        Set(ByVal Value As String)
            pArcName = Value
        End Set
    End Property
    Property ArcColor() As Integer
        Get
            ArcColor = mvarArcColor
        End Get
        Set(ByVal value As Integer)
            mvarArcColor = value
        End Set
    End Property
    Property ArcId() As Integer
        Get
            ArcId = pIDs
        End Get
        Set(ByVal Value As Integer)
            pIDs = Value
        End Set
    End Property

    ''' <summary>
    ''' Called only from the constructor, so these defaults are set once per instance, before any
    ''' caller can change the public fields.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()

        Visible = True
        Selected = False
        pmoPolygon = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Call Class_Initialize_Renamed()
    End Sub
End Class
