' Manages the picture list of the entry editor and loads one contest entry into the form. Pictures
' come in three ways: a multi-select file dialog, a link dialog, or a drop onto the list. Each way
' appends a ListView item with an empty subitem and an empty Tag, while DisplayEntry fills the
' picture, music and video lists from Multimedia rows and stores each row's first column as the
' Tag. DisplayEntry reads one MainEntries row by ID, calls SetUpWindow, and fills the contributor
' lists, contest results, lyrics, notes and the three multimedia lists. The shared flag
' URLFromDrag is true only while a dropped link passes through MultimediaOpsAddOnlinePicture, so
' that no link dialog opens for it.
Imports System.Windows.Forms.ListView
Imports System.IO
Imports System.Text
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data
Imports System.Linq

Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

#Region "Pictures-Multimedia"

    ''' <summary>
    ''' Lets the user pick several picture files and appends each one whose FilenameSeparated name
    ''' MultimediaFileExists rejects as not yet present. Picking a file already in the list adds
    ''' nothing for it. Each name becomes the item's text and tooltip.
    ''' </summary>
    Private Sub MultimediaOpsAddPicture()
        Dim newStream As Stream = Nothing
        Dim I As Integer
        OpenFileDialog1.Filter = FilesSupportedPic
        OpenFileDialog1.Title = "LanveLin: " & MainWindow.TranslateLine("TextChooseFile")
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The stream is only tested for Nothing and closed, never read, so opening it
                ' checks that the selection can be opened before the loop works through FileNames.
                newStream = OpenFileDialog1.OpenFile()
                If Not newStream Is Nothing Then
                    For I = 0 To OpenFileDialog1.FileNames.Count - 1
                        If MultimediaFileExists(FilenameSeparated(OpenFileDialog1.FileNames(I), "Picture")) = False Then
                            PicturesThumbnails.Items.Add(FilenameSeparated(OpenFileDialog1.FileNames(I), "Picture"))
                            PicturesThumbnails.Items.Item(PicturesThumbnails.Items.Count - 1).ToolTipText = FilenameSeparated(OpenFileDialog1.FileNames(I), "Picture")
                            PicturesThumbnails.Items.Item(PicturesThumbnails.Items.Count - 1).SubItems.Add("")
                            PicturesThumbnails.Items.Item(PicturesThumbnails.Items.Count - 1).Tag = ""
                        End If
                    Next I
                End If

            Catch Ex As Exception
                ' Any exception lands here, including one from opening the file. Items appended
                ' before the exception stay in the list.
                MessageBox.Show(MainWindow.TranslateLine("TextNotReadFromFile") & ": " & Ex.Message)
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If Not (newStream Is Nothing) Then
                    newStream.Close()
                End If
            End Try
            ' The cursor is reset after End Try, so it returns to normal after an error message as
            ' well.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Edit and delete pass the picture list to the shared multimedia helpers, which the other
    ''' media lists can also use.
    ''' </summary>
    Private Sub MultimediaOpsEditPicture()
        MultimediaOpsEdit(PicturesThumbnails)
    End Sub

    Private Sub MultimediaOpsDeletePicture()
        MultimediaOpsDelete(PicturesThumbnails)
    End Sub

    ''' <summary>
    ''' True when AddOnline holds a link: a dragged one is already in its box, so the dialog is
    ''' shown only when no link came from a drag.
    ''' </summary>
    Private Function OnlineLinkGiven() As Boolean
        If URLFromDrag Then Return True
        AddOnline.ClearAll()
        Return AddOnline.ShowDialog() = DialogResult.OK
    End Function

    Private Sub MultimediaOpsAddOnlinePicture()
        If Not OnlineLinkGiven() Then Exit Sub
        ' The link is always read from AddPictureURLTextBox, whether DragDrop filled it or the
        ' user typed it into the dialog.
        AddLink(PicturesThumbnails, AddOnline.AddPictureURLTextBox.Text, "")
    End Sub

    ''' <summary>
    ''' DialogResult is set before Close, so a caller that used ShowDialog sees Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PicturesThumbnails_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicturesThumbnails.DoubleClick
        MultimediaOpsEditPicture()
    End Sub

    ''' <summary>
    ''' Text that IsURL accepts is handled as an online picture, and the handler returns. Any other
    ''' drop is treated as a list of files.
    ''' </summary>
    Private Sub PicturesThumbnails_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PicturesThumbnails.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If IsURL(e.Data.GetData("Text").ToString) Then
                AddOnline.ClearAll()
                ' The flag is true for this one call only, so OnlineLinkGiven skips the dialog. It
                ' is reset afterwards, so later adds from the menu show the dialog again.
                URLFromDrag = True
                AddOnline.AddPictureURLTextBox.Text = e.Data.GetData("Text").ToString
                MultimediaOpsAddOnlinePicture()
                URLFromDrag = False
                Exit Sub
            End If
        End If
        ' With no FileDrop data, GetData returns Nothing and All throws on it. The Catch then
        ' shows the same unsupported-format message.
        Try
            ' Every dropped name must have an extension of FilesSupportedPicLite, the formats the
            ' open dialog offers; "photo.jpeg" is not one of them and is refused.
            If CType(e.Data.GetData(DataFormats.FileDrop), String()).All(Function(Dropped) FilesSupportedPicLite.Split("|"c).Contains("*" & UCase(Path.GetExtension(Dropped)))) Then

                ' The drop kind and the dropped names are stored in shared fields before the
                ' DroppedOperation menu opens at the mouse position.
                DropWhat = 1
                DropFilename = CType(e.Data.GetData(DataFormats.FileDrop), String())
                Me.DroppedOperation.Show(Cursor.Position)
            Else
                MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
            End If
        Catch Ex As Exception
            MsgBox(MainWindow.TranslateLine("TextFormatNotSupported"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "File not supported")
        End Try
    End Sub

    Private Sub PicturesThumbnails_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PicturesThumbnails.DragEnter
        ' Files, HTML and plain text get the Copy effect; DragDrop checks for a text link first.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Or e.Data.GetDataPresent(DataFormats.Html) Or e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Delete is acted on when the key is released, and it goes through the same helper as the menu
    ''' command.
    ''' </summary>
    Private Sub PicturesThumbnails_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PicturesThumbnails.KeyUp
        If e.KeyCode = Keys.Delete Then
            MultimediaOpsDeletePicture()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Searches ArtistTextHidden for an item whose text matches the double-clicked name and opens
    ''' EditOnlyNames with that item's second column. Every matching item opens it, not just the
    ''' first.
    ''' </summary>
    Private Sub EditArtist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtistText.DoubleClick
        For I As Integer = 0 To ArtistTextHidden.Items.Count - 1
            If ArtistTextHidden.Items(I).Text = ArtistText.SelectedItems(0).Text Then
                EditOnlyNames.DisplayOnlyNames(ArtistTextHidden.Items(I).SubItems(1).Text, True, "")
                EditOnlyNames.Show()
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Composer names are looked up in the same ArtistTextHidden list as artists.
    ''' </summary>
    Private Sub EditComposer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComposerText.DoubleClick
        For I As Integer = 0 To ArtistTextHidden.Items.Count - 1
            If ArtistTextHidden.Items(I).Text = ComposerText.SelectedItems(0).Text Then
                EditOnlyNames.DisplayOnlyNames(ArtistTextHidden.Items(I).SubItems(1).Text, True, "")
                EditOnlyNames.Show()
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Lyricist names are also looked up in ArtistTextHidden.
    ''' </summary>
    Private Sub EditLyricist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LyricistText.DoubleClick
        For I As Integer = 0 To ArtistTextHidden.Items.Count - 1
            If ArtistTextHidden.Items(I).Text = LyricistText.SelectedItems(0).Text Then
                EditOnlyNames.DisplayOnlyNames(ArtistTextHidden.Items(I).SubItems(1).Text, True, "")
                EditOnlyNames.Show()
            End If
        Next I
    End Sub

    ''' <summary>
    ''' FindByID gives Nothing for an unknown ID, and the first field read from Item then throws, so
    ''' IDNumber must exist in MainEntries.
    ''' </summary>
    Public Sub DisplayEntry(ByVal IDNumber As Integer)
        Dim TempArtist As ContestsDataSet.ArtistsRow
        Dim Item As ContestsDataSet.MainEntriesRow = MainWindow.ContestsDataSet.MainEntries.FindByID(IDNumber)
        Dim I As Integer

        Dim J As Integer
        Dim MyView As DataView

        SetUpWindow()

        IDText.Text = IDNumber
        SongTitleText.Text = Item.SongTitle
        YearText.Text = CStr(Item.Year)
        CountriesComboBox.Text = Item.Country

        If Not Item.IsArtistIDNull Then
            ' ArtistID packs several contributor IDs, which are read one at a time through
            ' GetSyntelestisTotal and GetSyntelestisID. IDs with no Artists row are skipped. A row
            ' with first name "A" and last name "B" shows as "A B", or just "B" when the first
            ' name is null, and its ID goes into the subitem.
            For I = 0 To GetSyntelestisTotal(Item.ArtistID) - 1
                TempArtist = MainWindow.ContestsDataSet.Artists.FindByID(GetSyntelestisID(Item.ArtistID, I))
                If (Not TempArtist Is Nothing) Then
                    If TempArtist.IsFirst_NameNull Then
                        ArtistText.Items.Add(TempArtist.Last_Name)
                    Else
                        ArtistText.Items.Add(TempArtist.First_Name & " " & TempArtist.Last_Name)
                    End If
                    ArtistText.Items.Item(ArtistText.Items.Count - 1).SubItems.Add(GetSyntelestisID(Item.ArtistID, I))
                End If
            Next I
        End If

        ' Composers are built the same way from ComposerID.
        If Not Item.IsComposerIDNull Then
            For I = 0 To GetSyntelestisTotal(Item.ComposerID) - 1
                TempArtist = MainWindow.ContestsDataSet.Artists.FindByID(GetSyntelestisID(Item.ComposerID, I))
                If (Not TempArtist Is Nothing) Then
                    If TempArtist.IsFirst_NameNull Then
                        ComposerText.Items.Add(TempArtist.Last_Name)
                    Else
                        ComposerText.Items.Add(TempArtist.First_Name & " " & TempArtist.Last_Name)
                    End If
                    ComposerText.Items.Item(ComposerText.Items.Count - 1).SubItems.Add(GetSyntelestisID(Item.ComposerID, I))
                End If
            Next I
        End If

        ' Lyricists are built the same way from LyricistID.
        If Not Item.IsLyricistIDNull Then
            For I = 0 To GetSyntelestisTotal(Item.LyricistID) - 1
                TempArtist = MainWindow.ContestsDataSet.Artists.FindByID(GetSyntelestisID(Item.LyricistID, I))
                If (Not TempArtist Is Nothing) Then
                    If TempArtist.IsFirst_NameNull Then
                        LyricistText.Items.Add(TempArtist.Last_Name)
                    Else
                        LyricistText.Items.Add(TempArtist.First_Name & " " & TempArtist.Last_Name)
                    End If
                    LyricistText.Items.Item(LyricistText.Items.Count - 1).SubItems.Add(GetSyntelestisID(Item.LyricistID, I))
                End If
            Next I
        End If

        ' Appearance places are set only when present. The null-position branches below zero them.
        If Not Item.IsPlaceAppearSemiNull Then
            PlaceAppearSemiNumeric.Value = Item.PlaceAppearSemi
        End If
        If Not Item.IsPlaceAppearFinalNull Then
            PlaceAppearFinalNumeric.Value = Item.PlaceAppearFinal
        End If

        GroupBox2.Text = MainWindow.TranslateLine("TextSemi")
        ' A null semi-final position means the entry had no semi-final. Position, points and place
        ' are zeroed, and the checkbox is cleared.
        If Not Item.IsPositionSemiFinalNull Then
            PositionNumeric.Value = Item.PositionSemiFinal
            PointsNumeric.Value = Item.PointsSemiFinal
        Else
            PositionNumeric.Value = 0
            PointsNumeric.Value = 0
            GoesSemiCheckBox.Checked = False
            PlaceAppearSemiNumeric.Value = 0
        End If

        GroupBox6.Text = MainWindow.TranslateLine("TextFinal")
        ' The final works the same way, keyed on a null Position.
        If Not Item.IsPositionNull Then
            PositionNumeric2.Value = Item.Position
            PointsNumeric2.Value = Item.Points
        Else
            PositionNumeric2.Value = 0
            PointsNumeric2.Value = 0
            GoesFinalCheckBox.Checked = False
            PlaceAppearFinalNumeric.Value = 0
        End If

        ' Lyrics are read as UTF-8 from Countries\<country>\<year>.txt under RealDirectoryPath,
        ' for example Countries\X\2010.txt. Dir returns "" when the file is missing, and then the
        ' text box is left unchanged.
        If Not Dir(RealDirectoryPath() & "Countries\" & Item.Country & "\" & Item.Year & ".txt") = "" Then
            LyricsText.Text = My.Computer.FileSystem.ReadAllText(RealDirectoryPath() & "Countries\" & Item.Country & "\" & Item.Year & ".txt", Encoding.UTF8)
        End If

        If Not Item.IsTypeIDNull Then
            ' TrackBar1.Value throws if TypeID is outside the trackbar's Minimum to Maximum range.
            ' When TypeID is null, CheckBox1 is checked instead.
            TrackBar1.Value = Item.TypeID
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If

        If Item.IsPicture_1Null Then
            SFNumberComboBox.SelectedIndex = -1
        Else
            ' Picture_1 holds a 1-based number and the combo index is 0-based, so "3" selects
            ' index 2. A null value clears the selection.
            SFNumberComboBox.SelectedIndex = CInt(Item.Picture_1) - 1
        End If

        ' The combo box is enabled only for years from 2008 onward.
        If Item.Year < 2008 Then
            SFNumberComboBox.Enabled = False
        Else
            SFNumberComboBox.Enabled = True
        End If

        ' All three lists are emptied before refilling, so item J lines up with view row J in the
        ' loops below.
        PicturesThumbnails.Items.Clear()
        PicturesThumbnails.AllowDrop = True
        AddMusicText.Items.Clear()
        AddMusicText.AllowDrop = True
        AddVideoText.Items.Clear()
        AddVideoText.AllowDrop = True

        ' The thumb folder is created when it does not exist, so it is present after loading.
        If My.Computer.FileSystem.DirectoryExists(RealDirectoryPath() & "thumb") = False Then
            My.Computer.FileSystem.CreateDirectory(RealDirectoryPath() & "thumb")
        End If

        MyView = New DataView(MainWindow.ContestsDataSet.Multimedia)
        ' Single quotes in the country are doubled for the filter syntax, so O'X becomes 'O''X'.
        ' ContestYear is compared as a quoted string, and Type selects picture rows.
        MyView.RowFilter = "Country = '" & Item.Country.Replace("'", "''") & "' and ContestYear = '" & Item.Year & "' and Type = 'Picture'"

        If MyView.Count > 0 Then

            For J = 0 To MyView.Count - 1
                ' Columns are read by position: 3 gives the text and tooltip, 6 the subitem (""
                ' when DBNull), and 0 the Tag.
                PicturesThumbnails.Items.Add(MyView.Item(J)(3))
                PicturesThumbnails.Items.Item(J).ToolTipText = MyView.Item(J)(3)
                If Not IsDBNull(MyView.Item(J)(6)) Then
                    PicturesThumbnails.Items.Item(J).SubItems.Add(MyView.Item(J)(6))
                Else
                    PicturesThumbnails.Items.Item(J).SubItems.Add("")
                End If
                PicturesThumbnails.Items.Item(J).Tag = MyView.Item(J)(0)
            Next J
        End If

        ' The same view is reused with only the Type changed, so Count and Item refer to music
        ' rows from here.
        MyView.RowFilter = "Country = '" & Item.Country.Replace("'", "''") & "' and ContestYear = '" & Item.Year & "' and Type = 'Music'"
        If MyView.Count > 0 Then
            For J = 0 To MyView.Count - 1
                AddMusicText.Items.Add(MyView.Item(J)(3))
                AddMusicText.Items.Item(J).ToolTipText = MyView.Item(J)(3)
                If Not IsDBNull(MyView.Item(J)(6)) Then
                    AddMusicText.Items.Item(J).SubItems.Add(MyView.Item(J)(6))
                Else
                    AddMusicText.Items.Item(J).SubItems.Add("")
                End If
                AddMusicText.Items.Item(J).Tag = MyView.Item(J)(0)
            Next J
        End If

        ' Video items get two more subitems from columns 4 and 5, each "" when DBNull, after the
        ' column 6 subitem.
        MyView.RowFilter = "Country = '" & Item.Country.Replace("'", "''") & "' and ContestYear = '" & Item.Year & "' and Type = 'Video'"
        If MyView.Count > 0 Then
            For J = 0 To MyView.Count - 1
                AddVideoText.Items.Add(MyView.Item(J)(3))
                AddVideoText.Items.Item(J).ToolTipText = MyView.Item(J)(3)
                If Not IsDBNull(MyView.Item(J)(6)) Then
                    AddVideoText.Items.Item(J).SubItems.Add(MyView.Item(J)(6))
                Else
                    AddVideoText.Items.Item(J).SubItems.Add("")
                End If

                If Not IsDBNull(MyView.Item(J)(4)) Then
                    AddVideoText.Items.Item(J).SubItems.Add(MyView.Item(J)(4))
                Else
                    AddVideoText.Items.Item(J).SubItems.Add("")
                End If

                If Not IsDBNull(MyView.Item(J)(5)) Then
                    AddVideoText.Items.Item(J).SubItems.Add(MyView.Item(J)(5))
                Else
                    AddVideoText.Items.Item(J).SubItems.Add("")
                End If
                AddVideoText.Items.Item(J).Tag = MyView.Item(J)(0)
            Next J
        End If
        ' A Notes value of exactly "Ex" means the notes are read as UTF-8 from
        ' Countries\<country>\<year>notes.txt. Any other value is shown as it is.
        NotesText.Clear()
        If Not Item.IsNotesNull Then
            If Item.Notes = "Ex" Then
                NotesText.Text = My.Computer.FileSystem.ReadAllText(RealDirectoryPath() & "Countries\" & Item.Country & "\" & Item.Year & "notes.txt", Encoding.UTF8)
            Else
                NotesText.Text = Item.Notes
            End If
        End If
    End Sub

End Class
