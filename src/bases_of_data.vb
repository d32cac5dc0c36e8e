Imports System.Data.OleDb
Public Class bases_of_data

    ''' <summary>
    ''' Three overlay groups (create list, add pupil, rename) are built once and reused. They are
    ''' added to the form on demand and removed again.
    ''' </summary>
    Private WithEvents text_field As New TextBox With {.Width = 130}
    Private WithEvents pb_ok As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.camera_test, .SizeMode = PictureBoxSizeMode.Zoom}
    Private WithEvents pb_cancel As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.button_cancel, .SizeMode = PictureBoxSizeMode.Zoom}
    Private pb_back As New PictureBox With {.BackColor = Color.White, .Width = 150, .Height = 50, .Image = My.Resources.main_other_lit}

    Private WithEvents text_field_2 As New TextBox With {.Width = 130}
    Private WithEvents pb_ok_2 As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.camera_test, .SizeMode = PictureBoxSizeMode.Zoom}
    Private WithEvents pb_cancel_2 As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.button_cancel, .SizeMode = PictureBoxSizeMode.Zoom}
    Private pb_back_2 As New PictureBox With {.BackColor = Color.White, .Width = 150, .Height = 50, .Image = My.Resources.main_other_lit}

    Private text_field_rename As New TextBox With {.Width = 130}
    Private WithEvents pb_ok_rename As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.camera_test, .SizeMode = PictureBoxSizeMode.Zoom}
    Private WithEvents pb_cancel_rename As New PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.button_cancel, .SizeMode = PictureBoxSizeMode.Zoom}
    Private pb_back_rename As New PictureBox With {.BackColor = Color.White, .Width = 150, .Height = 50, .Image = My.Resources.main_other_lit}

    Dim start_path As String = Application.StartupPath '''Стартовая папка
    Dim SqlCom As System.Data.OleDb.OleDbCommand '''спрашиваемая команда
    Dim DT As New DataTable ''''имя таблицы
    Dim DA As System.Data.OleDb.OleDbDataAdapter '''Хранение таблицы в памяти
    ''' <summary>
    ''' Set by the rename menu item and read by the rename OK button. It holds the full path of the
    ''' file being renamed.
    ''' </summary>
    Dim string_rename As String  '''Путь к старой базе  примя её переименовывании
    ''создание в поиске новой базы'' вспомогательные объекты при создании временно записывается в ListView

    Private Sub pb_ok_Click(sender As Object, e As EventArgs) Handles pb_ok.Click
        ''_необходим то что бы создать БД _''
        Dim cat As New ADOX.Catalog ''''''необходимая запись для создания БД
        Dim con As System.Data.OleDb.OleDbConnection '''подключение  к объектам в библиотеке
        Dim com As System.Data.OleDb.OleDbCommand '''команда
        ''''обработка ошибок а так же задание имени базы если не было указанно
        If text_field.Text = "" Then text_field.Text = "Новая база данных"
        Try
            ' Engine Type=5 makes a Jet 4.0 file in the startup folder. Create throws if the name
            ' is invalid or the file already exists, and the overlay stays on screen so the name
            ' can be changed.
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & start_path & "\" & text_field.Text & ".mdb;Jet OLEDB:Engine Type=5")  ''''задание имени БД (или её создание)
        Catch ex As Exception
            MsgBox("Некорректное имя базы данных, либо  б/д с таким именем уже существует.", MsgBoxStyle.OkOnly, "Ошибка создания базы данных")
            Return
        End Try
        cat.ActiveConnection.Close() ''' Create leaves the catalog connected to the new file, which would keep it open
        '''подключение к  созданной базе
        con = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & start_path & "\" & text_field.Text & ".mdb")
        ' This connection is only used to add the table and is closed again. It does not replace
        ' connection_to_bd, so the new list is not opened.
        con.Open() '''открытие подключения объекта (обязательно)
        'создание таблицы Ученики:и два её поля Код(обязательное в каторое заносится номер)
        '''и поле имя ученика (в дальнейшем поле будэ типа TEXT)
        com = New System.Data.OleDb.OleDbCommand("CREATE TABLE Ученики(Код COUNTER CONSTRAINT Код PRIMARY KEY, Spisok STRING)", con)
        com.ExecuteNonQuery() 'выполнения созданой рабочей команды
        con.Close()
        ''убираем ненужные элементы
        Try
            Me.Controls.Remove(text_field)
            Me.Controls.Remove(pb_ok)
            Me.Controls.Remove(pb_back)
            Me.Controls.Remove(pb_cancel)
        Catch ex As Exception
        End Try
        ''востанавливаем каталог (база уже создана)
        refresh_base()
    End Sub
    Private Sub pb_ok_mouse_enter(sender As Object, e As EventArgs) Handles pb_ok.MouseEnter, pb_ok_2.MouseEnter, pb_ok_rename.MouseEnter ''изменение цветности кнопок при не нажатии
        sender.image = My.Resources.camera_test_light
    End Sub
    Private Sub pb_ok_mouse_leave(sender As Object, e As EventArgs) Handles pb_ok.MouseLeave, pb_ok_2.MouseLeave, pb_ok_rename.MouseLeave
        sender.image = My.Resources.camera_test
    End Sub
    Private Sub pb_cancel_mouse_enter(sender As Object, e As EventArgs) Handles pb_cancel.MouseEnter, pb_cancel_2.MouseEnter, pb_cancel_rename.MouseEnter ''изменение цветности кнопок при не нажатии
        sender.image = My.Resources.button_cancel_light
    End Sub
    Private Sub pb_cancel_mouse_leave(sender As Object, e As EventArgs) Handles pb_cancel.MouseLeave, pb_cancel_2.MouseLeave, pb_cancel_rename.MouseLeave
        sender.image = My.Resources.button_cancel
    End Sub
    Private Sub pb_cancel_Click(sender As Object, e As EventArgs) Handles pb_cancel.Click
        Try
            Me.Controls.Remove(text_field)
            Me.Controls.Remove(pb_ok)
            Me.Controls.Remove(pb_back)
            Me.Controls.Remove(pb_cancel)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub pb_cancel_2_Click(sender As Object, e As EventArgs) Handles pb_cancel_2.Click
        Try
            text_field_2.Text = Nothing
            Me.Controls.Remove(text_field_2)
            Me.Controls.Remove(pb_ok_2)
            Me.Controls.Remove(pb_back_2)
            Me.Controls.Remove(pb_cancel_2)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub pb_ok_2_Click(sender As Object, e As EventArgs) Handles pb_ok_2.Click
        Try
            ' OLE DB parameters are positional: each ? is filled in the order of AddWithValue, and
            ' the name "?" is not used for matching.
            SqlCom = New System.Data.OleDb.OleDbCommand("INSERT INTO [Ученики] ([Spisok]) VALUES (?)", connection_to_bd) 'создание comanda
            SqlCom.Parameters.AddWithValue("?", text_field_2.Text)
            SqlCom.ExecuteNonQuery() 'применение всей комани
            load_data()
            text_field_2.Text = Nothing
        Catch ex As Exception
            MsgBox("Не удалось добавить ученика.", MsgBoxStyle.OkOnly, "Ошибка")
        End Try
    End Sub
    Private Sub refresh_base()
        ListView1.Items.Clear() '' очищение элемента в который бы просходило добавления имён файлов формата .mdb
        Dim s_path() As String = System.IO.Directory.GetFiles(start_path) '''массив файлов  в стоновой папке
        For Each path As String In s_path '''просмотр каждого
            ' The extension check is case-sensitive, so only files ending in lowercase .mdb are
            ' listed.
            If System.IO.Path.GetExtension(path) = ".mdb" Then ListView1.Items.Add(System.IO.Path.GetFileNameWithoutExtension(path)) '' при определения расширения .mdb происходит добавления в ListView1 имени найденого файла
        Next
        ' Every item gets image 0, so after a refresh no list is marked as open even if a
        ' connection is still open.
        For i = 0 To ListView1.Items.Count - 1 Step 1 '''''делаем единое изображение (при загрузки подключённой базы объект подгружается отдельно)
            ListView1.Items(i).ImageIndex = 0
        Next i
    End Sub
    Private Sub bases_of_data_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        refresh_base()
    End Sub
    ''' <summary>
    ''' Reloads the pupil names and topic list from connection_to_bd, which must already be open. It
    ''' is called after every insert, delete and reopen.
    ''' </summary>
    Public Sub load_data() '''загрузка данных учеников
        ' Clear keeps the columns and drops the rows. DT stays the same object that is bound to
        ' the grid and to main.ycheniki, so both show the reloaded rows.
        ' No cell may be in edit (EditOnEnter) while the rows are replaced, or Mono's grid drops the
        ' reloaded rows.
        DataGrid_names.CurrentCell = Nothing
        DT.Clear() ''''''''очистка переменой DT (во избежания копирования данных)
        SqlCom = New OleDbCommand("SELECT Spisok FROM [Ученики]", connection_to_bd) ''''задаём переменой SqlCom значения  выборки из столбика Spisok таблиц Ученики
        SqlCom.ExecuteNonQuery() ''''выполнения команды, выборка нужного столбика
        DA = New System.Data.OleDb.OleDbDataAdapter(SqlCom)  '''задаём DA выборка данных из нужного столбика
        DA.Fill(DT) '''помещение данных в DT (дата таблицу)
        DataGrid_names.DataSource = DT ''''задание переменных по dataGrid (как таблица)
        DataGrid_names.Sort(DataGrid_names.Columns(0), System.ComponentModel.ListSortDirection.Ascending) ''''сортировка по связанного столбика по возрастанию
        DataGrid_names.Columns(0).Width = 180 ''''задание ширины столбика
        main.ycheniki.DataSource = DT ''''в комбобокс записываем данные с DT
        main.ycheniki.DisplayMember = "Spisok" '''задаём имя столбца из которого формировались данные для btn или ComBo
        Dim adapter2 As OleDbDataAdapter ''''обьявляем базу данных
        Dim dt2 As DataTable
        Dim command2 As OleDbCommand
        Dim columns_count As Integer
        ''Формирование темы'''''''
        command2 = New OleDbCommand("SELECT * FROM [Ученики]", connection_to_bd) '''создание переменой в диапазоне всей таблици
        dt2 = New DataTable ' таблица , содержашая столбики
        adapter2 = New OleDbDataAdapter(command2) ''задание таблицы по таблице данных
        adapter2.Fill(dt2)   '''подключения таблицы
        columns_count = dt2.Columns.Count   '''задаём количество столбиков в таблице
        main.thema.Items.Clear() '''очищаем элемент от строк
        main.thema.Text = Nothing    '''мотирование названия столбика
        ' Columns 0 and 1 are Код and Spisok; every column from index 2 on is a reading topic
        ' named by its header. The table must keep those two columns first, or they would be
        ' listed as topics.
        If columns_count > 2 Then '''так как 1 и 2 стобики ни чего не связанного с остальными то: если столбики свыше 3-х то:
            For col = 2 To columns_count - 1 Step 1 '''для столбиков с 3по последний
                main.thema.Items.Add(dt2.Columns.Item(col).ColumnName) '''при каждом новом добавлении под-заголовков в comboBoxe  название компонент столбика (новая тема)
            Next col
        End If
        Try
            ' Selects the last topic. With 5 columns the topics are columns 2 to 4, giving 3
            ' items, and the index is 5 - 3 = 2. With only the 2 base columns the index is -1,
            ' which clears the selection. The Try absorbs the out-of-range case when there are
            ' fewer than 2 columns.
            main.thema.SelectedIndex = columns_count - 3 ''''задаём номер выделения для последнего добавленого элемента (пред. цикла ,заголовков)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGrid_names_RowHeaderMouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGrid_names.MouseDoubleClick
        Dim hit As DataGridView.HitTestInfo = DataGrid_names.HitTest(e.X, e.Y) ''' Mono raises no RowHeaderMouseDoubleClick, so the row header is found here
        If hit.Type <> DataGridViewHitTestType.RowHeader Then Exit Sub
        Dim MSG_for_delete As MsgBoxResult '''для запрашиваения информации для удаления строки
        MSG_for_delete = MsgBox("Удалить строку?", MsgBoxStyle.YesNo, "Удаление") ''''определяем 
        If MSG_for_delete = MsgBoxResult.No Then Exit Sub ''''''если ответ НЕТ то происходит выход из процедуры
        Select Case MSG_for_delete '''обработка ответои ДА НЕТ
            Case MsgBoxResult.Yes '''ответ -да
                '''происходит определение выбраной строки (столбик , строка)
                Try
                    ' Rows are matched by the Spisok text, not by Код, so every pupil with the
                    ' same name as the clicked row is deleted at once.
                    SqlCom = New System.Data.OleDb.OleDbCommand("DELETE FROM [Ученики] " & " WHERE (Spisok=?)", connection_to_bd) ''записываемое значение столбика и номер строки по которым происходит определение
                    SqlCom.Parameters.AddWithValue("?", DataGrid_names.Item(0, hit.RowIndex).Value)
                    ''' состоит из удаление (SQL комаднда) и поиск по  столбику под номером 0 и  по номеру выделенной строки
                    SqlCom.ExecuteNonQuery() '''исполнение команд
                    load_data() ''''загрузка данных (+сортировка)
                Catch ex As Exception
                    MsgBox("Не удалось удалить ученика.", MsgBoxStyle.OkOnly, "Ошибка")
                End Try
            Case MsgBoxResult.No  ''' выход из меню запроса по омолчанию
        End Select
    End Sub
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Me.Hide()
    End Sub
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click 'добовление ученика (название)
        ' In VB an empty or unset connection string compares equal to Nothing, so the add-pupil
        ' overlay only opens after a list has been selected.
        If connection_to_bd.ConnectionString = Nothing Then Exit Sub
        ' The "/" operator gives a Double, which VB rounds to the nearest even integer. For the
        ' 240x241 grid at (206,42): 120-75=45 and 120.5-25=95.5, which rounds to 96, so the
        ' backdrop lands at (251,138).
        pb_back_2.Location = DataGrid_names.Location + New Point(DataGrid_names.Width / 2 - pb_back.Width / 2, DataGrid_names.Height / 2 - pb_back_2.Height / 2)
        Me.Controls.Add(pb_back_2) ''задаём расположение элемента
        Me.Controls.Add(text_field_2) ''задаём расположение элемента
        Me.Controls.Add(pb_ok_2) ''задаём расположение элемента
        Me.Controls.Add(pb_cancel_2) ''задаём расположение элемента
        ' Setting Parent moves the control from the form into the backdrop, so the locations below
        ' are relative to pb_back_2. Removing pb_back_2 later removes the whole group.
        pb_ok_2.Parent = pb_back_2 ''задаём расположение элемента
        pb_cancel_2.Parent = pb_back_2 ''задаём расположение элемента
        text_field_2.Parent = pb_back_2 ''задаём расположение элемента
        ' With the 130-pixel text box, OK sits at x=105 and cancel 15 pixels further right at
        ' x=120. This leaves 3 pixels between the two 12-pixel icons.
        pb_ok_2.Location = New Point(text_field_2.Width - 25, text_field_2.Height + 10 + 2) ''задаём расположение элемента
        pb_cancel_2.Location = pb_ok_2.Location + New Point(15, 0) ''задаём расположение элемента
        text_field_2.Location = New Point(10, 10) ''задаём расположение элемента
        text_field_2.Text = "Новый ученик"
        pb_back_2.BringToFront()
        pb_ok_2.BringToFront()
        pb_cancel_2.BringToFront()
        text_field_2.BringToFront()
    End Sub
    Private Sub start_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox10.MouseEnter, PictureBox11.MouseEnter
        ' Shifts the button by one pixel on enter and back on leave. The two handlers must stay
        ' paired or the button drifts.
        sender.location = New Point(sender.location.x + 1, sender.location.y + 1)
    End Sub

    Private Sub start_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox10.MouseLeave, PictureBox11.MouseLeave
        sender.location = New Point(sender.location.x - 1, sender.location.y - 1)
    End Sub

    Private Sub УдалитьСписокToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles УдалитьСписокToolStripMenuItem.Click
        Dim adress_for_delete As String ''переменная для хранения адресса удаляемых элементов
        Dim MSG_for_delete As MsgBoxResult ''переменная для определения необходимости удалить базу
        Try
            adress_for_delete = start_path & "\" & ListView1.SelectedItems(0).Text & ".mdb"  ''задание адресса удаляемого элемента 
        Catch ex As Exception
            Exit Sub
        End Try
        MSG_for_delete = MsgBox("Удалить выбранный список?", MsgBoxStyle.YesNo, "Удаление") '''в переменную записывается ответ сообщения
        If MSG_for_delete = MsgBoxResult.No Then Exit Sub '''''если не удаляем пропускаем процедуру
        Select Case MSG_for_delete ''''определение ответа ДА НЕТ  сравнивая с внутри содержащимся
            Case MsgBoxResult.Yes '''если ответ Да то удаление базы 
                ' Jet keeps the .mdb file open while connected, so the connection is closed before
                ' the delete when the list being deleted is the open one.
                If connection_to_bd.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & adress_for_delete Then connection_to_bd.Close() ''закрываем подключение к базе данных
                System.IO.File.Delete(adress_for_delete) ''удаляем базу данных
                refresh_base() ''' обновляеи листView
            Case MsgBoxResult.No  ''' выход из меню запроса
        End Select
    End Sub
    Private Sub СоздатьToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles СоздатьToolStripMenuItem.Click ''создание элемента для обращения пользователя (задание позиционирования и имени)
        ' For the 181x272 list at (19,42): 90.5-75=15.5, which rounds to 16, and 136-25=111, so
        ' the backdrop lands at (35,153).
        pb_back.Location = ListView1.Location + New Point(ListView1.Width / 2 - pb_back.Width / 2, ListView1.Height / 2 - pb_back.Height / 2)
        Me.Controls.Add(pb_back) ''задаём расположение элемента
        Me.Controls.Add(text_field) ''задаём расположение элемента
        Me.Controls.Add(pb_ok) ''задаём расположение элемента
        Me.Controls.Add(pb_cancel) ''задаём расположение элемента
        pb_ok.Parent = pb_back ''задаём расположение элемента
        pb_cancel.Parent = pb_back ''задаём расположение элемента
        text_field.Parent = pb_back ''задаём расположение элемента
        pb_ok.Location = New Point(text_field.Width - 25, text_field.Height + 10 + 2) ''задаём расположение элемента
        pb_cancel.Location = pb_ok.Location + New Point(15, 0) ''задаём расположение элемента
        text_field.Location = New Point(10, 10) ''задаём расположение элемента
        text_field.Text = "Новый список учеников"
        pb_back.BringToFront()
        pb_ok.BringToFront()
        pb_cancel.BringToFront()
        text_field.BringToFront()
    End Sub
    Private Sub ПереименоватьToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ПереименоватьToolStripMenuItem.Click '''переименование имени файла 
        Try
            string_rename = start_path & "\" & ListView1.SelectedItems(0).Text & ".mdb" ''путь к изменяемому объекту (вспомогательный при подтверждения переименования
        Catch ex As Exception
            Exit Sub
        End Try
        pb_back_rename.Location = ListView1.Location + New Point(ListView1.Width / 2 - pb_back.Width / 2, ListView1.Height / 2 - pb_back_2.Height / 2)
        Me.Controls.Add(pb_back_rename) ''задаём расположение элемента
        Me.Controls.Add(text_field_rename) ''задаём расположение элемента
        Me.Controls.Add(pb_ok_rename) ''задаём расположение элемента
        Me.Controls.Add(pb_cancel_rename) ''задаём расположение элемента
        pb_ok_rename.Parent = pb_back_rename  ''задаём расположение элемента
        pb_cancel_rename.Parent = pb_back_rename ''задаём расположение элемента
        text_field_rename.Parent = pb_back_rename  ''задаём расположение элемента
        pb_ok_rename.Location = New Point(text_field_rename.Width - 25, text_field_rename.Height + 10 + 2) ''задаём расположение элемента
        pb_cancel_rename.Location = pb_ok_rename.Location + New Point(15, 0) ''задаём расположение элемента
        text_field_rename.Location = New Point(10, 10) ''задаём расположение элемента
        ' The box starts with the name without its extension; ".mdb" is added back on confirm.
        text_field_rename.Text = ListView1.SelectedItems(0).Text
        pb_back_rename.BringToFront()
        pb_ok_rename.BringToFront()
        pb_cancel_rename.BringToFront()
        text_field_rename.BringToFront()
    End Sub
    Private Sub pb_ok_rename_Click(sender As Object, e As EventArgs) Handles pb_ok_rename.Click
        Dim old_path As String = string_rename ''задание путя не переименованного
        Dim new_path As String '''задание пути переименованного
        ' When the list being renamed is the open one, its connection keeps the file locked, so it
        ' is closed before the rename and then reopened at the new path.
        If connection_to_bd.State = ConnectionState.Open AndAlso connection_to_bd.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & old_path Then ''''есть ли подключение к базе
            connection_to_bd.Close() ''''закрытое подключение
            Try
                new_path = text_field_rename.Text & ".mdb" ''задание переименованного пути
                ' RenameFile takes a bare file name as the new name, not a full path. It throws if
                ' the name has path characters or the target already exists, and the catch then
                ' reopens the list and closes the overlay.
                My.Computer.FileSystem.RenameFile(old_path, new_path) ''переименование 
                connection_to_bd = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & start_path & "\" & new_path)
                connection_to_bd.Open()
                load_data()
                refresh_base()
            Catch ex As Exception  ''при откртом подключения и получения ,при подключённой базе
                If connection_to_bd.State <> ConnectionState.Open Then connection_to_bd.Open()
                Me.Controls.Remove(text_field_rename) ''убирание елемента
                Me.Controls.Remove(pb_ok_rename) ''убирание елемента
                Me.Controls.Remove(pb_back_rename) ''убирание елемента
                Me.Controls.Remove(pb_cancel_rename) ''убирание елемента
                Exit Sub
            End Try
        Else
            Try
                new_path = text_field_rename.Text & ".mdb" ''''при не "подключённой" базе
                My.Computer.FileSystem.RenameFile(old_path, new_path)
                refresh_base()
            Catch ex As Exception
                Me.Controls.Remove(text_field_rename) ''убирание элемента
                Me.Controls.Remove(pb_ok_rename) ''убирание элемента
                Me.Controls.Remove(pb_back_rename) ''убирание элемента
                Me.Controls.Remove(pb_cancel_rename) ''убирание элемента
                Exit Sub
            End Try
        End If

        Me.Controls.Remove(text_field_rename) ''убирание элемента
        Me.Controls.Remove(pb_ok_rename) ''убирание элемента
        Me.Controls.Remove(pb_back_rename) ''убирание элемента
        Me.Controls.Remove(pb_cancel_rename) ''убирание элемента
    End Sub
    Private Sub pb_cancel_rename_Click(sender As Object, e As EventArgs) Handles pb_cancel_rename.Click ''закрытие потомка (те изменения не будут производится)
        Try
            Me.Controls.Remove(text_field_rename) ''убираем элементы
            Me.Controls.Remove(pb_ok_rename) ''убираем элементы
            Me.Controls.Remove(pb_back_rename) ''убираем элементы
            Me.Controls.Remove(pb_cancel_rename) ''убираем элементы
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PictureBox7_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox7.MouseEnter
        sender.Image = My.Resources.window_close3
    End Sub
    Private Sub PictureBox7_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox7.MouseLeave
        sender.Image = My.Resources.window_close
    End Sub

    Private Sub PictureBox7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseDown
        sender.BackgroundImage = My.Resources.window_close4
    End Sub


    Private Sub PictureBox7_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseUp
        sender.BackgroundImage = My.Resources.window_close
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        ' The window is hidden, not closed, so its fields, connection and bound data stay alive
        ' for the main window.
        Me.Hide()
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged '' на событие выбора элемента их базой
        Dim base_path As String '''пусть к базе данных
        ' SelectedIndexChanged also fires when the selection is cleared. SelectedItems(0) then
        ' throws and the handler exits.
        Try
            base_path = start_path & "\" & ListView1.SelectedItems(0).Text & ".mdb"  '''добовление пути
        Catch ex As Exception '''при выходе заголовка
            Exit Sub  '''выход из функции
        End Try
        For i = 0 To ListView1.Items.Count - 1 ''для каждого из обекта 
            ListView1.Items(i).ImageIndex = 0 '''удаляем выделения предыдущего "выделяя" нужный
        Next i
        ' Image 1 marks the open list; all others were reset to image 0 just above.
        ListView1.SelectedItems(0).ImageIndex = 1
        ''' подключения новой базы
        connection_to_bd.Close() ''' the list opened before is closed, or its file stays held open
        connection_to_bd = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & base_path)
        connection_to_bd.Open()
        load_data() ''основная функция 
    End Sub

End Class
