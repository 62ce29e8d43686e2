''' <summary>
''' On load, sets its own caption and the error-note label to MainWindow.TranslateLine results for
''' two fixed keys.
''' </summary>
Public Class ErrorReportEmail

    Private Sub ErrorReportEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = MainWindow.TranslateLine("TextPreviewEmail")
        ErrorNoteLabel.Text = MainWindow.TranslateLine("TextErrorNote")
    End Sub

End Class
