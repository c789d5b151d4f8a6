<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's state once for the tests (modMain.Setup, as Sub Main does), gives each
''' test a fresh folder, and answers the modal message boxes a screen shows during a call.
''' </summary>
Public Module TestSupport
    Private m_started As Boolean

    Public Sub Start()
        If m_started Then Exit Sub
        m_started = True
        modMain.Setup()
    End Sub

    Public Function NewFolder() As String
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "altedor-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Points DefaultMapPath at a new folder and returns its routes file, open for editing.</summary>
    Public Function NewRoutesFile() As MapWinGIS.Shapefile
        DefaultMapPath = NewFolder()
        Return Module1.OpenShapefile(DefaultMapPath, "Routes_LN")
    End Function

    ''' <summary>Appends a polyline through the points xy (x0, y0, x1, y1, ...) whose first field is name.</summary>
    Public Sub AddLine(ByVal sf As MapWinGIS.Shapefile, ByVal name As String, ByVal ParamArray xy() As Double)
        Dim shp As New MapWinGIS.Shape With {.ShapeType = MapWinGIS.ShpfileType.SHP_POLYLINE}
        For i As Integer = 0 To xy.Length - 1 Step 2
            shp.InsertPoint(New MapWinGIS.Point With {.X = xy(i), .Y = xy(i + 1)}, shp.numPoints)
        Next
        Dim idx As Integer = sf.NumShapes
        sf.EditInsertShape(shp, idx)
        sf.EditCellValue(0, idx, name)
    End Sub

    ''' <summary>Runs a form's event handler, as a click on a control of a tab page that is not shown would.</summary>
    Public Sub Raise(ByVal Form As Object, ByVal Handler As String)
        Form.GetType().GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs Action while a timer closes each modal window that opens (message boxes and dialogs),
    ''' first letting Answer act on it; returns the texts of the windows it closed.
    ''' </summary>
    Public Function Answering(ByVal Action As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 200}
        ' The answer runs after the tick returns, so a window it opens in turn is answered by a later tick.
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If before.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                                   before.Add(f)
                                   seen.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                                   f.BeginInvoke(Sub()
                                                     If Answer IsNot Nothing Then Answer(f)
                                                     If f.Visible Then f.Close()
                                                     before.Remove(f)
                                                 End Sub)
                               Next
                           End Sub
        t.Start()
        Try
            Action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function
End Module
