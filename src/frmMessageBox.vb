''' <summary>
''' A small message window: the caller sets Text and Label1.Text and shows it.
''' </summary>
Public Class frmMessageBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Location = New Point(12, 12), .Size = New Size(260, 40)}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(105, 60), .DialogResult = DialogResult.OK}

    Public Sub New()
        ClientSize = New Size(284, 95)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(Label1)
        Controls.Add(btnOK)
        AcceptButton = btnOK
    End Sub
End Class
