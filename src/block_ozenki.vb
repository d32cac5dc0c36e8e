Imports System.Data.OleDb
Public Class block_ozenki
    ''' <summary>
    ''' Holds the checklist picks as a chain of tokens, each added when its box is checked and cut
    ''' out with Replace when it is unchecked, so the order follows the clicks: checking temp_norma
    ''' and then sposob_slova gives "_temp/norma_sposob/slova". PictureBox10_Click adds this chain
    ''' after the grade.
    ''' </summary>
    Dim itog As String = ""
    Dim SqlCom As OleDbCommand
    ''' <summary>
    ''' The three temp boxes act as one choice. Unchecking the other two runs their handlers first,
    ''' which removes their tokens before this one is added. So with temp_norma checked, itog goes
    ''' from "_temp/norma" to "" and then to "_temp/nije". A box that is already unchecked raises no
    ''' event, so nothing is removed twice.
    ''' </summary>
    Private Sub temp_nije_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temp_nije.CheckedChanged
        If temp_nije.Checked = True Then
            temp_norma.Checked = False
            temp_vishe.Checked = False
            itog = itog & "_temp/nije"
        Else
            itog = itog.Replace("_temp/nije", "")
        End If


    End Sub

    Private Sub temp_norma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temp_norma.CheckedChanged
        If temp_norma.Checked = True Then
            temp_nije.Checked = False
            temp_vishe.Checked = False
            itog = itog & "_temp/norma"
        Else
            itog = itog.Replace("_temp/norma", "")

        End If

    End Sub

    Private Sub temp_vishe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temp_vishe.CheckedChanged
        If temp_vishe.Checked = True Then
            temp_nije.Checked = False
            temp_norma.Checked = False
            itog = itog & "_temp/vishe"
        Else
            itog = itog.Replace("_temp/vishe", "")

        End If

    End Sub

    ''' <summary>
    ''' The four sposob boxes follow the same one-choice pattern as the temp boxes. Each handler
    ''' clears the other three before it adds its own token.
    ''' </summary>
    Private Sub sposob_bukvi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sposob_bukvi.CheckedChanged
        If sposob_bukvi.Checked = True Then
            sposob_slogi.Checked = False
            sposob_slogiislova.Checked = False
            sposob_slova.Checked = False
            itog = itog & "_sposob/bukvi"
        Else
            itog = itog.Replace("_sposob/bukvi", "")

        End If


    End Sub

    Private Sub sposob_slogi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sposob_slogi.CheckedChanged
        If sposob_slogi.Checked = True Then
            sposob_bukvi.Checked = False
            sposob_slogiislova.Checked = False
            sposob_slova.Checked = False
            itog = itog & "_sposob/slogi"
        Else
            itog = itog.Replace("_sposob/slogi", "")

        End If


    End Sub

    Private Sub sposob_slogiislova_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sposob_slogiislova.CheckedChanged
        If sposob_slogiislova.Checked = True Then
            sposob_bukvi.Checked = False
            sposob_slogi.Checked = False
            sposob_slova.Checked = False
            itog = itog & "_sposob/slogiislova"
        Else

            itog = itog.Replace("_sposob/slogiislova", "")
        End If



    End Sub

    Private Sub sposob_slova_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sposob_slova.CheckedChanged
        If sposob_slova.Checked = True Then
            sposob_bukvi.Checked = False
            sposob_slogi.Checked = False
            sposob_slogiislova.Checked = False
            itog = itog & "_sposob/slova"
        Else

            itog = itog.Replace("_sposob/slova", "")
        End If


    End Sub

    ''' <summary>
    ''' Unchecking the five vid boxes runs their handlers, which strips their tokens from itog
    ''' before the boxes are disabled. A "no errors" result therefore carries no error kinds.
    ''' Unchecking oshib_bez later does not enable them again; only oshib_odin or oshib_bolee does
    ''' that.
    ''' </summary>
    Private Sub oshib_bez_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oshib_bez.CheckedChanged
        If oshib_bez.Checked = True Then
            oshib_odin.Checked = False
            oshib_bolee.Checked = False
            itog = itog & "_oshib/bez"
            vid_zamenabykv.Checked = False
            vid_ydarenie.Checked = False
            vid_propysk.Checked = False
            vid_poterya.Checked = False
            vid_okonchan.Checked = False
            vid_zamenabykv.Enabled = False
            vid_ydarenie.Enabled = False
            vid_propysk.Enabled = False
            vid_poterya.Enabled = False
            vid_okonchan.Enabled = False
        Else

            itog = itog.Replace("_oshib/bez", "")
        End If


    End Sub

    ''' <summary>
    ''' Enables the vid boxes but leaves them unchecked; the user picks the error kinds afterwards.
    ''' </summary>
    Private Sub oshib_odin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oshib_odin.CheckedChanged
        If oshib_odin.Checked = True Then
            oshib_bez.Checked = False
            oshib_bolee.Checked = False
            itog = itog & "_oshib/odin"
            vid_zamenabykv.Enabled = True
            vid_ydarenie.Enabled = True
            vid_propysk.Enabled = True
            vid_poterya.Enabled = True
            vid_okonchan.Enabled = True
        Else

            itog = itog.Replace("_oshib/odin", "")
        End If


    End Sub

    Private Sub oshib_bolee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oshib_bolee.CheckedChanged
        If oshib_bolee.Checked = True Then
            oshib_bez.Checked = False
            oshib_odin.Checked = False
            itog = itog & "_oshib/bolee"
            vid_zamenabykv.Enabled = True
            vid_ydarenie.Enabled = True
            vid_propysk.Enabled = True
            vid_poterya.Enabled = True
            vid_okonchan.Enabled = True
        Else

            itog = itog.Replace("_oshib/bolee", "")
        End If


    End Sub

    ''' <summary>
    ''' The vid boxes are independent of each other, so any mix of their tokens can sit in itog at
    ''' once. They are only cleared as a group by oshib_bez.
    ''' </summary>
    Private Sub vid_zamenabykv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vid_zamenabykv.CheckedChanged
        If vid_zamenabykv.Checked = True Then
            itog = itog & "_vid/zamenabykv"
        Else

            itog = itog.Replace("_vid/zamenabykv", "")
        End If

    End Sub

    Private Sub vid_okonchan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vid_okonchan.CheckedChanged
        If vid_okonchan.Checked = True Then
            itog = itog & "_vid/okonchan"
        Else

            itog = itog.Replace("_vid/okonchan", "")
        End If


    End Sub

    Private Sub vid_propysk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vid_propysk.CheckedChanged
        If vid_propysk.Checked = True Then
            itog = itog & "_vid/propysk"
        Else

            itog = itog.Replace("_vid/propysk", "")
        End If


    End Sub

    Private Sub vid_poterya_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vid_poterya.CheckedChanged
        If vid_poterya.Checked = True Then
            itog = itog & "_vid/poterya"
        Else

            itog = itog.Replace("_vid/poterya", "")
        End If


    End Sub

    Private Sub vid_ydarenie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vid_ydarenie.CheckedChanged
        If vid_ydarenie.Checked = True Then
            itog = itog & "_vid/ydarenie"
        Else

            itog = itog.Replace("_vid/ydarenie", "")
        End If


    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        ' In VB, comparing a string with Nothing by "=" treats Nothing as "", so an empty grade
        ' box also stops the save here.
        If ozen.Text = Nothing Then
            MsgBox("Не проставлена оценка!", , "Ошибка")
        Else
            ' The grade comes first and then the checklist chain, e.g. "5" and "_temp/norma" give
            ' "5_temp/norma".
            result_ozenka = ozen.Text & itog

            Dim msgboxresult As MsgBoxResult = MsgBox("Сохранить результаты?", MsgBoxStyle.YesNo, "Сохранение")

            ' Answering No discards the results but still falls through to close both windows
            ' below. Only the Yes path's failure branch leaves early.
            If msgboxresult = MsgBoxResult.No Then
                result_skorost = 0
                result_vernie_otveti = Nothing

                result_ozenka = Nothing

            ElseIf msgboxresult = MsgBoxResult.Yes Then

                Try
                    ' The column name comes from the topic text and cannot be passed as a
                    ' parameter, so square brackets are removed to keep it inside the [...]
                    ' quoting. OleDb parameters are positional, so the two AddWithValue calls must
                    ' stay in the same order as the two "?" marks.
                    Dim SqlString As String = "UPDATE [Ученики] SET [" & main.thema.Text.Replace("[", "").Replace("]", "") & "]=? WHERE Spisok =?"
                    SqlCom = New OleDbCommand(SqlString, connection_to_bd)
                    ' The stored cell joins speed, correct answers and grade with "_", e.g. 120,
                    ' "8" and "5_temp/norma" give "120_8_5_temp/norma". Tokens in itog also use
                    ' "_", so the grade part can contain more underscores.
                    SqlCom.Parameters.AddWithValue("?", result_skorost & "_" & result_vernie_otveti & "_" & result_ozenka)
                    SqlCom.Parameters.AddWithValue("?", main.ycheniki.Text)
                    SqlCom.ExecuteNonQuery()
                    ' Runs the main form's student selection handler with no sender or args, so
                    ' that form reloads the saved row.
                    main.ycheniki_SelectedIndexChanged(Nothing, Nothing)
                Catch ex As Exception
                    ' Both windows stay open, so the results are not lost without notice.
                    MsgBox("Не удалось сохранить результаты!", , "Ошибка")
                    Exit Sub
                End Try

            End If

            quest_to_text.Close()
            Me.Close()

        End If


    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Moves the button one pixel down and right on hover to look pressed. MouseLeave moves it back
    ''' by the same amount, so the two must stay paired or the button drifts. The access on the
    ''' Object sender is late-bound.
    ''' </summary>
    Private Sub start_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseEnter
        sender.location = New Point(sender.location.x + 1, sender.location.y + 1)

    End Sub

    Private Sub start_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.MouseLeave
        sender.location = New Point(sender.location.x - 1, sender.location.y - 1)

    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        ' Answering No leaves both windows open and keeps the check in progress.
        Dim exit_block_ozenki As MsgBoxResult = MsgBox("Прервать проверку?", MsgBoxStyle.YesNo, "Отмена")
        If exit_block_ozenki = MsgBoxResult.No Then

        ElseIf exit_block_ozenki = MsgBoxResult.Yes Then
            ' Clears all three shared result values so the next check does not start with this
            ' one's data, then closes both windows.
            result_ozenka = Nothing
            result_skorost = Nothing
            result_vernie_otveti = Nothing
            quest_to_text.Close()
            Me.Close()
        End If


    End Sub
    ''' <summary>
    ''' The hover pair swaps Image, while the press pair below swaps BackgroundImage, so the two
    ''' effects change different properties and can show together.
    ''' </summary>
    Private Sub PictureBox11_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.MouseEnter
        sender.Image = My.Resources.window_close3
    End Sub
    Private Sub PictureBox11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.MouseLeave
        sender.Image = My.Resources.window_close
    End Sub

    Private Sub PictureBox11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseDown
        sender.BackgroundImage = My.Resources.window_close4
    End Sub

    Private Sub PictureBox11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseUp
        sender.BackgroundImage = My.Resources.window_close
    End Sub

End Class
