Imports System.IO

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Refresh"

    ''' <summary>
    ''' Rebuilds the selected TabPanel2 page from its name: "C" and a year for a contest, "F" and a
    ''' name for a country, "E" and an ID for an entry. A new, empty tab has no such name and stays
    ''' as it is.
    ''' </summary>
    Public Sub RefreshSelectedTab()
        ' An empty TabPanel2 has no selected tab, so the method returns before reading a page
        ' name.
        If TabPanel2.SelectedTab Is Nothing Then Exit Sub
        Dim PageName As String = TabPanel2.SelectedTab.Name
        ' Mid from position 2 keeps everything after the type letter, so a page named "C1998"
        ' gives the key "1998".
        Dim PageKey As String = Mid(PageName, 2)
        Select Case Strings.Left(PageName, 1)
            Case "C"
                ' A contest page is rebuilt only when the year is still a row of the Contests
                ' table. The key must convert to a Short, so a contest page name must be "C"
                ' followed by digits.
                If ContestsDataSet.Contests.FindByYear(CShort(PageKey)) IsNot Nothing Then CreateContestPage(PageKey)
            Case "F"
                CreateCountryPage(PageKey, False)
            Case "E"
                ' Entry page names carry a numeric ID, so the key is converted to Integer before
                ' the call.
                CreateEntryPage(CInt(PageKey), False)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the countries list with their flags (Flags\S\&lt;country&gt;.gif) and the contests
    ''' list with their logos (Contests\Logos\&lt;year&gt;.jpg), both falling back to the 1957 logo,
    ''' and shows the total of the visible list in the status bar.
    ''' </summary>
    Public Sub RefreshLeftPanels()
        ' BeginUpdate holds back repainting while the list is emptied and refilled; EndUpdate
        ' below redraws it once.
        CountriesListView.BeginUpdate()
        CountriesListView.Items.Clear()
        ' Both image lists are cleared along with the items, so the name keys added below never
        ' meet an older image with the same key.
        ImagesCountries.Images.Clear()
        ImagesCountriesL.Images.Clear()
        For Each CountryRow As ContestsDataSet.CountriesRow In ContestsDataSet.Countries
            Dim Flag As Image = LeftPanelImage("Flags\S\" & CountryRow.Country_Name & ".gif")
            ' The same flag goes into both image lists under the country name, which is also the
            ' item's image key on the next lines, so the item finds its flag in whichever list the
            ' view uses.
            ImagesCountries.Images.Add(CountryRow.Country_Name, Flag)
            ImagesCountriesL.Images.Add(CountryRow.Country_Name, Flag)
            ' The first argument is the item text and the second is the image key; both are the
            ' country name.
            CountriesListView.Items.Add(CountryRow.Country_Name, CountryRow.Country_Name)
        Next
        CountriesListView.EndUpdate()

        ContestsListView.BeginUpdate()
        ContestsListView.Items.Clear()
        ImagesContests.Images.Clear()
        ImagesContestsL.Images.Clear()
        For Each ContestRow As ContestsDataSet.ContestsRow In ContestsDataSet.Contests
            Dim Logo As Image = LeftPanelImage("Contests\Logos\" & ContestRow.Year & ".jpg")
            ' Logos are keyed by the year as text, matching the image key given to the contest
            ' item.
            ImagesContests.Images.Add(CStr(ContestRow.Year), Logo)
            ImagesContestsL.Images.Add(CStr(ContestRow.Year), Logo)
            ' With works on the item returned by Add, so the city and date subitems land on that
            ' row in column order.
            With ContestsListView.Items.Add(CStr(ContestRow.Year), CStr(ContestRow.Year))
                ' A missing city still adds an empty subitem, which keeps the date under its own
                ' column.
                If ContestRow.IsCityNull Then .SubItems.Add("") Else .SubItems.Add(ContestRow.City)
                ' ShortDate follows the system's short date format.
                If ContestRow.IsFinal_DateNull Then .SubItems.Add("") Else .SubItems.Add(FormatDateTime(ContestRow.Final_Date, DateFormat.ShortDate))
            End With
        Next
        ContestsListView.EndUpdate()

        ' Index 1 of TabPanel1 is the contests tab, so the status bar counts whichever list is on
        ' show.
        If TabPanel1.SelectedIndex = 1 Then
            StatusStrip.Items(0).Text = TranslateLine("TextTotalContests") & ": " & CStr(ContestsListView.Items.Count)
        Else
            StatusStrip.Items(0).Text = TranslateLine("TextTotalCountries") & ": " & CStr(CountriesListView.Items.Count)
        End If
    End Sub

    ''' <summary>
    ''' Reads an image of the program folder through a stream, so the file is not kept locked; a
    ''' missing file gives Contests\Logos\1957.jpg, as the contest page does for flags.
    ''' </summary>
    Private Function LeftPanelImage(ByVal RelativeFile As String) As Image
        ' The fallback swaps only the relative part, and the shared prefix is added again below,
        ' so the 1957 logo must exist or the FileStream fails.
        If Not My.Computer.FileSystem.FileExists(ES.RealDirectoryPath & RelativeFile) Then RelativeFile = "Contests\Logos\1957.jpg"
        Dim ImageStream As New FileStream(ES.RealDirectoryPath & RelativeFile, FileMode.Open, FileAccess.Read)
        ' Copying the loaded image into a new Bitmap ties it to no stream, which is why the stream
        ' can be closed on the next line.
        Dim Img As Image = New Bitmap(Image.FromStream(ImageStream))
        ImageStream.Dispose()
        Return Img
    End Function

#End Region

#Region "Contest page"

    Private Sub MultimediaButtonsEdit_Click(ByVal sender As Object, ByVal e As EventArgs)
        MultimediaEditEntry_Click()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem.Click
        ' All three lists are passed; PrintEntryLists skips any that is Nothing or not on the
        ' selected page.
        PrintEntryLists(ListOfEntriesSemifinal, ListOfEntriesSemifinal2, ListOfEntriesFinal)
    End Sub

    Private Sub PrintFinalList_Click(ByVal sender As Object, ByVal e As EventArgs)
        PrintEntryLists(ListOfEntriesFinal)
    End Sub

    ''' <summary>
    ''' The contest's pictures, as the contest menu's Pictures item shows those of the selected
    ''' contest.
    ''' </summary>
    Private Sub MultimediaButtonsPics_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPictures(PictureFiles("Contest", CStr(MultimediaButtonsPics.Tag)), TranslateLine("TextPicturesOf") & " " & MultimediaButtonsPics.Tag)
    End Sub

    ''' <summary>
    ''' A click on the contest's logo shows it whole.
    ''' </summary>
    Private Sub ContestPictureClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Logo As String = ES.RealDirectoryPath & "Contests\Logos\" & ContestPicture.Tag & ".jpg"
        ' A single-element array reaches ShowPictures, so the viewer's first two toolbar items
        ' stay disabled.
        If My.Computer.FileSystem.FileExists(Logo) Then ShowPictures({Logo}, CStr(ContestPicture.Tag))
    End Sub

    ''' <summary>
    ''' Pictures (files or links) in the viewer when ShowViewer is set, as the thumbnail lists show
    ''' theirs; otherwise the first one in the program the system opens it with.
    ''' </summary>
    Public Sub ShowPictures(ByVal Pictures As IList(Of String), ByVal Title As String)
        ' An empty list does nothing. This also protects Pictures(0) and SelectedIndex = 0 below
        ' from an index error.
        If Pictures.Count = 0 Then Exit Sub
        If Not ShowViewer Then
            ' Process.Start opens a file or a link with whatever program the system associates
            ' with it.
            Process.Start(Pictures(0))
            Exit Sub
        End If
        ' The viewer is a shared form, so its list of files from an earlier call is cleared first.
        Viewer.FilesToOpen.Items.Clear()
        For Each Picture As String In Pictures
            Viewer.FilesToOpen.Items.Add(Picture)
        Next
        ' The viewer takes the full working area of the primary screen.
        Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
        Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height
        ' The first two toolbar items are enabled only when there is more than one picture to step
        ' through.
        Viewer.ToolStrip1.Items(0).Enabled = Pictures.Count > 1
        Viewer.ToolStrip1.Items(1).Enabled = Pictures.Count > 1
        ' The first picture is selected before ShowSelectedPicture, which shows the selected file.
        Viewer.FilesToOpen.SelectedIndex = 0
        Viewer.PictureViewer.Dock = DockStyle.None
        Viewer.ShowSelectedPicture()
        Viewer.Text = "LanveLin Photo Viewer: " & Title
        Viewer.ShowDialog()
    End Sub

    ''' <summary>
    ''' The rows to print: a line of one field is a heading, the others are list rows.
    ''' </summary>
    Private PrintLines As New List(Of String())
    ''' <summary>
    ''' PrintLineNumber is the index of the next line in PrintLines. It keeps its value between
    ''' PrintPage calls, so each page carries on where the last one stopped.
    ''' </summary>
    Private PrintLineNumber As Integer

    ''' <summary>
    ''' Print preview of those of the lists that stand on the selected page, each under its
    ''' caption, with their visible columns.
    ''' </summary>
    Private Sub PrintEntryLists(ByVal ParamArray Lists() As ListView)
        ' Clearing drops the lines of any earlier print.
        PrintLines.Clear()
        ' The tab caption goes in as a one-field line, so it prints as the heading.
        PrintLines.Add({TabPanel2.SelectedTab.Text})
        For Each List As ListView In Lists
            ' Contains looks through all nested controls of the selected tab, so lists on pages
            ' other than the selected one are left out.
            If List IsNot Nothing AndAlso TabPanel2.SelectedTab.Contains(List) Then
                ' The caption is the text of the list's parent control, printed as a heading.
                PrintLines.Add({List.Parent.Text})
                ' Columns with width 0 are hidden and are left out. The same index list is used
                ' for the header and for every row, so the fields stay lined up.
                Dim Visible As List(Of Integer) = (From Column As ColumnHeader In List.Columns Where Column.Width > 0 Select Column.Index).ToList
                ' A list with only one visible column gives one-field lines, which PrintPage
                ' prints in the heading font.
                PrintLines.Add(Visible.Select(Function(i) List.Columns(i).Text).ToArray)
                For Each Row As ListViewItem In List.Items
                    ' SubItems(i) matches column i, because subitem 0 is the item text under the
                    ' first column.
                    PrintLines.Add(Visible.Select(Function(i) Row.SubItems(i).Text).ToArray)
                Next
            End If
        Next
        PrintDocument2.DocumentName = TabPanel2.SelectedTab.Text
        PrintPreviewDialog2.Document = PrintDocument2
        ' The preview dialog renders the document, raising BeginPrint and then PrintPage once per
        ' page.
        PrintPreviewDialog2.ShowDialog()
    End Sub

    Private Sub PrintDocument2_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument2.BeginPrint
        ' The reset makes each preview or print start from the first line, even after an earlier
        ' run reached the end.
        PrintLineNumber = 0
    End Sub

    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim TableFont As New Font("Arial", 9)
        Dim HeadFont As New Font("Arial", 12, FontStyle.Bold)
        Dim Y As Single = e.MarginBounds.Top
        Do While PrintLineNumber < PrintLines.Count
            Dim Fields As String() = PrintLines(PrintLineNumber)
            Dim LineFont As Font = If(Fields.Length = 1, HeadFont, TableFont)
            ' Four extra units of spacing are added to each line's font height.
            Dim Height As Single = LineFont.GetHeight(e.Graphics) + 4
            ' A line that does not fit ends the page without advancing PrintLineNumber, so it
            ' opens the next page.
            If Y + Height > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                Exit Sub
            End If
            ' Fields share the margin width equally. With a 650-unit margin width and 5 fields,
            ' each field gets 130 units starting at Left, Left+130, and so on.
            Dim FieldWidth As Single = e.MarginBounds.Width / Fields.Length
            For i As Integer = 0 To Fields.Length - 1
                ' DrawString into a rectangle keeps each field inside its own cell.
                e.Graphics.DrawString(Fields(i), LineFont, Brushes.Black, New RectangleF(e.MarginBounds.Left + i * FieldWidth, Y, FieldWidth, Height))
            Next
            Y += Height
            PrintLineNumber += 1
        Loop
        ' HasMorePages is cleared only once every line is printed.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Shows the year's televoting (Tag "") or jury (Tag "j") scoresheet,
    ''' Contests\Scoresheets\&lt;year&gt;[j].txt: one row per country, one column per voting
    ''' country in alphabetical order, the total last.
    ''' </summary>
    Private Sub MultimediaButtonsScoresheet_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
        Dim Year As String = CStr(MultimediaButtonsScoresheet.Tag)
        ' The item's Tag is appended to the year, so year 2009 with Tag "j" opens 2009j.txt.
        Dim SheetFile As String = ES.RealDirectoryPath & "Contests\Scoresheets\" & Year & CStr(e.ClickedItem.Tag) & ".txt"
        If Not My.Computer.FileSystem.FileExists(SheetFile) Then
            MsgBox(TranslateLine("TextFileNotFound") & vbNewLine & SheetFile, MsgBoxStyle.Critical, "File not found")
            Exit Sub
        End If
        Dim Participants As New DataView(ContestsDataSet.MainEntries)
        ' No semi-final or final condition is set, so every country with an entry that year
        ' becomes a column.
        Participants.RowFilter = "Year = '" & Year & "'"
        Participants.Sort = "Country"
        ' ToTable with True keeps distinct Country values in the view's sort order, giving
        ' alphabetical column names.
        Dim Voters As DataTable = Participants.ToTable(True, "Country")
        With Scoresheet.ScoresheetDataGrid
            .Rows.Clear()
            .Columns.Clear()
            ' One extra column holds the row names and another holds "Total". For example, 26
            ' countries give 28 columns.
            .ColumnCount = Voters.Rows.Count + 2
            .Columns(0).Name = TranslateLine("TextCountries")
            For i As Integer = 0 To Voters.Rows.Count - 1
                .Columns(i + 1).Name = CStr(Voters.Rows(i)(0))
            Next
            .Columns(.ColumnCount - 1).Name = "Total"
            ' Using disposes the parser even if reading throws.
            Using Sheet As New Microsoft.VisualBasic.FileIO.TextFieldParser(SheetFile)
                Sheet.SetDelimiters(",")
                Do While Not Sheet.EndOfData
                    Dim Fields As String() = Sheet.ReadFields()
                    ' A line with more fields than columns widens the grid first, so Rows.Add does
                    ' not fail. The added columns have no names.
                    If Fields.Length > .ColumnCount Then .ColumnCount = Fields.Length
                    ' The fields fill the new row's cells from the left; a shorter line leaves the
                    ' remaining cells empty.
                    .Rows.Add(Fields)
                Loop
            End Using
        End With
        ' The caption is the clicked item's text followed by the year.
        Scoresheet.Text = e.ClickedItem.Text & " " & Year
        Scoresheet.ShowDialog()
    End Sub

#End Region

#Region "Languages"

    ''' <summary>
    ''' Tools > Translation: the editor first, then one item per langs\*.esl, its Tag the language
    ''' name, the current language ticked.
    ''' </summary>
    Public Sub CreateLanguageList()
        ' Clearing first keeps repeat calls from duplicating the menu.
        TranslationToolStripMenuItem.DropDownItems.Clear()
        ' The editor item gets no Tag, unlike the language items added below.
        TranslationToolStripMenuItem.DropDownItems.Add(TranslateLine("TextTranslationEditor"), LanguagesImageList.Images(0))
        If My.Computer.FileSystem.DirectoryExists(ES.RealDirectoryPath() & "langs") Then
            ' Without a langs folder, only the editor item is listed.
            For Each LanguageFile As FileInfo In New DirectoryInfo(ES.RealDirectoryPath() & "langs").GetFiles("*.esl")
                ' The file name without its extension is both the caption and the Tag, so
                ' "German.esl" gives "German".
                Dim Language As String = Path.GetFileNameWithoutExtension(LanguageFile.Name)
                Dim Item As ToolStripItem = TranslationToolStripMenuItem.DropDownItems.Add(Language)
                Item.Tag = Language
                ' The current language is marked with the second image of LanguagesImageList.
                If Language = ES.LanguageName Then Item.Image = LanguagesImageList.Images(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets the main window's captions in the current language.
    ''' </summary>
    Public Sub FillLang()
        FileMenu.Text = TranslateLine("TextFile")
        PrintToolStripMenuItem.Text = TranslateLine("TextPrint")
        ImportToolStripMenuItem.Text = TranslateLine("TextImport")
        ExportToolStripMenuItem.Text = TranslateLine("TextExport")
        ToTextFileToolStripMenuItem.Text = TranslateLine("TextToTextFile")
        ToHTMLFileToolStripMenuItem.Text = TranslateLine("TextToHTMLFile")
        ExitToolStripMenuItem.Text = TranslateLine("TextExit")
        EditMenu.Text = TranslateLine("TextEdit")
        UpdatePackagesToolStripMenuItem.Text = TranslateLine("TextUpdatePackages")
        ContestInfoToolStripMenuItem1.Text = TranslateLine("TextContestDetails")
        ArtistsToolStripMenuItem1.Text = TranslateLine("TextArtists")
        CountriesToolStripMenuItem.Text = TranslateLine("TextCountries")
        SearchToolStripMenuItem1.Text = TranslateLine("TextSearch")
        QuickSearchToolStripMenuItem.Text = TranslateLine("TextQuickSearch")
        SearchToolStripMenuItem2.Text = TranslateLine("TextSearch")
        FiltersToolStripMenuItem.Text = TranslateLine("TextFilters")
        ViewMenu.Text = TranslateLine("TextView")
        ToolBarToolStripMenuItem.Text = TranslateLine("TextToolbar")
        StatusBarToolStripMenuItem.Text = TranslateLine("TextStatusBar")
        ShowImagesToolStripMenuItem.Text = TranslateLine("TextShowImages")
        ShowDetailsToolStripMenuItem.Text = TranslateLine("TextShowDetails")
        CountryToolStripMenuItem1.Text = TranslateLine("TextCountries")
        ContestToolStripMenuItem1.Text = TranslateLine("TextContests")
        ToolsMenu.Text = TranslateLine("TextTools")
        TranslationToolStripMenuItem.Text = TranslateLine("TextLanguages")
        OptionsToolStripMenuItem.Text = TranslateLine("TextOptions")
        ChartsToolStripMenuItem.Text = TranslateLine("TextCharts")
        DataErrorToolStripMenuItem.Text = TranslateLine("TextDataErrorReport")
        UpdateES3ToolStripMenuItem.Text = TranslateLine("TextUpdateFrom3")
        UpdateLinksStripMenuItem.Text = TranslateLine("TextUpdateLinks")
        OrphanFilesToolStripMenuItem.Text = TranslateLine("TextOrphanFiles")
        BackupToolStripMenuItem.Text = TranslateLine("TextBackup")
        LinksToolStripMenuItem.Text = TranslateLine("TextLinks")
        HelpToolStripMenuItem.Text = TranslateLine("TextHelp")
        WebsiteToolStripMenuItem.Text = TranslateLine("TextWebsite")
        FAQToolStripMenuItem.Text = TranslateLine("TextFAQ")
        CheckUpdateMenuItem.Text = TranslateLine("TextCheckUpdate")
        DonationMenuItem.Text = TranslateLine("TextDonation")
        AboutToolStripMenuItem.Text = TranslateLine("TextAbout")
        ' Each filter's Tag is "row filter|pictures|music|videos" as SearchByCriteria takes them.
        FiltersToolStripMenuItem.DropDownItems.Clear()
        ' Each pair holds a translation key and the Tag. For example, "TextWinners" gets "Position
        ' = '1'|0|0|0", a row filter followed by three numeric fields. The items are rebuilt on
        ' every call, so their captions follow the current language.
        For Each Filter As String() In {({"TextWinners", "Position = '1'|0|0|0"}), ({"TextWithPictures", "|2|0|0"}), ({"TextWithMusic", "|0|2|0"}), ({"TextWithVideo", "|0|0|2"}), ({"TextWithoutMultimedia", "|1|1|1"})}
            ' Add returns the new item, and its Tag is set directly on it.
            FiltersToolStripMenuItem.DropDownItems.Add(TranslateLine(Filter(0))).Tag = Filter(1)
        Next

        ' The toolbar buttons have no captions, only tooltips, which reuse the menu keys.
        ToolStripEditContest.ToolTipText = TranslateLine("TextContestDetails")
        ToolStripEditCountry.ToolTipText = TranslateLine("TextCountries")
        ToolStripEditArtist.ToolTipText = TranslateLine("TextArtists")
        ToolStripViewCharts.ToolTipText = TranslateLine("TextCharts")
        ToolStripOptions.ToolTipText = TranslateLine("TextOptions")
        ToolStripSearchText.ToolTipText = TranslateLine("TextQuickSearch")
        ToolStripFilter.ToolTipText = TranslateLine("TextSearch")
        ToolStripSearchMultimedia.ToolTipText = TranslateLine("TextMultimedia")
        SiteToolStripButton.ToolTipText = TranslateLine("TextWebsite")
        ToolStripAbout.ToolTipText = TranslateLine("TextAbout")

        AddTabToolStripMenuItem.Text = TranslateLine("TextNewTab")
        RemoveTabToolStripMenuItem.Text = TranslateLine("TextRemoveTab")
        CloseAllTabsToolStripMenuItem.Text = TranslateLine("TextCloseAllTabs")

        AddToolStripMenuItem.Text = TranslateLine("TextCreateNew")
        EditToolStripMenuItem.Text = TranslateLine("TextEdit")
        EditMultimediaToolStripMenuItem.Text = TranslateLine("TextMultimedia")
        DeleteToolStripMenuItem.Text = TranslateLine("TextDelete")
        PackageToolStripMenuItem.Text = TranslateLine("TextCreateUpdate")
        DownloadMultimediaToolStripMenuItem.Text = TranslateLine("TextDownloadMultimedia")
        ContestPicsToolStripMenuItem.Text = TranslateLine("TextPictures")
        ContestMusicToolStripMenuItem.Text = TranslateLine("TextMusic")
        ContestVideosToolStripMenuItem.Text = TranslateLine("TextVideo")

        EntryMenuOpen.Text = TranslateLine("TextOpenNewTab")
        EntryMenuOpenSame.Text = TranslateLine("TextOpenSameTab")
        EntryMenuOpenCountry.Text = TranslateLine("TextOpenCountry")
        EntryMenuPrint.Text = TranslateLine("TextPrint")
        EntryMenuAdd.Text = TranslateLine("TextCreateNewEntry")
        EntryMenuEdit.Text = TranslateLine("TextEdit")
        EntryMenuDelete.Text = TranslateLine("TextDelete")
        EntryMenuPics.Text = TranslateLine("TextPictures")
        EntryMenuMusic.Text = TranslateLine("TextMusic")
        EntryMenuVideo.Text = TranslateLine("TextVideo")

        TabCountries.Text = TranslateLine("TextCountries")
        TabContests.Text = TranslateLine("TextContests")
        ColumnHeader4.Text = TranslateLine("TextCountry")
        ColumnHeader1.Text = TranslateLine("TextYear")
        ColumnHeader2.Text = TranslateLine("TextHost")
        ColumnHeader3.Text = TranslateLine("TextFinalDate")
        ' NextContestDays stores the translated word for later use rather than setting a caption
        ' here.
        NextContestDays = TranslateLine("TextDays")
    End Sub

#End Region

End Class
