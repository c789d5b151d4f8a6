''' <summary>
''' Hands each thread exception to a new error-log form, making sure the shared last-server string
''' is not Nothing.
''' </summary>
Public Class clsUnhandledExceptionHandler
    Public Shared m_LastServerUsed As String = ""

	Sub new()
	End Sub

	Public Sub OnThreadException(ByVal sender As Object, ByVal t As System.Threading.ThreadExceptionEventArgs)
        If m_LastServerUsed Is Nothing Then m_LastServerUsed = ""
		Dim U As New frmErrorLog
		U.Add(t.Exception)
	End Sub
End Class
