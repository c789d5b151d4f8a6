Option Strict Off
Option Explicit On
Public Class clsTrackingUnits
    Public UnitID As String
    Public x As Double
    Public y As Double
    ''' <summary>
    ''' Starts as Nothing, so create the Collection before adding points.
    ''' </summary>
    Public pts As Collection
    Public TimeReceived As Date 'when was this data recieved on the server or by me
    Public Fix As String 'MWP1 or MWP2
End Class
