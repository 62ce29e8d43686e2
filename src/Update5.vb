''' <summary>
''' Exports the contest data held in ContestsDataSet to an XML file, and adds one ES.PersonsList per
''' artist row to ES.Persons. The click handler does all the work in one pass. It writes a single
''' root element that holds attribute-only Name, Country, Contest and Entry elements, in that order,
''' one per table row. Artists, Countries and Contests are read as already loaded, while MainEntries
''' is refilled from its table adapter just before its rows are written. Null columns become empty
''' attributes, except the semifinal number, which becomes 0.
''' </summary>
Public Class Update5

    Private Sub MainEntriesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainEntriesButton.Click
        Dim i As Integer = 0
        Dim Artist As ES.PersonsList
        ' An empty Artists table skips the loop. Nothing in this handler clears ES.Persons before
        ' adding, so each click appends every artist again.
        While i <= Me.ContestsDataSet.Artists.Rows.Count - 1
            Artist = New ES.PersonsList
            Artist.Surname = Me.ContestsDataSet.Artists.Rows(i).Item(1).ToString
            Artist.FirstName = Me.ContestsDataSet.Artists.Rows(i).Item(2).ToString
            ' Column 0 must hold integer text in every row. A null ID gives an empty string, which
            ' makes CInt throw before the XML file is opened.
            Artist.ID = CInt(Me.ContestsDataSet.Artists.Rows(i).Item(0).ToString)
            ES.Persons.Add(Artist)
            i += 1
        End While
        'Create XML Data
        ' Writes UTF-16 and replaces any existing allentries.xml in that folder.
        Dim newxmlFile As New System.Xml.XmlTextWriter(ES.ES5DirectoryPath() & "\allentries.xml", New System.Text.UnicodeEncoding)
        ' Each nesting level is indented by three spaces, so Name and the other elements sit three
        ' spaces inside the root.
        newxmlFile.Formatting = System.Xml.Formatting.Indented
        newxmlFile.Indentation = 3
        newxmlFile.WriteStartDocument()
        Dim oMainEntriesRow As ContestsDataSet.MainEntriesRow
        ' This root element stays open until the WriteEndElement just before Close, so every
        ' element written below nests inside it.
        newxmlFile.WriteStartElement("ES5Database")

        'Write Artists

        Dim ArtistIndex As Integer = 0
        While ArtistIndex <= Me.ContestsDataSet.Artists.Rows.Count - 1
            newxmlFile.WriteStartElement("Name")
            ' The column positions match the ES.Persons loop above: 0 is the ID, 1 the surname and
            ' 2 the first name.
            newxmlFile.WriteAttributeString("ID", Me.ContestsDataSet.Artists.Rows(ArtistIndex).Item(0).ToString)
            newxmlFile.WriteAttributeString("Surname", Me.ContestsDataSet.Artists.Rows(ArtistIndex).Item(1).ToString)
            newxmlFile.WriteAttributeString("Firstname", Me.ContestsDataSet.Artists.Rows(ArtistIndex).Item(2).ToString)
            newxmlFile.WriteEndElement()
            ArtistIndex += 1
        End While

        'Write Countries

        Dim CountryIndex As Integer = 0
        While CountryIndex <= Me.ContestsDataSet.Countries.Rows.Count - 1
            newxmlFile.WriteStartElement("Country")
            newxmlFile.WriteAttributeString("Name", Me.ContestsDataSet.Countries.Rows(CountryIndex).Item(0).ToString)
            newxmlFile.WriteEndElement()
            CountryIndex += 1
        End While

        'Write Contests

        Dim ContestIndex As Integer = 0
        While ContestIndex <= Me.ContestsDataSet.Contests.Rows.Count - 1
            newxmlFile.WriteStartElement("Contest")
            newxmlFile.WriteAttributeString("Year", Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(0).ToString)
            newxmlFile.WriteAttributeString("City", Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(1).ToString)
            ' The null check is needed because CDate on a DBNull value throws. A missing date is
            ' written as an empty attribute rather than being left out, so every Contest element
            ' carries the same set of attributes.
            If Not IsDBNull(Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(2)) Then
                ' Dates are written with a slash in any culture, so 19 May 2009 gives 05/19/2009.
                newxmlFile.WriteAttributeString("SemifinalDate", CDate(Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(2)).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture))
            Else
                newxmlFile.WriteAttributeString("SemifinalDate", "")
            End If
            If Not IsDBNull(Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(3)) Then
                newxmlFile.WriteAttributeString("FinalDate", CDate(Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(3)).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture))
            Else
                newxmlFile.WriteAttributeString("FinalDate", "")
            End If
            newxmlFile.WriteAttributeString("Venue", Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(4).ToString)
            newxmlFile.WriteAttributeString("Presenters", Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(5).ToString)
            newxmlFile.WriteAttributeString("FinalAct", Me.ContestsDataSet.Contests.Rows(ContestIndex).Item(6).ToString)
            newxmlFile.WriteEndElement()
            ContestIndex += 1
        End While
        ' Only MainEntries is reloaded here; the other three tables are written from whatever they
        ' already held.
        Me.MainEntriesTableAdapter.Fill(Me.ContestsDataSet.MainEntries)
        Dim EntryIndex As Integer = 0
        While EntryIndex <= Me.ContestsDataSet.MainEntries.Count - 1
            oMainEntriesRow = Me.ContestsDataSet.MainEntries.Item(EntryIndex)
            newxmlFile.WriteStartElement("Entry")
            ' The row's values are turned into attribute text by Visual Basic's implicit
            ' conversion.
            newxmlFile.WriteAttributeString("Year", oMainEntriesRow.Year)
            newxmlFile.WriteAttributeString("Country", oMainEntriesRow.Country)
            newxmlFile.WriteAttributeString("SongTitle", oMainEntriesRow.SongTitle)
            ' Artist, Composer and Lyricist hold numeric IDs that match the ID attribute of the
            ' Name elements, not names.
            newxmlFile.WriteAttributeString("Artist", oMainEntriesRow.ArtistID)
            newxmlFile.WriteAttributeString("Composer", oMainEntriesRow.ComposerID)
            newxmlFile.WriteAttributeString("Lyricist", oMainEntriesRow.LyricistID)
            ' Typed row properties throw when their column is null, so each nullable column is
            ' tested with its Is...Null method before it is read.
            If oMainEntriesRow.IsPicture_1Null = True Then
                ' Unlike the other nullable columns, a null Picture_1 gives "0" instead of an
                ' empty string.
                newxmlFile.WriteAttributeString("SemifinalNumber", 0)
            Else
                newxmlFile.WriteAttributeString("SemifinalNumber", oMainEntriesRow.Picture_1)
            End If
            If Not oMainEntriesRow.IsPlaceAppearSemiNull Then
                newxmlFile.WriteAttributeString("AppearSemi", oMainEntriesRow.PlaceAppearSemi)
            Else
                newxmlFile.WriteAttributeString("AppearSemi", "")
            End If
            If Not oMainEntriesRow.IsPositionSemiFinalNull Then
                newxmlFile.WriteAttributeString("PositionSemi", oMainEntriesRow.PositionSemiFinal)
            Else
                newxmlFile.WriteAttributeString("PositionSemi", "")
            End If
            If Not oMainEntriesRow.IsPointsSemiFinalNull Then
                newxmlFile.WriteAttributeString("PointsSemi", oMainEntriesRow.PointsSemiFinal)
            Else
                newxmlFile.WriteAttributeString("PointsSemi", "")
            End If
            If Not oMainEntriesRow.IsPlaceAppearFinalNull Then
                newxmlFile.WriteAttributeString("Appear", oMainEntriesRow.PlaceAppearFinal)
            Else
                newxmlFile.WriteAttributeString("Appear", "")
            End If
            If Not oMainEntriesRow.IsPositionNull Then
                newxmlFile.WriteAttributeString("Position", oMainEntriesRow.Position)
            Else
                newxmlFile.WriteAttributeString("Position", "")
            End If
            If Not oMainEntriesRow.IsPointsNull Then
                newxmlFile.WriteAttributeString("Points", oMainEntriesRow.Points)
            Else
                newxmlFile.WriteAttributeString("Points", "")
            End If
            newxmlFile.WriteEndElement()
            EntryIndex += 1
        End While
        ' This closes the root element. Close then flushes the writer and releases the file, so
        ' the success message appears only after the whole document is on disk.
        newxmlFile.WriteEndElement()
        newxmlFile.Close()
        MsgBox("Εξαγωγή σε XML ολοκληρώθηκε", MsgBoxStyle.Information, "Done")
    End Sub
End Class
