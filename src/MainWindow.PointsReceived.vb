' Builds the points one country received in one contest year and shows them in the PointsTable
' dialog. EntryPointsR_Click first lays out the Scoresheet grid, with one column per voting
' country taken from that year's semi-final and final entries and one row per finalist, and then
' writes the year's comma-separated scoresheet file over it. From the row of the country named in
' EntryButtonsPointsG.Tag, it lists each voter that gave nonzero points, with a flag, and sums
' those points. When a jury file exists, it is written over the same grid and listed the same way.
' The grid is shared working storage, so the televoting list must be built before the jury file
' overwrites the cells.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.ComponentModel.Design
Imports ZedGraph
Imports System.Drawing.Printing

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Tag holds the contest year, which selects the entries, the scoresheet files and the
    ''' label text.
    ''' </summary>
    Public EntryButtonsPointsR As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Its Tag holds the country name whose received points are shown; it is matched
    ''' case-insensitively against scoresheet fields and used as a flag file name.
    ''' </summary>
    Public EntryButtonsPointsG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContestsDataSet As LanveLin.ContestsDataSet
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel

    'Display points
    Public Sub EntryPointsR_Click()
        ' Index of the grid row belonging to the chosen country; it stays 0 unless a scoresheet
        ' field matches.
        Dim CountryRow As Integer
        Dim ExistCountry As Boolean
        Dim DataViewAll As DataView = New DataView(ContestsDataSet.MainEntries)
        CountryRow = 0
        Dim CountriesRow, CountriesColumn, TotalJ As Integer
        Dim TotalR As Integer = 0
        TotalJ = 0
        ExistCountry = False
        ' The Scoresheet grid, the PointsTable lists and their image lists are reused on every
        ' call, so all of them are emptied first and nothing from an earlier year or country
        ' remains.
        Scoresheet.ScoresheetDataGrid.Rows.Clear()
        Scoresheet.ScoresheetDataGrid.Columns.Clear()
        Scoresheet.AllCountriesList.Items.Clear()
        Scoresheet.AllCountriesList.Sorted = False
        PointsTable.PointsList.Items.Clear()
        PointsTable.FlagsImages.Images.Clear()
        PointsTable.PointsList.Sorting = SortOrder.None
        ' With no sorter active, each added item stays at the end of the list, so
        ' Items.Item(CountriesColumn) refers to the item just added.
        PointsTable.PointsList.ListViewItemSorter = Nothing
        PointsTable.StatusStrip1.Visible = True
        PointsTable.PointsJList.Items.Clear()
        PointsTable.FlagsJImages.Images.Clear()
        PointsTable.PointsJList.Sorting = SortOrder.None
        PointsTable.PointsJList.ListViewItemSorter = Nothing
        ' The fourth column of MainEntries holds the country name; this pass collects every
        ' semi-finalist of the year as a voter.
        DataViewAll.RowFilter = "Year = '" & EntryButtonsPointsR.Tag & "' and PositionSemiFinal > '0'"
        If DataViewAll.Count > 0 Then
            For CountriesRow = 0 To (DataViewAll.Count - 1)
                Scoresheet.AllCountriesList.Items.Add(DataViewAll.Item(CountriesRow).Item(3).ToString)
            Next CountriesRow
        End If
        ' Finalists are added only when they are not already in the list, so a country that
        ' reached the final through a semi-final gets a single column.
        DataViewAll.RowFilter = "Year = '" & EntryButtonsPointsR.Tag & "' and Position > '0'"
        For CountriesRow = 0 To DataViewAll.Count - 1
            If Scoresheet.AllCountriesList.Items.Count > 0 Then
                For CountriesColumn = 0 To Scoresheet.AllCountriesList.Items.Count - 1
                    If Scoresheet.AllCountriesList.Items(CountriesColumn).ToString = DataViewAll.Item(CountriesRow).Item(3).ToString Then
                        ExistCountry = True
                        Exit For
                    End If
                Next
                If Not ExistCountry Then
                    Scoresheet.AllCountriesList.Items.Add(DataViewAll.Item(CountriesRow).Item(3).ToString)
                End If
            Else
                Scoresheet.AllCountriesList.Items.Add(DataViewAll.Item(CountriesRow).Item(3).ToString)
            End If
            ' Reset for the next finalist; without this, one match would block every later country
            ' from being added.
            ExistCountry = False
        Next
        'In one occasion, Serbia and Montenegro appeared as one nation...
        If EntryButtonsPointsR.Tag = "2006" Then Scoresheet.AllCountriesList.Items.Add("Serbia-Montenegro")
        ' Sorting after collection gives the voter columns in alphabetical order.
        Scoresheet.AllCountriesList.Sorted = True
        ' One voter column per country plus the name column and the total column; for example, 24
        ' voters give 26 columns, with voters at 1 to 24 and the total at 25.
        Scoresheet.ScoresheetDataGrid.ColumnCount = Scoresheet.AllCountriesList.Items.Count + 2
        Scoresheet.ScoresheetDataGrid.ColumnHeadersVisible = True
        Scoresheet.ScoresheetDataGrid.Columns(0).Name = TranslateLine("TextCountries")
        Scoresheet.ScoresheetDataGrid.Columns(0).Frozen = True
        ' Rows come from the finalist filter still on the view, so only finalists get rows, in the
        ' view's order.
        For CountriesRow = 0 To DataViewAll.Count - 1
            Scoresheet.ScoresheetDataGrid.Rows.Add(DataViewAll.Item(CountriesRow).Item(3).ToString)
        Next CountriesRow
        For CountriesRow = 0 To Scoresheet.AllCountriesList.Items.Count - 1
            Scoresheet.ScoresheetDataGrid.Columns(CountriesRow + 1).Name = Scoresheet.AllCountriesList.Items(CountriesRow).ToString
        Next CountriesRow
        Scoresheet.ScoresheetDataGrid.Columns(Scoresheet.ScoresheetDataGrid.ColumnCount - 1).Name = "Total"
        Dim ReadTextFile As Microsoft.VisualBasic.FileIO.TextFieldParser = _
          New Microsoft.VisualBasic.FileIO.TextFieldParser(CStr(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & ".txt"))
        Dim CurrentRow As String()
        Dim CurrentField As String
        Try
            ReadTextFile.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            ReadTextFile.SetDelimiters(",")
            CountriesRow = 0
            CountriesColumn = 0
            While Not ReadTextFile.EndOfData
                Try
                    ' Each file line fills one grid row and each field fills one column. The file
                    ' must have no more lines than there are finalist rows and no more fields than
                    ' there are columns.
                    CurrentRow = ReadTextFile.ReadFields()
                    For Each CurrentField In CurrentRow
                        ' Empty fields are skipped here, so those cells keep whatever the row
                        ' already held, such as the name written by Rows.Add or Nothing.
                        If CurrentField <> "" Then Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountriesColumn).Value = CurrentField
                        ' Any field equal to the chosen country, ignoring case, marks this line as
                        ' its row, and later matches override earlier ones. If the name never
                        ' appears, CountryRow stays 0 and the first row is shown.
                        If UCase(CurrentField) = UCase(EntryButtonsPointsG.Tag) Then CountryRow = CountriesColumn
                        CountriesRow = CountriesRow + 1
                    Next CurrentField
                    CountriesRow = 0
                    CountriesColumn = CountriesColumn + 1
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' The dialog is not shown after a malformed line; Exit Sub still runs the
                    ' Finally block, so the parser is disposed.
                    MsgBox(TranslateLine("TextErrorCreatingScoresheet"))
                    Exit Sub
                End Try
            End While
        Finally
            If Not ReadTextFile Is Nothing Then ReadTextFile.Dispose()
        End Try
        If Dir(RealDirectoryPath() & "Flags\S\" & EntryButtonsPointsG.Tag & ".gif") <> "" Then
            Dim ImageStream As New FileStream(RealDirectoryPath() & "Flags\S\" & EntryButtonsPointsG.Tag & ".gif", FileMode.Open, FileAccess.Read)
            ' Copying into a new Bitmap lets the stream be closed at once, which an image loaded
            ' straight from a stream would not allow.
            Dim FlagImage As Image = New Bitmap(Image.FromStream(ImageStream))
            ImageStream.Dispose()
            PointsTable.PictureBox1.Image = FlagImage
        End If
        'Televoting points
        CountriesColumn = 0
        TotalR = 0
        ' Columns 0 and the last one hold the names and the total, so only the voter columns are
        ' read. CountriesRow is a column index here and CountryRow is the row.
        For CountriesRow = 1 To Scoresheet.ScoresheetDataGrid.ColumnCount - 2
            ' CInt of an empty cell (Nothing) is 0, so voters that gave no points are skipped; any
            ' filled cell in the row must be numeric.
            If CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value) <> 0 Then
                If Dir(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name & ".gif") <> "" Then
                    Dim ImageStream As New FileStream(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name & ".gif", FileMode.Open, FileAccess.Read)
                    Dim FlagImage As Image = New Bitmap(Image.FromStream(ImageStream))
                    ImageStream.Dispose()
                    PointsTable.FlagsImages.Images.Add(FlagImage)
                Else
                    ' Voters without a flag file get this logo instead, so that every added item
                    ' still has an image at its own index.
                    Dim ImageStream As New FileStream(RealDirectoryPath() & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                    Dim FlagImage As Image = New Bitmap(Image.FromStream(ImageStream))
                    ImageStream.Dispose()
                    PointsTable.FlagsImages.Images.Add(FlagImage)
                End If
                ' Images and items are added in step, so item n uses image n, and a later sort
                ' does not break the pairing.
                PointsTable.PointsList.Items.Add(Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name, CountriesColumn)
                ' RSet right-aligns the value in three characters, so "8" becomes "  8" and "12"
                ' becomes " 12"; as strings these compare in the same order as the numbers.
                PointsTable.PointsList.Items.Item(CountriesColumn).SubItems.Add(RSet(CStr(CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value)), 3))
                TotalR += CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value)
                CountriesColumn += 1
            End If
        Next CountriesRow
        'Jury points
        If My.Computer.FileSystem.FileExists(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & "j.txt") Then
            Dim ReadTextFileJ As Microsoft.VisualBasic.FileIO.TextFieldParser = _
            New Microsoft.VisualBasic.FileIO.TextFieldParser(CStr(RealDirectoryPath() & "Contests\Scoresheets\" & EntryButtonsPointsR.Tag & "j.txt"))
            Dim CurrentRowJ As String()
            Dim CurrentFieldJ As String
            Try
                ReadTextFileJ.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                ReadTextFileJ.SetDelimiters(",")
                CountriesRow = 0
                CountriesColumn = 0
                While Not ReadTextFileJ.EndOfData
                    Try
                        CurrentRowJ = ReadTextFileJ.ReadFields()
                        For Each CurrentFieldJ In CurrentRowJ
                            ' The jury file is written over the same cells, an empty field as no
                            ' points, and any cell it does not reach keeps its televoting value.
                            ' CountryRow is found again from this file.
                            Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountriesColumn).Value = If(CurrentFieldJ = "", Nothing, CurrentFieldJ)
                            ' CountryRow is not reset before this pass, so if the jury file never
                            ' names the country, the row found in the televoting file is used.
                            If UCase(CurrentFieldJ) = UCase(EntryButtonsPointsG.Tag) Then CountryRow = CountriesColumn
                            CountriesRow = CountriesRow + 1
                        Next CurrentFieldJ
                        CountriesRow = 0
                        CountriesColumn = CountriesColumn + 1
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox(TranslateLine("TextErrorCreatingScoresheet"))
                        Exit Sub
                    End Try
                End While
            Finally
                If Not ReadTextFileJ Is Nothing Then ReadTextFileJ.Dispose()
            End Try
            ' The jury list is built exactly like the televoting list, but into PointsJList and
            ' FlagsJImages.
            CountriesColumn = 0
            TotalJ = 0
            For CountriesRow = 1 To Scoresheet.ScoresheetDataGrid.ColumnCount - 2
                If CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value) <> 0 Then
                    If Dir(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name & ".gif") <> "" Then
                        Dim ImageStream As New FileStream(RealDirectoryPath() & "Flags\S\" & Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name & ".gif", FileMode.Open, FileAccess.Read)
                        Dim FlagImage As Image = New Bitmap(Image.FromStream(ImageStream))
                        ImageStream.Dispose()
                        PointsTable.FlagsJImages.Images.Add(FlagImage)
                    Else
                        Dim ImageStream As New FileStream(RealDirectoryPath() & "Contests\Logos\1957.jpg", FileMode.Open, FileAccess.Read)
                        Dim FlagImage As Image = New Bitmap(Image.FromStream(ImageStream))
                        ImageStream.Dispose()
                        PointsTable.FlagsJImages.Images.Add(FlagImage)
                    End If
                    PointsTable.PointsJList.Items.Add(Scoresheet.ScoresheetDataGrid.Columns(CountriesRow).Name, CountriesColumn)
                    PointsTable.PointsJList.Items.Item(CountriesColumn).SubItems.Add(RSet(CStr(CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value)), 3))
                    TotalJ += CInt(Scoresheet.ScoresheetDataGrid.Item(CountriesRow, CountryRow).Value)
                    CountriesColumn += 1
                End If
            Next CountriesRow
            PointsTable.GroupBox2.Enabled = True
            PointsTable.GroupBox1.Text = TranslateLine("TextTelevotingPoints")
            PointsTable.GroupBox2.Text = TranslateLine("TextJuryPoints")
        Else
            ' Without a jury file, the jury list stays empty from the clearing above and TotalJ
            ' stays 0.
            PointsTable.GroupBox2.Enabled = False
            PointsTable.GroupBox1.Text = TranslateLine("TextPoints")
            PointsTable.GroupBox2.Text = TranslateLine("Unavailable")
        End If
        PointsTable.Text = TranslateLine("TextPointsReceived")
        ' Both sorters are set only after every item has been added, so the index-based
        ' SubItems.Add calls above refer to the right items.
        PointsTable.PointsList.ListViewItemSorter = New ListViewItemComparerDesc(1)
        PointsTable.PointsJList.ListViewItemSorter = New ListViewItemComparerDesc(1)
        ' Shows the country and year, for example "Norway, 2009".
        PointsTable.Label1.Text = EntryButtonsPointsG.Tag & ", " & EntryButtonsPointsR.Tag
        PointsTable.ToolStripStatusLabel1.Text = TranslateLine("TextCountries") & ": " & PointsTable.PointsList.Items.Count
        ' TotalR is the sum of the listed televoting points, and TotalJ that of the jury points.
        PointsTable.ToolStripStatusLabel2.Text = TranslateLine("TextPoints") & ": " & TotalR
        PointsTable.ToolStripStatusLabel3.Text = TranslateLine("TextCountries") & ": " & PointsTable.PointsJList.Items.Count
        PointsTable.ToolStripStatusLabel4.Text = TranslateLine("TextPoints") & ": " & TotalJ
        ' Modal: control returns here only after the dialog is closed.
        PointsTable.ShowDialog()
    End Sub

End Class
