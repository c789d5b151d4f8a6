Option Strict Off
Option Explicit On
Imports System.Drawing

Friend Class frmTrailName

	''' <summary>
	''' Set to True only by the OK button; that handler hides the form instead of closing it, so the
	''' caller can read this flag afterwards.
	''' </summary>
	Public OkClicked As Boolean = False
	Public FontColor As Integer

	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		OkClicked = True
		Me.Hide()
	End Sub


	Private Sub frmTrailName_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim strFontName As String
		On Error GoTo dbErrHandler

		Dim oFonts As New System.Drawing.Text.InstalledFontCollection
		Dim oFamilies As Drawing.FontFamily() = oFonts.Families

		cboFontList.Items.Clear()

		Dim i As Short

		' Fills the font list with the name of every installed font family.
		For i = 0 To oFamilies.Length - 1
			cboFontList.Items.Add((oFamilies(i)).Name)
		Next
		oFonts.Dispose()

		Dim Cnt As Short = -1

		' Matches "arial" in any letter case, so "Arial" is preselected when it is installed; if
		' none matches, the list is left with nothing selected.
		For i = 0 To cboFontList.Items.Count - 1
			If LCase(cboFontList.Items.Item(i)) = "arial" Then
				Cnt = i
			End If
		Next

		If Cnt > -1 Then
			cboFontList.SelectedIndex = Cnt
		End If

		cboFontSizes.Items.Add("8")
		cboFontSizes.Items.Add("10")
		cboFontSizes.Items.Add("12")
		cboFontSizes.Items.Add("14")
		cboFontSizes.Items.Add("18")
		cboFontSizes.Items.Add("24")
		cboFontSizes.Items.Add("36")

		' Index 1 preselects size "10".
		cboFontSizes.SelectedIndex = 1

		Exit Sub
dbErrHandler:
		MsgBox("Error in TextProperties: " & Err.Description & "  " & strFontName, , "GIS Module")

	End Sub
End Class
