' Stands in for OpenNETCF.Desktop.Communication (RAPI over ActiveSync): the handheld is the folder
' named by the environment variable JALDENO_DEVICE, and device paths map into it. The device
' registry is the text file registry.ini in that folder: a [HKEY_CURRENT_USER\<key path>] line,
' then name=value lines.
Imports System.IO

Namespace OpenNETCF.Desktop.Communication

    Friend Module DeviceFolder
        Friend Function Root() As String
            Return Environment.GetEnvironmentVariable("JALDENO_DEVICE")
        End Function

        Friend Function Present() As Boolean
            Return Root() <> "" AndAlso Directory.Exists(Root())
        End Function

        ' "\Program Files\AutoFile\AutoFilePlus.sdf" -> <root>/Program Files/AutoFile/AutoFilePlus.sdf
        Friend Function MapPath(ByVal devicePath As String) As String
            Return Path.Combine(Root(), devicePath.Replace("\"c, Path.DirectorySeparatorChar).TrimStart(Path.DirectorySeparatorChar))
        End Function
    End Module

    Public Class RAPI
        Implements IDisposable

        Public Function Connect() As Boolean
            Return Present()
        End Function

        Public ReadOnly Property DevicePresent() As Boolean
            Get
                Return Present()
            End Get
        End Property

        Public Function DeviceFileExists(ByVal remoteFileName As String) As Boolean
            Return Present() AndAlso File.Exists(MapPath(remoteFileName))
        End Function

        Public Sub CopyFileFromDevice(ByVal localFileName As String, ByVal remoteFileName As String, ByVal overwrite As Boolean)
            File.Copy(MapPath(remoteFileName), localFileName, overwrite)
        End Sub

        ''' <summary>
        ''' Empty here, as a device folder holds no connection to end; RAPI's Disconnect ends the
        ''' ActiveSync connection that Connect opened.
        ''' </summary>
        Public Sub Disconnect()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class CERegistry
        Public Shared ReadOnly CurrentUser As New CERegistryKey("HKEY_CURRENT_USER", Nothing)
    End Class

    Public Class CERegistryKey
        Private ReadOnly keyName As String
        Private ReadOnly values As Dictionary(Of String, String)

        Friend Sub New(ByVal name As String, ByVal keyValues As Dictionary(Of String, String))
            keyName = name
            values = keyValues
        End Sub

        ' Nothing when registry.ini has no section for the key, as for a missing key.
        Public Function OpenSubKey(ByVal name As String) As CERegistryKey
            Dim file As String = MapPath("\registry.ini")
            If Not Present() OrElse Not IO.File.Exists(file) Then Return Nothing
            Dim section As String = "[" & keyName & "\" & name & "]"
            Dim found As Dictionary(Of String, String) = Nothing
            OpenSubKey = Nothing
            For Each line As String In IO.File.ReadAllLines(file)
                If line.StartsWith("[") Then
                    found = If(String.Equals(line.Trim(), section, StringComparison.OrdinalIgnoreCase), New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase), Nothing)
                    If found IsNot Nothing Then OpenSubKey = New CERegistryKey(keyName & "\" & name, found)
                ElseIf found IsNot Nothing AndAlso line.Contains("=") Then
                    found(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
                End If
            Next
        End Function

        ''' <summary>
        ''' Every value comes back as the String written after = in registry.ini, so a DWORD value
        ''' reads as text, where the device registry returns it as an Integer.
        ''' </summary>
        Public Function GetValue(ByVal name As String, ByVal defaultValue As Object) As Object
            If values IsNot Nothing AndAlso values.ContainsKey(name) Then Return values(name)
            Return defaultValue
        End Function
    End Class

End Namespace
