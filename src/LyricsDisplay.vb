''' <summary>
''' Shows a lyrics text file in a read-only text box inside a panel and scrolls it upward one pixel
''' per timer tick. Load places the form at the lower right of the primary screen and starts the box
''' near the bottom of the form. ReadLyrics loads the text and sets the box size that the tick
''' handler's stop test relies on. Toolbar buttons and the +, - and space keys change the timer
''' interval in 10 ms steps or start and pause scrolling. The Play and Pause buttons' enabled states
''' mirror whether the timer is running.
''' </summary>
Public Class LyricsDisplay
    Private Sub LyricsDisplay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Add
                FastToolStripButton.PerformClick()
            Case Keys.Subtract
                SlowToolStripButton.PerformClick()
            Case Keys.Space
                ' Pause is enabled only while scrolling, so space pauses a running scroll and
                ' plays otherwise.
                If PauseToolStripButton.Enabled Then
                    PauseToolStripButton.PerformClick()
                Else
                    PlayToolStripButton.PerformClick()
                End If
        End Select
    End Sub

    'Place it in the lower right
    Private Sub LyricsDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.StartPosition = FormStartPosition.Manual
            ' The offset uses only the working area's width and height; if anything throws, the
            ' form is centred instead.
            Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, Screen.PrimaryScreen.WorkingArea.Height - Me.Height)
        Catch ex As Exception
            Me.StartPosition = FormStartPosition.CenterScreen
        End Try

        With LyricsTextBox
            .BorderStyle = BorderStyle.None
            .Font = ES.FontLyrics
            .ReadOnly = True
            ' Starts the text the toolbar height plus 20 px above the form height, so the lyrics
            ' rise into view from the bottom.
            .Top = Me.Height - ToolStrip1.Height - 20
            .Left = 0
            .Width = LyricsPanel.Width
        End With

        FillLang()
    End Sub

    Sub ReadLyrics(ByVal whatyear As String, ByVal whatcountry As String)
        Dim textW As Integer
        With LyricsTextBox
            ' Dir returns an empty string for a missing file, so the box keeps its previous text
            ' in that case.
            If Dir(ES.RealDirectoryPath() + "Countries\" + whatcountry + "\" + whatyear + ".txt") <> "" Then
                .Text = My.Computer.FileSystem.ReadAllText(ES.RealDirectoryPath() + "Countries\" + whatcountry + "\" + whatyear + ".txt", System.Text.Encoding.UTF8)
            End If
            .AutoSize = False
            .Height = .PreferredSize.Height

            ' A narrow box just takes the text's preferred width. Otherwise the width is fixed at
            ' 100 and the wrapped height is estimated by adding 0.75 of the preferred height for
            ' every further 100 px of unwrapped width. For example, a preferred width of 375 gives
            ' textW 400, and the loop runs three times.
            If .Width < 100 Then
                .Width = .PreferredSize.Width
            Else
                textW = .PreferredSize.Width + 25

                .Width = 100
                Do While textW > 100
                    .Height = CInt(.Height + (.PreferredSize.Height * 0.75))
                    textW = textW - 100
                Loop
                ' The box keeps the height estimated for its text, so scrolling ends with the last
                ' line at the panel's bottom.
                .Height = .Height + 5
            End If
        End With
    End Sub

    Private Sub FillLang()
        SlowToolStripButton.ToolTipText = MainWindow.TranslateLine("TextSlower")
        PauseToolStripButton.ToolTipText = MainWindow.TranslateLine("TextPause")
        PlayToolStripButton.ToolTipText = MainWindow.TranslateLine("TextScroll")
        FastToolStripButton.ToolTipText = MainWindow.TranslateLine("TextFaster")
        ExitToolStripButton.ToolTipText = MainWindow.TranslateLine("TextExit")
    End Sub

    Private Sub ScrollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollTimer.Tick
        ' Scrolling continues while the box's bottom is below the panel's bottom. For example, a
        ' 500 px box in a 200 px panel stops at Top -300.
        If -(LyricsTextBox.Height - LyricsPanel.Height) < LyricsTextBox.Top Then
            LyricsTextBox.Top = LyricsTextBox.Top - 1
            PlayToolStripButton.Enabled = False
            PauseToolStripButton.Enabled = True
        Else
            ScrollTimer.Stop()
            PlayToolStripButton.Enabled = True
            PauseToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub SlowToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlowToolStripButton.Click
        ScrollTimer.Interval = ScrollTimer.Interval + 10
        FastToolStripButton.Enabled = True
        ' The equality test disables Slow once the interval reaches exactly 200 ms.
        If ScrollTimer.Interval = 200 Then
            SlowToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub FastToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastToolStripButton.Click
        ScrollTimer.Interval = ScrollTimer.Interval - 10
        SlowToolStripButton.Enabled = True
        ' The equality test disables Fast once the interval reaches exactly 10 ms.
        If ScrollTimer.Interval = 10 Then
            FastToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub PauseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseToolStripButton.Click
        ScrollTimer.Stop()
        PauseToolStripButton.Enabled = False
        PlayToolStripButton.Enabled = True
    End Sub

    Private Sub PlayToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayToolStripButton.Click
        ' Resumes from the current Top; nothing resets the scroll position.
        ScrollTimer.Start()
        PauseToolStripButton.Enabled = True
        PlayToolStripButton.Enabled = False
    End Sub

    Private Sub ExitToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripButton.Click
        Me.Close()
    End Sub

End Class
