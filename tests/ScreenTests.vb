Public Class ScreenTests
    <Fact>
    Public Sub BeaconAddIsRefusedWithoutLicence()
        TestSupport.Start()
        TrackingLicenses = 0
        Dim dlg As New frmSpotSetup
        dlg.Show()
        Dim seen As List(Of String) = TestSupport.Answering(Sub() dlg.btnAdd.PerformClick())
        Assert.Contains(seen, Function(t) t.Contains("Tracking Unit Licenses"))
        Assert.Equal(0, pSpotBeaconsCol.Count)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub BeaconSetupListsKeptBeaconsAndGpxFile()
        TestSupport.Start()
        pSpotBeaconsCol.Clear()
        pSpotBeaconsCol.Add(New clsSpot With {.ICCallSign = "Team 1", .SpotID = "0-123", .Visible = True})
        Dim cfg As New XmlProjectFile
        cfg.SaveConfig()
        pSpotBeaconsCol.Clear()
        cfg.LoadConfig()
        Dim dlg As New frmSpotSetup
        dlg.Show()
        Assert.Equal("Team 1", dlg.SpotGrid.Item(1, 0).Value)
        Assert.Equal("0-123", dlg.SpotGrid.Item(2, 0).Value)
        dlg.Close()
        pSpotBeaconsCol.Clear()
        Dim gpx As String = TestSupport.NewFolder() & "/My_Tracks/BEACON_1.gpx"
        Call New clsGPX().CreateFile(gpx)
        Assert.Contains("<gpx", IO.File.ReadAllText(gpx))
    End Sub

    <Fact>
    Public Sub GpsUnitsScreenLogsChoicesAndMakesTrackFiles()
        TestSupport.Start()
        Dim dlg As New frmGPSControl
        dlg.Show()
        dlg.btnNMEALog.Text = "Select All"
        dlg.btnNMEALog.PerformClick()
        Assert.True(dlg.chkbxLogVDOP.Checked)
        Assert.Equal("Select None", dlg.btnNMEALog.Text)
        dlg.btnNMEALog.PerformClick()
        Assert.False(dlg.chkbxLogDate.Checked)
        TrackingLicenses = 0
        Dim seen As List(Of String) = TestSupport.Answering(Sub() dlg.btnAddGps.PerformClick())
        Assert.Contains(seen, Function(t) t.Contains("Tracking Unit Licenses"))
        dlg.chkbxLogDate.Checked = True
        dlg.chkbxLogX.Checked = True
        Dim path As String = TestSupport.NewFolder() & "/track.shp"
        dlg.GetType().GetMethod("createNewTrackFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {path})
        Dim sf As New MapWinGIS.Shapefile
        sf.Open(path)
        Assert.Equal(3, sf.NumFields)
        dlg.chkbxLogElev.Checked = True
        dlg.GetType().GetMethod("appendToTrackFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {path})
        sf.Open(path)
        Assert.Equal(4, sf.NumFields)
        Assert.Equal("Elev", sf.Field(3).Name)
        Dim leave = dlg.GetType().GetMethod("txtTrackSensitivity_TextChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        dlg.txtTrackSensitivity.Text = "abc"
        seen = TestSupport.Answering(Sub() leave.Invoke(dlg, {dlg, EventArgs.Empty}))
        Assert.Single(seen)
        Assert.Equal("", dlg.txtTrackSensitivity.Text)
        dlg.txtTrackSensitivity.Text = "12.6"
        leave.Invoke(dlg, {dlg, EventArgs.Empty})
        Assert.Equal("13", dlg.txtTrackSensitivity.Text)
        Assert.Equal(13, AppInfo.TrackingTolerance)
        dlg.Close()
        Dim health As New frmUnitHealth
        health.Show()
        Assert.Equal("No GPS connected", health.grdUnitHealth.Rows(0).Cells(0).Value)
        health.Close()
    End Sub

    <Fact>
    Public Sub ErrorLogShowsTheExceptionAndSendsThroughTheProxy()
        Dim log As New frmErrorLog
        log.Add(CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Threading.ThreadAbortException)), Exception))
        Assert.Equal("", log.TextBox1.Text)
        log.Add(New InvalidOperationException("map broke"))
        Assert.Contains("map broke", log.TextBox1.Text)
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://*:18765/")
        listener.Start()
        Dim body As String = Nothing
        Dim server = Threading.Tasks.Task.Run(Sub()
                                                  Dim ctx = listener.GetContext()
                                                  body = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                                                  ctx.Response.Close()
                                              End Sub)
        Dim saved = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18765/")
        Try
            TestSupport.Answering(Sub() log.Button1.PerformClick())
            server.Wait(5000)
        Finally
            Net.WebRequest.DefaultWebProxy = saved
            listener.Stop()
        End Try
        Assert.Contains("map+broke", body)
        Assert.Equal("", log.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub KmlTextUsesAPointWhateverTheCulture()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim kml As String = kml_circle.kml_regular_polygon(New kml_circle.coord(-123.5, 45.25), 1000, 10, 1)
            Assert.Contains("-123.", kml)
            Assert.DoesNotContain("-123,", kml)
            Assert.Contains("<Polygon>", kml_circle.kml_star(New kml_circle.coord(-123.5, 45.25), 1000, 500))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
        Assert.Equal(CByte(10), CalcZone(-123.0))
        Assert.Equal(CByte(0), CalcZone(180.0))
        Assert.False(String.IsNullOrEmpty(App.Path))
    End Sub
End Class
