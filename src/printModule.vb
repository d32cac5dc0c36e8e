' Prints a class reading-check report as a landscape table. The table has a two-level header, one
' row per pupil from the Ученики table, a totals row and a closing summary of averages and
' percentages. The PrintPage handler lays out each page and calls draw_row once per pupil;
' draw_row parses that pupil's value for the chosen theme column and adds to module-level
' counters, which draw_row_itog then prints. The counters and count_names persist between
' PrintPage calls, so each page resumes at the pupil after the last one drawn and the totals cover
' every page. zero_totals must run before each new preview or print.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Module printModule

    Public printFont As New Font("Times New Roman", 9)
    Public printFont_title As New Font("Times New Roman", 16)
    ''' <summary>
    ''' Declared WithEvents so the Handles clause of the PrintPage handler below can attach to it.
    ''' </summary>
    Public WithEvents doc_for_print As New Printing.PrintDocument
    Public thick_pen As New Pen(Brushes.Black, 2)

    Dim SqlCom As OleDb.OleDbCommand
    ''' <summary>
    ''' load_data refills this on every page. Rows are read by position, so the fixed ORDER BY keeps
    ''' page breaks aligned between loads.
    ''' </summary>
    Dim DT As New DataTable
    Dim DA As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Number of pupil rows drawn so far across all pages of one print. It is also the DT row index
    ''' where the next page resumes, and the row number printed in the first column.
    ''' </summary>
    Public count_names As Integer = 0

    ''' <summary>
    ''' Sum of the speeds that parsed as integers, averaged in the totals row.
    ''' </summary>
    Public summ_slov As Integer = 0

    ''' <summary>
    ''' Pupils whose theme value was missing; excluded from every divisor as count_names - osut.
    ''' </summary>
    Public osut As Integer = 0
    ''' <summary>
    ''' One counter per tempo-band marker column, bumped once for each row carrying the token.
    ''' </summary>
    Public nije_norm As Integer = 0
    Public norm As Integer = 0
    Public vishe_norm As Integer = 0

    ''' <summary>
    ''' Counters for the four reading-method marker columns.
    ''' </summary>
    Public bykvi As Integer = 0
    Public slogi As Integer = 0
    Public slovaislogi As Integer = 0
    Public slova As Integer = 0

    ''' <summary>
    ''' Error-count marker counters; from zamena on, the five error-kind marker counters.
    ''' </summary>
    Public bezosh As Integer = 0
    Public odinosh As Integer = 0
    Public triosh As Integer = 0
    Public zamena As Integer = 0

    Public propusk As Integer = 0
    Public ydarenie As Integer = 0
    Public okonchanie As Integer = 0
    Public poterya As Integer = 0
    ''' <summary>
    ''' Sum of the grades that parsed as integers.
    ''' </summary>
    Public summ_ozenok As Integer = 0

    ''' <summary>
    ''' Tallies of grades 5, 4, 3 and 2, weighted in the summary formula.
    ''' </summary>
    Public kolPyat As Integer = 0
    Public kolChet As Integer = 0
    Public koltro As Integer = 0
    Public koldvo As Integer = 0

    ''' <summary>
    ''' PrintPage only adds to the totals, so they are zeroed before each preview or print.
    ''' </summary>
    Public Sub zero_totals()
        ' count_names also sets the row where the first page starts reading, so it must be 0
        ' before page one.
        count_names = 0
        summ_slov = 0
        summ_ozenok = 0
        osut = 0
        nije_norm = 0
        norm = 0
        vishe_norm = 0
        bykvi = 0
        slogi = 0
        slovaislogi = 0
        slova = 0
        bezosh = 0
        odinosh = 0
        triosh = 0
        zamena = 0
        propusk = 0
        ydarenie = 0
        okonchanie = 0
        poterya = 0

        kolPyat = 0
        kolChet = 0
        koltro = 0
        koldvo = 0
    End Sub

    ''' <summary>
    ''' Draws one page in this order: the header, then as many pupil rows as fit starting from
    ''' count_names, then either a request for another page or the totals row and summary, and
    ''' finally thick frames sized to the rows drawn on this page. Every call reloads the data, and
    ''' HasMorePages asks the framework to call it again.
    ''' </summary>
    Private Sub doc_for_print_PRINT(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles doc_for_print.PrintPage

        Dim index_theme As Integer
        Dim index_name As Integer

        ' Labels for the twelve single-column header cells of the method, error-count and
        ' error-kind groups, in column order. The header loop indexes this array by its own
        ' counter.
        Dim head_rows(11) As String
        head_rows(0) = "Буквы"
        head_rows(1) = "Слоги"
        head_rows(2) = "Слоги и слова"
        head_rows(3) = "Целые слова"
        head_rows(4) = "Без ошибок"
        head_rows(5) = "1-2 ошибки"
        head_rows(6) = "3 и более"
        head_rows(7) = "слов" & vbNewLine & "Замена букв,"
        head_rows(8) = "слов" & vbNewLine & "Пропуск букв,"
        head_rows(9) = "В ударении"
        head_rows(10) = "В окончаниях"
        head_rows(11) = "Потеря строки"

        Dim head_Size(14) As SizeF

        ' Sizes are measured in horizontal layout; where text is drawn vertically, the code swaps
        ' Width and Height to centre it.
        For i As Integer = 0 To head_rows.Length - 1
            head_Size(i) = ev.Graphics.MeasureString(head_rows(i), printFont)
        Next i

        Dim num_size As SizeF = ev.Graphics.MeasureString("№", printFont)

        Dim familia_size As SizeF = ev.Graphics.MeasureString("ФИ Ученика", printFont)


        Dim sep_tempa As SizeF = ev.Graphics.MeasureString("Темп", printFont)
        Dim sep_temp_word As SizeF = ev.Graphics.MeasureString("слов в минуту" & vbNewLine & "Количество", printFont)

        Dim sep_nije_norm As SizeF = ev.Graphics.MeasureString("Ниже нормы", printFont)
        Dim sep_norm As SizeF = ev.Graphics.MeasureString("Норма", printFont)
        Dim sep_vishe_norm As SizeF = ev.Graphics.MeasureString("Выше нормы", printFont)

        Dim sep_sposob_chtenia As SizeF = ev.Graphics.MeasureString("Способ чтения", printFont)
        Dim sep_kolvo As SizeF = ev.Graphics.MeasureString("Количество", printFont)
        Dim sep_vid As SizeF = ev.Graphics.MeasureString("Виды ошибок", printFont)
        Dim sep_oshibki As SizeF = ev.Graphics.MeasureString("Ошибки", printFont)

        Dim sep_prav As SizeF = ev.Graphics.MeasureString("Верных ответов", printFont)
        Dim sep_ozenka As SizeF = ev.Graphics.MeasureString("Оценка", printFont)

        ' A paper that printForm has turned is landscape already; turning its bounds again would let
        ' rows run off the page.
        If ev.PageSettings.PaperSize.Height > ev.PageSettings.PaperSize.Width Then ev.PageSettings.Landscape = True

        Dim left_margin As Integer = 0
        Dim coord_y_first As Integer

        ' The table starts 60 from the left and 120 from the top; the title line sits 60 above it,
        ' at y 60.
        left_margin = 60
        coord_y_first = 120

        ' These are fixed layout sizes, not values read from the page; every cell size below is
        ' derived from them.
        Dim page_width As Integer = 648
        Dim page_height As Integer = 1053

        ' In landscape the table runs along the paper's long side, so the cells are 1053 / 27 = 39
        ' wide and the rows 648 / 36 = 18 high.
        Dim cell_width As Double = page_height / 27
        Dim row_height As Double = page_width / 36

        ' The header is seven rows tall: 7 * 18 = 126.
        Dim head_height As Double = row_height * 7

        ev.Graphics.DrawString("Проверка техники чтения в ______   классе      Учитель ______________________________  Дата ____________", printFont, Brushes.Black, New Point(left_margin, coord_y_first - 60))

        'title
        Dim title_rect As Rectangle
        ' Outline of the whole header, 27 cells wide (27 * 39 = 1053) and 126 high. Its thick
        ' outline is drawn after the cells.
        title_rect = New Rectangle(New Point(left_margin, coord_y_first), New Size(page_height, head_height))
        'num
        Dim num_rect As Rectangle
        num_rect = New Rectangle(New Point(left_margin, coord_y_first), New Size(cell_width, head_height))

        ' Centres the text by offsetting half the cell size minus half the measured text size,
        ' here in column 0.
        ev.Graphics.DrawString("№", printFont, Brushes.Black, num_rect.Location + New Point(num_rect.Width / 2 - num_size.Width / 2, num_rect.Height / 2 - num_size.Height / 2))
        'familia
        Dim familia_rect As Rectangle
        ' The name cell spans columns 1 to 7, which is 7 * 39 = 273 wide.
        familia_rect = New Rectangle(num_rect.Location + New Point(cell_width, 0), New Size(7 * cell_width, head_height))
        ev.Graphics.DrawString("ФИ Ученика", printFont, Brushes.Black, familia_rect.Location + New Point(familia_rect.Width / 2 - familia_size.Width / 2, familia_rect.Height / 2 - familia_size.Height / 2))
        'Темп
        Dim temp_rect As Rectangle
        ' The tempo speed cell covers columns 8 and 9, starting one row below the header top at
        ' (372, 138) and 108 high. The row above it is left for the Темп label.
        temp_rect = New Rectangle(familia_rect.Location + New Point(7 * cell_width, row_height), New Size(2 * cell_width, head_height - row_height))
        Dim format As New StringFormat
        ' DirectionVertical turns the text a quarter turn, so the measured Height centres it
        ' across the cell and the measured Width centres it down the cell.
        format.FormatFlags = StringFormatFlags.DirectionVertical
        ev.Graphics.DrawString("слов в минуту" & vbNewLine & "Количество", printFont, Brushes.Black, temp_rect.Location + New Point(temp_rect.Width / 2 - sep_temp_word.Height / 2, temp_rect.Height / 2 - sep_temp_word.Width / 2), format)
        'Ниже нормы
        Dim nize_rect As Rectangle
        ' The three tempo-band cells are columns 10, 11 and 12, each one cell wide and as tall as
        ' the speed cell.
        nize_rect = New Rectangle(temp_rect.Location + New Point(2 * cell_width, 0), New Size(cell_width, head_height - row_height))

        ev.Graphics.DrawString("Ниже нормы", printFont, Brushes.Black, nize_rect.Location + New Point(nize_rect.Width / 2 - sep_nije_norm.Height / 2, nize_rect.Height / 2 - sep_nije_norm.Width / 2), format)
        'Норма
        Dim norma_rect As Rectangle
        norma_rect = New Rectangle(nize_rect.Location + New Point(cell_width, 0), New Size(cell_width, head_height - row_height))
        ev.Graphics.DrawString("Норма", printFont, Brushes.Black, norma_rect.Location + New Point(norma_rect.Width / 2 - sep_norm.Height / 2, norma_rect.Height / 2 - sep_norm.Width / 2), format)
        'Выше нормы
        Dim vishe_rect As Rectangle
        vishe_rect = New Rectangle(norma_rect.Location + New Point(cell_width, 0), New Size(cell_width, head_height - row_height))
        ev.Graphics.DrawString("Выше нормы", printFont, Brushes.Black, vishe_rect.Location + New Point(vishe_rect.Width / 2 - sep_vishe_norm.Height / 2, vishe_rect.Height / 2 - sep_vishe_norm.Width / 2), format)

        ' 5 * cell_width / 2 centres the label over the two speed cells and three band cells.
        ev.Graphics.DrawString("Темп", printFont, Brushes.Black, temp_rect.Location + New Point(5 * cell_width / 2 - sep_tempa.Width / 2, -row_height / 2 - sep_tempa.Height / 2))

        ' coord starts at column 13, two rows below the header top (y 156). The loop's cells are
        ' 126 - 36 = 90 high, leaving two rows above them for group labels.
        Dim coord As Point = vishe_rect.Location + New Point(cell_width, row_height)

        ' Left edge of the reading-method group, through both label rows.
        ev.Graphics.DrawLine(Pens.Black, coord, coord + New Point(0, -2 * row_height))
        ' k walks columns 13 to 24: k 0-3 is reading method, 4-6 is error count and 7-11 is error
        ' kind. head_rows is read by k, so the array order must match these columns.
        For k As Integer = 0 To 11 Step 1
            Dim rect As Rectangle = New Rectangle(coord, New Size(cell_width, head_height - 2 * row_height))

            If k = 0 Then
                ' Centred two cells across and on the boundary between the two label rows. Because
                ' no horizontal line is drawn there, the label fills both rows over the four
                ' method cells.
                ev.Graphics.DrawString("Способ чтения", printFont, Brushes.Black, rect.Location + New Point(4 * rect.Width / 2 - sep_sposob_chtenia.Width / 2, -row_height - sep_sposob_chtenia.Height / 2))
            End If

            If k = 4 Then
                ' Количество is centred over the three error-count cells in the second label row.
                ' Ошибки is centred over all eight error cells in the first row, at y 156 - 9 - 18
                ' = 129.
                ev.Graphics.DrawString("Количество", printFont, Brushes.Black, rect.Location + New Point(3 * rect.Width / 2 - sep_kolvo.Width / 2, -row_height / 2 - sep_kolvo.Height / 2))
                ev.Graphics.DrawString("Ошибки", printFont, Brushes.Black, rect.Location + New Point(8 * rect.Width / 2 - sep_oshibki.Width / 2, -row_height / 2 - row_height - sep_oshibki.Height / 2))
            End If


            If k = 7 Then
                ' Centred over the five error-kind cells in the second label row.
                ev.Graphics.DrawString("Виды ошибок", printFont, Brushes.Black, rect.Location + New Point(5 * rect.Width / 2 - sep_vid.Width / 2, -row_height / 2 - sep_vid.Height / 2))
            End If

            ev.Graphics.DrawRectangle(Pens.Black, rect)
            ev.Graphics.DrawString(head_rows(k), printFont, Brushes.Black, rect.Location + New Point(rect.Width / 2 - head_Size(k).Height / 2, rect.Height / 2 - head_Size(k).Width / 2), format)

            ' coord is now the right edge of this column, which is where the group separators
            ' below are drawn.
            coord += New Point(cell_width, 0)

            ' After k 3, coord is at column 17. A vertical line splits method from errors through
            ' both label rows, and a horizontal line at y 138 runs eight cells to separate Ошибки
            ' from its two subgroups.
            If k = 3 Then
                ev.Graphics.DrawLine(Pens.Black, coord, coord + New Point(0, -2 * row_height))
                ev.Graphics.DrawLine(Pens.Black, coord + New Point(0, -row_height), coord + New Point(8 * cell_width, -row_height))
            ElseIf k = 6 Then
                ' After k 6, at column 20, only the second label row is split, between Количество
                ' and Виды ошибок.
                ev.Graphics.DrawLine(Pens.Black, coord + New Point(0, -row_height), coord)
            End If
        Next
        ' Column 25 spans the full header height, so its top is moved back up two rows from coord.
        Dim prav_rect As Rectangle = New Rectangle(coord - New Point(0, 2 * row_height), New Size(cell_width, head_height))
        ev.Graphics.DrawString("Верных ответов", printFont, Brushes.Black, prav_rect.Location + New Point(prav_rect.Width / 2 - sep_prav.Height / 2, prav_rect.Height / 2 - sep_prav.Width / 2), format)

        ' coord moves on to column 26 for the grade label.
        coord += New Point(cell_width, 0)

        Dim ozenka_rect As Rectangle = New Rectangle(coord, New Size(cell_width, head_height))
        ' ozenka_rect only positions the label. The grade column's borders come from the thick
        ' frames.
        ev.Graphics.DrawString("Оценка", printFont, Brushes.Black, ozenka_rect.Location - New Point(0, 2 * row_height) + New Point(ozenka_rect.Width / 2 - sep_ozenka.Height / 2, ozenka_rect.Height / 2 - sep_ozenka.Width / 2), format)

        ev.Graphics.DrawRectangle(Pens.Black, title_rect)
        ev.Graphics.DrawRectangle(Pens.Black, num_rect)
        ev.Graphics.DrawRectangle(Pens.Black, familia_rect)
        ev.Graphics.DrawRectangle(Pens.Black, temp_rect)

        ev.Graphics.DrawRectangle(Pens.Black, nize_rect)
        ev.Graphics.DrawRectangle(Pens.Black, norma_rect)
        ev.Graphics.DrawRectangle(Pens.Black, vishe_rect)
        ev.Graphics.DrawRectangle(Pens.Black, prav_rect)


        ' thick_pen is 2 wide, heavier than the 1-wide Pens.Black used for cells, and marks outer
        ' and group borders.
        ev.Graphics.DrawRectangle(thick_pen, title_rect)

        ' Pupil rows start right under the header, at y 120 + 126 = 246.
        Dim current_coord As New Point(left_margin, coord_y_first + head_height)

        ' The table is reloaded on every page; the page's starting row comes from count_names, not
        ' from the table.
        load_data()

        Dim temp(1) As String

        ' Finds the column whose name equals main.thema.Text. If none matches, index_theme keeps
        ' its default 0 and the first column is read.
        For i As Integer = 0 To DT.Columns.Count - 1 Step 1
            If DT.Columns(i).ColumnName = main.thema.Text Then
                index_theme = i
            End If
        Next

        ' Resume at the first row not yet drawn; on page one count_names is 0 after zero_totals.
        index_name = count_names
        ' Rows drawn on this page only, used for the height of the thick frames.
        Dim local_count_names As Integer = 0
        For i As Integer = index_name To DT.Rows.Count - 1 Step 1
            ' Incremented before draw_row, so the row number it prints starts at 1.
            count_names += 1
            ' Column 1 supplies the text for the name cell.
            temp(0) = DT.Rows(i)(1)

            Try
                ' A DBNull cell cannot be converted to String, so the Catch stores Nothing.
                ' draw_row then treats that pupil as absent.
                temp(1) = DT.Rows(i)(index_theme)
            Catch ex As Exception
                temp(1) = Nothing
            End Try


            Try
                ' An exception inside draw_row is swallowed and the loop moves on. Anything that
                ' row had already drawn or counted stays.
                draw_row(ev.Graphics, current_coord, cell_width, row_height, temp)
            Catch ex As Exception

            End Try

            current_coord += New Point(0, row_height)

            ' Keeps a bottom margin as wide as left_margin. The row that crosses the line
            ' has already been drawn and counted, so the next page starts after it.
            If current_coord.Y > ev.PageSettings.Bounds.Height - left_margin Then
                ' numberlist.Maximum is raised once for each extra page requested. GoTo
                ' thick_frames skips the totals row and summary, so they appear only on the last
                ' page.
                ev.HasMorePages = True
                local_count_names += 1
                printForm.numberlist.Maximum += 1
                GoTo thick_frames
            Else
                ' This False is decided again after the loop; only the break branch above ends the
                ' page early.
                ev.HasMorePages = False
                local_count_names += 1
            End If


        Next

        Try
            ' The totals row sits directly under the last pupil row. On a follow-up page opened
            ' only for the summary, it is drawn again right under the header.
            draw_row_itog(ev.Graphics, current_coord, cell_width, row_height)
        Catch ex As Exception

        End Try

        ' Moves past the totals row and leaves one blank row before the summary.
        current_coord = current_coord + New Point(0, row_height * 2)

        ' The summary is printed only if row_height * 5 more fits above the margin. Otherwise
        ' another page is asked for; there count_names already equals the row count, so no pupil
        ' rows are drawn.
        If current_coord.Y + row_height * 5 > ev.PageSettings.Bounds.Height - left_margin Then
            ev.HasMorePages = True
            printForm.numberlist.Maximum += 1
        Else
            ev.HasMorePages = False

            ' osut counts the absent pupils and count_names every pupil row, across all pages.
            ev.Graphics.DrawString("Учеников, не проходивших проверку техники чтения: " & osut & " чел. из " & count_names & " чел.", printFont, Brushes.Black, current_coord)

            current_coord = current_coord + New Point(0, row_height)

            ' Average over the present pupils. Grades that did not parse add nothing to the sum
            ' but still count in the divisor. With no pupil present the divisor is 0, and Double
            ' division yields NaN instead of throwing.
            Dim med_ocenka As Double = summ_ozenok / (count_names - osut)
            ' Math.Round without a mode rounds halves to even, for example 3.125 becomes 3.12.
            med_ocenka = Math.Round(med_ocenka, 2)
            ev.Graphics.DrawString("Средний балл: " & med_ocenka & ".", printFont, Brushes.Black, current_coord)

            current_coord = current_coord + New Point(0, row_height)

            ' Weights each grade tally and divides by the present count. Example: two 5s, one 4
            ' and one 3 among 4 present gives (200 + 64 + 36) / 4 = 75. Grades outside 2-5 add
            ' nothing but stay in the divisor.
            Dim stepen_obuchenosti As Double = (kolPyat * 100 + (kolChet) * 64 + (koltro) * 36 + (koldvo) * 16) / (count_names - osut)
            stepen_obuchenosti = Math.Round(stepen_obuchenosti, 0)
            ev.Graphics.DrawString("Cтепень обученности класса (формула В.П.Симонова): " & stepen_obuchenosti & ".", printFont, Brushes.Black, current_coord)

            current_coord = current_coord + New Point(0, row_height)

            ' & binds looser than the arithmetic, so the rounded percentage is computed before the
            ' text is joined.
            ev.Graphics.DrawString("Читают ниже нормы: " & nije_norm & " учеников, что составляет примерно " & Math.Round(nije_norm / (count_names - osut) * 100, 0) & " % от учеников, прошедших проверку.", printFont, Brushes.Black, current_coord)
            current_coord = current_coord + New Point(0, row_height)

            ev.Graphics.DrawString("Читают в пределах нормы: " & norm & " учеников, что составляет примерно " & Math.Round(norm / (count_names - osut) * 100, 0) & " % от учеников, прошедших проверку.", printFont, Brushes.Black, current_coord)
            current_coord = current_coord + New Point(0, row_height)

            ' The above-norm share is 100 minus the two rounded shares, not vishe_norm over the
            ' present count, so the three printed percentages add to 100. Example: 3 present with
            ' 1 below and 1 within prints 33, 33 and 34.
            ev.Graphics.DrawString("Читают выше нормы: " & vishe_norm & " учеников, что составляет примерно " & 100.0 - Math.Round(norm / (count_names - osut) * 100, 0) - Math.Round(nije_norm / (count_names - osut) * 100, 0) & " % от учеников, прошедших проверку.", printFont, Brushes.Black, current_coord)

        End If



' Reached on both paths. Each frame is anchored at the table's top-left corner, so only its right
' edge adds a new line. The right edges fall after 1, 8, 13, 17, 25, 26 and 27 cells: after №, the
' name, the tempo group, the method group, the errors block, the answers and the grade. The height
' is the 7 header rows plus this page's pupil rows; the totals row has its own thick boxes.
thick_frames:
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(cell_width, (local_count_names + 7) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(8 * cell_width, (local_count_names + 7) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(13 * cell_width, (local_count_names + 7) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(17 * cell_width, (local_count_names + 7) * row_height)))

        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(25 * cell_width, (local_count_names + 7) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(26 * cell_width, (local_count_names + 7) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin, coord_y_first), New Size(27 * cell_width, (local_count_names + 7) * row_height)))

        ' These two frames start one row down at column 17. Three cells wide encloses the
        ' error-count group and eight cells the whole errors block below the Ошибки label, so each
        ' is one row shorter.
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin + 17 * cell_width, coord_y_first + row_height), New Size(3 * cell_width, (local_count_names + 6) * row_height)))
        ev.Graphics.DrawRectangle(thick_pen, New Rectangle(New Point(left_margin + 17 * cell_width, coord_y_first + row_height), New Size(8 * cell_width, (local_count_names + 6) * row_height)))
    End Sub

    ''' <summary>
    ''' Refills DT from Ученики ordered by Spisok, giving the same row order on each page. Any
    ''' failure is swallowed; if it occurs after Clear, the page finds no pupil rows.
    ''' </summary>
    Private Sub load_data()
        Try
            ' Clear drops the rows but keeps the columns, so Fill appends into the same schema.
            DT.Clear()
            SqlCom = New OleDb.OleDbCommand("SELECT * FROM [Ученики] ORDER BY Spisok ASC",
                                                    connection_to_bd)
            ' ExecuteNonQuery needs connection_to_bd already open, whereas Fill opens a closed
            ' connection itself. If ExecuteNonQuery throws, Fill is never reached.
            SqlCom.ExecuteNonQuery()
            DA = New OleDb.OleDbDataAdapter(SqlCom)
            DA.Fill(DT)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' l_width receives cell_width (39) and l_height receives row_height (18). The Double
    ''' arguments are converted to Integer on the call.
    ''' </summary>
    Private Sub draw_row(ByVal gr As Graphics, ByVal p As Point, ByVal l_width As Integer, ByVal l_height As Integer, ByVal mas() As String)

        ' mas(1) is split on underscores. Part 0 is the speed, part 1 the correct answers and part
        ' 2 the grade, and any part may be a marker token that is matched whole below. A Nothing
        ' value makes Split throw, and the Catch fills an absent row and counts it in osut.
        Dim split_mas As New List(Of String)
        Try
            split_mas = mas(1).Split("_"c).ToList
        Catch ex As Exception
            split_mas.Add("отсут.")
            split_mas.Add("")
            split_mas.Add("")
            osut += 1
        End Try


        ' Number cell at column 0, then the name cell at columns 1-7. p is a copy of the caller's
        ' point, so moving it here leaves the caller's point unchanged.
        gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
        p = p + New Point(l_width, 0)

        gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width * 7, l_height)))

        Dim size1 As SizeF = gr.MeasureString(mas(0), printFont)
        Dim size2 As SizeF = gr.MeasureString(count_names, printFont)
        ' These need at least three parts. With fewer, the indexing throws out of draw_row after
        ' the first two boxes, and the caller's Catch drops the rest of the row.
        Dim skorost_size As SizeF = gr.MeasureString(split_mas(0), printFont)
        Dim otveti_size As SizeF = gr.MeasureString(split_mas(1), printFont)
        Dim ocenka_size As SizeF = gr.MeasureString(split_mas(2), printFont)
        gr.DrawString(mas(0), printFont, Brushes.Black, p + New Point(l_width * 7 / 2 - size1.Width / 2, l_height / 2 - size1.Height / 2))
        Try
            ' A non-numeric speed, such as отсут. or an empty part, makes CInt throw and is left
            ' out of the sum.
            summ_slov = (summ_slov) + CInt(split_mas(0))
        Catch ex As Exception

        End Try

        Try
            summ_ozenok = summ_ozenok + CInt(split_mas(2))
        Catch ex As Exception

        End Try

        ' p is already past the number cell, so -l_width moves back into it.
        gr.DrawString(count_names, printFont, Brushes.Black, p + New Point(l_width / 2 - size2.Width / 2 - l_width, l_height / 2 - size2.Height / 2))

        p = p + New Point(l_width * 7, 0)


        gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width * 2, l_height)))
        ' Centred in the two-cell speed box, where l_width is half its width.
        gr.DrawString(split_mas(0), printFont, Brushes.Black, p + New Point(l_width - skorost_size.Width / 2, l_height / 2 - skorost_size.Height / 2))

        p = p + New Point(l_width * 2, 0)

        ' Each of the fifteen marker columns (three tempo bands, four methods, three error counts,
        ' five error kinds) gets a filled dot when its token is present. The dot is 18 - 10 = 8
        ' across, centred in the cell, and its column's counter goes up by one. p moves one cell
        ' whether or not the token is found, and several tokens in one group are each marked and
        ' counted.
        If split_mas.Contains("temp/nije") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))

            nije_norm = nije_norm + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("temp/norma") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            norm = norm + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("temp/vishe") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            vishe_norm = vishe_norm + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("sposob/bukvi") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            bykvi = bykvi + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("sposob/slogi") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            slogi = slogi + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("sposob/slogiislova") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            slovaislogi = slovaislogi + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("sposob/slova") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            slova = slova + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("oshib/bez") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            bezosh = bezosh + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("oshib/odin") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            odinosh = odinosh + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("oshib/bolee") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            triosh = triosh + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("vid/zamenabykv") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            zamena = zamena + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("vid/propysk") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            propusk = propusk + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("vid/ydarenie") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            ydarenie = ydarenie + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("vid/okonchan") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            okonchanie = okonchanie + 1

        End If
        p = p + New Point(l_width, 0)
        If split_mas.Contains("vid/poterya") Then

            gr.FillEllipse(Brushes.Black, New Rectangle(p + New Point(l_width / 2 - (l_height - 10) / 2, l_height / 2 - (l_height - 10) / 2), New Size(l_height - 10, l_height - 10)))
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))

            poterya = poterya + 1

        End If
        p = p + New Point(l_width, 0)


        ' Column 25 shows the correct answers as the stored text.
        gr.DrawString(split_mas(1), printFont, Brushes.Black, p + New Point(l_width / 2 - otveti_size.Width / 2, l_height / 2 - otveti_size.Height / 2))

        p = p + New Point(l_width, 0)

        gr.DrawString(split_mas(2), printFont, Brushes.Black, p + New Point(l_width / 2 - ocenka_size.Width / 2, l_height / 2 - ocenka_size.Height / 2))

        ' Tallies grades 5 to 2 for the summary formula. Other numbers and non-numeric text are
        ' ignored.
        Try
            If CInt(split_mas(2)) = 5 Then
                kolPyat += 1
            ElseIf CInt(split_mas(2)) = 4 Then
                kolChet += 1
            ElseIf CInt(split_mas(2)) = 3 Then
                koltro += 1
            ElseIf CInt(split_mas(2)) = 2 Then
                koldvo += 1
            End If
        Catch ex As Exception

        End Try

        ' Moves from the grade column (26) back 16 cells to column 10. The loop's 17 outlines then
        ' cover columns 10 to 26, so unmarked cells get their borders too.
        p = p + New Point(-l_width * 16, 0)

        For i As Integer = 0 To 16 Step 1
            gr.DrawRectangle(Pens.Black, New Rectangle(p, New Size(l_width, l_height)))
            p = p + New Point(l_width, 0)
        Next

    End Sub

    ''' <summary>
    ''' Draws the totals row from the module counters, all with thick_pen. Итого spans the eight
    ''' number and name cells, the average speed fills the two tempo cells, then come the fifteen
    ''' marker counts, an empty answers cell and the average grade. The cell order must match
    ''' draw_row.
    ''' </summary>
    Private Sub draw_row_itog(ByVal gr As Graphics, ByVal p As Point, ByVal l_width As Integer, ByVal l_height As Integer)

        ' Average over the present pupils to two decimals. With none present the divisor is 0, and
        ' Double division gives NaN rather than an exception.
        Dim res As Double = summ_slov / (count_names - osut)
        res = Math.Round(res, 2)

        Dim res_ozenok As Double = summ_ozenok / (count_names - osut)
        res_ozenok = Math.Round(res_ozenok, 2)

        Dim size1 As SizeF = gr.MeasureString("Итого:", printFont)
        Dim size_res As SizeF = gr.MeasureString(res.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width * 8, l_height)))
        gr.DrawString("Итого:", printFont, Brushes.Black, p + New Point(l_width * 8 / 2 - size1.Width / 2, l_height / 2 - size1.Height / 2))

        p = p + New Point(l_width * 8, 0)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width * 2, l_height)))
        gr.DrawString(res.ToString, printFont, Brushes.Black, p + New Point(l_width * 2 / 2 - size_res.Width / 2, l_height / 2 - size_res.Height / 2))

        p = p + New Point(l_width * 2, 0)

        Dim slova_nije_norma As SizeF = gr.MeasureString(nije_norm.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(nije_norm.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_nije_norma.Width / 2, l_height / 2 - slova_nije_norma.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_norma As SizeF = gr.MeasureString(norm.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(norm.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_norma.Width / 2, l_height / 2 - slova_norma.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_vishe_norme As SizeF = gr.MeasureString(vishe_norm.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(vishe_norm.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_vishe_norme.Width / 2, l_height / 2 - slova_vishe_norme.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_bykvi As SizeF = gr.MeasureString(bykvi.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(bykvi.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_bykvi.Width / 2, l_height / 2 - slova_bykvi.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_slogi As SizeF = gr.MeasureString(slogi.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(slogi.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_slogi.Width / 2, l_height / 2 - slova_slogi.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_slogiislova As SizeF = gr.MeasureString(slovaislogi.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(slovaislogi.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_slogiislova.Width / 2, l_height / 2 - slova_slogiislova.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_slova As SizeF = gr.MeasureString(slova.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(slova.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_slova.Width / 2, l_height / 2 - slova_slova.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_bezosh As SizeF = gr.MeasureString(bezosh.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(bezosh.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_bezosh.Width / 2, l_height / 2 - slova_bezosh.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_odinosh As SizeF = gr.MeasureString(odinosh.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(odinosh.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_odinosh.Width / 2, l_height / 2 - slova_odinosh.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_triosh As SizeF = gr.MeasureString(triosh.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(triosh.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_triosh.Width / 2, l_height / 2 - slova_triosh.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_zamena As SizeF = gr.MeasureString(zamena.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(zamena.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_zamena.Width / 2, l_height / 2 - slova_zamena.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_propysk As SizeF = gr.MeasureString(propusk.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(propusk.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_propysk.Width / 2, l_height / 2 - slova_propysk.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_ydarenie As SizeF = gr.MeasureString(ydarenie.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(ydarenie.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_ydarenie.Width / 2, l_height / 2 - slova_ydarenie.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_okonchanie As SizeF = gr.MeasureString(okonchanie.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(okonchanie.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_okonchanie.Width / 2, l_height / 2 - slova_okonchanie.Height / 2))

        p = p + New Point(l_width, 0)

        Dim slova_poterya As SizeF = gr.MeasureString(poterya.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(poterya.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - slova_poterya.Width / 2, l_height / 2 - slova_poterya.Height / 2))

        p = p + New Point(l_width, 0)

        ' Column 25, correct answers, stays empty in the totals row.
        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))

        p = p + New Point(l_width, 0)

        Dim res_ozenok_size As SizeF = gr.MeasureString(res_ozenok.ToString, printFont)

        gr.DrawRectangle(thick_pen, New Rectangle(p, New Size(l_width, l_height)))
        gr.DrawString(res_ozenok.ToString, printFont, Brushes.Black, p + New Point(l_width / 2 - res_ozenok_size.Width / 2, l_height / 2 - res_ozenok_size.Height / 2))

    End Sub

End Module
