''' <summary>
''' Sends data to a web address. Requests go through .NET's standard proxy setting.
''' </summary>
Public Class clsCommunications
    Private m_Owner As Object

    ''' <summary>Owner is the window a progress display would belong to; it may be Nothing.</summary>
    Public Sub New(ByVal Owner As Object)
        m_Owner = Owner
    End Sub

    ''' <summary>Sends Data to Url (as a form POST when Post is True, else appended as the query) and returns the reply, without a progress window.</summary>
    Public Function ExecuteUrlTextNoPrg(ByVal Url As String, ByVal Data As String, ByVal Post As Boolean) As String
        Using client As New Net.WebClient
            If Post Then
                client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Return client.UploadString(Url, Data)
            End If
            Return client.DownloadString(Url & "?" & Data)
        End Using
    End Function
End Class
