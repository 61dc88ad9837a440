' Stands in for the Primeworks remote SQL CE provider (Primeworks.Data.SqlCe, Primeworks.Data,
' Primeworks.Remote, Primeworks.IO.Compression): the handheld's .sdf database is a SQLite file in
' the device folder (see RAPI.vb), opened through Mono.Data.Sqlite. Parameters bind to the `?`
' markers by position. Text compares without case where the schema declares COLLATE NOCASE.
Imports Mono.Data.Sqlite
Imports OpenNETCF.Desktop.Communication

Namespace Primeworks.Data
    ' Kept as given; the stand-in checks nothing.
    Public Class License
        Public ReadOnly Licensee As String
        Public ReadOnly Key As String

        Public Sub New(ByVal licensee As String, ByVal key As String)
            Me.Licensee = licensee
            Me.Key = key
        End Sub
    End Class
End Namespace

Namespace Primeworks.Remote
    Public Enum PipeConnectionType
        USB
    End Enum

    ' The link to the device; a folder needs no settings, they are only kept.
    Public Class Pipe
        Public Timeout As Integer
        Public ConnectionType As PipeConnectionType
    End Class
End Namespace

Namespace Primeworks.IO.Compression
    ' Imported by JaldeNo, nothing in it is used; this type only gives the namespace a member.
    Public Enum CompressionLevel
        None
    End Enum
End Namespace

Namespace Primeworks.Data.SqlCe

    Public Class SqlCeException
        Inherits Exception

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class SqlCeConnection
        Implements IDisposable

        Public ConnectionString As String
        Public License As Primeworks.Data.License
        Public ReadOnly Pipe As New Primeworks.Remote.Pipe
        Friend Db As SqliteConnection

        ' ConnectionString is "Data source=<device path of the .sdf>".
        Public Sub Open()
            Dim file As String = ConnectionString.Substring(ConnectionString.IndexOf("="c) + 1).Trim()
            If Not DeviceFolder.Present() Then Throw New Exception("RAPI timed out waiting for device.")
            If Not Global.System.IO.File.Exists(DeviceFolder.MapPath(file)) Then Throw New Exception("Cannot open database " & file)
            Db = New SqliteConnection("Data Source=" & DeviceFolder.MapPath(file))
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub
    End Class

    ' Values in `?` order.
    Public Class SqlCeParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Public Connection As SqlCeConnection
        Public CommandType As CommandType = CommandType.Text
        Public CommandText As String
        Public ReadOnly Parameters As New SqlCeParameterCollection

        ' A new SQLite command for each run, the values bound to the ? markers in order. Its
        ' disposal waits for a reader to be closed. SQL errors come out as SqlCeException.
        Private Function Run(Of T)(ByVal work As Func(Of SqliteCommand, T)) As T
            Dim cmd As New SqliteCommand(CommandText, Connection.Db)
            For Each value As Object In Parameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Try
                Return work(cmd)
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            Finally
                cmd.Dispose()
            End Try
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Run(Function(c) c.ExecuteNonQuery())
        End Function

        Public Function ExecuteScalar() As Object
            Return Run(Function(c) c.ExecuteScalar())
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return Run(Function(c) New SqlCeDataReader(c.ExecuteReader()))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly rdr As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rdr = reader
        End Sub

        Public Function Read() As Boolean
            Return rdr.Read()
        End Function

        Public Sub Close()
            rdr.Close()
        End Sub

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return rdr.FieldCount
            End Get
        End Property

        Public Function GetName(ByVal i As Integer) As String
            Return rdr.GetName(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return rdr.GetValue(i)
        End Function
    End Class

End Namespace
