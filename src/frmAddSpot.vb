' Edits a spot's settings, or collects settings for a new one. The caller sets Spot before showing
' the form. Load then fills the controls from Spot, or with defaults when Spot is Nothing, and
' lists the parsing-rule files. Add records OkSelected and LogMsgs and hides the form so the
' caller can read the controls. Cancel clears OkSelected and closes. The point-style list is
' owner-drawn from the 1-based FontSymbols collection.
Imports MapWinUtility
Imports System.IO

Public Class frmAddSpot

    ''' <summary>
    ''' Load resets this to False, Add sets it to True and Cancel sets it back to False, so it tells
    ''' the caller which button ended the dialog.
    ''' </summary>
    Public OkSelected As Boolean
    Public CallSign As Boolean
    Public LogMsgs As Boolean
    Public Spot As clsSpot
    Public UpdateRow As Integer = -1

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Hide rather than Close leaves the form and its controls in place for the caller to read
        ' after OK.
        OkSelected = True
        LogMsgs = cbxLogMessages.Checked
        Me.Hide()
    End Sub

    Private Sub frmAddSpot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OkSelected = False
        LogMsgs = False
        txtCallSign.Focus()

        'load font symbols
        ' The upper bound is Count - 1, so 5 symbols give mNames(4), which holds "Item 0" to "Item
        ' 4".
        Dim many As Integer = FontSymbols.Count - 1
        Dim mNames(many) As String
        ' FontSymbols is indexed from 1, so list entry i - 1 stands for FontSymbols(i).
        For i = 1 To FontSymbols.Count
            mNames(i - 1) = "Item " & CStr(i - 1)
        Next
        cboPointStyle.Items.AddRange(mNames)
        cboPointStyle.DropDownStyle = ComboBoxStyle.DropDownList
        ' With owner drawing, cboPointStyle_DrawItem paints each entry as its symbol glyph instead
        ' of the "Item n" text.
        cboPointStyle.DrawMode = DrawMode.OwnerDrawVariable
        cboPointStyle.MaxDropDownItems = FontSymbols.Count

        ' Sizes run from 6 to 22, giving 17 entries, and Items(0) makes 6 the default.
        For i = 6 To 22
            cboCharSize.Items.Add(i)
        Next
        cboCharSize.Text = CStr(cboCharSize.Items(0))
        cboPointStyle.Text = CStr(cboPointStyle.Items(0))

        'populate form
        If Not Spot Is Nothing Then
            txtCallSign.Text = Spot.ICCallSign
            txtDesc.Text = Spot.Description
            txtEmail.Text = Spot.EmailAddress
            txtSpotId.Text = Spot.SpotID
            txtUnitId.Text = Spot.UnitID
            PictureBox1.BackColor = MapWinUtility.Colors.IntegerToColor(Spot.pColor)
            cboParseRule.Text = System.IO.Path.GetFileName(Spot.ParsingRule)
            cbxShowSpot.Checked = Spot.Visible
            cbxCallSign.Checked = Spot.ShowCallSign
            cbxLogMessages.Checked = Spot.LogMessages

            Dim symb As clsFontSymbol
            ' select the correct pointchar
            For j = 1 To FontSymbols.Count
                symb = FontSymbols(j)
                If Spot.SpotChar = symb.CharNumber Then
                    cboPointStyle.SelectedIndex = j - 1
                End If
            Next

            cboCharSize.Text = CStr(Spot.SpotCharSize)
        Else
            txtCallSign.Text = ""
            txtDesc.Text = ""
            txtEmail.Text = ""
            txtSpotId.Text = ""
            cboPointStyle.Text = ""
            txtUnitId.Text = ""
            PictureBox1.BackColor = System.Drawing.Color.Black
            cbxShowSpot.Checked = True
            cbxCallSign.Checked = True
            cbxLogMessages.Checked = True
            ' With DropDownList style, this selects the first symbol again after its text was
            ' cleared above.
            cboPointStyle.SelectedIndex = 0

        End If

        'load parsing rules
        Dim dirpath As String = Application.StartupPath
        Dim fpath As String = ""
        Dim di As DirectoryInfo = New DirectoryInfo(dirpath & "\GIS\Parsing")
        Dim fi As FileInfo() = di.GetFiles("*.xml")

        Dim f As FileInfo
        For Each f In fi
            cboParseRule.Items.Add(f.Name)
        Next

        ' A beacon with no rule takes the first, which needs at least one .xml file in GIS\Parsing
        ' under the startup folder, or Items(0) throws. The folder itself must also exist for
        ' GetFiles to succeed.
        If cboParseRule.Text = "" Then cboParseRule.Text = CType(cboParseRule.Items(0), String)

    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then PictureBox1.BackColor = ColorDialog1.Color
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        OkSelected = False
        Me.Close()
    End Sub

    Private Sub cboPointStyle_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPointStyle.DrawItem
        Dim symb As clsFontSymbol
        If e.Index <> -1 Then
            ' The combo index is 0-based and FontSymbols is 1-based, so entry 0 draws
            ' FontSymbols(1).
            symb = FontSymbols.Item(e.Index + 1)
            Using sFont As New Font(symb.FontName, 10)
                ' The glyph is drawn at a fixed size of 10, whatever size cboCharSize shows.
                e.Graphics.DrawString(Chr(CInt(symb.CharNumber)), sFont, Brushes.Black, e.Bounds.Left, e.Bounds.Top)
            End Using
        End If
    End Sub

End Class
