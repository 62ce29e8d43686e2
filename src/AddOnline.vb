Public Class AddOnline
    ' Asks for the web address of a picture, music or video. The caller empties the boxes with
    ' ClearAll (or fills its own box from a dragged link), shows the dialog and, on OK, reads the
    ' box of its kind.

    Private Sub AddOnline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillLang()
    End Sub

    Private Sub FillLang()
        Me.Text = MainWindow.TranslateLine("TextAddOnline")
        Label1.Text = MainWindow.TranslateLine("TextPictures")
        Label2.Text = MainWindow.TranslateLine("TextMusic")
        Label3.Text = MainWindow.TranslateLine("TextVideo")
        OK_Button.Text = MainWindow.TranslateLine("TextOK")
        Cancel_Button.Text = MainWindow.TranslateLine("TextCancel")
    End Sub

    Public Sub ClearAll()
        AddPictureURLTextBox.Text = ""
        AddMusicURLTextBox.Text = ""
        AddVideoURLTextBox.Text = ""
    End Sub

End Class
