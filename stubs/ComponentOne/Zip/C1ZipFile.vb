' Stands in for ComponentOne's C1ZipFile (C1.C1Zip), used by backup_common and restore_common,
' on System.IO.Compression. Files are stored by name at the top of the archive, folders by
' their path below the added folder, so restore finds the .mdb files at the top.
Imports System.IO
Imports System.IO.Compression

Namespace Global.C1.C1Zip

    Public Class C1ZipFile
        Private zip As ZipArchive

        ' Creates (or overwrites) the zip file for adding entries.
        Public Sub Create(ByVal fileName As String)
            zip = New ZipArchive(File.Create(fileName), ZipArchiveMode.Create)
        End Sub

        ' Opens an existing zip file for extracting.
        Public Sub Open(ByVal fileName As String)
            zip = New ZipArchive(File.OpenRead(fileName), ZipArchiveMode.Read)
        End Sub

        Public Sub Close()
            zip.Dispose()
            zip = Nothing
        End Sub

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return New C1ZipEntryCollection(zip)
            End Get
        End Property
    End Class

    Public Class C1ZipEntryCollection
        Private ReadOnly zip As ZipArchive

        Friend Sub New(ByVal archive As ZipArchive)
            zip = archive
        End Sub

        Public Sub Add(ByVal fileName As String)
            zip.CreateEntryFromFile(fileName, LastName(fileName))
        End Sub

        ' Adds the files of a folder matching mask, named relative to that folder.
        Public Sub AddFolder(ByVal path As String, ByVal mask As String, ByVal includeSubfolders As Boolean)
            AddTree(path, mask, includeSubfolders, "")
        End Sub

        Private Sub AddTree(ByVal path As String, ByVal mask As String, ByVal subfolders As Boolean, ByVal prefix As String)
            For Each f As String In Directory.GetFiles(path, mask)
                zip.CreateEntryFromFile(f, prefix & LastName(f))
            Next
            If Not subfolders Then Exit Sub
            For Each d As String In Directory.GetDirectories(path)
                AddTree(d, mask, True, prefix & LastName(d) & "/")
            Next
        End Sub

        ' Extracts every entry below destination, replacing files already there.
        Public Sub ExtractFolder(ByVal destination As String)
            For Each e As ZipArchiveEntry In zip.Entries
                Dim target As String = System.IO.Path.Combine(destination, e.FullName)
                Directory.CreateDirectory(System.IO.Path.GetDirectoryName(target))
                If e.Name <> "" Then e.ExtractToFile(target, True)
            Next
        End Sub

        ' The last part of a path written with \ or / separators.
        Private Shared Function LastName(ByVal path As String) As String
            path = path.Replace("\", "/").TrimEnd("/"c)
            Return path.Substring(path.LastIndexOf("/") + 1)
        End Function
    End Class

End Namespace
