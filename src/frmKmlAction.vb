''' <summary>
''' Presents three export choices for a KML result and records the pick in three public flags, each
''' button setting exactly one flag True and the other two False before hiding the form. Because the
''' form is hidden rather than closed, the instance and its flags remain readable after it
''' disappears. Loading the form starts all three flags at False.
''' </summary>
Public Class frmKmlAction


    Public GeClicked As Boolean
    Public EmailClicked As Boolean
    Public FolderClicked As Boolean


    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click


    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub btnGoogleEarth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogleEarth.Click

        EmailClicked = False
        FolderClicked = False
        GeClicked = True

        ' Hide leaves the form instance and its flags intact, whereas closing could dispose it.
        Me.Hide()

    End Sub

    Private Sub btnKmlEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKmlEmail.Click


        EmailClicked = True
        FolderClicked = False
        GeClicked = False

        Me.Hide()


    End Sub

    Private Sub btnKmlLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKmlLocation.Click


        EmailClicked = False
        FolderClicked = True
        GeClicked = False

        Me.Hide()


    End Sub

    ''' <summary>
    ''' Load runs once per form instance rather than on each later Show, so a reused hidden instance
    ''' keeps the previous click's flags.
    ''' </summary>
    Private Sub frmKmlAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        EmailClicked = False
        FolderClicked = False
        GeClicked = False

    End Sub
End Class
