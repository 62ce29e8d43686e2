''' <summary>
''' Dialog whose OK button starts disabled on load and, once clicked, selects the file named in
''' FilenameLabel in Explorer, then closes.
''' </summary>
Public Class Package


    Private Sub Package_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2.Enabled = False
        Me.Text = MainWindow.TranslateLine("TextCreateUpdate")
        Button2.Text = MainWindow.TranslateLine("TextOK")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' If the label still reads "hiddenFilename", Explorer is not opened and the form only
        ' closes.
        If FilenameLabel.Text <> "hiddenFilename" Then
            ' The path is wrapped in quotes so a path with spaces stays one argument.
            Shell("explorer.exe /select,""" &
                  FilenameLabel.Text & """", AppWinStyle.NormalFocus)
        End If
        Me.Close()
    End Sub
End Class
