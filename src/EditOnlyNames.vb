''' <summary>
''' Dialog that edits either an artist's last and first names or a contest's details. It shows one
''' of two panels and writes changes through the main window's dataset and table adapters. The
''' caller picks the mode by calling DisplayOnlyNames, DisplayContests or CreateNewContest, and each
''' of these resets the fields and sets which panel and which navigation buttons are active.
''' OK_Button_Click branches on which panel is visible and, for contests, on whether the year box is
''' enabled, which only CreateNewContest turns on. On a failed save the edited row is rolled back
''' and the dialog stays open.
''' </summary>
Public Class EditOnlyNames
    ''' <summary>
    ''' ID of the artist on screen, set by DisplayOnlyNames in both of its modes and used by OK to
    ''' select the Artists row to change.
    ''' </summary>
    Dim IDNo As Integer
    ''' <summary>
    ''' Position of the shown artist in the EditLists list view, kept so Previous and Next can step
    ''' by one; it is set only when the names were opened from that list.
    ''' </summary>
    Friend IndexNo As Integer

    ''' <summary>
    ''' Validates and saves whichever panel is visible; every validation failure or save failure
    ''' returns early, so the dialog closes with OK only after a successful write.
    ''' </summary>
    Friend Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If OnlyNamesPanel.Visible Then ' user edits Only Names
            ' Check if required field is filled
            If LastNameText.Text = "" Then
                MsgBox(MainWindow.TranslateLine("TextNotLastName"), MsgBoxStyle.Critical, "No Last Name")
                LastNameText.Focus()
                Return
            End If

            ' Update database
            Dim Rows() As DataRow
            ' The ID is matched as a quoted string in the filter expression, and Rows(0) below
            ' expects the artist shown by DisplayOnlyNames to be in the loaded table.
            Rows = MainWindow.ContestsDataSet.Tables("Artists").Select("ID = '" & CStr(IDNo) & "'")
            Rows(0).Item("Last Name") = LastNameText.Text
            Rows(0).Item("First Name") = FirstNameText.Text

            ' Save the database.
            Try
                ' Validate and EndEdit commit pending edits before Update writes them; on failure
                ' the row gets back its saved names and the dialog stays open, not closing with OK.
                Me.Validate()
                MainWindow.ArtistsBindingSource.EndEdit()
                MainWindow.ArtistsTableAdapter.Update(MainWindow.ContestsDataSet.Artists)
            Catch ex As Exception
                MsgBox(MainWindow.TranslateLine("TextUpdateFailed"))
                Rows(0).RejectChanges()
                Return
            End Try
        Else ' User edits Contest

            ' Check that all fields of contest are filled, the year with a number
            If CityText.Text = "" Or VenueText.Text = "" Or PresentersText.Text = "" Or Not IsNumeric(YearText.Text) Then
                MsgBox(MainWindow.TranslateLine("TextRequiredFieldNotFilled"), MsgBoxStyle.Critical, "Fill all fields")
                CityText.Focus()
                Return
            End If

            ' Check if semifinal year is correct
            If SemiFinalDatePicker.Visible = True Then
                ' Both dates must fall in the contest year, e.g. year 2015 accepts a final dated
                ' 23 May 2015 but rejects 1 January 2016. The year box holds a number here.
                If DatePart(DateInterval.Year, SemiFinalDatePicker.Value) <> CDbl(YearText.Text) Then
                    MsgBox(MainWindow.TranslateLine("TextWrongSemiDate"), MsgBoxStyle.Critical, "Wrong Year")
                    SemiFinalDatePicker.Focus()
                    Return
                End If
            End If
            ' The final date is checked whether or not the semifinal picker is shown, since every
            ' save path writes the final date.
            If DatePart(DateInterval.Year, FinalDatePicker.Value) <> CDbl(YearText.Text) Then
                MsgBox(MainWindow.TranslateLine("TextWrongFinalDate"), MsgBoxStyle.Critical, "Wrong Year")
                FinalDatePicker.Focus()
                Return
            End If

            ' Check if the year number already exists
            Dim Rows() As DataRow
            ' The rows found here decide between updating an existing contest and adding a new
            ' one.
            Rows = MainWindow.ContestsDataSet.Tables("Contests").Select("Year = '" & YearText.Text & "'")

            ' A disabled year box means an existing contest was loaded by DisplayContests, so its
            ' row is updated without asking; CreateNewContest is the only path that enables the
            ' box.
            If Not (YearText.Enabled) Then
                    ' Update database
                    Rows(0).Item("City") = CityText.Text
                    ' A hidden semifinal picker means the contest had no semifinal date, so that
                    ' column is left as it was.
                    If SemiFinalDatePicker.Visible = True Then
                        Rows(0).Item("Semifinal Date") = SemiFinalDatePicker.Value
                    End If
                    Rows(0).Item("Final Date") = FinalDatePicker.Value
                    Rows(0).Item("Venue") = VenueText.Text
                    Rows(0).Item("Presenters") = PresentersText.Text
                    Rows(0).Item("Final Act") = FinalActText.Text

                    ' Save the database.
                    Try
                        Me.Validate()
                        MainWindow.ContestsBindingSource.EndEdit()
                        MainWindow.ContestsTableAdapter.Update(MainWindow.ContestsDataSet.Contests)
                    Catch ex As Exception
                        MsgBox(MainWindow.TranslateLine("TextUpdateFailed"))
                        Rows(0).RejectChanges()
                        Return
                End Try
            Else

                If Rows.Count > 0 Then
                    ' Typing a year that already exists while in new-contest mode asks before
                    ' overwriting that contest; answering No returns and leaves the dialog open.
                    If MsgBox(MainWindow.TranslateLine("TextWantToEditContest"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Contest exists") = MsgBoxResult.Yes Then
                        ' Update database
                        Rows(0).Item("City") = CityText.Text
                        If SemiFinalDatePicker.Visible = True Then
                            Rows(0).Item("Semifinal Date") = SemiFinalDatePicker.Value
                        End If
                        Rows(0).Item("Final Date") = FinalDatePicker.Value
                        Rows(0).Item("Venue") = VenueText.Text
                        Rows(0).Item("Presenters") = PresentersText.Text
                        Rows(0).Item("Final Act") = FinalActText.Text

                        ' Save the database.
                        Try
                            Me.Validate()
                            MainWindow.ContestsBindingSource.EndEdit()
                            MainWindow.ContestsTableAdapter.Update(MainWindow.ContestsDataSet.Contests)
                        Catch ex As Exception
                            MsgBox(MainWindow.TranslateLine("TextUpdateFailed"))
                            Rows(0).RejectChanges()
                            Return
                        End Try
                    Else
                        Return
                    End If

                Else ' entry does not exist
                    ' Add new entry to the database
                    ' --------  Create a new row. -------- 
                    ' Use the local name for the new row.
                    Dim newContestsRow As ContestsDataSet.ContestsRow

                    ' Create the new row.
                    newContestsRow = DirectCast(MainWindow.ContestsDataSet.Contests.NewRow(), ContestsDataSet.ContestsRow)
                    ' Set the columns in the new row.
                    newContestsRow.Year = CShort(YearText.Text)
                    newContestsRow.City = CityText.Text
                    If SemiFinalDatePicker.Visible Then
                        newContestsRow.Semifinal_Date = SemiFinalDatePicker.Value
                    End If
                    newContestsRow.Final_Date = FinalDatePicker.Value
                    newContestsRow.Venue = VenueText.Text
                    newContestsRow.Presenters = PresentersText.Text
                    ' An empty final act leaves the column null here, while the edit paths above
                    ' store whatever text is in the box, even an empty one.
                    If FinalActText.Text <> "" Then
                        newContestsRow.Final_Act = FinalActText.Text
                    End If

                    ' --------  Add the new row to the table. ------
                    Try
                        MainWindow.ContestsDataSet.Contests.Rows.Add(newContestsRow)
                        ' Update inserts the row, then Fill reloads the table from the database so
                        ' the in-memory rows match what was stored.
                        MainWindow.ContestsTableAdapter.Update(MainWindow.ContestsDataSet.Contests)
                        MainWindow.ContestsTableAdapter.Fill(MainWindow.ContestsDataSet.Contests)
                        MainWindow.ContestsBindingSource.EndEdit()
                    Catch ex As Exception
                        MsgBox(MainWindow.TranslateLine("TextContestCreationFailed") & vbCrLf & ex.Message)
                        ' The row not saved leaves the table again, and the dialog stays open.
                        newContestsRow.RejectChanges()
                        Return
                    End Try
                End If
            End If
            ' Only contest changes refresh the main window's side panels; the name branch skips
            ' this call.
            MainWindow.RefreshLeftPanels()
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads both tables each time the form loads, so the FindByID and FindByYear lookups work on
    ''' current data, then applies the translated captions.
    ''' </summary>
    Private Sub EditOnlyNames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill the database tables
        MainWindow.ArtistsTableAdapter.Fill(MainWindow.ContestsDataSet.Artists)
        MainWindow.ContestsTableAdapter.Fill(MainWindow.ContestsDataSet.Contests)
        LanguageFill()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the names panel in one of two modes. When opened from the list, IndexNumber is a list
    ''' row and the ID comes from its sixth column (SubItems(5)). When DisappearButtons is set,
    ''' IndexNumber is itself the artist ID and navigation is hidden. WhatKind is not read here.
    ''' </summary>
    Sub DisplayOnlyNames(ByVal IndexNumber As Integer, Optional ByVal DisappearButtons As Boolean = False, Optional ByVal WhatKind As String = "")
        ClearFields()
        If Not DisappearButtons Then ' The button was clicked on the list
            IDNo = CInt(EditLists.ListViewType.Items(IndexNumber).SubItems(5).Text)
            IndexNo = IndexNumber
            Previous_Button.Visible = True
            Next_Button.Visible = True
            LastNameText.Text = EditLists.ListViewType.Items(IndexNumber).Text
            FirstNameText.Text = EditLists.ListViewType.Items(IndexNumber).SubItems(1).Text
            IDText.Text = CStr(IDNo)

            ' Navigation stops at the list ends: with 10 items, row 0 disables Previous and row 9
            ' disables Next, so IndexNo plus or minus one stays inside the list.
            If IndexNumber = 0 Then
                Previous_Button.Enabled = False
            Else
                Previous_Button.Enabled = True
            End If

            If IndexNumber = EditLists.ListViewType.Items.Count - 1 Then
                Next_Button.Enabled = False
            Else
                Next_Button.Enabled = True
            End If

        Else ' the button was clicked from the contest window
            IDNo = IndexNumber
            LastNameText.Text = ""
            FirstNameText.Text = ""
            Previous_Button.Visible = False
            Next_Button.Visible = False

            IDText.Text = CStr(IDNo)
            ' The ID must exist in Artists, because artistRow is used without a Nothing check; only
            ' the first name may be null.
            Dim artistRow As ContestsDataSet.ArtistsRow = MainWindow.ContestsDataSet.Artists.FindByID(IDNo)
            LastNameText.Text = artistRow.Last_Name
            If Not artistRow.IsFirst_NameNull() Then
                FirstNameText.Text = artistRow.First_Name
            End If
        End If
        OnlyNamesPanel.Top = 0
        OnlyNamesPanel.Left = 10
        OnlyNamesPanel.Visible = True
        ContestPanel.Visible = False
        ' The names panel uses a shorter form than the contest panel, which sets 285.
        Me.Height = 200
        AddNewButton.Visible = False
    End Sub

    ''' <summary>
    ''' In contest mode the next year comes from the year box, e.g. 2015 shows 2016; DisplayContests
    ''' enables this button only when that year exists.
    ''' </summary>
    Private Sub Next_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Button.Click
        If OnlyNamesPanel.Visible Then
            DisplayOnlyNames(IndexNo + 1)
        Else
            DisplayContests(CInt(Val(YearText.Text) + 1))
        End If
    End Sub

    Private Sub Previous_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Previous_Button.Click
        If OnlyNamesPanel.Visible Then
            DisplayOnlyNames(IndexNo - 1)
        Else
            DisplayContests(CInt(Val(YearText.Text) - 1))
        End If
    End Sub

    ''' <summary>
    ''' Loads a contest by year into the contest panel; YearNumber must be a year in Contests,
    ''' because compRow is read without a Nothing check.
    ''' </summary>
    Sub DisplayContests(ByVal YearNumber As Integer)
        ClearFields()
        Dim compRow As ContestsDataSet.ContestsRow = MainWindow.ContestsDataSet.Contests.FindByYear(CShort(YearNumber))
        Label8.Visible = True
        SemiFinalDatePicker.Visible = True

        YearText.Text = CStr(compRow.Year)
        CityText.Text = compRow.City
        ' The semifinal picker's visibility records whether the contest has a semifinal date, and
        ' OK later uses it to decide whether to check and write that date.
        If Not compRow.IsSemifinal_DateNull() Then
            SemiFinalDatePicker.Text = CStr(compRow.Semifinal_Date)
        Else
            Label8.Visible = False
            SemiFinalDatePicker.Visible = False
        End If
        ' When the final date is null, the picker keeps today's date set by ClearFields.
        If Not compRow.IsFinal_DateNull() Then
            FinalDatePicker.Value = compRow.Final_Date
        End If
        If Not compRow.IsVenueNull() Then VenueText.Text = compRow.Venue
        If Not compRow.IsPresentersNull() Then PresentersText.Text = compRow.Presenters
        If Not compRow.IsFinal_ActNull() Then FinalActText.Text = compRow.Final_Act

        ' Previous and Next are enabled only when the adjacent year exists, so gaps stop
        ' navigation. With contests for 2014 and 2016 but not 2015, showing 2014 disables Next.
        compRow = MainWindow.ContestsDataSet.Contests.FindByYear(CShort(YearNumber - 1))
        If compRow Is Nothing Then
            Previous_Button.Enabled = False
        Else
            Previous_Button.Enabled = True
        End If

        compRow = MainWindow.ContestsDataSet.Contests.FindByYear(CShort(YearNumber + 1))
        If compRow Is Nothing Then
            Next_Button.Enabled = False
        Else
            Next_Button.Enabled = True
        End If


        ContestPanel.Top = 0
        ContestPanel.Left = 10
        OnlyNamesPanel.Visible = False
        ContestPanel.Visible = True
        Previous_Button.Visible = True
        Next_Button.Visible = True
        AddNewButton.Visible = True
        Me.Height = 285
    End Sub

    ''' <summary>
    ''' Sets captions from translated text looked up by key in the main window; no caption is set
    ''' here for the OK or add buttons.
    ''' </summary>
    Sub LanguageFill()
        Me.Text = MainWindow.TranslateLine("TextEdit")
        Label1.Text = MainWindow.TranslateLine("TextLastName")
        Label2.Text = MainWindow.TranslateLine("TextFirstName")
        Label4.Text = MainWindow.TranslateLine("TextYear")
        Label5.Text = MainWindow.TranslateLine("TextCity")
        Label9.Text = MainWindow.TranslateLine("TextFinalDate")
        Label8.Text = MainWindow.TranslateLine("TextSemiDate")
        Label3.Text = MainWindow.TranslateLine("TextVenue")
        Label6.Text = MainWindow.TranslateLine("TextPresenters")
        Label7.Text = MainWindow.TranslateLine("TextFinalAct")
        Cancel_Button.Text = MainWindow.TranslateLine("TextCancel")
        Previous_Button.Text = MainWindow.TranslateLine("TextPrevious")
        Next_Button.Text = MainWindow.TranslateLine("TextNext")
        ToolTip1.SetToolTip(MultimediaMaterialButton, MainWindow.TranslateLine("TextMultimedia"))
    End Sub
    Private Sub AddNewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewButton.Click
        CreateNewContest()
    End Sub

    ''' <summary>
    ''' Switches to an empty contest form for a new year. Enabling the year box is what makes OK
    ''' take the check-existing-or-add path, and disabling navigation and the add button keeps the
    ''' user on this entry.
    ''' </summary>
    Sub CreateNewContest()
        ClearFields()
        ContestPanel.Top = 0
        ContestPanel.Left = 10
        OnlyNamesPanel.Visible = False
        ContestPanel.Visible = True
        Me.Height = 285
        Previous_Button.Enabled = False
        Next_Button.Enabled = False
        AddNewButton.Enabled = False
        Label8.Visible = True
        ' The picker is always shown here, so a new contest gets its semifinal date checked
        ' against the year and saved.
        SemiFinalDatePicker.Visible = True

        YearText.Enabled = True
        YearText.Focus()
    End Sub

    ''' <summary>
    ''' Resets the contest fields and returns the form to edit-existing mode, with the year box
    ''' disabled and all buttons enabled; each caller then narrows the buttons afterwards.
    ''' </summary>
    Private Sub ClearFields()
        YearText.Text = ""
        CityText.Text = ""
        ' Dates default to today, which is also what a contest with a null final date ends up
        ' showing.
        FinalDatePicker.Value = Date.Now
        SemiFinalDatePicker.Value = Date.Now
        VenueText.Text = ""
        PresentersText.Text = ""
        FinalActText.Text = ""
        YearText.Enabled = False
        Previous_Button.Enabled = True
        Next_Button.Enabled = True
        AddNewButton.Enabled = True
    End Sub


    Private Sub MultimediaMaterialButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultimediaMaterialButton.Click
        ' A new contest's year box may still be empty, before its year is typed.
        If Not IsNumeric(YearText.Text) Then
            MsgBox(MainWindow.TranslateLine("TextRequiredFieldNotFilled"), MsgBoxStyle.Critical, "Fill all fields")
            YearText.Focus()
            Return
        End If
        ' The year is passed both as the multimedia form's Tag string and as a Short to
        ' DisplayEntry, and ShowDialog blocks until that form closes.
        ContestMultimedia.Tag = YearText.Text
        ContestMultimedia.DisplayEntry(CShort(YearText.Text))
        ContestMultimedia.ShowDialog()

    End Sub
End Class
