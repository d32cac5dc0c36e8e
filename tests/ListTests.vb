''' <summary>
''' Pupil lists, pupils and tests, through the forms' own handlers over the Jet stand-in.
''' </summary>
Public Class ListTests
    Implements IDisposable

    ''' <summary>
    ''' Names of every list file that a test makes or expects the forms to make. Dispose deletes
    ''' them all, so the files are removed even when an assertion fails partway through.
    ''' </summary>
    Private ReadOnly made As New List(Of String)

    ''' <summary>
    ''' The name is recorded before the file is written, so a list whose making throws is still
    ''' deleted afterwards. Each row is the pupil's name, followed by one cell per test.
    ''' </summary>
    Private Sub make(name As String, tests As String(), ParamArray rows As String()())
        made.Add(name)
        make_list(name, tests, rows)
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so each test removes
    ''' only the lists it recorded.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        remove_lists(made.ToArray())
    End Sub

    ''' <summary>
    ''' Returns the first cell of each grid row, in the grid's order. The tests below expect that
    ''' order to be alphabetical, so pupils made as Петров, Антонов read back as Антонов, Петров.
    ''' </summary>
    Private Function grid_names() As String()
        Return Forms.bases_of_data.DataGrid_names.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Sub Choosing_a_list_opens_it_with_its_pupils_and_tests()
        ' The first list has two test columns and two untested pupils. The second has no tests, so
        ' its only row holds just the name.
        make("Список открытия", {"Осень", "Весна"}, {"Петров", Nothing, Nothing}, {"Антонов", Nothing, Nothing})
        make("Другой список", {}, {"Яковлев"})
        in_lists(Sub()
                     choose_list("Список открытия")
                     ' Choosing a list is expected to mark its item with image 1, fill the grid
                     ' and main's pupil box, and make the last test column, Весна, the current
                     ' test.
                     Assert.Equal(1, Forms.bases_of_data.ListView1.SelectedItems(0).ImageIndex)
                     Assert.Equal({"Антонов", "Петров"}, grid_names())
                     Assert.Equal(2, Forms.main.ycheniki.Items.Count)
                     Assert.Equal({"Осень", "Весна"}, Forms.main.thema.Items.Cast(Of String))
                     Assert.Equal("Весна", Forms.main.thema.Text)
                     ' The connection is held so that, once the other list is chosen, the check
                     ' below can see that the first list's connection was left closed.
                     Dim first = connection_to_bd
                     choose_list("Другой список")
                     Assert.Equal(ConnectionState.Closed, first.State)
                     Assert.Equal({"Яковлев"}, grid_names())
                 End Sub)
    End Sub

    ''' <summary>
    ''' Drives the create menu. The entry field and its OK button are found by name through member,
    ''' as are the other entry panels below.
    ''' </summary>
    Private Sub create_list(name As String)
        Forms.bases_of_data.СоздатьToolStripMenuItem.PerformClick()
        member(Of TextBox)(Forms.bases_of_data, "text_field").Text = name
        Click(member(Of PictureBox)(Forms.bases_of_data, "pb_ok"))
    End Sub

    <Fact>
    Sub Creating_a_list_makes_its_file_and_lists_it()
        ' Both names go into made before the window creates them. An empty name is expected to
        ' give a list called Новая база данных.
        made.AddRange({"Новый класс", "Новая база данных"})
        ' A file left over from an earlier run would make the empty name count as taken, because
        ' creating a list over an existing file throws.
        File.Delete(list_path("Новая база данных"))
        in_lists(Sub()
                     create_list("Новый класс")
                     create_list("")
                     Dim listed = Forms.bases_of_data.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)
                     Assert.Contains("Новый класс", listed)
                     Assert.Contains("Новая база данных", listed)
                 End Sub)
        ' query throws if the table is missing, so an empty result shows the new file got an
        ' Ученики table with no pupils.
        Assert.Empty(query("Новый класс", "SELECT Spisok FROM Ученики"))
    End Sub

    <Fact>
    Sub Creating_a_list_under_a_taken_name_says_so_and_keeps_the_field()
        make("Занятое имя", {})
        in_lists(Sub()
                     ' pb_back is among the window's controls only while the entry panel is open.
                     ' It stays after the refused name and goes away on cancel.
                     Dim back As PictureBox = member(Of PictureBox)(Forms.bases_of_data, "pb_back")
                     create_list("Занятое имя")
                     Assert.True(Forms.bases_of_data.Controls.Contains(back))
                     Click(member(Of PictureBox)(Forms.bases_of_data, "pb_cancel"))
                     Assert.False(Forms.bases_of_data.Controls.Contains(back))
                 End Sub,
                 Reply("Некорректное имя базы данных, либо  б/д с таким именем уже существует."))
    End Sub

    ''' <summary>
    ''' Renames whichever list is currently chosen, through the rename entry panel.
    ''' </summary>
    Private Sub rename_list(name As String, new_name As String)
        Forms.bases_of_data.ПереименоватьToolStripMenuItem.PerformClick()
        member(Of TextBox)(Forms.bases_of_data, "text_field_rename").Text = new_name
        Click(member(Of PictureBox)(Forms.bases_of_data, "pb_ok_rename"))
    End Sub

    <Fact>
    Sub Renaming_a_list_renames_its_file_and_reopens_an_open_one()
        make("Старое имя", {"Осень"}, {"Петров", Nothing})
        make("Закрытый", {})
        made.AddRange({"Новое имя", "Переименованный"})
        in_lists(Sub()
                     choose_list("Старое имя")
                     ' Renaming the open list leaves it open under the new file, with its pupils
                     ' still shown.
                     rename_list("Старое имя", "Новое имя")
                     Assert.Equal(ConnectionState.Open, connection_to_bd.State)
                     Assert.EndsWith("Новое имя.mdb", connection_to_bd.ConnectionString)
                     Assert.Equal({"Петров"}, grid_names())
                     choose_list("Новое имя")
                     ' Закрытый is taken, so this rename leaves Новое имя open and its file
                     ' unchanged, as the checks here and after the window closes expect.
                     rename_list("Новое имя", "Закрытый")
                     Assert.Equal(ConnectionState.Open, connection_to_bd.State)
                     Assert.EndsWith("Новое имя.mdb", connection_to_bd.ConnectionString)
                     choose_list("Закрытый")
                     ' Closing the connection makes the last rename one of a list that is chosen
                     ' but not open. Its file is still moved.
                     connection_to_bd.Close()
                     rename_list("Закрытый", "Переименованный")
                 End Sub)
        Assert.False(File.Exists(list_path("Старое имя")))
        Assert.Equal({"Петров"}, query("Новое имя", "SELECT Spisok FROM Ученики"))
        Assert.False(File.Exists(list_path("Закрытый")))
        Assert.True(File.Exists(list_path("Переименованный")))
    End Sub

    <Fact>
    Sub Deleting_a_list_asks_first()
        make("Удаляемый", {})
        in_lists(Sub()
                     ' The first confirmation is answered No, so the file must survive. The list
                     ' is chosen again, and the second confirmation is answered Yes.
                     choose_list("Удаляемый")
                     Forms.bases_of_data.УдалитьСписокToolStripMenuItem.PerformClick()
                     Assert.True(File.Exists(list_path("Удаляемый")))
                     choose_list("Удаляемый")
                     Forms.bases_of_data.УдалитьСписокToolStripMenuItem.PerformClick()
                 End Sub,
                 Reply("Удалить выбранный список?", DialogResult.No),
                 Reply("Удалить выбранный список?", DialogResult.Yes))
        Assert.False(File.Exists(list_path("Удаляемый")))
    End Sub

    <Fact>
    Sub Pupils_are_added_only_to_an_open_list_and_deleted_after_confirmation()
        make("Список учеников", {}, {"Петров"}, {"Сидоров"})
        ' With the connection closed and its string cleared, no list is open, so the first add
        ' click must not open the entry panel.
        connection_to_bd.Close()
        connection_to_bd.ConnectionString = Nothing
        in_lists(Sub()
                     Dim back As PictureBox = member(Of PictureBox)(Forms.bases_of_data, "pb_back_2")
                     Click(Forms.bases_of_data.PictureBox11)
                     Assert.False(Forms.bases_of_data.Controls.Contains(back))
                     choose_list("Список учеников")
                     Click(Forms.bases_of_data.PictureBox11)
                     member(Of TextBox)(Forms.bases_of_data, "text_field_2").Text = "Андреев"
                     Click(member(Of PictureBox)(Forms.bases_of_data, "pb_ok_2"))
                     Assert.Equal({"Андреев", "Петров", "Сидоров"}, grid_names())
                     ' Mono raises only the grid's own double-click, on the name cell or on the row header.
                     Dim grid As DataGridView = Forms.bases_of_data.DataGrid_names
                     ' In the sorted grid, row 1 holds Петров. Each double click lands at the
                     ' vertical middle of that row.
                     Dim row As Rectangle = grid.GetRowDisplayRectangle(1, True)
                     Dim double_click = Sub(x As Integer) Raise(grid, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, x, row.Y + row.Height \ 2, 0))
                     ' The name cell is clicked first, then the row header twice. The name-cell
                     ' click and the refused header click both leave all three names; only the
                     ' confirmed header click removes Петров.
                     double_click(row.X + grid.RowHeadersWidth + 10)
                     double_click(row.X + grid.RowHeadersWidth \ 2)
                     Assert.Equal({"Андреев", "Петров", "Сидоров"}, grid_names())
                     double_click(row.X + grid.RowHeadersWidth \ 2)
                     Assert.Equal({"Андреев", "Сидоров"}, grid_names())
                     Assert.Equal(2, Forms.main.ycheniki.Items.Count)
                 End Sub,
                 Reply("Удалить строку?", DialogResult.No),
                 Reply("Удалить строку?", DialogResult.Yes))
        ' The file keeps insertion order, not the grid's order. Сидоров was made before Андреев
        ' was added, and Петров's row is gone.
        Assert.Equal({"Сидоров", "Андреев"}, query("Список учеников", "SELECT Spisok FROM Ученики"))
    End Sub

    <Fact>
    Sub Close_hides_the_lists_window()
        ' PictureBox7 hides the window, which ends ShowDialog. The second Run then checks that the
        ' window is no longer visible.
        Run(Sub() Forms.bases_of_data.ShowDialog(), Sub(f) Click(Forms.bases_of_data.PictureBox7))
        Run(Sub() Assert.False(Forms.bases_of_data.Visible))
    End Sub

    <Fact>
    Sub Tests_are_added_and_deleted_from_the_main_window()
        make("Список тестов", {"Осень"}, {"Петров", Nothing})
        ' Opening a list first gives main a table to add test columns to.
        in_lists(Sub() choose_list("Список тестов"))
        Run(Sub()
                Dim back As PictureBox = member(Of PictureBox)(Forms.main, "pb_back")
                Click(Forms.main.PictureBox1)
                ' Cancelling the new-test panel removes pb_back without adding a test.
                Click(member(Of PictureBox)(Forms.main, "pb_cancel"))
                Assert.False(Forms.main.Controls.Contains(back))
                Click(Forms.main.PictureBox1)
                member(Of TextBox)(Forms.main, "text_field").Text = "Зима"
                Click(member(Of PictureBox)(Forms.main, "pb_ok"))
                Assert.False(Forms.main.Controls.Contains(back))
                ' A new test is added as the last column and becomes the current one.
                Assert.Equal({"Осень", "Зима"}, Forms.main.thema.Items.Cast(Of String))
                Assert.Equal("Зима", Forms.main.thema.Text)
                Click(Forms.main.PictureBox1)
                member(Of TextBox)(Forms.main, "text_field").Text = "Зима"
                ' Adding the same name again is refused with a message and leaves the panel open,
                ' so pb_back stays until cancel.
                Click(member(Of PictureBox)(Forms.main, "pb_ok"))
                Assert.True(Forms.main.Controls.Contains(back))
                Click(member(Of PictureBox)(Forms.main, "pb_cancel"))
                Forms.main.thema.SelectedIndex = 0
                ' With Осень chosen, PictureBox6 deletes that test's column once the confirmation
                ' is answered Yes.
                Click(Forms.main.PictureBox6)
                Assert.Equal({"Зима"}, Forms.main.thema.Items.Cast(Of String))
            End Sub,
            Reply("Некорректное имя проверки, либо проверка с таким именем уже существует."),
            Reply("Удалить столбец из базы даных?", DialogResult.Yes))
    End Sub

    <Fact>
    Sub Choosing_a_pupil_and_a_test_shows_the_saved_result()
        ' A cell reads speed_answers_grade, followed by tags. Васильев's cell holds only the speed
        ' and the answers.
        make("Список результатов", {"Осень"}, {"Антонов", "90_3/4_5_temp/norma"}, {"Борисов", Nothing}, {"Васильев", "90_3"})
        in_lists(Sub() choose_list("Список результатов"))
        Run(Sub()
                Dim shown As New List(Of String)
                For i = 0 To 2
                    Forms.main.ycheniki.SelectedIndex = i
                    shown.Add(Forms.main.Label1.Text)
                Next
                ' Антонов's 90_3/4_5 reads as 90 words a minute, 3 of 4 answers right and grade 5.
                ' The untested Борисов and the incomplete Васильев both show as not passed.
                Assert.Equal({"Скорость чтения 90 слов/мин., верных ответов 3/4, оценка 5", "Проверка не пройдена", "Проверка не пройдена"}, shown)
            End Sub)
    End Sub
End Class
