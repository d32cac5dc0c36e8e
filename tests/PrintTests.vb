''' <summary>
''' The class report, previewed page by page and printed.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    ''' <summary>
    ''' Each test uses one list under this name, and Dispose deletes it after every test.
    ''' </summary>
    Private Const list As String = "Список отчёта"

    Public Sub Dispose() Implements IDisposable.Dispose
        remove_lists(list)
    End Sub

    Private Sub open_list(ParamArray rows As String()())
        make_list(list, {"Осень"}, rows)
        in_lists(Sub() choose_list(list))
    End Sub

    ''' <summary>
    ''' Opens the report from the main window and runs the steps once its preview is drawn.
    ''' </summary>
    Private Sub report(steps As Action)
        Run(Sub() Click(Forms.main.PictureBox10),
            Sub(f)
                Dim waited As Integer = 0
                ' count_names stays 0 until the preview has drawn the report, so the loop waits up
                ' to 100 rounds of 20 ms, about two seconds, before running the steps.
                While count_names = 0 AndAlso waited < 100
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                    waited += 1
                End While
                steps()
                ' Cancel closes the print window so that the Run can return.
                f.DialogResult = DialogResult.Cancel
            End Sub)
    End Sub

    <Fact>
    Sub The_preview_counts_each_pupil_and_sums_the_results()
        ' Васильев has no result. Антонов read 90 words for a 5 and Борисов 60 for a 4, so the
        ' sums below are 90 + 60 = 150 words and 5 + 4 = 9 for the grades.
        open_list({"Васильев", Nothing}, {"Антонов", "90_4/5_5_temp/norma_sposob/slova_oshib/bez"}, {"Борисов", "60_3/5_4_temp/nije_sposob/slogi_oshib/odin_vid/propysk"})
        ' Every page is drawn landscape, also when the report is opened again.
        Dim shapes As New List(Of Boolean)
        ' For each drawn page, records whether both its bounds and its page settings are wider
        ' than they are tall.
        Dim page_shape As Drawing.Printing.PrintPageEventHandler = Sub(s, e) shapes.Add(e.PageBounds.Width > e.PageBounds.Height AndAlso e.PageSettings.Bounds.Width > e.PageSettings.Bounds.Height)
        AddHandler doc_for_print.PrintPage, page_shape
        report(Sub() Assert.Equal(3, count_names))
        report(Sub()
                   ' Each of the two openings draws one page, and both pages are landscape.
                   Assert.Equal({True, True}, shapes)
                   Assert.Equal({3, 1, 150, 9}, {count_names, osut, summ_slov, summ_ozenok})
                   Assert.Equal({1, 1, 0}, {nije_norm, norm, vishe_norm})
                   Assert.Equal({0, 1, 0, 1}, {bykvi, slogi, slovaislogi, slova})
                   Assert.Equal({1, 1, 0, 1}, {bezosh, odinosh, triosh, propusk})
                   Assert.Equal({1, 1, 0, 0}, {kolPyat, kolChet, koltro, koldvo})
                   ' Three pupils fit on one page, so the page chooser's maximum is 1.
                   Assert.Equal(1D, Forms.printForm.numberlist.Maximum)
               End Sub)
        RemoveHandler doc_for_print.PrintPage, page_shape
    End Sub

    <Fact>
    Sub A_long_list_takes_more_pages_and_the_second_can_be_chosen()
        ' Speeds of 1 to 40 words sum to 40 × 41 / 2 = 820.
        open_list(Enumerable.Range(1, 40).Select(Function(i) {"Ученик " & i.ToString("00"), i & "_1/1_5"}).ToArray())
        Dim pages As Integer = 0
        Dim count_page As Drawing.Printing.PrintPageEventHandler = Sub(s, e) pages += 1
        AddHandler doc_for_print.PrintPage, count_page
        report(Sub()
                   Assert.True(pages > 1)
                   ' The page chooser's maximum matches the number of pages the preview drew.
                   Assert.Equal(CDec(pages), Forms.printForm.numberlist.Maximum)
                   Assert.Equal(40, count_names)
                   Assert.Equal(820, summ_slov)
                   Forms.printForm.numberlist.Value = 2
                   ' Page 2 in the chooser is StartPage 1, because the preview counts pages from
                   ' 0.
                   Assert.Equal(1, Forms.printForm.PrintPreviewControl1.StartPage)
               End Sub)
        RemoveHandler doc_for_print.PrintPage, count_page
    End Sub

    <Fact>
    Sub Printing_sends_the_same_report_to_the_printer()
        open_list({"Антонов", "90_4/5_5_temp/norma"})
        Dim pdf As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' The file count in the PDF folder of the home directory is taken before printing, so a
        ' new file can be detected afterwards.
        Dim before As Integer = If(Directory.Exists(pdf), Directory.GetFiles(pdf).Length, 0)
        report(Sub()
                   Click(Forms.printForm.print_button)
                   ' The totals were zeroed before printing, so they show one pupil and 90 words,
                   ' not twice that.
                   Assert.Equal({1, 90}, {count_names, summ_slov})
               End Sub)
        ' Waits up to 100 × 200 ms, which is 20 seconds, for a new file to appear.
        For i = 1 To 100
            If Directory.Exists(pdf) AndAlso Directory.GetFiles(pdf).Length > before Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.True(Directory.Exists(pdf) AndAlso Directory.GetFiles(pdf).Length > before)
    End Sub
End Class
