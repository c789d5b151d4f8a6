''' <summary>
''' Lets the user pick one projection and reports it through OkSelected and Idx; Cancel resets them
''' to False and 0.
''' </summary>
Public Class frmPickProj
    Public OkSelected As Boolean
    Public Idx As Integer = 0


    Private Sub frmPickProj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OkSelected = False
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If lstProjections.SelectedItems.Count = 0 Or lstProjections.SelectedItems.Count > 1 Then
            MessageBox.Show("You must select a single projection.", "Selection Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            OkSelected = True
            Idx = lstProjections.SelectedIndex
            ' Hiding rather than closing keeps the instance, so the caller can still read both
            ' fields; Idx is the zero-based list position.
            Me.Hide()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        OkSelected = False
        Idx = 0
        Me.Hide()
    End Sub
End Class
