Option Strict On
Option Explicit On

' Stands in for System.Data.OleDb.OleDbConnection with the Jet 4.0 provider, which is Windows-only
' (and Mono's OleDb classes throw). The Data Source file is an SQLite database under the name the
' code gives it (AutoFilePlus.mdb); the work is handed to Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        ' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=<path>;". Only Data Source is used.
        Public Property ConnectionString As String = ""
        Friend Db As SqliteConnection
        ' Readers not yet closed. Close ends them as OleDb does; SQLite keeps the file open while
        ' any statement is left.
        Friend ReadOnly Readers As New HashSet(Of OleDbDataReader)

        ' As Jet, fails when the file is missing instead of creating an empty database.
        Public Sub Open()
            Dim cs As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim file As String = CStr(cs("Data Source"))
            ' The code builds Windows paths; the native library does not map them as MONO_IOMAP does.
            If Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
            Db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = True}.ToString())
            Db.Open()
        End Sub

        Public Sub Close()
            For Each r As OleDbDataReader In New List(Of OleDbDataReader)(Readers)
                r.Close()
            Next
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
