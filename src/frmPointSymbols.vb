''' <summary>
''' Picks a call sign's point symbol: a glyph from FontSymbols, its size and its colour. The
''' caller sets NameOfFont, CharNumber, SizeOfFont and PointColor, calls Config and shows the
''' form; after OK (OkPressed) the four fields hold the choice.
''' </summary>
Public Class frmPointSymbols
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before Config(False) the caller sets this field; after OK it holds the chosen symbol's font.
    ''' Together with CharNumber it identifies the FontSymbols entry that Config preselects.
    ''' </summary>
    Public NameOfFont As String
    Public CharNumber As Short
    Public SizeOfFont As Short
    ''' <summary>
    ''' This is an ARGB value as Color.ToArgb gives it. Config shows it through Color.FromArgb, and
    ''' OK writes it back the same way.
    ''' </summary>
    Public PointColor As Integer
    ''' <summary>
    ''' Only OK sets this to True; Cancel sets it to False. Both merely hide the form, so the caller
    ''' can still read the fields afterwards.
    ''' </summary>
    Public OkPressed As Boolean

    ''' <summary>
    ''' The list is owner-drawn so each entry shows its glyph. The item texts are placeholders, and
    ''' item index i stands for FontSymbols(i + 1).
    ''' </summary>
    Friend WithEvents cboSymbol As New ComboBox With {.Location = New Point(12, 12), .Width = 120, .DropDownStyle = ComboBoxStyle.DropDownList, .DrawMode = DrawMode.OwnerDrawFixed, .ItemHeight = 20}
    Friend WithEvents cboSize As New ComboBox With {.Location = New Point(140, 12), .Width = 60}
    Friend WithEvents picColor As New PictureBox With {.Location = New Point(210, 12), .Size = New Size(24, 24), .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(60, 50)}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(145, 50)}

    Public Sub New()
        Text = "Point Symbol"
        ClientSize = New Size(250, 85)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Controls.AddRange(New Control() {cboSymbol, cboSize, picColor, btnOK, btnCancel})
    End Sub

    ''' <summary>Fills the lists; with UseDefaults the first symbol, size 14 and black are chosen, else the values set.</summary>
    Public Sub Config(ByVal UseDefaults As Boolean)
        cboSymbol.Items.Clear()
        For i As Integer = 1 To FontSymbols.Count
            cboSymbol.Items.Add("Item " & CStr(i - 1))
        Next
        cboSize.Items.Clear()
        ' The list offers sizes 6 through 22, but cboSize keeps the editable drop-down style, so
        ' any typed size is accepted too.
        For i As Integer = 6 To 22
            cboSize.Items.Add(i)
        Next
        ' The first symbol is the fallback, so a selection exists even when no stored symbol
        ' matches below.
        If FontSymbols.Count > 0 Then cboSymbol.SelectedIndex = 0
        If UseDefaults Then
            cboSize.Text = "14"
            picColor.BackColor = Color.Black
            Exit Sub
        End If
        ' The last entry whose font and character both match is selected; with no match the first
        ' symbol stays selected.
        For i As Integer = 1 To FontSymbols.Count
            Dim symb As clsFontSymbol = FontSymbols(i)
            If symb.CharNumber = CharNumber And symb.FontName = NameOfFont Then cboSymbol.SelectedIndex = i - 1
        Next
        ' Setting Text rather than SelectedIndex lets a stored size outside 6..22 still show.
        cboSize.Text = CStr(SizeOfFont)
        picColor.BackColor = Color.FromArgb(PointColor)
    End Sub

    Private Sub cboSymbol_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles cboSymbol.DrawItem
        e.DrawBackground()
        ' Index is -1 when the box paints with no item, such as its edit area before anything is
        ' selected.
        If e.Index = -1 Then Exit Sub
        Dim symb As clsFontSymbol = FontSymbols(e.Index + 1)
        ' Every glyph is previewed at 12 points, whatever size is chosen.
        Using f As New Font(symb.FontName, 12)
            e.Graphics.DrawString(Chr(symb.CharNumber), f, Brushes.Black, e.Bounds.Left, e.Bounds.Top)
        End Using
    End Sub

    Private Sub picColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picColor.Click
        Using dlg As New ColorDialog With {.Color = picColor.BackColor}
            If dlg.ShowDialog() = DialogResult.OK Then picColor.BackColor = dlg.Color
        End Using
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With nothing selected, which happens when FontSymbols is empty, the symbol fields keep
        ' what the caller set.
        If cboSymbol.SelectedIndex >= 0 Then
            Dim symb As clsFontSymbol = FontSymbols(cboSymbol.SelectedIndex + 1)
            NameOfFont = symb.FontName
            CharNumber = symb.CharNumber
        End If
        SizeOfFont = CShort(ToInteger(cboSize.Text))
        PointColor = picColor.BackColor.ToArgb()
        OkPressed = True
        Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        OkPressed = False
        Hide()
    End Sub
End Class
