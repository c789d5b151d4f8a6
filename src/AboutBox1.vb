''' <summary>
''' The program's about box: its name and version.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAbout As New Label With {.Location = New Point(12, 12), .Size = New Size(260, 40)}
    ''' <summary>
    ''' Setting DialogResult to OK lets a click close the modal box with that result, so the button
    ''' needs no Click handler.
    ''' </summary>
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(105, 60), .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = "About " & My.Application.Info.Title
        ClientSize = New Size(284, 95)
        FormBorderStyle = FormBorderStyle.FixedDialog
        lblAbout.Text = "GIS Module" & vbCrLf & "Version " & App.VersionString
        Controls.Add(lblAbout)
        Controls.Add(btnOK)
        ' Pressing Enter clicks btnOK and closes the box.
        AcceptButton = btnOK
    End Sub
End Class
