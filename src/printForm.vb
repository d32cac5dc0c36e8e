Public Class printForm

    Private Sub printForm_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' Mono's preview draws each page in its paper's own shape and ignores Landscape, so a
        ' landscape page is asked for with the paper turned, and Landscape is switched off.
        With doc_for_print.DefaultPageSettings
            If .Landscape AndAlso .PaperSize.Height > .PaperSize.Width Then .PaperSize = New Printing.PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width)
            .Landscape = False
        End With
        ' Each time the window opens, the preview draws the document afresh from the zeroed totals.
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub numberlist_ValueChanged(sender As Object, e As EventArgs) Handles numberlist.ValueChanged
        PrintPreviewControl1.StartPage = numberlist.Value - 1
    End Sub

    Private Sub print_button_Click(sender As Object, e As EventArgs) Handles print_button.Click
        ' printModule adds to its totals on every page it draws, so they are zeroed again, as for
        ' the preview. The page count found by the preview is kept.
        Dim pages As Decimal = numberlist.Maximum
        zero_totals()
        ' Mono's preview leaves its own print controller on the document, which prints to the screen.
        doc_for_print.PrintController = New Printing.StandardPrintController
        doc_for_print.Print()
        numberlist.Maximum = pages
    End Sub
End Class
