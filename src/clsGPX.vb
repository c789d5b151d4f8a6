''' <summary>
''' GPS exchange (GPX) track files.
''' </summary>
Public Class clsGPX
    ''' <summary>Creates an empty GPX document at Path, making its folder when missing.</summary>
    Public Sub CreateFile(ByVal Path As String)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Path)))
        IO.File.WriteAllText(Path, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & _
            "<gpx version=""1.1"" creator=""GIS Module"" xmlns=""http://www.topografix.com/GPX/1/1"">" & vbCrLf & "</gpx>" & vbCrLf)
    End Sub
End Class
