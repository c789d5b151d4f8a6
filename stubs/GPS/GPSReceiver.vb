' Stand-in for the GPS receiver device the program reads NMEA from (g_GPS). No receiver is attached
' on this machine: it is never connected, never receiving and has no fix. Compiled into the program.
Public Class GPSReceiver
    Public ReadOnly Property IsConnected As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property IsReceiving As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property HasFix As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>Starts reading from the receiver; with none attached nothing is received.</summary>
    Public Function StartReceiving() As Boolean
        Return False
    End Function
End Class
