Option Strict On
Option Explicit On

' Stands in for System.Data.OleDb.OleDbDataReader (Jet 4.0 provider) over a Mono.Data.Sqlite
' reader. NULL reads as DBNull.Value; the typed getters convert what SQLite returns.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly con As OleDbConnection
        Private ReadOnly r As SqliteDataReader
        Private ReadOnly hadRows As Boolean

        Friend Sub New(ByVal c As SqliteCommand, ByVal connection As OleDbConnection)
            cmd = c
            con = connection
            r = c.ExecuteReader()
            ' OleDb keeps HasRows after the last row is read; SQLite's turns False.
            hadRows = r.HasRows
            con.Readers.Add(Me)
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return hadRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return r.GetValue(i)
            End Get
        End Property

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return r.GetValue(i)
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short
            Return Convert.ToInt16(r.GetValue(i))
        End Function

        ''' <summary>
        ''' Converts whatever SQLite returns (a Long, a Double or numeric text); OleDb's GetInt16
        ''' and GetInt32 do no conversion and throw InvalidCastException when the column holds
        ''' another type.
        ''' </summary>
        Public Function GetInt32(ByVal i As Integer) As Integer
            Return Convert.ToInt32(r.GetValue(i))
        End Function

        ' A number comes back as its text; NULL throws, as in OleDb.
        Public Function GetString(ByVal i As Integer) As String
            Dim v As Object = r.GetValue(i)
            If TypeOf v Is DBNull Then Throw New InvalidCastException("Column " & i & " is NULL.")
            Return Convert.ToString(v)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function

        Public Function GetName(ByVal i As Integer) As String
            Return r.GetName(i)
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return r.IsDBNull(i)
        End Function

        Public Sub Close()
            r.Close()
            cmd.Dispose()
            con.Readers.Remove(Me)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
