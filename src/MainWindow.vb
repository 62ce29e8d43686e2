Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skip managed components when called from the finalizer.
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Start-up: settings, the write test of the program folder, the translation, the five
    ''' tables (RecoveryMode when the database cannot be read), the captions and lists, the saved
    ''' view, the countdown to the next contest, the update check and a first contest page.
    ''' </summary>
    Private Sub MainWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ES.ReadEuroSettings()
        ES.CheckRestrictedFolder()
        Translation.ActivateTranslation()
        Try
            ContestsTableAdapter.Fill(ContestsDataSet.Contests)
            ArtistsTableAdapter.Fill(ContestsDataSet.Artists)
            CountriesTableAdapter.Fill(ContestsDataSet.Countries)
            MainEntriesTableAdapter.Fill(ContestsDataSet.MainEntries)
            MultimediaTableAdapter.Fill(ContestsDataSet.Multimedia)
        Catch ex As Exception
            RecoveryMode()
            Exit Sub
        End Try
        FillLang()
        CreateLanguageList()
        RefreshLeftPanels()
        ' The Links menu: the sites the program works with.
        For Each Link As String In {"http://www.contestsite.example", "http://www.songcontestdata.example", "http://songs-app.example/Download-Languages.php", "http://www.facebook.com/ContestArchiveApp"}
            LinksToolStripMenuItem.DropDownItems.Add(Link).Tag = Link
        Next

        If ES.LeftViewAsDetails Then
            CountriesListView.View = View.Details
            ContestsListView.View = View.Details
        Else
            CountriesListView.View = View.LargeIcon
            ContestsListView.View = View.LargeIcon
        End If
        ShowImagesToolStripMenuItem.Checked = Not ES.LeftViewAsDetails
        ShowDetailsToolStripMenuItem.Checked = ES.LeftViewAsDetails
        LanveLinSplit.SplitterDistance = ES.MainSeparate
        ToolBarToolStripMenuItem.Checked = ToolStrip.Visible
        StatusBarToolStripMenuItem.Checked = StatusStrip.Visible

        ' The countdown runs to the first of the semifinals and finals still to come. From 2008
        ' the second semifinal is two days after the first, as the contest page shows it.
        NextContestToolStripLabel.Visible = False
        If ES.CountdownClockActive Then
            For Each Contest As ContestsDataSet.ContestsRow In ContestsDataSet.Contests
                Dim Dates As New List(Of KeyValuePair(Of String, Date))
                If Not Contest.IsSemifinal_DateNull Then
                    Dates.Add(New KeyValuePair(Of String, Date)("1", Contest.Semifinal_Date))
                    If Contest.Year >= 2008 Then Dates.Add(New KeyValuePair(Of String, Date)("2", Contest.Semifinal_Date.AddDays(2)))
                End If
                If Not Contest.IsFinal_DateNull Then Dates.Add(New KeyValuePair(Of String, Date)("F", Contest.Final_Date))
                For Each ContestDate As KeyValuePair(Of String, Date) In Dates
                    If ContestDate.Value > Date.Now And (Not NextContestToolStripLabel.Visible Or ContestDate.Value < NextContestDate) Then
                        NextContestDate = ContestDate.Value
                        NextContestToolStripLabel.Tag = ContestDate.Key
                        NextContestToolStripLabel.Visible = True
                    End If
                Next
            Next
            If NextContestToolStripLabel.Visible Then NextContestTimer.Start()
        End If

        If ES.CheckUpdateOnStartup Then ES.CheckForNewVersion(False)

        ' The latest contest opens in the first tab.
        If ContestsDataSet.Contests.Count > 0 Then
            CreateContestPage(CStr(ContestsDataSet.Contests(ContestsDataSet.Contests.Count - 1).Year))
        End If
    End Sub

    Private Sub MainWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ES.WriteEuroSettings()
    End Sub

End Class
