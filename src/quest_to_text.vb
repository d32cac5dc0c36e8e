''' <summary>
''' Runs a question-by-question check after a reading test, showing each item of main.questions in
''' turn while two answer buttons tally right and wrong answers. When count runs past the last
''' question, the exception from load_quest ends the check: result_vernie_otveti becomes right over
''' total and block_ozenki opens for grading. pb_ok_Click takes the grade from text_field and, if
''' confirmed, stores speed, answers and grade in the students table. The close button abandons the
''' check without saving.
''' </summary>
Public Class quest_to_text
    ''' <summary>
    ''' count indexes the next question; right_quest and vrong_quest are the tallies shown in yes_l
    ''' and no_l.
    ''' </summary>
    Dim count, right_quest, vrong_quest As Integer

    Private WithEvents text_field As New Windows.Forms.TextBox With {.Width = 100, .TextAlign = HorizontalAlignment.Center}
    Private label_field As New Windows.Forms.Label With {.Width = 100, .TextAlign = ContentAlignment.TopCenter, .Text = "Введите оценку", .ForeColor = Color.White, .BackColor = Color.Transparent}
    Private WithEvents pb_ok As New Windows.Forms.PictureBox With {.BackColor = Color.Transparent, .Width = 12, .Height = 12, .Image = My.Resources.camera_test, .SizeMode = PictureBoxSizeMode.Zoom}
    Private pb_back As New Windows.Forms.PictureBox With {.BackColor = Color.White, .Width = 120, .Height = 80, .Image = My.Resources.main_other_lit, .SizeMode = PictureBoxSizeMode.StretchImage}
    Private Sub pb_ok_Click(sender As Object, e As EventArgs) Handles pb_ok.Click
        ' An empty grade stops the handler before anything is saved or reset.
        If (text_field.Text = vbNullString) Then
            MsgBox("Не проставлена оценка!", MsgBoxStyle.OkOnly, "Ошибка")
            Exit Sub
        End If

        result_ozenka = text_field.Text

        Dim msg_rez As MsgBoxResult = MsgBox("Сохранить результаты?", MsgBoxStyle.YesNo, "Сохранение")
        ' Declining clears the speed and answer results instead of writing them.
        If (msg_rez = MsgBoxResult.No) Then

            result_skorost = 0
            result_vernie_otveti = Nothing
        ElseIf (msg_rez = MsgBoxResult.Yes) Then
            Try
                ' The column is the topic from main.thema, passed through quote_column because a
                ' column name cannot be a parameter.
                Dim sql_str As String = "UPDATE [Ученики] SET " & quote_column(main.thema.Text) & "=? WHERE Spisok =?"

                SqlCom = New System.Data.OleDb.OleDbCommand(sql_str, Reading.connection_to_bd)
                ' OleDb binds parameters by position, so this fills the first ? and the student
                ' name the second; speed 120, answers 4/5 and grade 5 are stored as "120_4/5_5".
                SqlCom.Parameters.AddWithValue("@result", result_skorost & "_" & result_vernie_otveti & "_" & result_ozenka)
                SqlCom.Parameters.AddWithValue("@spisok", main.ycheniki.Text)
                SqlCom.ExecuteNonQuery()
                ' Re-running main's selection handler reloads the shown student so the new result
                ' appears.
                main.ycheniki_SelectedIndexChanged(Nothing, Nothing)

            Catch ex As Exception
                MsgBox("Не удалось сохранить результаты!", MsgBoxStyle.OkOnly, "Ошибка")
                ' After a failed save the form stays open.
                Exit Sub
            End Try
        End If

        Try
            Me.Controls.Remove(Me.text_field)
            Me.Controls.Remove(Me.pb_ok)
            Me.Controls.Remove(Me.pb_back)
        Catch ex As Exception

        End Try

        Me.Close()
    End Sub
    Dim SqlCom As System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Strips one outer pair of brackets, doubles any inner closing bracket and wraps in brackets,
    ''' so "[Тема]" and "Тема" both give "[Тема]" and "a]b" gives "[a]]b]".
    ''' </summary>
    Private Function quote_column(ByVal name As String) As String
        Dim plain As String = name
        If (plain.Length >= 2 AndAlso plain.StartsWith("[") AndAlso plain.EndsWith("]")) Then
            plain = plain.Substring(1, plain.Length - 2)
        End If
        Return "[" & plain.Replace("]", "]]") & "]"
    End Function

    Private Sub ozenka()
        block_ozenki.ShowDialog()
        ' The grading window closes this one too, but Mono does not end a modal window that is
        ' closed while another is shown over it, so it is closed here once grading is over.
        Me.Close()
    End Sub

    Private Sub pb_ok_mouse_enter(sender As Object, e As EventArgs) Handles pb_ok.MouseEnter
        sender.image = My.Resources.camera_test_light
    End Sub
    Private Sub pb_ok_mouse_leave(sender As Object, e As EventArgs) Handles pb_ok.MouseLeave
        sender.image = My.Resources.camera_test
    End Sub

    ''' <summary>
    ''' load_quest runs outside a Try here, so main.questions must hold at least one item when the
    ''' form opens.
    ''' </summary>
    Private Sub quest_to_text_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        count = 0
        right_quest = 0
        vrong_quest = 0
        yes_l.Text = 0
        no_l.Text = 0

        load_quest()
    End Sub


    Private Sub load_quest()

        ' Item throws once count passes the last index, which the answer handlers catch to end the
        ' check.
        Label1.Text = main.questions.Item(count)
        Label2.Text = "Скорость чтения " & result_skorost & " слов/мин."
    End Sub

    ''' <summary>
    ''' The tally grows before load_quest, so the last answer is counted before results are built; 4
    ''' right clicks out of 5 questions give "4/5".
    ''' </summary>
    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        count += 1
        right_quest += 1
        yes_l.Text = right_quest
        Try

            load_quest()
        Catch ex As Exception
            result_vernie_otveti = right_quest & "/" & main.questions.Count
            ozenka()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the right-answer button, but only vrong_quest grows.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        count += 1
        vrong_quest += 1
        no_l.Text = vrong_quest
        Try

            load_quest()
        Catch ex As Exception
            result_vernie_otveti = right_quest & "/" & main.questions.Count
            ozenka()
        End Try

    End Sub

    Private Sub start_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox10.MouseEnter, PictureBox7.MouseEnter
        ' MouseLeave moves the button back by the same pixel, so the pair leaves it where it
        ' started.
        sender.location = New Point(sender.location.x + 1, sender.location.y + 1)
    End Sub

    Private Sub start_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox10.MouseLeave, PictureBox7.MouseLeave
        sender.location = New Point(sender.location.x - 1, sender.location.y - 1)

    End Sub

    Private Sub PictureBox8_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox8.MouseEnter
        PictureBox8.Image = My.Resources.window_close3

    End Sub

    Private Sub PictureBox8_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox8.MouseLeave
        PictureBox8.Image = My.Resources.window_close
    End Sub

    Private Sub PictureBox8_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox8.MouseDown
        PictureBox8.BackgroundImage = My.Resources.window_close4
    End Sub

    Private Sub PictureBox8_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox8.MouseUp
        PictureBox8.BackgroundImage = My.Resources.window_close
    End Sub


    ''' <summary>
    ''' Yes closes the form without writing any result.
    ''' </summary>
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Dim msgboxx As MsgBoxResult = MsgBox("Прервать проверку?", MsgBoxStyle.YesNo, "Отмена")
        If (msgboxx = MsgBoxResult.No) Then
            Exit Sub
        End If

        If (msgboxx = MsgBoxResult.Yes) Then
            Me.Close()
        End If
    End Sub
End Class
