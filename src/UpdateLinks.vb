''' <summary>
''' Tools > Update links: links the files of the multimedia folders to their entries. A file of a
''' supported type whose name starts with an entry's country and year (Sweden1974.mp3, or
''' Sweden1974-042.jpg as LocalPicFilenameFromURL names pictures) and whose link is not in the
''' Multimedia table yet is added through AddMultimediaToDatabase. The scan runs on Load, while
''' the caller shows the wait cursor, and the list shows what was added.
''' </summary>
Public Class UpdateLinks

    Private Sub UpdateLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PicsCount, MusicCount, VideoCount As Integer

        Me.Text = MainWindow.TranslateLine("TextUpdateLinks")
        LinksListView.Columns(0).Text = MainWindow.TranslateLine("TextYear")
        LinksListView.Columns(1).Text = MainWindow.TranslateLine("TextCountry")
        LinksListView.Columns(2).Text = MainWindow.TranslateLine("TextType")
        LinksListView.Columns(3).Text = MainWindow.TranslateLine("TextLink")
        OK_Button.Text = MainWindow.TranslateLine("TextOK")

        LinksListView.Items.Clear()
        PicsCount = LinkFolder(DirForPic, FilesSupportedPicLite, "Picture", MainWindow.TranslateLine("TextPictures"))
        MusicCount = LinkFolder(DirForMusic, FilesSupportedSoundLite, "Music", MainWindow.TranslateLine("TextMusic"))
        VideoCount = LinkFolder(DirForVideo, FilesSupportedVideosLite, "Video", MainWindow.TranslateLine("TextVideo"))

        ResultLabel.Text = PicsCount & " " & MainWindow.TranslateLine("TextPicsAdded") & ", " & _
            MusicCount & " " & MainWindow.TranslateLine("TextMusicAdded") & ", " & _
            VideoCount & " " & MainWindow.TranslateLine("TextVideosAdded")
    End Sub

    ''' <summary>
    ''' Links the files of one folder (top level only) with the given type and returns how many
    ''' were added. An unset or missing folder adds nothing.
    ''' </summary>
    Private Function LinkFolder(ByVal Folder As String, ByVal Patterns As String, ByVal MediaType As String, ByVal TypeText As String) As Integer
        Dim Added As Integer = 0
        Dim FileName, Country, Year, Link As String
        Dim Entries() As DataRow

        If Folder = "" OrElse Not My.Computer.FileSystem.DirectoryExists(Folder) Then Return 0

        For Each FoundFile As String In getFiles(Folder, Patterns, IO.SearchOption.TopDirectoryOnly)
            FileName = IO.Path.GetFileNameWithoutExtension(FoundFile)
            Country = ""
            Year = ""
            ' The first four digits in a row are the year and what comes before them the country.
            For Position As Integer = 2 To Len(FileName) - 3
                If Mid(FileName, Position, 4) Like "####" Then
                    Country = Strings.Left(FileName, Position - 1)
                    Year = Mid(FileName, Position, 4)
                    Exit For
                End If
            Next
            If Country <> "" Then
                Entries = MainWindow.ContestsDataSet.MainEntries.Select("Country = '" & Replace(Country, "'", "''") & "' and Year = '" & Year & "'")
                Link = FilenameSeparated(FoundFile, MediaType)
                ' The entry's own spelling of the country is stored. AddMultimediaToDatabase
                ' returns False for a link already in the table.
                If Entries.Length > 0 AndAlso MainWindow.AddMultimediaToDatabase("", Entries(0)("Country"), Year, MediaType, Link) Then
                    LinksListView.Items.Add(Year)
                    LinksListView.Items(LinksListView.Items.Count - 1).SubItems.Add(Entries(0)("Country"))
                    LinksListView.Items(LinksListView.Items.Count - 1).SubItems.Add(TypeText)
                    LinksListView.Items(LinksListView.Items.Count - 1).SubItems.Add(Link)
                    LinksListView.Items(LinksListView.Items.Count - 1).ToolTipText = Link
                    Added += 1
                End If
            End If
        Next
        Return Added
    End Function

End Class
