''' <summary>
''' Exercises the projection catalogue and the Options dialog through the same calls a user's clicks
''' would make. Projection lookups are checked by EPSG code, by name, by proj4 string, by datum and
''' zone, and by longitude. Dialogs that open modally are driven by TestSupport.Answering, which
''' runs an action and hands each form it opens to a handler; the message texts it returns show what
''' the user was told. Private event handlers are reached through TestSupport.Raise or through
''' reflection. Several tests change global settings, saved files and the shared FontSymbols list,
''' then put them back, because every test shares that state.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub ProjectionListReturnsRowsOfTheData()
        Dim p As New clsA2ProjectionList
        ' The result is a string array: index 0 holds the display name and index 5 holds the proj4
        ' string, including its trailing space.
        Dim info() As String = p.GetProjInfoFromEPSG(26910)
        Assert.Equal("NAD83 / UTM zone 10N", info(0))
        Assert.Equal("+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs ", info(5))
        Assert.Equal("Projected", clsA2ProjectionList.ProjType)
        ' Passing that exact proj4 string back, trailing space included, returns the original
        ' code.
        Assert.Equal(26910, p.GetEPSGFromProj(info(5)))
        ' Both lists are two-dimensional arrays with one record per column of the second
        ' dimension. Five geographic systems matches the five datum names the options dialog lists
        ' later.
        Assert.Equal(5, UBound(p.GetGCSProjections(), 2) + 1)
        Assert.True(UBound(p.GetGridProjections(), 2) > 150)
        Assert.Contains("+zone=33 +south", p.GetProj4FromDatumAndZone("WGS 84", "33", "S"))
        Assert.Contains("UTM zone 10N", p.GetSrTextFromProj4("+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83"))
        ' Longitude -123 falls in UTM zone 10, the same zone CalcZone gives: (−123 + 180) / 6 =
        ' 9.5, rounded up to 10.
        Assert.Contains("+zone=10 ", p.GetWGSUTMProj(-123, 45))
        Assert.Equal("NAD83 / UTM zone 10N", p.GetProjInfoFromName("NAD83 / UTM zone 10N")(0))
        Dim prj As String = TestSupport.NewFolder() & "/layer.shp"
        ' The path ends in .shp, but the file is written beside it with a .prj extension.
        p.CreateProjFileFromWKT(prj, info(5))
        Assert.True(IO.File.Exists(IO.Path.ChangeExtension(prj, ".prj")))
        ' An unknown code does not throw; it returns an array whose first element is Nothing.
        Assert.Null(p.GetProjInfoFromEPSG(1)(0))
        Dim params(,) As String = p.GetParameters(26910)
        ' The last row of the parameter table, first column, is false_northing.
        Assert.Equal("false_northing", params(UBound(params, 1), 0))
    End Sub

    <Fact>
    Public Sub SystemsSharingAProj4StringArePickedFrom()
        Dim listed As New List(Of String)
        ' A proj4 string with no datum matches more than one system, so a picker form opens. The
        ' handler records its entries and selects index 1. The names are sorted before comparing,
        ' because the list order is not what is being tested.
        TestSupport.Answering(Sub() Call New clsA2ProjectionList().GetParametersFromProj4("+proj=utm +zone=10 +ellps=GRS80 +units=m +no_defs "), Sub(f)
                                                                                                                                              Dim pick = CType(f, frmPickProj)
                                                                                                                                              listed.AddRange(pick.lstProjections.Items.Cast(Of String)())
                                                                                                                                              pick.lstProjections.SelectedIndex = 1
                                                                                                                                              pick.btnSelect.PerformClick()
                                                                                                                                          End Sub)
        Assert.Equal({"NAD83(CSRS) / UTM zone 10N", "NAD83(HARN) / UTM zone 10N"}, listed.OrderBy(Function(n) n).ToArray())
        ' OK with nothing selected, then the close box: no choice was made.
        Dim picker As New frmPickProj
        picker.lstProjections.Items.Add("NAD83(CSRS) / UTM zone 10N")
        ' The handler reacts only to the picker and clicks Select with no item chosen.
        TestSupport.Answering(Sub() picker.ShowDialog(), Sub(f) If TypeOf f Is frmPickProj Then picker.btnSelect.PerformClick())
        Assert.False(picker.OkSelected)
    End Sub

    <Fact>
    Public Sub OptionsSelectAndShowTheCoordinateSystems()
        TestSupport.Start()
        Dim dlg As New frmOptions
        dlg.Show()
        ' Picking a system in the projector dialog stores its EPSG code, 26912 for zone 12N, in
        ' AppOptions. It also stores the matching proj4 string in CallSignDisplay.
        TestSupport.Answering(Sub() dlg.btnSelectForCallSigns.PerformClick(), Sub(f)
                                                                                   Dim p = CType(f, frmProjector)
                                                                                   p.cboCoordinateSystem.SelectedIndex = p.cboCoordinateSystem.Items.IndexOf("NAD83 / UTM zone 12N")
                                                                                   p.cmdClose.PerformClick()
                                                                               End Sub)
        Assert.Equal(26912, AppOptions.CallSignProjection)
        Assert.Equal("+proj=utm +zone=12 +ellps=GRS80 +datum=NAD83 +units=m +no_defs ", CallSignDisplay)
        Dim gpsList As New List(Of String)
        TestSupport.Answering(Sub() dlg.btnSelectForGPS.PerformClick(), Sub(f)
                                                                             Dim p = CType(f, frmProjector)
                                                                             ' Switching to geographic fills the combo with datum
                                                                             ' names instead of projected systems.
                                                                             p.rbGeographic.Checked = True
                                                                             gpsList.AddRange(p.cboCoordinateSystem.Items.Cast(Of String)())
                                                                             p.cboCoordinateSystem.SelectedIndex = p.cboCoordinateSystem.Items.IndexOf("WGS 84")
                                                                             p.cmdClose.PerformClick()
                                                                         End Sub)
        Assert.Equal({"NAD27", "NAD83", "NAD83(CSRS)", "WGS 72", "WGS 84"}, gpsList.ToArray())
        Assert.Equal(4326, AppOptions.GPSProjection)
        ' Choosing the GPS system leaves the call-sign choice unchanged.
        Assert.Equal(26912, AppOptions.CallSignProjection)
        Assert.Equal("+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs ", GPSDisplay)
        Dim shown As New List(Of String)
        TestSupport.Answering(Sub() dlg.btnCallSignShowParams.PerformClick(), Sub(f)
                                                                                   For Each item As ListViewItem In CType(f, frmProjector).lvwParameters.Items
                                                                                       ' Each row joins the item text with its first
                                                                                       ' subitem, when there is one. Parameter rows carry a
                                                                                       ' four-space indent, which the checks below keep.
                                                                                       shown.Add(item.Text & If(item.SubItems.Count > 1, item.SubItems(1).Text, ""))
                                                                                   Next
                                                                               End Sub)
        Assert.Contains("Name:NAD83 / UTM zone 12N", shown)
        Assert.Contains("Datum:North_American_Datum_1983", shown)
        Assert.Contains("    central_meridian:-111", shown)
        Assert.Contains("    false_northing:0", shown)
        ' The GPS default button sets code 4617 and a GRS80 longlat string.
        dlg.btnGPSDefault.PerformClick()
        Assert.Equal(4617, AppOptions.GPSProjection)
        Assert.Equal("+proj=longlat +ellps=GRS80 +no_defs ", GPSDisplay)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub ForwardingListsAddRemoveAndClear()
        TestSupport.Start()
        ForwardingEnabled = True
        Dim dlg As New frmOptions
        dlg.Show()
        dlg.tbcMessage.SelectedIndex = 0
        ' An add-address form gets an address and an Add click. Any other form is a confirmation,
        ' answered by clicking the button whose text, with any & removed, is "Yes".
        Dim answer As Action(Of Form) = Sub(f)
                                            If TypeOf f Is frmAddEmail Then
                                                CType(f, frmAddEmail).cbxEmailAddress.Text = "team@example.org"
                                                CType(f, frmAddEmail).btnAdd.PerformClick()
                                            Else
                                                CType(f.Controls.Cast(Of Control)().First(Function(c) c.Text.Replace("&", "") = "Yes"), Button).PerformClick()
                                            End If
                                        End Sub
        TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnAddAddress_Click"), answer)
        Assert.Equal({"team@example.org"}, dlg.lstBeaconFwd.Items.Cast(Of String)().ToArray())
        ' The added address is also appended to sargisemail.txt in the application data folder.
        Assert.Contains("team@example.org", IO.File.ReadAllLines(IO.Path.Combine(XmlProjectFile.GetApplicationDataDir(), "sargisemail.txt")))
        dlg.lstBeaconFwd.Items.Add("other@example.org")
        dlg.lstBeaconFwd.SelectedIndex = 0
        TestSupport.Raise(dlg, "btnRemoveAddress_Click")
        Assert.Equal({"other@example.org"}, dlg.lstBeaconFwd.Items.Cast(Of String)().ToArray())
        TestSupport.Raise(dlg, "btnClearAll_Click")
        Assert.Empty(dlg.lstBeaconFwd.Items)
        dlg.Close()
        ForwardingEnabled = False
    End Sub

    <Fact>
    Public Sub PointSymbolsAddDeleteAndPage()
        TestSupport.Start()
        Dim count As Integer = FontSymbols.Count
        Dim dlg As New frmOptions
        dlg.Show()
        dlg.cboFontList.SelectedIndex = dlg.cboFontList.Items.IndexOf("DejaVu Sans")
        ' The mouse handler is private, so it is called through reflection.
        Dim down = GetType(frmOptions).GetMethod("FontDisplay_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The grid has 8 columns of 34-pixel cells, and the +30 offset lands inside each cell. For
        ' example, cell 3 is clicked at (132, 30) and cell 9 at (64, 64).
        Dim pick As Action(Of Integer) = Sub(cell) down.Invoke(dlg, {dlg.FontDisplay, New MouseEventArgs(MouseButtons.Left, 1, (cell Mod 8) * 34 + 30, (cell \ 8) * 34 + 30, 0)})
        For cell As Integer = 0 To 3
            pick(cell)
            TestSupport.Raise(dlg, "btnCopy_Click")
        Next
        Assert.Equal(count + 4, FontSymbols.Count)
        ' The first page starts at character 33, so cell 3 is character 36.
        Assert.Equal(CShort(36), CType(FontSymbols(FontSymbols.Count), clsFontSymbol).CharNumber)
        pick(3)
        ' Copying cell 3 again is a duplicate: it adds nothing and shows exactly one message.
        Dim seen As List(Of String) = TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnCopy_Click"))
        Assert.Equal(count + 4, FontSymbols.Count)
        Assert.Single(seen)
        TestSupport.Raise(dlg, "btnNext_Click")
        Assert.Equal("Chars: 113 - 192", dlg.txtPosition.Text)
        ' Pages hold 80 characters. From 113–192 one Next reaches 193–255, which stops at 255, and
        ' a further Next stays on that page.
        TestSupport.Raise(dlg, "btnNext_Click") : TestSupport.Raise(dlg, "btnNext_Click")
        Assert.Equal("Chars: 193 - 255", dlg.txtPosition.Text)
        TestSupport.Raise(dlg, "btnPrevious_Click")
        Assert.Equal("Chars: 113 - 192", dlg.txtPosition.Text)
        Dim listDown = GetType(frmOptions).GetMethod("SymbolList_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Cell 0 of the symbol list is one of the first four entries. Deleting it shows one
        ' message and removes nothing.
        listDown.Invoke(dlg, {dlg.SymbolList, New MouseEventArgs(MouseButtons.Left, 1, 30, 10, 0)})
        seen = TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnDelete_Click"))
        Assert.Single(seen)
        Assert.Equal(count + 4, FontSymbols.Count)
        ' Cell 4 is the fifth symbol and deletes with no message. Later symbols shift down, so
        ' position 5 then holds code 34.
        listDown.Invoke(dlg, {dlg.SymbolList, New MouseEventArgs(MouseButtons.Left, 1, 4 * 34 + 10, 10, 0)})
        Assert.Empty(TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnDelete_Click")))
        Assert.Equal(count + 3, FontSymbols.Count)
        Assert.Equal(CShort(34), CType(FontSymbols(5), clsFontSymbol).CharNumber)
        ' Row 1, column 3 is cell 11, past the last symbol, so nothing is removed and nothing is
        ' shown.
        listDown.Invoke(dlg, {dlg.SymbolList, New MouseEventArgs(MouseButtons.Left, 1, 3 * 34 + 10, 34 + 10, 0)})
        Assert.Empty(TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnDelete_Click")))
        Assert.Equal(count + 3, FontSymbols.Count)
        ' The list is filled to 88, where a further copy is refused with a message and the count
        ' stays the same.
        While FontSymbols.Count < 88
            FontSymbols.Add(New clsFontSymbol With {.FontName = "DejaVu Sans", .CharNumber = 40})
        End While
        pick(5)
        seen = TestSupport.Answering(Sub() TestSupport.Raise(dlg, "btnCopy_Click"))
        Assert.Contains(seen, Function(t) t.StartsWith("GIS Module"))
        Assert.Equal(88, FontSymbols.Count)
        dlg.Close()
        ' Symbols are removed from the end until the shared list is back to its starting size.
        While FontSymbols.Count > count
            FontSymbols.Remove(FontSymbols.Count)
        End While
    End Sub

    <Fact>
    Public Sub IniValuesRoundTrip()
        TestSupport.Start()
        ' A second write to the same section and key replaces the first. The same key in another
        ' section stays separate.
        SetValue("Test", "Name", "value one")
        SetValue("Test", "Name", "value two")
        SetValue("Other", "Name", "x")
        Assert.Equal("value two", GetValue("Test", "Name"))
        ' A missing key reads as an empty string.
        Assert.Equal("", GetValue("Test", "Missing"))
        ' Matching "true" ignores case. Other text such as "yes" gives False, and the default is
        ' used only for blank input.
        Assert.True(ToBoolean("TRUE", False))
        Assert.False(ToBoolean("yes", True))
        Assert.True(ToBoolean(" ", True))
        Assert.Equal(2.0, ToDouble("x", 2))
        ' Empty and blank pieces are dropped. Input of only spaces returns Nothing rather than an
        ' empty collection.
        Assert.Equal(2, ParseText("a, ,b,").Count)
        Assert.Null(ParseText("  "))
    End Sub

    <Fact>
    Public Sub OptionsOkKeepsSettingsAfterRestart()
        TestSupport.Start()
        AppOptions.ShowUTMGrid = False
        Dim dlg As New frmOptions
        dlg.Show()
        Assert.Equal({18.0F, 18.0F, 32.0F}, {dlg.FontDisplay.Font.Size, dlg.SymbolList.Font.Size, dlg.Preview.Font.Size})
        ' Save with auto-save at 0 minutes turns the timer off; a selection buffer that is no
        ' number changes nothing.
        dlg.cbxAutoSave.Checked = True
        dlg.txtAutoSaveFreq.Text = "0"
        dlg.btnSave.PerformClick()
        ' Saving with auto-save on and a frequency of 0 disables the main form's timer.
        Assert.False(frmMain.tmrAutoSave.Enabled)
        Dim buffer As String = dlg.txtSelBuff.Text
        dlg.txtSelBuff.Text = "abc"
        dlg.chkShading.Checked = False
        AppOptions.ColorByte = 3
        ' With a selection buffer that is not a number, OK shows a message, OkPressed stays False
        ' and ColorByte keeps its value.
        Assert.Contains(TestSupport.Answering(Sub() dlg.btnOK.PerformClick()), Function(t) t.StartsWith("GIS Module"))
        Assert.False(dlg.OkPressed)
        Assert.Equal(3, AppOptions.ColorByte)
        dlg.txtSelBuff.Text = buffer
        dlg.chkShading.Checked = True
        dlg._rbColorScheme_2.Checked = True
        dlg.txtUTMGridWidth.Text = "3"
        dlg.chkShowUTMGrid.Checked = True
        dlg.txtRounding.Text = "250"
        dlg.txtLatLonGridDegrees.Text = "1"
        dlg.cbxAutoSave.Checked = True
        dlg.txtAutoSaveFreq.Text = "5"
        dlg.txtSmtp.Text = "smtp.example.org"
        dlg.txtPop3.Text = "pop.example.org" : dlg.txtUsername.Text = "u" : dlg.txtPassword.Text = "p" : dlg.txtEmail.Text = "u@example.org"
        dlg.txtSMTPPort.Text = "587"
        dlg.lstMessageForward.Items.Add("team@example.org")
        AppOptions.MakeGridHorizontal = True
        dlg.btnOK.PerformClick()
        Assert.True(dlg.OkPressed)
        Assert.True(frmMain.tmrAutoSave.Enabled)
        ' Five minutes becomes 5 × 60000 = 300000 ms.
        Assert.Equal(300000, frmMain.tmrAutoSave.Interval)
        ' Globals are wiped so that the values seen after reloading can only come from the saved
        ' settings and config.
        AppOptions.ColorByte = 0 : AppOptions.ShowUTMGrid = False : AppOptions.UTMGridWidth = 0 : AppOptions.pAutoSave = False
        AppOptions.GridRounding = 0 : AppOptions.LatLonGridWidthDeg = 0 : AppOptions.MakeGridHorizontal = False
        AppInfo.SmtpServer = "" : AppInfo.SMTPPort = ""
        pMessageEmailsCol.Clear()
        Options.Load()
        Dim cfg As New XmlProjectFile
        cfg.LoadConfig()
        Assert.Equal(3, AppOptions.ColorByte)
        Assert.True(AppOptions.ShowUTMGrid)
        Assert.Equal(3, AppOptions.UTMGridWidth)
        Assert.Equal(250, AppOptions.GridRounding)
        Assert.Equal(1, AppOptions.LatLonGridWidthDeg)
        Assert.True(AppOptions.MakeGridHorizontal)
        ' Reset because the option is shared with other tests.
        AppOptions.MakeGridHorizontal = False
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
        ' After one addition the list holds start + 1 entries but the file has start − 3 lines, so
        ' the first four entries are not written. Each line is the font name, a comma and the
        ' character code.
        Assert.Equal(start - 3, lines.Length)
        Assert.Equal("DejaVu Sans,65", lines.Last())
        FontSymbols.Remove(FontSymbols.Count)
        ' The file holds a code of 300, a line without a comma and a valid line with a space after
        ' the comma.
        IO.File.WriteAllLines(My.Application.Info.DirectoryPath & "/FontSymbols.txt", {"Wingdings, 300", "NoComma", "DejaVu Sans, 66"})
        Options.Load()
        ' Only the valid line loads, giving one more symbol with code 66. The other two lines are
        ' skipped.
        Assert.Equal(start + 1, FontSymbols.Count)
        Assert.Equal(66, CType(FontSymbols(FontSymbols.Count), clsFontSymbol).CharNumber)
        FontSymbols.Remove(FontSymbols.Count)
        ' The file is deleted so later tests start without saved symbols.
        IO.File.Delete(My.Application.Info.DirectoryPath & "/FontSymbols.txt")
    End Sub
End Class
