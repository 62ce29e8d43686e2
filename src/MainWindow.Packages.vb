' Imports and exports contest packages, which are XML files holding one year's contest, the
' artists its entries name, and the entries themselves; the file also holds a few menu handlers
' and the scrolling lyrics display. ReadPackage streams a package into ContestsDataSet. It writes
' the contest, any new countries and any new artists to the database as it meets them, and it
' saves the entries only once the whole file is read. WritePackage builds the same layout from the
' dataset. The ArtistsListView on the Package form links the two steps of an import: Artist
' elements fill it with package-to-local ID pairs, and Entry elements translate their ID lists
' through it, so artists must come before the entries that name them.
Imports System.IO
Imports System.Xml
Imports LanveLin.My.Resources
Imports System.Globalization.CultureInfo

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter that ReadPackage and IdOfAddedArtist use to save new Countries and Artists rows,
    ''' refilling each table from the database right after the save.
    ''' </summary>
    Friend WithEvents CountriesTableAdapter As LanveLin.ContestsDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ArtistsTableAdapter As LanveLin.ContestsDataSetTableAdapters.ArtistsTableAdapter
    Friend WithEvents ArtistsBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Menu whose Tag holds "country@year" for the current entry; each of its drop-down items
    ''' carries a link or a file path in its own Tag.
    ''' </summary>
    Friend WithEvents EntryMenuMusic As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Imports a package file, asking before it overwrites an existing contest year. Every failure
    ''' path closes the reader, removes the wait notice and shows the failure message before it
    ''' returns.
    ''' </summary>
    Public Sub ReadPackage(ByVal WhatFile As String)
        Dim tmpContestRow As ContestsDataSet.ContestsRow
        Dim tmpCountryRow As ContestsDataSet.CountriesRow
        Dim tmpEntryRow As ContestsDataSet.MainEntriesRow
        ' Filtered views over the live dataset tables; their RowFilter is reset for each element
        ' to look up existing entries, artists and countries.
        Dim SearchEntryView As New DataView(ContestsDataSet.MainEntries)
        Dim tmpID As String = ""
        Dim tmpString As String = ""
        Dim CheckDoubleArtists As New DataView(ContestsDataSet.Artists)
        Dim CheckCountry As New DataView(ContestsDataSet.Countries)
        Dim DateValue As Date

        'Backup database just in case
        BackupOperations(1, RealDirectoryPath() & "LanveLin.mdb", RealDirectoryPath() & "Backups\Autobackup database " & DatePart(DateInterval.Day, Date.Now) & "-" & DatePart(DateInterval.Month, Date.Now) & "-" & DatePart(DateInterval.Year, Date.Now) & ".esb", True)

        'Waiting notice
        WaitProcedure(TranslateLine("TextUpdatePackage") & "...", True)

        ' Cleared first because the list is rebuilt as the package ID to local ID map for this
        ' import only. Each item holds last name, first name, package ID and local ID, in that
        ' order.
        Package.ArtistsListView.Items.Clear()

        'Open and read package
        Dim reader As XmlTextReader = New XmlTextReader(WhatFile)
        ' With no resolver, external DTDs and entities named in the package are not fetched.
        reader.XmlResolver = Nothing
        Do While (reader.Read())
            If reader.NodeType = XmlNodeType.Element Then
                Select Case reader.Name
                    Case "Contest"
                        If reader.AttributeCount > 0 Then
                            reader.MoveToAttribute("Year")
                            ' The Year attribute is converted implicitly to the table's key type;
                            ' a Contest element with no attributes is skipped entirely.
                            tmpContestRow = ContestsDataSet.Contests.FindByYear(reader.Value)
                            If Not tmpContestRow Is Nothing Then
                                ' Answering No abandons the whole import. Nothing has been written
                                ' yet at this point except the backup, as long as Contest is the
                                ' first element.
                                If MsgBox(TranslateLine("TextWantOverwriteContest"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Contest exists") = MsgBoxResult.No Then
                                    reader.Close()
                                    WaitProcedure("", False)
                                    MsgBox(TranslateLine("TextUpdateFailed"), MsgBoxStyle.Critical, "Update Failed")
                                    Exit Sub
                                Else
                                    ' The reader is still on the Year attribute here, so Value is
                                    ' the year that was just looked up.
                                    tmpContestRow.Year = reader.Value
                                    reader.MoveToAttribute("City")
                                    tmpContestRow.City = reader.Value
                                    reader.MoveToAttribute("Semifinal")
                                    If reader.Value <> "" Then
                                        ' Packages write dates with "/" whatever the culture,
                                        ' so "05/14/2016" reads as 14 May 2016 everywhere. A
                                        ' value that does not parse is stored as null and the
                                        ' import goes on.
                                        If Date.TryParseExact(reader.Value, "MM/dd/yyyy", InvariantCulture, Globalization.DateTimeStyles.None, DateValue) = False Then
                                            tmpContestRow.SetSemifinal_DateNull()
                                        Else
                                            tmpContestRow.Semifinal_Date = DateValue
                                        End If
                                    Else
                                        tmpContestRow.SetSemifinal_DateNull()
                                    End If
                                    reader.MoveToAttribute("Final")
                                    ' An empty Final attribute fails TryParseExact, so it becomes
                                    ' null without a separate empty check, unlike Semifinal.
                                    If Date.TryParseExact(reader.Value, "MM/dd/yyyy", InvariantCulture, Globalization.DateTimeStyles.None, DateValue) = False Then
                                        tmpContestRow.SetFinal_DateNull()
                                    Else
                                        tmpContestRow.Final_Date = DateValue
                                    End If
                                    reader.MoveToAttribute("Venue")
                                    tmpContestRow.Venue = reader.Value
                                    reader.MoveToAttribute("Presenters")
                                    tmpContestRow.Presenters = reader.Value
                                    reader.MoveToAttribute("Final_Act")
                                    If reader.Value <> "" Then
                                        tmpContestRow.Final_Act = reader.Value
                                    Else
                                        tmpContestRow.SetFinal_ActNull()
                                    End If
                                    Try
                                        Me.Validate()
                                        ContestsBindingSource.EndEdit()
                                        ' The contest is saved at once and the table is reloaded,
                                        ' so later lookups see the stored row.
                                        Me.ContestsTableAdapter.Update(Me.ContestsDataSet.Contests)
                                        Me.ContestsTableAdapter.Fill(Me.ContestsDataSet.Contests)
                                    Catch ex As Exception
                                        reader.Close()
                                        WaitProcedure("", False)
                                        MsgBox(TranslateLine("TextUpdateFailed") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Update Failed")
                                        Exit Sub
                                    End Try
                                End If
                            Else
                                ' A new contest row takes the same attributes; it joins the table
                                ' only inside the Try, so a failure leaves no half-filled row
                                ' behind.
                                tmpContestRow = CType(ContestsDataSet.Contests.NewRow(), ContestsDataSet.ContestsRow)
                                tmpContestRow.Year = reader.Value
                                reader.MoveToAttribute("City")
                                tmpContestRow.City = reader.Value
                                reader.MoveToAttribute("Semifinal")
                                If reader.Value <> "" Then
                                    If Date.TryParseExact(reader.Value, "MM/dd/yyyy", InvariantCulture, Globalization.DateTimeStyles.None, DateValue) = False Then
                                        tmpContestRow.SetSemifinal_DateNull()
                                    Else
                                        tmpContestRow.Semifinal_Date = DateValue
                                    End If
                                Else
                                    tmpContestRow.SetSemifinal_DateNull()
                                End If
                                reader.MoveToAttribute("Final")
                                If Date.TryParseExact(reader.Value, "MM/dd/yyyy", InvariantCulture, Globalization.DateTimeStyles.None, DateValue) = False Then
                                    tmpContestRow.SetFinal_DateNull()
                                Else
                                    tmpContestRow.Final_Date = DateValue
                                End If
                                reader.MoveToAttribute("Venue")
                                tmpContestRow.Venue = reader.Value
                                reader.MoveToAttribute("Presenters")
                                tmpContestRow.Presenters = reader.Value
                                reader.MoveToAttribute("Final_Act")
                                If reader.Value <> "" Then
                                    tmpContestRow.Final_Act = reader.Value
                                Else
                                    tmpContestRow.SetFinal_ActNull()
                                End If
                                Try
                                    Me.Validate()
                                    ContestsDataSet.Contests.Rows.Add(tmpContestRow)
                                    Me.ContestsTableAdapter.Update(Me.ContestsDataSet.Contests)
                                    Me.ContestsTableAdapter.Fill(Me.ContestsDataSet.Contests)
                                    ContestsBindingSource.EndEdit()
                                Catch ex As Exception
                                    reader.Close()
                                    WaitProcedure("", False)
                                    MsgBox(TranslateLine("TextUpdateFailed") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Update Failed")
                                    Exit Sub
                                End Try
                            End If
                        End If
                    ' Each Artist element adds one map item. The local ID comes from an existing
                    ' artist with the same name, or else from inserting a new one.
                    Case "Artist"
                        reader.MoveToAttribute("Last_Name")
                        Package.ArtistsListView.Items.Add(reader.Value)
                        reader.MoveToAttribute("First_Name")
                        ' SubItems(1) is the first name and SubItems(2) is the package's own ID
                        ' for this artist. Entry elements compare against SubItems(2).
                        Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems.Add(reader.Value)
                        reader.MoveToAttribute("ID")
                        Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems.Add(reader.Value)
                        ' Single quotes are doubled for the RowFilter literal, so O'Brien becomes
                        ' 'O''Brien'. With no first name, only the last name is compared, and any
                        ' stored artist with that last name matches.
                        If Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems(1).Text <> "" Then
                            CheckDoubleArtists.RowFilter = "[Last Name] = '" & Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).Text.Replace("'", "''") & "' and [First Name] = '" & Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems(1).Text.Replace("'", "''") & "'"
                        Else
                            CheckDoubleArtists.RowFilter = "[Last Name] = '" & Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).Text.Replace("'", "''") & "'"
                        End If
                        If CheckDoubleArtists.Count > 0 Then
                            ' Column 0 of the first matching row is taken as the local ID and
                            ' stored as SubItems(3).
                            Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems.Add(CheckDoubleArtists(0)(0))
                        Else
                            ' An empty result means the insert failed, and the import stops;
                            ' artists and countries saved before this point stay in the database.
                            tmpID = IdOfAddedArtist(Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).Text, Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems(1).Text)
                            If tmpID <> "" Then
                                Package.ArtistsListView.Items(Package.ArtistsListView.Items.Count - 1).SubItems.Add(tmpID)
                            Else
                                reader.Close()
                                WaitProcedure("", False)
                                MsgBox(TranslateLine("TextUpdateFailed"), MsgBoxStyle.Critical, "Update Failed")
                                Exit Sub
                            End If
                        End If
                    ' The entry row is built detached from the table. It is either added, or its
                    ' values are copied onto an existing row of the same year and country.
                    Case "Entry"
                        tmpEntryRow = CType(ContestsDataSet.MainEntries.NewRow(), ContestsDataSet.MainEntriesRow)
                        reader.MoveToAttribute("Year")
                        tmpEntryRow.Year = reader.Value
                        reader.MoveToAttribute("Position")
                        If reader.Value <> "" Then
                            tmpEntryRow.Position = reader.Value
                        Else
                            tmpEntryRow.SetPositionNull()
                        End If
                        reader.MoveToAttribute("Country")
                        tmpEntryRow.Country = reader.Value
                        ' The country name is checked against Countries, and a missing country is
                        ' inserted and saved at once, before the entry that names it is stored.
                        CheckCountry.RowFilter = "[Country Name] = '" & reader.Value.Replace("'", "''") & "'"
                        If CheckCountry.Count = 0 Then
                            tmpCountryRow = CType(ContestsDataSet.Countries.NewRow, ContestsDataSet.CountriesRow)
                            tmpCountryRow.Country_Name = reader.Value
                            Try
                                Me.Validate()
                                ContestsDataSet.Countries.Rows.Add(tmpCountryRow)
                                Me.CountriesTableAdapter.Update(Me.ContestsDataSet.Countries)
                                Me.CountriesTableAdapter.Fill(Me.ContestsDataSet.Countries)
                                CountriesBindingSource.EndEdit()
                            Catch ex As Exception
                                reader.Close()
                                WaitProcedure("", False)
                                MsgBox(TranslateLine("TextUpdateFailed") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Update Failed")
                                Exit Sub
                            End Try
                        End If
                        reader.MoveToAttribute("Title")
                        tmpEntryRow.SongTitle = reader.Value
                        reader.MoveToAttribute("Points")
                        If reader.Value <> "" Then
                            tmpEntryRow.Points = reader.Value
                        Else
                            tmpEntryRow.SetPointsNull()
                        End If
                        reader.MoveToAttribute("ArtistID")
                        tmpString = ""
                        ' Each ID in the package's list is looked up in SubItems(2) of the map,
                        ' and its SubItems(3) local ID is appended. Package IDs 12 and 40, mapped
                        ' to 7 and 103, give "7,103". IDs with no matching artist are dropped, and
                        ' the first match for each ID wins.
                        For i As Byte = 0 To GetSyntelestisTotal(reader.Value) - 1
                            For j As Integer = 0 To Package.ArtistsListView.Items.Count - 1
                                If Package.ArtistsListView.Items(j).SubItems(2).Text = GetSyntelestisID(reader.Value, i) Then
                                    If tmpString = "" Then
                                        tmpString = Package.ArtistsListView.Items(j).SubItems(3).Text
                                    Else
                                        tmpString = tmpString & "," & Package.ArtistsListView.Items(j).SubItems(3).Text
                                    End If
                                    Exit For
                                End If
                            Next
                        Next
                        ' ArtistID is stored even when empty, while empty composer and lyricist
                        ' lists below become null.
                        tmpEntryRow.ArtistID = tmpString
                        ' Same translation as for ArtistID, now for composers.
                        reader.MoveToAttribute("ComposerID")
                        tmpString = ""
                        For i As Byte = 0 To GetSyntelestisTotal(reader.Value) - 1
                            For j As Integer = 0 To Package.ArtistsListView.Items.Count - 1
                                If Package.ArtistsListView.Items(j).SubItems(2).Text = GetSyntelestisID(reader.Value, i) Then
                                    If tmpString = "" Then
                                        tmpString = Package.ArtistsListView.Items(j).SubItems(3).Text
                                    Else
                                        tmpString = tmpString & "," & Package.ArtistsListView.Items(j).SubItems(3).Text
                                    End If
                                    Exit For
                                End If
                            Next
                        Next
                        If tmpString = "" Then
                            tmpEntryRow.SetComposerIDNull()
                        Else
                            tmpEntryRow.ComposerID = tmpString
                        End If
                        ' Same translation again, for lyricists.
                        reader.MoveToAttribute("LyricistID")
                        tmpString = ""
                        For i As Byte = 0 To GetSyntelestisTotal(reader.Value) - 1
                            For j As Integer = 0 To Package.ArtistsListView.Items.Count - 1
                                If Package.ArtistsListView.Items(j).SubItems(2).Text = GetSyntelestisID(reader.Value, i) Then
                                    If tmpString = "" Then
                                        tmpString = Package.ArtistsListView.Items(j).SubItems(3).Text
                                    Else
                                        tmpString = tmpString & "," & Package.ArtistsListView.Items(j).SubItems(3).Text
                                    End If
                                    Exit For
                                End If
                            Next
                        Next
                        If tmpString = "" Then
                            tmpEntryRow.SetLyricistIDNull()
                        Else
                            tmpEntryRow.LyricistID = tmpString
                        End If
                        ' The package's SemiFinalNumber is stored in the Picture_1 column;
                        ' WritePackage reads it back from "Picture 1".
                        reader.MoveToAttribute("SemiFinalNumber")
                        If reader.Value <> "" Then
                            tmpEntryRow.Picture_1 = reader.Value
                        Else
                            tmpEntryRow.SetPicture_1Null()
                        End If
                        reader.MoveToAttribute("PositionSemiFinal")
                        If reader.Value <> "" Then
                            tmpEntryRow.PositionSemiFinal = reader.Value
                        Else
                            tmpEntryRow.SetPositionSemiFinalNull()
                        End If
                        reader.MoveToAttribute("PointsSemiFinal")
                        If reader.Value <> "" Then
                            tmpEntryRow.PointsSemiFinal = reader.Value
                        Else
                            tmpEntryRow.SetPointsSemiFinalNull()
                        End If
                        reader.MoveToAttribute("PlaceAppearSemiFinal")
                        If reader.Value <> "" Then
                            tmpEntryRow.PlaceAppearSemi = reader.Value
                        Else
                            tmpEntryRow.SetPlaceAppearSemiNull()
                        End If
                        reader.MoveToAttribute("PlaceAppearFinal")
                        If reader.Value <> "" Then
                            tmpEntryRow.PlaceAppearFinal = reader.Value
                        Else
                            tmpEntryRow.SetPlaceAppearFinalNull()
                        End If

                        'Check if the country exists the same year. If yes, overwrite, if not add new row.
                        SearchEntryView.RowFilter = "Year = '" & tmpEntryRow.Year & "' and Country = '" & tmpEntryRow.Country.Replace("'", "''") & "'"
                        ' Values are copied by column ordinal, and only ordinals 1 to 5, 7 to 9
                        ' and 11 to 14 are assigned. Ordinals 0, 6 and 10 keep their stored
                        ' values.
                        If SearchEntryView.Count > 0 Then
                            SearchEntryView(0)(1) = tmpEntryRow.Year
                            If tmpEntryRow.IsPositionNull Then
                                SearchEntryView(0)(2) = DBNull.Value
                            Else
                                SearchEntryView(0)(2) = tmpEntryRow.Position
                            End If
                            SearchEntryView(0)(3) = tmpEntryRow.Country
                            SearchEntryView(0)(4) = tmpEntryRow.SongTitle
                            If tmpEntryRow.IsPointsNull Then
                                SearchEntryView(0)(5) = DBNull.Value
                            Else
                                SearchEntryView(0)(5) = tmpEntryRow.Points
                            End If
                            SearchEntryView(0)(7) = tmpEntryRow.ArtistID
                            If tmpEntryRow.IsComposerIDNull Then
                                SearchEntryView(0)(8) = DBNull.Value
                            Else
                                SearchEntryView(0)(8) = tmpEntryRow.ComposerID
                            End If
                            If tmpEntryRow.IsLyricistIDNull Then
                                SearchEntryView(0)(9) = DBNull.Value
                            Else
                                SearchEntryView(0)(9) = tmpEntryRow.LyricistID
                            End If
                            If tmpEntryRow.IsPositionSemiFinalNull Then
                                SearchEntryView(0)(11) = DBNull.Value
                            Else
                                SearchEntryView(0)(11) = tmpEntryRow.PositionSemiFinal
                            End If
                            If tmpEntryRow.IsPointsSemiFinalNull Then
                                SearchEntryView(0)(12) = DBNull.Value
                            Else
                                SearchEntryView(0)(12) = tmpEntryRow.PointsSemiFinal
                            End If
                            If tmpEntryRow.IsPlaceAppearSemiNull Then
                                SearchEntryView(0)(13) = DBNull.Value
                            Else
                                SearchEntryView(0)(13) = tmpEntryRow.PlaceAppearSemi
                            End If
                            If tmpEntryRow.IsPlaceAppearFinalNull Then
                                SearchEntryView(0)(14) = DBNull.Value
                            Else
                                SearchEntryView(0)(14) = tmpEntryRow.PlaceAppearFinal
                            End If
                        Else
                            ' Added to the dataset only; the database write for entries happens
                            ' after the loop.
                            ContestsDataSet.MainEntries.Rows.Add(tmpEntryRow)
                        End If
                End Select
                ' Called once for every element read, whatever its name, after that element has
                ' been handled.
                WaitProcedure("", True, True)
            End If
        Loop
        reader.Close()

        'Remove waiting notice
        WaitProcedure("", False)

        'Update the table's info
        Me.MainEntriesTableAdapter.Update(Me.ContestsDataSet.MainEntries)
        Me.MainEntriesTableAdapter.Fill(Me.ContestsDataSet.MainEntries)
        MainEntriesBindingSource.EndEdit()

        'Give info about success
        SplashScreen.Hide()
        MsgBox(TranslateLine("TextUpdateDone"), MsgBoxStyle.Information, "Done")
    End Sub

    ''' <summary>
    ''' Inserts an artist and returns the new row's ID as text, or "" on any exception. An empty
    ''' first name is stored as null.
    ''' </summary>
    Public Function IdOfAddedArtist(ByVal LastName As String, ByVal FirstName As String) As String
        Dim tmpRow As ContestsDataSet.ArtistsRow

        tmpRow = CType(ContestsDataSet.Artists.NewRow(), ContestsDataSet.ArtistsRow)
        tmpRow.Last_Name = LastName
        If FirstName <> "" Then
            tmpRow.First_Name = FirstName
        Else
            tmpRow.SetFirst_NameNull()
        End If
        Try
            ContestsDataSet.Artists.Rows.Add(tmpRow)
            ' Saving and then refilling brings in the database-assigned ID.
            Me.ArtistsTableAdapter.Update(Me.ContestsDataSet.Artists)
            Me.ArtistsTableAdapter.Fill(Me.ContestsDataSet.Artists)
            ArtistsBindingSource.EndEdit()
            ' The last row after the refill is taken to be the one just inserted.
            tmpRow = Me.ContestsDataSet.Artists(Me.ContestsDataSet.Artists.Count - 1)
            Return tmpRow.ID.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Writes the contest of one year as a package, esc&lt;year&gt;.es4 in the program folder, in
    ''' the form ReadPackage reads: the Contest, then every Artist its entries name (composers and
    ''' lyricists too) with their database IDs, then its Entry elements. Every attribute is
    ''' written, "" standing for a null column. The Package window shows the progress, and its
    ''' button selects the file once it is written.
    ''' </summary>
    Public Sub WritePackage(ByVal WhatYear As String)
        ' The year text must convert to Short; it also keys the entries filter and the output file
        ' name.
        Dim ContestRow As ContestsDataSet.ContestsRow = ContestsDataSet.Contests.FindByYear(CShort(WhatYear))
        Dim EntriesView As New DataView(ContestsDataSet.MainEntries)
        Dim ArtistIDs As New List(Of String)
        Dim PackageFile As String = RealDirectoryPath() & "esc" & WhatYear & ".es4"

        Package.Show()
        Package.ProgressListBox.Items.Clear()
        Package.ProgressListBox.Items.Add(TranslateLine("TextCreateUpdate") & ": " & WhatYear)
        EntriesView.RowFilter = "Year = '" & WhatYear & "'"
        ' Sorting by ID fixes the order of both passes below, so entries are written in ascending
        ' ID order.
        EntriesView.Sort = "ID"
        For Each EntryView As DataRowView In EntriesView
            ' Collects distinct artist IDs from all three credit columns in first-seen order.
            ' ArtistID "7,103" with ComposerID "7" gives 7 then 103. Null columns and empty parts
            ' are skipped.
            For Each Column As String In {"ArtistID", "ComposerID", "LyricistID"}
                If Not IsDBNull(EntryView(Column)) Then
                    For Each ID As String In Split(CStr(EntryView(Column)), ",")
                        If ID <> "" And Not ArtistIDs.Contains(ID) Then ArtistIDs.Add(ID)
                    Next
                End If
            Next
        Next

        ' UTF-16, as the program's other XML files.
        Dim Writer As New XmlTextWriter(PackageFile, New System.Text.UnicodeEncoding())
        ' Indented with three spaces per level; ReadPackage reads element by element, so the
        ' layout does not matter to the import.
        Writer.Formatting = Formatting.Indented
        Writer.Indentation = 3
        Writer.WriteStartDocument()
        Writer.WriteStartElement("Package")
        Writer.WriteStartElement("Contest")
        Writer.WriteAttributeString("Year", WhatYear)
        Writer.WriteAttributeString("City", If(ContestRow.IsCityNull, "", ContestRow.City))
        ' The "MM/dd/yyyy" pattern ReadPackage parses, with "/" in any culture.
        Writer.WriteAttributeString("Semifinal", If(ContestRow.IsSemifinal_DateNull, "", ContestRow.Semifinal_Date.ToString("MM/dd/yyyy", InvariantCulture)))
        Writer.WriteAttributeString("Final", If(ContestRow.IsFinal_DateNull, "", ContestRow.Final_Date.ToString("MM/dd/yyyy", InvariantCulture)))
        Writer.WriteAttributeString("Venue", If(ContestRow.IsVenueNull, "", ContestRow.Venue))
        Writer.WriteAttributeString("Presenters", If(ContestRow.IsPresentersNull, "", ContestRow.Presenters))
        Writer.WriteAttributeString("Final_Act", If(ContestRow.IsFinal_ActNull, "", ContestRow.Final_Act))
        Writer.WriteEndElement()

        ' Artists are written before any Entry so ReadPackage has its map filled before it
        ' translates entry IDs.
        For Each ID As String In ArtistIDs
            Dim Artist As ContestsDataSet.ArtistsRow = ContestsDataSet.Artists.FindByID(CInt(ID))
            ' IDs with no row in Artists get no element; entries naming them lose those IDs on
            ' import.
            If Artist IsNot Nothing Then
                Writer.WriteStartElement("Artist")
                Writer.WriteAttributeString("Last_Name", If(Artist.IsLast_NameNull, "", Artist.Last_Name))
                Writer.WriteAttributeString("First_Name", If(Artist.IsFirst_NameNull, "", Artist.First_Name))
                ' The local database ID is written as the package ID, and the entry columns below
                ' carry the same IDs, so the two match on import.
                Writer.WriteAttributeString("ID", ID)
                Writer.WriteEndElement()
            End If
        Next
        ' The count shown is the number of distinct IDs collected, including any with no Artists
        ' row.
        Package.ProgressListBox.Items.Add(TranslateLine("TextArtists") & ": " & ArtistIDs.Count)

        ' Package attribute and MainEntries column of each Entry attribute, in ReadPackage's order.
        Dim EntryAttributes As String(,) = {{"Year", "Year"}, {"Position", "Position"}, {"Country", "Country"}, {"Title", "SongTitle"}, {"Points", "Points"}, {"ArtistID", "ArtistID"}, {"ComposerID", "ComposerID"}, {"LyricistID", "LyricistID"}, {"SemiFinalNumber", "Picture 1"}, {"PositionSemiFinal", "PositionSemiFinal"}, {"PointsSemiFinal", "PointsSemiFinal"}, {"PlaceAppearSemiFinal", "PlaceAppearSemi"}, {"PlaceAppearFinal", "PlaceAppearFinal"}}
        For Each EntryView As DataRowView In EntriesView
            Writer.WriteStartElement("Entry")
            For i As Integer = 0 To EntryAttributes.GetUpperBound(0)
                ' A null column's DBNull converts to "", matching the empty-means-null rule in
                ' ReadPackage.
                Writer.WriteAttributeString(EntryAttributes(i, 0), EntryView(EntryAttributes(i, 1)).ToString)
            Next
            Writer.WriteEndElement()
        Next
        Package.ProgressListBox.Items.Add(TranslateLine("TextEntries") & ": " & EntriesView.Count)

        ' Closes the Package root element before the writer is closed.
        Writer.WriteEndElement()
        Writer.Close()
        Package.ProgressListBox.Items.Add(TranslateLine("TextOperationSucceed"))
        Package.FilenameLabel.Text = PackageFile
        ' The file now exists, so the button that uses it is enabled.
        Package.Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Expects at least one contest selected in ContestsListView, and takes the first selected
    ''' item's text as the year.
    ''' </summary>
    Private Sub PackageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PackageToolStripMenuItem.Click
        WritePackage(ContestsListView.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' Opens the language download page with the system's default handler; any failure shows a
    ''' fixed message instead of an exception.
    ''' </summary>
    Private Sub LanguagesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("http://songs-app.example/Download-Languages.php")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    ''' <summary>
    ''' The page is opened only when the user answers Yes; a failure to start it is reported the
    ''' same way as for the languages link.
    ''' </summary>
    Private Sub DonationMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonationMenuItem.Click
        Try
            If MsgBox(TranslateLine("TextDonationMessage"), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Donation Information") = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start("http://songs-app.example/")
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Private Sub DataErrorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataErrorToolStripMenuItem.Click
        ErrorReport.Show()
    End Sub

    ''' <summary>
    ''' Selecting all on click means typing replaces the previous search text.
    ''' </summary>
    Private Sub ToolStripSearchText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSearchText.Click
        Me.ToolStripSearchText.SelectAll()
    End Sub

    ''' <summary>
    ''' Opens the clicked item's link or file, then shows lyrics for the entry named in the menu's
    ''' Tag. A Tag of "Sweden@2012" gives country Sweden and year 2012.
    ''' </summary>
    Private Sub EntryMenuMusic_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles EntryMenuMusic.DropDownItemClicked
        Dim CountryAndYear() As String = Split(EntryMenuMusic.Tag, "@")

        ' Links are tried first, before the file check, since a link is not a path on disk.
        If IsURL(e.ClickedItem.Tag) Then
            Me.Cursor = Cursors.WaitCursor
            Process.Start(e.ClickedItem.Tag)
            ' Arguments are swapped from the Tag's order because DisplayScrolledLyrics takes the
            ' year first.
            DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
            Me.Cursor = Cursors.Default
        ElseIf My.Computer.FileSystem.FileExists(e.ClickedItem.Tag) Then
            Me.Cursor = Cursors.WaitCursor
            Process.Start(e.ClickedItem.Tag)
            DisplayScrolledLyrics(CountryAndYear(1), CountryAndYear(0))
            Me.Cursor = Cursors.Default
        Else
            ' The path is shown in the message so the user can see which file is missing.
            MsgBox(TranslateLine("TextFileNotFound") & vbNewLine & e.ClickedItem.Tag, MsgBoxStyle.Critical, "File not found")
        End If
    End Sub

    ''' <summary>
    ''' Shows the lyrics window only when ShowLyricsWin is on and a
    ''' Countries\&lt;country&gt;\&lt;year&gt;.txt file exists under the program folder; otherwise
    ''' it does nothing.
    ''' </summary>
    Public Sub DisplayScrolledLyrics(ByVal whatyear As String, ByVal whatcountry As String)
        If ShowLyricsWin And My.Computer.FileSystem.FileExists(RealDirectoryPath() & "Countries\" & whatcountry & "\" & whatyear & ".txt") Then
            LyricsDisplay.ReadLyrics(whatyear, whatcountry)
            LyricsDisplay.Text = TranslateLine("TextLyrics") & " " & whatcountry & " (" & whatyear & ")"
            LyricsDisplay.Show()
            ' The scroll timer ticks every 100 ms and starts after the window is shown.
            LyricsDisplay.ScrollTimer.Interval = 100
            LyricsDisplay.ScrollTimer.Start()
        End If
    End Sub

End Class
