Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test starts from a reset database, and Dispose closes the program's windows.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub New()
        TestDatabase.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseAll()
    End Sub

    <Fact>
    Public Sub TheMainWindowStartsWithItsListsAContestPageAndEnglishCaptions()
        TestDatabase.TwoContests()
        Dim Main As MainWindow = TestProgram.Start()

        Assert.Equal({"Norway", "Sweden"}, Main.CountriesListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal({"1999", "2001"}, Main.ContestsListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' The second subitem of the 2001 row holds the city.
        Assert.Equal("Copenhagen", Main.ContestsListView.Items(1).SubItems(1).Text)
        ' The latest contest opens first, with its entries.
        Assert.Equal("C2001", Main.TabPanel2.SelectedTab.Name)
        ' The entries are sorted before comparing, since the test does not fix their order in the
        ' list.
        Assert.Equal({"Norway", "Sweden"}, Main.ListOfEntriesFinal.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).OrderBy(Function(c) c).ToArray())
        ' Captions come from langs\English.esl.
        Assert.Equal("File", Main.FileMenu.Text)
        Assert.Equal("Countries: 2", Main.StatusStrip.Items(0).Text)

        Dim Settings As String = LanveLin.ES.RealDirectoryPath() & "settings.ini"
        ' Deleting the settings first means that finding the file after Close proves Close wrote
        ' it.
        File.Delete(Settings)
        Main.Close()
        Assert.Contains("Language=English", File.ReadAllText(Settings))
    End Sub
End Class
