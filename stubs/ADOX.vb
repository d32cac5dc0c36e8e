' Stand-in for ADOX (ADO Extensions for DDL), a COM library that this machine does not have.
' Catalog.Create makes the empty SQLite file that the System.Data.OleDb stand-in opens.
Imports Mono.Data.Sqlite

Namespace Global.ADOX

    Public Class Catalog
        Public Property ActiveConnection As SqliteConnection

        ''' <summary>
        ''' Like Jet, it throws when the file already exists or cannot be made. Like ADOX, it leaves
        ''' the catalog connected to the new file.
        ''' </summary>
        Public Sub Create(connection_string As String)
            Dim path As String = Global.System.Data.OleDb.OleDbConnection.data_source(connection_string)
            If IO.File.Exists(path) Then Throw New IO.IOException("The database already exists: " & path)
            SqliteConnection.CreateFile(path)
            ActiveConnection = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = path}.ToString())
            ActiveConnection.Open()
        End Sub
    End Class
End Namespace
