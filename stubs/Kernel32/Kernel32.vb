' Stand-in for kernel32's GetPrivateProfileStringA and WritePrivateProfileStringA, which Module1
' declared as GetProfileString and WriteProfileString: a Windows DLL that is not to be had here.
' Reads and writes "key=value" lines under "[section]" headers of an INI file. Compiled into the
' program; the returned string comes back through lpReturnedString, so it is passed by reference.
Friend Module Kernel32
    Private Function ReadLines(ByVal lpFileName As String) As List(Of String)
        If IO.File.Exists(lpFileName) Then Return New List(Of String)(IO.File.ReadAllLines(lpFileName))
        Return New List(Of String)
    End Function

    ''' <summary>Index of the key's line in the section (-1 if absent), and of the section's last line (-1 if no section).</summary>
    Private Function Find(ByVal lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        SectionEnd = -1
        Dim inSection As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            Dim l As String = lines(i).Trim()
            If l.StartsWith("[") AndAlso l.EndsWith("]") Then
                inSection = String.Equals(l.Substring(1, l.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase)
                If inSection Then SectionEnd = i
            ElseIf inSection AndAlso l <> "" Then
                SectionEnd = i
            End If
            If inSection AndAlso Not l.StartsWith("[") AndAlso l.Contains("=") AndAlso String.Equals(l.Substring(0, l.IndexOf("=")).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Public Function GetProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As Object, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim sectionEnd As Integer
        Dim idx As Integer = Find(lines, lpApplicationName, CStr(lpKeyName), sectionEnd)
        lpReturnedString = If(idx = -1, lpDefault, lines(idx).Substring(lines(idx).IndexOf("=") + 1).Trim())
        If lpReturnedString.Length > nSize - 1 Then lpReturnedString = lpReturnedString.Substring(0, Math.Max(nSize - 1, 0))
        Return lpReturnedString.Length
    End Function

    Public Function WriteProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As Object, ByVal lpString As Object, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim sectionEnd As Integer
        Dim idx As Integer = Find(lines, lpApplicationName, CStr(lpKeyName), sectionEnd)
        Dim entry As String = CStr(lpKeyName) & "=" & CStr(lpString)
        If idx <> -1 Then
            lines(idx) = entry
        ElseIf sectionEnd <> -1 Then
            lines.Insert(sectionEnd + 1, entry)
        Else
            lines.Add("[" & lpApplicationName & "]")
            lines.Add(entry)
        End If
        IO.File.WriteAllLines(lpFileName, lines)
        Return 1
    End Function
End Module
