' Stand-in for the ADODB COM library. Module1 declares cnn1 As ADODB.Connection and calls nothing on it.
Namespace ADODB
    Public Class Connection
    End Class
End Namespace
