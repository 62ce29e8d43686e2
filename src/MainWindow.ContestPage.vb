Imports System.IO
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new PictureBox is created on every CreateContestPage call and replaces this one; the old
    ''' box leaves with the tab's cleared controls. Its Tag carries the year, and
    ''' ContestPictureClick is attached to it only at the very end of the build.
    ''' </summary>
    Public ContestPicture As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Holds the Tables page at index 0 and the Multimedia page at index 1. Code further down adds
    ''' controls by those two indices, so the order in which the pages are added must not change.
    ''' </summary>
    Public TableAndMultimediaTab As System.Windows.Forms.TabControl
    ''' <summary>
    ''' It gets one page up to 2007 and two pages from 2008, and it is docked to fill the semifinal
    ''' group. Code below checks TabPages.Count to decide whether the second semifinal list is
    ''' shown.
    ''' </summary>
    Public SemifinalsTab As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Docked at the top of the Multimedia page, with its items added in one fixed AddRange order
    ''' further down.
    ''' </summary>
    Public MultimediaButtons As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Its Click handler depends on the year. Years after 2003 get PrintToolStripMenuItem_Click,
    ''' and earlier years get PrintFinalList_Click.
    ''' </summary>
    Public MultimediaButtonsPrint As System.Windows.Forms.ToolStripButton
    Public MultimediaButtonsSep As System.Windows.Forms.ToolStripSeparator
    Public MultimediaButtonsSep2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Enabled only when the year has contest pictures and ES.ShowViewer is set. Its Tag then holds
    ''' the year.
    ''' </summary>
    Public MultimediaButtonsPics As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Gets one dropdown item per contest music row. Each item's Tag holds the path from
    ''' ES.FilenameUnited for type "Music".
    ''' </summary>
    Public MultimediaButtonsSound As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Always gets two dropdown items, told apart by their Tags. The button's own Tag holds the
    ''' year.
    ''' </summary>
    Public MultimediaButtonsScoresheet As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Holds square thumbnails whose side is ThumbSize. Image index i pairs with item i of
    ''' MultimediaPicturesThumbList.
    ''' </summary>
    Public MultimediaPicturesImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Rebuilds the selected TabPanel2 page for one contest year: logo, title, details, entry
    ''' tables and the multimedia tab.
    ''' </summary>
    Public Sub CreateContestPage(ByVal WhatYear As String)
        ' One view over MainEntries is reused twice. It is first filtered and sorted for the
        ' semifinal entries, then refiltered and resorted for the final entries.
        Dim MainEntriesFiltered As New DataView(ContestsDataSet.MainEntries)
        ' Reused for every media count and for the contest's own media. Each new RowFilter
        ' replaces the previous one, so each count must be read right after its filter is set.
        Dim MultimediaFiltered As New DataView(ContestsDataSet.Multimedia)
        Dim MyArtist As ContestsDataSet.ArtistsRow
        ' Collects the joined artist names of one row. It is reset at the start of each semifinal
        ' and final row.
        Dim ArtistName As String = ""
        ' Assigned to a member rather than a local, so the logo box outlives this call and can be
        ' reached by its click handler.
        ContestPicture = New PictureBox
        Dim ContestName As New Label
        Dim GrpContestDetails As New GroupBox
        Dim LbNames As New ListBox
        Dim LbDetails As New ListBox
        ' Filled from Contests by year inside the LbDetails block, and then read for the six
        ' detail rows.
        Dim ContestInfo As ContestsDataSet.ContestsRow

        ' Kept apart from FinalFlags. The final list uses its loop index i as the image index,
        ' which only works when its image list holds nothing but final flags.
        Dim SemifinalFlags As New ImageList
        Dim FinalFlags As New ImageList
        ' A new tab control on each call. Every control created below ends up inside it or
        ' directly inside the selected TabPanel2 page.
        TableAndMultimediaTab = New TabControl
        Dim GrpSemifinals As New GroupBox
        Dim GrpFinal As New GroupBox
        ' The three entry lists are assigned to members, not locals, so the handlers attached at
        ' the end can reach the lists of the page that is currently built.
        ListOfEntriesSemifinal = New ListView
        ListOfEntriesSemifinal2 = New ListView
        ListOfEntriesFinal = New ListView
        SemifinalsTab = New TabControl
        MultimediaButtons = New ToolStrip
        MultimediaButtonsEdit = New ToolStripButton
        MultimediaButtonsPrint = New ToolStripButton
        MultimediaButtonsSep = New ToolStripSeparator
        MultimediaButtonsSep2 = New ToolStripSeparator
        MultimediaButtonsPics = New ToolStripButton
        MultimediaButtonsSound = New ToolStripDropDownButton
        MultimediaButtonsVideo = New ToolStripDropDownButton
        MultimediaButtonsScoresheet = New ToolStripDropDownButton
        Dim GrpMultimediaButtons As New GroupBox
        ' Recreated on each call, like the toolstrip buttons above it. The multimedia section
        ' below fills it from the Multimedia rows whose Country is 'Contest'.
        MultimediaPicturesThumbList = New ListView
        MultimediaPicturesImageList = New ImageList
        ' The starting value of 150 is always overwritten from the multimedia group's width before
        ' the image list size is set.
        Dim ThumbSize As Integer = 150

        ' The page is rebuilt inside whatever tab is selected, so its old controls are removed
        ' first.
        TabPanel2.SelectedTab.Controls.Clear()
        ' The tab caption is a fixed prefix plus the year.
        TabPanel2.SelectedTab.Text = "Eurovision " & WhatYear
        ' The tab is named "C" followed by the year, e.g. "C2008" for 2008.
        TabPanel2.SelectedTab.Name = "C" & WhatYear
        ' The tab uses the first key in TabPagesIcons as its icon.
        TabPanel2.SelectedTab.ImageKey = TabPagesIcons.Images.Keys(0)

        ' Status strip items 1 and 2 are blanked while the page is built.
        StatusStrip.Items(1).Text = ""
        StatusStrip.Items(2).Text = ""

        ' The wait cursor set here is reset to Default in the last line of this method.
        Me.Cursor = Cursors.WaitCursor

        ' Starts the wait display. The loops below call WaitProcedure with ("", True, True), and
        ' the call with False, False at the end closes it.
        WaitProcedure(TranslateLine("TextContestInProgress") & "...", True, False)

        ' The logo is fixed at 250 by 170 pixels in the top-left corner. Its width sets the left
        ' edge of the title and details group, and its height sets the top of the tab control.
        With ContestPicture
            .Top = 0
            .Left = 0
            .Width = 250
            .Height = 170
            .SizeMode = PictureBoxSizeMode.Zoom
            .BackColor = ES.WhatBackColor

            ' Dir returns an empty string when the file is missing, leaving the logo box empty.
            If Dir(ES.RealDirectoryPath & "Contests\Logos\" & WhatYear & ".jpg") <> "" Then
                Dim imagestream As New FileStream(ES.RealDirectoryPath & "Contests\Logos\" & WhatYear & ".jpg", FileMode.Open, FileAccess.Read)
                ' Copying the decoded image into a new Bitmap lets the FileStream be disposed on
                ' the next line, so the logo file does not stay open.
                Dim img As System.Drawing.Image = New Bitmap(Drawing.Image.FromStream(imagestream))
                imagestream.Dispose()
                .Image = img
            End If

            ' The year travels in Tag for ContestPictureClick, which is attached at the end.
            .Tag = WhatYear
            .Cursor = Cursors.Hand

        End With

        ' The title sits to the right of the logo, at the same top edge.
        With ContestName
            .Top = 0
            .Left = ContestPicture.Width
            ' Fills the width right of the logo minus a 20 pixel margin, e.g. 1000 - 250 - 20 =
            ' 730.
            .Width = TabPanel2.SelectedTab.Width - .Left - 20
            ' The title is 55 pixels high, and the details group starts at 60, leaving a 5 pixel
            ' gap between them.
            .Height = 55
            ' The title borrows Label1's font instead of defining its own.
            .Font = Label1.Font
            .BackColor = ES.WhatBackColor
            .ForeColor = ES.WhatHeaderColor
            .TextAlign = ContentAlignment.TopCenter
            ' WhatYear is coerced to a number here, e.g. "2008" - 1955 gives 53, shown as "53rd".
            Dim Edition As Integer = WhatYear - 1955
            ' The suffix comes from Choose, indexed 1 to 3 by Edition Mod 10, and is used only
            ' when the tens digit is not 1. For example, 21 gives "21st", 12 gives "12th" and 11
            ' gives "11th". If() evaluates Choose only when the condition holds, so Choose is
            ' never called with 0.
            .Text = Edition & If(Edition Mod 10 >= 1 And Edition Mod 10 <= 3 And Edition Mod 100 \ 10 <> 1, Choose(Edition Mod 10, "st", "nd", "rd"), "th") & " Eurovision Song Contest: " & WhatYear
            ' This assignment comes after the earlier TopCenter one, so the title ends up centred
            ' both ways.
            .TextAlign = ContentAlignment.MiddleCenter
        End With

        ' Top 60 plus height 110 puts the group's bottom at 170, level with the logo's bottom
        ' edge.
        With GrpContestDetails
            .Top = 60
            .Left = ContestPicture.Width
            .Width = TabPanel2.SelectedTab.Width - .Left - 20
            .Height = 110
            .BackColor = ES.WhatBackColor
            .ForeColor = ES.WhatTitleColor
            .Text = TranslateLine("TextContestDetails")
        End With

        ' The labels are docked left at a fixed 140 pixels, and the values list takes the space to
        ' their right.
        With LbNames
            .Dock = DockStyle.Left
            .Width = 140
            .BorderStyle = BorderStyle.None
            .BackColor = ES.WhatBackColor
            .ForeColor = ES.WhatTitleColor
            ' Right-to-left alignment pushes each label toward the value beside it.
            .RightToLeft = Windows.Forms.RightToLeft.Yes
            ' There are six labels in a fixed order: host, semifinal date, final date, venue,
            ' presenters and final act. The LbDetails rows follow the same order.
            .Items.Add(TranslateLine("TextHost"))
            .Items.Add(TranslateLine("TextSemiDate"))
            .Items.Add(TranslateLine("TextFinalDate"))
            .Items.Add(TranslateLine("TextVenue"))
            .Items.Add(TranslateLine("TextPresenters"))
            .Items.Add(TranslateLine("TextFinalAct"))

        End With

        ' The values list is docked right. Its width is computed from the group's width at this
        ' point, so resizing the group later does not widen it.
        With LbDetails
            .Dock = DockStyle.Right
            ' Leaves 10 pixels between the 140 pixel label list and the values.
            .Width = GrpContestDetails.Width - LbNames.Width - 10
            .ForeColor = ES.WhatHeaderColor
            .BackColor = ES.WhatBackColor
            .BorderStyle = BorderStyle.None


            ' The year must exist in Contests; FindByYear returns Nothing otherwise, and the next
            ' line would then throw.
            ContestInfo = ContestsDataSet.Contests.FindByYear(WhatYear)

            ' The six LbDetails rows must stay in the same order as the six LbNames labels, since
            ' the two lists pair up only by position.
            .Items.Add(ContestInfo.City)

            If Val(WhatYear) > 2003 Then
                ' Years 2004 to 2007 show one semifinal date; from 2008 the second date is derived
                ' as two days after the first, e.g. a semifinal on 20 May shows "20 May & 22 May".
                If Val(WhatYear) >= 2008 Then .Items.Add(FormatDateTime(ContestInfo.Semifinal_Date, DateFormat.LongDate) & " & " & FormatDateTime(ContestInfo.Semifinal_Date.AddDays(2), DateFormat.LongDate)) Else .Items.Add(FormatDateTime(ContestInfo.Semifinal_Date, DateFormat.LongDate))
            Else
                ' Years up to 2003 still add a row here, with the no-semifinal text, so the second
                ' row stays paired with its label.
                .Items.Add(TranslateLine("TextNoSemi"))
            End If
            ' The last four rows are the final date as a long date, the venue, the presenters and
            ' the final act.
            .Items.Add(FormatDateTime(ContestInfo.Final_Date, DateFormat.LongDate))
            .Items.Add(ContestInfo.Venue)
            .Items.Add(ContestInfo.Presenters)
            ' Final_Act may be null; a fixed "no info" text keeps the six rows aligned.
            If Not ContestInfo.IsFinal_ActNull Then .Items.Add(ContestInfo.Final_Act) Else .Items.Add(TranslateLine("TextNoInfo"))

        End With

        ' SemifinalFlags serves both semifinal lists and FinalFlags the final list.
        With SemifinalFlags
            ' Every flag added to either image list is shown at 27 by 18 pixels.
            .ImageSize = New Size(27, 18)
        End With

        With FinalFlags
            .ImageSize = New Size(27, 18)
        End With


        ' The tab control starts 2 pixels below the 170 pixel logo, at 172. It spans the selected
        ' tab's width minus 20 and takes the height that remains below its top.
        With TableAndMultimediaTab
            .TabPages.Add(TranslateLine("TextTables"))
            .TabPages.Add(TranslateLine("TextMultimedia"))
            .Top = ContestPicture.Height + 2
            .Width = TabPanel2.SelectedTab.Width - 20
            .Height = TabPanel2.SelectedTab.Height - .Top
            .Left = 0
            .ForeColor = ES.WhatTitleColor
            .BackColor = ES.WhatBackColor

        End With

        With GrpSemifinals
            ' Half of the tab height left after the status strip, e.g. (500 - 22) / 2 = 239; the
            ' final group is stacked directly below this one.
            .Height = ((TableAndMultimediaTab.Height - StatusStrip.Height) / 2)
            ' The semifinal group is placed at the Tables page's Top. The final group below takes
            ' the same value plus this group's height.
            .Top = TableAndMultimediaTab.TabPages(0).Top
            .Width = TableAndMultimediaTab.Width
            .Left = 0
            .ForeColor = ES.WhatTitleColor
            .BackColor = ES.WhatBackColor
            .Text = TranslateLine("TextSemi")

        End With

        With SemifinalsTab
            ' The 2008 threshold matches YearText_TextChanged in EditEntry, which enables the
            ' semifinal number field from 2008.
            If Val(WhatYear) >= 2008 Then
                .TabPages.Add(TranslateLine("TextSemi") & " #1")
                .TabPages.Add(TranslateLine("TextSemi") & " #2")
            Else
                .TabPages.Add(TranslateLine("TextSemi"))
            End If
            .Dock = DockStyle.Fill
        End With

        ' The column indices are 0 position, 1 order, 2 country, 3 song title, 4 artist, 5 points,
        ' 6 hidden ID, and 7 to 9 the picture, music and video counts. The sub-items added below
        ' follow this order.
        With ListOfEntriesSemifinal
            .Dock = DockStyle.Fill
            .View = View.Details
            .Columns.Add(TranslateLine("TextPosition"), 90)
            .Columns.Add(TranslateLine("TextOrder"), 90)
            .Columns.Add(TranslateLine("TextCountry"), 150)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Columns.Add(TranslateLine("TextPoints"), 90)
            ' Zero-width hidden column at index 6 that receives the entry's Item(0); column order
            ' here must match the order in which SubItems are added below.
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextPictures"), 90)
            .Columns.Add(TranslateLine("TextMusic"), 90)
            .Columns.Add(TranslateLine("TextVideo"), 90)
            .Enabled = True
            .FullRowSelect = True
            .GridLines = True
            ' One row is selected at a time, and a whole row is selected at once.
            .MultiSelect = False
            ' This list shares SemifinalFlags with the second semifinal list. The row filling
            ' relies on that shared image count.
            .SmallImageList = SemifinalFlags
            .ForeColor = ES.WhatListColor
            .BackColor = ES.WhatBackColor
        End With

        ' Built with the same ten columns as the first semifinal list, so column indices, sorters
        ' and the hidden ID at index 6 mean the same in both lists.
        With ListOfEntriesSemifinal2
            .Dock = DockStyle.Fill
            .View = View.Details
            .Columns.Add(TranslateLine("TextPosition"), 90)
            .Columns.Add(TranslateLine("TextOrder"), 90)
            .Columns.Add(TranslateLine("TextCountry"), 150)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Columns.Add(TranslateLine("TextPoints"), 90)
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextPictures"), 90)
            .Columns.Add(TranslateLine("TextMusic"), 90)
            .Columns.Add(TranslateLine("TextVideo"), 90)
            .Enabled = True
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
            .SmallImageList = SemifinalFlags
            .ForeColor = ES.WhatListColor
            .BackColor = ES.WhatBackColor
        End With


        ' Placed directly below the semifinal group and given the same height. Years without
        ' semifinals move and resize it further down.
        With GrpFinal
            .Top = TableAndMultimediaTab.TabPages(0).Top + GrpSemifinals.Height
            .Height = ((TableAndMultimediaTab.Height - StatusStrip.Height) / 2)
            .Width = TableAndMultimediaTab.Width
            .Left = 0
            .BackColor = ES.WhatBackColor
            .ForeColor = ES.WhatTitleColor
            .Text = TranslateLine("TextFinal")
        End With

        ' Same column layout as the semifinal lists, but with FinalFlags as its image list.
        With ListOfEntriesFinal
            .Dock = DockStyle.Fill
            .View = View.Details
            .Columns.Add(TranslateLine("TextPosition"), 90)
            .Columns.Add(TranslateLine("TextOrder"), 90)
            .Columns.Add(TranslateLine("TextCountry"), 150)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Columns.Add(TranslateLine("TextPoints"), 90)
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextPictures"), 90)
            .Columns.Add(TranslateLine("TextMusic"), 90)
            .Columns.Add(TranslateLine("TextVideo"), 90)
            .Enabled = True
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
            .SmallImageList = FinalFlags
            .BackColor = ES.WhatBackColor
            .ForeColor = ES.WhatListColor
        End With
        ' Redraw of the final list is suspended until EndUpdate after the loop.
        ListOfEntriesFinal.BeginUpdate()

        ' The semifinal tables are filled only from 2004 on, matching the semifinal date row
        ' above.
        If Val(WhatYear) > 2003 Then

            'filtro le canzoni con posizione semifinale maggiore di zero
            MainEntriesFiltered.RowFilter = "Year = '" & WhatYear & "' and PositionSemiFinal > '0'"
            ' Rows are ordered by semifinal points, while the position column shows the stored
            ' Item(11).
            MainEntriesFiltered.Sort = "PointsSemiFinal DESC"
            ' The starting ListView is only a placeholder. The first row already points
            ' SemifinalList at one of the two real lists.
            Dim SemifinalList As New ListView
            ' Rows arrive already sorted by semifinal points, because the view's Sort was set just
            ' above.
            For i = 0 To MainEntriesFiltered.Count - 1

                ' Item(15) equal to "2" sends the entry to the second semifinal; any other value,
                ' empty included, goes to the first.
                If MainEntriesFiltered(i).Item(15).ToString = "2" Then
                    SemifinalList = ListOfEntriesSemifinal2
                Else
                    SemifinalList = ListOfEntriesSemifinal
                End If

                ' BeginUpdate and the EndUpdate at the end of this row are called on the same
                ' list, because SemifinalList is not reassigned within a row.
                SemifinalList.BeginUpdate()

                ArtistName = ""
                ' Exactly one image is added per entry, so SemifinalFlags.Images.Count - 1 is always
                ' this row's flag; both semifinal lists share SemifinalFlags, so indices stay unique
                ' across them.
                If Dir(ES.RealDirectoryPath & "Flags\S\" & MainEntriesFiltered(i).Item(3).ToString & ".gif") <> "" Then
                    Dim imagestream As New FileStream(ES.RealDirectoryPath & "Flags\S\" & MainEntriesFiltered(i).Item(3).ToString & ".gif", FileMode.Open, FileAccess.Read)
                    Dim img As System.Drawing.Image = New Bitmap(Drawing.Image.FromStream(imagestream))
                    imagestream.Dispose()
                    SemifinalFlags.Images.Add(img)
                Else

                    ' When no flag file exists, Contests\Logos\1957.jpg is added instead so the
                    ' image count never falls behind the row count.
                    Dim imagestream2 As New FileStream(ES.RealDirectoryPath & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                    Dim img2 As System.Drawing.Image = New Bitmap(Drawing.Image.FromStream(imagestream2))
                    imagestream2.Dispose()
                    SemifinalFlags.Images.Add(img2)

                End If


                ' The item's text is Item(11) passed through ES.FormatLeadingZero with 2. Its
                ' image is the flag just added, so the image index is Images.Count - 1.
                SemifinalList.Items.Add(ES.FormatLeadingZero(MainEntriesFiltered(i).Item(11).ToString, 2), SemifinalFlags.Images.Count - 1)
                ' The Order column shows Item(13), or the not-available text when it is empty.
                If MainEntriesFiltered(i).Item(13).ToString <> "" Then
                    SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(ES.FormatLeadingZero(MainEntriesFiltered(i).Item(13).ToString, 2))
                Else
                    SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(TranslateLine("TextNotAvailable"))
                End If
                ' Item(3) fills the Country column and Item(4) the Song Title column. Item(3) also
                ' names the flag file and the media filter.
                SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MainEntriesFiltered(i).Item(3).ToString)
                SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MainEntriesFiltered(i).Item(4).ToString)
                If MainEntriesFiltered(i).Item(7).ToString <> "" Then
                    ' Item(7) holds comma-separated artist IDs; names are joined with ", " and a
                    ' null first name leaves only the last name.
                    Dim SongArtists = Split(MainEntriesFiltered(i).Item(7).ToString, ",")
                    ' For example, Item(7) "12,40", where ID 12 has first name F and last name L
                    ' and ID 40 is not found, gives "F L, Not Available".
                    For SongArtistsnumber As Byte = 0 To SongArtists.Count - 1
                        MyArtist = ContestsDataSet.Artists.FindByID(SongArtists(SongArtistsnumber))
                        If MyArtist Is Nothing Then
                            ArtistName = ArtistName & If(SongArtistsnumber > 0, ", ", "") & "Not Available"
                        Else
                            If MyArtist.IsFirst_NameNull Then
                                If SongArtistsnumber > 0 Then
                                    ArtistName = ArtistName & ", " & MyArtist.Last_Name
                                Else
                                    ArtistName = ArtistName & MyArtist.Last_Name
                                End If
                            Else
                                If SongArtistsnumber > 0 Then
                                    ArtistName = ArtistName & ", " & MyArtist.First_Name & " " & MyArtist.Last_Name
                                Else
                                    ArtistName = ArtistName & MyArtist.First_Name & " " & MyArtist.Last_Name
                                End If
                            End If

                        End If
                    Next
                End If
                ' The Artist column is added even when Item(7) is empty, as a blank, so the later
                ' columns keep their indices.
                SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(ArtistName)
                ' Semifinal points come from Item(12), while the final table uses Item(5).
                SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(ES.FormatLeadingZero(MainEntriesFiltered(i).Item(12).ToString, 3))
                ' The entry's Item(0) goes into the zero-width ID column at index 6.
                SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MainEntriesFiltered(i).Item(0).ToString)

                ' One DataView is reused; each new RowFilter replaces the previous one, giving
                ' separate picture, music and video counts per country and year.
                MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Picture'"
                ' For example, three picture rows show "3x", and no rows show the TextNo text.
                If MultimediaFiltered.Count > 0 Then SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MultimediaFiltered.Count & "x") Else SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(TranslateLine("TextNo"))

                ' Doubling each single quote keeps a country name that contains an apostrophe
                ' valid inside the quoted filter literal.
                MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Music'"
                If MultimediaFiltered.Count > 0 Then SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MultimediaFiltered.Count & "x") Else SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(TranslateLine("TextNo"))

                MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Video'"
                If MultimediaFiltered.Count > 0 Then SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(MultimediaFiltered.Count & "x") Else SemifinalList.Items(SemifinalList.Items.Count - 1).SubItems.Add(TranslateLine("TextNo"))
                ' Ends the update begun at the start of this row, on the same list.
                SemifinalList.EndUpdate()
            Next
        End If

        'verifica maggiore di zero su stringa posizione
        MainEntriesFiltered.RowFilter = "Year = '" & WhatYear & "' and Position >= '0'"
        ' Rows are sorted by final points, highest first, so after sorting the loop index i is the
        ' rank that is displayed.
        MainEntriesFiltered.Sort = "Points DESC"
        ' Unlike the semifinal loop, rows are addressed as Items(i). This only works because
        ' exactly one item is added to the final list per pass.
        For i = 0 To MainEntriesFiltered.Count - 1
            ArtistName = ""

            ' The same flag loading as in the semifinal loop, with the same logo fallback, but
            ' adding to FinalFlags.
            If Dir(ES.RealDirectoryPath & "Flags\S\" & MainEntriesFiltered(i).Item(3).ToString & ".gif") <> "" Then
                Dim FlagStream As New FileStream(ES.RealDirectoryPath & "Flags\S\" & MainEntriesFiltered(i).Item(3).ToString & ".gif", FileMode.Open, FileAccess.Read)
                Dim FlagImage As System.Drawing.Image = New Bitmap(Drawing.Image.FromStream(FlagStream))
                FlagStream.Dispose()
                FinalFlags.Images.Add(FlagImage)
            Else

                Dim imagestream2 As New FileStream(ES.RealDirectoryPath & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                Dim img2 As System.Drawing.Image = New Bitmap(Drawing.Image.FromStream(imagestream2))
                imagestream2.Dispose()
                FinalFlags.Images.Add(img2)
            End If
            ' The rank column is the row index plus one after sorting by Points descending, not
            ' the stored Position, and image index i matches only because FinalFlags gains exactly
            ' one image per row.
            ListOfEntriesFinal.Items.Add(ES.FormatLeadingZero(Str(i + 1), 2), i)
            ' The final table's Order column comes from Item(14), while the semifinal table's
            ' comes from Item(13).
            If MainEntriesFiltered(i).Item(14).ToString <> "" Then
                ListOfEntriesFinal.Items(i).SubItems.Add(ES.FormatLeadingZero(MainEntriesFiltered(i).Item(14).ToString, 2))
            Else
                ListOfEntriesFinal.Items(i).SubItems.Add(TranslateLine("TextNotAvailable"))
            End If
            ListOfEntriesFinal.Items(i).SubItems.Add(MainEntriesFiltered(i).Item(3).ToString)
            ListOfEntriesFinal.Items(i).SubItems.Add(MainEntriesFiltered(i).Item(4).ToString)
            If MainEntriesFiltered(i).Item(7).ToString <> "" Then
                ' The names are joined as in the semifinal loop: ", " between names, and the last
                ' name alone when the first name is null.
                Dim SongArtists = Split(MainEntriesFiltered(i).Item(7).ToString, ",")
                For SongArtistsnumber As Byte = 0 To SongArtists.Count - 1
                    MyArtist = ContestsDataSet.Artists.FindByID(SongArtists(SongArtistsnumber))
                    If MyArtist Is Nothing Then
                        ArtistName = ArtistName & If(SongArtistsnumber > 0, ", ", "") & "Not Available"
                    Else
                        If MyArtist.IsFirst_NameNull Then
                            If SongArtistsnumber > 0 Then
                                ArtistName = ArtistName & ", " & MyArtist.Last_Name
                            Else
                                ArtistName = ArtistName & MyArtist.Last_Name
                            End If
                        Else
                            If SongArtistsnumber > 0 Then
                                ArtistName = ArtistName & ", " & MyArtist.First_Name & " " & MyArtist.Last_Name
                            Else
                                ArtistName = ArtistName & MyArtist.First_Name & " " & MyArtist.Last_Name
                            End If
                        End If

                    End If
                Next
            End If
            ListOfEntriesFinal.Items(i).SubItems.Add(ArtistName)
            ' Final points come from Item(5), passed through ES.FormatLeadingZero with 3.
            ListOfEntriesFinal.Items(i).SubItems.Add(ES.FormatLeadingZero(MainEntriesFiltered(i).Item(5).ToString, 3))
            ListOfEntriesFinal.Items(i).SubItems.Add(MainEntriesFiltered(i).Item(0).ToString)
            ' The same three media counts as in the semifinal rows, built with the same per-type
            ' filters.
            MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Picture'"
            If MultimediaFiltered.Count > 0 Then ListOfEntriesFinal.Items(i).SubItems.Add(MultimediaFiltered.Count & "x") Else ListOfEntriesFinal.Items(i).SubItems.Add(TranslateLine("TextNo"))

            MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Music'"
            If MultimediaFiltered.Count > 0 Then ListOfEntriesFinal.Items(i).SubItems.Add(MultimediaFiltered.Count & "x") Else ListOfEntriesFinal.Items(i).SubItems.Add(TranslateLine("TextNo"))

            MultimediaFiltered.RowFilter = "Country = '" & MainEntriesFiltered(i).Item(3).ToString.Replace("'", "''") & "' and ContestYear = '" & WhatYear & "' and Type = 'Video'"
            If MultimediaFiltered.Count > 0 Then ListOfEntriesFinal.Items(i).SubItems.Add(MultimediaFiltered.Count & "x") Else ListOfEntriesFinal.Items(i).SubItems.Add(TranslateLine("TextNo"))

        Next
        ' Ends the BeginUpdate that was called on the final list before both loops.
        ListOfEntriesFinal.EndUpdate()

        'Multimedia!
        MultimediaPicturesImageList.Images.Clear()
        ' Both the thumbnail list and its image list start empty, so item i and image i are added
        ' together below.
        MultimediaPicturesThumbList.Items.Clear()

        ' All three media buttons start disabled. Each is enabled only further down, when its type
        ' has contest rows.
        MultimediaButtonsPics.Enabled = False
        MultimediaButtonsSound.Enabled = False
        MultimediaButtonsVideo.Enabled = False

        With MultimediaButtons

            .Dock = DockStyle.Top
            ' The order here is the order on screen: Edit, Print, a separator, Pictures, Music,
            ' Video, a separator, Scoresheet.
            .Items.AddRange({MultimediaButtonsEdit, MultimediaButtonsPrint, MultimediaButtonsSep, MultimediaButtonsPics, MultimediaButtonsSound, MultimediaButtonsVideo, MultimediaButtonsSep2, MultimediaButtonsScoresheet})
            ' No background without a theme name, and none when the named theme file does not
            ' exist.
            If ES.ThemeFile = "" Then .BackgroundImage = Nothing Else If Dir(ES.RealDirectoryPath & "Themes\" & ES.ThemeFile) <> "" Then .BackgroundImage = System.Drawing.Image.FromFile(ES.RealDirectoryPath & "Themes\" & ES.ThemeFile)

        End With

        ' Each toolbar button takes a fixed index from ImagesForEntry and draws it unscaled.
        MultimediaButtonsEdit.Image = ImagesForEntry.Images(0)
        MultimediaButtonsEdit.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsEdit.ToolTipText = TranslateLine("TextEdit")

        MultimediaButtonsPrint.Image = ImagesForEntry.Images(1)
        MultimediaButtonsPrint.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsPrint.ToolTipText = TranslateLine("TextPrint")

        MultimediaButtonsPics.Image = ImagesForEntry.Images(2)
        MultimediaButtonsPics.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsPics.ToolTipText = TranslateLine("TextPictures")

        MultimediaButtonsSound.Image = ImagesForEntry.Images(3)
        MultimediaButtonsSound.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsSound.ToolTipText = TranslateLine("TextMusic")


        MultimediaButtonsVideo.Image = ImagesForEntry.Images(4)
        MultimediaButtonsVideo.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsVideo.ToolTipText = TranslateLine("TextVideo")

        MultimediaButtonsScoresheet.Image = ImagesForEntry.Images(7)
        MultimediaButtonsScoresheet.ImageScaling = ToolStripItemImageScaling.None
        MultimediaButtonsScoresheet.ToolTipText = TranslateLine("TextScoresheet")
        ' The year travels in Tag so the scoresheet handler knows which contest to open.
        MultimediaButtonsScoresheet.Tag = WhatYear

        With GrpMultimediaButtons
            ' The group sits just below the toolstrip and takes the rest of the tab control's
            ' height.
            .Top = MultimediaButtons.Height
            .Left = 0
            .Width = TableAndMultimediaTab.Width
            .Height = TableAndMultimediaTab.Height - MultimediaButtons.Height
            ' Thumbnail size is a fifth of the group width minus 10, capped at 100: width 400
            ' gives 70, width 800 gives 150 and is capped to 100.
            ThumbSize = (.Width / 5) - 10
            If ThumbSize > 100 Then ThumbSize = 100
            .Text = TranslateLine("TextPictures")
            .BackColor = ES.WhatBackColor
        End With

        With MultimediaPicturesImageList
            ' The thumbnails are square, ThumbSize on each side, and drawn in 32-bit colour.
            .ImageSize = New Size(ThumbSize, ThumbSize)
            .ColorDepth = ColorDepth.Depth32Bit
        End With

        With MultimediaPicturesThumbList
            ' Large-icon view shows the thumbnails. Item tooltips carry the descriptions set
            ' below.
            .View = View.LargeIcon
            .LargeImageList = MultimediaPicturesImageList
            .ShowItemToolTips = True
            .Dock = DockStyle.Fill
        End With


        ' Country = 'Contest' selects media for the whole contest rather than for one entry.
        MultimediaFiltered.RowFilter = "Country = 'Contest' and ContestYear = '" & WhatYear & "' and Type = 'Picture'"
        ' The placeholder picture takes image index 0, and the list is disabled so it cannot be
        ' opened.
        If MultimediaFiltered.Count = 0 Then
            ' With no contest pictures a single placeholder is shown and the list is disabled.
            MultimediaPicturesImageList.Images.Add(0, My.Resources.nopic)
            MultimediaPicturesThumbList.Items.Add("", 0)
            MultimediaButtonsPics.Enabled = False
            MultimediaPicturesThumbList.Enabled = False
        Else
            ' Each row is a URL, an existing local file or a missing file. Every branch adds one
            ' image and one item.
            For i = 0 To MultimediaFiltered.Count - 1

                If ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                    ' Each row adds exactly one image and one thumbnail, so ListView item i and
                    ' image index i stay paired; Tag holds the URL, the full local path, or "0"
                    ' when the local file is missing.
                    MultimediaPicturesImageList.Images.Add(MultimediaFiltered(i).Item(0), ES.ThumbPicture(MultimediaFiltered(i).Item(0)))
                    MultimediaPicturesThumbList.Items.Add("", i)
                    ' The tooltip is set only when the description in Item(6) is not null.
                    If IsDBNull(MultimediaFiltered(i).Item(6)) = False Then MultimediaPicturesThumbList.Items(i).ToolTipText = MultimediaFiltered(i).Item(6)
                    MultimediaPicturesThumbList.Items(i).Tag = MultimediaFiltered(i).Item(3).ToString
                Else
                    ' A local link is first resolved to a full path with ES.FilenameUnited for
                    ' type "Picture", and that path is checked on disk.
                    If My.Computer.FileSystem.FileExists(ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Picture")) Then
                        ' The integer i is passed as the image key here, while the URL branch uses
                        ' Item(0). Either way the new image lands at index i.
                        MultimediaPicturesImageList.Images.Add(i, ES.ThumbPicture(MultimediaFiltered(i).Item(0)))
                        MultimediaPicturesThumbList.Items.Add("", i)
                        If IsDBNull(MultimediaFiltered(i).Item(6)) = False Then MultimediaPicturesThumbList.Items(i).ToolTipText = MultimediaFiltered(i).Item(6)
                        MultimediaPicturesThumbList.Items(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Picture")
                    Else
                        ' A missing file shows the nopicfound image, and its Tag "0" marks it as
                        ' missing.
                        MultimediaPicturesImageList.Images.Add(i, My.Resources.nopicfound)
                        MultimediaPicturesThumbList.Items.Add("", i)
                        MultimediaPicturesThumbList.Items(i).Tag = "0"
                    End If
                End If
                ' Runs once per media row to keep the wait display going during long loads.
                WaitProcedure("", True, True)
            Next
            ' The pictures button stays disabled unless ES.ShowViewer is set, and its tooltip then
            ' explains why.
            If Not ES.ShowViewer Then
                MultimediaButtonsPics.Enabled = False
                MultimediaButtonsPics.ToolTipText = TranslateLine("TextNoPicsListExternalViewer")
            Else MultimediaButtonsPics.Enabled = True
            End If
            ' The year travels in the pictures button's Tag, as it does for the scoresheet button.
            MultimediaButtonsPics.Tag = WhatYear
            MultimediaPicturesThumbList.Enabled = True
        End If

        ' Contest music becomes dropdown entries rather than thumbnails.
        MultimediaFiltered.RowFilter = "Country = 'Contest' and ContestYear = '" & WhatYear & "' and Type = 'Music'"
        If MultimediaFiltered.Count = 0 Then
            MultimediaButtonsSound.Enabled = False
        Else
            MultimediaButtonsSound.Enabled = True
            For i = 0 To MultimediaFiltered.Count - 1
                If IsDBNull(MultimediaFiltered(i).Item(6)) = False Then
                    ' The entry is titled with its description and given a network icon for a URL
                    ' or a computer icon for a local file.
                    MultimediaButtonsSound.DropDownItems.Add(MultimediaFiltered(i).Item(6))
                    If ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                        MultimediaButtonsSound.DropDownItems(MultimediaButtonsSound.DropDownItems.Count - 1).Image = My.Resources.network_32
                    Else : MultimediaButtonsSound.DropDownItems(MultimediaButtonsSound.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                    End If
                    ' DropDownItems(i) is the item just added, because the dropdown starts empty
                    ' and gets one item per row.
                    MultimediaButtonsSound.DropDownItems(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Music")
                Else

                    ' With no description, the entry is numbered from one. + binds tighter than &,
                    ' so i = 1 gives "… #2".
                    MultimediaButtonsSound.DropDownItems.Add(TranslateLine("TextMusic") & " #" & i + 1)
                    If ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                        MultimediaButtonsSound.DropDownItems(MultimediaButtonsSound.DropDownItems.Count - 1).Image = My.Resources.network_32
                    Else : MultimediaButtonsSound.DropDownItems(MultimediaButtonsSound.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                    End If
                    MultimediaButtonsSound.DropDownItems(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Music")
                End If
                ' A music item is clickable only when its local file exists or its source is a
                ' URL.
                If Dir(ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Music")) <> "" Or ES.IsURL(MultimediaFiltered(i).Item(3)) = True Then
                    ' The entry stays clickable only when Dir finds the resolved local file or the
                    ' link is a URL.
                    MultimediaButtonsSound.DropDownItems(i).Enabled = True
                Else : MultimediaButtonsSound.DropDownItems(i).Enabled = False
                End If
                WaitProcedure("", True, True)
            Next
        End If

        MultimediaFiltered.RowFilter = "Country = 'Contest' and ContestYear = '" & WhatYear & "' and Type = 'Video'"
        If MultimediaFiltered.Count = 0 Then
            MultimediaButtonsVideo.Enabled = False
        Else
            ' The video button's Tag holds the year, and each dropdown item's Tag holds the path
            ' with its optional "@" parts.
            MultimediaButtonsVideo.Enabled = True
            MultimediaButtonsVideo.Tag = WhatYear

            For i = 0 To MultimediaFiltered.Count - 1

                If IsDBNull(MultimediaFiltered(i).Item(6)) = False Then
                    ' Titles and icons are chosen as for music: the description or a numbered
                    ' title, and a network or computer icon.
                    MultimediaButtonsVideo.DropDownItems.Add(MultimediaFiltered(i).Item(6))
                    If ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                        MultimediaButtonsVideo.DropDownItems(MultimediaButtonsVideo.DropDownItems.Count - 1).Image = My.Resources.network_32
                    Else : MultimediaButtonsVideo.DropDownItems(MultimediaButtonsVideo.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                    End If
                Else
                    MultimediaButtonsVideo.DropDownItems.Add(TranslateLine("TextVideo") & " #" & i + 1)
                    If ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                        MultimediaButtonsVideo.DropDownItems(MultimediaButtonsVideo.DropDownItems.Count - 1).Image = My.Resources.network_32
                    Else : MultimediaButtonsVideo.DropDownItems(MultimediaButtonsVideo.DropDownItems.Count - 1).Image = My.Resources.pc_icon
                    End If
                End If

                If IsDBNull(MultimediaFiltered(i).Item(5)) = False Then
                    ' The video Tag joins the file path with Item(4) and Item(5) using "@", e.g.
                    ' "path@x@y"; trailing parts are left out when null.
                    MultimediaButtonsVideo.DropDownItems(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Video") & "@" & MultimediaFiltered(i).Item(4) & "@" & MultimediaFiltered(i).Item(5)
                Else
                    If IsDBNull(MultimediaFiltered(i).Item(4)) = False Then
                        MultimediaButtonsVideo.DropDownItems(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Video") & "@" & MultimediaFiltered(i).Item(4)
                    Else : MultimediaButtonsVideo.DropDownItems(i).Tag = ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Video")
                    End If
                End If
                ' The enabling rule is the same as for music, checked with Dir on the resolved
                ' local path.
                If Dir(ES.FilenameUnited(MultimediaFiltered(i).Item(3), "Video")) <> "" Or ES.IsURL(MultimediaFiltered(i).Item(3).ToString) = True Then
                    MultimediaButtonsVideo.DropDownItems(i).Enabled = True
                Else : MultimediaButtonsVideo.DropDownItems(i).Enabled = False
                End If
                WaitProcedure("", True, True)
            Next
        End If


        ' The thumbnail list goes into the multimedia group, which is placed on the Multimedia
        ' page below.
        GrpMultimediaButtons.Controls.Add(MultimediaPicturesThumbList)

        With MultimediaButtonsScoresheet
            .DropDownItems.Add(TranslateLine("TextTelevotingScoresheet"))
            .DropDownItems.Add(TranslateLine("TextJuryScoresheet"))
            ' The empty Tag selects the televoting scoresheet and "j" the jury one.
            .DropDownItems(0).Tag = ""
            .DropDownItems(1).Tag = "j"
        End With

        ' These go into the page selected in TabPanel2, the same tab that was cleared at the
        ' start.
        TabPanel2.TabPages(TabPanel2.SelectedIndex).Controls.Add(ContestPicture)
        TabPanel2.TabPages(TabPanel2.SelectedIndex).Controls.Add(ContestName)

        ' LbNames is added before LbDetails. The left and right docking then place the labels left
        ' and the values right.
        GrpContestDetails.Controls.Add(LbNames)
        GrpContestDetails.Controls.Add(LbDetails)

        TabPanel2.TabPages(TabPanel2.SelectedIndex).Controls.Add(GrpContestDetails)

        ' Years after 2003 show semifinal and final groups stacked; earlier years give the final
        ' group the whole tab.
        If Val(WhatYear) > 2003 Then
            ' The first semifinal list always goes on the first semifinal page.
            SemifinalsTab.TabPages(0).Controls.Add(ListOfEntriesSemifinal)

            ' Only years from 2008 have a second tab, so ListOfEntriesSemifinal2 is filled or
            ' shown only then.
            If SemifinalsTab.TabPages.Count > 1 Then SemifinalsTab.TabPages(1).Controls.Add(ListOfEntriesSemifinal2)

            GrpSemifinals.Controls.Add(SemifinalsTab)
            GrpFinal.Controls.Add(ListOfEntriesFinal)

            ' Both groups go on the Tables page, index 0. The toolstrip and the thumbnail group go
            ' on the Multimedia page, index 1.
            TableAndMultimediaTab.TabPages(0).Controls.Add(GrpSemifinals)
            TableAndMultimediaTab.TabPages(0).Controls.Add(GrpFinal)
            TableAndMultimediaTab.TabPages(1).Controls.Add(MultimediaButtons)
            TableAndMultimediaTab.TabPages(1).Controls.Add(GrpMultimediaButtons)

            ' The Edit button's Tag holds the year.
            MultimediaButtonsEdit.Tag = WhatYear

            TabPanel2.TabPages(TabPanel2.SelectedIndex).Controls.Add(TableAndMultimediaTab)

            ' All three entry lists share EntryContextMenu.
            ListOfEntriesSemifinal.ContextMenuStrip = EntryContextMenu
            ListOfEntriesSemifinal2.ContextMenuStrip = EntryContextMenu
            ListOfEntriesFinal.ContextMenuStrip = EntryContextMenu

            ' The handlers are attached to the controls created in this call.
            AddHandler ListOfEntriesSemifinal.DoubleClick, AddressOf ListOfEntriesSemi_DoubleClick
            ' Both semifinal lists share the semifinal double-click, mouse-up and column-click
            ' handlers. The final list has its own.
            AddHandler ListOfEntriesSemifinal2.DoubleClick, AddressOf ListOfEntriesSemi_DoubleClick
            AddHandler ListOfEntriesFinal.DoubleClick, AddressOf ListOfEntries_DoubleClick

            AddHandler ListOfEntriesSemifinal.MouseUp, AddressOf ListOfEntriesSemi_MouseUp
            AddHandler ListOfEntriesSemifinal2.MouseUp, AddressOf ListOfEntriesSemi_MouseUp
            AddHandler ListOfEntriesFinal.MouseUp, AddressOf ListOfEntries_MouseUp

            AddHandler ListOfEntriesSemifinal.ColumnClick, AddressOf ListOfEntriesSemifinal_ColumnClick
            AddHandler ListOfEntriesSemifinal2.ColumnClick, AddressOf ListOfEntriesSemifinal_ColumnClick
            AddHandler ListOfEntriesFinal.ColumnClick, AddressOf ListOfEntriesFinal_ColumnClick

            AddHandler MultimediaButtonsEdit.Click, AddressOf MultimediaButtonsEdit_Click
            AddHandler MultimediaButtonsPics.Click, AddressOf MultimediaButtonsPics_Click
            AddHandler MultimediaButtonsSound.DropDownItemClicked, AddressOf MultimediaSound_DropDownItemClicked
            AddHandler MultimediaButtonsVideo.DropDownItemClicked, AddressOf MultimediaVideo_DropDownItemClicked
            ' Pages with semifinals print through PrintToolStripMenuItem_Click.
            AddHandler MultimediaButtonsPrint.Click, AddressOf PrintToolStripMenuItem_Click
            AddHandler MultimediaButtonsScoresheet.DropDownItemClicked, AddressOf MultimediaButtonsScoresheet_DropDownItemClicked

            AddHandler MultimediaPicturesThumbList.DoubleClick, AddressOf MultimediaPicturesThumbList_DoubleClick

            ' Setting ListViewItemSorter re-sorts the list at once, so the saved sort column and
            ' direction replace the points order used while filling.
            If ES.ContestEntriesSortAsc = False Then
                ' The sort column index and direction come from ES.ContestEntriesSortBy and
                ' ES.ContestEntriesSortAsc. The same sort is applied to all three lists, and the
                ' header arrow points down for descending.
                ListOfEntriesSemifinal.ListViewItemSorter = New ListViewItemComparerDesc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesSemifinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)

                ListOfEntriesSemifinal2.ListViewItemSorter = New ListViewItemComparerDesc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesSemifinal2, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)

                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerDesc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesFinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            Else
                ' Ascending order uses the matching Asc comparer and an up arrow on the same
                ' column.
                ListOfEntriesSemifinal.ListViewItemSorter = New ListViewItemComparerAsc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesSemifinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)

                ListOfEntriesSemifinal2.ListViewItemSorter = New ListViewItemComparerAsc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesSemifinal2, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)

                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerAsc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesFinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            End If

            ' Runs only for 2008, and only after the sorters have reordered the lists.
            If WhatYear = "2008" Then CheckAndCorrect2008SFOrder()

        Else

            ' Without semifinals the final group moves to the top and takes the full tab height.
            GrpFinal.Top = 0
            ' Without semifinals, the final group fills the whole Tables page.
            GrpFinal.Height = TableAndMultimediaTab.Height
            GrpFinal.Controls.Add(ListOfEntriesFinal)

            TableAndMultimediaTab.TabPages(0).Controls.Add(GrpFinal)
            TableAndMultimediaTab.TabPages(1).Controls.Add(MultimediaButtons)
            TableAndMultimediaTab.TabPages(1).Controls.Add(GrpMultimediaButtons)

            ' The year goes into the Edit button's Tag here too, as in the later-years branch.
            MultimediaButtonsEdit.Tag = WhatYear

            TabPanel2.TabPages(TabPanel2.SelectedIndex).Controls.Add(TableAndMultimediaTab)

            ListOfEntriesFinal.ContextMenuStrip = EntryContextMenu

            ' Only the final list exists on this path, so it alone gets the list handlers and the
            ' shared context menu.
            AddHandler ListOfEntriesFinal.DoubleClick, AddressOf ListOfEntries_DoubleClick
            AddHandler ListOfEntriesFinal.MouseUp, AddressOf ListOfEntries_MouseUp
            AddHandler ListOfEntriesFinal.ColumnClick, AddressOf ListOfEntriesFinal_ColumnClick

            ' Years without semifinals print the final list alone.
            AddHandler MultimediaButtonsEdit.Click, AddressOf MultimediaButtonsEdit_Click
            AddHandler MultimediaButtonsPics.Click, AddressOf MultimediaButtonsPics_Click
            AddHandler MultimediaButtonsSound.DropDownItemClicked, AddressOf MultimediaSound_DropDownItemClicked
            AddHandler MultimediaButtonsVideo.DropDownItemClicked, AddressOf MultimediaVideo_DropDownItemClicked
            ' Years without semifinals print through PrintFinalList_Click instead of
            ' PrintToolStripMenuItem_Click.
            AddHandler MultimediaButtonsPrint.Click, AddressOf PrintFinalList_Click

            AddHandler MultimediaButtonsScoresheet.DropDownItemClicked, AddressOf MultimediaButtonsScoresheet_DropDownItemClicked
            AddHandler MultimediaPicturesThumbList.DoubleClick, AddressOf MultimediaPicturesThumbList_DoubleClick


            ' Applies the saved sort to the final list only, with the same arrow rule as above.
            If ES.ContestEntriesSortAsc = False Then
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerDesc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesFinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            Else
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerAsc(ES.ContestEntriesSortBy)
                SetColumnHeaderImage(ListOfEntriesFinal, ES.ContestEntriesSortBy, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            End If

        End If

        ' The selected page takes the background colour from ES.WhatBackColor.
        TabPanel2.TabPages(TabPanel2.SelectedIndex).BackColor = ES.WhatBackColor
        ' Focus returns to the contest list once the page is built.
        ContestsListView.Focus()

        ' The logo's click handler is attached only after the page is complete. The year it needs
        ' is already in the logo's Tag.
        AddHandler ContestPicture.Click, AddressOf ContestPictureClick

        ' Closes the wait display opened at the start, and the next line restores the default
        ' cursor.
        WaitProcedure("", False, False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
