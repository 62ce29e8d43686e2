Public Class SplashScreen

    ' Shown before any language file is read, so the texts are not translated.
    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TitleLabel.Text = My.Application.Info.Title
        VersionLabel.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
