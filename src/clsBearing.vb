' Holds one bearing's state: a MapWinGIS shape for its line, an ID and overlay name, and flags for
' flipping, selection and label display. Angle and color sit in private fields behind properties
' that only pass values through.
Option Strict On
Option Explicit On

''' <summary>
''' The ProgId gives COM clients this name for creating the class.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsBearing_NET.clsBearing")> _
Public Class clsBearing
    Private BAngle As Single
    Private pColor As Integer
    Public Overlay As String
    Public BearingLine As MapWinGIS.Shape
    Public BearingID As Integer
    Public Flipped As Boolean
    Public Selected As Boolean
    Public ShowLabel As Boolean

    Public Property BearingColor() As Integer
        Get
            Return pColor
        End Get
        Set(ByVal Value As Integer)
            pColor = Value
        End Set
    End Property

    Public Property BearingAngle() As Single
        Get
            Return BAngle
        End Get
        Set(ByVal Value As Single)
            BAngle = Value
        End Set
    End Property


End Class
