Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports LanveLin.ContestsDataSetTableAdapters
Imports HostsStandIn
Imports Xunit

''' <summary>
''' The jobs that reach outside the program, on the stand-ins of stubs/HostsStandIn: the web
''' stand-in serves the folder web beside the tests and is reached through http_proxy; the mail
''' stand-in (mail.contestapp.example is this machine) writes to the folder mail.
''' </summary>
Public Class OutsideHostsTests
    Inherits TwoContestsProgram

    Private Shared ReadOnly Web As String = Path.Combine(TestDatabase.Folder, "web")
    Private Shared ReadOnly Mail As String = Path.Combine(TestDatabase.Folder, "mail")

    Shared Sub New()
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        WebStandIn.Start(Web, Port)
        ' Port 25 is the standard SMTP port.
        MailStandIn.Start(Mail, 25)
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port & "/")
        ' Read again, in case an earlier test made a web request before http_proxy was set.
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
    End Sub

    ''' <summary>Puts a file on the web stand-in under its URL, given without "http://".</summary>
    Private Shared Sub Serve(ByVal Address As String, ByVal Content As String)
        Dim FileName As String = Path.Combine(Web, Address)
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        File.WriteAllText(FileName, Content)
    End Sub

    <Fact>
    Public Sub UpdatePackagesListsThePackagesOnTheWebAndReadsTheOneChosen()
        Dim Here As String = LanveLin.ES.RealDirectoryPath()
        ' The downloads keep a file that is already there.
        File.Delete(Here & "Contests\Logos\2013.jpg")
        ' With both files gone first, the asserts at the end can only pass if the download wrote
        ' them again.
        File.Delete(Here & "Contests\Scoresheets\2013.txt")
        ' The package holds one contest, one artist with ID 5, and one entry that points to that
        ' artist; the semifinal fields are left empty.
        Serve("www.songcontestdata.example/downloads/esc2013.es4", "<Package><Contest Year=""2013"" City=""Malmo"" Semifinal="""" Final=""05/18/2013"" Venue=""Arena"" Presenters=""Two"" Final_Act="""" />" &
              "<Artist Last_Name=""Holm"" First_Name=""Ann"" ID=""5"" /><Entry Year=""2013"" Position=""1"" Country=""Denmark"" Title=""Song D"" Points=""281"" ArtistID=""5"" ComposerID="""" LyricistID="""" " &
              "SemiFinalNumber="""" PositionSemiFinal="""" PointsSemiFinal="""" PlaceAppearSemiFinal="""" PlaceAppearFinal="""" /></Package>")
        ' An empty second package gives the list two items, though only the first one is chosen.
        Serve("www.songcontestdata.example/downloads/esc2015pre.es4", "<Package />")
        ' The final assert compares the downloaded scoresheet with this exact text.
        Serve("www.songcontestdata.example/data/scoresheets/2013.txt", "Denmark,281")
        ' Serving an empty file creates the logo's folders, and the copy below then replaces it
        ' with a real JPEG from the program's own logos.
        Serve("www.songcontestdata.example/data/logos/2013.jpg", "")
        File.Copy(Here & "Contests\Logos\1957.jpg", Path.Combine(Web, "www.songcontestdata.example/data/logos/2013.jpg"), True)
        Dim Listed As String() = Nothing
        ' Every message is answered Yes, and the callback returns False for any window that is not
        ' the package list, which leaves that window alone.
        Dim Asked = TestProgram.Driving(Sub() Main.UpdatePackagesToolStripMenuItem.PerformClick(), DialogResult.Yes, OnForm:=Function(Window)
                                                                                                                        Dim List = TryCast(Window, UpdatePackagesList)
                                                                                                                        If List Is Nothing Then Return False
                                                                                                                        ' BeginInvoke queues the work on the dialog's own
                                                                                                                        ' thread, so it runs later instead of inside this
                                                                                                                        ' callback.
                                                                                                                        List.BeginInvoke(Sub()
                                                                                                                                             ' Each item is read as its text plus its Tag, for
                                                                                                                                             ' example "2013 official".
                                                                                                                                             Listed = List.PackagesListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & CStr(i.Tag)).ToArray()
                                                                                                                                             List.PackagesListView.Items(0).Selected = True
                                                                                                                                             ' Selecting the first item and raising the protected
                                                                                                                                             ' OnDoubleClick imitates a double-click, which
                                                                                                                                             ' chooses the 2013 package.
                                                                                                                                             TestProgram.Raise(List.PackagesListView, "OnDoubleClick", EventArgs.Empty)
                                                                                                                                             List.Close()
                                                                                                                                         End Sub)
                                                                                                                        Return True
                                                                                                                    End Function)
        ' A dialog that closes is kept; disposed here, it leaves no owned form for the finalizers.
        Forms.UpdatePackagesList.Dispose()
        ' The order checks that the 2013 package is listed before the 2015 one.
        Assert.Equal({"2013 official", "2015 preview"}, Listed)
        Assert.Equal(2, Asked.Count)
        ' Fresh adapters read back what the import stored in the database, not what the program
        ' holds in memory.
        Dim Read As New ContestsDataSet()
        Call New ContestsTableAdapter().Fill(Read.Contests)
        Call New MainEntriesTableAdapter().Fill(Read.MainEntries)
        Assert.Equal("Malmo", Read.Contests.FindByYear(2013).City)
        ' Single also proves that exactly one 2013 entry was imported.
        Assert.Equal("Song D", Read.MainEntries.Single(Function(r) r.Year = 2013).SongTitle)
        Assert.Equal("Denmark,281", File.ReadAllText(Here & "Contests\Scoresheets\2013.txt"))
        Assert.True(File.Exists(Here & "Contests\Logos\2013.jpg"))
    End Sub

    <Fact>
    Public Sub DownloadMultimediaAddsTheLinksOfTheContestsFeed()
        ' The feed holds one video link for Norway in 2001.
        Serve("data-feed.example/data/2001.esx", "<MultiFiles><MultiFile Country=""Norway"" Year=""2001"" Type=""Video"" Link=""http://video.example/b.flv"" Description=""Final"" /></MultiFiles>")
        Main.ContestToolStripMenuItem1.PerformClick()
        ' The selected year, 2001, decides which feed file is requested.
        Main.ContestsListView.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "2001").Selected = True
        Dim Asked = TestProgram.Driving(Sub() Main.DownloadMultimediaToolStripMenuItem.PerformClick(), DialogResult.Yes)
        Assert.Equal(2, Asked.Count)
        Dim Read As New ContestsDataSet()
        Call New MultimediaTableAdapter().Fill(Read.Multimedia)
        ' Reading the three fields into one array lets a single assert report all of them
        ' together.
        Assert.Equal({"Norway", "Video", "http://video.example/b.flv"}, {Read.Multimedia.Single().Country, Read.Multimedia.Single().Type, Read.Multimedia.Single().Link})
    End Sub

    <Fact>
    Public Sub CheckUpdateReadsTheVersionOnTheWeb()
        ' The assert below shows that "9 9 9" is read as a newer version, because the Yes/No
        ' question is asked.
        Serve("updates.example/curversion.txt", "9 9 9")
        ' Answering No keeps the check from going on to a download.
        Dim Asked = TestProgram.Driving(Sub() Main.CheckUpdateMenuItem.PerformClick(), DialogResult.No)
        ' A newer version asks whether to download it (Yes, No); none or an error only tells (OK).
        Assert.Equal("Yes No", Asked.Single())
    End Sub

    <Fact>
    Public Sub TheDataErrorReportIsMailedAsItsPreviewShowsIt()
        Directory.CreateDirectory(Mail)
        ' Emptying the folder lets the Single call below find only the message this test sends.
        Array.ForEach(Directory.GetFiles(Mail), AddressOf File.Delete)
        Main.DataErrorToolStripMenuItem.PerformClick()
        Dim Report As ErrorReport = Forms.ErrorReport
        Report.NameTextBox.Text = "Tester"
        Report.EmailTextBox.Text = "tester@example.org"
        ' The preview is expected to show the third cell as "New value: Take Me Home".
        Report.ErrorsDataGridView.Rows.Add(Nothing, "Take Me", "Take Me Home")
        Dim Preview As String = Nothing
        ' The Check button opens the preview; the callback keeps its text and then closes the
        ' window.
        TestProgram.Driving(Sub() Report.CheckToolStripButton.PerformClick(), OnForm:=Function(Window)
                                                                                    Dim Email = TryCast(Window, ErrorReportEmail)
                                                                                    If Email Is Nothing Then Return False
                                                                                    Preview = Email.ErrorTextBox.Text
                                                                                    Email.Close()
                                                                                    Return True
                                                                                End Function)
        Forms.ErrorReportEmail.Dispose()
        ' No answers are passed, so the send runs without any file or dialog input.
        TestProgram.Driving(Sub() Report.SendToolStripButton.PerformClick())
        Assert.Contains("New value: Take Me Home", Preview)
        Dim Message As String = File.ReadAllText(Directory.GetFiles(Mail).Single())
        Assert.Contains("Subject: LanveLin: Database Error", Message)
        ' The whole preview text must appear in the mail, so the mail carries the report exactly
        ' as it was previewed.
        Assert.Contains(Preview, Message)
    End Sub
End Class
