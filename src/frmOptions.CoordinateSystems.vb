' Handles the coordinate-system and grid-color part of the options form. The call-sign and GPS
' buttons each set a projection number in AppOptions, either to a fixed default or to the number
' picked in a frmProjector dialog, and then call SetCallSignCoordSys or SetGPSCoordSys. The
' show-parameter buttons open the same dialog in parameter mode for the current display system.
' Each projector dialog goes through the shared DlgProjector field, which is created per click and
' cleared afterward. GetProjection and GetDatum turn a PROJ.4 string into display text, falling
' back to fixed text when the string is empty.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
#Const Dot_net = 1
Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents btnSave As System.Windows.Forms.Button
    Public WithEvents btnSelectForCallSigns As System.Windows.Forms.Button
    Public WithEvents btnCallSignDefault As System.Windows.Forms.Button
    Public WithEvents btnCallSignShowParams As System.Windows.Forms.Button
    Public WithEvents btnSelectForGPS As System.Windows.Forms.Button
    Public WithEvents btnGPSDefault As System.Windows.Forms.Button
    Public WithEvents btnGPSShowParams As System.Windows.Forms.Button
#End Region

    Private Sub btnCallSignDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCallSignDefault.Click
        On Error GoTo ErrHandler

        ' The option is changed before SetCallSignCoordSys runs, so that call already sees the
        ' default number.
        AppOptions.CallSignProjection = CallSignDefProjNumber
        SetCallSignCoordSys()

        Exit Sub
ErrHandler:
        MsgBox("Error in btnCallSignDefault_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    Private Sub btnGPSDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGPSDefault.Click
        On Error GoTo ErrHandler

        AppOptions.GPSProjection = GPSDefProjNumber
        SetGPSCoordSys()

        Exit Sub
ErrHandler:
        MsgBox("Error in btnGPSDefault_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    Private Sub btnCallSignShowParams_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCallSignShowParams.Click

        ' ShowParams = True puts the dialog in parameter view for the CoordSys passed in, rather
        ' than in selection mode.
        DlgProjector = New frmProjector
        DlgProjector.ShowParams = True
        DlgProjector.CoordSys = CallSignDisplay
        DlgProjector.ShowDialog()
        ' The dialog is modal, so the field is cleared only after the user closes it.
        DlgProjector = Nothing

    End Sub

    Private Sub btnGPSShowParams_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGPSShowParams.Click
        On Error GoTo ErrHandler

        DlgProjector = New frmProjector
        DlgProjector.ShowParams = True
        DlgProjector.CoordSys = GPSDisplay
        DlgProjector.ShowDialog()
        DlgProjector = Nothing

        Exit Sub
ErrHandler:
        MsgBox("Error in btnGPSShowParams_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")

    End Sub

    Private Sub btnSelectForCallSigns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectForCallSigns.Click

        DlgProjector = New frmProjector
        ' ShowParams = False opens the dialog for choosing a system, and the chosen number is read
        ' back from CoordSysNum once ShowDialog returns.
        DlgProjector.ShowParams = False
        DlgProjector.ShowDialog()
        ' A CoordSysNum of 0 or below means nothing was chosen, so the stored projection and the
        ' display stay as they were.
        If DlgProjector.CoordSysNum > 0 Then
            AppOptions.CallSignProjection = DlgProjector.CoordSysNum
            SetCallSignCoordSys()
        End If
        DlgProjector.Close()
        DlgProjector = Nothing

    End Sub

    Private Sub btnSelectForGPS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectForGPS.Click
        On Error GoTo ErrHandler

        DlgProjector = New frmProjector
        DlgProjector.ShowParams = False
        DlgProjector.ShowDialog()
        If DlgProjector.CoordSysNum > 0 Then
            AppOptions.GPSProjection = DlgProjector.CoordSysNum
            SetGPSCoordSys()
        End If
        DlgProjector = Nothing
        Exit Sub
ErrHandler:
        MsgBox("Error in btnSelectForGPS_Click: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")

    End Sub

    ''' <summary>
    ''' Returns element 0 of the array from GetProjInfoFromProj4, or UTM entry instructions when no
    ''' PROJ.4 string is set.
    ''' </summary>
    Private Function GetProjection(ByRef CoordSys As String) As String

        Dim proj As New clsA2ProjectionList
        If CoordSys = "" Then
            GetProjection = "UTM (Enter Zone# Easting Northing in Location field)"
        Else
            GetProjection = proj.GetProjInfoFromProj4(CoordSys)(0)
        End If

    End Function

    ''' <summary>
    ''' Returns element 2 of the same array. If an error occurs, it shows a message and the function
    ''' returns Nothing.
    ''' </summary>
    Private Function GetDatum(ByRef CoordSys As String) As String
        On Error GoTo ErrHandler
        Dim proj As New clsA2ProjectionList
        If CoordSys = "" Then
            GetDatum = "North_American_Datum_1983"
        Else
            GetDatum = proj.GetProjInfoFromProj4(CoordSys)(2)
        End If
        Exit Function
ErrHandler:
        MsgBox("Error in GetDatum: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")

    End Function

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        ' Hiding rather than closing keeps the form instance and its field values for the next
        ' time it is shown.
        Me.Hide()
    End Sub

    Private Sub btnLatLonGridColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLatLonGridColor.Click

        ' Seeds the dialog with the stored OLE color. The ShowDialog result is ignored, but on
        ' cancel Color keeps this seeded value, so the round trip stores the same color.
        CommonDialog1Color.Color = System.Drawing.ColorTranslator.FromOle(AppOptions.LatLonGridColor)
        CommonDialog1Color.ShowDialog()
        AppOptions.LatLonGridColor = System.Drawing.ColorTranslator.ToOle(CommonDialog1Color.Color)
        ' Tints the width control so the chosen grid color is previewed on the form.
        udLatLonGridWidth.BackColor = CommonDialog1Color.Color

    End Sub

    Private Sub btnUTMGridColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnUTMGridColor.Click

        CommonDialog1Color.Color = System.Drawing.ColorTranslator.FromOle(AppOptions.UTMGridColor)
        CommonDialog1Color.ShowDialog()
        AppOptions.UTMGridColor = System.Drawing.ColorTranslator.ToOle(CommonDialog1Color.Color)
        udUTMGridWidth.BackColor = CommonDialog1Color.Color

    End Sub

End Class
