' Stand-in for System.Data.OleDb, which Mono does not implement, with no Jet/Access engine to be had:
' the same calls handed on to SQLite through Mono.Data.Sqlite. The Access file named by the
' connection string is a SQLite database here, made from the schema beside it (Data\amgp.sql) when
' it is missing. As under OLE DB, "?" placeholders bind by position.
Public Class OleDbConnection
    Implements IDisposable

    Friend ReadOnly Connection As SqliteConnection
    Private ReadOnly file As String

    Public Sub New(ByVal connectionString As String)
        For Each part As String In connectionString.Split(";"c)
            If part.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                file = part.Substring(part.IndexOf("="c) + 1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            End If
        Next
        ' A write goes through while another connection's reader is still open, as under Jet.
        Connection = New SqliteConnection("Data Source=" & file & ";Journal Mode=Wal")
    End Sub

    Public Sub Open()
        Dim missing As Boolean = Not IO.File.Exists(file)
        Connection.Open()
        If missing Then
            Using create As New SqliteCommand(IO.File.ReadAllText(IO.Path.ChangeExtension(file, ".sql")), Connection)
                create.ExecuteNonQuery()
            End Using
        End If
    End Sub

    Public Sub Close()
        Connection.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Connection.Dispose()
    End Sub

End Class

Public Class OleDbCommand

    Private ReadOnly command As SqliteCommand
    Public ReadOnly Property Parameters As OleDbParameterCollection

    Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
        command = New SqliteCommand(sql, connection.Connection)
        Parameters = New OleDbParameterCollection(command)
    End Sub

    Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
        Return New OleDbDataReader(command.ExecuteReader(behavior))
    End Function

    Public Function ExecuteNonQuery() As Integer
        Return command.ExecuteNonQuery()
    End Function

    Public Function ExecuteScalar() As Object
        Return command.ExecuteScalar()
    End Function

End Class

Public Class OleDbParameterCollection

    Private ReadOnly command As SqliteCommand

    Friend Sub New(ByVal command As SqliteCommand)
        Me.command = command
    End Sub

    ''' <summary>
    ''' The name is not bound, as under OLE DB: the value takes the next "?" in order.
    ''' </summary>
    Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
        command.Parameters.Add(New SqliteParameter() With {.Value = value})
    End Sub

End Class

Public Class OleDbDataReader

    Private ReadOnly reader As SqliteDataReader

    Friend Sub New(ByVal reader As SqliteDataReader)
        Me.reader = reader
    End Sub

    Public Function Read() As Boolean
        Return reader.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return reader(name)
        End Get
    End Property

End Class
