Option Strict On
Option Explicit On

' Stand-in for the Windows API functions that AutoFilePlus calls through Declare statements
' (kernel32 profile strings and process waits, user32 FindWindow), which cannot run here.
' Same names and argument shapes; the returned string is passed ByRef instead of a ByVal buffer.
Module Win32

    ''' <summary>
    ''' Reads a key of an INI file the way Windows does: sections and keys match without regard to
    ''' case, a missing file, section or key gives lpDefault, and the value is cut to nSize - 1
    ''' characters. Returns the number of characters copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = If(lpDefault, "")
        Dim lines As List(Of String) = ReadProfile(lpFileName)
        Dim i As Integer = FindKey(lines, lpApplicationName, lpKeyName)
        If i >= 0 Then value = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString = value
        Return value.Length
    End Function

    ''' <summary>
    ''' Sets a key of an INI file, adding the section, the key or the file where missing.
    ''' Returns 1 on success and 0 when the file cannot be written.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim lines As List(Of String) = ReadProfile(lpFileName)
            Dim entry As String = lpKeyName & "=" & lpString
            Dim i As Integer = FindKey(lines, lpApplicationName, lpKeyName)
            If i >= 0 Then
                lines(i) = entry
            Else
                i = lines.FindIndex(Function(l) l.Trim().Equals("[" & lpApplicationName & "]", StringComparison.OrdinalIgnoreCase))
                If i < 0 Then
                    lines.Add("[" & lpApplicationName & "]")
                    lines.Add(entry)
                Else
                    ' The key goes after the section's last line, before the next section.
                    Do While i + 1 < lines.Count AndAlso Not lines(i + 1).TrimStart().StartsWith("[")
                        i += 1
                    Loop
                    lines.Insert(i + 1, entry)
                End If
            End If
            IO.File.WriteAllLines(lpFileName, lines)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Function ReadProfile(ByVal fileName As String) As List(Of String)
        If IO.File.Exists(fileName) Then Return New List(Of String)(IO.File.ReadAllLines(fileName))
        Return New List(Of String)
    End Function

    ''' <summary>The index of the key's line in the section, or -1.</summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim inSection As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            Dim l As String = lines(i).Trim()
            If l.StartsWith("[") Then
                inSection = l.Equals("[" & section & "]", StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso l.Contains("=") AndAlso l.Substring(0, l.IndexOf("="c)).Trim().Equals(key, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>The process ID that Shell returned serves as the handle.</summary>
    Public Function OpenProcess(ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessID As Integer) As Integer
        Return dwProcessID
    End Function

    ''' <summary>
    ''' Waits for the process to end, dwMilliseconds at most (-1 without limit). Returns 0 when it
    ''' has ended and 258 (WAIT_TIMEOUT) when the time ran out.
    ''' </summary>
    Public Function WaitForSingleObject(ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
        Dim p As Process
        Try
            p = Process.GetProcessById(hHandle)
        Catch ex As ArgumentException
            Return 0 ' already ended
        End Try
        If dwMilliseconds < 0 Then
            p.WaitForExit()
            Return 0
        End If
        Return If(p.WaitForExit(dwMilliseconds), 0, 258)
    End Function

    Public Function CloseHandle(ByVal hObject As Integer) As Integer
        Return 1
    End Function

    ''' <summary>
    ''' The handle of this program's open window with the given title, or 0. There is no other
    ''' program's window list here (and no HotSync manager), so other windows are never found.
    ''' </summary>
    Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
        For Each f As Form In Application.OpenForms
            If f.Text = lpWindowName Then Return f.Handle.ToInt32()
        Next
        Return 0
    End Function

End Module
