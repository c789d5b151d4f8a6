''' <summary>
''' The Message Center's e-mail settings and the GPS tracking tolerance.
''' </summary>
Public Module AppInfo
    Public SmtpServer As String = ""
    Public Pop3Server As String = ""
    Public Pop3Type As String = ""
    Public Username As String = ""
    Public Password As String = ""
    Public EmailAddress As String = ""
    Public CheckInternet As Boolean
    Public Pop3Port As String = ""
    Public SMTPPort As String = ""
    Public Pop3UseSSL As Boolean
    Public SMTPEncrypt As String = ""
    Public UseAuthentication As Boolean
    Public TrackingTolerance As Integer
End Module
