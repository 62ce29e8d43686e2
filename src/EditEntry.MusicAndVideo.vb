Imports System.IO
Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

    Private Sub AddMusicText_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddMusicText.DragDrop
        ' Text is tested before files, so a dropped link never reaches the file checks. Text that
        ' is not a URL falls through to the file checks.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            'Simply a URL with text. Pass it to the URL handler
            If IsURL(e.Data.GetData("Text").ToString) = True Then
                AddOnline.ClearAll()
                ' The flag is True only for the duration of the call below.
                URLFromDrag = True
                AddOnline.AddMusicURLTextBox.Text = e.Data.GetData("Text").ToString
                MultimediaOpsAddOnlineMusic()
                URLFromDrag = False
                Exit Sub
            End If
        End If

        ' FileDrop is read without a presence check, so non-URL text or an HTML-only drop fails
        ' here and lands in the Catch, which shows the same warning. Every dropped file's
        ' extension must be one of FilesSupportedSoundLite.
        Try
            'Add the music.
            If CType(e.Data.GetData(DataFormats.FileDrop), String()).All(Function(Dropped) FilesSupportedSoundLite.Split("|"c).Contains("*" & UCase(Path.GetExtension(Dropped)))) Then
                ' The kind (2 is music) and every dropped path are kept in fields so they outlive
                ' this event while the DroppedOperation menu is open.
                DropWhat = 2
                DropFilename = e.Data.GetData(DataFormats.FileDrop)
                DroppedOperation.Show(System.Windows.Forms.Cursor.Position)
            Else
                'It wasn't a URL with text @ all.
                MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
            End If
        Catch ex As Exception
            MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
        End Try
    End Sub

    Private Sub AddMusicText_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddMusicText.DragEnter
        ' File, HTML or text drags get the Copy effect; anything else shows the no-drop cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Or e.Data.GetDataPresent(DataFormats.Html) Or e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub AddVideoText_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddVideoText.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then
            'Simply a URL with text. Pass it to the URL handler
            If IsURL(e.Data.GetData("Text").ToString) = True Then
                AddOnline.ClearAll()
                URLFromDrag = True
                AddOnline.AddVideoURLTextBox.Text = e.Data.GetData("Text").ToString
                MultimediaOpsAddYTVideo()
                URLFromDrag = False
                Exit Sub
            End If
        End If

        ' Every dropped file's extension must be one of FilesSupportedVideosLite.
        Try
            'Add the videos.
            If CType(e.Data.GetData(DataFormats.FileDrop), String()).All(Function(Dropped) FilesSupportedVideosLite.Split("|"c).Contains("*" & UCase(Path.GetExtension(Dropped)))) Then
                ' 3 marks a video drop; the paths are kept the same way as for music.
                DropWhat = 3
                DropFilename = e.Data.GetData(DataFormats.FileDrop)
                DroppedOperation.Show(System.Windows.Forms.Cursor.Position)
            Else
                'It wasn't a URL with text @ all.
                MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
            End If
        Catch ex As Exception
            MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
        End Try
    End Sub

    Private Sub AddVideoText_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AddVideoText.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Or e.Data.GetDataPresent(DataFormats.Html) Or e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub MultimediaOpsAddMusic()
        Dim myStream As IO.Stream
        myStream = Nothing
        OpenFileDialog1.Filter = FilesSupportedSound
        OpenFileDialog1.Title = "LanveLin: " & MainWindow.TranslateLine("TextChooseFile")
        ' Clearing FileName stops the previous selection from showing again.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' OpenFile opens only the first selected file. It is a read check, and Finally
                ' closes it, while every name in FileNames is added.
                myStream = OpenFileDialog1.OpenFile
                Dim Counter As Integer
                If (myStream IsNot Nothing) Then
                    'Add the filenames. But first, completely strip the path information like I want it.
                    For Counter = 0 To OpenFileDialog1.FileNames.Count - 1
                        ' Names are compared after FilenameSeparated, so a file already known
                        ' under that name is skipped.
                        If MultimediaFileExists(FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Music")) = False Then
                            AddMusicText.Items.Add(FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Music"))
                            AddMusicText.Items(AddMusicText.Items.Count - 1).ToolTipText = FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Music")
                            ' Music rows get one empty sub-item and an empty Tag; video rows get
                            ' three. Keep these counts in step with the columns the lists use.
                            AddMusicText.Items(AddMusicText.Items.Count - 1).SubItems.Add("")
                            AddMusicText.Items(AddMusicText.Items.Count - 1).Tag = ""
                        End If
                    Next
                End If
            Catch Ex As Exception
                MessageBox.Show(MainWindow.TranslateLine("TextNotReadFromFile") & ": " & Ex.Message)
            Finally
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
            ' This runs even after an error because the Catch does not rethrow.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub MultimediaOpsAddOnlineMusic()
        If Not OnlineLinkGiven() Then Exit Sub
        AddLink(AddMusicText, AddOnline.AddMusicURLTextBox.Text, "")
    End Sub

    Private Sub MultimediaOpsAddVideo()
        Dim myStream As IO.Stream
        myStream = Nothing
        ' The dialog is shared with music, so Filter and Title are reset on every call.
        OpenFileDialog1.Filter = FilesSupportedVideos
        OpenFileDialog1.Title = "LanveLin: " & MainWindow.TranslateLine("TextChooseFile")
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.RestoreDirectory = True
        ' Cancel leaves both the list and the cursor unchanged.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                myStream = OpenFileDialog1.OpenFile
                Dim Counter As Integer
                If (myStream IsNot Nothing) Then
                    'Add the filenames. But first, completely strip the path information like I want it.
                    For Counter = 0 To OpenFileDialog1.FileNames.Count - 1
                        If MultimediaFileExists(FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Video")) = False Then
                            AddVideoText.Items.Add(FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Video"))
                            AddVideoText.Items(AddVideoText.Items.Count - 1).ToolTipText = FilenameSeparated(OpenFileDialog1.FileNames(Counter), "Video")
                            AddVideoText.Items(AddVideoText.Items.Count - 1).SubItems.Add("")
                            AddVideoText.Items(AddVideoText.Items.Count - 1).SubItems.Add("")
                            AddVideoText.Items(AddVideoText.Items.Count - 1).SubItems.Add("")
                            AddVideoText.Items(AddVideoText.Items.Count - 1).Tag = ""
                        End If
                    Next
                End If
            Catch Ex As Exception
                MessageBox.Show(MainWindow.TranslateLine("TextNotReadFromFile") & ": " & Ex.Message)
            Finally
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub MultimediaOpsAddYTVideo()
        Dim Link As String
        If Not OnlineLinkGiven() Then Exit Sub
        ' The stored link is what the players hand to the Flash control, so a YouTube watch page
        ' is kept in its /v/ form. Other links give "" there and are kept as they are.
        Link = YouTubeVideoNameDecode(AddOnline.AddVideoURLTextBox.Text)
        If Link = "" Then
            Link = AddOnline.AddVideoURLTextBox.Text
        End If
        AddLink(AddVideoText, Link, "")
    End Sub

End Class
