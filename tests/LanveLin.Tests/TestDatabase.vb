Imports System.IO
Imports LanveLin.ContestsDataSetTableAdapters

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's database beside the tests: every test starts from the empty one of stubs/.
''' </summary>
Public Module TestDatabase
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public ReadOnly Property DatabasePath As String
        Get
            Return Path.Combine(Folder, "LanveLin.mdb")
        End Get
    End Property

    Public Sub Reset()
        File.Copy(Path.Combine(Folder, "empty.mdb"), DatabasePath, True)
        ' The automatic backups of earlier tests go too, since the program numbers a day's backups
        ' up to 255 only; the folder stays, as the backup dialogs open in it.
        Dim Backups As String = Path.Combine(Folder, "Backups")
        If Directory.Exists(Backups) Then Array.ForEach(Directory.GetFiles(Backups, "Autobackup*"), AddressOf File.Delete)
    End Sub

    ''' <summary>
    ''' Contests of 1999 and 2001, two artists and two countries, with entries in both years.
    ''' </summary>
    Public Sub TwoContests()
        Dim Data As New ContestsDataSet()
        Data.Contests.AddContestsRow(1999, "Jerusalem", Nothing, New Date(1999, 5, 29), "Hall", "Three", Nothing).SetSemifinal_DateNull()
        Data.Contests.AddContestsRow(2001, "Copenhagen", Nothing, New Date(2001, 5, 12), "Parken", "Two", Nothing).SetSemifinal_DateNull()
        Data.Artists.AddArtistsRow("Lind", "Eva")
        Data.Artists.AddArtistsRow("Berg", Nothing)
        Data.Countries.AddCountriesRow("Norway")
        Data.Countries.AddCountriesRow("Sweden")
        Call New ContestsTableAdapter().Update(Data.Contests)
        Call New ArtistsTableAdapter().Update(Data.Artists)
        Call New CountriesTableAdapter().Update(Data.Countries)
        AddEntry(1999, "Sweden", "Take Me", "1", 1, 163)
        AddEntry(2001, "Sweden", "Song A", "1", 2, 150)
        AddEntry(2001, "Norway", "Song B", "2", 1, 180)
    End Sub

    ''' <summary>A red picture of 40 by 40, as a PNG file.</summary>
    Public Sub RedPicture(ByVal FileName As String)
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        Using Picture As New Drawing.Bitmap(40, 40), Paint As Drawing.Graphics = Drawing.Graphics.FromImage(Picture)
            Paint.Clear(Drawing.Color.Red)
            Picture.Save(FileName, Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    Public Function AddEntry(ByVal Year As Integer, ByVal Country As String, ByVal Title As String, ByVal Artists As String, ByVal Position As Byte, ByVal Points As Short, Optional ByVal Composers As String = Nothing, Optional ByVal Lyricists As String = Nothing) As Integer
        Dim Data As New ContestsDataSet()
        Dim Entry = Data.MainEntries.NewMainEntriesRow()
        Entry.Year = Year
        Entry.Country = Country
        Entry.SongTitle = Title
        If Artists IsNot Nothing Then Entry.ArtistID = Artists
        If Composers IsNot Nothing Then Entry.ComposerID = Composers
        If Lyricists IsNot Nothing Then Entry.LyricistID = Lyricists
        Entry.Position = Position
        Entry.Points = Points
        Data.MainEntries.AddMainEntriesRow(Entry)
        Dim Adapter As New MainEntriesTableAdapter()
        Adapter.Update(Data.MainEntries)
        Adapter.Fill(Data.MainEntries)
        Return Data.MainEntries(Data.MainEntries.Count - 1).ID
    End Function
End Module
