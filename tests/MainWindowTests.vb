''' <summary>
''' The main window's font, About window, window buttons and closing.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Clearing main before each test makes the next use of Forms.main build a new window, so no
    ''' window state carries over between tests.
    ''' </summary>
    Public Sub New()
        Run(Sub() Forms.main = Nothing)
    End Sub

    <Fact>
    Sub The_chosen_font_is_applied_to_the_text()
        Run(Sub() Click(Forms.main.PictureBox13),
            Sub(f)
                ' This action runs while the font dialog is shown. The Font set here, together
                ' with the OK result, is what main then applies to the text.
                Forms.main.FontDialog1.Font = New Font("DejaVu Serif", 14)
                f.DialogResult = DialogResult.OK
            End Sub)
        Run(Sub() Assert.Equal(14, Forms.main.TextBox1.Font.Size))
    End Sub

    <Fact>
    Sub The_About_window_shows_the_program_information_and_closes()
        Dim texts As String() = Nothing
        Run(Sub() Click(Forms.main.PictureBox9),
            Sub(f)
                texts = {f.Text, Forms.AboutBox1.LabelProductName.Text, Forms.AboutBox1.LabelVersion.Text, Forms.AboutBox1.TextBoxDescription.Text}
                Click(Forms.AboutBox1.OKButton)
            End Sub)
        ' The first three texts come from the assembly information. The description is checked
        ' only by how it starts.
        Assert.Equal({"О программе Техника чтения", "Техника чтения", "Версия 1.0.0.0"}, texts.Take(3))
        Assert.StartsWith("Проверка техники чтения", texts(3))
    End Sub

    ''' <summary>
    ''' On a window not yet shown: under Xvfb there is no window manager to carry out the states.
    ''' </summary>
    <Fact>
    Sub The_window_buttons_maximise_restore_and_minimise()
        Run(Sub()
                ' PictureBox14 toggles between maximised and normal, and PictureBox12 minimises.
                Click(Forms.main.PictureBox14)
                Assert.Equal(FormWindowState.Maximized, Forms.main.WindowState)
                Click(Forms.main.PictureBox14)
                Assert.Equal(FormWindowState.Normal, Forms.main.WindowState)
                Click(Forms.main.PictureBox12)
                Assert.Equal(FormWindowState.Minimized, Forms.main.WindowState)
            End Sub)
    End Sub

    <Fact>
    Sub Closing_asks_first_and_closes_the_open_list()
        ' The list is made directly with make_list rather than through a disposable test instance,
        ' so the Finally block deletes it.
        make_list("Список выхода", {})
        Try
            Run(Sub() Forms.main.Show(), Sub(f)
                                             choose_list("Список выхода")
                                             Click(Forms.bases_of_data.PictureBox10)
                                         End Sub)
            Run(Sub()
                    Dim window As main = Forms.main
                    Click(window.PictureBox11)
                    ' DoEvents lets the refused close, and later the confirmed one, take effect
                    ' before the window's state is checked.
                    Application.DoEvents()
                    Assert.True(window.Visible)
                    Click(window.PictureBox11)
                    Application.DoEvents()
                    Assert.True(window.IsDisposed)
                End Sub,
                Reply("Вы действительно хотите закрыть программу?", DialogResult.No),
                Reply("Вы действительно хотите закрыть программу?", DialogResult.Yes))
            ' Closing the program is expected to close the open list's connection.
            Assert.Equal(ConnectionState.Closed, connection_to_bd.State)
        Finally
            remove_lists("Список выхода")
        End Try
    End Sub
End Class
