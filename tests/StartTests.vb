''' <summary>
''' Checks that showing main first opens bases_of_data as a modal window, whose ListView lists the
''' empty .mdb file written beside the program by its name without extension, and that clicking
''' PictureBox10 then leaves main visible and enabled. The file is deleted in Finally, and the list
''' is checked only afterwards.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Start_opens_main_with_the_pupil_lists_beside_the_program()
        Dim list As String = Path.Combine(Application.StartupPath, "Класс для запуска.mdb")
        File.WriteAllBytes(list, {})
        Dim listed As String() = Nothing
        Try
            Run(Sub() Forms.main = Nothing)
            Run(Sub() Forms.main.Show(),
                Sub(f)
                    Assert.Same(Forms.bases_of_data, f)
                    listed = Forms.bases_of_data.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                    Click(Forms.bases_of_data.PictureBox10)
                End Sub)
            Run(Sub()
                    Assert.True(Forms.main.Visible)
                    Assert.True(Forms.main.Enabled)
                End Sub)
        Finally
            File.Delete(list)
        End Try
        Assert.Contains("Класс для запуска", listed)
    End Sub
End Class
