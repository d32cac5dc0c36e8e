' Runs the main window of a reading test. It lists texts from subfolders of Texts in a tree, loads
' a chosen text with its questions, and times the reading with a one-second timer that stops and
' sounds an alarm at one minute. A click in the text marks where reading stopped: the words before
' the caret give the words-per-minute figure, and then the questions dialog opens. Each check is a
' column of the Ученики table whose cells hold underscore-separated results; this form adds and
' drops those columns, shows a one-line summary and expands it into a full report. The borderless
' window is dragged, minimised, maximised and closed through its picture boxes, and the database
' connection is closed when the form closes.
Imports System.IO
Imports System.Data.OleDb
Public Class main
    ''' <summary>
    ''' The four controls below make up the inline new-check panel. They are created once with the
    ''' form and added to or removed from it each time the panel opens or closes.
    ''' </summary>
    Private WithEvents text_field As New TextBox With {.Width = 230}
    Private WithEvents pb_ok As New PictureBox With {
        .BackColor = Color.Transparent,
        .Width = 12,
        .Height = 12,
        .Image = My.Resources.camera_test,
        .SizeMode = PictureBoxSizeMode.Zoom
    }
    Private WithEvents pb_cancel As New PictureBox With {
    .BackColor = Color.Transparent,
    .Width = 12,
    .Height = 12,
    .Image = My.Resources.button_cancel,
    .SizeMode = PictureBoxSizeMode.Zoom
}
    ''' <summary>
    ''' White background that the other three controls are reparented onto, so their locations are
    ''' relative to it and removing it from the form takes them off screen too.
    ''' </summary>
    Private pb_back As New PictureBox With {
        .BackColor = Color.White,
        .Width = 250,
        .Height = 50,
        .Image = My.Resources.main_other_lit,
        .SizeMode = PictureBoxSizeMode.StretchImage
    }
    ''' <summary>
    ''' Alarm played when the timer reaches one minute; a click in the text or on the clock stops
    ''' it.
    ''' </summary>
    Dim sp As New System.Media.SoundPlayer With {.Stream = My.Resources._mp3__1_}
    ''' <summary>
    ''' Elapsed reading time, of which only the minutes and seconds are used; assigning Nothing
    ''' resets it to midnight of the minimum date, which displays as 00:00.
    ''' </summary>
    Dim cur_time As Date
    Dim path_to_reading As String
    ''' <summary>
    ''' Question lines of the selected text, filled by collection_NodeMouseClick; public so they can
    ''' be read outside this class.
    ''' </summary>
    Public questions As List(Of String)
    Dim count As Integer = 0
    ''' <summary>
    ''' Together with Timer1.Enabled, lets a click in the text be taken as the end of reading; set
    ''' True again when the alarm is silenced.
    ''' </summary>
    Dim click_to_clock As Boolean = True
    Private Sub pb_ok_Click(sender As Object, e As System.EventArgs) Handles pb_ok.Click

        ' The new test becomes a column of Ученики named after the entered text. The name is
        ' placed in brackets, so "]" is removed from it. A name that is taken or invalid gives
        ' the error message, and the field stays so the name can be changed.
        Dim new_pr As New OleDb.OleDbCommand("ALTER TABLE [Ученики] ADD [" & Replace(text_field.Text, "]", "") & "] STRING", connection_to_bd)
        Try
            new_pr.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Некорректное имя проверки, либо проверка с таким именем уже существует.", MsgBoxStyle.OkOnly, "Ошибка")
            Return
        End Try
        bases_of_data.load_data()
        Try
            ' Only pb_back is still a direct child of the form after PictureBox1_Click reparents
            ' the others, so removing it is what hides the panel; any failure here is ignored.
            Me.Controls.Remove(text_field)
            Me.Controls.Remove(pb_ok)
            Me.Controls.Remove(pb_back)
            Me.Controls.Remove(pb_cancel)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub pb_cancel_Click(sender As Object, e As System.EventArgs) Handles pb_cancel.Click
        ' Closes the panel the same way as after a successful add, but no column is created.
        Try
            Me.Controls.Remove(text_field)
            Me.Controls.Remove(pb_ok)
            Me.Controls.Remove(pb_back)
            Me.Controls.Remove(pb_cancel)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The caret position after the click marks the last word read. Any alarm is silenced and the
    ''' still clock restored first, whether or not a reading is being timed.
    ''' </summary>
    Private Sub TextBox1_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseClick
        sp.Stop()
        clock_pb.Image = My.Resources.clock
        Try
            If Timer1.Enabled Or click_to_clock Then
                click_to_clock = True
                ' Keeps only the text before the caret, turns a spaced dash into one space so it
                ' is not counted as a word, and splits on spaces: a caret after "Кот - дома спит"
                ' gives three pieces.
                Dim vremaenii_str As String = TextBox1.Text.Remove(TextBox1.SelectionStart, TextBox1.Text.Length - TextBox1.SelectionStart)
                vremaenii_str = Replace(vremaenii_str, " - ", " ")
                Dim vremaenii_massiv As String() = vremaenii_str.Split(" "c)
                Try
                    ' Words per minute is pieces × 60 over elapsed seconds: 45 words at 00:30
                    ' gives 45*60/30 = 90. With no time elapsed the divisor is 0, the quotient is
                    ' infinite, CInt throws, and the catch reports that nothing was read and
                    ' resets the clock.
                    result_skorost = CInt((vremaenii_massiv.Length * 60) / (cur_time.Minute * 60 + cur_time.Second))
                    Timer1.Stop()
                    sp.Stop()
                    ' The questions dialog is modal, so the clock below is reset only after it
                    ' closes.
                    quest_to_text.ShowDialog()
                Catch ex As Exception
                    MsgBox("Нужно прочитать хоть пару слов!", Title:="Техника чтения")
                    result_skorost = 0
                    Timer1.Stop()
                    cur_time = Nothing
                    time_box.Text = "00:00"
                    Exit Sub
                End Try
                Timer1.Stop()
                cur_time = Nothing
                time_box.Text = "00:00"

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub main_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        time_box.Text = "00:00"
        TextBox1.Select(0, 0)
        Timer1.Interval = 1000
        ' Makes sure the Texts folder under the working directory exists, then builds a two-level
        ' tree: one node per subfolder and, under it, one node per file with ".txt" removed;
        ' collection_NodeMouseClick adds ".txt" back to rebuild the path.
        If Not Directory.Exists(My.Computer.FileSystem.CurrentDirectory & "\Texts") Then Directory.CreateDirectory(My.Computer.FileSystem.CurrentDirectory & "\Texts")
        path_to_reading = My.Computer.FileSystem.CurrentDirectory & "\Texts"
        Dim all_folders As String() = Directory.GetDirectories(path_to_reading)
        For Each folder In all_folders
            collection.Nodes.Add(IO.Path.GetFileName(folder))
        Next

        For n As Integer = 0 To collection.Nodes.Count - 1
            For Each file In Directory.GetFiles(path_to_reading & "\" & collection.Nodes(n).Text)
                collection.Nodes(n).Nodes.Add(Replace(IO.Path.GetFileName(file), ".txt", ""))
            Next
        Next
        ' bases_of_data is shown modally before this window can be used.
        bases_of_data.ShowDialog()
        ' Mono leaves this window disabled after a dialog shown from its Load handler.
        Me.Enabled = True
    End Sub


    ''' <summary>
    ''' Runs once a second, since main_Load sets the interval to 1000. Seconds are padded to two
    ''' digits by hand and minutes always get a leading 0, which is enough because the timer stops
    ''' at one minute: the 7th tick shows 00:07 and the 60th shows 01:00.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        cur_time = cur_time.AddSeconds(1)
        Dim uhodyashee As String
        If cur_time.Second.ToString.Length = 2 Then
            uhodyashee = "0" & cur_time.Minute & ":" & cur_time.Second
        Else
            uhodyashee = "0" & cur_time.Minute & ":0" & cur_time.Second
        End If
        time_box.Text = uhodyashee
        ' clock_pb_Click depends on the text reading exactly "01:00" once the timer stops here.
        If cur_time.Minute = 1 Then
            Timer1.Stop()
            sp.Play()
            clock_pb.Image = My.Resources.clock_anim
        End If
    End Sub

    Private Sub collection_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles collection.NodeMouseClick
        Try
            ' A folder node has no parent, so reading Parent.Text throws and the empty catch
            ' leaves the current text in place; only file nodes load a text.
            Dim item_parent As String = e.Node.Parent.Text

            TextBox1.Clear()
            Dim file As String = e.Node.Text
            Dim polnii_isxod As String = System.IO.File.ReadAllText(path_to_reading & "\" & item_parent & "\" & file & ".txt")

            ' The file is split on backslashes: the part before the first one is the reading text
            ' and the part after it holds one question per line. Later parts are ignored, and a
            ' file with no backslash fails at index 1, leaving the text shown but the questions
            ' unchanged.
            isxod_massiv = polnii_isxod.Split("\"c)
            TextBox1.Text = isxod_massiv(0)
            ' Lines are split on the line break, and any line-feed characters still left in a
            ' question are then stripped.
            questions = isxod_massiv(1).Split(ControlChars.CrLf).ToList
            For q As Integer = 0 To questions.Count - 1
                questions(q) = questions(q).Replace(ControlChars.Lf, "")
            Next
            ' The word count uses the same dash and space rule as the speed count, so the two
            ' figures agree.
            Dim text_iz_schotcom As String = Replace(isxod_massiv(0), " - ", " ")
            Label2.Text = "Слов в тексте: " & text_iz_schotcom.Split(" "c).Length

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Collapses the text tree step by step: 10 px per tick while wider than 15, then 1 px. From
    ''' 180 the width runs 170, …, 20, 10, 9, …, 0 and so lands on the exact 0 that stops the timer.
    ''' The form and PictureBox2 shrink by the same amount, while name_pb moves half as far during
    ''' the large steps.
    ''' </summary>
    Private Sub SmLaTree_Tick(sender As System.Object, e As System.EventArgs) Handles SmLaTree.Tick
        collection.Visible = False
        If collection.Width <= 15 Then
            Me.Width -= 1
            collection.Width -= 1
            PictureBox2.Width -= 1
            name_pb.Location -= New Point(1, 0)
        Else
            Me.Width -= 10
            collection.Width -= 10
            PictureBox2.Width -= 10
            name_pb.Location -= New Point(5, 0)
        End If
        If collection.Width = 0 Then
            SmLaTree.Stop()
        End If
    End Sub

    ''' <summary>
    ''' The reverse of SmLaTree_Tick: 10 px steps take the width from 0 to 170, then 1 px steps take
    ''' it to exactly 180, where the tree is shown again and the timer stops.
    ''' </summary>
    Private Sub SmLaTree_big_Tick(sender As System.Object, e As System.EventArgs) Handles SmLaTree_big.Tick
        If collection.Width >= 165 Then
            collection.Width += 1
            PictureBox2.Width += 1
            name_pb.Location += New Point(1, 0)
            Me.Width += 1
        Else
            collection.Width += 10
            PictureBox2.Width += 10
            Me.Width += 10
            name_pb.Location += New Point(5, 0)
        End If
        If collection.Width = 180 Then
            collection.Visible = True
            SmLaTree_big.Stop()
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hover images for the panel buttons; sender is late-bound, so the Image property is resolved
    ''' at run time.
    ''' </summary>
    Private Sub pb_ok_mouse_enter(sender As Object, e As System.EventArgs) Handles pb_ok.MouseEnter
        sender.image = My.Resources.camera_test_light
    End Sub
    Private Sub pb_ok_mouse_leave(sender As Object, e As System.EventArgs) Handles pb_ok.MouseLeave
        sender.image = My.Resources.camera_test
    End Sub

    Private Sub pb_cancel_mouse_enter(sender As Object, e As System.EventArgs) Handles pb_cancel.MouseEnter
        sender.image = My.Resources.button_cancel_light
    End Sub
    Private Sub pb_cancel_mouse_leave(sender As Object, e As System.EventArgs) Handles pb_cancel.MouseLeave
        sender.image = My.Resources.button_cancel
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rejects typed text that is not one of the list items by warning and clearing the box.
    ''' Clearing makes the condition false for the remaining loop passes and for the TextChanged it
    ''' raises, and with an empty item list nothing is checked.
    ''' </summary>
    Private Sub thema_TextChanged(sender As System.Object, e As System.EventArgs) Handles thema.TextChanged
        For i As Integer = 0 To thema.Items.Count - 1
            If (Not thema.Items.Contains(thema.Text) And thema.Text <> Nothing) Then MsgBox("Не следует изменять текст, выберите из списка!", Title:="Предупреждение") : thema.Text = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Starts timing only when a student, a check and a text are all chosen; the clock counts on
    ''' from cur_time, which the text-click handler resets to 00:00.
    ''' </summary>
    Private Sub start_test_Click(sender As System.Object, e As System.EventArgs) Handles start_test.Click
        If ycheniki.Text = Nothing Then
            MsgBox("Нужно выбрать ученика", Title:="Ошибка") : Exit Sub
        End If
        If thema.Text = Nothing Then
            MsgBox("Нужно выбрать проверку", Title:="Ошибка") : Exit Sub
        Else
            If TextBox1.Text <> Nothing Then
                Timer1.Start()
            Else
                MsgBox("Нужно выбрать текст.", Title:="Не выбран текст")
            End If
        End If
    End Sub

    Private Sub clock_pb_Click(sender As System.Object, e As System.EventArgs) Handles clock_pb.Click
        ' Acts only once the minute is up, silencing the alarm and restoring the still clock
        ' image.
        If time_box.Text = "01:00" Then
            sp.Stop()
            clock_pb.Image = My.Resources.clock
            click_to_clock = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when either the student or the check changes and shows that student's result for the
    ''' chosen check in Label1.
    ''' </summary>
    Public Sub ycheniki_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ycheniki.SelectedIndexChanged, thema.SelectedIndexChanged
        Try
            ' OleDb binds ? placeholders by position, so the parameter name serves only as a
            ' label.
            Dim str_command As String = ("SELECT * FROM Ученики WHERE Spisok=?")
            Dim new_pr As New OleDb.OleDbCommand(str_command, connection_to_bd)
            new_pr.Parameters.AddWithValue("@Spisok", ycheniki.Text)
            new_pr.ExecuteNonQuery()

            Dim adapt As New OleDb.OleDbDataAdapter(new_pr)
            Dim db_tbl As New DataTable()
            adapt.Fill(db_tbl)

            ' With no row for the student, Item(0) throws and the outer catch leaves Label1 as it
            ' was.
            Dim row_ycheniki As DataRow = db_tbl.Rows.Item(0)
            Dim zapolnena As String
            Dim expert_result As String
            For col As Integer = 0 To db_tbl.Columns.Count - 1
                If db_tbl.Columns(col).ColumnName = thema.Text Then
                    Try
                        ' A cell holds speed_answers_grade followed by optional tags, as in
                        ' 92_4_5_temp/norma. A null cell fails the string assignment and an empty
                        ' one has no second part, so both end in the catch as not passed.
                        zapolnena = db_tbl.Rows(0).Item(col)
                        Dim massiv_rezults As String() = db_tbl.Rows(0).Item(col).ToString().Split("_"c)
                        expert_result = "Скорость чтения " & massiv_rezults(0) & " слов/мин., верных ответов " & massiv_rezults(1) & ", оценка " & massiv_rezults(2)
                        If zapolnena = "" Then expert_result = "Проверка не пройдена"
                    Catch ex As Exception
                        expert_result = "Проверка не пройдена"
                    End Try
                End If
            Next
            ' If no column matches the check name, expert_result was never set and the label is
            ' cleared.
            Label1.Text = expert_result
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes the database connection as the window closes.
    ''' </summary>
    Private Sub main_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        connection_to_bd.Close()
    End Sub


    ''' <summary>
    ''' Press effect: a hovered control moves 1 px down and right and the leave handler moves it
    ''' back, so both handler lists must name the same controls or the controls drift.
    ''' </summary>
    Private Sub start_MouseEnter(sender As Object, e As System.EventArgs) Handles PictureBox1.MouseEnter, start_test.MouseEnter, PictureBox6.MouseEnter, PictureBox7.MouseEnter, PictureBox8.MouseEnter, PictureBox9.MouseEnter, PictureBox10.MouseEnter, PictureBox13.MouseEnter
        sender.location = New Point(sender.location.x + 1, sender.location.y + 1)
    End Sub

    Private Sub start_MouseLeave(sender As Object, e As System.EventArgs) Handles PictureBox9.MouseLeave, PictureBox8.MouseLeave, PictureBox7.MouseLeave, PictureBox6.MouseLeave, PictureBox1.MouseLeave, start_test.MouseLeave, PictureBox10.MouseLeave, PictureBox13.MouseLeave
        sender.location = New Point(sender.location.x - 1, sender.location.y - 1)
    End Sub

    ''' <summary>
    ''' Only a stored result opens the report: the student's name and a blank line, then
    ''' find_statictic's text for the chosen check. If the query fails, the dialog still opens with
    ''' just the name.
    ''' </summary>
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        If Label1.Text <> "Проверка не пройдена" Then
            statistika_uchenik.ychenik.Text = ""
            statistika_uchenik.ychenik.Text &= ycheniki.Text & ControlChars.CrLf & ControlChars.CrLf
            Try
                Dim str_command As String = ("SELECT * FROM Ученики WHERE Spisok=?")
                Dim new_pr As New OleDb.OleDbCommand(str_command, connection_to_bd)
                new_pr.Parameters.AddWithValue("@Spisok", ycheniki.Text)
                new_pr.ExecuteNonQuery()

                Dim adapt As New OleDb.OleDbDataAdapter(new_pr)
                Dim db_tbl As New DataTable()
                adapt.Fill(db_tbl)

                Dim row_ycheniki As DataRow = db_tbl.Rows.Item(0)
                Dim zapolnena As String
                Dim massiv_statistik As String()
                For col As Integer = 0 To db_tbl.Columns.Count - 1
                    If db_tbl.Columns(col).ColumnName = thema.Text Then
                        zapolnena = db_tbl.Rows(0).Item(col)
                        massiv_statistik = db_tbl.Rows(0).Item(col).ToString().Split("_"c)
                        statistika_uchenik.ychenik.Text &= find_statictic(massiv_statistik)
                    End If
                Next
            Catch ex As Exception
            End Try
            statistika_uchenik.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Turns a split result into report lines. Elements 0 to 2 are speed, correct answers and
    ''' grade; each tag after them is found with Contains, so tags may come in any order, and their
    ''' lines follow the fixed order of these checks. For 92_4_5_oshib/odin_vid/propysk the report
    ''' gives the speed, the 1–2 errors heading, the missed-letters line, 4 answers and grade 5.
    ''' Fewer than three elements make str(1) or str(2) throw to the caller.
    ''' </summary>
    Private Function find_statictic(ByVal str As String()) As String
        Dim all_result As String
        Dim result_tags As List(Of String) = str.ToList

        all_result = Nothing

        all_result &= "Скорость чтения: " & str(0) & " слов/мин.;" & ControlChars.CrLf
        If result_tags.Contains("temp/nije") Then
            all_result &= "Темп чтения: ниже нормы;" & ControlChars.CrLf
        End If
        If result_tags.Contains("temp/norma") Then
            all_result &= "Темп чтения: норма;" & ControlChars.CrLf
        End If
        If result_tags.Contains("temp/vishe") Then
            all_result &= "Темп чтения: выше нормы;" & ControlChars.CrLf
        End If

        If result_tags.Contains("sposob/bukvi") Then
            all_result &= "Способ чтения: по буквам;" & ControlChars.CrLf
        End If
        If result_tags.Contains("sposob/slogi") Then
            all_result &= "Способ чтения: по слогам;" & ControlChars.CrLf
        End If
        If result_tags.Contains("sposob/slogiislova") Then
            all_result &= "Способ чтения: по слогам и словам;" & ControlChars.CrLf
        End If
        If result_tags.Contains("sposob/slova") Then
            all_result &= "Способ чтения: целые слова;" & ControlChars.CrLf
        End If

        If result_tags.Contains("oshib/bez") Then
            all_result &= "Ошибки: без ошибок;" & ControlChars.CrLf
        End If
        If result_tags.Contains("oshib/odin") Then
            all_result &= "Ошибки: допущено 1-2 ошибки " & ControlChars.CrLf & "следующего характера:" & ControlChars.CrLf
        End If
        If result_tags.Contains("oshib/bolee") Then
            all_result &= "Ошибки: допущено более 3 ошибок" & ControlChars.CrLf & "следующего характера:" & ControlChars.CrLf
        End If
        ' The vid/ lines are indented under whichever error heading came before them.
        If result_tags.Contains("vid/zamenabykv") Then
            all_result &= "      замена букв;" & ControlChars.CrLf
        End If
        If result_tags.Contains("vid/propysk") Then
            all_result &= "      пропуск букв, слов;" & ControlChars.CrLf
        End If
        If result_tags.Contains("vid/ydarenie") Then
            all_result &= "      в ударениях;" & ControlChars.CrLf
        End If
        If result_tags.Contains("vid/okonchan") Then
            all_result &= "      в окончаниях;" & ControlChars.CrLf
        End If
        If result_tags.Contains("vid/poterya") Then
            all_result &= "      потеря строки;" & ControlChars.CrLf
        End If
        all_result &= "Верно отвечено на вопросы: " & str(1) & ";" & ControlChars.CrLf
        all_result &= ControlChars.CrLf
        all_result &= "Итоговая оценка " & str(2) & "."
        Return all_result
    End Function

    ''' <summary>
    ''' Opens the new-check panel just below thema. The controls are added to the form and then
    ''' reparented to pb_back, so the locations set afterwards are inside pb_back: pb_ok sits at x =
    ''' 230 - 25 = 205, below the text field, and pb_cancel 15 px to its right.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        pb_back.Location = thema.Location + New Point(0, thema.Height + 2)
        Me.Controls.Add(pb_back)
        Me.Controls.Add(text_field)
        Me.Controls.Add(pb_ok)
        Me.Controls.Add(pb_cancel)
        pb_ok.Parent = pb_back
        pb_cancel.Parent = pb_back
        text_field.Parent = pb_back
        pb_ok.Location = New Point(text_field.Width - 25, text_field.Height + 10 + 2)
        pb_cancel.Location = pb_ok.Location + New Point(15, 0)

        text_field.Location = New Point(10, 10)
        text_field.Text = "Новое тестирование"
        pb_back.BringToFront()
        pb_ok.BringToFront()
        pb_cancel.BringToFront()
        text_field.BringToFront()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected check's column from Ученики, with "]" stripped as
    ''' in pb_ok_Click; any database error gives one message and nothing is reloaded.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        Dim result As MsgBoxResult = MsgBox("Удалить столбец из базы даных?", MsgBoxStyle.YesNo, "Удаление")
        If result = MsgBoxResult.No Then
            Exit Sub
        Else
            If result = MsgBoxResult.Yes Then
                Try
                    Dim new_pr As New OleDb.OleDbCommand("ALTER TABLE [Ученики] DROP COLUMN [" & Replace(thema.Text, "]", "") & "]", connection_to_bd)
                    new_pr.ExecuteNonQuery()
                    bases_of_data.load_data()
                Catch ex As Exception
                    MsgBox("Не удалось удалить проверку.", Title:="Ошибка")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the text tree: it collapses while it has width and expands once it is at 0, and this
    ''' button's image is swapped to match. The 1 ms interval runs the animation as fast as the
    ''' timer allows, and both directions need a loaded text.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox7.Click
        If TextBox1.Text <> Nothing Then
            If collection.Width > 0 Then
                PictureBox7.Image = My.Resources.nowiitekst
                SmLaTree.Interval = 1
                SmLaTree.Start()

            Else
                PictureBox7.Image = My.Resources.podtverd
                SmLaTree_big.Interval = 1
                SmLaTree_big.Start()
            End If
        Else
            MsgBox("Нужно выбрать текст.", Title:="Не выбран текст")
        End If
    End Sub

    Private Sub PictureBox8_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox8.Click
        ' Reopens the same dialog shown at startup.
        bases_of_data.ShowDialog()
    End Sub

    Private Sub PictureBox9_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox9.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub PictureBox10_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox10.Click
        ' Prepares a landscape print preview of doc_for_print with the page selector capped at 1;
        ' an exception while the print form opens is reported as nothing to print.
        printForm.PrintPreviewControl1.Document = doc_for_print
        printForm.numberlist.Maximum = 1
        doc_for_print.DefaultPageSettings.Landscape = True

        zero_totals()
        Try
            printForm.ShowDialog()
        Catch ex As Exception
            MsgBox("Нечего выводить на печать", Title:="Ошибка")
        End Try
    End Sub

    Private Sub name_pb_Click(sender As System.Object, e As System.EventArgs) Handles name_pb.Click
        ' The address goes to the desktop's opener: Mono's shell-execute of a URL fails even where
        ' xdg-open is installed.
        System.Diagnostics.Process.Start("xdg-open", "http://reading-program.example/")
    End Sub
    ''' <summary>
    ''' Sound played each time the pointer enters name_pb.
    ''' </summary>
    Dim prim As New System.Media.SoundPlayer With {.Stream = My.Resources.receive}
    Private Sub name_pb_MouseEnter(sender As Object, e As System.EventArgs) Handles name_pb.MouseEnter
        prim.Play()
        sender.location = New Point(sender.location.x + 1, sender.location.y + 1)
    End Sub
    Private Sub name_pb_MouseLeave(sender As Object, e As System.EventArgs) Handles name_pb.MouseLeave
        sender.location = New Point(sender.location.x - 1, sender.location.y - 1)
    End Sub

    Private Sub PictureBox11_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox11.Click
        ' Closing after confirmation raises FormClosing, which closes the database connection.
        Dim result As MsgBoxResult = MsgBox("Вы действительно хотите закрыть программу?", MsgBoxStyle.YesNo, "Выход")
        If result = MsgBoxResult.No Then
            Exit Sub
        Else
            If result = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub
    Private Sub PictureBox11_MouseEnter(sender As Object, e As System.EventArgs) Handles PictureBox11.MouseEnter
        sender.Image = My.Resources.window_close3
    End Sub
    Private Sub PictureBox11_MouseLeave(sender As Object, e As System.EventArgs) Handles PictureBox11.MouseLeave
        sender.Image = My.Resources.window_close
    End Sub
    Private Sub PictureBox11_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseDown

        ' The pressed state sets BackgroundImage while hover sets Image, so the two are drawn
        ' together on the close button.
        sender.BackgroundImage = My.Resources.window_close4
    End Sub

    Private Sub PictureBox11_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseUp
        sender.BackgroundImage = My.Resources.window_close
    End Sub
    Private Sub Pb_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown, PictureBox4.MouseDown, PictureBox3.MouseDown, PictureBox2.MouseDown
        sender.Capture = False
        ' Lets the borderless window be dragged by these picture boxes: mouse capture is released
        ' and the form is sent WM_NCLBUTTONDOWN (&HA1) with HTCAPTION (2), so it handles the press
        ' as one on a title bar.
        Me.WndProc(Message.Create(Me.Handle, &HA1, New IntPtr(2), System.IntPtr.Zero))
    End Sub

    Private Sub PictureBox12_MouseEnter(sender As Object, e As System.EventArgs) Handles PictureBox12.MouseEnter
        sender.image = My.Resources.box_minimize_3
    End Sub

    Private Sub PictureBox12_MouseLeave(sender As Object, e As System.EventArgs) Handles PictureBox12.MouseLeave
        sender.image = My.Resources.box_minimize_2
    End Sub

    Private Sub PictureBox12_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox12.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox13_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox13.Click
        ' Limits the font dialog's options before showing it; only OK applies the font, and any
        ' exception from the dialog leaves the font unchanged.
        FontDialog1.AllowVectorFonts = False
        FontDialog1.ShowEffects = False
        FontDialog1.AllowSimulations = False
        FontDialog1.ScriptsOnly = False
        Try
            If FontDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Font = FontDialog1.Font
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the text tree with the same scan as main_Load, clearing the nodes first so that
    ''' folders and files added or removed since startup appear without duplicates.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If Not Directory.Exists(My.Computer.FileSystem.CurrentDirectory & "\Texts") Then Directory.CreateDirectory(My.Computer.FileSystem.CurrentDirectory & "\Texts")
        path_to_reading = My.Computer.FileSystem.CurrentDirectory & "\Texts"
        collection.Nodes.Clear()
        Dim all_folders As String() = Directory.GetDirectories(path_to_reading)
        For Each folder In all_folders
            collection.Nodes.Add(IO.Path.GetFileName(folder))
        Next

        For n As Integer = 0 To collection.Nodes.Count - 1
            For Each file In Directory.GetFiles(path_to_reading & "\" & collection.Nodes(n).Text)
                collection.Nodes(n).Nodes.Add(Replace(IO.Path.GetFileName(file), ".txt", ""))
            Next
        Next
    End Sub


    Private Sub PictureBox14_MouseEnter(sender As Object, e As System.EventArgs) Handles PictureBox14.MouseEnter
        sender.image = My.Resources.box_max_1
    End Sub
    Private Sub PictureBox14_MouseLeave(sender As Object, e As System.EventArgs) Handles PictureBox14.MouseLeave
        sender.image = My.Resources.box_max_2
    End Sub
    Private Sub PictureBox14_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox14.Click
        ' Switches between maximized and normal size.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
End Class
