' Handles the main window's menu, toolbar and context-menu events: playing entry and contest
' videos, importing .es4 packages, switching the left lists between icons and details, opening
' links, running saved search filters, writing a year's network multimedia links to an .esx XML
' file, and showing a countdown to the next contest. Menu item Tags carry the data each click
' needs, so the contests context menu's Opening handler rebuilds its music and video drop-downs
' and their Tags from the Multimedia table just before they appear. On every timer tick the
' countdown reads NextContestDate and NextContestDays, which this file only reads, and formats the
' remaining time through SecondsToText.
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Xml

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Word placed after the day count in the countdown text, and after the "0" returned once the
    ''' countdown has run out.
    ''' </summary>
    Dim NextContestDays As String
    ''' <summary>
    ''' Moment the countdown runs towards; once it has passed, DateDiff gives a non-positive number
    ''' and the label shows zero.
    ''' </summary>
    Dim NextContestDate As Date

    Friend WithEvents EntryMenuVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PackageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ShowImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextContestToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DownloadMultimediaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMultimediaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContestPicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContestMusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContestVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The clicked item's Tag is either a web link, played in YoutubePlayer, or a local video
    ''' string whose first "@"-separated part is the file path, played through RunAVideo; either way
    ''' the scrolled lyrics for the entry are shown afterwards.
    ''' </summary>
    Private Sub EntryMenuVideo_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles EntryMenuVideo.DropDownItemClicked
        Dim SplitText As String()
        ' EntryMenuVideo.Tag must hold at least "country@year", because SplitText(1) is read on
        ' both branches.
        SplitText = Split(EntryMenuVideo.Tag, "@")

        ' The whole clicked Tag is tested, so a web link Tag must not need splitting on "@".
        If IsURL(e.ClickedItem.Tag.ToString) = True Then
            YoutubePlayer.Text = TranslateLine("TextShowingYTVideo") & " " & SplitText(0) & " (" & SplitText(1) & ")"
            YoutubePlayer.YoutubeShockwaveFlash.Movie = e.ClickedItem.Tag
            YoutubePlayer.Show()
            DisplayScrolledLyrics(SplitText(1), SplitText(0))
        Else
            Dim VideoInfo As String()
            ' A local Tag may carry extra "@"-separated parts after the path; only the first part
            ' is checked on disk, while the whole Tag is handed to RunAVideo.
            VideoInfo = Split(e.ClickedItem.Tag, "@")
            If My.Computer.FileSystem.FileExists(VideoInfo(0)) = True Then
                ' The wait cursor stays until RunAVideo returns, and it is only restored because
                ' no exception is expected on this path.
                Me.Cursor = Cursors.WaitCursor
                RunAVideo(e.ClickedItem.Tag)
                DisplayScrolledLyrics(SplitText(1), SplitText(0))
                Me.Cursor = Cursors.Default
            Else            'Ο κώδικας αυτός δεν είναι σε Try-Catch block διότι χειρίζεται ήδη τα errors
                MsgBox(TranslateLine("TextFileNotFound") & vbCrLf & VideoInfo(0), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "File not found")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the page in the default browser; any failure from Process.Start ends in a message box
    ''' instead of an unhandled exception.
    ''' </summary>
    Private Sub FacebookToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacebookToolStripButton.Click
        Try
            Process.Start("http://www.facebook.com/ContestArchiveApp")
        Catch ex As Exception
            MessageBox.Show("Unable to open LanveLin Website.")
        End Try
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        ImportOpenFileDialog.Filter = "Update files (*.es4)|*.es4"
        ImportOpenFileDialog.RestoreDirectory = True
        ImportOpenFileDialog.AutoUpgradeEnabled = True
        ImportOpenFileDialog.CheckFileExists = True
        ImportOpenFileDialog.CheckPathExists = True
        ' Clearing FileName keeps the previous selection from being offered again.
        ImportOpenFileDialog.FileName = ""
        If ImportOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReadPackage(ImportOpenFileDialog.FileName)
            ' The left panels are refreshed so the data read from the package shows up at once.
            RefreshLeftPanels()
        End If
    End Sub

    ''' <summary>
    ''' The wait cursor covers the time the modal dialog takes to load and is only restored after
    ''' the dialog closes.
    ''' </summary>
    Private Sub UpdateLinksStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateLinksStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        UpdateLinks.ShowDialog()
        Cursor = Cursors.Default
    End Sub

    Private Sub ShowImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowImagesToolStripMenuItem.Click
        CountriesListView.View = View.LargeIcon
        ContestsListView.View = View.LargeIcon

        ' LeftViewAsDetails is the shared flag for the left view mode; the two menu items are
        ' checked from it so exactly one is ticked.
        LeftViewAsDetails = False
        ShowImagesToolStripMenuItem.Checked = Not LeftViewAsDetails
        ShowDetailsToolStripMenuItem.Checked = LeftViewAsDetails

        ' CInt of a VB Boolean gives 0 for False and -1 for True, so the saved LeftView value is 0
        ' for images and -1 for details.
        WriteINI("Internal", "LeftView", CInt(LeftViewAsDetails), "settings.ini", "")
    End Sub

    Private Sub ShowDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDetailsToolStripMenuItem.Click
        CountriesListView.View = View.Details
        ContestsListView.View = View.Details

        LeftViewAsDetails = True
        ShowImagesToolStripMenuItem.Checked = Not LeftViewAsDetails
        ShowDetailsToolStripMenuItem.Checked = LeftViewAsDetails

        WriteINI("Internal", "LeftView", CInt(LeftViewAsDetails), "settings.ini", "")
    End Sub

    ''' <summary>
    ''' Any failure to start the browser is reported with a message box.
    ''' </summary>
    Private Sub FAQToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FAQToolStripMenuItem.Click
        Try
            Process.Start("http://www.contest-archive.example/FAQ.php")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub LinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinksToolStripMenuItem.Click
        'Do nothing
    End Sub

    ''' <summary>
    ''' Items with an empty Tag carry no link and are ignored; otherwise the Tag is passed to the
    ''' shell, which opens it with the default handler.
    ''' </summary>
    Private Sub LinksToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles LinksToolStripMenuItem.DropDownItemClicked
        If e.ClickedItem.Tag <> "" Then
            Try
                Process.Start(e.ClickedItem.Tag)
            Catch ex As Exception
                MessageBox.Show("Unable to open link that was clicked.")
            End Try
        End If
    End Sub

    Private Sub TranslationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TranslationToolStripMenuItem.Click
        'Do nothing
    End Sub

    Private Sub UpdatePackagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatePackagesToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        UpdatePackagesList.ShowDialog()
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' For Tags "1", "2" and "F" the label text is reset to its translated prefix on each tick
    ''' before the remaining time is appended.
    ''' </summary>
    Private Sub NextContestTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextContestTimer.Tick
        Select Case NextContestToolStripLabel.Tag
            Case "1" : NextContestToolStripLabel.Text = TranslateLine("TextNextCont1")
            Case "2" : NextContestToolStripLabel.Text = TranslateLine("TextNextCont2")
            Case "F" : NextContestToolStripLabel.Text = TranslateLine("TextNextContF")
        End Select

        ' DateDiff counts whole seconds from now to NextContestDate, going negative once that date
        ' has passed.
        NextContestToolStripLabel.Text = NextContestToolStripLabel.Text & " " & SecondsToText(DateDiff(DateInterval.Second, DateTime.Now, NextContestDate))
    End Sub

    ''' <summary>
    ''' Turns a second count into "S", "M:S", "H:M:S" or "D days &amp;&amp; H:M:S" with no zero
    ''' padding; for example 90061 gives 1 day, 1 hour, 1 minute and 1 second, so "1:1:1" is built
    ''' first and then the day part is put in front. The parameter is untyped, so it arrives as an
    ''' Object.
    ''' </summary>
    Function SecondsToText(ByVal Seconds) As String
        ' Zero, negative or non-numeric input returns "0" followed by the day word.
        If Seconds <= 0 Or Not IsNumeric(Seconds) Then Return "0 " & NextContestDays

        Dim TextSeconds As String
        Dim DaysX, HoursX, MinutesX As Short

        ' Fix drops any fractional part, so 59.9 seconds counts as 59.
        Seconds = Fix(Seconds)
        ' Each unit is taken from what is left after the larger units, e.g. 3661 gives 0 days, 1
        ' hour, then 61 left, giving 1 minute and 1 second.
        If Seconds >= 86400 Then DaysX = Fix(Seconds / 86400) Else DaysX = 0
        If Seconds - (DaysX * 86400) >= 3600 Then HoursX = Fix((Seconds - (DaysX * 86400)) / 3600) Else HoursX = 0
        If Seconds - (HoursX * 3600) - (DaysX * 86400) >= 60 Then MinutesX = Fix((Seconds - (HoursX * 3600) - (DaysX * 86400)) / 60) Else MinutesX = 0
        Seconds = Seconds - (MinutesX * 60) - (HoursX * 3600) - (DaysX * 86400)

        TextSeconds = Seconds
        ' Minutes are written whenever hours are present, even if zero, so 3605 becomes "1:0:5".
        If MinutesX > 0 Or HoursX > 0 Then
            TextSeconds = MinutesX & ":" & TextSeconds
        End If
        If HoursX > 0 Then
            TextSeconds = HoursX & ":" & TextSeconds
        End If
        If DaysX > 0 Then
            ' The label treats a single "&" as a mnemonic marker, so "&&" is needed for one
            ' visible ampersand.
            TextSeconds = DaysX & " " & NextContestDays & " && " & TextSeconds
        End If

        Return TextSeconds
    End Function

    ''' <summary>
    ''' Asks for confirmation, then adds multimedia links for the year shown in the selected contest
    ''' row and refreshes the open tab.
    ''' </summary>
    Private Sub DownloadMultimediaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadMultimediaToolStripMenuItem.Click
        If MsgBox(TranslateLine("TextConfirmAddMultimedia"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
            AddMultimediaLinks(ContestsListView.SelectedItems(0).Text)
            RefreshSelectedTab()
        End If
    End Sub

    Private Sub CreateYearMultimediaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateYearMultimediaToolStripMenuItem.Click
        ' Cancelling or leaving the box empty returns an empty string, which stops here.
        Dim Result As String = InputBox("Γράψε το έτος του διαγωνισμού που θέλεις να γίνει πακέτο.", "Έτος", Date.Now.Year)
        If Result = "" Then Exit Sub

        Dim xmlWriter As XmlTextWriter
        Dim EntriesFound As Integer = 0

        Dim DV As New DataView(ContestsDataSet.Multimedia)
        ' Val keeps only the leading number, so "2009abc" filters on 2009, while the file name
        ' below still uses the text as typed.
        DV.RowFilter = "ContestYear = '" & Val(Result) & "'"

        ' When no row matches, no file is written and the message below reports 0 entries.
        If DV.Count > 0 Then
            Cursor = Cursors.WaitCursor
            ' The file is written next to the program, named after the typed year, in UTF-16 as
            ' given by UnicodeEncoding.
            xmlWriter = New XmlTextWriter(RealDirectoryPath() & Result & ".esx", New UnicodeEncoding())
            xmlWriter.Formatting = Formatting.Indented
            xmlWriter.Indentation = 3

            ' Εισαγωγή της δήλωσης της XML, π.χ. <?xml version="1.0" encoding="UTF-8"?>
            xmlWriter.WriteStartDocument()

            xmlWriter.WriteStartElement("Multimedia")

            ' Columns used: 1 country, 2 year, 3 link, 6 description and 7 type; only rows whose
            ' link is a web address are written.
            For i = 0 To DV.Count - 1
                If IsURL(DV.Item(i)(3).ToString) = True Then    'Παίρνουμε μόνο τα δικτυακά αρχεία
                    xmlWriter.WriteStartElement("MultiFile")
                    xmlWriter.WriteAttributeString("Country", DV.Item(i)(1).ToString)
                    xmlWriter.WriteAttributeString("Year", DV.Item(i)(2).ToString)
                    xmlWriter.WriteAttributeString("Type", DV.Item(i)(7).ToString)
                    xmlWriter.WriteAttributeString("Link", DV.Item(i)(3).ToString)
                    xmlWriter.WriteAttributeString("Description", DV.Item(i)(6).ToString)
                    xmlWriter.WriteEndElement()
                    EntriesFound += 1
                End If
            Next i

            ' Closes the Multimedia root element before the writer is closed.
            xmlWriter.WriteEndElement()

            ' Κλείσιμο του αρχείου
            xmlWriter.Close()
            Cursor = Cursors.Default
        End If

        MsgBox(EntriesFound & " διαδικτυακά αρχεία πολυμέσων έχουν προστεθεί στο αρχείο.", MsgBoxStyle.Information, "Διαδικασία επιτυχής")
    End Sub

    ''' <summary>
    ''' A filter Tag has four "|"-separated parts: a text value and three numbers converted with
    ''' CByte, so each must be 0 to 255. Tags with another part count are ignored, and a failed
    ''' conversion is swallowed without a message.
    ''' </summary>
    Private Sub FiltersToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles FiltersToolStripMenuItem.DropDownItemClicked
        If e.ClickedItem.Tag <> "" Then
            Dim tmpArray As String()
            Try
                tmpArray = e.ClickedItem.Tag.Split("|")
                If tmpArray.Length = 4 Then
                    SearchByCriteria(tmpArray(0), CByte(tmpArray(1)), CByte(tmpArray(2)), CByte(tmpArray(3)))
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub EditMultimediaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMultimediaToolStripMenuItem.Click
        ' The row index is saved first because the dialogs below may change the selection, and it
        ' is used afterwards to select the same row again.
        Dim SelectedIndex As Integer = ContestsListView.SelectedItems(0).Index

        EditOnlyNames.DisplayContests(Val(ContestsListView.SelectedItems(0).Text))
        ContestMultimedia.Tag = ContestsListView.SelectedItems(0).Text
        ContestMultimedia.DisplayEntry(ContestsListView.SelectedItems(0).Text)
        ContestMultimedia.ShowDialog()
        ' Runs EditOnlyNames' OK handler directly, as if its OK button had been pressed, once the
        ' multimedia dialog has closed.
        EditOnlyNames.OK_Button_Click(EditOnlyNames.OK_Button, EventArgs.Empty)

        ' Switches to the second tab before selecting the row again and rebuilding the contest
        ' page from its text.
        TabPanel1.SelectedIndex = 1
        ContestsListView.Items(SelectedIndex).Selected = True
        ContestsListView.Items(SelectedIndex).EnsureVisible()
        CreateContestPage(ContestsListView.SelectedItems(0).Text)
    End Sub


    ''' <summary>
    ''' Enables or disables the context-menu items for the selected contest and rebuilds its music
    ''' and video drop-downs just before the menu opens.
    ''' </summary>
    Private Sub ContestsContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContestsContextMenuStrip.Opening
        Dim ContestYear As Integer = 0

        ' With no selected row every contest action is disabled, since each one reads
        ' SelectedItems(0).
        If ContestsListView.SelectedItems.Count = 0 Then
            EditToolStripMenuItem.Enabled = False
            EditMultimediaToolStripMenuItem.Enabled = False
            DeleteToolStripMenuItem.Enabled = False
            PackageToolStripMenuItem.Enabled = False
            DownloadMultimediaToolStripMenuItem.Enabled = False
            ContestPicsToolStripMenuItem.Enabled = False
            ContestMusicToolStripMenuItem.Enabled = False
            ContestVideosToolStripMenuItem.Enabled = False
        Else
            ' The row text is read as the contest year; Val gives 0 for text without a leading
            ' number.
            ContestYear = Val(ContestsListView.SelectedItems(0).Text)

            EditToolStripMenuItem.Enabled = True
            EditMultimediaToolStripMenuItem.Enabled = True
            DeleteToolStripMenuItem.Enabled = True
            PackageToolStripMenuItem.Enabled = True
            DownloadMultimediaToolStripMenuItem.Enabled = True
            ContestPicsToolStripMenuItem.Enabled = True
            ContestMusicToolStripMenuItem.Enabled = True
            ContestVideosToolStripMenuItem.Enabled = True


            ' One view serves all three lookups by changing RowFilter; rows whose Country is
            ' "Contest" belong to the contest as a whole rather than to an entry.
            Dim DV As New DataView(ContestsDataSet.Multimedia)
            DV.RowFilter = "Country = 'Contest' and ContestYear = '" & ContestYear & "' and Type = 'Picture'"

            If DV.Count > 0 Then
                ContestPicsToolStripMenuItem.Enabled = True
            Else
                ContestPicsToolStripMenuItem.Enabled = False
            End If

            DV.RowFilter = "Country = 'Contest' and ContestYear = '" & ContestYear & "' and Type = 'Music'"
            If DV.Count > 0 Then        'Εvτοπίστηκε υλικό τύπου Μουσική
                ContestMusicToolStripMenuItem.Enabled = True
                ' Old items are cleared so the list is rebuilt fresh each time the menu opens.
                ContestMusicToolStripMenuItem.DropDownItems.Clear()
                For i = 0 To DV.Count - 1

                    ' Column 6 holds the description; without one the item gets a numbered
                    ' caption, e.g. the third row becomes "#3".
                    If Not IsDBNull(DV.Item(i)(6)) Then
                        ContestMusicToolStripMenuItem.DropDownItems.Add(DV.Item(i)(6))
                    Else
                        ContestMusicToolStripMenuItem.DropDownItems.Add(TranslateLine("TextMusic") & " #" & i + 1)
                    End If
                    ' The Tag holds the file path built from column 3 for the Music type.
                    ContestMusicToolStripMenuItem.DropDownItems(ContestMusicToolStripMenuItem.DropDownItems.Count - 1).Tag = FilenameUnited(CStr(DV.Item(i)(3)), "Music")      'Δημιουργεί το Tag, το οποίο περιλαμβάνει την διαδρομή του αρχείο στο δίσκο, και στη συνέχεια το αρχείο ελέγχεται αν υπάρχει.
                    ' Web links skip the disk check; local files that are missing leave their item
                    ' disabled.
                    If IsURL(DV.Item(i).Item(3)) = False Then
                        If My.Computer.FileSystem.FileExists(FilenameUnited(DV.Item(i).Item(3), "Music")) = False Then       'Αν το αρχείο δεν είναι web link, ελέγχεται αν υπάρχει στο δίσκο. Αν δεν υπάρχει, δεν μπορεί να ανοιχτεί
                            ContestMusicToolStripMenuItem.DropDownItems(ContestMusicToolStripMenuItem.DropDownItems.Count - 1).Enabled = False
                        End If
                    End If
                Next

            Else                            'Δεν υπάρχει Υλικό τύπου Μουσική
                ContestMusicToolStripMenuItem.Enabled = False
            End If

            DV.RowFilter = "Country = 'Contest' and ContestYear = '" & ContestYear & "' and Type = 'Video'"
            If DV.Count > 0 Then        'Βρέθηκε εμφανιζόμενο υλικό τύπου Βίντεο
                ContestVideosToolStripMenuItem.Enabled = True
                ' The contest year is kept in the parent item's Tag.
                ContestVideosToolStripMenuItem.Tag = ContestYear
                ContestVideosToolStripMenuItem.DropDownItems.Clear()
                For i = 0 To DV.Count - 1
                    If Not IsDBNull(DV.Item(i)(6)) Then
                        ContestVideosToolStripMenuItem.DropDownItems.Add(DV.Item(i)(6))
                        ' The icon is chosen by whether the link contains "http", not through
                        ' IsURL as for music.
                        If DV.Item(i)(3).ToString.Contains("http") Then
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Image = My.Resources.network_32
                        Else
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                        End If
                    Else
                        ContestVideosToolStripMenuItem.DropDownItems.Add(TranslateLine("TextVideo") & " #" & i + 1)
                        If DV.Item(i)(3).ToString.Contains("http") Then
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Image = My.Resources.network_32
                        Else
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                        End If
                    End If

                    ' The Tag joins the path with columns 4 and 5 using "@", leaving out trailing
                    ' columns that are null.
                    If Not IsDBNull(DV.Item(i)(5)) Then
                        ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Tag = FilenameUnited(DV.Item(i)(3), "Video") & "@" & DV.Item(i)(4) & "@" & DV.Item(i)(5)
                    Else
                        If Not IsDBNull(DV.Item(i)(4)) Then
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Tag = FilenameUnited(DV.Item(i)(3), "Video") & "@" & DV.Item(i)(4)
                        Else
                            ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Tag = FilenameUnited(CStr(DV.Item(i)(3)), "Video")      'Δημιουργεί το Tag, το οποίο περιλαμβάνει την διαδρομή του αρχείο στο δίσκο, και στη συνέχεια το αρχείο ελέγχεται αν υπάρχει.
                        End If
                    End If

                    ' An item is disabled only when its local file is missing and the link does
                    ' not contain "http".
                    If My.Computer.FileSystem.FileExists(FilenameUnited(DV.Item(i).Item(3), "Video")) = False And DV.Item(i).Item(3).ToString.Contains("http") = False Then       'Αν το αρχείο δεν είναι web link, ελέγχεται αν υπάρχει στο δίσκο. Αν δεν υπάρχει, δεν μπορεί να ανοιχτεί
                        ContestVideosToolStripMenuItem.DropDownItems(ContestVideosToolStripMenuItem.DropDownItems.Count - 1).Enabled = False
                    End If
                Next

            Else                            'Δεν υπάρχει Υλικό τύπου Βίντεο
                ContestVideosToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub
End Class
