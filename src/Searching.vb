''' <summary>
''' Search by criteria: a year range, a country, text in the song title and, for pictures, music
''' and video, any / with / without. OK turns them into a MainEntries row filter for
''' MainWindow.SearchByCriteria, which lists the results.
''' </summary>
Public Class Searching

    Private Sub Searching_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SelectedCountry As String = CountryComboBox.Text

        FillLang()

        ' The list is rebuilt on each opening; its empty item means any country.
        CountryComboBox.Items.Clear()
        CountryComboBox.Items.Add("")
        For Each Country As ContestsDataSet.CountriesRow In MainWindow.ContestsDataSet.Countries
            CountryComboBox.Items.Add(Country.Country_Name)
        Next
        CountryComboBox.SelectedIndex = Math.Max(0, CountryComboBox.Items.IndexOf(SelectedCountry))

        ' The multimedia choices are kept in ES between openings.
        PicturesComboBox.SelectedIndex = SwapWithWithout(ES.SearchPic)
        MusicComboBox.SelectedIndex = SwapWithWithout(ES.SearchMusic)
        VideoComboBox.SelectedIndex = SwapWithWithout(ES.SearchVideo)
    End Sub

    Private Sub FillLang()
        Me.Text = MainWindow.TranslateLine("TextSearch")
        Label1.Text = MainWindow.TranslateLine("TextYear")
        Label3.Text = MainWindow.TranslateLine("TextCountry")
        Label4.Text = MainWindow.TranslateLine("TextSongTitle")
        Label5.Text = MainWindow.TranslateLine("TextPictures")
        Label6.Text = MainWindow.TranslateLine("TextMusic")
        Label7.Text = MainWindow.TranslateLine("TextVideo")
        OK_Button.Text = MainWindow.TranslateLine("TextOK")
        Cancel_Button.Text = MainWindow.TranslateLine("TextCancel")
        For Each MediaComboBox As ComboBox In New ComboBox() {PicturesComboBox, MusicComboBox, VideoComboBox}
            MediaComboBox.Items.Clear()
            MediaComboBox.Items.Add(MainWindow.TranslateLine("TextAny"))
            MediaComboBox.Items.Add(MainWindow.TranslateLine("TextWith"))
            MediaComboBox.Items.Add(MainWindow.TranslateLine("TextWithout"))
        Next
    End Sub

    ''' <summary>
    ''' The lists read any / with / without, while SearchByCriteria takes 0 (no check), 1 (drops
    ''' the entries that have such media) and 2 (drops those that lack it). The mapping swaps 1 and
    ''' 2, so it serves both ways.
    ''' </summary>
    Private Function SwapWithWithout(ByVal value As Integer) As Byte
        Return (3 - value) Mod 3
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A DataView filter over MainEntries; text values are quoted with their quotes doubled.
        Dim CriteriaText As String = "Year >= '" & FromYearNumeric.Value & "' and Year <= '" & ToYearNumeric.Value & "'"
        If CountryComboBox.Text <> "" Then
            CriteriaText &= " and Country = '" & Replace(CountryComboBox.Text, "'", "''") & "'"
        End If
        If SongTitleTextBox.Text <> "" Then
            CriteriaText &= " and SongTitle LIKE '%" & Replace(SongTitleTextBox.Text, "'", "''") & "%'"
        End If

        ES.SearchPic = SwapWithWithout(PicturesComboBox.SelectedIndex)
        ES.SearchMusic = SwapWithWithout(MusicComboBox.SelectedIndex)
        ES.SearchVideo = SwapWithWithout(VideoComboBox.SelectedIndex)

        MainWindow.SearchByCriteria(CriteriaText, ES.SearchPic, ES.SearchMusic, ES.SearchVideo)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
