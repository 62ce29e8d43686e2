' Form for backing up and restoring the application database. Both buttons pick an .esb file and
' pass it to ES.BackupOperations together with the LanveLin.mdb path in ES.RealDirectoryPath().
' Captions are translated when the form loads.
#Region "Imports"

Imports Microsoft.VisualBasic.DateAndTime

#End Region

Public Class BackupData

    Private Sub BackupData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillLang()

    End Sub

    Private Sub FillLang()

        Me.Text = MainWindow.TranslateLine("TextBackup") & "/" & MainWindow.TranslateLine("TextRestore")
        ToolTip1.SetToolTip((Me.BackupButton), MainWindow.TranslateLine("TextBackup"))
        ToolTip1.SetToolTip((Me.RestoreButton), MainWindow.TranslateLine("TextRestore"))

    End Sub

    Private Sub BackupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupButton.Click

        Dim SaveFileDialog1 As New SaveFileDialog

        SaveFileDialog1.Filter = "LanveLin Backup Databases|*.esb"
        SaveFileDialog1.Title = MainWindow.TranslateLine("TextBackupChoose")

        SaveFileDialog1.InitialDirectory = ES.RealDirectoryPath() & "Backups"

        ' Date parts are not zero-padded, so the fifth of March gives "5-3-" followed by the year.
        SaveFileDialog1.FileName = "LanveLin backup database " & DatePart(DateInterval.Day, Date.Now) & "-" & DatePart(DateInterval.Month, Date.Now) & "-" & DatePart(DateInterval.Year, Date.Now)

        ' The extra check rejects an OK result that comes with an empty file name.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK And SaveFileDialog1.FileName <> "" Then

            ' Mode 1 takes the database as source and the chosen file as target. Restore uses mode
            ' 0 with the two paths swapped.
            ES.BackupOperations(1, ES.RealDirectoryPath() & "LanveLin.mdb", SaveFileDialog1.FileName, False)

        End If

    End Sub

    Private Sub RestoreButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click

        ' This dialog is a form member reused across clicks, so the previous selection is cleared.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = ES.RealDirectoryPath() & "Backups"
        OpenFileDialog1.Filter = "LanveLin Backup Databases|*.esb"

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ES.BackupOperations(0, OpenFileDialog1.FileName, ES.RealDirectoryPath() & "LanveLin.mdb", False)

        End If

    End Sub

End Class
