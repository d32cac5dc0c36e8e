''' <summary>
''' The texts, the timed reading, the questions, the grading and the pupil's report, through the
''' forms' own handlers.
''' </summary>
Public Class ReadingTests
    Implements IDisposable

    Private Const list As String = "Список чтения"
    ''' <summary>
    ''' Each test instance gets a folder of its own, named with a new GUID, to hold the texts.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "reading-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "Texts", "Класс 1"))
        ' The part before the backslash is the text, and each following line is a question, as the
        ' first test checks.
        File.WriteAllText(Path.Combine(folder, "Texts", "Класс 1", "Лиса.txt"), "Лиса шла - по лесу и пела\Кто шёл?" & vbCrLf & "Что пела лиса?")
        ' main is expected to find Texts under the current directory, so the directory is moved
        ' into the folder before the window is made.
        Directory.SetCurrentDirectory(folder)
        ' Антонов is untested. Борисов's cell holds its tags in a different order from the report,
        ' which the last test reads back.
        make_list(list, {"Осень"}, {"Антонов", Nothing}, {"Борисов", "90_1/2_4_vid/propysk_temp/nije_xyz_sposob/slogi_oshib/odin"})
        ' A new main window reads the texts on loading, and the list is opened over it.
        Run(Sub()
                ' Both windows are cleared so that this test gets a fresh main window and a fresh
                ' grading window.
                Forms.main = Nothing
                Forms.block_ozenki = Nothing
            End Sub)
        Run(Sub() Forms.main.Show(), Sub(f)
                                         choose_list(list)
                                         Click(Forms.bases_of_data.PictureBox10)
                                     End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        remove_lists(list)
        ' The current directory is moved out of the folder before the folder is deleted.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(folder, True)
    End Sub

    Private Sub open_text()
        ' Sends a left click to the first text of the first class, which opens that text.
        Raise(Forms.main.collection, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Forms.main.collection.Nodes(0).Nodes(0), MouseButtons.Left, 1, 0, 0))
    End Sub

    ''' <summary>
    ''' Starts the check, lets the clock run and clicks after the given text.
    ''' </summary>
    Private Sub read(seconds As Integer, words_read As String)
        Click(Forms.main.start_test)
        For i = 1 To seconds
            Raise(Forms.main.Timer1, "OnTick")
        Next
        ' Each OnTick counts as one second of reading. The caret is placed right after words_read,
        ' and the mouse click then marks where the pupil stopped.
        Forms.main.TextBox1.SelectionStart = words_read.Length
        Raise(Forms.main.TextBox1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Private Function cell(pupil As String) As String
        ' Single throws unless exactly one row has this pupil's name.
        Return query(list, "SELECT Осень FROM Ученики WHERE Spisok = '" & pupil & "'").Single()
    End Function

    <Fact>
    Sub The_texts_are_listed_and_a_chosen_one_is_shown_with_its_questions_and_word_count()
        Run(Sub()
                Assert.Equal("Класс 1", Forms.main.collection.Nodes(0).Text)
                Assert.Equal({"Лиса"}, Forms.main.collection.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                open_text()
                Assert.Equal("Лиса шла - по лесу и пела", Forms.main.TextBox1.Text)
                Assert.Equal({"Кто шёл?", "Что пела лиса?"}, Forms.main.questions)
                Assert.Equal("Слов в тексте: 6", Forms.main.Label2.Text)
            End Sub)
    End Sub

    <Fact>
    Sub The_check_needs_a_pupil_a_test_and_a_text_and_the_clock_stops_at_one_minute()
        Run(Sub()
                ' Each missing choice gets its own message, answered by the three Reply handlers
                ' in order: pupil, then test, then text.
                Forms.main.ycheniki.SelectedIndex = -1
                Click(Forms.main.start_test)
                Forms.main.ycheniki.SelectedIndex = 0
                Forms.main.thema.SelectedIndex = -1
                Click(Forms.main.start_test)
                Forms.main.thema.SelectedIndex = 0
                Click(Forms.main.start_test)
                open_text()
                Click(Forms.main.start_test)
                Assert.True(Forms.main.Timer1.Enabled)
                ' One tick adds one second. At the 60th tick the clock reads 01:00 and stops
                ' itself.
                Raise(Forms.main.Timer1, "OnTick")
                Assert.Equal("00:01", Forms.main.time_box.Text)
                For i = 2 To 60
                    Raise(Forms.main.Timer1, "OnTick")
                Next
                Assert.Equal("01:00", Forms.main.time_box.Text)
                Assert.False(Forms.main.Timer1.Enabled)
                Click(Forms.main.clock_pb)
            End Sub,
            Reply("Нужно выбрать ученика"), Reply("Нужно выбрать проверку"), Reply("Нужно выбрать текст."))
    End Sub

    <Fact>
    Sub A_click_in_the_text_gives_the_speed_then_the_questions_and_the_grade_are_saved()
        Run(Sub()
                open_text()
                Forms.main.ycheniki.SelectedIndex = 0
                ' Four words in 30 seconds (Лиса, шла, по, лесу, with the dash not counted) give 4
                ' × 60 / 30 = 8 words a minute. The click also resets the clock.
                read(30, "Лиса шла - по лесу")
                Assert.Equal("00:00", Forms.main.time_box.Text)
                ' The label shows what was saved for Антонов: 1 of 2 answers right and grade 5.
                Assert.Equal("Скорость чтения 8 слов/мин., верных ответов 1/2, оценка 5", Forms.main.Label1.Text)
                ' A save that fails says so and keeps the grading window.
                connection_to_bd.Close()
                read(60, "Лиса шла")
            End Sub,
            Sub(f)
                Assert.Same(Forms.quest_to_text, f)
                Assert.Equal("Кто шёл?", Forms.quest_to_text.Label1.Text)
                Assert.Equal("Скорость чтения 8 слов/мин.", Forms.quest_to_text.Label2.Text)
                ' PictureBox10 counts a right answer, shown in yes_l, and moves to the next
                ' question. PictureBox7 then ends the questions, giving 1/2.
                Click(Forms.quest_to_text.PictureBox10)
                Assert.Equal("Что пела лиса?", Forms.quest_to_text.Label1.Text)
                Assert.Equal("1", Forms.quest_to_text.yes_l.Text)
                Click(Forms.quest_to_text.PictureBox7)
            End Sub,
            Sub(f)
                Assert.Same(Forms.block_ozenki, f)
                ' One choice is made in each group and the grade is typed in. PictureBox10
                ' confirms, and the Yes reply saves the result.
                Forms.block_ozenki.temp_vishe.Checked = True
                Forms.block_ozenki.oshib_odin.Checked = True
                Forms.block_ozenki.vid_poterya.Checked = True
                Forms.block_ozenki.ozen.Text = "5"
                Click(Forms.block_ozenki.PictureBox10)
            End Sub,
            Reply("Сохранить результаты?", DialogResult.Yes),
            Sub(f)
                ' In the second round, with the connection closed, both answers are counted right.
                Click(Forms.quest_to_text.PictureBox10)
                Click(Forms.quest_to_text.PictureBox10)
            End Sub,
            Sub(f)
                Forms.block_ozenki.ozen.Text = "4"
                Click(Forms.block_ozenki.PictureBox10)
            End Sub,
            Reply("Сохранить результаты?", DialogResult.Yes),
            Reply("Не удалось сохранить результаты!"),
            Sub(f)
                ' The failed save leaves the grading window open, and PictureBox11 then abandons
                ' the check.
                Assert.Same(Forms.block_ozenki, f)
                Click(Forms.block_ozenki.PictureBox11)
            End Sub,
            Reply("Прервать проверку?", DialogResult.Yes))
        ' Only the first round is stored. The cell includes sposob/slova even though this test
        ' chose no way of reading.
        Assert.Equal("8_1/2_5_sposob/slova_temp/vishe_oshib/odin_vid/poterya", cell("Антонов"))
    End Sub

    <Fact>
    Sub A_click_with_no_time_read_asks_for_some_words_and_resets_the_clock()
        Run(Sub()
                open_text()
                ' No ticks means no time was read. The message appears, the clock goes back to
                ' 00:00, and no speed is kept.
                read(0, "Лиса шла")
                Assert.Equal("00:00", Forms.main.time_box.Text)
                Assert.Equal(0, result_skorost)
            End Sub,
            Reply("Нужно прочитать хоть пару слов!"))
    End Sub

    <Fact>
    Sub Cancelling_the_questions_or_the_grading_asks_first_and_saves_nothing()
        Run(Sub()
                open_text()
                Forms.main.ycheniki.SelectedIndex = 0
                ' The first reading is abandoned at the questions and the second at the grading,
                ' so neither leaves a result behind.
                read(60, "Лиса шла")
                read(60, "Лиса шла")
                Assert.Null(result_vernie_otveti)
                Assert.Equal(0, result_skorost)
            End Sub,
            Sub(f)
                Click(Forms.quest_to_text.PictureBox8)
                Assert.True(Forms.quest_to_text.Visible)
                ' The first abandon is refused, so the questions stay visible. The second is
                ' confirmed.
                Click(Forms.quest_to_text.PictureBox8)
            End Sub,
            Reply("Прервать проверку?", DialogResult.No),
            Reply("Прервать проверку?", DialogResult.Yes),
            Sub(f)
                Click(Forms.quest_to_text.PictureBox10)
                Click(Forms.quest_to_text.PictureBox10)
            End Sub,
            Sub(f)
                Forms.block_ozenki.ozen.Text = ""
                ' An empty grade is refused with a message. PictureBox11 then abandons the check
                ' after confirmation.
                Click(Forms.block_ozenki.PictureBox10)
                Click(Forms.block_ozenki.PictureBox11)
            End Sub,
            Reply("Не проставлена оценка!"),
            Reply("Прервать проверку?", DialogResult.Yes))
        ' Nothing was saved, so Антонов's cell is still empty.
        Assert.Null(cell("Антонов"))
    End Sub

    <Fact>
    Sub Each_grading_group_keeps_one_token_and_error_kinds_need_errors()
        Run(Sub()
                Dim b As block_ozenki = Forms.block_ozenki
                ' Choosing in a group drops that group's earlier choice: temp_norma becomes
                ' unchecked, and of the two ways only slogi stays.
                b.temp_nije.Checked = True
                b.sposob_slogiislova.Checked = True
                b.sposob_slogi.Checked = True
                b.oshib_bolee.Checked = True
                b.vid_zamenabykv.Checked = True
                Assert.False(b.temp_norma.Checked)
                ' The Replace removes _oshib/bez from the literal, so itog must equal
                ' _temp/nije_sposob/slogi_oshib/bolee_vid/zamenabykv.
                Assert.Equal("_oshib/bez_temp/nije_sposob/slogi_oshib/bolee_vid/zamenabykv".Replace("_oshib/bez", ""), member(Of String)(b, "itog"))
                ' Choosing no errors disables the error kinds and drops the vid token from itog.
                b.oshib_bez.Checked = True
                Assert.False(b.vid_zamenabykv.Enabled)
                Assert.Equal("_temp/nije_sposob/slogi_oshib/bez", member(Of String)(b, "itog"))
            End Sub)
    End Sub

    <Fact>
    Sub The_pupil_report_lists_the_saved_tags_in_order_and_untested_pupils_have_none()
        Dim report As String = Nothing
        Run(Sub()
                Forms.main.ycheniki.SelectedIndex = 0
                ' Антонов is untested, so clicking the label for him opens no report. Only
                ' Борисов's click reaches the dialog handler.
                Click(Forms.main.Label1)
                Forms.main.ycheniki.SelectedIndex = 1
                Click(Forms.main.Label1)
            End Sub,
            Sub(f)
                report = Forms.statistika_uchenik.ychenik.Text
                Click(Forms.statistika_uchenik.close_button)
            End Sub)
        ' The report follows a fixed order (speed, tempo, way of reading, errors and their kind,
        ' answers, grade), even though the cell stores the vid tag first.
        Assert.Equal(String.Join(vbCrLf, "Борисов", "", "Скорость чтения: 90 слов/мин.;", "Темп чтения: ниже нормы;", "Способ чтения: по слогам;",
                                 "Ошибки: допущено 1-2 ошибки ", "следующего характера:", "      пропуск букв, слов;", "Верно отвечено на вопросы: 1/2;", "", "Итоговая оценка 4."),
                     report)
    End Sub
End Class
