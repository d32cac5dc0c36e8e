Imports Mono.Data.Sqlite

''' <summary>
''' Pupil lists that the tests make beside the program, in the file format of the Jet stand-in.
''' </summary>
Module Lists

    Function list_path(name As String) As String
        Return Path.Combine(Application.StartupPath, name & ".mdb")
    End Function

    ''' <summary>
    ''' Makes a list with its Ученики table as the lists window makes it, one column per test,
    ''' and one row per pupil: the name, then a cell per test (Nothing for an empty one).
    ''' </summary>
    Sub make_list(name As String, tests As String(), ParamArray rows As String()())
        File.Delete(list_path(name))
        Using c As New SqliteConnection("Data Source=" & list_path(name))
            c.Open()
            Dim columns As String = String.Concat(tests.Select(Function(t) ", [" & t & "] STRING"))
            Using create As New SqliteCommand("CREATE TABLE Ученики(Код COUNTER CONSTRAINT Код PRIMARY KEY, Spisok STRING" & columns & ")", c)
                create.ExecuteNonQuery()
            End Using
            For Each row In rows
                Dim names As String = String.Concat(tests.Select(Function(t) ", [" & t & "]"))
                Dim marks As String = String.Concat(tests.Select(Function(t) ", ?"))
                Using insert As New SqliteCommand("INSERT INTO Ученики (Spisok" & names & ") VALUES (?" & marks & ")", c)
                    For Each value In row
                        insert.Parameters.Add(New SqliteParameter With {.Value = If(value, CObj(DBNull.Value))})
                    Next
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The first column's values of a query on a list, in the order given.
    ''' </summary>
    Function query(name As String, sql As String) As List(Of String)
        Dim values As New List(Of String)
        Using c As New SqliteConnection("Data Source=" & list_path(name))
            c.Open()
            Using command As New SqliteCommand(sql, c), reader = command.ExecuteReader()
                While reader.Read()
                    values.Add(If(reader.IsDBNull(0), Nothing, reader.GetValue(0).ToString()))
                End While
            End Using
        End Using
        Return values
    End Function

    ''' <summary>
    ''' Opens the lists window as main does and runs the steps in it; then "continue" hides it.
    ''' </summary>
    Sub in_lists(steps As Action, ParamArray more As Action(Of Form)())
        Dim all As New List(Of Action(Of Form)) From {Sub(f)
                                                          steps()
                                                          Click(Forms.bases_of_data.PictureBox10)
                                                      End Sub}
        all.AddRange(more)
        Run(Sub() Forms.bases_of_data.ShowDialog(), all.ToArray())
    End Sub

    ''' <summary>
    ''' Deletes the lists that a test made. The lists window reopens its chosen list each time
    ''' it is shown, so none stays chosen.
    ''' </summary>
    Sub remove_lists(ParamArray names As String())
        Run(Sub() Forms.bases_of_data.ListView1.SelectedItems.Clear())
        For Each name In names
            File.Delete(list_path(name))
        Next
    End Sub

    ''' <summary>
    ''' Chooses a list in the lists window, which opens it.
    ''' </summary>
    Sub choose_list(name As String)
        Forms.bases_of_data.ListView1.SelectedItems.Clear()
        Forms.bases_of_data.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
    End Sub
End Module
