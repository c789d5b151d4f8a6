''' <summary>
''' Holds one received spot: a MapWinGIS point created with each instance, Lat, lon, ele_m and ele_f
''' values, source, message, fix text, and status flags. TimeRecieved is a Date while TimeSent is
''' kept as a String.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsPntInt_NET.clsPntInt")> Public Class clsCapturedSpot
    Public MapPnt As New MapWinGIS.Point
    Public SpotName As String ' name for text on map
    Public Selected As Boolean
    Public Fix As String
    Public TimeRecieved As Date
    Public TimeSent As String
    Public Lat As Double
    Public lon As Double
    Public ele_m As Double
    Public ele_f As Double
    Public src As String
    Public msg As String
    Public current As Boolean
    Public isSOS As Boolean
    ''' <summary>
    ''' Setting Selected to False matches the Boolean default, so each new spot starts unselected.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        Selected = False
    End Sub
    Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
