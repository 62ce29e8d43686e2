''' <summary>
''' Shows pictures one at a time from the FilesToOpen list, which the callers fill and select the
''' first item of before showing the form. Previous and Next move the selection one step, within the
''' list's bounds, and then call ShowSelectedPicture. ShowSelectedPicture loads the selected URL or
''' file, falls back to a placeholder image, and centres the result in the panel.
''' </summary>
Public Class Viewer

    Private Sub Viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillLang()
    End Sub

    Private Sub FillLang()
        PreviousToolStripButton.Text = MainWindow.TranslateLine("TextPrevious")
        NextToolStripButton.Text = MainWindow.TranslateLine("TextNext")
    End Sub

    Private Sub PreviousToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousToolStripButton.Click
        ' The first file stays on show; there is no wrapping to the last one.
        If FilesToOpen.SelectedIndex > 0 Then
            FilesToOpen.SelectedIndex = FilesToOpen.SelectedIndex - 1
            ShowSelectedPicture()
        End If
    End Sub

    Private Sub NextToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextToolStripButton.Click
        If FilesToOpen.SelectedIndex < FilesToOpen.Items.Count - 1 Then
            FilesToOpen.SelectedIndex = FilesToOpen.SelectedIndex + 1
            ShowSelectedPicture()
        End If
    End Sub

    ' Loads the selected file or URL and centres it in the panel, as the callers do for the first
    ' one.
    Friend Sub ShowSelectedPicture()
        Dim imageEx As System.IO.FileStream
        Dim imageItem As Image

        Cursor = Cursors.WaitCursor
        ' SelectedItem must not be Nothing, so an item has to be selected before this is called.
        If IsURL(FilesToOpen.SelectedItem.ToString) Then
            PictureViewer.Image = RemoteImageToPicture(FilesToOpen.SelectedItem.ToString, False)
        ElseIf My.Computer.FileSystem.FileExists(FilesToOpen.SelectedItem.ToString) Then
            ' The decoded image is copied into a new Bitmap so that the stream can be disposed at
            ' once without the shown image still depending on it.
            imageEx = New System.IO.FileStream(FilesToOpen.SelectedItem.ToString, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            imageItem = New Bitmap(Image.FromStream(imageEx))
            imageEx.Dispose()
            PictureViewer.Image = imageItem
        Else
            PictureViewer.Image = My.Resources.nopicfound
        End If
        ' AutoSize sizes the box to the image, which the centring needs: a 600-wide image in a
        ' 1000-wide panel gets Left = 200.
        PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize
        If PicturePanel.Width > PictureViewer.Width Then
            PictureViewer.Left = (PicturePanel.Width - PictureViewer.Width) / 2
        Else
            PictureViewer.Left = 0
        End If
        If PicturePanel.Height > PictureViewer.Height Then
            PictureViewer.Top = (PicturePanel.Height - PictureViewer.Height) / 2
        Else
            PictureViewer.Top = 0
        End If
        Cursor = Cursors.Default
    End Sub

End Class
