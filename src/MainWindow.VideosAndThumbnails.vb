' Handles clicks on the entry and multimedia video drop-down menus, builds fixed-size picture
' thumbnails for PicturesImageList, shows a tooltip for clipped SongDetails rows, and reacts to
' ContestsListView selection. Both video handlers branch on the clicked item's Tag. A URL goes to
' the YoutubePlayer form. Any other tag is resolved through VideoSeparateFile and played by
' RunAVideo when Dir finds the file. Otherwise a not-found message is shown.
Imports System.IO
Imports System.Math
Imports System

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    Public SongDetails As System.Windows.Forms.ListBox
    Public EntryButtonsVideo As System.Windows.Forms.ToolStripDropDownButton
    Public PicturesImageList As System.Windows.Forms.ImageList
    Public MultimediaButtonsVideo As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ContestsListView As System.Windows.Forms.ListView

    Private Sub EntryVideo_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        ' The tag must hold at least two "@"-separated parts: the country (part 0) is shown as the
        ' title and the year (part 1) in parentheses. With no "@" in it, the index 1 reads below
        ' fail.
        Dim CountryAndYear As String() = Split(EntryButtonsVideo.Tag, "@")
        ' Dir returns an empty string when nothing matches, so the ElseIf branch runs only for a
        ' tag whose resolved file exists.
        If IsURL(e.ClickedItem.Tag.ToString) = True Then 'click on youtube video
            YoutubePlayer.Text = TranslateLine("TextShowingYTVideo") & " " & CountryAndYear(0) & " (" & CountryAndYear(1) & ")"
            YoutubePlayer.YoutubeShockwaveFlash.Movie = e.ClickedItem.Tag
            YoutubePlayer.Show()
            DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
        ElseIf Dir(VideoSeparateFile(e.ClickedItem.Tag)) <> "" Then 'click on downloaded video
            ' The wait cursor is reset after RunAVideo returns, so an exception from it leaves the
            ' wait cursor showing.
            Cursor = Cursors.WaitCursor
            RunAVideo(e.ClickedItem.Tag)
            DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
            Cursor = Cursors.Default
        Else
            MsgBox(TranslateLine("TextFileNotFound"), MsgBoxStyle.Critical, "File not found")
        End If
    End Sub
    Private Sub MultimediaVideo_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        ' Same branching as the entry handler, but the window title uses the whole
        ' MultimediaButtonsVideo.Tag and no lyrics are displayed.
        If IsURL(e.ClickedItem.Tag.ToString) = True Then 'click on youtube video
            YoutubePlayer.Text = TranslateLine("TextShowingYTVideo") & " " & MultimediaButtonsVideo.Tag
            YoutubePlayer.YoutubeShockwaveFlash.Movie = e.ClickedItem.Tag
            YoutubePlayer.Show()
        ElseIf Dir(VideoSeparateFile(e.ClickedItem.Tag)) <> "" Then 'click on downloaded video
            Cursor = Cursors.WaitCursor
            RunAVideo(e.ClickedItem.Tag)
            Cursor = Cursors.Default
        Else
            MsgBox(TranslateLine("TextFileNotFound"), MsgBoxStyle.Critical, "File not found")
        End If
    End Sub
	'Creates a 160 pixel thumbnail of the picture in the file,
	'stores it in the PicturesImageList imagelist
	'Parameters:
	'     Filename: full name of the file
	'     Imagenumber: number used as the key of the thumbnail in the imagelist
	Public Sub CreateScreenThumb(ByVal Filename As String, ByVal Imagenumber As Integer)
		Dim Pict As New PictureBox With { _
			.Height = 160, _
			.Width = 160, _
			.SizeMode = PictureBoxSizeMode.Zoom, _
			.Visible = False _
		}
		' GetThumbnailImage takes an abort delegate and a callback data pointer; IntPtr.Zero is
		' passed for the data.
		Dim cb As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
		Dim PictureStream As New FileStream(Filename, FileMode.Open, FileAccess.Read)
		Dim provImage = New Bitmap(PictureStream)
		Dim Screenshot As Image
		' The ratio is width divided by height; for example, an 800x600 picture gives 1.333…, so
		' the thumbnail is 160 wide and 120 high.
		Dim ratio As Decimal = provImage.Width / provImage.Height
		Screenshot = provImage.GetThumbnailImage(160, Convert.ToInt32(160 / ratio), cb, IntPtr.Zero)
		Pict.Image = Screenshot
		' Drawing through the 160x160 zoomed PictureBox fits every thumbnail into the same square
		' canvas; the 160x120 example is centered with empty bands above and below.
		Dim thumbBitmap = New Bitmap(Pict.ClientSize.Width, Pict.ClientSize.Height)
		Pict.DrawToBitmap(thumbBitmap, Pict.ClientRectangle)
		' The image number, as a string, becomes the image list key for later lookups.
		PicturesImageList.Images.Add(CStr(Imagenumber), thumbBitmap)
		Screenshot.Dispose()
		Pict.Dispose()
		provImage.Dispose()
		' The stream is disposed last because a Bitmap built from a stream needs that stream open
		' for as long as the Bitmap is in use.
		PictureStream.Dispose()
	End Sub
    Private Sub SongDetails_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' MousePosition is in screen coordinates; IndexFromPoint needs client coordinates and
        ' returns -1 when no row is under the point.
        Dim hovered = SongDetails.PointToClient(MousePosition)
        Dim n As Integer = SongDetails.IndexFromPoint(hovered)
        If n > -1 Then 'inside text area
            Dim txt = SongDetails.Items(n).ToString
            Dim gr = SongDetails.CreateGraphics
            Dim strSize As SizeF = gr.MeasureString(txt, SongDetails.Font)
            ' The tooltip appears only when the row text is wider than the visible area; the empty
            ' string clears a tooltip left by an earlier row.
            If strSize.Width > SongDetails.ClientRectangle.Width Then
                ToolTip.SetToolTip(SongDetails, txt)
            Else
                ToolTip.SetToolTip(SongDetails, "")
            End If
            gr.Dispose()
        End If
    End Sub
    Private Sub ContestsListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContestsListView.DoubleClick
        ' Val reads only the leading numeric part of the item text, which is passed to
        ' DisplayContests as the contest number before the dialog opens.
        EditOnlyNames.DisplayContests(CInt(Val(ContestsListView.SelectedItems(0).Text)))
        EditOnlyNames.ShowDialog()
    End Sub
    Private Sub ContestsListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContestsListView.SelectedIndexChanged
        ' With several rows selected, CreateContestPage runs once per row, in selected-index
        ' order.
        For Each item As Integer In ContestsListView.SelectedIndices
            CreateContestPage(ContestsListView.Items(item).Text)
        Next
    End Sub
End Class
