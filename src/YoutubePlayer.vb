''' <summary>
''' Form that shows a Shockwave Flash control filling the window, covered by a centered loading
''' picture until the control reports ready state 4. The size saved in ES.YouTubeSize when the user
''' closes the form is reapplied on the next load before centering.
''' </summary>
Public Class YoutubePlayer

    Private Sub YoutubePlayer_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes store the size; closes for other reasons keep the earlier value.
        If e.CloseReason = CloseReason.UserClosing Then
            ES.YouTubeSize = Me.Size
        End If
    End Sub


    Private Sub YoutubePlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        YoutubeShockwaveFlash.Dock = DockStyle.Fill
        ' Both sides must exceed 150, so an unset 0x0 or a 640x100 size keeps the designer size.
        If ES.YouTubeSize.Height > 150 And ES.YouTubeSize.Width > 150 Then
            Me.Size = ES.YouTubeSize
        End If
        Me.CenterToScreen()
        With LoadImage
            .Dock = DockStyle.Fill
            .SizeMode = PictureBoxSizeMode.CenterImage
            .Image = My.Resources.loadinfo_net
            .Show()
        End With
        Me.Refresh()

    End Sub

    Private Sub YoutubeShockwaveFlash_OnReadyStateChange(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_OnReadyStateChangeEvent) Handles YoutubeShockwaveFlash.OnReadyStateChange
        If e.newState = 4 Then LoadImage.Hide()
    End Sub

    Private Sub YoutubePlayer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

    End Sub

    Private Sub YoutubeShockwaveFlash_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles YoutubeShockwaveFlash.PreviewKeyDown

    End Sub
End Class
