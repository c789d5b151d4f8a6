' Collects exception text in a log box, dropping thread aborts, time-outs and unresponsive-server
' errors, and showing a message box for two known failures instead of logging them. Each logged
' entry makes the form visible. Send posts the log and the shared last-server string from the
' exception handler to a reporting page, then clears the log. Closing by the user only hides the
' form, and its position and size are saved to the current user's registry on each move or resize
' and restored on load.
#Region "Namespace imports"
Imports MapWinUtility
Imports Microsoft.Win32
#End Region

Public Class frmErrorLog

	'Add one or more errors
	'(only visible if not closed)
	Public Sub Add(ByVal ex As System.Exception)
        ' The checks run in order and the first match wins, so an exception whose text holds both
        ' "timed out" and "could not be resolved" is dropped silently.
        If TypeOf (ex) Is Threading.ThreadAbortException Then
            'Don't log thread abort exceptions!
            Return
        ElseIf ex.ToString.ToLower.Contains("time-out") Or ex.ToString.ToLower.Contains("timed out") OrElse ex.ToString.Contains("Empty String") Then
            'Don't log time outs
            Return
        ElseIf ex.ToString.ToLower.Contains("respond after a period of time") Then
            'Don't log servers that fail to respond
            Return
        ElseIf (ex.ToString.ToLower.Contains("thread") And ex.ToString.ToLower.Contains("aborted")) Then
            'Don't log thread abort exceptions
            Return

        ElseIf ex.ToString.ToLower.Contains("could not be resolved") Then
            ' This case and the next only show a message box: nothing is added to the log and the
            ' form stays hidden.
            MsgBox("The server address could not be resolved. This could indicate that the remote server is under maintenance or unavailable." & vbCrLf & vbCrLf & _
                   "Full Error:" & vbCrLf & _
                   ex.Message, MsgBoxStyle.Exclamation, "Server Cannot Be Resolved")
        ElseIf ex.ToString.ToLower.Contains("parameter is not valid") Then
            MsgBox("The server didn't respond with an image as expected. Consider using 'Force This URL?' option as a possible fix.", MsgBoxStyle.Exclamation, "Server Response Not Understood")

        Else
            ' Each entry starts on a new line with the current time. Newlines inside the exception
            ' text are removed, so one exception takes one line.
            txtLog.Text &= vbCrLf & Now.ToString() & ex.ToString.Replace(Environment.NewLine, "")
            Me.Show()
        End If

	End Sub

	Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
		'Clear log
		txtLog.Text = ""
		' Close raises FormClosing, which cancels a user close and hides the form.
		Me.Close()
	End Sub

	Private Function GetVersionString() As String
		'So we can see what version the user is sending errors on.....
		Try
			' Loads the running assembly's file again, reflection-only, just to read its version
			' number. Any failure returns fixed text.
			Dim v_assembly As System.Reflection.Assembly = System.Reflection.Assembly.ReflectionOnlyLoadFrom(System.Reflection.Assembly.GetExecutingAssembly.Location)
			Return v_assembly.GetName.Version.ToString()
		Catch
            Return "Unknown-Likely-2.1"
		End Try
	End Function

	Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
		' A blank or whitespace-only log sends nothing and shows no message.
		If txtLog.Text.Trim = "" Then Return
		Dim r As New clsCommunications(Nothing)
        ' The log and the last server are URL-encoded. The version sits between the program tag
        ' and a trailing dash.
        Dim url As String = "prog=OnlineDataPlugin-" & GetVersionString() & "-&ex=" & System.Web.HttpUtility.UrlEncode(txtLog.Text) & "&comments=Last Server: " & System.Web.HttpUtility.UrlEncode(clsUnhandledExceptionHandler.m_LastServerUsed)
		Try
            ' A failed send is only written to debug output. The thank-you message is still shown
            ' and the log is still cleared.
            r.ExecuteUrlTextNoPrg("http://www.midator.com/sitetools/AutoReportError.php", url, True)

		Catch ex As Exception
			Debug.WriteLine(ex.ToString)
		End Try
        MsgBox("Thank you! The data has been submitted.", MsgBoxStyle.Information, "Thank you!")
        txtLog.Text = ""
		Me.Close()
	End Sub


#Region "Constructor"
	'Standard Constructor - Sets up our form.
	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
	End Sub
#End Region

#Region "Save form location in registry"
	Private Sub frmErrorLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Only application exit, Windows shutdown and Task Manager really close the form. Any
		' other close is cancelled and the form is hidden.
		If e.CloseReason <> CloseReason.ApplicationExitCall And _
		   e.CloseReason <> CloseReason.WindowsShutDown And _
		   e.CloseReason <> CloseReason.TaskManagerClosing Then

			e.Cancel = True
			Me.Hide()
		End If
	End Sub
	'Try to set us up near to where we where last closed...
	Private Sub frmErrorLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Cursor = Cursors.Default

		Try
			Dim regKey As Microsoft.Win32.RegistryKey
			' The key is opened read-only. If the key or any value is missing, the next line
			' throws, the catch ignores it, and the designer's position and size are kept.
			regKey = Registry.CurrentUser.OpenSubKey("Software\\AlteDorODP", False)
			If regKey.GetValue(Me.Name & "_x").ToString <> "" And regKey.GetValue(Me.Name & "_y").ToString <> "" And _
				regKey.GetValue(Me.Name & "_w").ToString <> "" And regKey.GetValue(Me.Name & "_h").ToString <> "" Then

				' Values are stored as integers, read back as text, parsed as invariant-culture
				' Doubles and narrowed to Integer for Point and Size.
				Me.Location = New System.Drawing.Point(Double.Parse(regKey.GetValue(Me.Name & "_x").ToString, System.Globalization.CultureInfo.InvariantCulture), Double.Parse(regKey.GetValue(Me.Name & "_y").ToString, System.Globalization.CultureInfo.InvariantCulture))
				Me.Size = New System.Drawing.Size(Double.Parse(regKey.GetValue(Me.Name & "_w").ToString, System.Globalization.CultureInfo.InvariantCulture), Double.Parse(regKey.GetValue(Me.Name & "_h").ToString, System.Globalization.CultureInfo.InvariantCulture))
			End If
			regKey.Close()
		Catch ex As Exception
		End Try
	End Sub
	'Save our location and size.
	Private Sub form_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
		Dim regKey As Microsoft.Win32.RegistryKey
		' CreateSubKey opens the key, creating it on the first move if needed.
		regKey = Registry.CurrentUser.CreateSubKey("Software\\AlteDorODP")
		' A hidden or minimized form's bounds are not saved, so the last normal position is what
		' comes back on load.
		If Me.Visible And Me.WindowState <> FormWindowState.Minimized Then
			regKey.SetValue(Me.Name & "_x", Me.Location.X)
			regKey.SetValue(Me.Name & "_y", Me.Location.Y)
			regKey.SetValue(Me.Name & "_w", Me.Size.Width)
			regKey.SetValue(Me.Name & "_h", Me.Size.Height)
		End If
		regKey.Close()
	End Sub
	''' <summary>
	''' Saves the same four values as the Move handler, so a resize alone is also remembered.
	''' </summary>
	Private Sub form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		Dim regKey As Microsoft.Win32.RegistryKey
		regKey = Registry.CurrentUser.CreateSubKey("Software\\AlteDorODP")
		If Me.Visible And Me.WindowState <> FormWindowState.Minimized Then
			regKey.SetValue(Me.Name & "_x", Me.Location.X)
			regKey.SetValue(Me.Name & "_y", Me.Location.Y)
			regKey.SetValue(Me.Name & "_w", Me.Size.Width)
			regKey.SetValue(Me.Name & "_h", Me.Size.Height)
		End If
		regKey.Close()
	End Sub
#End Region

End Class
