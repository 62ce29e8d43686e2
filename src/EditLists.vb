' Shows either the artists or the countries of the contest data in one list view, chosen by the
' text of ListTypeHide, and lets the user search, sort, edit, merge, delete and print the rows.
' FillList builds the columns and rows when the form loads. For artists it first fills ES.Persons
' with each artist's counts from MainEntries, and SearchNames then draws the visible rows from
' that list, so edits, merges and deletes must change both the list view and ES.Persons. Merge
' rewrites the ID lists in MainEntries, deletes the merged artists and saves both tables through
' MainWindow's table adapters; delete removes artists with no entries. Printing passes the column
' positions and the next-row index itm from PrintList to the PrintPage handler.
Imports System.Windows.Forms.ListView
Imports System.Drawing.Printing

Public Class EditLists

    ''' <summary>
    ''' Sort direction of the last column click. It starts True, so the first click flips it and
    ''' sorts descending.
    ''' </summary>
    Private SortAsc As Boolean = True

    Private tableFont As Font  'шрифт таблицы
    Private titlefont As Font  'шрифт заголовка таблицы
    Private headfont As Font  'шрифт шапки счета
    Private X1 As Integer  'координаты первой (лоя номера) колонки таблицы - широкая 
    Private X2 As Integer  'координаты второй колонки таблицы - широкая
    Private X3 As Integer  'координаты третьей таблицы - широкая
    ''' <summary>
    ''' Column widths worked out by PrintList; PrintPage uses W2 for the width of each text box.
    ''' </summary>
    Private W1 As Integer
    Private W2 As Integer
    Private W3 As Integer
    ''' <summary>
    ''' Vertical drawing position on the page being printed; PrintPage moves it down after each
    ''' drawn part.
    ''' </summary>
    Private Y As Integer

    ''' <summary>
    ''' Index of the next list row to print. It carries on from one PrintPage call to the next, so a
    ''' new page starts where the last one stopped.
    ''' </summary>
    Private itm As Integer

    Private Sub EditLists_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Titles and tooltips are set first, so the form shows translated text before the list is
        ' filled.
        FillLang()

        If ES.ThemeFile = "" Then
            Me.ToolStrip1.BackgroundImage = Nothing
            Me.StatusStrip1.BackgroundImage = Nothing
        Else
            ' Dir returns an empty string when the theme file does not exist, so a missing file
            ' leaves the strips unchanged rather than failing in Image.FromFile.
            If Dir(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile) <> "" Then
                Me.ToolStrip1.BackgroundImage = Image.FromFile(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile)
                Me.StatusStrip1.BackgroundImage = Image.FromFile(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile)
            End If
        End If
        Me.ToolStrip1.ForeColor = ES.ThemeColor
        Me.StatusStrip1.ForeColor = ES.ThemeColor

        FillList()
    End Sub

    Private Sub ListViewType_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListViewType.ColumnClick
        ' Each click on any column flips the direction, so clicking the same column twice sorts it
        ' descending and then ascending. The comparer gets the clicked column's index.
        SortAsc = Not SortAsc
        If SortAsc = False Then
            ListViewType.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
        Else
            ListViewType.ListViewItemSorter = New ListViewItemComparerAsc(e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected row is edited, and only in the artists list; on OK the row the dialog
    ''' shows then (its Previous and Next move along the list) takes the new names.
    ''' </summary>
    Private Sub ListViewType_DoubleClick(sender As Object, e As EventArgs) Handles ListViewType.DoubleClick
        ' Same edit path as ToolStripButton1_Click, run on a double-click.
        Me.Cursor = Cursors.WaitCursor
        If ListTypeHide.Text = "Artists" And ListViewType.SelectedItems.Count > 0 Then
            EditOnlyNames.DisplayOnlyNames(ListViewType.SelectedItems(0).Index, False, "")
            If EditOnlyNames.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ListViewType.Items(EditOnlyNames.IndexNo).Text = EditOnlyNames.LastNameText.Text
                ListViewType.Items(EditOnlyNames.IndexNo).SubItems(1).Text = EditOnlyNames.FirstNameText.Text
                ' ES.Persons, which the search lists from, takes the new names too.
                With ES.Persons.Find(Function(p) p.ID = CInt(EditOnlyNames.IDText.Text))
                    .Surname = EditOnlyNames.LastNameText.Text
                    .FirstName = EditOnlyNames.FirstNameText.Text
                End With
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Sub FillList()
        ' One view over MainEntries is reused: each RowFilter assignment replaces the last one,
        ' and Count gives the number of entries that match it.
        Dim myView As New DataView(MainWindow.ContestsDataSet.MainEntries)

        ListType1.Left = 0
        ListType2.Left = ListType1.Left + ListType1.Width
        ' Sorting is off while rows are added, so the countries loop can reach the row just added
        ' as Items(counter). The list is sorted once at the end.
        ListViewType.Sorting = SortOrder.None
        ListViewType.Items.Clear()
        ListViewType.Columns.Clear()
        ListViewType.BeginUpdate()
        Select Case ListTypeHide.Text

            Case "Artists"
                Dim artist As ES.PersonsList
                Dim counter As Integer

                ' The persons list is rebuilt from the Artists table on every fill, so counts
                ' changed in the data set since the last fill are recounted here.
                ES.Persons.Clear()

                With ListViewType
                    ' Height is what remains of the form after the tool strip, the type labels and
                    ' the status strip.
                    .Height = Me.Height - ToolStrip1.Height - ListType1.Height - StatusStrip1.Height - 27
                    .View = View.Details
                    .Columns.Add(MainWindow.TranslateLine("TextLastName"), 160)
                    .Columns.Add(MainWindow.TranslateLine("TextFirstName"), 160)
                    .Columns.Add(MainWindow.TranslateLine("TextArtist"), 50)
                    .Columns.Add(MainWindow.TranslateLine("TextComposer"), 50)
                    .Columns.Add(MainWindow.TranslateLine("TextLyricist"), 50)
                    ' The ID column (sub-item 5) is what merge and delete use to find the artist's
                    ' row in the data set.
                    .Columns.Add("ID", 70)

                    .Enabled = True
                    .FullRowSelect = True
                    .GridLines = True
                    .MultiSelect = True
                End With

                ES.Persons.Clear()
                For counter = 0 To MainWindow.ContestsDataSet.Artists.Rows.Count - 1
                    artist = New ES.PersonsList
                    artist.Surname = MainWindow.ContestsDataSet.Artists.Rows(counter).Item(1).ToString
                    artist.FirstName = MainWindow.ContestsDataSet.Artists.Rows(counter).Item(2).ToString

                    ' ArtistID, ComposerID and LyricistID hold comma-separated ID lists (merge
                    ' splits them on commas), so the filter counts the entries whose list holds
                    ' this ID as one of its items.
                    myView.RowFilter = IDFilter("ArtistID", MainWindow.ContestsDataSet.Artists.Rows(counter).Item(0).ToString)
                    ' Count of entries where this artist appears in the ArtistID list; the two
                    ' filters below count composer and lyricist roles the same way.
                    artist.AsArtist = myView.Count

                    myView.RowFilter = IDFilter("ComposerID", MainWindow.ContestsDataSet.Artists.Rows(counter).Item(0).ToString)
                    artist.AsComposer = myView.Count

                    myView.RowFilter = IDFilter("LyricistID", MainWindow.ContestsDataSet.Artists.Rows(counter).Item(0).ToString)
                    artist.AsLyricist = myView.Count

                    ' Item(0) of an Artists row is used as the ID, both here and in the FindByID
                    ' calls of merge and delete.
                    artist.ID = CInt(MainWindow.ContestsDataSet.Artists.Rows(counter).Item(0).ToString)
                    ES.Persons.Add(artist)
                Next

                Me.ToolStripButton1.Enabled = True
                Me.ToolStripButton5.Enabled = True
                Me.ToolStripButton6.Enabled = True

                ' An empty search string matches every person, so this fills the list view with
                ' all artists from ES.Persons.
                SearchNames("")

                SelectedLabel.Text = "0 " & MainWindow.TranslateLine("TextArtistsSelected")

            Case "Countries"
                Dim counter As Integer

                With ListViewType
                    .Height = Me.Height - ToolStrip1.Height - ListType1.Height - StatusStrip1.Height - 27
                    .View = View.Details
                    .Columns.Add(MainWindow.TranslateLine("TextCountry"), 300)
                    .Columns.Add(MainWindow.TranslateLine("TextEntries"), 50)
                    .Enabled = True
                    .FullRowSelect = True
                    .GridLines = True
                    .MultiSelect = True
                End With

                For counter = 0 To MainWindow.ContestsDataSet.Countries.Rows.Count - 1

                    ' The second argument of Items.Add is an image index.
                    ListViewType.Items.Add(MainWindow.ContestsDataSet.Countries.Rows(counter).Item(0).ToString, counter)
                    ' Single quotes in a country name are doubled so the name stays one string
                    ' literal inside the filter; for example, O'Neil becomes 'O''Neil'.
                    myView.RowFilter = "Country = '" & MainWindow.ContestsDataSet.Countries.Rows(counter).Item(0).ToString.Replace("'", "''") & "'"
                    ' RSet pads the count to four characters on the left, for example 7 becomes "
                    ' 7", so counts of up to four digits line up in the column and sort correctly
                    ' as text.
                    ListViewType.Items(counter).SubItems.Add(RSet(CStr(myView.Count), 4))
                Next

                ' Edit, merge and delete work on artist rows only, so their buttons are off for
                ' countries.
                Me.ToolStripButton1.Enabled = False
                Me.ToolStripButton5.Enabled = False
                Me.ToolStripButton6.Enabled = False

                SelectedLabel.Text = "0 " & MainWindow.TranslateLine("TextCountriesSelected")
        End Select
        ListViewType.Sorting = SortOrder.Ascending
        ListViewType.Sort()
        ListViewType.EndUpdate()
        ' Status bar shows the total number of rows in the list.
        StatusStrip1.Items(0).Text = ListViewType.Items.Count & " " & MainWindow.TranslateLine("TextEntries")
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Selects exactly the artist rows with no entries in any role and clears the selection on
        ' all others. This leaves them ready for delete.
        If ListTypeHide.Text = "Artists" Then
            For iter = 0 To ListViewType.Items.Count - 1
                ListViewType.Items(iter).Selected = False
                If Unused(ListViewType.Items(iter)) Then
                    ListViewType.Items(iter).Selected = True
                End If
            Next
        End If
    End Sub


    Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog, and the caller
        ' receives OK.
        Me.DialogResult = DialogResult.OK
    End Sub

#Region "print"
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        PrintList()
    End Sub

    ''' <summary>
    ''' Fonts, margins and column positions are stored in fields here because the PrintPage handler
    ''' reads them on every page.
    ''' </summary>
    Sub PrintList()
        Dim pagewidth As Integer
        With PrintDocument1.DefaultPageSettings
            .Margins.Top = 15
            .Margins.Bottom = 20
        End With

        headfont = New Font("Arial", 16, FontStyle.Bold)
        tableFont = New Font("Arial", 10)
        titlefont = New Font("Arial", 12, FontStyle.Bold)
        ' Worked example: with a left margin of 100, a right margin of 100 and paper 827 wide,
        ' pagewidth is 627, X1 is 100, X2 is 220, and X3 is 220 + 313.5. Assigning that to an
        ' Integer rounds 533.5 to the even value 534, so W2 is 314.
        X1 = PrintDocument1.DefaultPageSettings.Margins.Left

        With PrintDocument1.DefaultPageSettings
            pagewidth = .PaperSize.Width - .Margins.Left - .Margins.Right
        End With
        X2 = X1 + 120 'W2 of header-footer
        X3 = X2 + pagewidth * 0.5 'Start of X3 column
        W1 = X2 - X1 ' W1 of list
        W2 = X3 - X2
        W3 = pagewidth - X3

        PrintPreviewDialog1.Document = PrintDocument1
        ' The preview runs the print events, so printing happens inside this modal call.
        PrintPreviewDialog1.ShowDialog()


        ' Reset after the preview closes, so the next print run starts at the first row again.
        itm = 0

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Every print run starts at the first row: the preview's, and the one its print button
        ' starts.
        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim line As String
        Dim w As Integer
        Dim charsfitted As Integer
        Dim linesfilled As Integer
        Dim namelines As Integer

        Dim linecount As Integer = 0
        Dim linesperpage As Single = 0
        ' Number of rows the page may take: the margin height, minus the heading and title heights
        ' and 70 more, divided by one table line plus 5. For example, a height of 1000 with font
        ' heights 26, 19 and 16 gives (1000 - 26 - 19 - 70) / 21, about 42.1, so rows 0 to 42 fit.
        linesperpage = ((e.MarginBounds.Height) - headfont.GetHeight(e.Graphics) - titlefont.GetHeight(e.Graphics) - ((70))) / (tableFont.GetHeight(e.Graphics) + 5)
        Y = PrintDocument1.DefaultPageSettings.Margins.Top

        'е.графикс, искать где находится узкая часть, рисовать с помощью дрейстринг этой строки в узком  месте, запоминать количество строк, для которых хватило, в следующий передавать номер итема до которого допечатали
        e.Graphics.DrawString(ListType2.Text, headfont, Brushes.Black, X1 + 250, Y)
        ' The column titles sit 50 below the top margin, and a rule is drawn 20 below them.
        Y = PrintDocument1.DefaultPageSettings.Margins.Top + 50

        'рисуем заголовок таблицы: наименование колонок
        With PrintDocument1.DefaultPageSettings
            e.Graphics.DrawLine(Pens.Black, .Margins.Left, Y + 20, .PaperSize.Width - .Margins.Right, Y + 20)
        End With
        ' Artist pages have four columns: number, surname, first name and the total of entries.
        ' Country pages have three: number, country and entries.
        If ListTypeHide.Text <> "Countries" Then
            e.Graphics.DrawString(MainWindow.TranslateLine("TextNumber"), titlefont, Brushes.Black, X1, Y)
            e.Graphics.DrawString(MainWindow.TranslateLine("TextLastName"), titlefont, Brushes.Black, X2 - 50, Y)
            e.Graphics.DrawString(MainWindow.TranslateLine("TextFirstName"), titlefont, Brushes.Black, X2 + 190, Y)
            e.Graphics.DrawString(MainWindow.TranslateLine("TextEntries"), titlefont, Brushes.Black, X2 + 360, Y)

        Else
            e.Graphics.DrawString(MainWindow.TranslateLine("TextNumber"), titlefont, Brushes.Black, X1, Y)
            e.Graphics.DrawString(MainWindow.TranslateLine("TextCountry"), titlefont, Brushes.Black, X2 - 50, Y)
            e.Graphics.DrawString(MainWindow.TranslateLine("TextEntries"), titlefont, Brushes.Black, X2 + 190, Y)
        End If

        Y += 30
        'печатаем таблицу
        Do While linecount < linesperpage
            If itm < ListViewType.Items.Count Then
                ' Row numbers carry on across pages because itm is not reset between pages.
                e.Graphics.DrawString(CStr(itm + 1), tableFont, Brushes.Black, X1, Y)
                line = ListViewType.Items(itm).Text
                Dim rectF1 As New RectangleF(X2 - 50, Y, W2, 80)
                e.Graphics.DrawString(line, tableFont, Brushes.Black, rectF1)

                line = ListViewType.Items(itm).SubItems(1).Text
                Dim rectF2 As New RectangleF(X2 + 190, Y, W2, 80)
                e.Graphics.DrawString(line, tableFont, Brushes.Black, rectF2)
                If ListTypeHide.Text <> "Countries" Then
                    ' The printed count for an artist is the sum of the three padded role counts,
                    ' for example "   2" + "   1" + "   0" gives "   3".
                    line = RSet(CStr(CInt(ListViewType.Items(itm).SubItems(2).Text) + CInt(ListViewType.Items(itm).SubItems(3).Text) + CInt(ListViewType.Items(itm).SubItems(4).Text)), 4)
                    Dim rectF4 As New RectangleF(X2 + 360, Y, W2, 80)
                    e.Graphics.DrawString(line, tableFont, Brushes.Black, rectF4)
                End If
                ' The row is as high as its longest wrapped text: the surname (or country) and the
                ' first name are each drawn W2 wide and 80 high.
                e.Graphics.MeasureString(ListViewType.Items(itm).Text, tableFont, New SizeF(W2, 80), New StringFormat, charsfitted, namelines)
                e.Graphics.MeasureString(ListViewType.Items(itm).SubItems(1).Text, tableFont, New SizeF(W2, 80), New StringFormat, charsfitted, linesfilled)
                linesfilled = Math.Max(linesfilled, namelines)
                w = Y
                ' For example, a surname that wraps to two lines with a font height of 16 moves Y
                ' down by 2 × 16 + 5 = 37.
                Y += linesfilled * tableFont.Height + 5
                Y = Math.Max(Y, w)
                itm += 1
                linecount += 1
            Else
                Exit Do
            End If
        Loop

        ' More pages are requested while any rows remain unprinted; the next PrintPage call goes
        ' on from itm.
        If itm < ListViewType.Items.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        e.Graphics.DrawString("", titlefont, Brushes.White, X2 + 240, Y + 105)

    End Sub
#End Region

#Region "buttons"
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Me.Cursor = Cursors.WaitCursor
        ' Only the first selected artist is opened for editing. The dialog reports which row it
        ' ended on through IndexNo, and that row receives the new names.
        If ListTypeHide.Text = "Artists" And ListViewType.SelectedItems.Count > 0 Then
            EditOnlyNames.DisplayOnlyNames(ListViewType.SelectedItems(0).Index, False, "")
            If EditOnlyNames.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ListViewType.Items(EditOnlyNames.IndexNo).Text = EditOnlyNames.LastNameText.Text
                ListViewType.Items(EditOnlyNames.IndexNo).SubItems(1).Text = EditOnlyNames.FirstNameText.Text
                ' ES.Persons, which the search lists from, takes the new names too.
                With ES.Persons.Find(Function(p) p.ID = CInt(EditOnlyNames.IDText.Text))
                    .Surname = EditOnlyNames.LastNameText.Text
                    .FirstName = EditOnlyNames.FirstNameText.Text
                End With
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ListViewType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewType.SelectedIndexChanged
        ' Keeps the selection counter in the status area up to date after every change of
        ' selection.
        Dim selectedlistindexes As ListView.SelectedIndexCollection = ListViewType.SelectedIndices
        If ListTypeHide.Text = "Artists" Then
            SelectedLabel.Text = selectedlistindexes.Count & " " & MainWindow.TranslateLine("TextArtistsSelected")
        Else
            SelectedLabel.Text = selectedlistindexes.Count & " " & MainWindow.TranslateLine("TextCountriesSelected")
        End If
    End Sub
#End Region

#Region "merge"
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' The first selected row is the artist that is kept. Every other selected artist's entries
        ' are moved to it, and those artists are then deleted.
        Dim artistrow As ContestsDataSet.ArtistsRow
        ' A merge needs at least two selected rows; with fewer it does nothing.
        If Not ListViewType.SelectedItems.Count < 2 Then
            If MsgBox(MainWindow.TranslateLine("TextEntriesReplaced") & " " & _
                      ListViewType.SelectedItems(0).Text & " " & ListViewType.SelectedItems(0).SubItems(1).Text & ". " & _
                      MainWindow.TranslateLine("TextSure"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.Yes Then
                Dim newstring As String = ""
                ' change artists ID in other tables

                Dim myView As New DataView(MainWindow.ContestsDataSet.MainEntries)
                Dim artistIDarray() As String
                Dim composerIDarray() As String
                Dim lyricistIDarray() As String

                ' Index 0 is skipped because it is the artist being kept.
                For a = 1 To ListViewType.SelectedItems.Count - 1
                    ' The filter finds the lists that hold the ID as one of their items, so the
                    ' list "3,7,12" is found for 7 and "17,3" is not.
                    myView.RowFilter = IDFilter("ArtistID", ListViewType.SelectedItems(a).SubItems(5).Text)
                    ' Each pass rewrites the first matching entry so it no longer holds the merged
                    ' ID. The filtered view then drops that entry, and myView(0) becomes the next
                    ' one, so the loop ends when no entry matches.
                    Do While myView.Count > 0
                        artistIDarray = Split(CStr(myView(0).Item(7)), ",")
                        For b = 0 To artistIDarray.Count - 1
                            ' Example: merging ID 7 into ID 3 turns the list "12,7" into "12,3".
                            ' The rebuilt string keeps the original order and commas.
                            If artistIDarray(b) = ListViewType.SelectedItems(a).SubItems(5).Text Then artistIDarray(b) = ListViewType.SelectedItems(0).SubItems(5).Text
                            If b = 0 Then
                                newstring = artistIDarray(b)
                            Else
                                newstring = newstring & "," & artistIDarray(b)
                            End If
                        Next
                        ' The kept artist's artist count goes up by one for each entry moved,
                        ' keeping its padded four-character form.
                        ListViewType.SelectedItems(0).SubItems(2).Text = RSet(CStr(CInt(ListViewType.SelectedItems(0).SubItems(2).Text) + 1), 4)
                        myView(0).BeginEdit()
                        myView(0).Item(7) = newstring
                        myView(0).EndEdit()
                    Loop
                    newstring = ""
                    myView.RowFilter = IDFilter("ComposerID", ListViewType.SelectedItems(a).SubItems(5).Text)
                    ' Same rewrite as above, for the composer list in column 8.
                    Do While myView.Count > 0
                        composerIDarray = Split(CStr(myView(0).Item(8)), ",")
                        For b = 0 To composerIDarray.Count - 1
                            If composerIDarray(b) = ListViewType.SelectedItems(a).SubItems(5).Text Then composerIDarray(b) = ListViewType.SelectedItems(0).SubItems(5).Text
                            If b = 0 Then
                                newstring = composerIDarray(b)
                            Else
                                newstring = newstring & "," & composerIDarray(b)
                            End If
                        Next
                        ' Composer count of the kept artist goes up once per moved entry.
                        ListViewType.SelectedItems(0).SubItems(3).Text = RSet(CStr(CInt(ListViewType.SelectedItems(0).SubItems(3).Text) + 1), 4)
                        myView(0).BeginEdit()
                        myView(0).Item(8) = newstring
                        myView(0).EndEdit()
                    Loop

                    newstring = ""
                    myView.RowFilter = IDFilter("LyricistID", ListViewType.SelectedItems(a).SubItems(5).Text)
                    ' Same rewrite again, for the lyricist list in column 9.
                    Do While myView.Count > 0
                        lyricistIDarray = Split(CStr(myView(0).Item(9)), ",")
                        For b = 0 To lyricistIDarray.Count - 1
                            If lyricistIDarray(b) = ListViewType.SelectedItems(a).SubItems(5).Text Then lyricistIDarray(b) = ListViewType.SelectedItems(0).SubItems(5).Text
                            If b = 0 Then
                                newstring = lyricistIDarray(b)
                            Else
                                newstring = newstring & "," & lyricistIDarray(b)
                            End If
                        Next
                        ListViewType.SelectedItems(0).SubItems(4).Text = RSet(CStr(CInt(ListViewType.SelectedItems(0).SubItems(4).Text) + 1), 4)
                        myView(0).BeginEdit()
                        myView(0).Item(9) = newstring
                        myView(0).EndEdit()
                    Loop
                    ' The merged artist's data row is looked up by the ID in sub-item 5 and marked
                    ' deleted. It is removed from the database when the Update below runs.
                    artistrow = MainWindow.ContestsDataSet.Artists.FindByID(CInt(ListViewType.SelectedItems(a).SubItems(5).Text))
                    ' ES.Persons, which the search lists from, loses the merged artist too.
                    ES.Persons.RemoveAll(Function(p) p.ID = artistrow.ID)
                    artistrow.Delete()
                Next
                ' ES.Persons takes the kept artist's new counts too.
                With ES.Persons.Find(Function(p) p.ID = CInt(ListViewType.SelectedItems(0).SubItems(5).Text))
                    .AsArtist = CInt(ListViewType.SelectedItems(0).SubItems(2).Text)
                    .AsComposer = CInt(ListViewType.SelectedItems(0).SubItems(3).Text)
                    .AsLyricist = CInt(ListViewType.SelectedItems(0).SubItems(4).Text)
                End With
                ' Walking backwards removes the merged rows from the highest selected position
                ' down, so the lower SelectedItems indexes still point at their rows. The kept row
                ' at index 0 stays.
                For a = ListViewType.SelectedItems.Count - 1 To 1 Step -1
                    ListViewType.Items(ListViewType.SelectedItems(a).Index).Remove()
                Next
                Try
                    ' The artist deletions and the rewritten entry lists are written back to the
                    ' database. Any failure shows the translated error with the exception message.
                    Me.Validate()
                    MainWindow.ArtistsBindingSource.EndEdit()
                    MainWindow.ArtistsTableAdapter.Update(MainWindow.ContestsDataSet.Artists)
                    MainWindow.MainEntriesBindingSource.EndEdit()
                    MainWindow.MainEntriesTableAdapter.Update(MainWindow.ContestsDataSet.MainEntries)

                    Me.Cursor = Cursors.WaitCursor
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    MsgBox(MainWindow.TranslateLine("TextOperationFailed") & vbCr & ex.Message, MsgBoxStyle.Critical, "Merge failed")
                End Try
            End If
        End If
        StatusStrip1.Items(0).Text = ListViewType.Items.Count & " " & MainWindow.TranslateLine("TextEntries")
    End Sub
#End Region

#Region "delete"
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' The data rows are deleted first, while the selected indexes still match the list rows,
        ' and the list rows are removed afterwards in a second pass.
        Dim selectedlistindexes As ListView.SelectedIndexCollection = ListViewType.SelectedIndices
        Dim artistrow As ContestsDataSet.ArtistsRow
        If selectedlistindexes.Count > 0 Then
            If MsgBox(MainWindow.TranslateLine("TextConfirmDeleteArtists"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                For Each i As Integer In selectedlistindexes
                    ' An artist who still appears in any entry is reported by name and left
                    ' untouched; the other selected artists are deleted.
                    If Not Unused(ListViewType.Items(i)) Then
                        MsgBox(Replace(MainWindow.TranslateLine("TextIUnableToDeleteEntriesExist"), "%%", ListViewType.Items(i).Text & " " & ListViewType.Items(i).SubItems(1).Text), MsgBoxStyle.Critical, "Error")
                    Else
                        artistrow = MainWindow.ContestsDataSet.Artists.FindByID(CInt(ListViewType.Items(i).SubItems(5).Text))
                        ' ES.Persons, which the search lists from, loses the artist too.
                        ES.Persons.RemoveAll(Function(p) p.ID = artistrow.ID)
                        artistrow.Delete()
                    End If
                Next
                ' Walking backwards keeps the indexes of rows not yet visited unchanged while rows
                ' are removed; artists that still have entries stay in the list, as in the data set.
                For a = ListViewType.Items.Count - 1 To 0 Step -1
                    If ListViewType.Items(a).Selected And Unused(ListViewType.Items(a)) Then
                        ListViewType.Items(a).Remove()
                    End If
                Next
                Try
                    ' After saving the deletions, the Artists table is reloaded from the database.
                    MainWindow.ArtistsTableAdapter.Update(MainWindow.ContestsDataSet.Artists)
                    MainWindow.ArtistsTableAdapter.Fill(MainWindow.ContestsDataSet.Artists)
                    MainWindow.ArtistsBindingSource.EndEdit()
                Catch ex As Exception
                    MsgBox(MainWindow.TranslateLine("TextOperationFailed") & vbCr & ex.Message, MsgBoxStyle.Critical, "Deletion failed")
                End Try
            End If
        End If
        StatusStrip1.Items(0).Text = ListViewType.Items.Count & " " & MainWindow.TranslateLine("TextEntries")
    End Sub
#End Region

#Region "functions"
    ''' <summary>
    ''' True for an artist row whose three counts (as artist, composer and lyricist) are all zero.
    ''' </summary>
    Private Function Unused(ByVal Row As ListViewItem) As Boolean
        ' The counts are stored in their RSet four-character form, so zero is compared as three
        ' spaces followed by 0.
        Return Row.SubItems(2).Text = "   0" And Row.SubItems(3).Text = "   0" And Row.SubItems(4).Text = "   0"
    End Function

    ''' <summary>
    ''' A row filter for the entries whose comma-separated ID list in Column holds ID as one of its
    ''' items: the whole list, its first, a middle or its last item.
    ''' </summary>
    Private Function IDFilter(ByVal Column As String, ByVal ID As String) As String
        ' For Column "ArtistID" and ID "7", this gives: ArtistID = '7' or ArtistID Like '7,*' or
        ' ArtistID Like '*,7,*' or ArtistID Like '*,7'.
        Return Column & " = '" & ID & "' or " & Column & " Like '" & ID & ",*' or " & Column & " Like '*," & ID & ",*' or " & Column & " Like '*," & ID & "'"
    End Function

    Private Sub FillLang()
        ' Window title and tooltips come from MainWindow's translation lookup.
        Me.Text = MainWindow.TranslateLine("TextViewCountriesParticipations")
        ToolStripButton1.ToolTipText = MainWindow.TranslateLine("TextEdit")
        ToolStripButton2.ToolTipText = MainWindow.TranslateLine("TextSelectUnused")
        ToolStripButton3.ToolTipText = MainWindow.TranslateLine("TextPrint")
        ToolStripButton4.ToolTipText = MainWindow.TranslateLine("TextExit")
        ToolStripButton5.ToolTipText = MainWindow.TranslateLine("TextMerge")
        ToolStripButton6.ToolTipText = MainWindow.TranslateLine("TextDelete")
        SearchToolStripTextBox.ToolTipText = MainWindow.TranslateLine("TextSearch")

    End Sub

    Private Sub SearchToolStripTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles SearchToolStripTextBox.KeyUp
        ' Searching runs only on Enter; pressing Enter with an empty box lists every artist again.
        If e.KeyCode = Keys.Enter Then
            SearchNames(SearchToolStripTextBox.Text)
        End If
    End Sub

    Private Sub SearchNames(whatname As String)
        'search name and fill listview
        Me.Cursor = Cursors.WaitCursor
        ListViewType.BeginUpdate()
        ListViewType.Items.Clear()
        ListViewType.Sorting = SortOrder.None
        ListViewType.Sort()
        If ES.Persons.Count > 0 Then
            For a = 0 To ES.Persons.Count - 1
                ' Matching is case-insensitive and on whole names only: "smith" finds Smith but
                ' not Smithson. It matches either the surname or the first name.
                If whatname = "" Or LCase(ES.Persons(a).Surname) = LCase(whatname) Or LCase(ES.Persons(a).FirstName) = LCase(whatname) Then
                    ListViewType.Items.Add(ES.Persons(a).Surname)
                    ' Sub-items are added in the same order as FillList's columns: first name, the
                    ' three padded counts, then the ID.
                    ListViewType.Items(ListViewType.Items.Count - 1).SubItems.Add(ES.Persons(a).FirstName)
                    ListViewType.Items(ListViewType.Items.Count - 1).SubItems.Add(RSet(CType(ES.Persons(a).AsArtist, String), 4))
                    ListViewType.Items(ListViewType.Items.Count - 1).SubItems.Add(RSet(CType(ES.Persons(a).AsComposer, String), 4))
                    ListViewType.Items(ListViewType.Items.Count - 1).SubItems.Add(RSet(CType(ES.Persons(a).AsLyricist, String), 4))
                    ListViewType.Items(ListViewType.Items.Count - 1).SubItems.Add(CType(ES.Persons(a).ID, String))
                End If
            Next
        End If
        ' The filled rows are sorted again once all of them have been added.
        ListViewType.Sorting = SortOrder.Ascending
        ListViewType.Sort()
        ListViewType.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub SearchToolStripTextBox_Click(sender As Object, e As EventArgs) Handles SearchToolStripTextBox.Click

    End Sub
#End Region

End Class
