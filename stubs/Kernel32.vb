' Stand-in for kernel32's WritePrivateProfileString, which this machine can't have. It writes the
' file as modProFile reads it: CRLF lines, "[section]" and "key=value"; a key is replaced in place
' or added to its section, and the section or the file is created when absent. Like the ANSI
' original it writes the system code page, with no byte order mark.
Imports System.IO
Imports System.Text

Public Module Kernel32
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
        Dim lines As New List(Of String)
        If File.Exists(lpFileName) Then
            lines.AddRange(File.ReadAllText(lpFileName, Encoding.Default).Split(New String() {vbCrLf}, StringSplitOptions.None))
            If lines(lines.Count - 1) = "" Then lines.RemoveAt(lines.Count - 1)
        End If
        Dim section As Integer = lines.FindIndex(Function(l) String.Equals(l.Trim, "[" & lpApplicationName & "]", StringComparison.OrdinalIgnoreCase))
        If section < 0 Then
            lines.Add("[" & lpApplicationName & "]")
            section = lines.Count - 1
        End If
        Dim sectionEnd As Integer = lines.FindIndex(section + 1, Function(l) l.StartsWith("["))
        If sectionEnd < 0 Then sectionEnd = lines.Count
        Dim entry As String = lpKeyName & "=" & lpString
        Dim key As Integer = lines.FindIndex(section + 1, sectionEnd - section - 1, Function(l) l.StartsWith(lpKeyName & "=", StringComparison.OrdinalIgnoreCase))
        If key >= 0 Then
            lines(key) = entry
        Else
            lines.Insert(sectionEnd, entry)
        End If
        File.WriteAllBytes(lpFileName, Encoding.Default.GetBytes(String.Join(vbCrLf, lines) & vbCrLf))
        Return 1
    End Function
End Module
