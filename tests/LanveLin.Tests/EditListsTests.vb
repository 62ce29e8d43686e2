Imports System.IO
Imports System.Windows.Forms
Imports LanveLin.ContestsDataSetTableAdapters
Imports Xunit

''' <summary>
''' The artists and countries lists and their name and contest editor, driven from the main
''' window's Edit menu on the two-contest test database.
''' </summary>
Public Class EditListsTests
    Inherits TwoContestsProgram

    ''' <summary>
    ''' Opens a list from the main window's menu item and does the steps in it; answers every
    ''' message box with Yes, and the name editor with Editing, when that is given.
    ''' </summary>
    Private Function InList(ByVal Item As ToolStripMenuItem, ByVal Steps As Action(Of EditLists), Optional ByVal Editing As Action(Of EditOnlyNames) = Nothing) As List(Of String)
        ' The callback gets each Form offered by TestProgram.Driving and returns True only for the
        ' name editor (when Editing is given) or an EditLists window, and False for anything else.
        Return TestProgram.Driving(Sub() Item.PerformClick(), DialogResult.Yes, OnForm:=Function(Window)
                                                                                  ' The editor is checked first; when Editing is
                                                                                  ' Nothing an EditOnlyNames window falls through to
                                                                                  ' the EditLists check below, which gives False for
                                                                                  ' it.
                                                                                  If TypeOf Window Is EditOnlyNames And Editing IsNot Nothing Then
                                                                                      ' Editing runs through TestProgram.Later with the
                                                                                      ' editor window rather than inside this callback, in
                                                                                      ' the same way as the list steps below.
                                                                                      TestProgram.Later(Window, Sub() Editing(CType(Window, EditOnlyNames)))
                                                                                      Return True
                                                                                  End If
                                                                                  Dim Lists = TryCast(Window, EditLists)
                                                                                  If Lists Is Nothing Then Return False
                                                                                  ' ToolStripButton4 is pressed only after Steps, to
                                                                                  ' end the list window, so every step, including
                                                                                  ' reading rows into the test's variables, has to
                                                                                  ' happen inside Steps.
                                                                                  TestProgram.Later(Lists, Sub()
                                                                                                               Steps(Lists)
                                                                                                               Lists.ToolStripButton4.PerformClick()
                                                                                                           End Sub)
                                                                                  Return True
                                                                              End Function)
    End Function

    ''' <summary>
    ''' Every row's Selected is set, so rows not named are deselected as well; names are matched
    ''' exactly against the first column's text. For example, SelectRows(Lists, "Berg") on Berg and
    ''' Lind selects Berg and clears Lind.
    ''' </summary>
    Private Shared Sub SelectRows(ByVal Lists As EditLists, ByVal ParamArray Names As String())
        For Each Item As ListViewItem In Lists.ListViewType.Items
            Item.Selected = Names.Contains(Item.Text)
        Next
    End Sub

    ''' <summary>Enter in the empty search box: the whole list again, rebuilt from ES.Persons.</summary>
    Private Shared Sub SearchAll(ByVal Lists As EditLists)
        ' The protected OnKeyUp is raised by name through TestProgram.Raise; the tests call this
        ' after an edit, delete or merge so the rows the window kept can be compared with the rows
        ' it rebuilds.
        TestProgram.Raise(Lists.SearchToolStripTextBox, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' SubItems(0) is the item's own text, so column 0 gives the names; rows come back in the order
    ''' the list shows them.
    ''' </summary>
    Private Shared Function Rows(ByVal Lists As EditLists, ByVal Column As Integer) As String()
        Return Lists.ListViewType.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text).ToArray()
    End Function

    ''' <summary>
    ''' A new data table and adapter read the Artists table straight from the database, apart from
    ''' the main window's data set, so the asserts see what was saved.
    ''' </summary>
    Private Shared Function Artists() As ContestsDataSet.ArtistsDataTable
        Dim Read As New ContestsDataSet.ArtistsDataTable()
        Call New ArtistsTableAdapter().Fill(Read)
        Return Read
    End Function

    <Fact>
    Public Sub TheCountriesListCountsEntriesOfANameWithAnApostrophe()
        ' The country is written through its own data set and adapter; Update inserts the row,
        ' which was added in the Added state.
        Dim More As New ContestsDataSet()
        More.Countries.AddCountriesRow("Cote d'Ivoire")
        Call New CountriesTableAdapter().Update(More.Countries)
        ' Of 1999: after the list closes the main window rebuilds the page of 2001 it shows.
        TestDatabase.AddEntry(1999, "Cote d'Ivoire", "Song C", "2", 3, 10)
        ' The main window's own tables are refilled because the country and the entry were written
        ' outside them.
        Main.CountriesTableAdapter.Fill(Main.ContestsDataSet.Countries)
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)

        Dim Counts As String() = Nothing
        ' Zip joins each row's name with its count column. The expected "Cote d'Ivoire   1" shows
        ' that the count text carries its own leading spaces and that the name with an apostrophe
        ' is counted like the others: Sweden has entries in 1999 and 2001, Norway in one year.
        InList(Main.CountriesToolStripMenuItem, Sub(Lists) Counts = Rows(Lists, 0).Zip(Rows(Lists, 1), Function(c, n) c & n).ToArray())
        Assert.Equal({"Cote d'Ivoire   1", "Norway   1", "Sweden   2"}, Counts)
    End Sub

    <Fact>
    Public Sub EditingAnArtistRenamesTheRowTheEditorSaved()
        Dim Names As String() = Nothing, Searched As String() = Nothing
        InList(Main.ArtistsToolStripMenuItem1, Sub(Lists)
                                                  ' Edit with no artist selected does nothing.
                                                  Lists.ToolStripButton1.PerformClick()
                                                  ' Before this line the first Edit click ran with
                                                  ' nothing selected; this time Berg is selected.
                                                  SelectRows(Lists, "Berg")
                                                  Lists.ToolStripButton1.PerformClick()
                                                  ' Names keeps the rows as the list left them after
                                                  ' the edit, and Searched keeps them as rebuilt by
                                                  ' the search, so both paths must show the rename.
                                                  Names = Rows(Lists, 0)
                                                  SearchAll(Lists)
                                                  Searched = Rows(Lists, 0)
                                              End Sub,
               Editing:=Sub(Editor)
                            ' Next moves the editor on from the selected artist, so the row it
                            ' saves is the one after Berg; the database check below shows this is
                            ' artist 1.
                            Editor.Next_Button.PerformClick()
                            Editor.LastNameText.Text = "Lindqvist"
                            Editor.OK_Button.PerformClick()
                        End Sub)
        Assert.Equal({"Berg", "Lindqvist"}, Names)
        Assert.Equal({"Berg", "Lindqvist"}, Searched)
        ' The new name must reach the database under artist 1, not only the list.
        Assert.Equal("Lindqvist", Artists().FindByID(1).Last_Name)
    End Sub

    <Fact>
    Public Sub DeletingKeepsTheArtistsThatHaveEntries()
        Dim More As New ContestsDataSet()
        ' Dahl is added with no entries, while Berg and Lind have entries, so the one delete call
        ' meets both cases.
        More.Artists.AddArtistsRow("Dahl", Nothing)
        Call New ArtistsTableAdapter().Update(More.Artists)
        Main.ArtistsTableAdapter.Fill(Main.ContestsDataSet.Artists)

        Dim Names As String() = Nothing, Searched As String() = Nothing
        Dim Asked = InList(Main.ArtistsToolStripMenuItem1, Sub(Lists)
                                                              SelectRows(Lists, "Dahl", "Lind")
                                                              ' ToolStripButton6 deletes the selected artists;
                                                              ' every message it raises is answered Yes by InList.
                                                              Lists.ToolStripButton6.PerformClick()
                                                              Names = Rows(Lists, 0)
                                                              SearchAll(Lists)
                                                              Searched = Rows(Lists, 0)
                                                          End Sub)
        ' The count pins how many messages the delete raises when one selected artist can go and
        ' the other is kept.
        Assert.Equal(2, Asked.Count)
        Assert.Equal({"Berg", "Lind"}, Names)
        Assert.Equal({"Berg", "Lind"}, Searched)
        ' Sorted by name because the order of the table read back is not relied on.
        Assert.Equal({"Berg", "Lind"}, Artists().Select(Function(a) a.Last_Name).OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub TheSearchListsTheArtistsAsMerged()
        Dim Shown As String() = Nothing
        InList(Main.ArtistsToolStripMenuItem1, Sub(Lists)
                                                  SelectRows(Lists, "Berg", "Lind")
                                                  ' ToolStripButton5 merges the two selected artists;
                                                  ' the search then rebuilds the list from scratch.
                                                  Lists.ToolStripButton5.PerformClick()
                                                  SearchAll(Lists)
                                                  ' For artists the count is in column 2, not column 1
                                                  ' as for countries. Berg's one entry plus Lind's two
                                                  ' gives "Berg   3", with Lind gone from the list.
                                                  Shown = Rows(Lists, 0).Zip(Rows(Lists, 2), Function(n, c) n & c).ToArray()
                                              End Sub)
        Assert.Equal({"Berg   3"}, Shown)
    End Sub

    <Fact>
    Public Sub AMergeTheDatabaseDidNotTakeIsReported()
        ' The database file is gone when the merge writes to it: after the question comes the report.
        Dim Asked = InList(Main.ArtistsToolStripMenuItem1, Sub(Lists)
                                                              File.Delete(TestDatabase.DatabasePath)
                                                              ' The rows are already loaded when the file is
                                                              ' removed, so only the merge's own database write
                                                              ' meets the missing file.
                                                              SelectRows(Lists, "Berg", "Lind")
                                                              Lists.ToolStripButton5.PerformClick()
                                                          End Sub)
        Assert.Equal(2, Asked.Count)
    End Sub

    <Fact>
    Public Sub ANewContestWithoutAYearIsNotSaved()
        ' The multimedia button and OK each ask for the year first.
        Main.ContestToolStripMenuItem1.PerformClick()
        ' The year box is left empty while city, venue and presenters are filled.
        Dim Asked = TestProgram.Driving(Sub() Main.AddToolStripMenuItem.PerformClick(), OnForm:=Function(Window)
                                                                                                   Dim Editor = TryCast(Window, EditOnlyNames)
                                                                                                   If Editor Is Nothing Then Return False
                                                                                                   TestProgram.Later(Editor, Sub()
                                                                                                                                 Editor.CityText.Text = "Riga"
                                                                                                                                 Editor.VenueText.Text = "Skonto"
                                                                                                                                 Editor.PresentersText.Text = "Two"
                                                                                                                                 Editor.MultimediaMaterialButton.PerformClick()
                                                                                                                                 Editor.OK_Button.PerformClick()
                                                                                                                                 ' Cancel closes the editor, since neither the
                                                                                                                                 ' multimedia button nor OK got past the year
                                                                                                                                 ' question.
                                                                                                                                 Editor.Cancel_Button.PerformClick()
                                                                                                                             End Sub)
                                                                                                   Return True
                                                                                               End Function)
        Assert.Equal(2, Asked.Count)
        ' Only the two contests of the test database remain.
        Assert.Equal(2, Main.ContestsDataSet.Contests.Count)
    End Sub
End Class
