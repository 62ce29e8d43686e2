' Builds a points view for one country in one contest year, using the year from the tag of
' EntryButtonsPointsR and the country from the tag of EntryButtonsPointsG. Countries are gathered
' from the entries table to lay out a scoresheet grid, and the grid is filled by position from a
' comma-separated scoresheet file. Each row with nonzero points in the chosen country's column is
' then listed with its flag. If a second "j" scoresheet exists for the year, the grid is refilled
' from it and a second list is built the same way. The other handlers act on the selected items of
' whichever entry list has focus, or open dialogs and web pages.
Imports System
Imports System.Data
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports LanveLin.ES
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Strings

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three entry lists are searched in turn by the entry menu handlers to find the one with
    ''' focus.
    ''' </summary>
    Public ListOfEntriesSemifinal As ListView
    Public ListOfEntriesSemifinal2 As ListView
    Public ListOfEntriesFinal As ListView

    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' The grid must be fully laid out before the scoresheet file is read, because file fields are
    ''' written into existing cells by row and column index and never create rows or columns.
    ''' </summary>
    Sub EntryPointsG_Click()
        Dim YearEntries As New DataView(ContestsDataSet.MainEntries)
        Dim CountryColumn As Integer = 0
        ' Set when the current final entry's country is already in AllCountriesList. It is reset
        ' after each row.
        Dim same As Boolean = False

        ' Everything from a previous call is cleared so that repeated clicks start from empty
        ' grids, lists and image lists.
        Scoresheet.ScoresheetDataGrid.Rows.Clear()
        Scoresheet.ScoresheetDataGrid.Columns.Clear()
        Scoresheet.AllCountriesList.Items.Clear()
        Scoresheet.AllCountriesList.Sorted = False
        PointsTable.PointsList.Items.Clear()
        PointsTable.FlagsImages.Images.Clear()
        ' Sorting and the sorter of the last call stay off while filling, so Items(ItemIndex)
        ' still refers to the item just added.
        PointsTable.PointsList.Sorting = SortOrder.None
        PointsTable.PointsList.ListViewItemSorter = Nothing
        PointsTable.StatusStrip1.Visible = True
        PointsTable.PointsJList.Items.Clear()
        PointsTable.FlagsJImages.Images.Clear()
        PointsTable.PointsJList.Sorting = SortOrder.None
        PointsTable.PointsJList.ListViewItemSorter = Nothing
        PointsTable.StatusStrip1.Visible = False

        ' Year is compared as text against the tag of the points-received button. Semifinal
        ' countries are collected first.
        YearEntries.RowFilter = "Year = '" & EntryButtonsPointsR.Tag & "' and PositionSemiFinal > '0'"
        If YearEntries.Count > 0 Then
            For x = 0 To YearEntries.Count - 1
                ' Field index 3 of an entry row is taken as the country text throughout this
                ' method, for list items, column names, row labels and flag file names.
                Scoresheet.AllCountriesList.Items.Add(YearEntries.Item(x)(3).ToString)
            Next
        End If
        ' Final entries whose country is not yet listed are appended once. For example, semifinal
        ' countries A, B and final rows B, C give A, B, C. This filter also stays active for the
        ' row loop below.
        YearEntries.RowFilter = "Year = '" & EntryButtonsPointsR.Tag & "' and Position > '0'"
        For x = 0 To YearEntries.Count - 1
            ' When the list is still empty, the scan can find no match, so the row is added
            ' directly.
            If Scoresheet.AllCountriesList.Items.Count > 0 Then
                For y = 0 To Scoresheet.AllCountriesList.Items.Count - 1
                    If Scoresheet.AllCountriesList.Items(y).ToString = YearEntries.Item(x)(3).ToString Then
                        same = True
                        Exit For
                    End If
                Next
                If same = False Then
                    Scoresheet.AllCountriesList.Items.Add(YearEntries.Item(x)(3).ToString)
                End If
            Else
                Scoresheet.AllCountriesList.Items.Add(YearEntries.Item(x)(3).ToString)
            End If
            same = False
        Next
        If EntryButtonsPointsR.Tag = "2006" Then
            Scoresheet.AllCountriesList.Items.Add("Serbia-Montenegro")
        End If
        ' Turning Sorted on after filling reorders the existing items alphabetically. The column
        ' order below, and therefore the field order expected in the file, is alphabetical.
        Scoresheet.AllCountriesList.Sorted = True
        ' The layout is one name column, one column per country and a last "Total" column. For
        ' example, 20 countries give 22 columns, with Total at index 21.
        Scoresheet.ScoresheetDataGrid.ColumnCount = Scoresheet.AllCountriesList.Items.Count + 2
        Scoresheet.ScoresheetDataGrid.ColumnHeadersVisible = True
        Scoresheet.ScoresheetDataGrid.Columns(0).Name = TranslateLine("TextCountries")
        Scoresheet.ScoresheetDataGrid.Columns(0).Frozen = True
        ' Only final entries become rows, in the order the view returns them. File line r is
        ' written into row r.
        For x = 0 To YearEntries.Count - 1
            Scoresheet.ScoresheetDataGrid.Rows.Add(YearEntries.Item(x)(3).ToString)
        Next
        For x = 0 To Scoresheet.AllCountriesList.Items.Count - 1
            Scoresheet.ScoresheetDataGrid.Columns(x + 1).Name = Scoresheet.AllCountriesList.Items(x).ToString

            ' The match ignores case. If no column matches, CountryColumn stays 0.
            If UCase(Scoresheet.ScoresheetDataGrid.Columns(x + 1).Name) = UCase(EntryButtonsPointsG.Tag) Then

                CountryColumn = x + 1
            End If
        Next
        Scoresheet.ScoresheetDataGrid.Columns(Scoresheet.ScoresheetDataGrid.ColumnCount - 1).Name = "Total"

        ' The scoresheet path is the year plus ".txt" under Contests\Scoresheets.
        Dim TFP As New FileIO.TextFieldParser(CStr(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & ".txt"))
        Try
            TFP.TextFieldType = FileIO.FieldType.Delimited
            TFP.SetDelimiters(",")
            Dim CurrentRow As String()
            Dim CurrentField As String
            Dim FieldIndex As Integer = 0
            Dim RowIndex As Integer = 0
            While Not TFP.EndOfData
                Try
                    CurrentRow = TFP.ReadFields()

                    For Each CurrentField In CurrentRow
                        ' Empty fields leave the cell as it is, so missing points stay Nothing.
                        ' The file's first field lands in column 0 and replaces the row's country
                        ' label when it is not empty. A line with more fields than grid columns,
                        ' or more lines than rows, would index past the grid.
                        If CurrentField <> "" Then Scoresheet.ScoresheetDataGrid(FieldIndex, RowIndex).Value = CurrentField
                        FieldIndex = FieldIndex + 1
                    Next
                    FieldIndex = 0
                    RowIndex = RowIndex + 1
                Catch ex As FileIO.MalformedLineException
                    MsgBox(TranslateLine("TextErrorCreatingScoresheet"))
                    Exit Sub
                End Try
            End While
        Finally
            If Not TFP Is Nothing Then
                TFP.Dispose()
            End If
        End Try

        ' Dir returns an empty string when no matching file exists, so the picture box keeps its
        ' earlier image if the chosen country has no flag.
        If Dir(RealDirectoryPath() & "Flags\S\" & EntryButtonsPointsG.Tag & ".gif", FileAttribute.Normal) <> "" Then
            Dim fs As New FileStream(RealDirectoryPath() & "Flags\S\" & EntryButtonsPointsG.Tag & ".gif", FileMode.Open, FileAccess.Read) 'Load the current image into a filestream
            ' Copying into a new Bitmap gives an image that does not depend on the stream, which
            ' GDI+ otherwise needs kept open. That is what makes the Dispose on the next line
            ' possible.
            Dim I As Image = New Bitmap(Image.FromStream(fs))      'Create a new image from the filestream
            fs.Dispose()                                    'Clear the filestream from memory
            PointsTable.PictureBox1.Image = I
        End If


        Dim ItemIndex As Integer = 0
        For x = 0 To Scoresheet.ScoresheetDataGrid.RowCount - 1
            ' CInt of an empty cell (Nothing) is 0, so countries without points from the chosen
            ' column are skipped.
            If Not CInt(Scoresheet.ScoresheetDataGrid(CountryColumn, x).Value) = 0 Then

                If Dir(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid(0, x).Value & ".gif", FileAttribute.Normal) <> "" Then
                    Dim fs As New FileStream(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid(0, x).Value & ".gif", FileMode.Open, FileAccess.Read) 'Load the current image into a filestream
                    Dim I As Image = New Bitmap(Image.FromStream(fs))      'Create a new image from the filestream
                    fs.Dispose()                                    'Clear the filestream from memory
                    PointsTable.FlagsImages.Images.Add(I)
                Else
                    ' When no flag exists, this fallback image is added so every listed item still
                    ' has an image at its own index.
                    Dim fs As New FileStream(RealDirectoryPath() & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                    Dim I As Image = New Bitmap(Image.FromStream(fs))
                    fs.Dispose()
                    PointsTable.FlagsImages.Images.Add(I)
                End If
                ' ItemIndex is both the item index and the image index. Exactly one image is added
                ' per listed item, so the two stay aligned.
                PointsTable.PointsList.Items.Add(Scoresheet.ScoresheetDataGrid(0, x).Value, ItemIndex)
                ' RSet pads the points on the left to width 3, for example 8 becomes "  8" and 12
                ' becomes " 12", so that text ordering of subitem 1 matches numeric order.
                PointsTable.PointsList.Items(ItemIndex).SubItems.Add(RSet(CInt(Scoresheet.ScoresheetDataGrid(CountryColumn, x).Value), 3))

                ItemIndex = ItemIndex + 1
            End If
        Next

        ' The second file is optional. Its name is the year followed by "j.txt".
        If My.Computer.FileSystem.FileExists(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & "j.txt") Then
            Dim TFPj As New FileIO.TextFieldParser(CStr(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & "j.txt"))
            Try
                TFPj.TextFieldType = FileIO.FieldType.Delimited
                TFPj.SetDelimiters(",")
                Dim CurrentRowJ As String()
                Dim CurrentFieldJ As String
                Dim FieldIndexJ As Integer = 0
                Dim RowIndexJ As Integer = 0
                While Not TFPj.EndOfData
                    Try
                        CurrentRowJ = TFPj.ReadFields()

                        For Each CurrentFieldJ In CurrentRowJ
                            ' Unlike the first pass, an empty field sets the cell to Nothing,
                            ' clearing values left by the first file. Cells beyond the second
                            ' file's lines or fields keep the first file's values.
                            Scoresheet.ScoresheetDataGrid(FieldIndexJ, RowIndexJ).Value = If(CurrentFieldJ = "", Nothing, CurrentFieldJ)
                            FieldIndexJ = FieldIndexJ + 1
                        Next
                        FieldIndexJ = 0
                        RowIndexJ = RowIndexJ + 1
                    Catch ex As FileIO.MalformedLineException
                        MsgBox(TranslateLine("TextErrorCreatingScoresheet"))
                        Exit Sub
                    End Try
                End While
            Finally
                If Not TFPj Is Nothing Then
                    TFPj.Dispose()
                End If
            End Try
            ' The second list has its own image list, so the index restarts at 0 and the same
            ' one-image-per-item alignment applies.
            ItemIndex = 0
            For x = 0 To Scoresheet.ScoresheetDataGrid.RowCount - 1
                If Not CInt(Scoresheet.ScoresheetDataGrid(CountryColumn, x).Value) = 0 Then

                    If Dir(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid(0, x).Value & ".gif", FileAttribute.Normal) <> "" Then
                        Dim fs As New FileStream(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid(0, x).Value & ".gif", FileMode.Open, FileAccess.Read) 'Load the current image into a filestream
                        Dim I As Image = New Bitmap(Image.FromStream(fs))      'Create a new image from the filestream
                        fs.Dispose()                                    'Clear the filestream from memory
                        PointsTable.FlagsJImages.Images.Add(I)
                    Else
                        Dim fs As New FileStream(RealDirectoryPath() & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                        Dim I As Image = New Bitmap(Image.FromStream(fs))
                        fs.Dispose()
                        PointsTable.FlagsJImages.Images.Add(I)
                    End If
                    PointsTable.PointsJList.Items.Add(Scoresheet.ScoresheetDataGrid(0, x).Value, ItemIndex)
                    PointsTable.PointsJList.Items(ItemIndex).SubItems.Add(RSet(CInt(Scoresheet.ScoresheetDataGrid(CountryColumn, x).Value), 3))

                    ItemIndex = ItemIndex + 1
                End If
            Next
            ' With two files, the first list is titled as televoting and the second as jury
            ' points. Otherwise the second group is disabled.
            PointsTable.GroupBox2.Enabled = True
            PointsTable.GroupBox1.Text = TranslateLine("TextTelevotingPoints")
            PointsTable.GroupBox2.Text = TranslateLine("TextJuryPoints")
        Else
            PointsTable.GroupBox2.Enabled = False
            PointsTable.GroupBox1.Text = TranslateLine("TextPoints")
            PointsTable.GroupBox2.Text = TranslateLine("Unavailable")
        End If
        PointsTable.Text = TranslateLine("TextPointsGiven")
        ' The sorters are attached only after both lists are filled. Setting ListViewItemSorter
        ' makes the ListView sort with it, here on subitem 1, the padded points.
        PointsTable.PointsList.ListViewItemSorter = New ListViewItemComparerDesc(1)
        PointsTable.PointsJList.ListViewItemSorter = New ListViewItemComparerDesc(1)
        PointsTable.Label1.Text = EntryButtonsPointsG.Tag & ", " & EntryButtonsPointsR.Tag
        ' The dialog is modal, so the method returns only after the points table is closed.
        PointsTable.ShowDialog()
    End Sub


#Region "Other Forms, Websites, Menu Items"


    ''' <summary>
    ''' Any failure to start the default browser is caught and reported in a message box instead of
    ''' being raised.
    ''' </summary>
    Private Sub SiteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteToolStripButton.Click
        Try
            Process.Start("http://www.contestsite.example/Contact-Us.php")
        Catch ex As Exception
            MessageBox.Show("Unable to open LanveLin Website.")
        End Try
    End Sub


    ''' <summary>
    ''' Each selected entry is opened through CreateEntryPage. The entry ID is read from subitem 7
    ''' when the list has more than 10 columns, otherwise from subitem 6, and its text is converted
    ''' implicitly to Integer.
    ''' </summary>
    Private Sub EntryMenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuOpen.Click
        Dim FocusedList As ListView
        If ListOfEntriesSemifinal.Focused = True Then
            FocusedList = ListOfEntriesSemifinal
        ElseIf ListOfEntriesFinal.Focused = True Then
            FocusedList = ListOfEntriesFinal
        ElseIf ListOfEntriesSemifinal2.Focused = True Then
            FocusedList = ListOfEntriesSemifinal2
        End If

        For Each SelectedIndexIterator As Integer In FocusedList.SelectedIndices

            Dim EntryID As Integer
            If FocusedList.Columns.Count > 10 Then
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(7).Text
            Else
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(6).Text
            End If
            ' Passing True is the only difference from EntryMenuOpenSame, which passes False for
            ' the same entries.
            Call CreateEntryPage(EntryID, True)
        Next
    End Sub

    ''' <summary>
    ''' Selected entries are edited one after another in modal dialogs, with the same focused-list
    ''' and ID-column rules as EntryMenuOpen_Click.
    ''' </summary>
    Private Sub EntryMenuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuEdit.Click
        Dim FocusedList As ListView
        If ListOfEntriesSemifinal.Focused = True Then
            FocusedList = ListOfEntriesSemifinal
        ElseIf ListOfEntriesFinal.Focused = True Then
            FocusedList = ListOfEntriesFinal
        ElseIf ListOfEntriesSemifinal2.Focused = True Then
            FocusedList = ListOfEntriesSemifinal2
        End If

        For Each SelectedIndexIterator As Integer In FocusedList.SelectedIndices

            Dim EntryID As Integer
            If FocusedList.Columns.Count > 10 Then
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(7).Text
            Else
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(6).Text
            End If

            ' The wait cursor covers loading the entry and stays until the modal dialog closes.
            Cursor = Cursors.WaitCursor
            EditEntry.DisplayEntry(EntryID)
            EditEntry.ShowDialog()
            Cursor = Cursors.Default

            ' The tab is refreshed after each dialog that ends with OK, so a later entry in the
            ' same selection is shown after an earlier one was saved.
            If EditEntry.DialogResult = Windows.Forms.DialogResult.OK Then
                RefreshSelectedTab()
            End If
        Next
    End Sub

    Private Sub EntryMenuOpenSame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuOpenSame.Click
        Dim FocusedList As ListView
        If ListOfEntriesSemifinal.Focused = True Then
            FocusedList = ListOfEntriesSemifinal
        ElseIf ListOfEntriesFinal.Focused = True Then
            FocusedList = ListOfEntriesFinal
        ElseIf ListOfEntriesSemifinal2.Focused = True Then
            FocusedList = ListOfEntriesSemifinal2
        End If

        For Each SelectedIndexIterator As Integer In FocusedList.SelectedIndices

            Dim EntryID As Integer
            If FocusedList.Columns.Count > 10 Then
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(7).Text
            Else
                EntryID = FocusedList.Items(SelectedIndexIterator).SubItems(6).Text
            End If

            Call CreateEntryPage(EntryID, False)
        Next
    End Sub

    ''' <summary>
    ''' Printing reuses the main print menu item's handler by simulating a click on it.
    ''' </summary>
    Private Sub EntryMenuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuPrint.Click
        PrintToolStripMenuItem.PerformClick()
    End Sub


    Private Sub WebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebsiteToolStripMenuItem.Click
        Try
            Process.Start("http://www.contestsite.example")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub ForumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("http://contestsite.example/FAQ.php")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both the About menu item and the About toolbar button, showing the dialog
    ''' modally under a wait cursor.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click, ToolStripAbout.Click
        Cursor = Cursors.WaitCursor
        About.ShowDialog()
        Cursor = Cursors.Default
    End Sub
#End Region

End Class
