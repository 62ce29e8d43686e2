''' <summary>
''' The multimedia of a whole contest: the Multimedia rows with Country 'Contest' and the contest
''' year, listed by type. Callers set Tag to the year, call DisplayEntry and show the dialog. Every
''' change is written to the database at once, since neither caller looks at the dialog result.
''' </summary>
Public Class ContestMultimedia

    ''' <summary>
    ''' The list whose context menu was opened last; its Tag is the type of the rows it shows.
    ''' </summary>
    Private MenuList As ListView

    ''' <summary>
    ''' The item shown in the link and description boxes; its Tag is the Multimedia row ID.
    ''' </summary>
    Private SelectedMultimedia As ListViewItem

    Private Sub ContestMultimedia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Text = MainWindow.TranslateLine("TextPictures")
        GroupBox2.Text = MainWindow.TranslateLine("TextMusic")
        GroupBox3.Text = MainWindow.TranslateLine("TextVideo")
        For Each MediaList As ListView In New ListView() {PicturesList, MusicList, VideoList}
            MediaList.Columns(0).Text = MainWindow.TranslateLine("TextLink")
            MediaList.Columns(1).Text = MainWindow.TranslateLine("TextDescription")
        Next
        Label1.Text = MainWindow.TranslateLine("TextLink")
        Label2.Text = MainWindow.TranslateLine("TextDescription")
        AddToolStripMenuItem.Text = MainWindow.TranslateLine("TextAddFile")
        AddOnlineToolStripMenuItem.Text = MainWindow.TranslateLine("TextAddOnline")
        DeleteToolStripMenuItem.Text = MainWindow.TranslateLine("TextDelete")
        SaveButton.Text = MainWindow.TranslateLine("TextSave")
        OK_Button.Text = MainWindow.TranslateLine("TextOK")
    End Sub

    Public Sub DisplayEntry(ByVal year As String)
        Me.Text = MainWindow.TranslateLine("TextMultimedia") & " " & year
        FillList(PicturesList, year)
        FillList(MusicList, year)
        FillList(VideoList, year)
        SelectedMultimedia = Nothing
        LinkTextBox.Text = ""
        DescriptionTextBox.Text = ""
        SaveButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists the contest's rows of the list's type: link (column 3), description (column 6) and
    ''' the row ID (column 0) in the item Tag.
    ''' </summary>
    Private Sub FillList(ByVal MediaList As ListView, ByVal year As String)
        Dim MyView As New DataView(MainWindow.ContestsDataSet.Multimedia)
        MyView.RowFilter = "Country = 'Contest' and ContestYear = '" & year & "' and Type = '" & MediaList.Tag & "'"
        MediaList.Items.Clear()
        For J As Integer = 0 To MyView.Count - 1
            MediaList.Items.Add(MyView.Item(J)(3).ToString)
            MediaList.Items(J).ToolTipText = MyView.Item(J)(3).ToString
            MediaList.Items(J).SubItems.Add(MyView.Item(J)(6).ToString)
            MediaList.Items(J).Tag = MyView.Item(J)(0)
        Next J
    End Sub

    Private Sub MediaList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicturesList.SelectedIndexChanged, MusicList.SelectedIndexChanged, VideoList.SelectedIndexChanged
        Dim MediaList As ListView = sender
        If MediaList.SelectedItems.Count > 0 Then
            SelectedMultimedia = MediaList.SelectedItems(0)
            LinkTextBox.Text = SelectedMultimedia.Text
            DescriptionTextBox.Text = SelectedMultimedia.SubItems(1).Text
            SaveButton.Enabled = True
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim MultimediaRow As ContestsDataSet.MultimediaRow = MainWindow.ContestsDataSet.Multimedia.FindByID(SelectedMultimedia.Tag)
        ' Start time and duration are passed on unchanged, as an empty value would clear them.
        MainWindow.AddMultimediaToDatabase(SelectedMultimedia.Tag, "Contest", Me.Tag, MultimediaRow.Type, LinkTextBox.Text, MultimediaRow("StartTime").ToString, MultimediaRow("Duration").ToString, DescriptionTextBox.Text)
        DisplayEntry(Me.Tag)
    End Sub

    Private Sub MultimediaOptionsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MultimediaOptionsContextMenuStrip.Opening
        MenuList = MultimediaOptionsContextMenuStrip.SourceControl
        DeleteToolStripMenuItem.Enabled = MenuList.SelectedItems.Count > 0
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        Select Case MenuList.Tag
            Case "Picture"
                OpenFileDialog1.Filter = FilesSupportedPic
            Case "Music"
                OpenFileDialog1.Filter = FilesSupportedSound
            Case "Video"
                OpenFileDialog1.Filter = FilesSupportedVideos
        End Select
        OpenFileDialog1.Title = "LanveLin: " & MainWindow.TranslateLine("TextChooseFile")
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Files in the type's folder are stored relative to it; a link already in the table
            ' is not added again.
            For Each FileName As String In OpenFileDialog1.FileNames
                MainWindow.AddMultimediaToDatabase("", "Contest", Me.Tag, MenuList.Tag, FilenameSeparated(FileName, MenuList.Tag))
            Next
            DisplayEntry(Me.Tag)
        End If
    End Sub

    Private Sub AddOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddOnlineToolStripMenuItem.Click
        AddOnline.ClearAll()
        If AddOnline.ShowDialog() = DialogResult.OK Then
            ' Each address typed is added with the type of its box.
            If AddOnline.AddPictureURLTextBox.Text <> "" Then
                MainWindow.AddMultimediaToDatabase("", "Contest", Me.Tag, "Picture", AddOnline.AddPictureURLTextBox.Text)
            End If
            If AddOnline.AddMusicURLTextBox.Text <> "" Then
                MainWindow.AddMultimediaToDatabase("", "Contest", Me.Tag, "Music", AddOnline.AddMusicURLTextBox.Text)
            End If
            If AddOnline.AddVideoURLTextBox.Text <> "" Then
                MainWindow.AddMultimediaToDatabase("", "Contest", Me.Tag, "Video", AddOnline.AddVideoURLTextBox.Text)
            End If
            DisplayEntry(Me.Tag)
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If MsgBox(MainWindow.TranslateLine("TextSure"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.Yes Then
            MainWindow.ContestsDataSet.Multimedia.FindByID(MenuList.SelectedItems(0).Tag).Delete()
            Try
                MainWindow.MultimediaTableAdapter.Update(MainWindow.ContestsDataSet.Multimedia)
                MainWindow.MultimediaTableAdapter.Fill(MainWindow.ContestsDataSet.Multimedia)
            Catch ex As Exception
                MsgBox(MainWindow.TranslateLine("TextOperationFailed") & vbCr & ex.Message, MsgBoxStyle.Critical, "Deletion failed")
            End Try
            DisplayEntry(Me.Tag)
        End If
    End Sub

End Class
