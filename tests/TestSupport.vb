''' <summary>
''' Starts the program's state once for the tests (modMain.Setup, as Sub Main does) and gives each
''' test a fresh folder.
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
End Module
