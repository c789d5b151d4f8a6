''' <summary>
''' Checks that one call to TestSupport.Start builds the main window, its controls and timers, the
''' module collections, Options, and an IniPath ending in AlteDor.ini.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub SetupCreatesMainWindowAndModuleState()
        ' Setup runs only on the first Start call, so every later test shares this state.
        TestSupport.Start()
        Assert.NotNull(frmMain)
        Assert.NotNull(frmMain.MapMain)
        Assert.Equal(3, frmMain.Legend.Items.Count)
        Assert.NotNull(frmMain.tmrAutoSave)
        Assert.NotNull(frmMain.tmrAutoBackup)
        Assert.True(frmMain.tbbReceiveSpot.CheckOnClick)
        Assert.NotNull(pAreasCol)
        Assert.NotNull(pTrackingUnitsCol)
        Assert.NotNull(pGpsUnitsCol)
        Assert.NotNull(Options)
        Assert.EndsWith("AlteDor.ini", IniPath)
    End Sub
End Class
