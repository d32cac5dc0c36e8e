Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The texts come from the assembly information set in Reading.vbproj.
        Me.Text = "О программе " & My.Application.Info.Title
        LabelProductName.Text = My.Application.Info.Title
        LabelVersion.Text = "Версия " & My.Application.Info.Version.ToString
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub
End Class
