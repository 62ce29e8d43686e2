' Exports every entry of the older LanveLin3 data set to allentries.xml and later reads that file
' back to add links to the Multimedia table and copy notes to the matching MainEntries rows. It
' also holds the wait dialog helper, the translation lookup, database recovery, semifinal merging,
' column-click sorting for the entry lists and the contest edit, add and delete menu handlers. The
' XML file is the only link between the export and the import: CreateXMLFileWithAllEntries must
' write it first, and AddMultimediaFrom3 deletes it once both tables have been saved. Each save
' calls Update and then Fill, so the in-memory tables are reloaded from the database afterwards.
Imports System.Xml
Imports System.Text
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both column-click handlers and flipped on every click. A click on one list
    ''' therefore reverses the direction left by the last click on any list. It starts False, so the
    ''' first click sorts ascending.
    ''' </summary>
    Private SortAsc As Boolean
    ''' <summary>
    ''' The LanveLin3 data set and adapter are read only by CreateXMLFileWithAllEntries. They are
    ''' separate from the ContestsDataSet adapters declared below.
    ''' </summary>
    Private LanveLin3DataSet As New LanveLin3DataSet
    Private LanveLin3TableAdapter As New LanveLin3DataSetTableAdapters.MainEntriesTableAdapter

    Friend WithEvents TabPanel1 As System.Windows.Forms.TabControl
    Friend WithEvents ContestsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ContestsTableAdapter As LanveLin.ContestsDataSetTableAdapters.ContestsTableAdapter
    Friend WithEvents MainEntriesTableAdapter As LanveLin.ContestsDataSetTableAdapters.MainEntriesTableAdapter
    Friend WithEvents MainEntriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TranslationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultimediaTableAdapter As LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter
    Friend WithEvents MultimediaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' Loads the LanveLin3 MainEntries table and writes one Entry element per row under an
    ''' AllEntries root. The attribute names written here must match the ones AddMultimediaFrom3
    ''' reads back.
    ''' </summary>
    Private Sub CreateXMLFileWithAllEntries()
        LanveLin3TableAdapter.Fill(LanveLin3DataSet.MainEntries)
        ' UnicodeEncoding makes the writer produce UTF-16. The path is built by plain
        ' concatenation, as are the Backups paths below.
        Dim XMLDocument As New XmlTextWriter(RealDirectoryPath() & "allentries.xml", New UnicodeEncoding)
        Dim i As Integer
        XMLDocument.Formatting = Formatting.Indented
        XMLDocument.Indentation = 3
        XMLDocument.WriteStartDocument()
        XMLDocument.WriteStartElement("AllEntries")
        For i = 0 To LanveLin3DataSet.MainEntries.Count - 1
            With LanveLin3DataSet.MainEntries(i)
                XMLDocument.WriteStartElement("Entry")
                ' Country and year are joined with no separator. The reader takes the last four
                ' characters as the year, so "Sweden" and "1974" become "Sweden1974", which splits
                ' back into "Sweden" and "1974". The round trip holds only for four-character
                ' years.
                XMLDocument.WriteAttributeString("CountryYear", .Country & .Year)
                ' A null column is written as an empty attribute rather than left out. Every Entry
                ' therefore carries all eight attributes, and the reader can test each one against
                ' "".
                If Not .IsPicture_1Null Then
                    XMLDocument.WriteAttributeString("Pic1", .Picture_1)
                Else
                    XMLDocument.WriteAttributeString("Pic1", "")
                End If
                If Not .IsPicture_2Null Then
                    XMLDocument.WriteAttributeString("Pic2", .Picture_2)
                Else
                    XMLDocument.WriteAttributeString("Pic2", "")
                End If
                If Not .IsPicture_3Null Then
                    XMLDocument.WriteAttributeString("Pic3", .Picture_3)
                Else
                    XMLDocument.WriteAttributeString("Pic3", "")
                End If
                If Not .IsPicture_4Null Then
                    XMLDocument.WriteAttributeString("Pic4", .Picture_4)
                Else
                    XMLDocument.WriteAttributeString("Pic4", "")
                End If
                If Not .IsPicture_5Null Then
                    XMLDocument.WriteAttributeString("Pic5", .Picture_5)
                Else
                    XMLDocument.WriteAttributeString("Pic5", "")
                End If
                If Not .IsSoundNull Then
                    XMLDocument.WriteAttributeString("Sound", .Sound)
                Else
                    XMLDocument.WriteAttributeString("Sound", "")
                End If
                If Not .IsVideoNull Then
                    XMLDocument.WriteAttributeString("Video", .Video)
                Else
                    XMLDocument.WriteAttributeString("Video", "")
                End If
                If Not .IsNotesNull Then
                    XMLDocument.WriteAttributeString("Notes", .Notes)
                Else
                    XMLDocument.WriteAttributeString("Notes", "")
                End If
                XMLDocument.WriteEndElement()
            End With
        Next
        XMLDocument.WriteEndElement()
        ' Close flushes the writer and releases the file. Without it the document may be
        ' incomplete or still locked when AddMultimediaFrom3 opens it.
        XMLDocument.Close()
    End Sub
    ''' <summary>
    ''' Hides the splash screen, disposes ContestsDataSet and asks the user to choose a .esb file
    ''' from the Backups folder. BackupOperations is then called with 0, the chosen file as the
    ''' first path and LanveLin.mdb as the second. If the dialog is cancelled, nothing further
    ''' happens.
    ''' </summary>
    Private Sub RecoveryMode()
        SplashScreen.Hide()
        ContestsDataSet.Dispose()
        MsgBox("You are running LanveLin in Recovery Mode. " & _
            "That means that your current database has been corrupted and it will be replaced by a backup file. " & _
            "Please choose a Recovery Database file.", MsgBoxStyle.Information, "Recovery Mode Active")
        ' Clearing FileName keeps the dialog from preselecting the last file it returned.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = RealDirectoryPath() & "Backups"
        OpenFileDialog1.Filter = "LanveLin Backup Databases|*.esb"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call BackupOperations(0, OpenFileDialog1.FileName, RealDirectoryPath() & "LanveLin.mdb", True)
        End If
    End Sub
    ''' <summary>
    ''' Has three modes. With onprogress True and increaseit False, it shows the wait form and
    ''' starts the animation. With both True, it only repaints the picture box so the animation
    ''' keeps moving during a long loop. With onprogress False, it closes the form. A non-empty
    ''' message replaces the label text in any mode. Callers make one start call, many increase
    ''' calls and one close call, as AddMultimediaFrom3 does.
    ''' </summary>
    Public Sub WaitProcedure(Optional ByVal message As String = "", Optional ByVal onprogress As Boolean = True, Optional ByVal increaseit As Boolean = False)
        If message <> "" Then
            WaitOperation.WaitLabel.Text = message
            ' The work runs on the UI thread, so Refresh repaints the label at once instead of
            ' waiting for the message loop.
            WaitOperation.WaitLabel.Refresh()
        End If
        Select Case onprogress
            Case True
                If increaseit Then
                    WaitOperation.WaitPictureBox.Refresh()
                Else
                    WaitOperation.Show()
                    WaitOperation.WaitPictureBox.Image = My.Resources.waitanimation
                    WaitOperation.Refresh()
                End If
            Case False
                WaitOperation.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Runs only if allentries.xml exists. For each Entry whose country and year match a
    ''' MainEntries row, it adds a Multimedia row for each non-empty link not already stored and
    ''' copies any non-empty notes. It then backs up the database, saves both tables and deletes the
    ''' XML file. Entries with no matching row are skipped entirely.
    ''' </summary>
    Private Function AddMultimediaFrom3() As Boolean
        Dim DVMultimedia As DataView
        DVMultimedia = New DataView(ContestsDataSet.Multimedia)
        Dim XmlReader As XmlReader
        Dim FoundedEntry() As DataRow
        Dim MultimediaRow As ContestsDataSet.MultimediaRow
        Dim EntryCountry As String
        Dim EntryYear As String
        ' These constants are compared with the number of parts in the Video attribute minus two.
        Const START_ONLY = 0
        Const START_AND_DURATION = 1
        Dim VideoParts() As String
        ' Dir returns "" when the file is missing, so without a prior export the whole import is
        ' skipped.
        If Dir(RealDirectoryPath() & "allentries.xml") <> "" Then
            XmlReader = New XmlTextReader(RealDirectoryPath() & "allentries.xml")
            WaitProcedure(TranslateLine("TextWaitUpdating") & "...")
            Do While XmlReader.Read
                If XmlReader.NodeType = XmlNodeType.Element And XmlReader.Name = "Entry" Then
                    ' MoveToAttribute moves the reader onto the named attribute of the current
                    ' Entry, and Value then returns that attribute's text. The later
                    ' MoveToAttribute calls move between attributes of the same element, and the
                    ' next Read goes on to the following node.
                    XmlReader.MoveToAttribute("CountryYear")
                    ' A CountryYear value shorter than four characters gives a negative length
                    ' here, and Strings.Left throws.
                    EntryCountry = Strings.Left(XmlReader.Value, Len(XmlReader.Value) - 4)
                    EntryYear = Strings.Right(XmlReader.Value, 4)
                    ' Apostrophes are doubled so that a country name containing one still forms a
                    ' valid filter expression. The year is compared as text.
                    FoundedEntry = ContestsDataSet.Tables("MainEntries").Select("Country = '" & EntryCountry.Replace("'", "''") & "' and Year = '" & EntryYear & "'")
                    If FoundedEntry.GetLength(0) > 0 Then
                        XmlReader.MoveToAttribute("Pic1")
                        If XmlReader.Value <> "" Then
                            ' The duplicate check runs over the whole Multimedia table, including
                            ' rows added earlier in this run. A link shared by two entries is
                            ' added once, under the first entry's country and year.
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Picture"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Pic2")
                        If XmlReader.Value <> "" Then
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Picture"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Pic3")
                        If XmlReader.Value <> "" Then
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Picture"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Pic4")
                        If XmlReader.Value <> "" Then
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Picture"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Pic5")
                        If XmlReader.Value <> "" Then
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Picture"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Sound")
                        If XmlReader.Value <> "" Then
                            DVMultimedia.RowFilter = "Link = '" & XmlReader.Value.Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                MultimediaRow.Link = XmlReader.Value
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                ' Sound links are stored with the type "Music", not "Sound".
                                MultimediaRow.Type = "Music"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Video")
                        If XmlReader.Value <> "" Then
                            ' A Video attribute may hold link@start@duration. Only the part before
                            ' the first @ is matched and stored as the link, so "clip.avi@30@120"
                            ' gives the link clip.avi, a StartTime from 30 and a Duration from
                            ' 120.
                            DVMultimedia.RowFilter = "Link = '" & Strings.Split(XmlReader.Value, "@")(0).Replace("'", "''") & "'"
                            If DVMultimedia.Count = 0 Then
                                MultimediaRow = ContestsDataSet.Multimedia.NewRow
                                VideoParts = Strings.Split(XmlReader.Value, "@")
                                MultimediaRow.Link = VideoParts(0)
                                ' The number of parts less two picks the case. Three parts give
                                ' START_AND_DURATION (1), two parts give START_ONLY (0), and a bare
                                ' link gives -1, which sets neither.
                                Select Case VideoParts.Count - 2
                                    Case START_AND_DURATION
                                        MultimediaRow.StartTime = VideoParts(1)
                                        MultimediaRow.Duration = VideoParts(2)
                                    Case START_ONLY
                                        MultimediaRow.StartTime = VideoParts(1)
                                End Select
                                MultimediaRow.Country = EntryCountry
                                MultimediaRow.ContestYear = EntryYear
                                MultimediaRow.Type = "Video"
                                ContestsDataSet.Multimedia.Rows.Add(MultimediaRow)
                            End If
                        End If
                        XmlReader.MoveToAttribute("Notes")
                        ' Notes replace the matched row's notes only when the attribute is
                        ' non-empty. An empty attribute leaves the existing notes as they are.
                        If XmlReader.Value <> "" Then
                            FoundedEntry(0).Item("Notes") = XmlReader.Value
                        End If
                    End If
                    ' Advances the animation once for each Entry element, whether or not it
                    ' matched a row.
                    WaitProcedure(, True, True)
                End If
            Loop
            XmlReader.Close()
            ' Validate commits any pending edit in the focused control before the backup and the
            ' saves.
            Me.Validate()
            ' The backup copies LanveLin.mdb before the Update calls below. It therefore holds
            ' the database as it was before this import. The file name uses day-month-year without
            ' zero padding.
            Call BackupOperations(1, RealDirectoryPath() & "LanveLin.mdb", RealDirectoryPath() & "Backups\" & "Autobackup database " & DatePart(DateInterval.Day, Date.Now) & "-" & DatePart(DateInterval.Month, Date.Now) & "-" & DatePart(DateInterval.Year, Date.Now) & ".esb", True)
            ' MainEntries is saved and reloaded before Multimedia. No Try surrounds these calls,
            ' so an exception from Update leaves the wait form open and allentries.xml in place.
            MainEntriesBindingSource.EndEdit()
            MainEntriesTableAdapter.Update(ContestsDataSet.MainEntries)
            MainEntriesTableAdapter.Fill(ContestsDataSet.MainEntries)
            MultimediaBindingSource.EndEdit()
            MultimediaTableAdapter.Update(ContestsDataSet.Multimedia)
            MultimediaTableAdapter.Fill(ContestsDataSet.Multimedia)
            WaitProcedure("", False)
            ' The file is deleted only after both saves succeed. If an earlier step throws, the
            ' import can run again, and the link check skips links already stored.
            My.Computer.FileSystem.DeleteFile(RealDirectoryPath() & "allentries.xml")
        End If
    End Function
    ''' <summary>
    ''' For each TypeID 2 row, copies Position and Points from the TypeID 1 row with the same year
    ''' and country into the semifinal columns. It then deletes each TypeID 1 row that has such a
    ''' counterpart. A TypeID 1 row with no counterpart keeps its place, but its Position and Points
    ''' move into the semifinal columns and become null. The first pass must finish before the
    ''' second, because the second deletes the rows the first reads.
    ''' </summary>
    Private Sub CombineSemifinals()
        Dim i As Integer
        Dim FoundedEntry() As DataRow
        For i = 0 To ContestsDataSet.MainEntries.Count - 1
            With ContestsDataSet.MainEntries(i)
                If .TypeID = 2 Then
                    ' Suppose year 2005 has a TypeID 1 row at position 3 with 150 points and a
                    ' TypeID 2 row at position 10 with 80 points. The TypeID 2 row gains
                    ' PositionSemiFinal 3 and PointsSemiFinal 150. If several rows match, only the
                    ' first is used.
                    FoundedEntry = ContestsDataSet.Tables("MainEntries").Select("Year = '" & .Year & "' and Country = '" & .Country & "' and TypeID='1'")
                    If FoundedEntry.GetLength(0) > 0 Then
                        .PositionSemiFinal = FoundedEntry(0).Item("Position")
                        .PointsSemiFinal = FoundedEntry(0).Item("Points")
                    End If
                End If
            End With
        Next
        For i = 0 To ContestsDataSet.MainEntries.Count - 1
            With ContestsDataSet.MainEntries(i)
                If .TypeID = 1 Then
                    FoundedEntry = ContestsDataSet.Tables("MainEntries").Select("Year = '" & .Year & "' and Country = '" & .Country & "' and TypeID='2'")
                    If FoundedEntry.GetLength(0) > 0 Then
                        ' Rows loaded by Fill are only marked as deleted here, so the row count
                        ' and indexes stay the same for the rest of the loop. Select skips rows
                        ' marked as deleted.
                        .Delete()
                    Else
                        ' For example, a TypeID 1 row at position 12 with no TypeID 2 row ends
                        ' with PositionSemiFinal 12 and a null Position.
                        .PositionSemiFinal = .Position
                        .PointsSemiFinal = .Points
                        .SetPositionNull()
                        .SetPointsNull()
                    End If
                End If
            End With
        Next
        ' If the save fails, a translated message is shown and the changes stay pending in the
        ' data set.
        Try
            Me.Validate()
            MainEntriesBindingSource.EndEdit()
            MainEntriesTableAdapter.Update(ContestsDataSet.MainEntries)
        Catch ex As Exception
            MsgBox(TranslateLine("TextUpdateFailed"))
        End Try
    End Sub
    ''' <summary>
    ''' Sets TypeID to null on every MainEntries row, with no filter, and saves. A failed save is
    ''' reported the same way as in CombineSemifinals.
    ''' </summary>
    Private Sub ReplaceType()
        Dim i As Integer
        For i = 0 To ContestsDataSet.MainEntries.Count - 1
            With ContestsDataSet.MainEntries(i)
                .SetTypeIDNull()
            End With
        Next
        Try
            Me.Validate()
            MainEntriesBindingSource.EndEdit()
            MainEntriesTableAdapter.Update(ContestsDataSet.MainEntries)
        Catch ex As Exception
            MsgBox(TranslateLine("TextUpdateFailed"))
        End Try
    End Sub
    ''' <summary>
    ''' Searches the Translation grid row by row for the code in column 0. It returns the text in
    ''' column 2 if that is non-empty, or else the text in column 1. A grid with one row or fewer is
    ''' treated as empty. An unknown code comes back bracketed, so "TextUpdateFailed" gives
    ''' "[TextUpdateFailed]" and the missing entry shows in the interface.
    ''' </summary>
    Public Function TranslateLine(ByVal TranslationCode As String) As String
        Dim i As Integer
        If Translation.TranslationDataGridView.RowCount > 1 Then
            For i = 0 To Translation.TranslationDataGridView.RowCount - 1
                If Translation.TranslationDataGridView.Item(0, i).Value = TranslationCode Then
                    ' An empty column 2 falls back to column 1, so codes with no entry in column 2
                    ' still show text.
                    If Translation.TranslationDataGridView.Item(2, i).Value <> "" Then
                        Return CStr(Translation.TranslationDataGridView.Item(2, i).Value)
                    Else
                        Return CStr(Translation.TranslationDataGridView.Item(1, i).Value)
                    End If
                End If
            Next
        End If
        Return "[" & TranslationCode & "]"
    End Function
    ''' <summary>
    ''' Serves both semifinal lists. If the list has more than 10 columns, the column and direction
    ''' are stored in the CountryEntries settings, otherwise in the ContestEntries settings.
    ''' Descending order shows the up arrow and ascending order the down arrow.
    ''' </summary>
    Private Sub ListOfEntriesSemifinal_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Dim tempListView As ListView
        SortAsc = Not SortAsc
        ' The click sorts the semifinal list whose header was clicked.
        If sender Is ListOfEntriesSemifinal Then
            tempListView = ListOfEntriesSemifinal
        Else
            tempListView = ListOfEntriesSemifinal2
        End If
        ' Old arrows are erased first, so only the clicked column shows an arrow.
        EraseSortArrows(tempListView)
        If tempListView.Columns.Count > 10 Then
            If Not SortAsc Then
                tempListView.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
                SetColumnHeaderImage(tempListView, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            Else
                tempListView.ListViewItemSorter = New ListViewItemComparerAsc(e.Column)
                SetColumnHeaderImage(tempListView, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            End If
            CountryEntriesSortBy = e.Column
            CountryEntriesSortAsc = SortAsc
        Else
            If Not SortAsc Then
                tempListView.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
                SetColumnHeaderImage(tempListView, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            Else
                tempListView.ListViewItemSorter = New ListViewItemComparerAsc(e.Column)
                SetColumnHeaderImage(tempListView, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            End If
            ContestEntriesSortBy = e.Column
            ContestEntriesSortAsc = SortAsc
        End If
    End Sub
    ''' <summary>
    ''' Works like the semifinal handler but always on the final list. The more-than-10-columns test
    ''' chooses the same pair of stored settings, and SortAsc is the same shared flag.
    ''' </summary>
    Private Sub ListOfEntriesFinal_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        SortAsc = Not SortAsc
        EraseSortArrows(ListOfEntriesFinal)
        If ListOfEntriesFinal.Columns.Count > 10 Then
            If Not SortAsc Then
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
                SetColumnHeaderImage(ListOfEntriesFinal, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            Else
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerAsc(e.Column)
                SetColumnHeaderImage(ListOfEntriesFinal, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            End If
            CountryEntriesSortBy = e.Column
            CountryEntriesSortAsc = SortAsc
        Else
            If Not SortAsc Then
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
                SetColumnHeaderImage(ListOfEntriesFinal, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_UP)
            Else
                ListOfEntriesFinal.ListViewItemSorter = New ListViewItemComparerAsc(e.Column)
                SetColumnHeaderImage(ListOfEntriesFinal, e.Column, HorizontalImageAlignment.Left, -1, True, Nothing, WindowsArrow.WIN_ARROW_DOWN)
            End If
            ContestEntriesSortBy = e.Column
            ContestEntriesSortAsc = SortAsc
        End If
    End Sub
    ''' <summary>
    ''' The first drop-down item opens the translation editor under a wait cursor. Any other item's
    ''' Tag names a language: its file is read, the labels are refilled, the name is saved in the
    ''' settings, and the current tab and the language menu are rebuilt. Reading the file comes
    ''' first because TranslateLine reads the translation grid.
    ''' </summary>
    Private Sub TranslationToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TranslationToolStripMenuItem.DropDownItemClicked
        If TranslationToolStripMenuItem.DropDownItems.IndexOf(e.ClickedItem) = 0 Then
            Me.Cursor = Cursors.WaitCursor
            Translation.ShowDialog()
            Me.Cursor = Cursors.Default
        Else
            Translation.ReadLanguageFile(CStr(e.ClickedItem.Tag))
            FillLang()
            LanguageName = CStr(e.ClickedItem.Tag)
            WriteEuroSettings()
            RefreshSelectedTab()
            CreateLanguageList()
        End If
    End Sub
    ''' <summary>
    ''' Needs a selected contest, because SelectedItems(0) throws when nothing is selected. Val
    ''' turns the item text into the year, so "1999" gives 1999 and non-numeric text gives 0. After
    ''' the dialog closes, the same index is selected again on tab 1.
    ''' </summary>
    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        Dim SelectedLVIndex As Integer
        SelectedLVIndex = ContestsListView.SelectedItems(0).Index
        EditOnlyNames.DisplayContests(CInt(Val(ContestsListView.SelectedItems(0).Text)))
        EditOnlyNames.ShowDialog()
        TabPanel1.SelectedIndex = 1
        ContestsListView.Items(SelectedLVIndex).Selected = True
        ContestsListView.Items(SelectedLVIndex).EnsureVisible()
    End Sub
    ''' <summary>
    ''' Prepares the edit dialog for a new contest, shows it and then switches to tab 1.
    ''' </summary>
    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        EditOnlyNames.CreateNewContest()
        EditOnlyNames.ShowDialog()
        TabPanel1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' After a deletion, the item above the old position is selected, so the selection moves up by
    ''' one. If the first item was deleted, the new first item is selected. The index is read before
    ''' the delete because the list changes afterwards.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim SelectedLVIndex As Integer
        SelectedLVIndex = ContestsListView.SelectedItems(0).Index
        Call DeleteContest(ContestsListView.SelectedItems(0).Text)
        TabPanel1.SelectedIndex = 1
        If SelectedLVIndex > 0 Then
            ContestsListView.Items(SelectedLVIndex - 1).Selected = True
            ContestsListView.Items(SelectedLVIndex - 1).EnsureVisible()
        Else
            ContestsListView.Items(0).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, with %% in the translated text replaced by the year. It then deletes
    ''' every MainEntries row of that year and the Contests row, and saves MainEntries before
    ''' Contests. It returns True only when both saves succeed, and False when the user answers No
    ''' or a save fails.
    ''' </summary>
    Public Function DeleteContest(ByVal year As String) As Boolean
        Dim FoundedRow As ContestsDataSet.ContestsRow
        Dim MainEntriesView As DataView
        Dim i As Integer
        If MsgBox(Replace(TranslateLine("TextConfirmDeleteContest"), "%%", year), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm Delete") = MsgBoxResult.Yes Then
            MainEntriesView = New DataView(ContestsDataSet.MainEntries)
            MainEntriesView.RowFilter = "Year = '" & year & "'"
            If MainEntriesView.Count > 0 Then
                ' Deleting a row removes it from the filtered view and shifts the later indexes.
                ' Going from the end keeps the remaining indexes valid.
                For i = MainEntriesView.Count - 1 To 0 Step -1
                    MainEntriesView.Item(i).Delete()
                Next
            End If
            ' The year text must convert to Short, so "2004" gives 2004.
            FoundedRow = ContestsDataSet.Contests.FindByYear(CShort(year))
            FoundedRow.Delete()
            Try
                MainEntriesBindingSource.EndEdit()
                MainEntriesTableAdapter.Update(ContestsDataSet.MainEntries)
                MainEntriesTableAdapter.Fill(ContestsDataSet.MainEntries)
                ContestsTableAdapter.Update(ContestsDataSet.Contests)
                ContestsTableAdapter.Fill(ContestsDataSet.Contests)
                ContestsBindingSource.EndEdit()
                Call RefreshLeftPanels()
                Return True
            Catch ex As Exception
                ' The message adds the exception text. The deletions stay pending in the data set,
                ' and the left panels are not refreshed.
                MsgBox(TranslateLine("TextContestDeletionFailed") & vbCr & ex.Message, MsgBoxStyle.Critical, "Deletion failed")
                Return False
            End Try
        Else
            Return False
        End If
    End Function

End Class
