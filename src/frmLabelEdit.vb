' Edits the label settings for the layer selected in the legend and stores them in the shared
' pLayerLabelCol collection. On load it looks for an existing entry with the same layer name and
' refills the controls from it, or else applies defaults. Control events copy each choice into the
' public fields. OK marks that layer's entries as hidden, refreshes the map style, builds a new
' label from the fields, removes the first matching entry and appends the new one.
Imports MapWinUtility

Public Class frmLabelEdit

    ''' <summary>
    ''' Colour as an integer from Colors.ColorToInteger; Load turns it back with
    ''' Colors.IntegerToColor.
    ''' </summary>
    Public clr As Integer = 0
    Public fnt As String = "Arial"
    Public sze As Integer = 8
    ''' <summary>
    ''' Name of the checked position radio button; "ur" matches the button Load checks by default.
    ''' </summary>
    Public pos As String = "ur"
    Public jus As String = "Left"
    ''' <summary>
    ''' Set when the field combo changes, but btnOK_Click reads cbxField.SelectedIndex itself.
    ''' </summary>
    Public fld As Integer = 0
    ''' <summary>
    ''' Set True only by OK and False only by Cancel; it keeps its last value if the form is closed
    ''' any other way.
    ''' </summary>
    Public okclicked As Boolean = False
    

    Private Sub frmLabelEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Lyr, sfile As Integer
        Dim suggestedsize As Integer
        ' The shapefile is used only to list its field names.
        Dim sf As MapWinGIS.Shapefile = frmMain.MapMain.GetObject(frmMain.Legend.SelectedLayer)
        Dim llab As clsLayerLabel = Nothing

        'Determine if the layer label information exists
        For Lyr = 1 To pLayerLabelCol.Count
            ' Entries are matched by layer name in the 1-based collection, and the first match is
            ' used.
            If pLayerLabelCol(Lyr).Name = frmMain.MapMain.LayerName(frmMain.Legend.SelectedLayer) Then
                llab = pLayerLabelCol(Lyr)
                Exit For
            End If
        Next

        'add the pot. suggested sizes
        For suggestedsize = 4 To 36 Step 2
            ' Adds 4, 6, … 36, so index 2 holds 8, the default size.
            cboSize.Items.Add(suggestedsize)
        Next

        'add items to the justification combobox
        cbxJustify.Items.Add("Left")
        cbxJustify.Items.Add("Right")
        cbxJustify.Items.Add("Center")

        'set the default to upper right
        ur.Checked = True

        'Add the fields to the field combobox
        For sfile = 0 To sf.NumFields - 1
            Try
                ' A field whose name cannot be read is left out of the list.
                cbxField.Items.Add(sf.Field(sfile).Name)
            Catch ex As Exception

            End Try
        Next sfile

        'If label exists then use the same peramaters on reopen
        If Not llab Is Nothing Then
            cboSize.Text = llab.Size
            sze = llab.Size
            cbxJustify.Text = llab.Justification
            cbxField.SelectedIndex = llab.LabelField
            PictureBox1.BackColor = Colors.IntegerToColor(llab.Color)
            clr = llab.Color
            fnt = llab.FontFamily
            ' Controls.Find searches child containers for the radio button whose Name equals the
            ' stored position; checking it fires its CheckedChanged, which sets pos as well.
            CType(Me.Controls.Find(llab.Position, True)(0), RadioButton).Checked = True
            pos = llab.Position

        Else 'if there are no previous label peramaters set the combo boxes to the default 
            cboSize.Text = 8
            ' Selecting index 2 (size 8) fires cboSize_SelectedIndexChanged, which sets sze to 8.
            cboSize.SelectedIndex = 2
            ' Index 0 is "Left", and the change event copies it into jus.
            cbxJustify.SelectedIndex = 0
            cbxField.SelectedIndex = 0
            PictureBox1.BackColor = Colors.IntegerToColor(0)

        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim intcolor As Integer

        'show the colour dialog
        coldial.ShowDialog()

        'set the pictureboxs backcolour to the selected colour
        PictureBox1.BackColor = coldial.Color

        'set the lable clr to the selected clr
        intcolor = Colors.ColorToInteger(PictureBox1.BackColor)
        ' Stored as an integer so it can be saved in the label and restored on the next open.
        Me.clr = intcolor

    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        'show the font dialog
        FontDialog1.ShowDialog()

        'get the font from the font dialog
        fnt = FontDialog1.Font.FontFamily.Name.ToString

    End Sub

    'On check event set the pos to the chkboxs name
    Private Sub ul_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ul.CheckedChanged
        ' Each position handler stores the button's own Name, so the position string is the
        ' control name that Load searches for.
        If ul.Checked Then pos = ul.Name
    End Sub

    Private Sub um_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles um.CheckedChanged
        If um.Checked Then pos = um.Name
    End Sub

    Private Sub ur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ur.CheckedChanged
        If ur.Checked Then pos = ur.Name
    End Sub

    Private Sub cl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cl.CheckedChanged
        If cl.Checked Then pos = cl.Name
    End Sub

    Private Sub cm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cm.CheckedChanged
        If cm.Checked Then pos = cm.Name
    End Sub

    Private Sub cr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cr.CheckedChanged
        If cr.Checked Then pos = cr.Name
    End Sub

    Private Sub ll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ll.CheckedChanged
        If ll.Checked Then pos = ll.Name
    End Sub

    Private Sub lm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lm.CheckedChanged
        If lm.Checked Then pos = lm.Name
    End Sub

    Private Sub lr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lr.CheckedChanged
        If lr.Checked Then pos = lr.Name
    End Sub

    
    Private Sub cbxJustify_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxJustify.SelectedIndexChanged
        jus = cbxJustify.Text

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Lyr, Lcn As Integer
        Dim LLabel As clsLayerLabel
        Dim pLayerlabel As New clsLayerLabel


        'hide the layers old labels
        For Lyr = 1 To pLayerLabelCol.Count
            LLabel = pLayerLabelCol(Lyr)
            ' Every entry for this layer is hidden, not just the first.
            If LLabel.Name = frmMain.MapMain.LayerName(frmMain.Legend.SelectedLayer) Then
                LLabel.State = "Hide"
            End If
        Next Lyr

        'update the mapstyle
        frmMain.UpdateMapStyle()

        'Add the label at the selected legend vars

        pLayerlabel = New clsLayerLabel

        pLayerlabel.Color = clr
        pLayerlabel.FontFamily = fnt
        pLayerlabel.Justification = jus
        ' The field is saved as its index in the combo list, which Load restores through
        ' SelectedIndex.
        pLayerlabel.LabelField = cbxField.SelectedIndex
        pLayerlabel.Name = frmMain.MapMain.LayerName(frmMain.Legend.SelectedLayer)
        pLayerlabel.Position = pos
        pLayerlabel.Size = sze
        pLayerlabel.State = "Show"
        
        'Delete the layer's label if it exists
        For Lcn = 1 To pLayerLabelCol.Count
            ' Exit For stops the loop right after Remove, so it never reads past the shortened
            ' collection; only one old entry is removed.
            If pLayerLabelCol(Lcn).Name = frmMain.MapMain.LayerName(frmMain.Legend.SelectedLayer) Then
                pLayerLabelCol.Remove(Lcn)
                Exit For
            End If
        Next Lcn

        

        'add the label to the collection
        pLayerLabelCol.Add(pLayerlabel)


        okclicked = True

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        okclicked = False
        Me.Close()

    End Sub

    Private Sub cbxField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxField.SelectedIndexChanged
        fld = cbxField.SelectedIndex

    End Sub


    Private Sub cboSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSize.SelectedIndexChanged
        ' The combo text is converted to Integer when it is assigned to sze.
        sze = (cboSize.Text)

    End Sub
End Class
