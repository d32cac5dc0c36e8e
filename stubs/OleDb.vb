' Stand-in for the Jet OLE DB provider (System.Data.OleDb): Mono does not implement OleDb and
' there is no Jet engine here. The file that "Data Source" names is an SQLite database, run through
' Mono.Data.Sqlite. Only the members that the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connection_string As String)
            ConnectionString = connection_string
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If sqlite Is Nothing Then Return ConnectionState.Closed
                Return sqlite.State
            End Get
        End Property

        Public Sub Open()
            sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = data_source(ConnectionString), .FailIfMissing = True}.ToString())
            sqlite.Open()
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Dispose()
            sqlite = Nothing
        End Sub

        ''' <summary>
        ''' The file that "Data Source" names, with "\" read as the path separator.
        ''' </summary>
        Friend Shared Function data_source(connection_string As String) As String
            For Each part As String In connection_string.Split(";"c)
                Dim pair As String() = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return pair(1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
            Throw New ArgumentException("The connection string names no Data Source.")
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection)
            Me.sql = sql
            Me.connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = sqlite_command()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The statement as written, with the values bound to the "?" markers in the order they
        ''' were added, as OLE DB binds them.
        ''' </summary>
        Friend Function sqlite_command() As SqliteCommand
            Dim command As New SqliteCommand(sql, If(connection Is Nothing, Nothing, connection.sqlite))
            For Each value As Object In Parameters.values
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly values As New List(Of Object)

        ''' <summary>
        ''' The name is not used: OLE DB binds parameters by position.
        ''' </summary>
        Public Sub AddWithValue(name As String, value As Object)
            values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly select_command As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(command As OleDbCommand)
            select_command = command
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Using command As SqliteCommand = select_command.sqlite_command(), adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(table)
            End Using
        End Function
    End Class
End Namespace
