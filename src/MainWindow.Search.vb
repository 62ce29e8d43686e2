' Searches the contest entries and opens editors from the main window. A text search or a criteria
' search builds a fresh ListOfResults and places it on the third tab of TabPanel1. That tab is
' created the first time and cleared and reused afterwards; the list is then sorted by year and
' the hit count shown in the status strip. Selecting a result opens that entry's page through
' CreateEntryPage. The semifinal list handlers and the toolbar edit handlers read an entry ID from
' an "ID" column or a button Tag, open the matching editor dialog modally, and then rebuild the
' affected page or call RefreshSelectedTab. CheckAndCorrect2008SFOrder rewrites semifinal
' positions from the lists' display order and saves them through the table adapter.
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaced by a new ListView on every search, so the result tab holds only the latest one;
    ''' each item's Text is the entry ID that ListOfResults_Click reads.
    ''' </summary>
    Public ListOfResults As ListView
    ''' <summary>
    ''' Its Tag carries the entry ID that EditEntry_Click and RefreshEntry_Click convert with CInt,
    ''' so it must hold a number before either runs.
    ''' </summary>
    Public EntryButtonsEdit As ToolStripButton
    ''' <summary>
    ''' Its Tag carries the contest year passed to EditOnlyNames.DisplayContests; Val turns a
    ''' non-numeric Tag into 0.
    ''' </summary>
    Public MultimediaButtonsEdit As ToolStripButton
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSearchText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents CountriesListView As System.Windows.Forms.ListView

    ''' <summary>
    ''' Acts only when the second semifinal row's first column reads "03". It then re-sorts both
    ''' semifinal lists, sets each entry's PositionSemiFinal to its 1-based place in that order,
    ''' saves, and rebuilds the 2008 page.
    ''' </summary>
    Private Sub CheckAndCorrect2008SFOrder()
        ' order of 2008 Semis in database is wrong
        Dim IDColumn As Byte = Nothing
        Dim i As Integer

        ' At least two rows are needed because Items(1) is the second row.
        If ListOfEntriesSemifinal.Items.Count > 1 Then
            If ListOfEntriesSemifinal.Items(1).Text = "03" Then
                For i = 0 To ListOfEntriesSemifinal.Columns.Count - 1
                    If ListOfEntriesSemifinal.Columns(i).Text = "ID" Then
                        IDColumn = CByte(i)
                        Exit For
                    End If
                Next

                ' Assigning ListViewItemSorter sorts the items at once, so the loop below reads
                ' them in the new order; for example, the third row after sorting gets
                ' PositionSemiFinal 3.
                ListOfEntriesSemifinal.ListViewItemSorter = New ListViewItemComparerDesc(5)
                Dim EntryRow As ContestsDataSet.MainEntriesRow
                For i = 0 To ListOfEntriesSemifinal.Items.Count - 1
                    EntryRow = ContestsDataSet.MainEntries.FindByID(CInt(ListOfEntriesSemifinal.Items(i).SubItems(IDColumn).Text))
                    EntryRow.PositionSemiFinal = CByte(i + 1)
                Next

                ' Reuses the IDColumn found in the first list, so both lists must share the same
                ' column layout.
                ListOfEntriesSemifinal2.ListViewItemSorter = New ListViewItemComparerDesc(5)
                Dim EntryRow2 As ContestsDataSet.MainEntriesRow
                For i = 0 To ListOfEntriesSemifinal2.Items.Count - 1
                    EntryRow2 = ContestsDataSet.MainEntries.FindByID(CInt(ListOfEntriesSemifinal2.Items(i).SubItems(IDColumn).Text))
                    EntryRow2.PositionSemiFinal = CByte(i + 1)
                Next

                ' Validate and EndEdit push pending edits into the data set before Update writes
                ' MainEntries back; any failure is caught and dropped, and the page is rebuilt
                ' either way.
                Try
                    Me.Validate()
                    Me.MainEntriesBindingSource.EndEdit()
                    Me.MainEntriesTableAdapter.Update(Me.ContestsDataSet.MainEntries())
                Catch ex As Exception

                End Try

                ' Rebuilds the 2008 page so it shows the positions just written.
                CreateContestPage("2008")
            End If
        End If
    End Sub

    ' Double Click-Aktion im Editor: Eintrag editieren
    Private Sub ListOfEntriesSemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handler ignores sender: whichever semifinal list has focus is treated as the clicked
        ' one, and the second list is the fallback.
        Dim colref As ListView
        If ListOfEntriesSemifinal.Focused = True Then
            colref = ListOfEntriesSemifinal
        Else
            colref = ListOfEntriesSemifinal2
        End If

        Dim EntryID As Integer
        ' Each selected index is handled in turn, and the ID column is looked up by its title on
        ' every pass.
        For Each Index As Integer In colref.SelectedIndices
            Dim i As Integer
            For i = 0 To colref.Columns.Count - 1
                If colref.Columns(i).Text = "ID" Then
                    ' If no column is titled "ID", EntryID keeps the previous value, 0 at first.
                    EntryID = CInt(colref.Items(Index).SubItems(i).Text)
                    Exit For
                End If
            Next

            ' Setting 0 opens the entry's page. Setting 1 opens the modal editor and, on OK,
            ' rebuilds the page the list belongs to. Any other value does nothing.
            Select Case ES.DoubleClickAction
                Case 0 ' Eintrag einzeln editieren
                    CreateEntryPage(EntryID, True)

                Case 1 ' Eintrag im Editierfenster anzeigen
                    Me.Cursor = Cursors.WaitCursor
                    EditEntry.DisplayEntry(EntryID)
                    EditEntry.ShowDialog()
                    Me.Cursor = Cursors.Default
                    If EditEntry.DialogResult = DialogResult.OK Then
                        ' More than ten columns is taken as the country view's layout, otherwise
                        ' the contest view; both read the first selected item of their own list,
                        ' which must exist.
                        If colref.Columns.Count > 10 Then
                            CreateCountryPage(CountriesListView.SelectedItems(0).Text, False)
                        Else
                            CreateContestPage(ContestsListView.SelectedItems(0).Text)
                        End If
                    End If
            End Select
        Next
    End Sub

    Private Sub ListOfEntriesSemi_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A middle click always opens the editor, whatever DoubleClickAction holds, and afterwards
        ' refreshes the current tab rather than a specific page.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Dim colref As ListView
            If ListOfEntriesSemifinal.Focused = True Then
                colref = ListOfEntriesSemifinal
            Else
                colref = ListOfEntriesSemifinal2
            End If
            Dim EntryID As Integer
            For Each Index As Integer In colref.SelectedIndices
                Dim i As Integer
                For i = 0 To colref.Columns.Count - 1
                    If colref.Columns(i).Text = "ID" Then
                        EntryID = CInt(colref.Items(Index).SubItems(i).Text)
                        Exit For
                    End If
                Next

                Me.Cursor = Cursors.WaitCursor
                EditEntry.DisplayEntry(EntryID)
                EditEntry.ShowDialog()
                Me.Cursor = Cursors.Default
                If EditEntry.DialogResult = DialogResult.OK Then
                    RefreshSelectedTab()
                End If
            Next
        End If
    End Sub

    Private Sub CountryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem1.Click
        TabPanel1.SelectTab(0)
    End Sub

    Private Sub ContestToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContestToolStripMenuItem1.Click
        TabPanel1.SelectTab(1)
    End Sub

    ''' <summary>
    ''' Matches SearchText case-insensitively against the country, song title and joined artist,
    ''' composer and lyricist names of each MainEntries row; the results show only year, country,
    ''' title and artists.
    ''' </summary>
    Sub SearchByText(ByVal SearchText As String)
        ListOfResults = New ListView
        Me.Cursor = Cursors.WaitCursor

        ' Two tabs means no result tab exists yet, so one is added; otherwise tab index 2 is taken
        ' as the result tab and emptied of the previous list.
        If TabPanel1.TabCount = 2 Then
            Dim SearchResultsTab As New TabPage
            TabPanel1.TabPages.Add(SearchResultsTab)
            SearchResultsTab.Text = TranslateLine("TextSearchResults")
        Else
            TabPanel1.SelectTab(2)
            TabPanel1.TabPages(2).Controls.Clear()
        End If

        With ListOfResults ' Listansicht konfigurieren
            .Dock = DockStyle.Fill
            .View = View.Details
            ' A zero width hides the ID column, while the ID stays in each item's Text for
            ' ListOfResults_Click.
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextYear"), 50)
            .Columns.Add(TranslateLine("TextCountry"), 150)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Enabled = True
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
        End With

        Dim i As Integer
        ' Every row of the table is scanned by index and cast to the typed row; no filtered view
        ' is used here.
        For i = 0 To Me.ContestsDataSet.MainEntries.Count - 1
            Dim EntryRow As ContestsDataSet.MainEntriesRow = CType(Me.ContestsDataSet.MainEntries.Rows(i), ContestsDataSet.MainEntriesRow)
            Dim ArtistString As String = ""
            Dim ComposerString As String = ""
            Dim LyricistString As String = ""
            ArtistString = ""
            ' ArtistID holds comma-separated Artists IDs; for "4,9", where 4 is "A B" and 9 has
            ' only the last name "C", the result is "A B, C". CInt throws on a part that is not a
            ' number.
            If Not EntryRow.IsArtistIDNull Then
                Dim ArtistStrings() As String = Split(EntryRow.ArtistID, ",")
                For j As Byte = 0 To ArtistStrings.Count - 1
                    Dim Artist As ContestsDataSet.ArtistsRow = Me.ContestsDataSet.Artists.FindByID(CInt(ArtistStrings(j)))
                    ' A missing Artists row clears the names gathered so far, and later IDs keep
                    ' appending after the cleared text.
                    If Artist Is Nothing Then
                        ArtistString = ""
                    Else
                        If Artist.IsFirst_NameNull Then
                            If j > 0 Then
                                ArtistString += ", " & Artist.Last_Name
                            Else
                                ArtistString += Artist.Last_Name
                            End If
                        Else
                            If j > 0 Then
                                ArtistString += ", " & Artist.First_Name & " " & Artist.Last_Name
                            Else
                                ArtistString += Artist.First_Name & " " & Artist.Last_Name
                            End If
                        End If
                    End If
                Next

            End If

            ComposerString = ""
            ' Composer IDs resolve in the same Artists table and are joined in the same way as the
            ' artist names.
            If Not EntryRow.IsComposerIDNull Then
                Dim ComposerStrings() As String = Split(EntryRow.ComposerID, ",")
                For j As Byte = 0 To ComposerStrings.Count - 1
                    Dim Artist As ContestsDataSet.ArtistsRow = Me.ContestsDataSet.Artists.FindByID(CInt(ComposerStrings(j)))
                    If Artist Is Nothing Then
                        ComposerString = ""
                    Else
                        If Artist.IsFirst_NameNull Then
                            If j > 0 Then
                                ComposerString += ", " & Artist.Last_Name
                            Else
                                ComposerString += Artist.Last_Name
                            End If
                        Else
                            If j > 0 Then
                                ComposerString += ", " & Artist.First_Name & " " & Artist.Last_Name
                            Else
                                ComposerString += Artist.First_Name & " " & Artist.Last_Name
                            End If
                        End If
                    End If
                Next

            End If

            LyricistString = ""
            ' Lyricist IDs also resolve in the Artists table.
            If Not EntryRow.IsLyricistIDNull Then
                Dim LyricistStrings() As String = Split(EntryRow.LyricistID, ",")
                For j As Byte = 0 To LyricistStrings.Count - 1
                    Dim Lyricist As ContestsDataSet.ArtistsRow = Me.ContestsDataSet.Artists.FindByID(CInt(LyricistStrings(j)))
                    If Lyricist Is Nothing Then
                        LyricistString = ""
                    Else
                        If Lyricist.IsFirst_NameNull Then
                            If j > 0 Then
                                LyricistString += ", " & Lyricist.Last_Name
                            Else
                                LyricistString += Lyricist.Last_Name
                            End If
                        Else
                            If j > 0 Then
                                LyricistString += ", " & Lyricist.First_Name & " " & Lyricist.Last_Name
                            Else
                                LyricistString += Lyricist.First_Name & " " & Lyricist.Last_Name
                            End If
                        End If
                    End If
                Next

            End If
            ' InStr returns a 1-based position or 0. The terms without "> 0" are Integers that Or
            ' combines bitwise with the Boolean terms, and any nonzero total counts as a match.
            If InStr(EntryRow.Country, SearchText, CompareMethod.Text) > 0 _
              Or InStr(EntryRow.SongTitle, SearchText, CompareMethod.Text) > 0 _
              Or InStr(ArtistString, SearchText, CompareMethod.Text) Or InStr(ComposerString, SearchText, CompareMethod.Text) _
              Or InStr(LyricistString, SearchText, CompareMethod.Text) Then
                ListOfResults.Items.Add(CStr(EntryRow.ID))
                ' Str adds a leading space before a positive year.
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(Str(EntryRow.Year))
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(EntryRow.Country)
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(EntryRow.SongTitle)
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(ArtistString)
            End If
        Next

        ' The list is added to tab 2 before sorting and wiring; SelectTab is called again to cover
        ' a tab that was just created.
        TabPanel1.TabPages(2).Controls.Add(ListOfResults)
        TabPanel1.SelectTab(2)

        ' Sorting happens after all items are added. The handler is attached once per new
        ' ListView, because each search creates a fresh list.
        ListOfResults.ListViewItemSorter = New ListViewItemComparerAsc(1)
        AddHandler ListOfResults.SelectedIndexChanged, AddressOf Me.ListOfResults_Click
        StatusStrip.Items(0).Text = TranslateLine("TextResults") & ": " & ListOfResults.Items.Count
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fires on every selection change, including the deselection before a new pick, when
    ''' SelectedIndices is empty and nothing opens. MultiSelect is off, so at most one entry page is
    ''' built.
    ''' </summary>
    Private Sub ListOfResults_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim EntryID As Integer
        For Each Index As Integer In ListOfResults.SelectedIndices
            EntryID = CInt(ListOfResults.Items(Index).Text)
            CreateEntryPage(EntryID, False)
        Next
        ' Puts keyboard focus back on the results list after the entry page is built.
        ListOfResults.Focus()
    End Sub

    ''' <summary>
    ''' CriteriaText is a DataView RowFilter expression over MainEntries. Each of pics, sounds and
    ''' videos takes 1 to drop entries that have multimedia of that type, or 2 to drop entries
    ''' without it; any other value leaves that type unchecked.
    ''' </summary>
    Sub SearchByCriteria(ByVal CriteriaText As String, ByVal pics As Byte, ByVal sounds As Byte, ByVal videos As Byte)
        Dim EntryView As New DataView(Me.ContestsDataSet.MainEntries)
        Dim MultimediaView As New DataView(Me.ContestsDataSet.Multimedia)
        Dim ArtistString As String = ""
        Dim Suitable As Boolean
        Me.Cursor = Cursors.WaitCursor

        If TabPanel1.TabCount = 2 Then
            Dim SearchResultsTab As New TabPage
            TabPanel1.TabPages.Add(SearchResultsTab)
            SearchResultsTab.Text = TranslateLine("TextSearchResults")
        Else
            TabPanel1.SelectTab(2)
            TabPanel1.TabPages(2).Controls.Clear()
        End If

        ListOfResults = New ListView
        With ListOfResults ' Listansicht konfigurieren
            .Dock = DockStyle.Fill
            .View = View.Details
            .Columns.Add("ID", 0)
            .Columns.Add(TranslateLine("TextYear"), 50)
            .Columns.Add(TranslateLine("TextCountry"), 150)
            .Columns.Add(TranslateLine("TextSongTitle"), 150)
            .Columns.Add(TranslateLine("TextArtist"), 150)
            .Enabled = True
            .FullRowSelect = True
            .GridLines = True
            .MultiSelect = False
        End With

        EntryView.RowFilter = CriteriaText
        ' Sorting by Year fixes the order of i, which also becomes each item's image index; the
        ' displayed order comes from the comparer set after the loop.
        EntryView.Sort = "Year"

        Dim i As Integer

        For i = 0 To EntryView.Count - 1
            Suitable = False

            ' Multimedia rows are matched on year text and country. Doubling single quotes keeps a
            ' country such as O'Land valid inside the quoted filter literal, as 'O''Land'.
            MultimediaView.RowFilter = "ContestYear = '" & EntryView.Item(i)(1).ToString & "' and Country = '" & EntryView.Item(i)(3).ToString.Replace("'", "''") & "' and Type = 'Picture'"
            ' Suitable marks an entry to be dropped: with pics = 1 an entry with a Picture row is
            ' dropped, and with pics = 2 an entry without one.
            Select Case pics
                Case 1
                    If MultimediaView.Count > 0 Then
                        Suitable = True
                    End If

                Case 2
                    If MultimediaView.Count = 0 Then
                        Suitable = True
                    End If
            End Select
            ' Later types are checked only while the entry is still kept. For example, with pics =
            ' 0 and sounds = 1, an entry with a Music row is flagged here and never reaches the
            ' video check.
            If Not Suitable Then
                MultimediaView.RowFilter = "ContestYear = '" & EntryView.Item(i)(1).ToString & "' and Country = '" & EntryView.Item(i)(3).ToString.Replace("'", "''") & "' and Type = 'Music'"
                Select Case sounds
                    Case 1
                        If MultimediaView.Count > 0 Then
                            Suitable = True
                        End If

                    Case 2
                        If MultimediaView.Count = 0 Then
                            Suitable = True
                        End If
                End Select
            End If
            If Not Suitable Then
                MultimediaView.RowFilter = "ContestYear = '" & EntryView.Item(i)(1).ToString & "' and Country = '" & EntryView.Item(i)(3).ToString.Replace("'", "''") & "' and Type = 'Video'"
                Select Case videos
                    Case 1
                        If MultimediaView.Count > 0 Then
                            Suitable = True
                        End If

                    Case 2
                        If MultimediaView.Count = 0 Then
                            Suitable = True
                        End If
                End Select
            End If
            ' Only entries that no check flagged are listed. Columns are read by position: 0 is
            ' the ID, 1 the year, 3 the country, 4 the song title and 7 the comma-separated artist
            ' IDs.
            If Not Suitable Then
                ListOfResults.Items.Add(EntryView.Item(i)(0).ToString, i)
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(EntryView.Item(i)(1).ToString)
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(EntryView.Item(i)(3).ToString)
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(EntryView.Item(i)(4).ToString)
                ArtistString = ""
                ' A missing Artists row shows "Not Available" in its place among the names;
                ' an entry with no artists shows none.
                If EntryView.Item(i)(7).ToString <> "" Then
                    Dim ArtistStrings() As String = Split(CStr(EntryView.Item(i)(7)), ",")
                    For j As Byte = 0 To ArtistStrings.Count - 1
                        Dim Artist As ContestsDataSet.ArtistsRow = Me.ContestsDataSet.Artists.FindByID(CInt(ArtistStrings(j)))
                        If Artist Is Nothing Then
                            ArtistString += If(j > 0, ", ", "") & "Not Available"
                        Else
                            If Artist.IsFirst_NameNull Then
                                If j > 0 Then
                                    ArtistString += ", " & Artist.Last_Name
                                Else
                                    ArtistString += Artist.Last_Name
                                End If
                            Else
                                If j > 0 Then
                                    ArtistString += ", " & Artist.First_Name & " " & Artist.Last_Name
                                Else
                                    ArtistString += Artist.First_Name & " " & Artist.Last_Name
                                End If
                            End If
                        End If
                    Next
                End If
                ListOfResults.Items(ListOfResults.Items.Count - 1).SubItems.Add(ArtistString)
            End If
        Next

        TabPanel1.TabPages(2).Controls.Add(ListOfResults)
        TabPanel1.SelectTab(2)

        ' As in SearchByText, the list is sorted on column 1 after filling and wired to open an
        ' entry when the selection changes.
        ListOfResults.ListViewItemSorter = New ListViewItemComparerAsc(1)
        AddHandler ListOfResults.SelectedIndexChanged, AddressOf Me.ListOfResults_Click
        StatusStrip.Items(0).Text = TranslateLine("TextResults") & ": " & ListOfResults.Items.Count
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SearchToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem2.Click
        Searching.ShowDialog()
    End Sub

    Private Sub ToolStripSearchText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSearchText.GotFocus
        ' Selecting all text on focus means typing replaces the previous query.
        ToolStripSearchText.SelectAll()
    End Sub

    Private Sub ToolStripSearchText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripSearchText.KeyPress
        ' Only Enter starts a search; other keys just edit the box.
        If e.KeyChar = ChrW(Keys.Return) Then
            SearchByText(ToolStripSearchText.Text)
        End If
    End Sub

    Private Sub ToolStripViewCountry_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TabPanel1.SelectTab(0)
    End Sub

    Private Sub ToolStripViewContest_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TabPanel1.SelectTab(1)
    End Sub

    Private Sub ArtistsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArtistsToolStripMenuItem1.Click, ToolStripEditArtist.Click
        ' The untranslated list name goes into ListTypeHide and the translated caption into
        ' ListType2 before the modal dialog opens; the tab is refreshed however the dialog closes.
        Me.Cursor = Cursors.WaitCursor
        EditLists.ListType2.Text = TranslateLine("TextArtist")
        EditLists.ListTypeHide.Text = "Artists"
        EditLists.ShowDialog()
        RefreshSelectedTab()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the artist handler, for the Composers list.
    ''' </summary>
    Private Sub ComposersToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        EditLists.ListType2.Text = TranslateLine("TextComposer")
        EditLists.ListTypeHide.Text = "Composers"
        EditLists.ShowDialog()
        RefreshSelectedTab()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CountriesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountriesToolStripMenuItem.Click, ToolStripEditCountry.Click
        Me.Cursor = Cursors.WaitCursor
        EditLists.ListType2.Text = TranslateLine("TextCountries")
        EditLists.ListTypeHide.Text = "Countries"
        EditLists.ShowDialog()
        RefreshSelectedTab()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the artist handler, for the Lyricists list.
    ''' </summary>
    Private Sub LyricistsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        EditLists.ListType2.Text = TranslateLine("TextLyricist")
        EditLists.ListTypeHide.Text = "Lyricists"
        EditLists.ShowDialog()
        RefreshSelectedTab()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ContestInfoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContestInfoToolStripMenuItem1.Click, ToolStripEditContest.Click
        ' The editor opens on the first contest of the database, which need not hold 1956.
        If ContestsDataSet.Contests.Count = 0 Then Exit Sub
        EditOnlyNames.DisplayContests(ContestsDataSet.Contests(0).Year)
        If EditOnlyNames.ShowDialog() = DialogResult.OK Then
            RefreshSelectedTab()
        End If
    End Sub

    Private Sub ToolStripFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripFilter.Click
        Searching.ShowDialog()
    End Sub

    Private Sub MultimediaEditEntry_Click()
        ' Val gives 0 for a non-numeric Tag, and CInt passes that year on to DisplayContests; the
        ' tab refreshes only on OK.
        EditOnlyNames.DisplayContests(CInt(Val(MultimediaButtonsEdit.Tag)))
        If EditOnlyNames.ShowDialog() = DialogResult.OK Then
            RefreshSelectedTab()
        End If
    End Sub

    ''' <summary>
    ''' The entry page is rebuilt from the Tag's ID whether the editor closed with OK or not.
    ''' </summary>
    Private Sub EditEntry_Click()
        Me.Cursor = Cursors.WaitCursor
        EditEntry.DisplayEntry(CInt(EntryButtonsEdit.Tag))
        EditEntry.ShowDialog()
        Me.Cursor = Cursors.Default
        CreateEntryPage(CInt(EntryButtonsEdit.Tag), False)
    End Sub

    ''' <summary>
    ''' Rebuilds the entry page from the ID in EntryButtonsEdit.Tag without opening the editor.
    ''' </summary>
    Private Sub RefreshEntry_Click()
        Me.Cursor = Cursors.WaitCursor
        CreateEntryPage(CInt(EntryButtonsEdit.Tag), False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
