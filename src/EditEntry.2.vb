Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the dialog is disposed, including when it is closed, so the main window is
    ''' re-enabled however the dialog goes away.
    ''' </summary>
    Private Sub EditEntry_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        MainWindow.Enabled = True
    End Sub

    Private Sub EditEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reloads these tables into the dataset shared with the main window, so both windows see
        ' the reloaded rows.
        MainWindow.ArtistsTableAdapter.Fill(MainWindow.ContestsDataSet.Artists)
        MainWindow.MainEntriesTableAdapter.Fill(MainWindow.ContestsDataSet.MainEntries)
        LanguageFill()
        ' Each of the first two columns gets 45% of the list width, leaving 10% for the border and
        ' scroll bar. For example, a width of 400 gives 180 per column with 40 to spare. Each list
        ' needs at least two columns, or this indexing throws.
        PicturesThumbnails.Columns(0).Width = CInt(PicturesThumbnails.Width * 0.45)
        PicturesThumbnails.Columns(1).Width = CInt(PicturesThumbnails.Width * 0.45)
        AddMusicText.Columns(0).Width = CInt(AddMusicText.Width * 0.45)
        AddMusicText.Columns(1).Width = CInt(AddMusicText.Width * 0.45)
        AddVideoText.Columns(0).Width = CInt(AddVideoText.Width * 0.45)
        AddVideoText.Columns(1).Width = CInt(AddVideoText.Width * 0.45)
    End Sub
End Class
