' Manages the main window's two tab panels. Selecting countries in the side list opens country
' pages in TabPanel2, and the menu items and a double-click add or remove pages there, putting a
' fresh "#1" page back whenever the last one goes. Activating rows in a page's entry list opens
' either an entry page or the modal EditEntry dialog; after an OK edit the view is rebuilt,
' through page creation or RefreshSelectedTab. RefreshSelectedTab also runs on every TabPanel2
' selection change, and TabPanel1's selection sets the status strip count and, for its third page,
' the ListOfResults field.
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "List of Countries"

    Private Sub CountriesListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountriesListView.SelectedIndexChanged

        Dim Item As Integer
        ' With several countries selected, CreateCountryPage runs once for each, in index order.
        For Each Item In CountriesListView.SelectedIndices
            CreateCountryPage(CountriesListView.Items(Item).Text, False)
        Next

    End Sub
#End Region

#Region "TabPanel2"

    Private Sub AddTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddTabToolStripMenuItem.Click
        Dim NewTab As New TabPage
        TabPanel2.TabPages.Add(NewTab)
        ' The number is the page count after the add, so with two pages open the new one reads
        ' "#3". After removals it can match an existing page, e.g. pages #1, #2, #3, remove #2,
        ' add gives a second "#3".
        NewTab.Text = TranslateLine("TextNewTab") & " #" & CStr(TabPanel2.TabPages.Count)
        NewTab.Name = "TabPage" & CStr(TabPanel2.TabPages.Count)
        TabPanel2.SelectedTab = NewTab
    End Sub

    Private Sub CloseAllTabsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllTabsToolStripMenuItem.Click
        ' Built up front because both branches end by adding this page.
        Dim NewTab As New TabPage
        ' With several pages, all are removed from index 0 until none remain. With one, only the
        ' selected page goes. Either way the panel is emptied before the single "#1" page is
        ' added.
        If TabPanel2.TabPages.Count > 1 Then
            Do Until TabPanel2.TabPages.Count = 0
                TabPanel2.TabPages.Remove(TabPanel2.TabPages(0))
            Loop
        Else
            TabPanel2.TabPages.Remove(TabPanel2.SelectedTab)
        End If
        NewTab.Text = TranslateLine("TextNewTab") & " #1"
        TabPanel2.TabPages.Add(NewTab)
        TabPanel2.SelectedTab = NewTab
    End Sub

    Private Sub RemoveTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTabToolStripMenuItem.Click
        Dim NewTab As New TabPage
        ' Both branches remove the selected page. Only when it was the last page is a "#1" page
        ' added back, so this handler leaves at least one page.
        If TabPanel2.TabPages.Count > 1 Then
            TabPanel2.TabPages.Remove(TabPanel2.SelectedTab)
        Else
            TabPanel2.TabPages.Remove(TabPanel2.SelectedTab)
            NewTab.Text = TranslateLine("TextNewTab") & " #1"
            TabPanel2.TabPages.Add(NewTab)
            TabPanel2.SelectedTab = NewTab
        End If
    End Sub

#End Region

#Region "List of Entries"

    Private Sub ListOfEntries_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim EntryID As Integer
        Dim Item As Integer
        For Each Item In ListOfEntriesFinal.SelectedIndices

            ' The ID column is found by its header text for each row. If no column is titled "ID",
            ' EntryID keeps the previous row's value, or 0 for the first row.
            For i As Integer = 0 To ListOfEntriesFinal.Columns.Count - 1
                If ListOfEntriesFinal.Columns(i).Text = "ID" Then
                    EntryID = CInt(ListOfEntriesFinal.Items(Item).SubItems(i).Text)
                    Exit For
                End If
            Next

            ' DoubleClickAction 0 opens the entry in its own page and 1 edits it in the dialog.
            ' Any other value does nothing.
            Select Case ES.DoubleClickAction
                Case 0
                    CreateEntryPage(EntryID, True)
                Case 1
                    ' ShowDialog is modal, so the wait cursor stays until the dialog closes.
                    Cursor = Cursors.WaitCursor
                    My.Forms.EditEntry.DisplayEntry(EntryID)
                    My.Forms.EditEntry.ShowDialog()
                    Cursor = Cursors.Default
                    If My.Forms.EditEntry.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' More than ten columns is taken to mean the list shows a country's
                        ' entries, and fewer a contest's. The page is rebuilt for the country or
                        ' year in its tab's name, whatever the side lists have selected.
                        If ListOfEntriesFinal.Columns.Count > 10 Then
                            ' Country
                            CreateCountryPage(Mid(TabPanel2.SelectedTab.Name, 2), False)
                        Else
                            ' Contest
                            CreateContestPage(Mid(TabPanel2.SelectedTab.Name, 2))
                        End If
                    End If
            End Select

        Next

    End Sub
    Private Sub ListOfEntries_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A middle click always uses the edit dialog, whatever DoubleClickAction says. After OK it
        ' refreshes the current tab rather than rebuilding the page from its name.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' Middle click
            Dim EntryID As Integer
            Dim Item As Integer
            For Each Item In ListOfEntriesFinal.SelectedIndices
                For i As Integer = 0 To ListOfEntriesFinal.Columns.Count - 1
                    If ListOfEntriesFinal.Columns(i).Text = "ID" Then
                        EntryID = CInt(ListOfEntriesFinal.Items(Item).SubItems(i).Text)
                        Exit For
                    End If
                Next
                Cursor = Cursors.WaitCursor
                My.Forms.EditEntry.DisplayEntry(EntryID)
                My.Forms.EditEntry.ShowDialog()
                Cursor = Cursors.Default
                If My.Forms.EditEntry.DialogResult = Windows.Forms.DialogResult.OK Then
                    RefreshSelectedTab()
                End If
            Next
        End If
    End Sub


    Private Sub TabPanel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPanel1.SelectedIndexChanged
        ' Page 0 counts countries, 1 contests and 2 results. Other indexes leave the status text
        ' as it was.
        Select Case TabPanel1.SelectedIndex
            Case 0
                StatusStrip.Items(0).Text = TranslateLine("TextTotalCountries") & ": " & CStr(CountriesListView.Items.Count)
                CountriesListView.Focus()
            Case 1
                StatusStrip.Items(0).Text = TranslateLine("TextTotalContests") & ": " & CStr(ContestsListView.Items.Count)
                ContestsListView.Focus()
            Case 2
                ' The field is repointed at the results page's first control. CType throws
                ' InvalidCastException if that control is not a ListView.
                ListOfResults = CType(TabPanel1.SelectedTab.Controls(0), ListView)
                StatusStrip.Items(0).Text = TranslateLine("TextResults") & ": " & CStr(ListOfResults.Items.Count)
        End Select
    End Sub

#End Region

#Region "EntryTabPages"

    Private Sub TabPanel2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPanel2.DoubleClick
        Dim NewTab As New TabPage
        ' Same removal rule as the Remove Tab menu item: closing the only page replaces it with a
        ' fresh "#1" page.
        If TabPanel2.TabPages.Count > 1 Then
            TabPanel2.TabPages.Remove(TabPanel2.SelectedTab)
        Else
            TabPanel2.TabPages.Remove(TabPanel2.SelectedTab)
            NewTab.Text = TranslateLine("TextNewTab") & " #1"
            TabPanel2.TabPages.Add(NewTab)
            TabPanel2.SelectedTab = NewTab
        End If
    End Sub

    Private Sub TabPanel2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabPanel2.SelectedIndexChanged
        ' Runs for selection changes made by the add and remove handlers above as well as by the
        ' user.
        RefreshSelectedTab()
    End Sub

#End Region

End Class
