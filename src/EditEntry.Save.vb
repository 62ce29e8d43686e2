Imports System.IO
Imports System.Text
Imports System.Xml

Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The multimedia list the context menu was opened on.
    ''' </summary>
    Private MenuList As ListView

#Region "Save"

    ''' <summary>
    ''' Saves the dialog, the inverse of DisplayEntry: a new MainEntries row when IDText is empty,
    ''' else the shown one; the name lists as comma-joined Artists IDs; the semifinal and final
    ''' results only for the rounds checked; the type unless CheckBox1 is set; the semifinal number
    ''' in Picture 1; the notes and the lyrics file; then the multimedia rows, the queued
    ''' deletions first.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim Entry As ContestsDataSet.MainEntriesRow
        Dim EntryFolder As String = RealDirectoryPath() & "Countries\" & CountriesComboBox.Text & "\"

        If YearText.Text = "" Or CountriesComboBox.Text = "" Or SongTitleText.Text = "" Then
            MsgBox(MainWindow.TranslateLine("TextRequiredFieldNotFilled"), MsgBoxStyle.Critical, "Fill all fields")
            Exit Sub
        End If
        If IDText.Text = "" Then
            Entry = MainWindow.ContestsDataSet.MainEntries.NewMainEntriesRow()
        Else
            Entry = MainWindow.ContestsDataSet.MainEntries.FindByID(CInt(IDText.Text))
        End If
        Entry.Year = CInt(YearText.Text)
        Entry.Country = CountriesComboBox.Text
        Entry.SongTitle = SongTitleText.Text
        SetNameIDs(Entry, "ArtistID", ArtistText)
        SetNameIDs(Entry, "ComposerID", ComposerText)
        SetNameIDs(Entry, "LyricistID", LyricistText)
        If GoesSemiCheckBox.Checked Then
            Entry.PositionSemiFinal = CByte(PositionNumeric.Value)
            Entry.PointsSemiFinal = CShort(PointsNumeric.Value)
            Entry.PlaceAppearSemi = CByte(PlaceAppearSemiNumeric.Value)
        Else
            Entry.SetPositionSemiFinalNull()
            Entry.SetPointsSemiFinalNull()
            Entry.SetPlaceAppearSemiNull()
        End If
        If GoesFinalCheckBox.Checked Then
            Entry.Position = CByte(PositionNumeric2.Value)
            Entry.Points = CShort(PointsNumeric2.Value)
            Entry.PlaceAppearFinal = CByte(PlaceAppearFinalNumeric.Value)
        Else
            Entry.SetPositionNull()
            Entry.SetPointsNull()
            Entry.SetPlaceAppearFinalNull()
        End If
        If CheckBox1.Checked Then
            Entry.SetTypeIDNull()
        Else
            Entry.TypeID = TrackBar1.Value
        End If
        ' Picture 1 holds the semifinal number, 1-based.
        If SFNumberComboBox.SelectedIndex < 0 Then
            Entry.SetPicture_1Null()
        Else
            Entry.Picture_1 = CStr(SFNumberComboBox.SelectedIndex + 1)
        End If
        ' Notes too long for the column, or kept in a file already ("Ex"), go to
        ' Countries\<country>\<year>notes.txt, where DisplayEntry reads them.
        If NotesText.Text = "" Then
            Entry.SetNotesNull()
        ElseIf Len(NotesText.Text) > MainWindow.ContestsDataSet.MainEntries.NotesColumn.MaxLength Or (Not Entry.IsNotesNull AndAlso Entry.Notes = "Ex") Then
            My.Computer.FileSystem.CreateDirectory(EntryFolder)
            My.Computer.FileSystem.WriteAllText(EntryFolder & YearText.Text & "notes.txt", NotesText.Text, False, Encoding.UTF8)
            Entry.Notes = "Ex"
        Else
            Entry.Notes = NotesText.Text
        End If
        If LyricsText.Text <> "" Then
            My.Computer.FileSystem.CreateDirectory(EntryFolder)
            My.Computer.FileSystem.WriteAllText(EntryFolder & YearText.Text & ".txt", LyricsText.Text, False, Encoding.UTF8)
        ElseIf My.Computer.FileSystem.FileExists(EntryFolder & YearText.Text & ".txt") Then
            My.Computer.FileSystem.DeleteFile(EntryFolder & YearText.Text & ".txt")
        End If

        Try
            ' A country typed in that is not known yet joins the Countries table, as a package's do.
            If MainWindow.ContestsDataSet.Countries.FindByCountry_Name(Entry.Country) Is Nothing Then
                MainWindow.ContestsDataSet.Countries.AddCountriesRow(Entry.Country)
                MainWindow.CountriesTableAdapter.Update(MainWindow.ContestsDataSet.Countries)
                MainWindow.RefreshLeftPanels()
            End If
            If Entry.RowState = DataRowState.Detached Then MainWindow.ContestsDataSet.MainEntries.AddMainEntriesRow(Entry)
            Me.Validate()
            MainWindow.MainEntriesBindingSource.EndEdit()
            MainWindow.MainEntriesTableAdapter.Update(MainWindow.ContestsDataSet.MainEntries)
            MainWindow.MainEntriesTableAdapter.Fill(MainWindow.ContestsDataSet.MainEntries)

            For Each ID As Object In MultimediaToDeleteListbox.Items
                Dim Deleted As ContestsDataSet.MultimediaRow = MainWindow.ContestsDataSet.Multimedia.FindByID(CInt(ID))
                If Deleted IsNot Nothing Then Deleted.Delete()
            Next
            MainWindow.MultimediaTableAdapter.Update(MainWindow.ContestsDataSet.Multimedia)
            MultimediaToDeleteListbox.Items.Clear()
        Catch ex As Exception
            MsgBox(MainWindow.TranslateLine("TextUpdateFailed") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Update Failed")
            Exit Sub
        End Try
        SaveMultimedia(PicturesThumbnails, "Picture")
        SaveMultimedia(AddMusicText, "Music")
        SaveMultimedia(AddVideoText, "Video")

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The IDs of a name list, joined with commas; null for an empty list.
    ''' </summary>
    Private Sub SetNameIDs(ByVal Entry As ContestsDataSet.MainEntriesRow, ByVal Column As String, ByVal Names As ListView)
        If Names.Items.Count = 0 Then
            Entry(Column) = DBNull.Value
        Else
            Entry(Column) = String.Join(",", Names.Items.Cast(Of ListViewItem).Select(Function(Name) Name.SubItems(1).Text))
        End If
    End Sub

    ''' <summary>
    ''' Each row of a multimedia list through AddMultimediaToDatabase: a new one (Tag "") is added,
    ''' a loaded one (Tag its ID) rewritten. A video row carries its start time and duration too.
    ''' </summary>
    Private Sub SaveMultimedia(ByVal List As ListView, ByVal Type As String)
        For Each Item As ListViewItem In List.Items
            If Type = "Video" Then
                MainWindow.AddMultimediaToDatabase(CStr(Item.Tag), CountriesComboBox.Text, YearText.Text, Type, Item.Text, Item.SubItems(2).Text, Item.SubItems(3).Text, Item.SubItems(1).Text)
            Else
                MainWindow.AddMultimediaToDatabase(CStr(Item.Tag), CountriesComboBox.Text, YearText.Text, Type, Item.Text, , , Item.SubItems(1).Text)
            End If
        Next
    End Sub

#End Region

#Region "Names"

    Private Sub Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add.Click
        AddName(ArtistText)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AddName(ComposerText)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        AddName(LyricistText)
    End Sub

    ''' <summary>
    ''' The composers are the artists.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        For Each Name As ListViewItem In ArtistText.Items
            AddNameItem(ComposerText, Name.Text, Name.SubItems(1).Text)
        Next
    End Sub

    ''' <summary>
    ''' The lyricists are the composers.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For Each Name As ListViewItem In ComposerText.Items
            AddNameItem(LyricistText, Name.Text, Name.SubItems(1).Text)
        Next
    End Sub

    ''' <summary>
    ''' A name chosen or created in AddNames joins the list, and the hidden list that maps names to
    ''' IDs.
    ''' </summary>
    Private Sub AddName(ByVal Names As ListView)
        If AddNames.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            AddNameItem(Names, AddNames.NameName.Text, AddNames.NameID.Text)
            AddNameItem(ArtistTextHidden, AddNames.NameName.Text, AddNames.NameID.Text)
        End If
    End Sub

    ''' <summary>
    ''' A name row, the ID in sub-item 1 as DisplayEntry adds them; an ID the list has is skipped.
    ''' </summary>
    Private Sub AddNameItem(ByVal Names As ListView, ByVal Name As String, ByVal ID As String)
        If Not Names.Items.Cast(Of ListViewItem).Any(Function(Item) Item.SubItems(1).Text = ID) Then
            Names.Items.Add(Name).SubItems.Add(ID)
        End If
    End Sub

    Private Sub NameList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArtistText.KeyUp, ComposerText.KeyUp, LyricistText.KeyUp
        Dim Names As ListView = CType(sender, ListView)
        If e.KeyCode = Keys.Delete And Names.SelectedItems.Count > 0 Then Names.SelectedItems(0).Remove()
    End Sub

#End Region

#Region "Multimedia"

    Private Sub MultimediaOptionsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MultimediaOptionsContextMenuStrip.Opening
        MenuList = CType(MultimediaOptionsContextMenuStrip.SourceControl, ListView)
        EditToolStripMenuItem.Enabled = MenuList.SelectedItems.Count > 0
        DeleteToolStripMenuItem.Enabled = MenuList.SelectedItems.Count > 0
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        If MenuList Is PicturesThumbnails Then
            MultimediaOpsAddPicture()
        ElseIf MenuList Is AddMusicText Then
            MultimediaOpsAddMusic()
        Else
            MultimediaOpsAddVideo()
        End If
    End Sub

    Private Sub AddOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddOnlineToolStripMenuItem.Click
        If MenuList Is PicturesThumbnails Then
            MultimediaOpsAddOnlinePicture()
        ElseIf MenuList Is AddMusicText Then
            MultimediaOpsAddOnlineMusic()
        Else
            MultimediaOpsAddYTVideo()
        End If
    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        MultimediaOpsEdit(MenuList)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        MultimediaOpsDelete(MenuList)
    End Sub

    Private Sub MediaList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddMusicText.DoubleClick, AddVideoText.DoubleClick
        MultimediaOpsEdit(CType(sender, ListView))
    End Sub

    Private Sub MediaList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AddMusicText.KeyUp, AddVideoText.KeyUp
        If e.KeyCode = Keys.Delete Then MultimediaOpsDelete(CType(sender, ListView))
    End Sub

    ''' <summary>
    ''' The chosen picture is previewed beside the lists; music and video show none.
    ''' </summary>
    Private Sub PicturesThumbnails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicturesThumbnails.SelectedIndexChanged
        PictureBox1.Visible = PicturesThumbnails.SelectedItems.Count > 0
        If PictureBox1.Visible Then
            Dim Picture As String = FilenameUnited(PicturesThumbnails.SelectedItems(0).Text, "Picture")
            If IsURL(Picture) Then
                PictureBox1.Image = RemoteImageToPicture(Picture)
            ElseIf My.Computer.FileSystem.FileExists(Picture) Then
                Dim PictureStream As New FileStream(Picture, FileMode.Open, FileAccess.Read)
                PictureBox1.Image = New Bitmap(Image.FromStream(PictureStream))
                PictureStream.Dispose()
            Else
                PictureBox1.Image = My.Resources.nopicfound
            End If
        End If
    End Sub

    Private Sub MediaList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddMusicText.SelectedIndexChanged, AddVideoText.SelectedIndexChanged
        PictureBox1.Visible = False
    End Sub

    Private Sub LinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkToolStripMenuItem.Click
        LinkDroppedFiles(False)
    End Sub

    Private Sub CopyAndLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAndLinkToolStripMenuItem.Click
        LinkDroppedFiles(True)
    End Sub

    ''' <summary>
    ''' The files dropped on a list (DropWhat 1 pictures, 2 music, 3 video) join it; to copy them,
    ''' each is first copied into the folder of its type and the copy linked.
    ''' </summary>
    Private Sub LinkDroppedFiles(ByVal Copy As Boolean)
        Dim Type As String = {"Picture", "Music", "Video"}(DropWhat - 1)
        Dim List As ListView = {PicturesThumbnails, AddMusicText, AddVideoText}(DropWhat - 1)
        For Each Dropped As String In DropFilename
            Dim FileName As String = Dropped
            If Copy Then
                FileName = ApplySlash({DirForPic, DirForMusic, DirForVideo}(DropWhat - 1)) & Path.GetFileName(Dropped)
                My.Computer.FileSystem.CopyFile(Dropped, FileName, True)
            End If
            AddLink(List, FilenameSeparated(FileName, Type), "")
        Next
    End Sub

    ''' <summary>
    ''' A new row of a multimedia list, shaped as the Ops add theirs: the link, its description
    ''' (and an empty start time and duration for a video), Tag "" until it is saved. An empty
    ''' link, or one the Multimedia table or the list has already, is skipped.
    ''' </summary>
    Private Sub AddLink(ByVal List As ListView, ByVal Link As String, ByVal Description As String)
        If Link = "" OrElse MultimediaFileExists(Link) OrElse List.Items.Cast(Of ListViewItem).Any(Function(Item) Item.Text = Link) Then Exit Sub
        With List.Items.Add(Link)
            .ToolTipText = Link
            .SubItems.Add(Description)
            If List Is AddVideoText Then
                .SubItems.Add("")
                .SubItems.Add("")
            End If
            .Tag = ""
        End With
    End Sub

    ''' <summary>
    ''' Asks for the selected row's new link and description. A link the Multimedia table has
    ''' already is not taken; the Tag stays, so a loaded row is rewritten when the entry is saved.
    ''' </summary>
    Private Sub MultimediaOpsEdit(ByVal List As ListView)
        If List.SelectedItems.Count = 0 Then Exit Sub
        Dim Item As ListViewItem = List.SelectedItems(0)
        Dim NewLink As String = InputBox(MainWindow.TranslateLine("TextLink"), "LanveLin: " & MainWindow.TranslateLine("TextEdit"), Item.Text)
        If NewLink = "" Then Exit Sub
        If MultimediaFileExists(NewLink) = False Then
            Item.Text = NewLink
            Item.ToolTipText = NewLink
        End If
        Item.SubItems(1).Text = InputBox(MainWindow.TranslateLine("TextDescription"), "LanveLin: " & MainWindow.TranslateLine("TextEdit"), Item.SubItems(1).Text)
    End Sub

    ''' <summary>
    ''' Removes the selected row; a loaded one (Tag its ID) is queued, and its Multimedia row
    ''' deleted when the entry is saved.
    ''' </summary>
    Private Sub MultimediaOpsDelete(ByVal List As ListView)
        If List.SelectedItems.Count = 0 Then Exit Sub
        If CStr(List.SelectedItems(0).Tag) <> "" Then MultimediaToDeleteListbox.Items.Add(CStr(List.SelectedItems(0).Tag))
        List.SelectedItems(0).Remove()
    End Sub

    ''' <summary>
    ''' The year's multimedia feed, as the contest menu's Download multimedia reads it: this
    ''' country's links join the lists and are saved with the entry.
    ''' </summary>
    Private Sub DownloadInfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadInfoButton.Click
        Dim Feed As String = RealDirectoryPath() & "mf.xml"
        Me.Cursor = Cursors.WaitCursor
        Try
            My.Computer.Network.DownloadFile("http://data-feed.example/data/" & YearText.Text & ".esx", Feed, "", "", False, 10000, True)
            Dim Reader As New XmlTextReader(Feed)
            Do While Reader.Read()
                If Reader.NodeType = XmlNodeType.Element AndAlso Reader.Name = "MultiFile" AndAlso Reader.GetAttribute("Country") = CountriesComboBox.Text Then
                    Select Case Reader.GetAttribute("Type")
                        Case "Picture" : AddLink(PicturesThumbnails, Reader.GetAttribute("Link"), Reader.GetAttribute("Description"))
                        Case "Music" : AddLink(AddMusicText, Reader.GetAttribute("Link"), Reader.GetAttribute("Description"))
                        Case "Video" : AddLink(AddVideoText, Reader.GetAttribute("Link"), Reader.GetAttribute("Description"))
                    End Select
                End If
            Loop
            Reader.Close()
            My.Computer.FileSystem.DeleteFile(Feed)
        Catch ex As Exception
            MsgBox(MainWindow.TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Enabling"

    ''' <summary>
    ''' CheckBox1 is set when the entry has no type, so the track bar then does not count.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TrackBar1.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub GoesSemiCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoesSemiCheckBox.CheckedChanged
        GroupBox2.Enabled = GoesSemiCheckBox.Checked
        PlaceAppearSemiNumeric.Enabled = GoesSemiCheckBox.Checked
    End Sub

    Private Sub GoesFinalCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoesFinalCheckBox.CheckedChanged
        GroupBox6.Enabled = GoesFinalCheckBox.Checked
        PlaceAppearFinalNumeric.Enabled = GoesFinalCheckBox.Checked
    End Sub

    ''' <summary>
    ''' From 2008 there are two semifinals, so the semifinal number is asked for.
    ''' </summary>
    Private Sub YearText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearText.TextChanged
        SFNumberComboBox.Enabled = Val(YearText.Text) >= 2008
        DownloadInfoButton.Enabled = YearText.Text <> "" And CountriesComboBox.Text <> ""
    End Sub

    Private Sub CountriesComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountriesComboBox.TextChanged
        DownloadInfoButton.Enabled = YearText.Text <> "" And CountriesComboBox.Text <> ""
    End Sub

#End Region

End Class
