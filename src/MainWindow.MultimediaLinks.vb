Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices.Marshal
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Downloads a year's list of multimedia links as XML and stores the new ones in the Multimedia
    ''' table, then reports how many pictures, music and videos were added. It also adds an entry
    ''' through the EditEntry dialog with fields preset from the selected tab, deletes the selected
    ''' entries from whichever entry list has focus, and imports data from a chosen LanveLin.mdb
    ''' file. AddMultimediaToDatabase is the shared writer: with an ID it edits that row, otherwise
    ''' it adds a row only when the link is not already stored. Every save writes the
    ''' ContestsDataSet table through its adapter and then refills it.
    ''' </summary>
    Friend WithEvents TabPanel2 As System.Windows.Forms.TabControl

    Public Sub AddMultimediaLinks(ByVal year As String)
        'Adds links to multimedia
        Dim picscount, soundcount, videocount As Integer
        Dim out, country, typ, link, description As String

        out = ""
        picscount = 0 : soundcount = 0 : videocount = 0

        Cursor = Cursors.WaitCursor
        WaitProcedure(TranslateLine("TextUpdateMultimediaInProgress") & "...", True)

        Try
            ' The arguments turn off the progress UI, set a 10000 ms timeout and overwrite any
            ' existing mf.xml. A failed download only shows a message; when no file exists,
            ' parsing is skipped and all three counts are reported as 0.
            My.Computer.Network.DownloadFile("http://data-feed.example/data/" & year & ".esx", RealDirectoryPath() & "mf.xml", "", "", False, 10000, True)
        Catch ex As Exception
            MsgBox(TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
        End Try
        ' The downloaded file, when there is one, is parsed here.
        If My.Computer.FileSystem.FileExists(RealDirectoryPath() & "mf.xml") Then
            Dim reader As XmlReader = New XmlTextReader(RealDirectoryPath() & "mf.xml")
            Do While reader.Read()
                If (reader.NodeType = XmlNodeType.Element) Then
                    Select Case reader.Name
                        Case "MultiFile"
                            ' Attributes are fetched by name, so their order inside a MultiFile
                            ' element does not matter.
                            If reader.AttributeCount > 0 Then
                                'Retreive each attribute
                                reader.MoveToAttribute("Country")
                                country = reader.Value
                                reader.MoveToAttribute("Year")
                                ' The year parameter is overwritten here; the download address was
                                ' already built from it, so from now on each stored row takes the
                                ' Year attribute from the file.
                                year = reader.Value
                                reader.MoveToAttribute("Type")
                                typ = reader.Value
                                reader.MoveToAttribute("Link")
                                link = reader.Value
                                reader.MoveToAttribute("Description")
                                description = reader.Value
                                ' The empty ID selects the add path, and StartTime and Duration
                                ' are left out, so both are stored as null. False comes back for a
                                ' link that is already stored or for a failed save, so only newly
                                ' added rows are counted.
                                If AddMultimediaToDatabase("", country, year, typ, link, , , description) Then
                                    'If the link was succesfully added, count it
                                    Select Case typ
                                        Case "Picture"
                                            picscount += 1
                                        Case "Music"
                                            soundcount += 1
                                        Case "Video"
                                            videocount += 1
                                    End Select
                                End If
                            End If
                            ' Runs once for every MultiFile element, whether or not it was added.
                            WaitProcedure("", True, True)
                    End Select
                End If
            Loop
            reader.Close()
            Try
                ' The temporary file is removed after parsing, and a failed delete is ignored.
                My.Computer.FileSystem.DeleteFile(RealDirectoryPath() & "mf.xml")
            Catch ex As Exception
            End Try
        End If

        WaitProcedure("", False)

        out = picscount & " " & TranslateLine("TextPicsAdded") & vbCrLf & _
            soundcount & " " & TranslateLine("TextMusicAdded") & vbCrLf & _
            videocount & " " & TranslateLine("TextVideosAdded")

        MsgBox(out, MsgBoxStyle.Information, "Results")
        Cursor = Cursors.Default
    End Sub

    Private Sub EntryMenuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuAdd.Click
        'Adds a new entry manually
        Dim tabName As String

        EditEntry.SetUpWindow()
        ' The first letter of the tab name picks the mode. "C2009" sets the year to the last four
        ' characters, 2009. "FGreece" sets the country to everything after the letter, "Greece".
        tabName = Strings.Left(TabPanel2.SelectedTab.Name, 1)
        Select Case tabName
            Case "C"
                EditEntry.YearText.Text = Strings.Right(TabPanel2.SelectedTab.Name, 4)
                ' Years before 2008 disable the semifinal number choice. For example, 2005 leaves
                ' it disabled and 2010 enables it.
                If Val(EditEntry.YearText.Text) < 2008 Then
                    EditEntry.SFNumberComboBox.Enabled = False
                Else
                    EditEntry.SFNumberComboBox.Enabled = True

                End If
                EditEntry.CountriesComboBox.Enabled = True
            Case "F"
                EditEntry.CountriesComboBox.Text = Strings.Right(TabPanel2.SelectedTab.Name, Len(TabPanel2.SelectedTab.Name) - 1)
                EditEntry.YearText.Enabled = True
        End Select
        EditEntry.ShowDialog()
        ' The tab is refreshed only when the dialog closes with OK.
        If EditEntry.DialogResult = Windows.Forms.DialogResult.OK Then
            RefreshSelectedTab()
        End If
    End Sub

    Private Sub EntryMenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryMenuDelete.Click
        'Deletes an entry
        Dim EntryID As Integer
        Dim ctrl As ListView

        ' The entry list that has focus decides which list's selection is deleted; the checks run
        ' in this order.
        If ListOfEntriesSemifinal.Focused Then
            ctrl = ListOfEntriesSemifinal
        ElseIf ListOfEntriesFinal.Focused Then
            ctrl = ListOfEntriesFinal
        ElseIf ListOfEntriesSemifinal2.Focused Then
            ctrl = ListOfEntriesSemifinal2
        End If
        ' With none of the lists focused there is no chosen entry to delete.
        If ctrl Is Nothing Then Exit Sub

        ' Each selected entry is confirmed separately. Delete only marks the row in the dataset,
        ' and nothing reaches the database until the Update below.
        For Each j As Integer In ctrl.SelectedIndices

            ' Find the row you want to change
            If ctrl.Columns.Count > 10 Then
                EntryID = ctrl.Items.Item(j).SubItems(7).Text
            Else
                EntryID = ctrl.Items.Item(j).SubItems(6).Text
            End If
            If MsgBox(Replace(TranslateLine("TextConfirmDeleteEntries"), "%%", EntryID), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm Delete") = MsgBoxResult.Yes Then
                Dim drFind As DataRow = Me.ContestsDataSet.MainEntries.FindByID(EntryID)
                drFind.Delete()
            End If
        Next
        Try
            ' Update sends the marked deletions, and Fill then reloads the table. The Contests
            ' table is saved and reloaded the same way. On failure a message is shown, and the tab
            ' is refreshed either way.
            MainEntriesTableAdapter.Update(Me.ContestsDataSet.MainEntries)
            MainEntriesTableAdapter.Fill(Me.ContestsDataSet.MainEntries)
            MainEntriesBindingSource.EndEdit()
            ContestsTableAdapter.Update(Me.ContestsDataSet.Contests)
            ContestsTableAdapter.Fill(Me.ContestsDataSet.Contests)
            ContestsBindingSource.EndEdit()
        Catch ex As Exception
            MsgBox(TranslateLine("TextEntryDeletionFailed") & vbCr & ex.Message, MsgBoxStyle.Critical, "Deletion failed")
        End Try
        RefreshSelectedTab()
    End Sub

    Public Function AddMultimediaToDatabase(ByVal ID As String, ByVal Country As String, ByVal Year As String, ByVal Type As String, ByVal Link As String, Optional ByVal StartTime As String = "", Optional ByVal Duration As String = "", Optional ByVal Description As String = "") As Boolean
        'Add/Edit multimedia in the database
        Dim Multimediarow As ContestsDataSet.MultimediaRow
        ' With SavePicturesLocally set, a picture URL is replaced by the local file name that
        ' LocalPicFilenameFromURL returns before it is stored or compared.
        If Type = "Picture" And IsURL(Link) And SavePicturesLocally Then
            Link = LocalPicFilenameFromURL(Link, Country, Year)
        End If
        If ID <> "" Then
            ' there is a ID, then we're editing an existing entry
            Multimediarow = Me.ContestsDataSet.Multimedia.FindByID(ID)
            Multimediarow.Link = Link
        Else
            ' A link that is already stored is rejected before any row is created.
            If MultimediaFileExists(Link) Then Return False
            ' Create a new row
            Multimediarow = Me.ContestsDataSet.Multimedia.NewRow()
            Multimediarow.Country = Country
            Multimediarow.ContestYear = Year
            Multimediarow.Link = Link
            Multimediarow.Type = Type

        End If
        ' An empty optional argument writes null, so an edit that passes no Description clears any
        ' stored one. The same holds for Duration and StartTime.
        If Description <> "" Then
            Multimediarow.Description = Description
        Else
            Multimediarow.SetDescriptionNull()
        End If
        If Duration <> "" Then
            Multimediarow.Duration = Duration
        Else
            Multimediarow.SetDurationNull()
        End If
        If StartTime <> "" Then
            Multimediarow.StartTime = StartTime
        Else
            Multimediarow.SetStartTimeNull()
        End If
        ' An edited row already belongs to the table, so only a new row needs Rows.Add. That Add
        ' sits inside the Try, so its failure is reported and returns False.
        If ID <> "" Then
            Try
                Me.Validate()
                Me.MultimediaBindingSource.EndEdit()
                Me.MultimediaTableAdapter.Update(Me.ContestsDataSet.Multimedia)
                Me.MultimediaTableAdapter.Fill(Me.ContestsDataSet.Multimedia)
            Catch ex As Exception
                MsgBox(TranslateLine("TextSaveMultimediaLinkFailed") & vbNewLine & ex.Message)
                Return False
            End Try
        Else
            Try
                Me.Validate()
                Me.ContestsDataSet.Multimedia.Rows.Add(CType(Multimediarow, DataRow))
                Me.MultimediaBindingSource.EndEdit()
                Me.MultimediaTableAdapter.Update(Me.ContestsDataSet.Multimedia)
                Me.MultimediaTableAdapter.Fill(Me.ContestsDataSet.Multimedia)
            Catch ex As Exception
                MsgBox(TranslateLine("TextSaveMultimediaLinkFailed") & vbNewLine & ex.Message)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub UpdateES3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateES3ToolStripMenuItem.Click

        'Update LanveLin 3.00 data
        Dim fd As OpenFileDialog = New OpenFileDialog()
        Dim internalString As String = ""

        fd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\LanveLin3"
        fd.Filter = "LanveLin.mdb|LanveLin.mdb"
        fd.Multiselect = False
        fd.Title = TranslateLine("TextChooseLanveLin3Data")
        fd.RestoreDirectory = True

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The chosen name must end in "lanvelin.mdb" in any letter case; any other pick
            ' returns without a message.
            If Strings.Right(LCase(fd.FileName), 12) <> "lanvelin.mdb" Then Return
            'Check whether the user has chosen the right file
            Try
                ' File number 1 is used, and Input reads the first field of the file. The presence
                ' of "Standard Jet DB" in that field is taken as the mark of an Access Jet
                ' database.
                FileOpen(1, fd.FileName, OpenMode.Input)
                Input(1, internalString)
                FileClose(1)

                If InStr(internalString, "Standard Jet DB") = 0 Then
                    MsgBox(TranslateLine("TextInvalidFile"), MsgBoxStyle.Critical, "Wrong file")
                    Me.Cursor = Cursors.Default
                    Return
                End If

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
                Return
            End Try

            'If it is a valid file
            Me.Cursor = Cursors.WaitCursor

            'Copy the file LanveLin.mdb to lanvelin3.mdb
            Try
                ' Any earlier lanvelin3.mdb is replaced, and the copy is made before the import
                ' calls run.
                If My.Computer.FileSystem.FileExists(RealDirectoryPath() & "lanvelin3.mdb") Then File.Delete(RealDirectoryPath() & "lanvelin3.mdb")
                File.Copy(fd.FileName, RealDirectoryPath() & "lanvelin3.mdb")

                'do a full update of the dataset
                'Parse the file and add all the entries that are not yet in the database
                CreateXMLFileWithAllEntries()
                AddMultimediaFrom3()

                'and finally synch the visible entries
                RefreshSelectedTab()

                ' On Yes, the Multimedia folder beside the chosen file is copied. Its path is the
                ' chosen file name with the bare file name removed, plus "\Multimedia". AllDialogs
                ' shows the system progress and conflict dialogs.
                If MsgBox(TranslateLine("TextUpdate3DoneCopyFiles"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Done updating") = MsgBoxResult.Yes Then
                    'Copy the multimedia folder

                    My.Computer.FileSystem.CopyDirectory(Strings.Left(fd.FileName, (Len(fd.FileName) - Len(fd.SafeFileName))) & "\Multimedia", RealDirectoryPath() & "Multimedia", FileIO.UIOption.AllDialogs)
                End If

            Catch ex As Exception
                MsgBox(TranslateLine("TextErrorUpdating3") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error updating")
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
