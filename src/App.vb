''' <summary>
''' Reports the folder and file version of the running program.
''' </summary>
Module App
    Friend ReadOnly Property Path() As String
        Get
            ' Keeps the folder, with no trailing separator.
            Path = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        End Get
    End Property
    Friend ReadOnly Property Major() As Integer
        Get
            ' The version comes from the file holding this module and is read again on every call.
            Dim MWVersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Major = MWVersionFile.FileMajorPart
        End Get
    End Property
    Friend ReadOnly Property Minor() As Integer
        Get
            Dim MWVersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Minor = MWVersionFile.FileMinorPart
        End Get
    End Property
    Friend ReadOnly Property Revision() As Integer
        Get
            Dim MWVersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            ' FileBuildPart, the third number, is reported as the revision.
            Revision = MWVersionFile.FileBuildPart
        End Get
    End Property
    Friend ReadOnly Property VersionString() As String
        Get
            Dim MWVersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            ' Gives major.minor.build only, leaving out the fourth number.
            VersionString = CStr(MWVersionFile.FileMajorPart) & "." & CStr(MWVersionFile.FileMinorPart) & "." & CStr(MWVersionFile.FileBuildPart)
        End Get
    End Property
End Module
