Option Strict On
Option Explicit On

' Stands in for System.Data.OleDb.OleDbCommand and its Parameters collection (Jet 4.0 provider),
' running the SQL text as it is on the SQLite database of an OleDbConnection (see OleDbConnection.vb).
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ' A new SQLite command for each run, the parameter values bound to the ? markers in the
        ' order they were added (unnamed SQLite parameters bind by position).
        Private Function Prepare() As SqliteCommand
            Dim c As New SqliteCommand(CommandText, Connection.Db)
            For Each v As Object In Parameters
                c.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return c
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepare(), Connection)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = Prepare()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ' Count(*) comes back as Long (Jet gives Integer); CInt converts either.
        Public Function ExecuteScalar() As Object
            Using c As SqliteCommand = Prepare()
                Return c.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    ' Jet binds ? markers by position and ignores the names given (the code passes "?", "@Key",
    ' "Key"...), so only the values are kept, in order.
    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub

    End Class

End Namespace
