''' <summary>
''' Form that lists downloadable contest data packages by year and installs the one the user
''' double-clicks. On load it translates its captions, sizes the columns and calls ReadPackages,
''' which asks the remote server, year by year, for an official package and otherwise a pre-contest
''' one. Each row is marked by whether that year already has rows in MainWindow's contests data set.
''' The row's Tag holds "official" or "preview", and the double-click handler passes it with the
''' year text to DownloadPackage. DownloadPackage fetches the year's extras, replaces the local
''' package file, has MainWindow read it and refresh its panels, then sets DialogResult to OK.
''' </summary>
Public Class UpdatePackagesList

    Private Sub UpdatePackagesList_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Text = MainWindow.TranslateLine("TextUpdatePackages")
        PackagesListView.Columns(0).Text = MainWindow.TranslateLine("TextYear")
        PackagesListView.Columns(1).Text = MainWindow.TranslateLine("TextType")
        ExistToolStripStatusLabel.Text = MainWindow.TranslateLine("TextContestOnDatabase")
        NotExistToolStripStatusLabel.Text = MainWindow.TranslateLine("TextContestNotOnDatabase")
        InstructionsToolStripStatusLabel.Text = MainWindow.TranslateLine("TextDoubleClickToInstall")
        PackagesListView.Dock = DockStyle.Fill
        ' Widths are fractions of the docked list width, so a 400 pixel list gives columns of 200
        ' and 160 pixels.
        PackagesListView.Columns(0).Width = PackagesListView.Width * 0.5
        PackagesListView.Columns(1).Width = PackagesListView.Width * 0.4

        ' Image 0 marks a year already in the database and image 1 one that is not, matching the
        ' indices passed when rows are added in ReadPackages.
        ExistToolStripStatusLabel.Image = OnDatabaseImageList.Images(0)
        NotExistToolStripStatusLabel.Image = OnDatabaseImageList.Images(1)

        ReadPackages()
    End Sub
    Private Sub ReadPackages()

        PackagesListView.Items.Clear()
        Dim tempview As New DataView(MainWindow.ContestsDataSet.MainEntries)

        PackagesListView.BeginUpdate()
        If Date.Now.Year < 2013 Then
            Exit Sub
        End If
        Dim InDatabase As Boolean
        ' The flag is cleared here and checked at the top of each pass, so once it turns True
        ' during a probe the remaining years are skipped.
        ES.NoInternet = False
        For YearByYear As Integer = 2012 To Date.Now.Year
            If ES.NoInternet Then
                Exit For
            End If
            InDatabase = False
            ' Year is compared as a quoted literal, so 2015 gives the filter Year = '2015', and
            ' any matching row marks the year as present.
            tempview.RowFilter = "Year = '" & YearByYear & "'"
            If tempview.Count > 0 Then

                InDatabase = True
            End If
            ' The pre-contest file is probed only when no official file exists, so each year
            ' yields at most one row, and a year with neither file gets no row.
            Dim Downloadable As Boolean = ES.RemoteFileExists("http://www.songcontestdata.example/downloads/esc" & YearByYear & ".es4")
            If Downloadable Then
                If InDatabase Then
                    PackagesListView.Items.Add(YearByYear.ToString, 0)
                Else
                    PackagesListView.Items.Add(YearByYear.ToString, 1)
                End If
                ' Count - 1 addresses the item just added above.
                PackagesListView.Items(PackagesListView.Items.Count - 1).SubItems.Add(MainWindow.TranslateLine("TextOfficial"))
                PackagesListView.Items(PackagesListView.Items.Count - 1).Tag = "official"
                PackagesListView.Items(PackagesListView.Items.Count - 1).ToolTipText = MainWindow.TranslateLine("TextOfficialDescription")
            Else
                Downloadable = ES.RemoteFileExists("http://www.songcontestdata.example/downloads/esc" & YearByYear & "pre.es4")
                If Downloadable Then
                    If InDatabase Then
                        PackagesListView.Items.Add(YearByYear.ToString, 0)
                    Else
                        PackagesListView.Items.Add(YearByYear.ToString, 1)
                    End If
                    PackagesListView.Items(PackagesListView.Items.Count - 1).SubItems.Add(MainWindow.TranslateLine("TextPreContest"))
                    PackagesListView.Items(PackagesListView.Items.Count - 1).Tag = "preview"
                    PackagesListView.Items(PackagesListView.Items.Count - 1).ToolTipText = MainWindow.TranslateLine("TextPreviewDescription")
                End If
            End If


        Next
        PackagesListView.EndUpdate()

        ' Three rows, for example, give "3 " followed by the translated word.
        TotalToolStripStatusLabel.Text = PackagesListView.Items.Count & " " & MainWindow.TranslateLine("TextPackages")

    End Sub


    ''' <summary>
    ''' year is the row's text and type its Tag, either "official" or "preview"; any other type
    ''' skips the Select and still sets DialogResult to OK.
    ''' </summary>
    Private Sub DownloadPackage(year As String, type As String)
        Try
            ' Failures fetching the logo and both scoresheets are ignored, so missing extras never
            ' stop the package install.
            My.Computer.Network.DownloadFile("http://www.songcontestdata.example/data/logos/" & year & ".jpg", ES.RealDirectoryPath() & "Contests\Logos\" & year & ".jpg")
        Catch ex As Exception

        End Try
        Try
            My.Computer.Network.DownloadFile("http://www.songcontestdata.example/data/scoresheets/" & year & ".txt", ES.RealDirectoryPath() & "Contests\Scoresheets\" & year & ".txt")
        Catch ex As Exception

        End Try
        Try
            My.Computer.Network.DownloadFile("http://www.songcontestdata.example/data/scoresheets/" & year & "j.txt", ES.RealDirectoryPath() & "Contests\Scoresheets\" & year & "j.txt")
        Catch ex As Exception

        End Try
        ' Both local package files for the year are removed first, because DownloadFile without an
        ' overwrite flag fails when the target already exists.
        If My.Computer.FileSystem.FileExists(ES.RealDirectoryPath() & "esc" & year & ".es4") Then
            Try
                My.Computer.FileSystem.DeleteFile(ES.RealDirectoryPath() & "esc" & year & ".es4")
            Catch ex As Exception

            End Try
        End If
        If My.Computer.FileSystem.FileExists(ES.RealDirectoryPath() & "esc" & year & "pre.es4") Then
            Try
                My.Computer.FileSystem.DeleteFile(ES.RealDirectoryPath() & "esc" & year & "pre.es4")
            Catch ex As Exception

            End Try
        End If
        Select Case type
            Case "official"
                Try
                    My.Computer.Network.DownloadFile("http://www.songcontestdata.example/downloads/esc" & year & ".es4", ES.RealDirectoryPath() & "esc" & year & ".es4")
                Catch ex As Exception
                    MsgBox(MainWindow.TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
                    Exit Sub
                End Try
                ' An empty file counts as a failed download; returning here skips reading it and
                ' leaves DialogResult unset, so the list stays available.
                If My.Computer.FileSystem.GetFileInfo(ES.RealDirectoryPath() & "esc" & year & ".es4").Length = 0 Then
                    MsgBox(MainWindow.TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
                    Exit Sub
                End If
                MainWindow.ReadPackage(ES.RealDirectoryPath() & "esc" & year & ".es4")
                MainWindow.RefreshLeftPanels()

            Case "preview"
                Try
                    My.Computer.Network.DownloadFile("http://www.songcontestdata.example/downloads/esc" & year & "pre.es4", ES.RealDirectoryPath() & "esc" & year & "pre.es4")
                Catch ex As Exception
                    MsgBox(MainWindow.TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
                    Exit Sub
                End Try
                If My.Computer.FileSystem.GetFileInfo(ES.RealDirectoryPath() & "esc" & year & "pre.es4").Length = 0 Then
                    MsgBox(MainWindow.TranslateLine("TextDownloadFileError"), MsgBoxStyle.Critical, "Error downloading")
                    Exit Sub
                End If
                ' Only the preview branch repaints the main window before reading the package.
                MainWindow.Refresh()
                MainWindow.ReadPackage(ES.RealDirectoryPath() & "esc" & year & "pre.es4")
                MainWindow.RefreshLeftPanels()
        End Select

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub PackagesListView_DoubleClick(sender As Object, e As System.EventArgs) Handles PackagesListView.DoubleClick
        If PackagesListView.SelectedItems.Count > 0 Then


            ' The "%%" placeholder in the translated prompt is replaced by the selected year.
            If MsgBox(MainWindow.TranslateLine("TextVerifyUpdatePackage").Replace("%%", PackagesListView.SelectedItems(0).Text), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                DownloadPackage(PackagesListView.SelectedItems(0).Text, PackagesListView.SelectedItems(0).Tag)
            End If

        End If
    End Sub

    Private Sub PackagesListView_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles PackagesListView.SelectedIndexChanged


    End Sub


End Class
