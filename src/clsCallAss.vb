''' <summary>
''' Holds a named call label with its font, color, map coordinates and zone, plus a collection of
''' points. Construction sets the label visible and gives it an empty point collection.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsCallAss_NET.clsCallAss")> _
Public Class clsCallAss
    Public CallPoints As Collection
    Public CallName As String
    Public CharNumber As Short
    Public FontName As String
    Public FontSize As Short
    Public CallColor As Integer
    Public Overlay As String
    Public Visible As Boolean
    Public XCoord As Double
    Public YCoord As Double
    Public UTMZone As Short
    ''' <summary>
    ''' The constructor calls this so a new instance starts with an empty CallPoints collection it
    ''' can use, rather than Nothing.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        Visible = True
        CallPoints = New Collection
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
