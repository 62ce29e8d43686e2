''' <summary>
''' A dialog for choosing an artist from the shared ContestsDataSet.Artists table or creating a new
''' one. Typing in TextBox1 or switching the name-order radio buttons rebuilds NamesList through
''' FilterNames, with each row's ID kept in a hidden second column. The OK button either takes the
''' selected list item or inserts a new row, saves it through MainWindow's table adapter and reloads
''' the table. In both cases it writes the display name and ID into NameName and NameID, stores the
''' chosen name order, and closes with DialogResult.OK. The F3/F4 keys and the two add buttons copy
''' the search text into the create fields.
''' </summary>
Public Class AddNames
    'If button is enabled, from the opened situation. This sub enables or disables the additional
    'controls to choose existing group or create new one

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Enabled = True Then
            GroupBox1.Enabled = True
            GroupBox2.Enabled = False
        End If
    End Sub

    'Formload, fills in groupbox1 with names
    Private Sub AddNames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking RadioButton3 or RadioButton4 below raises its CheckedChanged handler, which
        ' fills the list before the user types anything.
        RadioButton1.Checked = True
        If ArtistsSort = "Last" Then
            RadioButton3.Checked = True
        Else
            RadioButton4.Checked = True
        End If
        LastNameText.Text = ""
        FirstNameText.Text = ""
        ' An empty search text matches every row, because InStr returns 1 for an empty search
        ' string.
        TextBox1.Text = ""
        FillLang()
        GroupBox1.Focus()
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Enabled = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = True
        End If
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F3 Then
            AddPersonalButton.PerformClick()
        End If
        If e.KeyCode = Keys.F4 Then
            AddBandButton.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        FilterNames()
    End Sub

    ''' <summary>
    ''' Each row gives one list item whose text is the display name and whose sub-item is column 0,
    ''' which Button1_Click later reads back as the ID. Example: a row (5, "Smith", "Anna"), with
    ''' first-name order and filter "ann", matches case-insensitively and is listed as "Anna Smith"
    ''' with sub-item "5".
    ''' </summary>
    Sub FilterNames()
        Dim tmpString As String = ""
        'Clear the list
        NamesList.Items.Clear()
        'Fill the list with all matching names
        NamesList.Sorting = SortOrder.None
        For i As Integer = 0 To MainWindow.ContestsDataSet.Artists.Rows.Count - 1 Step 1
            ' A row with an empty column 2 is shown by column 1 alone, whatever the chosen order;
            ' such rows are what AddBandButton produces.
            If MainWindow.ContestsDataSet.Artists.Rows(i).Item(2).ToString = "" Then
                tmpString = MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString
                ' InStr returns a position, and any non-zero position counts as a match.
                If InStr(tmpString, TextBox1.Text, CompareMethod.Text) Then
                    NamesList.Items.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString)
                    NamesList.Items(NamesList.Items.Count - 1).SubItems.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(0).ToString)
                End If
            ElseIf RadioButton4.Checked = True Then
                tmpString = MainWindow.ContestsDataSet.Artists.Rows(i).Item(2).ToString & " " & MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString
                If InStr(tmpString, TextBox1.Text, CompareMethod.Text) Then
                    NamesList.Items.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(2).ToString & " " & MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString)
                    NamesList.Items(NamesList.Items.Count - 1).SubItems.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(0).ToString)
                End If
            Else
                tmpString = MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString & " " & MainWindow.ContestsDataSet.Artists.Rows(i).Item(2).ToString
                If InStr(tmpString, TextBox1.Text, CompareMethod.Text) Then
                    NamesList.Items.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(1).ToString & " " & MainWindow.ContestsDataSet.Artists.Rows(i).Item(2).ToString)
                    NamesList.Items(NamesList.Items.Count - 1).SubItems.Add(MainWindow.ContestsDataSet.Artists.Rows(i).Item(0).ToString)
                End If
            End If
        Next
        NamesList.Sorting = SortOrder.Ascending
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        FilterNames()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        FilterNames()
    End Sub

    'Saves the chosen sort option
    Private Sub SaveOption()
        ' The chosen order is saved through WriteEuroSettings only on the OK paths of
        ' Button1_Click; Cancel leaves it unsaved.
        If RadioButton3.Checked = True Then
            ArtistsSort = "Last"
        Else
            ArtistsSort = "First"
        End If
        WriteEuroSettings()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NewRow As ContestsDataSet.ArtistsRow

        If RadioButton1.Checked = True Then
            ' With no selection, or later with an empty last name, nothing happens and the dialog
            ' stays open.
            If NamesList.SelectedItems.Count > 0 Then
                NameName.Text = NamesList.SelectedItems(0).Text
                NameID.Text = NamesList.SelectedItems(0).SubItems(1).Text
                SaveOption()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Hide()
            End If
        Else
            If LastNameText.Text <> "" Then
                NewRow = MainWindow.ContestsDataSet.Artists.NewRow
                NewRow.Last_Name = LastNameText.Text
                If FirstNameText.Text <> "" Then
                    NewRow.First_Name = FirstNameText.Text
                    NameName.Text = FirstNameText.Text & " " & LastNameText.Text
                Else
                    ' An empty first name is stored as a database null rather than an empty
                    ' string.
                    NewRow.SetFirst_NameNull()
                    NameName.Text = LastNameText.Text
                End If
                MainWindow.ContestsDataSet.Artists.Rows.Add(NewRow)
                ' Update writes the new row to the database, and Fill reloads the table so that it
                ' holds the ID assigned there.
                MainWindow.ArtistsTableAdapter.Update(MainWindow.ContestsDataSet.Artists)
                MainWindow.ArtistsTableAdapter.Fill(MainWindow.ContestsDataSet.Artists)
                MainWindow.ArtistsBindingSource.EndEdit()
                ' The last row of the reloaded table is taken as the new entry, and its ID is
                ' returned through NameID.
                NewRow = MainWindow.ContestsDataSet.Artists(MainWindow.ContestsDataSet.Artists.Count - 1)
                NameID.Text = NewRow.ID.ToString
                SaveOption()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Hide()
            End If
        End If

    End Sub

    Private Sub AddPersonalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPersonalButton.Click
        Dim Parts() As String
        ' Split with a limit of 2 breaks only at the first space. With "Anna Maria Smith" and
        ' first-name order, the first name becomes "Anna" and the last name becomes "Maria Smith".
        ' With last-name order, the first word becomes the last name instead.
        Parts = Split(TextBox1.Text, " ", 2)
        If Parts.Count > 1 Then
            If RadioButton3.Checked = True Then
                LastNameText.Text = Parts(0)
                FirstNameText.Text = Parts(1)
            Else
                LastNameText.Text = Parts(1)
                FirstNameText.Text = Parts(0)
            End If
        Else
            ' A single word, or empty text, becomes the last name only.
            LastNameText.Text = Parts(0)
            FirstNameText.Text = ""
        End If
        ' Checking RadioButton2 switches the dialog to create mode so the filled fields can be
        ' confirmed with OK.
        RadioButton2.Checked = True
    End Sub

    Private Sub AddBandButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBandButton.Click
        ' The whole search text becomes the last name and the first name stays empty. FilterNames
        ' shows such rows by that one name.
        LastNameText.Text = TextBox1.Text
        FirstNameText.Text = ""
        RadioButton2.Checked = True
    End Sub

    Private Sub FillLang()
        Me.Text = MainWindow.TranslateLine("TextChooseArtistOrCreate")
        NamesList.Columns(0).Text = MainWindow.TranslateLine("TextArtists")
        ' The ID column header is fixed text and is not translated.
        NamesList.Columns(1).Text = "ID"
        GroupBox1.Text = MainWindow.TranslateLine("TextChooseFromList")
        RadioButton1.Text = MainWindow.TranslateLine("TextChooseExisting")
        RadioButton2.Text = MainWindow.TranslateLine("TextCreateNew")
        RadioButton3.Text = MainWindow.TranslateLine("TextByLast")
        RadioButton4.Text = MainWindow.TranslateLine("TextByFirst")
        ToolTip1.SetToolTip(AddPersonalButton, MainWindow.TranslateLine("TextAddNewAsPersonal") & " (F3)")
        ToolTip1.SetToolTip(AddBandButton, MainWindow.TranslateLine("TextAddNewAsBand") & " (F4)")
        GroupBox2.Text = MainWindow.TranslateLine("TextCreateNewEntry")
        Label1.Text = MainWindow.TranslateLine("TextLastName")
        Label2.Text = MainWindow.TranslateLine("TextFirstName")
        Button1.Text = MainWindow.TranslateLine("TextOK")
        Button2.Text = MainWindow.TranslateLine("TextCancel")
    End Sub

    Private Sub NamesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NamesList.DoubleClick
        ' A double-click runs the same path as OK, so it takes the clicked item when the
        ' choose-existing mode is active.
        Button1.PerformClick()
    End Sub

End Class
