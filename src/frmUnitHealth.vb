''' <summary>
''' Fills the unit health grid on load, with row 0 for the attached GPS and one row per tracking
''' unit giving receive time, fix and age.
''' </summary>
Public Class frmUnitHealth

    Private Sub frmUnitHealth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grdUnitHealth.Rows.Add(pTrackingUnitsCol.Count + 1)
        If g_GPS.IsConnected = True Then
            Dim GPSAttached As New clsGpsMic
            ' If no unit's type is "attached", row 0 shows no unit ID.
            For I = 1 To pGpsUnitsCol.Count
                GPSAttached = pGpsUnitsCol(I)
                If LCase(GPSAttached.Type) = "attached" Then
                    Exit For
                End If
            Next
            ' The loop leaves the last unit in GPSAttached when none matched, so it is replaced
            ' here.
            If LCase(GPSAttached.Type) <> "attached" Then GPSAttached = New clsGpsMic
            grdUnitHealth.Rows(0).Cells(0).Value = GPSAttached.UnitID
            grdUnitHealth.Rows(0).Cells(1).Value = "Attached"
            grdUnitHealth.Rows(0).Cells(2).Value = "N/A"
            grdUnitHealth.Rows(0).Cells(3).Value = g_GPS.HasFix.ToString
            grdUnitHealth.Rows(0).Cells(4).Value = "N/A"
            grdUnitHealth.Rows(0).Cells(5).Value = "Current"
        Else
            ' Row 0 says that no GPS is attached; the tracking units are listed all the same.
            grdUnitHealth.Rows(0).Cells(0).Value = "No GPS connected"
            grdUnitHealth.Rows(0).Cells(1).Value = "Attached"
            grdUnitHealth.Rows(0).Cells(5).Value = "Not connected"
        End If

            Dim GPSTransmitter As New clsTrackingUnits
            ' The collection is indexed from 1.
            For I = 1 To pTrackingUnitsCol.Count
                GPSTransmitter = pTrackingUnitsCol(I)
                grdUnitHealth.Rows(I).Cells(0).Value = GPSTransmitter.UnitID
                grdUnitHealth.Rows(I).Cells(1).Value = "Transmitted"
                ' Only the time of day is shown; the date is dropped.
                grdUnitHealth.Rows(I).Cells(2).Value = GPSTransmitter.TimeReceived.TimeOfDay.ToString
                grdUnitHealth.Rows(I).Cells(3).Value = GPSTransmitter.Fix
                ' Age of the last report; received 10:00:00 and loaded 10:02:30 gives 00:02:30.
                grdUnitHealth.Rows(I).Cells(4).Value = Now() - GPSTransmitter.TimeReceived
                grdUnitHealth.Rows(I).Cells(5).Value = "Current"
            Next

    End Sub
End Class
