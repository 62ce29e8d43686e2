Imports System.IO
Imports System.Windows.Forms
Imports LanveLin.ContestsDataSetTableAdapters
Imports Xunit

''' <summary>
''' The main window's jobs, driven through its joined events on the two-contest test database.
''' </summary>
Public Class MainWindowTests
    Inherits TwoContestsProgram

    ''' <summary>
    ''' Column 0 is the item's own text; the values come back in display order.
    ''' </summary>
    Private Shared Function Texts(ByVal List As ListView, ByVal Column As Integer) As String()
        Return List.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text).ToArray()
    End Function

    Private Sub SelectItem(ByVal List As ListView, ByVal Text As String, Optional ByVal Column As Integer = 0)
        ' Focus comes first because the entry menu acts on the focused entry list; with another
        ' control focused, no entry counts as chosen.
        List.Focus()
        ' First throws when no row has the text in that column, so a missing row fails the test
        ' here.
        List.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(Column).Text = Text).Selected = True
        ' DoEvents pumps pending window messages so that work triggered by the selection is
        ' finished before the caller asserts.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ChoosingAContestShowsItsPage()
        ' This menu item puts contests in the side list, so the year can be selected there.
        Main.ContestToolStripMenuItem1.PerformClick()
        SelectItem(Main.ContestsListView, "1999")
        ' Pages are named after what they show: "C" and the year for a contest, "F" and the
        ' country for a country, and a name starting with "E" for an entry.
        Assert.Equal("C1999", Main.TabPanel2.SelectedTab.Name)
        Assert.Equal({"Sweden"}, Texts(Main.ListOfEntriesFinal, 2))
    End Sub

    <Fact>
    Public Sub ChoosingACountryShowsItsEntriesOverTheYears()
        SelectItem(Main.CountriesListView, "Sweden")
        Assert.Equal("FSweden", Main.TabPanel2.SelectedTab.Name)
        ' Sorted because the page's row order is not part of the check; Sweden has one entry in
        ' each of the two contests.
        Assert.Equal({"1999", "2001"}, Texts(Main.ListOfEntriesFinal, 0).OrderBy(Function(y) y).ToArray())
    End Sub

    <Fact>
    Public Sub TheEntryMenuOpensAnEntryInANewTab()
        ' Column 2 of the entry list holds the country, and Norway's 2001 entry is the one with
        ' Song B.
        SelectItem(Main.ListOfEntriesFinal, "Norway", 2)
        Main.EntryMenuOpen.PerformClick()
        ' The entry opens in a second tab, and the contest page stays in the first.
        Assert.Equal(2, Main.TabPanel2.TabCount)
        Assert.StartsWith("E", Main.TabPanel2.SelectedTab.Name)
        Assert.Contains(Main.SongDetails.Items.Cast(Of String), Function(l) l.EndsWith("Song B"))
        ' Open country, from the contest page's list.
        Main.TabPanel2.SelectedIndex = 0
        SelectItem(Main.ListOfEntriesFinal, "Norway", 2)
        Main.EntryMenuOpenCountry.PerformClick()
        Assert.Equal("FNorway", Main.TabPanel2.SelectedTab.Name)
    End Sub

    <Fact>
    Public Sub AColumnClickSortsTheListAndTurnsAtTheNextClick()
        ' Column 5 holds the points. The first click sorts low to high (150, 180), the second
        ' reverses it, and the column clicked is kept in ES.ContestEntriesSortBy.
        TestProgram.Raise(Main.ListOfEntriesFinal, "OnColumnClick", New ColumnClickEventArgs(5))
        Assert.Equal({"150", "180"}, Texts(Main.ListOfEntriesFinal, 5))
        TestProgram.Raise(Main.ListOfEntriesFinal, "OnColumnClick", New ColumnClickEventArgs(5))
        Assert.Equal({"180", "150"}, Texts(Main.ListOfEntriesFinal, 5))
        Assert.Equal(5, LanveLin.ES.ContestEntriesSortBy)
    End Sub

    <Fact>
    Public Sub TheSearchBoxListsTheEntriesWhoseTextMatches()
        ' The lowercase "song" still finds titles starting with "Song", so matching here ignores
        ' case.
        Main.ToolStripSearchText.Text = "song"
        TestProgram.Raise(Main.ToolStripSearchText, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        ' The side panel gains a results tab beside its other tabs.
        Assert.Equal(3, Main.TabPanel1.TabCount)
        Assert.Equal({"Song A", "Song B"}, Texts(Main.ListOfResults, 3).OrderBy(Function(t) t).ToArray())
        ' Choosing a result opens it.
        SelectItem(Main.ListOfResults, "Song A", 3)
        Assert.StartsWith("E", Main.TabPanel2.SelectedTab.Name)
    End Sub

    <Fact>
    Public Sub SearchByCriteriaAndTheFiltersListTheEntriesThatPass()
        ' The Nothing argument leaves the new Denmark entry without an artist; the country row is
        ' added through the main window's own data set so the search dialog can offer Denmark.
        TestDatabase.AddEntry(2001, "Denmark", "Song D", Nothing, 3, 13)
        Main.ContestsDataSet.Countries.AddCountriesRow("Denmark")
        Main.CountriesTableAdapter.Update(Main.ContestsDataSet.Countries)
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)
        ' Each call opens the search dialog, picks the country in its combo box and presses OK
        ' inside the callback.
        Dim Search = Sub(Country As String) TestProgram.Driving(Sub() Main.SearchToolStripMenuItem2.PerformClick(), OnForm:=Function(Window)
                                                                                                                        Dim Searching = TryCast(Window, Searching)
                                                                                                                        If Searching Is Nothing Then Return False
                                                                                                                        Searching.CountryComboBox.SelectedItem = Country
                                                                                                                        Searching.OK_Button.PerformClick()
                                                                                                                        Return True
                                                                                                                    End Function)
        Search("Sweden")
        ' In the results, column 1 holds the year, 2 the country, 3 the song and 4 the artists.
        Assert.Equal({"1999", "2001"}, Texts(Main.ListOfResults, 1))
        Assert.All(Texts(Main.ListOfResults, 2), Sub(c) Assert.Equal("Sweden", c))
        ' An entry with no artists is listed with none.
        Search("Denmark")
        Assert.Equal({"Song D"}, Texts(Main.ListOfResults, 3))
        ' The entry without an artist gets an empty artists cell rather than being left out.
        Assert.Equal({""}, Texts(Main.ListOfResults, 4))
        Search("Sweden")
        ' The winners filter.
        Main.FiltersToolStripMenuItem.DropDownItems(0).PerformClick()
        Application.DoEvents()
        ' Norway appears although the search before was for Sweden, so the first filter replaces
        ' the results instead of narrowing them.
        Assert.Equal({"Sweden", "Norway"}, Texts(Main.ListOfResults, 2))
    End Sub

    ''' <summary>
    ''' A fresh read of the four tables through new adapters, so the asserts see the database and
    ''' not the main window's copies.
    ''' </summary>
    Private Shared Function Database() As ContestsDataSet
        Dim Read As New ContestsDataSet()
        Call New ContestsTableAdapter().Fill(Read.Contests)
        Call New ArtistsTableAdapter().Fill(Read.Artists)
        Call New MainEntriesTableAdapter().Fill(Read.MainEntries)
        Call New MultimediaTableAdapter().Fill(Read.Multimedia)
        Return Read
    End Function

    <Fact>
    Public Sub AContestIsAddedEditedAndDeletedFromTheContestMenu()
        Main.ContestToolStripMenuItem1.PerformClick()
        TestProgram.Driving(Sub() Main.AddToolStripMenuItem.PerformClick(), OnForm:=Function(Window)
                                                                                  Dim Editor = TryCast(Window, EditOnlyNames)
                                                                                  If Editor Is Nothing Then Return False
                                                                                  ' The editor is filled inside the callback;
                                                                                  ' semi-final and final dates are set along with the
                                                                                  ' text fields.
                                                                                  Editor.YearText.Text = "2003"
                                                                                  Editor.CityText.Text = "Riga"
                                                                                  Editor.VenueText.Text = "Skonto"
                                                                                  Editor.PresentersText.Text = "Two"
                                                                                  Editor.SemiFinalDatePicker.Value = New Date(2003, 5, 22)
                                                                                  Editor.FinalDatePicker.Value = New Date(2003, 5, 24)
                                                                                  Editor.OK_Button.PerformClick()
                                                                                  Return True
                                                                              End Function)
        Assert.Equal("Riga", Database().Contests.FindByYear(2003).City)
        ' The side list must show the new year without being reopened.
        Assert.Contains("2003", Texts(Main.ContestsListView, 0))

        ' The contest is chosen again before each command, because Edit and Delete act on the
        ' selected contest.
        SelectItem(Main.ContestsListView, "2003")
        TestProgram.Driving(Sub() Main.EditToolStripMenuItem.PerformClick(), OnForm:=Function(Window)
                                                                                   Dim Editor = TryCast(Window, EditOnlyNames)
                                                                                   If Editor Is Nothing Then Return False
                                                                                   Editor.CityText.Text = "Old Riga"
                                                                                   Editor.OK_Button.PerformClick()
                                                                                   Return True
                                                                               End Function)
        Assert.Equal("Old Riga", Database().Contests.FindByYear(2003).City)

        SelectItem(Main.ContestsListView, "2003")
        ' The delete question is answered Yes, and Single checks that it was the only message.
        Dim Asked = TestProgram.Driving(Sub() Main.DeleteToolStripMenuItem.PerformClick(), DialogResult.Yes)
        Assert.Single(Asked)
        Assert.Null(Database().Contests.FindByYear(2003))
        Assert.DoesNotContain("2003", Texts(Main.ContestsListView, 0))
    End Sub

    <Fact>
    Public Sub TheContestEditorOpensOnTheFirstContestOfTheDatabase()
        Dim Shown As String = ""
        TestProgram.Driving(Sub() Main.ContestInfoToolStripMenuItem1.PerformClick(), OnForm:=Function(Window)
                                                                                           Dim Editor = TryCast(Window, EditOnlyNames)
                                                                                           If Editor Is Nothing Then Return False
                                                                                           Shown = Editor.YearText.Text & " " & Editor.CityText.Text
                                                                                           Editor.Close()
                                                                                           Return True
                                                                                       End Function)
        ' 1999 is the earlier of the two test contests, and its city is the one shown.
        Assert.Equal("1999 Jerusalem", Shown)
    End Sub

    <Fact>
    Public Sub TheEntryMenuDeletesTheChosenEntry()
        ' With none of the entry lists focused no entry is chosen, and none is deleted.
        Main.CountriesListView.Focus()
        ' With the countries list focused, Delete asks nothing and the database still has its
        ' three entries.
        Assert.Empty(TestProgram.Driving(Sub() Main.EntryMenuDelete.PerformClick(), DialogResult.Yes))
        Assert.Equal(3, Database().MainEntries.Count)
        ' SelectItem focuses the final list, so this time the menu deletes Norway's entry.
        SelectItem(Main.ListOfEntriesFinal, "Norway", 2)
        TestProgram.Driving(Sub() Main.EntryMenuDelete.PerformClick(), DialogResult.Yes)
        Assert.DoesNotContain(Database().MainEntries, Function(r) r.Country = "Norway")
        Assert.Equal({"Sweden"}, Texts(Main.ListOfEntriesFinal, 2))
    End Sub

    ''' <summary>
    ''' Tools > Update from version 3, on a database of version 3: its own MainEntries columns, the
    ''' multimedia in the entry row.
    ''' </summary>
    Private Function UpdateFromVersion3() As List(Of String)
        ' The version 3 database lives in its own subfolder.
        Dim Folder As String = Path.Combine(TestDatabase.Folder, "v3")
        Directory.CreateDirectory(Folder)
        ' The old data set holds one 1999 Sweden entry whose picture, video and notes sit in the
        ' entry row itself.
        Dim Old As New LanveLin3DataSet()
        Dim Row = Old.MainEntries.NewMainEntriesRow()
        Row.ID = 1
        Row.Year = 1999
        Row.Country = "Sweden"
        Row.Picture_1 = "sweden's 99.jpg"
        ' The video field packs link, start time and duration separated by "@"; the update must
        ' split "clip.avi@30@120" into "clip.avi", "30" and "120".
        Row.Video = "clip.avi@30@120"
        Row.Notes = "Winner"
        Old.MainEntries.AddMainEntriesRow(Row)
        ' The file written is a text line followed by the data set's XML with its schema.
        Using Writer As New StreamWriter(Path.Combine(Folder, "LanveLin.mdb"))
            Writer.WriteLine("Standard Jet DB")
            Old.WriteXml(Writer, Data.XmlWriteMode.WriteSchema)
        End Using
        ' The third argument is the path offered to the file dialog, and every message is answered
        ' No.
        Return TestProgram.Driving(Sub() Main.UpdateES3ToolStripMenuItem.PerformClick(), DialogResult.No, Path.Combine(Folder, "LanveLin.mdb"))
    End Function

    <Fact>
    Public Sub AVersion3DatabaseAddsItsMultimediaAndNotes()
        ' The update raises one message, and the notes land on the 1999 entry.
        Assert.Single(UpdateFromVersion3())
        Dim Read = Database()
        Assert.Equal("Winner", Read.MainEntries.Single(Function(r) r.Year = 1999).Notes)
        Dim Video = Read.Multimedia.Single(Function(r) r.Type = "Video")
        Assert.Equal({"clip.avi", "30", "120"}, {Video.Link, Video.StartTime, Video.Duration})
        ' The picture name keeps its apostrophe through the update.
        Assert.Equal("sweden's 99.jpg", Read.Multimedia.Single(Function(r) r.Type = "Picture").Link)
    End Sub

    <Fact>
    Public Sub AVersion3DatabaseReadAgainAddsNoSecondLink()
        UpdateFromVersion3()
        UpdateFromVersion3()
        ' Two updates from the same file still leave one video and one picture.
        Assert.Equal(2, Database().Multimedia.Count)
    End Sub

    <Fact>
    Public Sub UpdateLinksLinksTheFilesOfTheMediaFoldersWhateverTheCaseOfTheirNames()
        Dim Folder As String = Path.Combine(TestDatabase.Folder, "media")
        ' The folder is emptied first so files left by an earlier run cannot change the counts.
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        ' Extensions differ in case (".PNG" beside ".jpg"). Denmark2001.mp3 has no entry to match,
        ' so it is not linked.
        For Each Name As String In {"Sweden1999.jpg", "Norway2001.PNG", "Sweden2001.mp3", "Norway2001.avi", "Denmark2001.mp3"}
            File.WriteAllText(Path.Combine(Folder, Name), "")
        Next
        ' All three media kinds read the same folder.
        LanveLin.ES.DirForPic = Folder
        LanveLin.ES.DirForMusic = Folder
        LanveLin.ES.DirForVideo = Folder
        Dim Results As New List(Of String)
        ' Two runs: the first links the four matching files, and the second must find nothing new.
        For Run As Integer = 1 To 2
            TestProgram.Driving(Sub() Main.UpdateLinksStripMenuItem.PerformClick(), OnForm:=Function(Window)
                                                                                        Dim Links = TryCast(Window, UpdateLinks)
                                                                                        If Links Is Nothing Then Return False
                                                                                        Results.Add(Links.ResultLabel.Text)
                                                                                        Links.Close()
                                                                                        Return True
                                                                                    End Function)
        Next
        ' Two pictures (Sweden1999.jpg, Norway2001.PNG), one music file (Sweden2001.mp3) and one
        ' video (Norway2001.avi), then zero of each.
        Assert.Equal({"2 pictures added, 1 music files added, 1 videos added", "0 pictures added, 0 music files added, 0 videos added"}, Results.ToArray())
        ' Ordinal order puts "Norway2001.PNG" before "Norway2001.avi" because 'P' sorts before
        ' 'a'.
        Assert.Equal({"Norway2001.PNG", "Norway2001.avi", "Sweden1999.jpg", "Sweden2001.mp3"}, Database().Multimedia.Select(Function(r) r.Link).OrderBy(Function(l) l, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub ThePointsWindowsReadEmptyScoresheetCellsAsNoPointsEachTimeTheyOpen()
        ' A third 2001 entry, so the sheet has a row for each of Denmark, Norway and Sweden.
        TestDatabase.AddEntry(2001, "Denmark", "Song D", "2", 3, 13)
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)
        Dim Sheets As String = LanveLin.ES.RealDirectoryPath() & "Contests\Scoresheets\2001"
        ' Each row holds a country, its points from each column and a total. The "j" file holds
        ' the jury sheet, and empty cells stand for no points.
        File.WriteAllText(Sheets & ".txt", "Denmark,,5,8,13" & vbLf & "Norway,12,,10,22" & vbLf & "Sweden,8,12,,20")
        File.WriteAllText(Sheets & "j.txt", "Denmark,,3,,3" & vbLf & "Norway,6,,7,13" & vbLf & "Sweden,,9,,9")
        SelectItem(Main.ListOfEntriesFinal, "Sweden", 2)
        Main.EntryMenuOpen.PerformClick()
        Try
            ' Sweden's row "8,12," gives received points Norway 12, Denmark 8, highest first; the
            ' empty cell adds no item. From the jury sheet only Norway's 9 remains. Points are
            ' padded to three characters, so "Denmark  8".
            Assert.Equal({({"Norway 12", "Denmark  8"}), ({"Norway  9"})}, PointsTwice(Main.EntryButtonsPointsR))
            ' Given points are read down Sweden's column, the third: Denmark 8, Norway 10 and an
            ' empty cell give Norway 10, Denmark 8, and the jury column gives Norway 7 alone.
            Assert.Equal({({"Norway 10", "Denmark  8"}), ({"Norway  7"})}, PointsTwice(Main.EntryButtonsPointsG))
        Finally
            File.Delete(Sheets & ".txt")
            File.Delete(Sheets & "j.txt")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a points window twice, as the user may, and gives back its televoting and jury lists of
    ''' the second time, each item as country and points.
    ''' </summary>
    Private Function PointsTwice(ByVal Button As ToolStripItem) As String()()
        ' Lists is overwritten on each opening, so only the second opening's lists are returned;
        ' if reopening added items to the first lists, the asserts would catch it.
        Dim Lists As String()() = Nothing
        For Each Time As Integer In {1, 2}
            TestProgram.Driving(Sub() Button.PerformClick(), OnForm:=Function(Window)
                                                                   Dim Points = TryCast(Window, PointsTable)
                                                                   If Points Is Nothing Then Return False
                                                                   ' Each item becomes its country text joined with its
                                                                   ' points subitem.
                                                                   Lists = {Points.PointsList, Points.PointsJList}.Select(Function(List) List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & i.SubItems(1).Text).ToArray()).ToArray()
                                                                   Points.Close()
                                                                   Return True
                                                               End Function)
        Next
        Return Lists
    End Function

    <Fact>
    Public Sub ALocalPictureOfThePicturesFolderShowsOnTheEntryAndContestPages()
        Dim Folder As String = Path.Combine(TestDatabase.Folder, "pictures")
        ' The thumbnail folder is deleted so the first draw must build from the picture file
        ' itself.
        Dim Thumbs As String = LanveLin.ES.RealDirectoryPath() & "thumb"
        If Directory.Exists(Thumbs) Then Directory.Delete(Thumbs, True)
        TestDatabase.RedPicture(Path.Combine(Folder, "sweden.png"))
        TestDatabase.RedPicture(Path.Combine(Folder, "stage.png"))
        LanveLin.ES.DirForPic = Folder
        ' One picture belongs to Sweden's 2001 entry and one to the 2001 contest, with titled
        ' music beside them.
        Main.AddMultimediaToDatabase("", "Sweden", "2001", "Picture", "sweden.png")
        Main.AddMultimediaToDatabase("", "Contest", "2001", "Picture", "stage.png")
        LanveLin.ES.DirForMusic = Folder
        Main.AddMultimediaToDatabase("", "Contest", "2001", "Music", "anthem.mp3", , , "Anthem")
        ' A picture counts as shown when the first image of the list is red at pixel (80, 80).
        Dim Red = Function(Pictures As ImageList) CType(Pictures.Images(0), Drawing.Bitmap).GetPixel(80, 80).ToArgb() = Drawing.Color.Red.ToArgb()
        ' The contest page, drawn once from the picture and again from its cached thumbnail.
        LanveLin.ES.ShowViewer = True
        Try
            For Each Draw As Integer In {1, 2}
                ' The first drawing makes the thumbnail, and the second reads it back.
                Main.RefreshSelectedTab()
                Assert.True(Red(Main.MultimediaPicturesImageList))
            Next
            ' Its pictures button shows them in the viewer; its titled music keeps the whole path.
            Dim Shown As New List(Of String)
            TestProgram.Driving(Sub() Main.MultimediaButtonsPics.PerformClick(), OnForm:=Function(Window)
                                                                                        If Not TypeOf Window Is Viewer Then Return False
                                                                                        ' The viewer's file list is read through its default
                                                                                        ' instance in Forms.
                                                                                        Shown.AddRange(Forms.Viewer.FilesToOpen.Items.Cast(Of String))
                                                                                        Window.Close()
                                                                                        Return True
                                                                                    End Function)
            ' Only the contest's picture goes to the viewer; Sweden's picture belongs to the entry
            ' page.
            Assert.Equal({LanveLin.ES.FilenameUnited("stage.png", "Picture")}, Shown.ToArray())
            Assert.Equal(LanveLin.ES.FilenameUnited("anthem.mp3", "Music"), Main.MultimediaButtonsSound.DropDownItems(0).Tag)
        Finally
            ' The viewer switch is turned off again even when an assert fails.
            LanveLin.ES.ShowViewer = False
        End Try
        SelectItem(Main.ListOfEntriesFinal, "Sweden", 2)
        Main.EntryMenuOpen.PerformClick()
        ' The entry page shows its own red picture.
        Assert.True(Red(Main.PicturesImageList))
    End Sub

    <Fact>
    Public Sub ABackupIsMadeAndRestored()
        Dim Backup As String = Path.Combine(TestDatabase.Folder, "mine.esb")
        ' Any old backup is deleted, so File.Exists below proves this run wrote it.
        File.Delete(Backup)
        Dim Saved = TestProgram.Driving(Sub() Main.BackupToolStripMenuItem.PerformClick(), FileName:=Backup, OnForm:=Function(Window) Press(Window, Forms.BackupData.BackupButton))
        Assert.Single(Saved)
        Assert.True(File.Exists(Backup))

        ' The database is reset before the backup is restored.
        TestDatabase.Reset()
        ' An empty file is refused, and a restore after it still reads its own file.
        Dim Empty As String = Path.Combine(TestDatabase.Folder, "empty.esb")
        ' The empty file brings one message and nothing else.
        File.WriteAllText(Empty, "")
        Assert.Single(TestProgram.Driving(Sub() Main.BackupToolStripMenuItem.PerformClick(), FileName:=Empty, OnForm:=Function(Window) Press(Window, Forms.BackupData.RestoreButton)))
        ' The restore ends in Application.Restart, which a test runner cannot do: its message is
        ' the second one.
        Dim Restored = TestProgram.Driving(Sub() Main.BackupToolStripMenuItem.PerformClick(), FileName:=Backup, OnForm:=Function(Window) Press(Window, Forms.BackupData.RestoreButton))
        Assert.Equal(2, Restored.Count)
        ' The restored database holds the two contests the backup was made from.
        Assert.Equal(2, Database().Contests.Count)
    End Sub

    ''' <summary>
    ''' Presses a button of the dialog once it shows, then closes it.
    ''' </summary>
    Private Shared Function Press(ByVal Window As Form, ByVal Button As Control) As Boolean
        ' The window is matched to the form that owns the button, so only the dialog of that
        ' default instance is driven.
        If Window IsNot Button.FindForm() Then Return False
        TestProgram.Later(Window, Sub()
                                      ' Control has no PerformClick, so the call goes through
                                      ' Object and is late-bound to whatever control is passed.
                                      DirectCast(Button, Object).PerformClick()
                                      Window.Close()
                                  End Sub)
        Return True
    End Function

    <Fact>
    Public Sub AnotherLanguageIsChosenAndATranslationSaved()
        Dim Langs As String = LanveLin.ES.RealDirectoryPath() & "langs\"
        ' Test.esl copies English.esl with the text of the TextFile entry changed to "Datei" and
        ' is written as Unicode; Mine.esl is deleted so the save below must create it.
        File.WriteAllText(Langs & "Test.esl", File.ReadAllText(Langs & "English.esl").Replace("ID=""TextFile"" Text=""File""", "ID=""TextFile"" Text=""Datei"""), Text.Encoding.Unicode)
        File.Delete(Langs & "Mine.esl")
        ' The language menu is rebuilt so it lists Test.esl.
        Main.CreateLanguageList()
        Main.TranslationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = "Test").PerformClick()
        Assert.Equal("Datei", Main.FileMenu.Text)
        ' Choosing the language both retranslates the menus and records it in settings.ini.
        Assert.Contains("Language=Test", File.ReadAllText(LanveLin.ES.RealDirectoryPath() & "settings.ini"))

        ' The first item of the translation menu opens the translation editor.
        Dim Saved = TestProgram.Driving(Sub() Main.TranslationToolStripMenuItem.DropDownItems(0).PerformClick(), OnForm:=Function(Window)
                                                                                                                          Dim Editor = TryCast(Window, Translation)
                                                                                                                          If Editor Is Nothing Then Return False
                                                                                                                          TestProgram.Later(Editor, Sub()
                                                                                                                                                 Editor.LanguageComboBox.Text = "Mine"
                                                                                                                                                 Editor.CreatorTextBox.Text = "Tester"
                                                                                                                                                 Editor.SaveToolStripButton.PerformClick()
                                                                                                                                                 Editor.Close()
                                                                                                                                             End Sub)
                                                                                                                          Return True
                                                                                                                      End Function)
        Assert.Single(Saved)
        ' The saved file carries "Datei", so the editor saved the texts of the language in use.
        Assert.Contains("Text=""Datei""", File.ReadAllText(Langs & "Mine.esl"))
        Assert.Contains(Main.TranslationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem), Function(i) CStr(i.Tag) = "Mine")
        ' The two language files are deleted at the end of the test.
        File.Delete(Langs & "Test.esl")
        File.Delete(Langs & "Mine.esl")
    End Sub

    <Fact>
    Public Sub MergingArtistsMovesTheirEntriesToTheOneKept()
        ' Artists up to ID 11, and an entry of artist 11, which artist 1's ID must not match.
        Dim More As New ContestsDataSet()
        ' Artists Extra3 to Extra11 fill the IDs up to 11 beside Lind (1) and Berg (2).
        For ID As Integer = 3 To 11
            More.Artists.AddArtistsRow("Extra" & ID, Nothing)
        Next
        Call New ArtistsTableAdapter().Update(More.Artists)
        ' The entry's artist ID is the text "11", which contains artist 1's ID as text.
        TestDatabase.AddEntry(2001, "Norway", "Song C", "11", 3, 10)
        Main.ArtistsTableAdapter.Fill(Main.ContestsDataSet.Artists)
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)

        Dim LindCount As String = ""
        Dim Asked = TestProgram.Driving(Sub() Main.ArtistsToolStripMenuItem1.PerformClick(), DialogResult.Yes, OnForm:=Function(Window)
                                                                                                                    Dim Lists = TryCast(Window, EditLists)
                                                                                                                    If Lists Is Nothing Then Return False
                                                                                                                    TestProgram.Later(Lists, Sub()
                                                                                                                                          ' Lind's count is read before the merge; it is
                                                                                                                                          ' padded to four characters, so "   2".
                                                                                                                                          Dim Lind = Lists.ListViewType.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Lind")
                                                                                                                                          LindCount = Lind.SubItems(2).Text
                                                                                                                                          Lists.ListViewType.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Berg").Selected = True
                                                                                                                                          Lind.Selected = True
                                                                                                                                          ' Berg and Lind are merged, and the list is then
                                                                                                                                          ' closed.
                                                                                                                                          Lists.ToolStripButton5.PerformClick()
                                                                                                                                          Lists.ToolStripButton4.PerformClick()
                                                                                                                                      End Sub)
                                                                                                                    Return True
                                                                                                                End Function)
        Assert.Equal("   2", LindCount)
        Assert.Single(Asked)
        Dim Read = Database()
        Assert.Null(Read.Artists.FindByID(1))
        ' Lind's two entries and Berg's one now name artist 2, while "11" is untouched; sorted as
        ' text, "11" comes before "2".
        Assert.Equal({"11", "2", "2", "2"}, Read.MainEntries.Select(Function(r) r.ArtistID).OrderBy(Function(a) a).ToArray())
    End Sub

    <Fact>
    Public Sub AnEntryEditedByDoubleClickRebuildsItsPageWithNothingChosenInTheSideList()
        ' With DoubleClickAction 1, a double click opens the EditEntry dialog; it is set back to 0
        ' even when an assert fails.
        LanveLin.ES.DoubleClickAction = 1
        Try
            ' Nothing is chosen in the side list when the edit starts.
            Main.ContestsListView.SelectedItems.Clear()
            SelectItem(Main.ListOfEntriesFinal, "Norway", 2)
            TestProgram.Driving(Sub() TestProgram.Raise(Main.ListOfEntriesFinal, "OnDoubleClick", EventArgs.Empty), OnForm:=Function(Window)
                                                                                                                           Dim Dialog = TryCast(Window, EditEntry)
                                                                                                                           If Dialog Is Nothing Then Return False
                                                                                                                           TestProgram.Later(Dialog, Sub()
                                                                                                                                                     Dialog.SongTitleText.Text = "Song Z"
                                                                                                                                                     Dialog.OK_Button.PerformClick()
                                                                                                                                                 End Sub)
                                                                                                                           Return True
                                                                                                                       End Function)
        Finally
            LanveLin.ES.DoubleClickAction = 0
        End Try
        ' The page is rebuilt as the 2001 contest page and shows the new title.
        Assert.Equal("C2001", Main.TabPanel2.SelectedTab.Name)
        Assert.Contains("Song Z", Texts(Main.ListOfEntriesFinal, 3))
    End Sub

    <Fact>
    Public Sub AColumnClickSortsTheSemifinalListClickedWhereverTheFocusIs()
        ' The sample is imported through the file dialog, whose name is given here.
        TestProgram.Driving(Sub() Main.ImportToolStripMenuItem.PerformClick(), FileName:=Path.Combine(TestDatabase.Folder, "sample", "esc2013.es4"))
        Main.ContestToolStripMenuItem1.PerformClick()
        ' SelectItem leaves the focus on the contests list, not on the semi-final list that is
        ' clicked.
        SelectItem(Main.ContestsListView, "2013")
        Dim Orders As New List(Of String)
        For Each Click As Integer In {1, 2}
            TestProgram.Raise(Main.ListOfEntriesSemifinal, "OnColumnClick", New ColumnClickEventArgs(2))
            Orders.Add(String.Join(",", Texts(Main.ListOfEntriesSemifinal, 2)))
        Next
        ' Sorted because which order comes first is not checked; seeing both shows that the second
        ' click reversed the first.
        Assert.Equal({"Norway,Sweden", "Sweden,Norway"}, Orders.OrderBy(Function(o) o).ToArray())
    End Sub

    <Fact>
    Public Sub TabsAreAddedRemovedAndClosed()
        ' Starting from one tab, two adds make three.
        Main.AddTabToolStripMenuItem.PerformClick()
        Main.AddTabToolStripMenuItem.PerformClick()
        Assert.Equal(3, Main.TabPanel2.TabCount)
        Main.RemoveTabToolStripMenuItem.PerformClick()
        Assert.Equal(2, Main.TabPanel2.TabCount)
        ' Closing all tabs leaves one tab open.
        Main.CloseAllTabsToolStripMenuItem.PerformClick()
        Assert.Equal(1, Main.TabPanel2.TabCount)
    End Sub
End Class
