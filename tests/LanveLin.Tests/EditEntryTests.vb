Imports System.IO
Imports System.Windows.Forms
Imports LanveLin.ContestsDataSetTableAdapters
Imports Xunit

''' <summary>
''' The entry dialog, opened from the entry menu of the 2001 contest page and driven through its
''' own controls.
''' </summary>
Public Class EditEntryTests
    Inherits TwoContestsProgram

    ''' <summary>
    ''' A new DataSet and adapter read the saved rows, so assertions see what reached the database
    ''' and not what the main form holds in memory.
    ''' </summary>
    Private Shared Function Entries() As ContestsDataSet.MainEntriesDataTable
        Dim Read As New ContestsDataSet()
        Call New MainEntriesTableAdapter().Fill(Read.MainEntries)
        Return Read.MainEntries
    End Function

    ''' <summary>
    ''' Opens the entry dialog from the entry menu (on the chosen entry of the page, or to add
    ''' one), does the steps in it once it shows, and answers the dialogs they open. Returns the
    ''' texts of the message boxes.
    ''' </summary>
    Private Function InEntryDialog(ByVal Item As ToolStripItem, ByVal Country As String, ByVal Steps As Action(Of EditEntry), Optional ByVal OnOther As Func(Of Form, Boolean) = Nothing, Optional ByVal FileName As String = Nothing) As List(Of String)
        ' With a country given, the final's list is focused and the entry whose third column is
        ' that country is selected, so an Edit item acts on it. First throws if no entry has that
        ' country. Add passes Nothing and selects nothing.
        If Country IsNot Nothing Then
            Main.ListOfEntriesFinal.Focus()
            Main.ListOfEntriesFinal.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = Country).Selected = True
        End If
        ' Each window that Driving shows is passed to this callback. An EditEntry gets the steps,
        ' any other window goes to OnOther, and when OnOther is absent that window is answered
        ' False.
        Return TestProgram.Driving(Sub() Item.PerformClick(), FileName:=FileName, OnForm:=Function(Window)
                                                                   Dim Dialog = TryCast(Window, EditEntry)
                                                                   If Dialog Is Nothing Then Return OnOther IsNot Nothing AndAlso OnOther(Window)
                                                                   TestProgram.Later(Dialog, Sub() Steps(Dialog))
                                                                   Return True
                                                               End Function)
    End Function

    <Fact>
    Public Sub AnEntryAddedThroughTheDialogIsSavedThenEditedAgain()
        ' No entry is selected for Add. Pressing Add inside the dialog opens AddNames, which
        ' NewName answers with the artist Nyberg, and that artist is checked below.
        InEntryDialog(Main.EntryMenuAdd, Nothing, Sub(Dialog)
                                                      Dialog.CountriesComboBox.Text = "Denmark"
                                                      Dialog.SongTitleText.Text = "New Song"
                                                      Dialog.Add.PerformClick()
                                                      ' The semi-final box is cleared, so the semi-final
                                                      ' position must be saved as null.
                                                      Dialog.GoesSemiCheckBox.Checked = False
                                                      Dialog.PositionNumeric2.Value = 3
                                                      Dialog.PointsNumeric2.Value = 99
                                                      ' CheckBox1 is cleared so that TrackBar1 stays in
                                                      ' use; its value 2 is what comes back as TypeID.
                                                      Dialog.CheckBox1.Checked = False
                                                      Dialog.TrackBar1.Value = 2
                                                      Dialog.NotesText.Text = "A note"
                                                      Dialog.LyricsText.Text = "La la"
                                                      Dialog.OK_Button.PerformClick()
                                                  End Sub, AddressOf NewName)
        Dim Denmark = Entries().Single(Function(r) r.Country = "Denmark")
        ' Year 2001 is not set in the dialog; it comes from the contest page the dialog was opened
        ' from.
        Assert.Equal({"2001", "New Song", "3", "99", "2", "A note"}, {CStr(Denmark.Year), Denmark.SongTitle, CStr(Denmark.Position), CStr(Denmark.Points), CStr(Denmark.TypeID), Denmark.Notes})
        Assert.True(Denmark.IsPositionSemiFinalNull)
        ' ArtistID is saved as text, and CInt turns it back into the ID of the artist that NewName
        ' added.
        Assert.Equal("Nyberg", Main.ContestsDataSet.Artists.FindByID(CInt(Denmark.ArtistID)).Last_Name)
        ' The lyrics go to a text file per country and year under the program's folder, not into
        ' the entries table.
        Assert.Equal("La la", File.ReadAllText(LanveLin.ES.RealDirectoryPath() & "Countries\Denmark\2001.txt"))
        Assert.Contains("Denmark", Main.CountriesListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

        ' Edit selects Denmark in the page's list, so this step also shows that the new entry is
        ' listed there.
        InEntryDialog(Main.EntryMenuEdit, "Denmark", Sub(Dialog)
                                                         Dialog.SongTitleText.Text = "Renamed"
                                                         Dialog.OK_Button.PerformClick()
                                                     End Sub)
        Assert.Equal("Renamed", Entries().Single(Function(r) r.Country = "Denmark").SongTitle)
    End Sub

    ''' <summary>
    ''' AddNames: a new artist by last name.
    ''' </summary>
    Private Function NewName(ByVal Window As Form) As Boolean
        Dim Names = TryCast(Window, AddNames)
        ' Returning False leaves any window other than AddNames unanswered by this callback.
        If Names Is Nothing Then Return False
        TestProgram.Later(Names, Sub()
                              Names.RadioButton2.Checked = True
                              Names.LastNameText.Text = "Nyberg"
                              Names.Button1.PerformClick()
                          End Sub)
        Return True
    End Function

    <Fact>
    Public Sub APictureLinkIsAddedAndDeletedWithTheEntry()
        ' The pictures menu's online item opens AddOnline, which the callback below answers with a
        ' URL before OK saves the entry.
        Dim AddPicture = Sub(Dialog As EditEntry)
                             OpenPicturesMenu(Dialog)
                             Dialog.AddOnlineToolStripMenuItem.PerformClick()
                             Dialog.OK_Button.PerformClick()
                         End Sub
        InEntryDialog(Main.EntryMenuEdit, "Sweden", AddPicture, Function(Window)
                                                                   Dim Online = TryCast(Window, AddOnline)
                                                                   If Online Is Nothing Then Return False
                                                                   TestProgram.Later(Online, Sub()
                                                                                          Online.AddPictureURLTextBox.Text = "http://pictures.example/sweden.jpg"
                                                                                          Online.OK_Button.PerformClick()
                                                                                      End Sub)
                                                                   Return True
                                                               End Function)
        ' The dialog saves straight to the database, so Main's table is refilled; Single then
        ' requires exactly one multimedia row.
        Main.MultimediaTableAdapter.Fill(Main.ContestsDataSet.Multimedia)
        Dim Picture = Main.ContestsDataSet.Multimedia.Single()
        Assert.Equal({"Sweden", "2001", "Picture", "http://pictures.example/sweden.jpg"}, {Picture.Country, CStr(Picture.ContestYear), Picture.Type, Picture.Link})

        InEntryDialog(Main.EntryMenuEdit, "Sweden", Sub(Dialog)
                                                        ' The thumbnail is selected first because the Delete
                                                        ' key acts on the selection, and OK saves the
                                                        ' removal.
                                                        Dialog.PicturesThumbnails.Items(0).Selected = True
                                                        TestProgram.Raise(Dialog.PicturesThumbnails, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                                                        Dialog.OK_Button.PerformClick()
                                                    End Sub)
        ' Refilling Main's table after the delete must leave it empty, which shows the link row
        ' was removed from the database.
        Main.MultimediaTableAdapter.Fill(Main.ContestsDataSet.Multimedia)
        Assert.Empty(Main.ContestsDataSet.Multimedia)
    End Sub

    ''' <summary>The multimedia menu, opened on the pictures list.</summary>
    Private Shared Sub OpenPicturesMenu(ByVal Dialog As EditEntry)
        ' SetSourceControl is not public, so reflection sets the menu's source control to the
        ' pictures list, and the menu is then shown at a point inside that list, as though opened
        ' on it.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Dialog.MultimediaOptionsContextMenuStrip, {Dialog.PicturesThumbnails})
        Dialog.MultimediaOptionsContextMenuStrip.Show(Dialog.PicturesThumbnails, New Drawing.Point(1, 1))
    End Sub

    <Fact>
    Public Sub ADropIsTakenOnlyWhenEveryFileIsOfTheListsKind()
        Dim Shown As New List(Of Boolean)
        ' Drop raises OnDragDrop with a FileDrop of plain names on the given list, records whether
        ' DroppedOperation became visible, and closes it for the next drop.
        Dim Drop = Sub(Dialog As EditEntry, List As ListView, Files As String())
                       TestProgram.Raise(List, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, Files), 0, 1, 1, DragDropEffects.Copy, DragDropEffects.Copy))
                       Shown.Add(Dialog.DroppedOperation.Visible)
                       Dialog.DroppedOperation.Close()
                   End Sub
        Dim Texts = InEntryDialog(Main.EntryMenuEdit, "Sweden", Sub(Dialog)
                                                                    ' The first three drops each mix in a text file and
                                                                    ' must be refused. The last drop is two pictures,
                                                                    ' one with a capital .JPG extension, and must be
                                                                    ' taken, which gives False, False, False, True.
                                                                    Drop(Dialog, Dialog.PicturesThumbnails, {"red.png", "notes.txt"})
                                                                    Drop(Dialog, Dialog.AddMusicText, {"song.mp3", "notes.txt"})
                                                                    Drop(Dialog, Dialog.AddVideoText, {"clip.avi", "notes.txt"})
                                                                    Drop(Dialog, Dialog.PicturesThumbnails, {"red.png", "blue.JPG"})
                                                                    Dialog.Cancel_Button.PerformClick()
                                                                End Sub)
        Assert.Equal({False, False, False, True}, Shown.ToArray())
        ' Three message texts are expected, as many as there are refused drops.
        Assert.Equal(3, Texts.Count)
    End Sub

    <Fact>
    Public Sub AnEntryOfACountryWithAnApostropheFillsTheDialog()
        ' The apostrophe in the country name is what this test checks. AddEntry writes the row to
        ' the database and returns its ID for DisplayEntry.
        Dim ID As Integer = TestDatabase.AddEntry(2001, "Cote d'Ivoire", "Song C", "2", 3, 90)
        ' Main's in-memory table is refilled so that it includes the row AddEntry wrote.
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)
        ' As the Edit button of the entry's page fills the dialog before it shows.
        TestProgram.Forms.EditEntry.DisplayEntry(ID)
        Assert.Equal("Song C", TestProgram.Forms.EditEntry.SongTitleText.Text)
    End Sub

    <Fact>
    Public Sub ALocalPictureIsLinkedWholeWhenNoPicturesFolderIsSet()
        Dim Picture As String = Path.Combine(TestDatabase.Folder, "pictures", "whole.png")
        ' RedPicture writes a red image, and its colour is sampled at the end to tell it apart
        ' from the placeholder.
        TestDatabase.RedPicture(Picture)
        InEntryDialog(Main.EntryMenuEdit, "Sweden", Sub(Dialog)
                                                        OpenPicturesMenu(Dialog)
                                                        Dialog.AddToolStripMenuItem.PerformClick()
                                                        Dialog.OK_Button.PerformClick()
                                                    End Sub, FileName:=Picture)
        Main.MultimediaTableAdapter.Fill(Main.ContestsDataSet.Multimedia)
        ' With no pictures folder set, the link is saved as the full path of the file.
        Assert.Equal(Picture, Main.ContestsDataSet.Multimedia.Single().Link)
        ' The entry's page finds it by its whole path: its own thumbnail, not the placeholder.
        Main.ListOfEntriesFinal.Focus()
        Main.ListOfEntriesFinal.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "Sweden").Selected = True
        Main.EntryMenuOpen.PerformClick()
        Assert.Equal(Drawing.Color.Red.ToArgb(), CType(Main.PicturesImageList.Images(0), Drawing.Bitmap).GetPixel(80, 80).ToArgb())
    End Sub

    <Fact>
    Public Sub AnImportedEntryWithNoComposersIsFoundAndEdited()
        Dim Sample As String = Path.Combine(TestDatabase.Folder, "sample", "esc2013.es4")
        ' The first import of the package shows a single message box. The second asks about
        ' overwriting and, answered Yes, shows two.
        Assert.Single(TestProgram.Driving(Sub() Main.ImportToolStripMenuItem.PerformClick(), FileName:=Sample))
        ' Read again, the package overwrites its contest and entries once asked.
        Assert.Equal(2, TestProgram.Driving(Sub() Main.ImportToolStripMenuItem.PerformClick(), DialogResult.Yes, Sample).Count)
        Main.ToolStripSearchText.Text = "example"
        ' The search runs on the Return key, so OnKeyPress is raised with that key.
        TestProgram.Raise(Main.ToolStripSearchText, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        Assert.Equal(2, Main.ListOfResults.Items.Count)

        Main.ContestToolStripMenuItem1.PerformClick()
        ' The contests list is shown and 2013 is selected so that the entry list holds that year's
        ' entries and Norway can be picked.
        Main.ContestsListView.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "2013").Selected = True
        Dim Names As Integer = -1
        InEntryDialog(Main.EntryMenuEdit, "Norway", Sub(Dialog)
                                                        ' The composer and lyricist lists are counted
                                                        ' together; the import gave none, so the sum must be
                                                        ' 0.
                                                        Names = Dialog.ComposerText.Items.Count + Dialog.LyricistText.Items.Count
                                                        Dialog.OK_Button.PerformClick()
                                                    End Sub)
        Assert.Equal(0, Names)
        Dim Norway = Entries().Single(Function(r) r.Year = 2013 And r.Country = "Norway")
        ' Saving the dialog must not invent composers or lyricists, so both IDs stay null.
        Assert.True(Norway.IsComposerIDNull And Norway.IsLyricistIDNull)
    End Sub

    <Fact>
    Public Sub TheRoundCheckBoxesAndTheYearEnableTheirFields()
        Dim Enabled As New List(Of Boolean)
        InEntryDialog(Main.EntryMenuEdit, "Sweden", Sub(Dialog)
                                                        Dialog.GoesSemiCheckBox.Checked = True
                                                        ' The semi-final number box follows the year: it is
                                                        ' expected on for 2009 and off for 2001 while the
                                                        ' semi-final box is checked.
                                                        Dialog.YearText.Text = "2009"
                                                        Enabled.Add(Dialog.SFNumberComboBox.Enabled)
                                                        Dialog.YearText.Text = "2001"
                                                        Enabled.Add(Dialog.SFNumberComboBox.Enabled)
                                                        Dialog.GoesSemiCheckBox.Checked = False
                                                        ' With the semi-final cleared and the final checked,
                                                        ' GroupBox2 is expected off and GroupBox6 on.
                                                        Dialog.GoesFinalCheckBox.Checked = True
                                                        Enabled.AddRange({Dialog.GroupBox2.Enabled, Dialog.GroupBox6.Enabled})
                                                        ' Checking CheckBox1 must disable TrackBar1.
                                                        Dialog.CheckBox1.Checked = True
                                                        Enabled.Add(Dialog.TrackBar1.Enabled)
                                                        ' The final is cleared too before OK, so no round is
                                                        ' checked and Position, Points and TypeID must all
                                                        ' be saved as null.
                                                        Dialog.GoesFinalCheckBox.Checked = False
                                                        Dialog.OK_Button.PerformClick()
                                                    End Sub)
        Assert.Equal({True, False, False, True, False}, Enabled.ToArray())
        ' A round not checked keeps no result.
        Dim Sweden = Entries().Single(Function(r) r.Country = "Sweden" And r.Year = 2001)
        Assert.True(Sweden.IsPositionNull And Sweden.IsPointsNull And Sweden.IsTypeIDNull)
    End Sub
End Class
