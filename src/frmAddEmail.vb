' Runs a dialog for picking or typing an email address. The combo box is filled from a per-user
' text file, with one address per line, kept in the application data folder. Add may append a new
' address to that file after a Yes/No prompt. Each button records its outcome in the two public
' flags and then hides the form rather than closing it.
Imports System.io

Public Class frmAddEmail

    ''' <summary>
    ''' After a button is clicked, at most one flag is True: Add sets OkPressed, Add All sets
    ''' OkPressedAll, and Cancel clears both.
    ''' </summary>
    Public OkPressed As Boolean
    Public OkPressedAll As Boolean
    Private Sub frmAddEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load resets only OkPressed, so OkPressedAll keeps its last value until a button is
        ' clicked.
        OkPressed = False
        Dim icfolder As String = XmlProjectFile.GetApplicationDataDir()
        Dim emaillist As String = System.IO.Path.Combine(icfolder, "sargisemail.txt")

        If System.IO.File.Exists(emaillist) = True Then
            Dim objStreamReader As StreamReader
            objStreamReader = File.OpenText(emaillist)

            ' Peek returns -1 at end of stream, so every line, including blank ones, becomes an
            ' item.
            While objStreamReader.Peek <> -1
                cbxEmailAddress.Items.Add(objStreamReader.ReadLine)
            End While
            objStreamReader.Close()
        Else
            ' A missing file is created empty so that later reads and appends find it.
            Dim writer As StreamWriter
            writer = File.CreateText(emaillist)
            writer.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        OkPressed = False
        OkPressedAll = False
        Me.Hide()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim icfolder As String = XmlProjectFile.GetApplicationDataDir()
        Dim emaillist As String = System.IO.Path.Combine(icfolder, "sargisemail.txt")

        Dim emailSaved As Boolean
        emailSaved = False
        If System.IO.File.Exists(emaillist) = True Then
            Dim objStreamReader As StreamReader
            objStreamReader = File.OpenText(emaillist)

            While objStreamReader.Peek <> -1
                ' This is an exact, case-sensitive match against each saved line. emailSaved ends
                ' True when the address is already saved, so the prompt below runs only for
                ' unsaved addresses.
                If objStreamReader.ReadLine = cbxEmailAddress.Text Then
                    emailSaved = True
                End If
            End While
            objStreamReader.Close()
        Else
            Dim writer As StreamWriter
            writer = File.CreateText(emaillist)
            writer.Close()
        End If
        ' The prompt runs even for empty text when no saved line is empty.
        If emailSaved = False Then
            Dim dialog As MsgBoxResult = MsgBox("Do you wish to add this email address to your ICPro email contacts?", MsgBoxStyle.YesNo, "Email Contacts")
            If dialog = MsgBoxResult.Yes Then
                Dim writer As StreamWriter
                writer = File.AppendText(emaillist)
                writer.WriteLine(cbxEmailAddress.Text)

                writer.Close()
            End If
        End If


        ' OkPressed becomes True whether the user answered Yes or No.
        OkPressed = True
        OkPressedAll = False
        Me.Hide()
    End Sub


    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' Add All neither reads nor writes the contacts file.
        OkPressed = False
        OkPressedAll = True
        Me.Hide()
    End Sub

End Class
