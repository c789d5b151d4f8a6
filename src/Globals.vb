''' <summary>
''' The GPS code's shared state: the receiver, the logging settings, the open track files and the
''' main window they belong to.
''' </summary>
Public Module Globals
    Public g_GPS As New GPSReceiver
    Public g_Settings As New GpsSettings
    Public g_TrackSF As MapWinGIS.Shapefile
    Public g_TrackLineSF As MapWinGIS.Shapefile

    Public ReadOnly Property g_MapWin As frmGISMain
        Get
            Return frmMain
        End Get
    End Property

    ''' <summary>The index of the named field (case ignored), or -1 when the shapefile has none.</summary>
    Public Function getShapefileFieldByName(ByVal sf As MapWinGIS.Shapefile, ByVal FieldName As String) As Integer
        For i As Integer = 0 To sf.NumFields - 1
            If LCase(sf.Field(i).Name) = LCase(FieldName) Then Return i
        Next
        Return -1
    End Function
End Module

''' <summary>Which NMEA values are logged to the track files, and where those files are.</summary>
Public Class GpsSettings
    Public LogDate As Boolean = True
    Public LogTime As Boolean = True
    Public LogLocX As Boolean = True
    Public LogLocY As Boolean = True
    Public LogElev As Boolean = True
    Public LogPDOP As Boolean
    Public LogHDOP As Boolean
    Public LogVDOP As Boolean
    Public TrackPointsLogPath As String = ""
    Public TrackLineLogPath As String = ""
End Class

''' <summary>The GPS connection as the GPS screens see it.</summary>
Public Class clsGPSController
    Public ReadOnly Property IsConnected As Boolean
        Get
            Return g_GPS.IsConnected
        End Get
    End Property
End Class
