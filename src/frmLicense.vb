''' <summary>
''' The tracking-unit registration form: tells how to register more tracking units. It grants
''' no licence itself.
''' </summary>
Public Class frmLicense
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfo As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 60)}
    Friend WithEvents btnClose As New Button With {.Text = "Close", .Location = New Point(150, 80), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Tracking Unit Registration"
        ClientSize = New Size(384, 115)
        FormBorderStyle = FormBorderStyle.FixedDialog
        lblInfo.Text = "Registered tracking unit licenses: " & TrackingLicenses & vbCrLf & "In use: " & (pSpotBeaconsCol.Count + pTrackingUnitsCol.Count) & vbCrLf & "Contact your supplier to register additional units."
        Controls.Add(lblInfo)
        Controls.Add(btnClose)
        CancelButton = btnClose
    End Sub
End Class
