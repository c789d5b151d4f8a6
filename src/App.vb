''' <summary>
''' Exposes the executable's folder and the executing assembly's file version as read-only
''' properties; each version property reads the version resource again on every access.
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
            ' Reads the file version resource of the assembly file on disk, so Major follows the
            ' file version rather than the assembly version.
            Dim VersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Major = VersionFile.FileMajorPart
        End Get
    End Property
    Friend ReadOnly Property Minor() As Integer
        Get
            Dim VersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Minor = VersionFile.FileMinorPart
        End Get
    End Property
    Friend ReadOnly Property Revision() As Integer
        Get
            Dim VersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            ' Revision reports FileBuildPart, the third number of the file version, not
            ' FilePrivatePart.
            Revision = VersionFile.FileBuildPart
        End Get
    End Property
    Friend ReadOnly Property VersionString() As String
        Get
            Dim VersionFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
            VersionString = CStr(VersionFile.FileMajorPart) & "." & CStr(VersionFile.FileMinorPart) & "." & CStr(VersionFile.FileBuildPart)
        End Get
    End Property
End Module
