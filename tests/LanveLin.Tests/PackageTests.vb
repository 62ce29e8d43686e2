Imports System.IO
Imports System.Windows.Forms
Imports LanveLin.ContestsDataSetTableAdapters
Imports Xunit

''' <summary>
''' xUnit makes a new instance for each test, so each test starts from a reset database, and Dispose
''' closes the program's windows after it.
''' </summary>
Public Class PackageTests
    Implements IDisposable

    Public Sub New()
        TestDatabase.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseAll()
    End Sub

    <Fact>
    Public Sub AContestsPackageIsImportedIntoAnotherDatabase()
        Dim Data As New ContestsDataSet()
        Data.Contests.AddContestsRow(2001, "Copenhagen", Nothing, New Date(2001, 5, 12), "Parken", "Two hosts", Nothing)
        ' Nothing passed for a Date does not store null, so the columns are set null here; the
        ' import is later checked to keep the semifinal date null.
        Data.Contests(0).SetSemifinal_DateNull()
        Data.Contests(0).SetFinal_ActNull()
        ' Starting from the empty database, these get IDs 1 to 3: Lind, Berg, Holm. The asserts
        ' after the import rely on that order.
        Data.Artists.AddArtistsRow("Lind", "Eva")
        Data.Artists.AddArtistsRow("Berg", "Ole")
        Data.Artists.AddArtistsRow("Holm", Nothing)
        Call New ContestsTableAdapter().Update(Data.Contests)
        Call New ArtistsTableAdapter().Update(Data.Artists)
        ' Sweden has artist Lind and composers Berg and Holm; Norway has artist Berg, no composer,
        ' and lyricist Holm.
        TestDatabase.AddEntry(2001, "Sweden", "Song A", "1", 1, 180, "2,3")
        TestDatabase.AddEntry(2001, "Norway", "Song B", "2", 2, 150, Nothing, "3")

        ' Contest menu > Create package, on a system whose dates are written with dots.
        Dim Main As MainWindow = TestProgram.Start()
        Main.ContestToolStripMenuItem1.PerformClick()
        Main.ContestsListView.Items(0).Selected = True
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' A de-DE culture writes dates with dots, for example 12.05.2001. The Finally block
        ' restores the culture even if the click throws.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Main.PackageToolStripMenuItem.PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
        ' The package is named "esc" plus the year plus ".es4", in the program's folder.
        Dim PackageFile As String = LanveLin.ES.RealDirectoryPath() & "esc2001.es4"
        Assert.Equal(PackageFile, Forms.Package.FilenameLabel.Text)
        Assert.True(Forms.Package.Button2.Enabled)
        Main.Close()

        ' File > Import, into another database whose artists already hold other IDs.
        TestDatabase.Reset()
        Dim Other As New ContestsDataSet()
        Other.Artists.AddArtistsRow("Berg", "Ole")
        Other.Artists.AddArtistsRow("Aho", "Kai")
        Call New ArtistsTableAdapter().Update(Other.Artists)
        Main = TestProgram.Start()
        ' The package path answers the file dialog, and the import shows exactly one message.
        Dim Messages = TestProgram.Driving(Sub() Main.ImportToolStripMenuItem.PerformClick(), FileName:=PackageFile)
        Assert.Single(Messages)
        Assert.Equal({"2001"}, Main.ContestsListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())

        Dim Read As New ContestsDataSet()
        Call New ContestsTableAdapter().Fill(Read.Contests)
        Call New ArtistsTableAdapter().Fill(Read.Artists)
        Call New CountriesTableAdapter().Fill(Read.Countries)
        Call New MainEntriesTableAdapter().Fill(Read.MainEntries)
        Assert.Equal("Copenhagen", Read.Contests.FindByYear(2001).City)
        Assert.Equal(New Date(2001, 5, 12), Read.Contests.FindByYear(2001).Final_Date)
        Assert.True(Read.Contests.FindByYear(2001).IsSemifinal_DateNull)
        ' The second database starts with no countries, so Sweden and Norway come only from the
        ' package.
        Assert.Equal(2, Read.Countries.Count)
        ' Names turns an ID list such as "2,3" into "Berg,Holm" and skips empty parts.
        Dim Names = Function(IDs As String) String.Join(",", IDs.Split(","c).Where(Function(i) i <> "").Select(Function(i) Read.Artists.FindByID(CInt(i)).Last_Name))
        Dim Sweden = Read.MainEntries.Single(Function(r) r.Country = "Sweden")
        Dim Norway = Read.MainEntries.Single(Function(r) r.Country = "Norway")
        Assert.Equal("Lind", Names(Sweden.ArtistID))
        Assert.Equal("Berg,Holm", Names(Sweden.ComposerID))
        Assert.True(Sweden.IsLyricistIDNull)
        Assert.Equal("Berg", Names(Norway.ArtistID))
        Assert.True(Norway.IsComposerIDNull)
        Assert.Equal("Holm", Names(Norway.LyricistID))
        Assert.Equal(CShort(180), Sweden.Points)
        ' Four artists: Berg and Aho were already there, Lind and Holm are added, and Berg from
        ' the package is matched rather than added twice.
        Assert.Equal(4, Read.Artists.Count)
    End Sub

    <Fact>
    Public Sub AnImportedListOfArtistsLeavesOutAnArtistThePackageDoesNotHold()
        Dim PackageFile As String = Path.Combine(TestDatabase.Folder, "composers.es4")
        ' ID 9 is not an artist in the package, so the imported list should keep only 2.
        File.WriteAllText(PackageFile, File.ReadAllText(Path.Combine(TestDatabase.Folder, "sample", "esc2013.es4")).Replace("ComposerID=""2""", "ComposerID=""9,2"""))
        Dim Main As MainWindow = TestProgram.Start()
        Assert.Single(TestProgram.Driving(Sub() Main.ImportToolStripMenuItem.PerformClick(), FileName:=PackageFile))

        Dim Read As New ContestsDataSet()
        Call New ArtistsTableAdapter().Fill(Read.Artists)
        Call New MainEntriesTableAdapter().Fill(Read.MainEntries)
        Dim Sweden = Read.MainEntries.Single(Function(r) r.Country = "Sweden")
        ' CInt succeeds only if the stored list has a single ID, which shows that 9 was dropped.
        Assert.Equal("Sample", Read.Artists.FindByID(CInt(Sweden.ComposerID)).Last_Name)
    End Sub
End Class
