Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Menus"

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on every change of the item's checked state, set in code or by a click,
    ''' so the tool strip's visibility always follows the menu item.
    ''' </summary>
    Private Sub ToolBarToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolBarToolStripMenuItem.CheckedChanged
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles StatusBarToolStripMenuItem.CheckedChanged
        ' The status strip's visibility likewise follows the menu item's checked state on every
        ' change.
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackupToolStripMenuItem.Click
        BackupData.ShowDialog()
    End Sub

    Private Sub CheckUpdateMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckUpdateMenuItem.Click
        ' The wait cursor is set before the call and put back only after the call returns.
        Cursor = Cursors.WaitCursor
        ES.CheckForNewVersion(True)
        Cursor = Cursors.Default
    End Sub

    Private Sub QuickSearchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuickSearchToolStripMenuItem.Click
        ToolStripSearchText.Focus()
    End Sub

#End Region

#Region "Entry menu"

    ''' <summary>
    ''' The entry selected in the entry list that has the focus, as the entry menu's other items
    ''' find it; Nothing when none is.
    ''' </summary>
    Private Function SelectedEntry() As ContestsDataSet.MainEntriesRow
        ' The lists are tried in this order, and only the one that has the focus counts; a list
        ' that is Nothing is skipped.
        For Each List As ListView In {ListOfEntriesSemifinal, ListOfEntriesFinal, ListOfEntriesSemifinal2}
            If List IsNot Nothing AndAlso List.Focused AndAlso List.SelectedItems.Count > 0 Then
                ' Only the first selected item is read. Its ID sits in subitem 7 when the list has
                ' more than 10 columns, else in subitem 6; a list of 11 columns reads subitem 7.
                ' FindByID returns Nothing when no row has that ID.
                Return ContestsDataSet.MainEntries.FindByID(CInt(List.SelectedItems(0).SubItems(If(List.Columns.Count > 10, 7, 6)).Text))
            End If
        Next
        ' This is reached when no list has the focus or the focused one has nothing selected.
        Return Nothing
    End Function

    ''' <summary>
    ''' The music and video items of the selected entry, their Tags "country@year" as the items'
    ''' handlers read them.
    ''' </summary>
    Private Sub EntryContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles EntryContextMenu.Opening
        Dim Entry As ContestsDataSet.MainEntriesRow = SelectedEntry()
        ' Both submenus are cleared first, so items of an earlier entry never stay when no entry
        ' is selected now.
        EntryMenuMusic.DropDownItems.Clear()
        EntryMenuVideo.DropDownItems.Clear()
        If Entry IsNot Nothing Then
            FillMusicItems(EntryMenuMusic.DropDownItems, Entry.Country, CStr(Entry.Year))
            FillVideoItems(EntryMenuVideo.DropDownItems, Entry.Country, CStr(Entry.Year))
            ' An entry of Sweden in 2012 gives the Tag "Sweden@2012".
            EntryMenuMusic.Tag = Entry.Country & "@" & Entry.Year
            EntryMenuVideo.Tag = EntryMenuMusic.Tag
        End If
        ' EntryPictures returns an empty list for Nothing, so Pictures is disabled when no entry
        ' is selected.
        EntryMenuPics.Enabled = EntryPictures(Entry).Count > 0
        ' A submenu is enabled only when filling it produced at least one item.
        EntryMenuMusic.Enabled = EntryMenuMusic.DropDownItems.Count > 0
        EntryMenuVideo.Enabled = EntryMenuVideo.DropDownItems.Count > 0
    End Sub

    Private Sub EntryMenuOpenCountry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EntryMenuOpenCountry.Click
        Dim Entry As ContestsDataSet.MainEntriesRow = SelectedEntry()
        If Entry IsNot Nothing Then CreateCountryPage(Entry.Country, True)
    End Sub

    ''' <summary>
    ''' The entry's pictures, as the contest menu's Pictures item shows a contest's.
    ''' </summary>
    Private Sub EntryMenuPics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EntryMenuPics.Click
        Dim Entry As ContestsDataSet.MainEntriesRow = SelectedEntry()
        ' The title is the translated "TextPicturesOf" text followed by the country and the year.
        If Entry IsNot Nothing Then ShowPictures(EntryPictures(Entry), TranslateLine("TextPicturesOf") & " " & Entry.Country & " " & Entry.Year)
    End Sub

    Private Function EntryPictures(ByVal Entry As ContestsDataSet.MainEntriesRow) As List(Of String)
        ' An empty list instead of Nothing lets callers count the result without checking it
        ' first.
        If Entry Is Nothing Then Return New List(Of String)
        Return PictureFiles(Entry.Country, CStr(Entry.Year))
    End Function

    ''' <summary>
    ''' The files or links of the pictures of a country ("Contest" for the contest's own) in a year.
    ''' </summary>
    Private Function PictureFiles(ByVal Country As String, ByVal Year As String) As List(Of String)
        ' Each row of type "Picture" gives one entry: its Link value passed to ES.FilenameUnited
        ' with "Picture".
        Return (From Row As DataRowView In MultimediaOf(Country, Year, "Picture") Select ES.FilenameUnited(CStr(Row("Link")), "Picture")).ToList
    End Function

#End Region

End Class
