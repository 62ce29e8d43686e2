Imports System.IO
Imports LanveLin.ContestsDataSetTableAdapters
Imports Xunit

Public Class DataLayerTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every Fact starts from the database that
    ''' TestDatabase.Reset leaves.
    ''' </summary>
    Public Sub New()
        TestDatabase.Reset()
    End Sub

    <Fact>
    Public Sub RowsWrittenByOneAdapterAreReadBackByANewOne()
        Dim data As New ContestsDataSet()
        Dim artists As New ArtistsTableAdapter()
        data.Artists.AddArtistsRow("Smith", "Anna")
        data.Artists.AddArtistsRow("Berg", "Ole")
        data.Artists.AddArtistsRow("Lind", "Eva")
        artists.Update(data.Artists)
        ' Filling after the first Update reads back the IDs the database gave, and FindByID below
        ' looks rows up by those IDs.
        artists.Fill(data.Artists)
        data.Artists.FindByID(1).First_Name = "Ann"
        data.Artists.FindByID(2).Delete()
        artists.Update(data.Artists)
        data.Artists.AddArtistsRow("Holm", "Per")
        artists.Update(data.Artists)

        Dim again As New ContestsDataSet()
        Dim reader As New ArtistsTableAdapter()
        reader.Fill(again.Artists)
        ' After ID 2 is deleted and one more row is added, the IDs are 1, 3 and 4. The new row
        ' takes the number after the largest and does not reuse 2.
        Assert.Equal({1, 3, 4}, again.Artists.Select(Function(a) a.ID).ToArray())
        Assert.Equal({"Ann", "Eva", "Per"}, again.Artists.Select(Function(a) a.First_Name).ToArray())
        ' Filling again without clearing first keeps nothing twice.
        reader.Fill(again.Artists)
        Assert.Equal(3, again.Artists.Count)
    End Sub

    <Fact>
    Public Sub NullsDatesAndTextKeysSurviveTheFile()
        Dim data As New ContestsDataSet()
        data.Contests.AddContestsRow(1999, "Jerusalem", New Date(1999, 5, 29), New Date(1999, 5, 29), "Hall", "Two", "Act")
        data.Countries.AddCountriesRow("Ireland")
        Dim entry = data.MainEntries.NewMainEntriesRow()
        entry.Year = 1999
        entry.Country = "Ireland"
        entry.SongTitle = "Song"
        ' ArtistID holds text, so a list such as "1,3" is written as it stands and must read back
        ' unchanged.
        entry.ArtistID = "1,3"
        data.MainEntries.AddMainEntriesRow(entry)
        ' Each table is written through its own adapter, and each adapter uses its own new
        ' connection to the same file.
        Call New ContestsTableAdapter().Update(data.Contests)
        Call New CountriesTableAdapter().Update(data.Countries)
        Call New MainEntriesTableAdapter().Update(data.MainEntries)

        Dim again As New ContestsDataSet()
        Call New ContestsTableAdapter().Fill(again.Contests)
        Call New CountriesTableAdapter().Fill(again.Countries)
        Call New MainEntriesTableAdapter().Fill(again.MainEntries)
        Assert.Equal(New Date(1999, 5, 29), again.Contests.FindByYear(1999).Final_Date)
        Assert.NotNull(again.Countries.FindByCountry_Name("Ireland"))
        Dim read = again.MainEntries(0)
        Assert.Equal(1, read.ID)
        Assert.Equal("1,3", read.ArtistID)
        ' Points and ComposerID were never set on the entry, so they must come back as null rather
        ' than as zero or empty text.
        Assert.True(read.IsPointsNull())
        Assert.True(read.IsComposerIDNull())

        ' A contest year is the key: a second row of the same year is refused.
        Dim twice As New ContestsDataSet()
        twice.Contests.AddContestsRow(1999, "Elsewhere", Nothing, Nothing, Nothing, Nothing, Nothing)
        ' ThrowsAny accepts any exception type, so the test does not depend on which layer refuses
        ' the duplicate key.
        Assert.ThrowsAny(Of Exception)(Sub() Call New ContestsTableAdapter().Update(twice.Contests))
    End Sub

    <Fact>
    Public Sub ABackupCopiedAwayAndBackStillReads()
        Dim data As New ContestsDataSet()
        data.Multimedia.AddMultimediaRow("Ireland", 1999, "http://video.example/1", Nothing, Nothing, "Final", "Video")
        Dim multimedia As New MultimediaTableAdapter()
        multimedia.Update(data.Multimedia)
        Dim backup As String = Path.Combine(TestDatabase.Folder, "copy.esb")
        ' The file is copied away, the database is reset, and the copy is put back, so everything
        ' read below must come from the copied file alone.
        File.Copy(TestDatabase.DatabasePath, backup, True)
        TestDatabase.Reset()
        File.Copy(backup, TestDatabase.DatabasePath, True)

        Dim again As New ContestsDataSet()
        ' The adapter made before the reset is reused here. Fill opens its closed connection anew,
        ' so it reads the restored file.
        multimedia.Fill(again.Multimedia)
        Assert.Equal("http://video.example/1", again.Multimedia(0).Link)
        ' A field left as Nothing when written still reads back as null after the trip through the
        ' copy.
        Assert.True(again.Multimedia(0).IsStartTimeNull())
    End Sub
End Class
