Public Class SettingsTests
    <Fact>
    Public Sub ProjectionListReturnsRowsOfTheData()
        Dim p As New clsA2ProjectionList
        Dim info() As String = p.GetProjInfoFromEPSG(26910)
        Assert.Equal("NAD83 / UTM zone 10N", info(0))
        Assert.Equal("+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs ", info(5))
        Assert.Equal("Projected", clsA2ProjectionList.ProjType)
        Assert.Equal(26910, p.GetEPSGFromProj(info(5)))
        Assert.Equal(5, UBound(p.GetGCSProjections(), 2) + 1)
        Assert.True(UBound(p.GetGridProjections(), 2) > 150)
        Assert.Contains("+zone=33 +south", p.GetProj4FromDatumAndZone("WGS 84", "33", "S"))
        Assert.Contains("UTM zone 10N", p.GetSrTextFromProj4("+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83"))
        Assert.Contains("+zone=10 ", p.GetWGSUTMProj(-123, 45))
        Assert.Equal("NAD83 / UTM zone 10N", p.GetProjInfoFromName("NAD83 / UTM zone 10N")(0))
        Dim prj As String = TestSupport.NewFolder() & "/layer.shp"
        p.CreateProjFileFromWKT(prj, info(5))
        Assert.True(IO.File.Exists(IO.Path.ChangeExtension(prj, ".prj")))
        Assert.Null(p.GetProjInfoFromEPSG(1)(0))
    End Sub

    <Fact>
    Public Sub CoordinateSystemScreensSetAndShowTheSystem()
        TestSupport.Start()
        Dim dlg As New frmProjector With {.ShowParams = False}
        dlg.Show()
        dlg.cboCoordinateSystem.SelectedIndex = dlg.cboCoordinateSystem.Items.IndexOf("NAD83 / UTM zone 11N")
        dlg.cmdClose.PerformClick()
        Assert.Equal(26911, dlg.CoordSysNum)
        AppOptions.GPSProjection = dlg.CoordSysNum
        SetGPSCoordSys()
        Assert.Equal("+proj=utm +zone=11 +ellps=GRS80 +datum=NAD83 +units=m +no_defs ", GPSDisplay)
        Dim show As New frmProjector With {.ShowParams = True, .CoordSys = GPSDisplay}
        show.Show()
        Assert.Equal("Name:", show.lvwParameters.Items(0).Text)
        Assert.Equal("NAD83 / UTM zone 11N", show.lvwParameters.Items(0).SubItems(1).Text)
        show.Close()
    End Sub

    <Fact>
    Public Sub IniValuesRoundTrip()
        TestSupport.Start()
        SetValue("Test", "Name", "value one")
        SetValue("Test", "Name", "value two")
        SetValue("Other", "Name", "x")
        Assert.Equal("value two", GetValue("Test", "Name"))
        Assert.Equal("", GetValue("Test", "Missing"))
        Assert.True(ToBoolean("TRUE", False))
        Assert.False(ToBoolean("yes", True))
        Assert.True(ToBoolean(" ", True))
        Assert.Equal(2.0, ToDouble("x", 2))
        Assert.Equal(2, ParseText("a, ,b,").Count)
        Assert.Null(ParseText("  "))
    End Sub

    <Fact>
    Public Sub OptionsOkKeepsSettingsAfterRestart()
        TestSupport.Start()
        Dim dlg As New frmOptions
        dlg.Show()
        dlg.chkShading.Checked = True
        dlg._rbColorScheme_2.Checked = True
        dlg.txtUTMGridWidth.Text = "3"
        dlg.chkShowUTMGrid.Checked = True
        dlg.cbxAutoSave.Checked = True
        dlg.txtAutoSaveFreq.Text = "5"
        dlg.txtSmtp.Text = "smtp.example.org"
        dlg.txtPop3.Text = "pop.example.org" : dlg.txtUsername.Text = "u" : dlg.txtPassword.Text = "p" : dlg.txtEmail.Text = "u@example.org"
        dlg.txtSMTPPort.Text = "587"
        dlg.lstMessageForward.Items.Add("team@example.org")
        dlg.btnOK.PerformClick()
        Assert.True(dlg.OkPressed)
        Assert.True(frmMain.tmrAutoSave.Enabled)
        Assert.Equal(300000, frmMain.tmrAutoSave.Interval)
        AppOptions.ColorByte = 0 : AppOptions.ShowUTMGrid = False : AppOptions.UTMGridWidth = 0 : AppOptions.pAutoSave = False
        AppInfo.SmtpServer = "" : AppInfo.SMTPPort = ""
        pMessageEmailsCol.Clear()
        Options.Load()
        Dim cfg As New XmlProjectFile
        cfg.LoadConfig()
        Assert.Equal(3, AppOptions.ColorByte)
        Assert.True(AppOptions.ShowUTMGrid)
        Assert.Equal(3, AppOptions.UTMGridWidth)
        Assert.True(AppOptions.pAutoSave)
        Assert.Equal("smtp.example.org", AppInfo.SmtpServer)
        Assert.Equal("587", AppInfo.SMTPPort)
        Assert.Equal("team@example.org", pMessageEmailsCol(1))
        pMessageEmailsCol.Clear()
    End Sub

    <Fact>
    Public Sub PointSymbolsAreKeptFromTheFifthOn()
        TestSupport.Start()
        Dim start As Integer = FontSymbols.Count
        FontSymbols.Add(New clsFontSymbol With {.FontName = "DejaVu Sans", .CharNumber = 65})
        Options.Save()
        Dim lines() As String = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "/FontSymbols.txt")
        Assert.Equal(start - 3, lines.Length)
        Assert.Equal("DejaVu Sans,65", lines.Last())
        FontSymbols.Remove(FontSymbols.Count)
        IO.File.WriteAllLines(My.Application.Info.DirectoryPath & "/FontSymbols.txt", {"Wingdings, 300", "NoComma", "DejaVu Sans, 66"})
        Options.Load()
        Assert.Equal(start + 1, FontSymbols.Count)
        Assert.Equal(66, CType(FontSymbols(FontSymbols.Count), clsFontSymbol).CharNumber)
        FontSymbols.Remove(FontSymbols.Count)
        IO.File.Delete(My.Application.Info.DirectoryPath & "/FontSymbols.txt")
    End Sub
End Class
