' Part of the entry editing dialog that prepares its controls, drawing on the main window's
' ContestsDataSet, its table adapters and its TranslateLine lookup. When the form loads, it
' reloads artists and main entries from their adapters, applies translated captions and sizes the
' columns of the three media lists. SetUpWindow returns every field to a blank default and
' rebuilds the country list and the hidden artist lookup from the data set's rows. When the dialog
' is disposed, the main window is enabled again.
Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

    Private Sub EditEntry_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        MainWindow.Enabled = True
    End Sub

    Private Sub EditEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reloads both tables each time the dialog loads, so the lists built from them match the
        ' stored rows rather than an earlier fill.
        MainWindow.ArtistsTableAdapter.Fill(MainWindow.ContestsDataSet.Artists)
        MainWindow.MainEntriesTableAdapter.Fill(MainWindow.ContestsDataSet.MainEntries)
        LanguageFill()
        ' Each media list gives its two columns 45% of the control width each, leaving 10% unused;
        ' for example, a 400-pixel list gets two 180-pixel columns, with CInt rounding any
        ' fraction.
        PicturesThumbnails.Columns(0).Width = CInt(PicturesThumbnails.Width * 0.45)
        PicturesThumbnails.Columns(1).Width = CInt(PicturesThumbnails.Width * 0.45)
        AddMusicText.Columns(0).Width = CInt(AddMusicText.Width * 0.45)
        AddMusicText.Columns(1).Width = CInt(AddMusicText.Width * 0.45)
        AddVideoText.Columns(0).Width = CInt(AddVideoText.Width * 0.45)
        AddVideoText.Columns(1).Width = CInt(AddVideoText.Width * 0.45)
    End Sub

    ''' <summary>
    ''' Empties the dialog for a new entry. DisplayEntry calls it first and then fills in the stored
    ''' entry; year and country stay disabled unless the caller enables one of them.
    ''' </summary>
    Public Sub SetUpWindow()
        Dim TempArtist As ContestsDataSet.ArtistsRow
        Dim I As Integer

        IDText.Text = ""
        SongTitleText.Text = ""
        YearText.Text = ""
        YearText.Enabled = False
        CountriesComboBox.Items.Clear()
        ' Offers the first column of each Countries row as text, in the data set's row order.
        For I = 0 To MainWindow.ContestsDataSet.Countries.Rows.Count - 1
            CountriesComboBox.Items.Add(MainWindow.ContestsDataSet.Countries.Rows(I).Item(0).ToString)
        Next I
        ' Setting empty text leaves no country shown, even though the list was just refilled.
        CountriesComboBox.Text = ""
        CountriesComboBox.Enabled = False

        ' These three drop-downs are only emptied here; nothing in this method refills them.
        ArtistText.Items.Clear()
        ComposerText.Items.Clear()
        LyricistText.Items.Clear()
        ' Every artist by displayed name, with the ID in sub-item 1, named as DisplayEntry names
        ' them, so a name in the lists can be looked up here.
        ArtistTextHidden.Items.Clear()
        ' Null first names give only the last name, so no leading space appears; otherwise the
        ' item reads "First Last".
        For I = 0 To MainWindow.ContestsDataSet.Artists.Count - 1
            TempArtist = MainWindow.ContestsDataSet.Artists(I)
            If TempArtist.IsFirst_NameNull Then
                ArtistTextHidden.Items.Add(TempArtist.Last_Name)
            Else
                ArtistTextHidden.Items.Add(TempArtist.First_Name & " " & TempArtist.Last_Name)
            End If
            ' The new item is always the last one in the list, so the ID goes onto that item as a
            ' sub-item.
            ArtistTextHidden.Items.Item(ArtistTextHidden.Items.Count - 1).SubItems.Add(TempArtist.ID)
        Next I

        ' Each counter's Minimum must allow 0, or assigning Value raises
        ' ArgumentOutOfRangeException.
        PlaceAppearSemiNumeric.Value = 0
        PlaceAppearFinalNumeric.Value = 0
        PositionNumeric.Value = 0
        PointsNumeric.Value = 0
        PositionNumeric2.Value = 0
        PointsNumeric2.Value = 0
        ' DisplayEntry only clears these for an entry without a position, so they start checked.
        GoesSemiCheckBox.Checked = True
        GoesFinalCheckBox.Checked = True
        ' An index of -1 leaves no semi-final chosen while the box stays usable.
        SFNumberComboBox.SelectedIndex = -1
        SFNumberComboBox.Enabled = True
        ' Starts the slider at its lowest setting, whatever range the designer gave it.
        TrackBar1.Value = TrackBar1.Minimum
        CheckBox1.Checked = True

        LyricsText.Text = ""
        NotesText.Clear()
        ' Emptying the media lists and the pending-deletion list stops rows from an earlier entry
        ' carrying over into this one.
        PicturesThumbnails.Items.Clear()
        AddMusicText.Items.Clear()
        AddVideoText.Items.Clear()
        MultimediaToDeleteListbox.Items.Clear()
    End Sub

    ''' <summary>
    ''' Sets every caption from a TranslateLine key, so the dialog follows the main window's current
    ''' language each time it loads.
    ''' </summary>
    Private Sub LanguageFill()
        Me.Text = MainWindow.TranslateLine("TextEdit")
        EntryDetailsPage.Text = MainWindow.TranslateLine("TextEntryDetails")
        LyricsPage.Text = MainWindow.TranslateLine("TextLyrics")
        MultimediaPage.Text = MainWindow.TranslateLine("TextMultimedia")
        NotesPage.Text = MainWindow.TranslateLine("TextNotes")
        GroupBox1.Text = MainWindow.TranslateLine("TextInformation")
        Label14.Text = MainWindow.TranslateLine("TextYear")
        Label15.Text = MainWindow.TranslateLine("TextCountry")
        ' Both order labels join two lookups with " - ", giving the translated order word followed
        ' by the semi-final or final word.
        Label12.Text = MainWindow.TranslateLine("TextOrder") & " - " & MainWindow.TranslateLine("TextSemi")
        Label13.Text = MainWindow.TranslateLine("TextOrder") & " - " & MainWindow.TranslateLine("TextFinal")
        Label1.Text = MainWindow.TranslateLine("TextSongTitle")
        Label2.Text = MainWindow.TranslateLine("TextArtist")
        Label3.Text = MainWindow.TranslateLine("TextComposer")
        Label4.Text = MainWindow.TranslateLine("TextLyricist")
        GroupBox2.Text = MainWindow.TranslateLine("TextSemi")
        Label6.Text = MainWindow.TranslateLine("TextSemifinal")
        Label8.Text = MainWindow.TranslateLine("TextPosition")
        Label7.Text = MainWindow.TranslateLine("TextPoints")
        GroupBox6.Text = MainWindow.TranslateLine("TextFinal")
        Label11.Text = MainWindow.TranslateLine("TextPosition")
        Label10.Text = MainWindow.TranslateLine("TextPoints")
        CheckBox1.Text = MainWindow.TranslateLine("TextNoInfo")
        GoesSemiCheckBox.Text = MainWindow.TranslateLine("TextSemi")
        GoesFinalCheckBox.Text = MainWindow.TranslateLine("TextFinal")
        GroupBox3.Text = MainWindow.TranslateLine("TextPictures")
        GroupBox4.Text = MainWindow.TranslateLine("TextMusic")
        GroupBox5.Text = MainWindow.TranslateLine("TextVideo")
        ' All three media lists share the same Link and Description headers.
        PicturesThumbnails.Columns(0).Text = MainWindow.TranslateLine("TextLink")
        PicturesThumbnails.Columns(1).Text = MainWindow.TranslateLine("TextDescription")
        AddMusicText.Columns(0).Text = MainWindow.TranslateLine("TextLink")
        AddMusicText.Columns(1).Text = MainWindow.TranslateLine("TextDescription")
        AddVideoText.Columns(0).Text = MainWindow.TranslateLine("TextLink")
        AddVideoText.Columns(1).Text = MainWindow.TranslateLine("TextDescription")
        AddToolStripMenuItem.Text = MainWindow.TranslateLine("TextAdd")
        AddOnlineToolStripMenuItem.Text = MainWindow.TranslateLine("TextAddOnline")
        EditToolStripMenuItem.Text = MainWindow.TranslateLine("TextEdit")
        DeleteToolStripMenuItem.Text = MainWindow.TranslateLine("TextDelete")
        LinkToolStripMenuItem.Text = MainWindow.TranslateLine("TextLink")
        CopyAndLinkToolStripMenuItem.Text = MainWindow.TranslateLine("TextCopyAndLink")
        OK_Button.Text = MainWindow.TranslateLine("TextOK")
        Cancel_Button.Text = MainWindow.TranslateLine("TextCancel")
    End Sub
End Class
