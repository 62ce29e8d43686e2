''' <summary>
''' On load, sets the four column headers to the current language: the first and third read as
''' countries, and the second and fourth as points.
''' </summary>
Public Class PointsTable

    Private Sub PointsTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillLang()
    End Sub

    Private Sub FillLang()
        ColumnHeader1.Text = MainWindow.TranslateLine("TextCountries")
        ColumnHeader2.Text = MainWindow.TranslateLine("TextPoints")
        ColumnHeader3.Text = MainWindow.TranslateLine("TextCountries")
        ColumnHeader4.Text = MainWindow.TranslateLine("TextPoints")
    End Sub

End Class
