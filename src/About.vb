Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        TitleLabel.Text = My.Application.Info.Title
        CopyrightLabel.Text = My.Application.Info.Copyright
        DescriptionLabel.Text = My.Application.Info.Description
        ' Runs on every Load, so the translated texts are set again each time the form opens.
        FillLang()
    End Sub

    Private Sub FillLang()
        VersionLabel.Text = MainWindow.TranslateLine("TextVersion") & " " & My.Application.Info.Version.ToString
        OKButton.Text = MainWindow.TranslateLine("TextOK")
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
