' Opens the pictures and sounds that the main window lists, treating each item's Tag as either a
' URL or a local path. The two thumbnail-list double-click handlers load the one chosen picture
' into the shared Viewer form, size that form to the primary screen's working area, center the
' image and show it modally. When ShowViewer is off, they hand the Tag to the shell instead. The
' two sound drop-down handlers start the chosen item through the shell, and the entry handler also
' shows scrolled lyrics using the country and year held in EntryButtonsSound.Tag. Tags that are
' neither URLs nor existing files are ignored by the picture handlers and reported in a message
' box by the sound handlers.
Imports LanveLin.My
Imports LanveLin.My.Resources
Imports System.IO



Imports LanveLin.ES
Imports LanveLin.BrowserLanguage


Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Menu entry buttons"
    ''' <summary>
    ''' Its Tag is read by EntrySound_DropDownItemClicked and split on "@", with field 0 used as the
    ''' country and field 1 as the year.
    ''' </summary>
    Public EntryButtonsSound As System.Windows.Forms.ToolStripDropDownButton
#End Region

#Region "Palette"
    ''' <summary>
    ''' Each item's Tag holds the picture's URL or local path, and the double-click handler reads
    ''' the Tag of the first selected item.
    ''' </summary>
    Public PicturesThumbList As System.Windows.Forms.ListView

    ''' <summary>
    ''' The Tag is tested as a URL before it is tested as a file, so a string that passes IsURL
    ''' never reaches FileExists; a Tag that passes neither test makes the double-click do nothing.
    ''' The handler reads SelectedItems(0), so it relies on an item being selected when the event
    ''' fires.
    ''' </summary>
    Private Sub PicturesThumbList_DoubleClick(sender As Object, e As EventArgs)

        If IsURL(PicturesThumbList.SelectedItems(0).Tag.ToString) Then

            If ShowViewer Then

                ' Viewer is shared between both thumbnail lists, so clearing its list first
                ' ensures only the clicked picture is loaded, not whatever an earlier viewing left
                ' behind.
                Viewer.FilesToOpen.Items.Clear()
                Cursor = Cursors.WaitCursor

                Viewer.FilesToOpen.Items.Add(PicturesThumbList.SelectedItems(0).Tag)

                If Viewer.FilesToOpen.Items.Count > 0 Then

                    ' The working area excludes the taskbar, so the viewer fills the usable part
                    ' of the primary screen.
                    Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
                    Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height

                    ' Toolbar items 0 and 1 are enabled only when more than one file is listed;
                    ' with the single entry added above, they end up disabled.
                    If Viewer.FilesToOpen.Items.Count > 1 Then
                        Viewer.ToolStrip1.Items(0).Enabled = True
                        Viewer.ToolStrip1.Items(1).Enabled = True
                    Else
                        Viewer.ToolStrip1.Items(0).Enabled = False
                        Viewer.ToolStrip1.Items(1).Enabled = False
                    End If

                    Viewer.FilesToOpen.SelectedIndex = 0
                    ' The URL branch gets its image from RemoteImageToPicture rather than from a
                    ' file stream.
                    Viewer.PictureViewer.Image = RemoteImageToPicture(Viewer.FilesToOpen.Items.Item(0).ToString, False)

                    ' Undocking and switching to AutoSize make the PictureBox take the image's own
                    ' size, which the centering below compares against the panel.
                    Viewer.PictureViewer.Dock = DockStyle.None
                    Viewer.PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize

                    ' A picture narrower than the panel is centered: a panel of 800 and an image
                    ' of 500 give Left 150, and because the Double quotient is rounded on
                    ' assignment, 801 and 500 give 150.5, which becomes 150. A wider picture is
                    ' pinned at 0 so its left edge stays visible.
                    If Viewer.PicturePanel.Width > Viewer.PictureViewer.Width Then
                        Viewer.PictureViewer.Left = (Viewer.PicturePanel.Width - Viewer.PictureViewer.Width) / 2
                    Else
                        Viewer.PictureViewer.Left = 0
                    End If

                    If Viewer.PicturePanel.Height > Viewer.PictureViewer.Height Then
                        Viewer.PictureViewer.Top = (Viewer.PicturePanel.Height - Viewer.PictureViewer.Height) / 2
                    Else
                        Viewer.PictureViewer.Top = 0
                    End If

                    Viewer.Text = "LanveLin Photo Viewer: " & UCase(PicturesThumbList.SelectedItems(0).Tag)
                    ' ShowDialog blocks until the viewer closes, so the wait cursor stays on the
                    ' main window the whole time the picture is shown and is reset only
                    ' afterwards.
                    Viewer.ShowDialog()

                End If

                Cursor = Cursors.Default

            Else
                Cursor = Cursors.WaitCursor
                ' Without the viewer, the Tag goes to the shell, which opens it with the program
                ' associated with the URL or file type.
                Process.Start(PicturesThumbList.SelectedItems(0).Tag)
                Cursor = Cursors.Default
            End If

        ElseIf My.Computer.FileSystem.FileExists(PicturesThumbList.SelectedItems(0).Tag) Then

            If ShowViewer Then

                Viewer.FilesToOpen.Items.Clear()
                Cursor = Cursors.WaitCursor

                Viewer.FilesToOpen.Items.Add(PicturesThumbList.SelectedItems(0).Tag)

                If Viewer.FilesToOpen.Items.Count > 0 Then

                    Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
                    Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height

                    If Viewer.FilesToOpen.Items.Count > 1 Then
                        Viewer.ToolStrip1.Items(0).Enabled = True
                        Viewer.ToolStrip1.Items(1).Enabled = True
                    Else
                        Viewer.ToolStrip1.Items(0).Enabled = False
                        Viewer.ToolStrip1.Items(1).Enabled = False
                    End If

                    Viewer.FilesToOpen.SelectedIndex = 0
                    ' An image made by Bitmap.FromStream needs its stream to stay open for as long
                    ' as the image lives, so the decoded picture is copied into a new Bitmap
                    ' before the stream is disposed; this keeps the file from staying locked while
                    ' the viewer shows it.
                    Dim picStream As New System.IO.FileStream(Viewer.FilesToOpen.Items.Item(0).ToString, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim pic As Image = New Bitmap(Bitmap.FromStream(picStream))
                    picStream.Dispose()
                    Viewer.PictureViewer.Image = pic

                    Viewer.PictureViewer.Dock = DockStyle.None
                    Viewer.PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize

                    If Viewer.PicturePanel.Width > Viewer.PictureViewer.Width Then
                        Viewer.PictureViewer.Left = (Viewer.PicturePanel.Width - Viewer.PictureViewer.Width) / 2
                    Else
                        Viewer.PictureViewer.Left = 0
                    End If

                    If Viewer.PicturePanel.Height > Viewer.PictureViewer.Height Then
                        Viewer.PictureViewer.Top = (Viewer.PicturePanel.Height - Viewer.PictureViewer.Height) / 2
                    Else
                        Viewer.PictureViewer.Top = 0
                    End If

                    Viewer.Text = "LanveLin Photo Viewer: " & UCase(PicturesThumbList.SelectedItems(0).Tag)
                    Viewer.ShowDialog()

                End If

                Cursor = Cursors.Default

            Else
                Cursor = Cursors.WaitCursor
                Process.Start(PicturesThumbList.SelectedItems(0).Tag)
                Cursor = Cursors.Default
            End If

        End If

    End Sub
#End Region

#Region "Multimedia"
    ''' <summary>
    ''' As with PicturesThumbList, each item's Tag holds a URL or a local path to a picture.
    ''' </summary>
    Public MultimediaPicturesThumbList As System.Windows.Forms.ListView

    ''' <summary>
    ''' Repeats the palette double-click handler step for step for the multimedia list, including
    ''' the URL-first test and the centering, so a change to one usually belongs in both.
    ''' </summary>
    Private Sub MultimediaPicturesThumbList_DoubleClick(sender As Object, e As EventArgs)

        If IsURL(MultimediaPicturesThumbList.SelectedItems(0).Tag.ToString) Then

            If ShowViewer Then

                Viewer.FilesToOpen.Items.Clear()
                Cursor = Cursors.WaitCursor

                Viewer.FilesToOpen.Items.Add(MultimediaPicturesThumbList.SelectedItems(0).Tag)

                If Viewer.FilesToOpen.Items.Count > 0 Then

                    Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
                    Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height

                    If Viewer.FilesToOpen.Items.Count > 1 Then
                        Viewer.ToolStrip1.Items(0).Enabled = True
                        Viewer.ToolStrip1.Items(1).Enabled = True
                    Else
                        Viewer.ToolStrip1.Items(0).Enabled = False
                        Viewer.ToolStrip1.Items(1).Enabled = False
                    End If

                    Viewer.FilesToOpen.SelectedIndex = 0
                    Viewer.PictureViewer.Image = RemoteImageToPicture(Viewer.FilesToOpen.Items.Item(0).ToString, False)

                    Viewer.PictureViewer.Dock = DockStyle.None
                    Viewer.PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize

                    If Viewer.PicturePanel.Width > Viewer.PictureViewer.Width Then
                        Viewer.PictureViewer.Left = (Viewer.PicturePanel.Width - Viewer.PictureViewer.Width) / 2
                    Else
                        Viewer.PictureViewer.Left = 0
                    End If

                    If Viewer.PicturePanel.Height > Viewer.PictureViewer.Height Then
                        Viewer.PictureViewer.Top = (Viewer.PicturePanel.Height - Viewer.PictureViewer.Height) / 2
                    Else
                        Viewer.PictureViewer.Top = 0
                    End If

                    Viewer.Text = "LanveLin Photo Viewer: " & UCase(MultimediaPicturesThumbList.SelectedItems(0).Tag)
                    Viewer.ShowDialog()

                End If

                Cursor = Cursors.Default

            Else
                Cursor = Cursors.WaitCursor
                Process.Start(MultimediaPicturesThumbList.SelectedItems(0).Tag)
                Cursor = Cursors.Default
            End If

        ElseIf My.Computer.FileSystem.FileExists(MultimediaPicturesThumbList.SelectedItems(0).Tag) Then

            If ShowViewer Then

                Viewer.FilesToOpen.Items.Clear()
                Cursor = Cursors.WaitCursor

                Viewer.FilesToOpen.Items.Add(MultimediaPicturesThumbList.SelectedItems(0).Tag)

                If Viewer.FilesToOpen.Items.Count > 0 Then

                    Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
                    Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height

                    If Viewer.FilesToOpen.Items.Count > 1 Then
                        Viewer.ToolStrip1.Items(0).Enabled = True
                        Viewer.ToolStrip1.Items(1).Enabled = True
                    Else
                        Viewer.ToolStrip1.Items(0).Enabled = False
                        Viewer.ToolStrip1.Items(1).Enabled = False
                    End If

                    Viewer.FilesToOpen.SelectedIndex = 0
                    ' Same stream-then-copy sequence as in the palette handler, so the file is
                    ' released before the viewer opens.
                    Dim picStream As New System.IO.FileStream(Viewer.FilesToOpen.Items.Item(0).ToString, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim pic As Image = New Bitmap(Bitmap.FromStream(picStream))
                    picStream.Dispose()
                    Viewer.PictureViewer.Image = pic

                    Viewer.PictureViewer.Dock = DockStyle.None
                    Viewer.PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize

                    If Viewer.PicturePanel.Width > Viewer.PictureViewer.Width Then
                        Viewer.PictureViewer.Left = (Viewer.PicturePanel.Width - Viewer.PictureViewer.Width) / 2
                    Else
                        Viewer.PictureViewer.Left = 0
                    End If

                    If Viewer.PicturePanel.Height > Viewer.PictureViewer.Height Then
                        Viewer.PictureViewer.Top = (Viewer.PicturePanel.Height - Viewer.PictureViewer.Height) / 2
                    Else
                        Viewer.PictureViewer.Top = 0
                    End If

                    Viewer.Text = "LanveLin Photo Viewer: " & UCase(MultimediaPicturesThumbList.SelectedItems(0).Tag)
                    Viewer.ShowDialog()

                End If

                Cursor = Cursors.Default

            Else
                Cursor = Cursors.WaitCursor
                Process.Start(MultimediaPicturesThumbList.SelectedItems(0).Tag)
                Cursor = Cursors.Default
            End If

        End If

    End Sub
#End Region

#Region "Sound"
    ''' <summary>
    ''' Plays the chosen recording and shows scrolling lyrics. EntryButtonsSound.Tag must hold at
    ''' least two fields separated by "@", the country and the year. Otherwise reading
    ''' CountryAndYear(1) throws before the item is even checked. The year is passed first and the
    ''' country second.
    ''' </summary>
    Private Sub EntrySound_DropDownItemClicked(sender As System.Object, _
                                               e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        ' The split runs before the clicked item is examined; field 0 is taken as the country and
        ' field 1 as the year.
        Dim CountryAndYear As String() = Split(EntryButtonsSound.Tag, "@")

        ' A URL is started directly with no existence check, while a local path must first pass
        ' the Dir test below.
        If IsURL(e.ClickedItem.Tag) Then
            Cursor = Cursors.WaitCursor
            Process.Start(e.ClickedItem.Tag)
            ' Process.Start returns once the player has been launched without waiting for playback
            ' to finish, so the lyrics appear alongside the recording.
            DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
            Cursor = Cursors.Default
        Else
            ' Dir returns the name of the first matching file or an empty string, so a nonempty
            ' result means the path exists. Dir also accepts wildcards, so a Tag containing * or ?
            ' passes whenever any file matches it.
            If Dir(e.ClickedItem.Tag) <> "" Then
                Cursor = Cursors.WaitCursor
                Process.Start(e.ClickedItem.Tag)
                DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
                Cursor = Cursors.Default
            Else
                ' The message body is translated through TranslateLine and followed by the path on
                ' a new line, but the caption stays the fixed English "File not found".
                MsgBox(TranslateLine("TextFileNotFound") + vbNewLine & e.ClickedItem.Tag, _
                       MsgBoxStyle.Critical, "File not found")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the entry sound handler without the lyrics step, so it never reads
    ''' EntryButtonsSound.Tag and needs no "@"-separated country and year.
    ''' </summary>
    Private Sub MultimediaSound_DropDownItemClicked(sender As System.Object, _
                                                    e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        If IsURL(e.ClickedItem.Tag) Then
            Cursor = Cursors.WaitCursor
            Process.Start(e.ClickedItem.Tag)
            Cursor = Cursors.Default
        Else
            If Dir(e.ClickedItem.Tag) <> "" Then
                Cursor = Cursors.WaitCursor
                Process.Start(e.ClickedItem.Tag)
                Cursor = Cursors.Default
            Else
                ' Reports a missing local file with the same translated text and path as the entry
                ' handler.
                MsgBox(TranslateLine("TextFileNotFound") + vbNewLine & e.ClickedItem.Tag, MsgBoxStyle.Critical, "File not found")
            End If
        End If

    End Sub
#End Region


End Class
