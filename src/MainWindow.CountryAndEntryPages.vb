Imports System.IO

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Country page"

    ''' <summary>
    ''' Builds the selected TabPanel2 page, or a new one, for a country: its flag, its name and its
    ''' entries over the years. The entry list has more than ten columns, the entry ID in column 7,
    ''' which is how the entry menu and the list handlers tell it from a contest page.
    ''' </summary>
    Public Sub CreateCountryPage(ByVal WhatCountry As String, ByVal NewTab As Boolean)
        Dim EntriesView As New DataView(ContestsDataSet.MainEntries)
        Dim GrpEntries As New GroupBox
        Dim Logos As New ImageList

        If NewTab Then AddTabToolStripMenuItem_Click(Me, EventArgs.Empty)
        TabPanel2.SelectedTab.Controls.Clear()
        TabPanel2.SelectedTab.Text = WhatCountry
        TabPanel2.SelectedTab.Name = "F" & WhatCountry
        TabPanel2.SelectedTab.ImageKey = TabPagesIcons.Images.Keys(1)
        TabPanel2.SelectedTab.BackColor = ES.WhatBackColor
        Me.Cursor = Cursors.WaitCursor

        With GrpEntries
            .Top = AddPageHeader(WhatCountry, WhatCountry) + 2
            .Left = 0
            .Width = TabPanel2.SelectedTab.Width - 20
            .Height = TabPanel2.SelectedTab.Height - .Top
            .ForeColor = ES.WhatTitleColor
            .Text = TranslateLine("TextEntries")
        End With

        Logos.ImageSize = New Size(27, 18)
        ' The page has one list; the semifinal ones that the entry menu looks at first are new and
        ' empty, as a contest page without semifinals leaves them.
        ListOfEntriesSemifinal = New ListView
        ListOfEntriesSemifinal2 = New ListView
        ListOfEntriesFinal = New ListView
        With ListOfEntriesFinal
            .Dock = DockStyle.Fill
            .View = View.Details
            .Columns.Add(TranslateLine("TextYear"), 70)
            .Columns.Add(TranslateLine("TextPosition"), 70)
            .Columns.Add(TranslateLine("TextSemifinal"), 70)
            .Columns.Add(TranslateLine("TextOrder"), 70)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Columns.Add(TranslateLine("TextPoints"), 70)
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextPictures"), 70)
            .Columns.Add(TranslateLine("TextMusic"), 70)
            .Columns.Add(TranslateLine("TextVideo"), 70)
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
            .SmallImageList = Logos
            .ForeColor = ES.WhatListColor
            .BackColor = ES.WhatBackColor
            .ContextMenuStrip = EntryContextMenu
        End With

        ' Single quotes are doubled because the name sits in a quoted filter literal.
        EntriesView.RowFilter = "Country = '" & WhatCountry.Replace("'", "''") & "'"
        EntriesView.Sort = "Year"
        ListOfEntriesFinal.BeginUpdate()
        For i As Integer = 0 To EntriesView.Count - 1
            Dim Entry As ContestsDataSet.MainEntriesRow = CType(EntriesView(i).Row, ContestsDataSet.MainEntriesRow)
            Logos.Images.Add(LeftPanelImage("Contests\Logos\" & Entry.Year & ".jpg"))
            With ListOfEntriesFinal.Items.Add(CStr(Entry.Year), i)
                .SubItems.Add(If(Entry.IsPositionNull, TranslateLine("TextNotAvailable"), ES.FormatLeadingZero(CStr(Entry.Position), 2)))
                .SubItems.Add(If(Entry.IsPositionSemiFinalNull, TranslateLine("TextNotAvailable"), ES.FormatLeadingZero(CStr(Entry.PositionSemiFinal), 2)))
                .SubItems.Add(If(Entry.IsPlaceAppearFinalNull, TranslateLine("TextNotAvailable"), ES.FormatLeadingZero(CStr(Entry.PlaceAppearFinal), 2)))
                .SubItems.Add(If(Entry.IsSongTitleNull, "", Entry.SongTitle))
                .SubItems.Add(If(Entry.IsArtistIDNull, "", NamesOfArtists(Entry.ArtistID)))
                .SubItems.Add(If(Entry.IsPointsNull, "", ES.FormatLeadingZero(CStr(Entry.Points), 3)))
                .SubItems.Add(CStr(Entry.ID))
                .SubItems.Add(MultimediaCount(WhatCountry, Entry.Year, "Picture"))
                .SubItems.Add(MultimediaCount(WhatCountry, Entry.Year, "Music"))
                .SubItems.Add(MultimediaCount(WhatCountry, Entry.Year, "Video"))
            End With
        Next
        ListOfEntriesFinal.EndUpdate()

        AddHandler ListOfEntriesFinal.DoubleClick, AddressOf ListOfEntries_DoubleClick
        AddHandler ListOfEntriesFinal.MouseUp, AddressOf ListOfEntries_MouseUp
        AddHandler ListOfEntriesFinal.ColumnClick, AddressOf ListOfEntriesFinal_ColumnClick

        ' The saved sort column and direction of the country pages apply, as the contest page
        ' applies its own.
        If ES.CountryEntriesSortAsc = False Then
            ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerDesc(ES.CountryEntriesSortBy)
            SetColumnHeaderImage(ListOfEntriesFinal, ES.CountryEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
        Else
            ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerAsc(ES.CountryEntriesSortBy)
            SetColumnHeaderImage(ListOfEntriesFinal, ES.CountryEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
        End If

        GrpEntries.Controls.Add(ListOfEntriesFinal)
        TabPanel2.SelectedTab.Controls.Add(GrpEntries)
        StatusStrip.Items(1).Text = TranslateLine("TextEntries") & ": " & CStr(ListOfEntriesFinal.Items.Count)
        StatusStrip.Items(2).Text = ""
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Entry page"

    ''' <summary>
    ''' Builds the selected TabPanel2 page, or a new one, for one entry: flag and title, a toolbar
    ''' (edit, refresh, music, video, points received and given), the details list and the
    ''' entry's pictures. An ID no longer in MainEntries leaves the page empty.
    ''' </summary>
    Public Sub CreateEntryPage(ByVal EntryID As Integer, ByVal NewTab As Boolean)
        Dim Entry As ContestsDataSet.MainEntriesRow = ContestsDataSet.MainEntries.FindByID(EntryID)
        Dim EntryButtons As New ToolStrip
        Dim EntryButtonsRefresh As New ToolStripButton
        Dim GrpPictures As New GroupBox

        If NewTab Then AddTabToolStripMenuItem_Click(Me, EventArgs.Empty)
        TabPanel2.SelectedTab.Controls.Clear()
        If Entry Is Nothing Then Exit Sub
        Dim Country As String = Entry.Country
        Dim Year As String = CStr(Entry.Year)
        TabPanel2.SelectedTab.Text = Country & " " & Year
        TabPanel2.SelectedTab.Name = "E" & EntryID
        TabPanel2.SelectedTab.ImageKey = TabPagesIcons.Images.Keys(2)
        TabPanel2.SelectedTab.BackColor = ES.WhatBackColor
        Me.Cursor = Cursors.WaitCursor

        EntryButtonsEdit = New ToolStripButton
        EntryButtonsSound = New ToolStripDropDownButton
        EntryButtonsVideo = New ToolStripDropDownButton
        EntryButtonsPointsR = New ToolStripButton
        EntryButtonsPointsG = New ToolStripButton
        With EntryButtons
            .Dock = DockStyle.None
            .Top = AddPageHeader(Country, Country & " " & Year & ": " & If(Entry.IsSongTitleNull, "", Entry.SongTitle)) + 2
            .Left = 0
            .Width = TabPanel2.SelectedTab.Width - 20
            .Items.AddRange({EntryButtonsEdit, EntryButtonsRefresh, EntryButtonsSound, EntryButtonsVideo, EntryButtonsPointsR, EntryButtonsPointsG})
            If ES.ThemeFile <> "" AndAlso Dir(ES.RealDirectoryPath & "Themes\" & ES.ThemeFile) <> "" Then .BackgroundImage = System.Drawing.Image.FromFile(ES.RealDirectoryPath & "Themes\" & ES.ThemeFile)
        End With
        SetEntryButton(EntryButtonsEdit, 0, "TextEdit", EntryID)
        SetEntryButton(EntryButtonsRefresh, 8, "TextRefresh", EntryID)
        SetEntryButton(EntryButtonsSound, 3, "TextMusic", Country & "@" & Year)
        SetEntryButton(EntryButtonsVideo, 4, "TextVideo", Country & "@" & Year)
        ' The points buttons hand the year and the country to the points tables, which read the
        ' year's scoresheet.
        SetEntryButton(EntryButtonsPointsR, 5, "TextPointsReceived", Year)
        SetEntryButton(EntryButtonsPointsG, 6, "TextPointsGiven", Country)
        EntryButtonsPointsR.Enabled = My.Computer.FileSystem.FileExists(ES.RealDirectoryPath & "Contests\Scoresheets\" & Year & ".txt")
        EntryButtonsPointsG.Enabled = EntryButtonsPointsR.Enabled
        FillMusicItems(EntryButtonsSound.DropDownItems, Country, Year)
        FillVideoItems(EntryButtonsVideo.DropDownItems, Country, Year)
        EntryButtonsSound.Enabled = EntryButtonsSound.DropDownItems.Count > 0
        EntryButtonsVideo.Enabled = EntryButtonsVideo.DropDownItems.Count > 0

        SongDetails = New ListBox
        With SongDetails
            .Top = EntryButtons.Top + EntryButtons.Height + 2
            .Left = 0
            .Width = (TabPanel2.SelectedTab.Width - 20) \ 2
            .Height = TabPanel2.SelectedTab.Height - .Top
            .BorderStyle = BorderStyle.None
            .ForeColor = ES.WhatListColor
            .BackColor = ES.WhatBackColor
            .Items.Add(TranslateLine("TextYear") & ": " & Year)
            .Items.Add(TranslateLine("TextCountry") & ": " & Country)
            .Items.Add(TranslateLine("TextSongTitle") & ": " & If(Entry.IsSongTitleNull, "", Entry.SongTitle))
            .Items.Add(TranslateLine("TextArtist") & ": " & If(Entry.IsArtistIDNull, "", NamesOfArtists(Entry.ArtistID)))
            .Items.Add(TranslateLine("TextComposer") & ": " & If(Entry.IsComposerIDNull, "", NamesOfArtists(Entry.ComposerID)))
            .Items.Add(TranslateLine("TextLyricist") & ": " & If(Entry.IsLyricistIDNull, "", NamesOfArtists(Entry.LyricistID)))
            .Items.Add(TranslateLine("TextFinal") & ": " & If(Entry.IsPositionNull, TranslateLine("TextNotAvailable"), TranslateLine("TextPosition") & " " & Entry.Position & ", " & TranslateLine("TextPoints") & " " & If(Entry.IsPointsNull, "", CStr(Entry.Points)) & ", " & TranslateLine("TextOrder") & " " & If(Entry.IsPlaceAppearFinalNull, "", CStr(Entry.PlaceAppearFinal))))
            ' Picture 1 holds the semifinal number.
            .Items.Add(TranslateLine("TextSemifinal") & If(Entry.IsPicture_1Null, "", " #" & Entry.Picture_1) & ": " & If(Entry.IsPositionSemiFinalNull, TranslateLine("TextNotAvailable"), TranslateLine("TextPosition") & " " & Entry.PositionSemiFinal & ", " & TranslateLine("TextPoints") & " " & If(Entry.IsPointsSemiFinalNull, "", CStr(Entry.PointsSemiFinal)) & ", " & TranslateLine("TextOrder") & " " & If(Entry.IsPlaceAppearSemiNull, "", CStr(Entry.PlaceAppearSemi))))
        End With

        With GrpPictures
            .Top = SongDetails.Top
            .Left = SongDetails.Width
            .Width = SongDetails.Width
            .Height = SongDetails.Height
            .ForeColor = ES.WhatTitleColor
            .Text = TranslateLine("TextPictures")
        End With

        PicturesImageList = New ImageList
        PicturesImageList.ImageSize = New Size(160, 160)
        PicturesImageList.ColorDepth = ColorDepth.Depth32Bit
        PicturesThumbList = New ListView
        With PicturesThumbList
            .View = View.LargeIcon
            .LargeImageList = PicturesImageList
            .ShowItemToolTips = True
            .Dock = DockStyle.Fill
            .BackColor = ES.WhatBackColor
        End With
        Dim MultimediaView As DataView = MultimediaOf(Country, Year, "Picture")
        For i As Integer = 0 To MultimediaView.Count - 1
            Dim Picture As String = ES.FilenameUnited(CStr(MultimediaView(i)("Link")), "Picture")
            ' Local files get their thumbnail drawn here; links go through the thumbnail cache.
            If ES.IsURL(Picture) Then
                PicturesImageList.Images.Add(CStr(i), ES.ThumbPicture(CStr(MultimediaView(i)("ID"))))
            ElseIf My.Computer.FileSystem.FileExists(Picture) Then
                CreateScreenThumb(Picture, i)
            Else
                PicturesImageList.Images.Add(CStr(i), My.Resources.nopicfound)
            End If
            With PicturesThumbList.Items.Add("", CStr(i))
                .Tag = Picture
                If Not IsDBNull(MultimediaView(i)("Description")) Then .ToolTipText = CStr(MultimediaView(i)("Description"))
            End With
        Next

        AddHandler EntryButtonsEdit.Click, AddressOf EditEntry_Click
        AddHandler EntryButtonsRefresh.Click, AddressOf RefreshEntry_Click
        AddHandler EntryButtonsSound.DropDownItemClicked, AddressOf EntrySound_DropDownItemClicked
        AddHandler EntryButtonsVideo.DropDownItemClicked, AddressOf EntryVideo_DropDownItemClicked
        AddHandler EntryButtonsPointsR.Click, AddressOf EntryPointsR_Click
        AddHandler EntryButtonsPointsG.Click, AddressOf EntryPointsG_Click
        AddHandler SongDetails.MouseMove, AddressOf SongDetails_MouseMove
        AddHandler PicturesThumbList.DoubleClick, AddressOf PicturesThumbList_DoubleClick

        GrpPictures.Controls.Add(PicturesThumbList)
        TabPanel2.SelectedTab.Controls.Add(EntryButtons)
        TabPanel2.SelectedTab.Controls.Add(SongDetails)
        TabPanel2.SelectedTab.Controls.Add(GrpPictures)
        StatusStrip.Items(1).Text = ""
        StatusStrip.Items(2).Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Puts a country's flag and a title across the top of the selected TabPanel2 page, as the
    ''' country and entry pages begin; returns the height the header takes.
    ''' </summary>
    Private Function AddPageHeader(ByVal Country As String, ByVal Title As String) As Integer
        Dim Flag As New PictureBox
        Dim Header As New Label

        With Flag
            .Top = 0
            .Left = 0
            .Width = 120
            .Height = 80
            .SizeMode = PictureBoxSizeMode.Zoom
            .Image = LeftPanelImage("Flags\S\" & Country & ".gif")
        End With

        With Header
            .Top = 0
            .Left = Flag.Width
            .Width = TabPanel2.SelectedTab.Width - .Left - 20
            .Height = Flag.Height
            .Font = Label1.Font
            .ForeColor = ES.WhatHeaderColor
            .TextAlign = ContentAlignment.MiddleCenter
            .Text = Title
        End With

        TabPanel2.SelectedTab.Controls.Add(Flag)
        TabPanel2.SelectedTab.Controls.Add(Header)
        Return Flag.Height
    End Function

    Private Sub SetEntryButton(ByVal Button As ToolStripItem, ByVal ImageIndex As Integer, ByVal TipCode As String, ByVal Tag As Object)
        Button.Image = ImagesForEntry.Images(ImageIndex)
        Button.ImageScaling = ToolStripItemImageScaling.None
        Button.ToolTipText = TranslateLine(TipCode)
        Button.Tag = Tag
    End Sub

    ''' <summary>
    ''' The music of a country and year as menu items: the description or a numbered name, a
    ''' network or computer icon, the file or link in the Tag, and disabled when a local file is
    ''' missing, as the contest page lists a contest's music.
    ''' </summary>
    Public Sub FillMusicItems(ByVal Items As ToolStripItemCollection, ByVal Country As String, ByVal Year As String)
        Dim MusicView As DataView = MultimediaOf(Country, Year, "Music")
        Items.Clear()
        For i As Integer = 0 To MusicView.Count - 1
            Dim Item As ToolStripItem = AddMultimediaItem(Items, MusicView(i), "TextMusic", i)
            Item.Tag = ES.FilenameUnited(CStr(MusicView(i)("Link")), "Music")
            Item.Enabled = ES.IsURL(CStr(Item.Tag)) OrElse My.Computer.FileSystem.FileExists(CStr(Item.Tag))
        Next
    End Sub

    ''' <summary>
    ''' The videos of a country and year as menu items; the Tag is the file or link, then its start
    ''' time and duration when they are set, joined with "@" as RunAVideo reads them.
    ''' </summary>
    Public Sub FillVideoItems(ByVal Items As ToolStripItemCollection, ByVal Country As String, ByVal Year As String)
        Dim VideoView As DataView = MultimediaOf(Country, Year, "Video")
        Items.Clear()
        For i As Integer = 0 To VideoView.Count - 1
            Dim Item As ToolStripItem = AddMultimediaItem(Items, VideoView(i), "TextVideo", i)
            Dim Video As String = ES.FilenameUnited(CStr(VideoView(i)("Link")), "Video")
            Item.Tag = Video
            If Not IsDBNull(VideoView(i)("StartTime")) Then Item.Tag = Item.Tag & "@" & VideoView(i)("StartTime")
            If Not IsDBNull(VideoView(i)("Duration")) Then Item.Tag = Item.Tag & "@" & VideoView(i)("Duration")
            Item.Enabled = ES.IsURL(Video) OrElse My.Computer.FileSystem.FileExists(Video)
        Next
    End Sub

    Private Function AddMultimediaItem(ByVal Items As ToolStripItemCollection, ByVal Row As DataRowView, ByVal NameCode As String, ByVal Number As Integer) As ToolStripItem
        Dim Item As ToolStripItem = Items.Add(If(IsDBNull(Row("Description")), TranslateLine(NameCode) & " #" & (Number + 1), CStr(Row("Description"))))
        Item.Image = If(ES.IsURL(CStr(Row("Link"))), My.Resources.network_32, My.Resources.pc_icon)
        Return Item
    End Function

    ''' <summary>
    ''' "12,40" gives "First12 Last12, Last40": the names of a comma-separated list of Artists IDs,
    ''' a null first name leaving the last name alone; an unknown ID is left out.
    ''' </summary>
    Private Function NamesOfArtists(ByVal IDs As String) As String
        Dim Names As New List(Of String)
        For Each ID As String In Split(IDs, ",")
            Dim Artist As ContestsDataSet.ArtistsRow = If(IsNumeric(ID), ContestsDataSet.Artists.FindByID(CInt(ID)), Nothing)
            If Artist IsNot Nothing Then
                Names.Add(If(Artist.IsFirst_NameNull, Artist.Last_Name, Artist.First_Name & " " & Artist.Last_Name))
            End If
        Next
        Return String.Join(", ", Names)
    End Function

    ''' <summary>
    ''' "3x" for three rows of the type, or the "no" text, as the contest page counts them.
    ''' </summary>
    Private Function MultimediaCount(ByVal Country As String, ByVal Year As Integer, ByVal Type As String) As String
        Dim MultimediaView As DataView = MultimediaOf(Country, CStr(Year), Type)
        If MultimediaView.Count > 0 Then Return MultimediaView.Count & "x"
        Return TranslateLine("TextNo")
    End Function

    ''' <summary>
    ''' The Multimedia rows of a type for a country ("Contest" for the contest's own) in a year.
    ''' </summary>
    Private Function MultimediaOf(ByVal Country As String, ByVal Year As String, ByVal Type As String) As DataView
        Dim Rows As New DataView(ContestsDataSet.Multimedia)
        Rows.RowFilter = "Country = '" & Country.Replace("'", "''") & "' and ContestYear = '" & Year & "' and Type = '" & Type & "'"
        Return Rows
    End Function

#End Region

End Class
