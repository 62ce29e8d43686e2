' A form for reporting corrections to database entries: the user fills in name, email and
' nationality and lists changes in a grid, each with a field, an old value and a new value.
' EmailMessage turns the grid into a plain-text report. The preview button shows that report in
' ErrorReportEmail, and the send button checks the email, then goes through SendReportProcedure
' and SendThis to deliver it over SMTP. The three identity fields are loaded from ES when the form
' opens and written back when it closes, so they carry over between reports.
Imports System.Net
Imports System.Net.Mail
Imports System.Net.Mime

Public Class ErrorReport
    Dim YourSmtpServerName As String = "mail.contestapp.example"

    Sub New()
        ' Chiamata necessaria per Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub
#Region "Email procedure"
    ''' <summary>
    ''' AttachmentFiles holds file paths to attach. Nothing sends no attachments.
    ''' </summary>
    Sub SendThis(ByVal SubjectText As String, ByVal BodyText As String, ByVal FromAddress As String, ByVal ToAddress As String, Optional ByVal AttachmentFiles As Microsoft.VisualBasic.Collection = Nothing)
        ' Any failure, from building the message through sending it, lands in the Catch, which
        ' shows the error text and leaves the form open so the user can retry.
        Try
            Dim Msg As New MailMessage(FromAddress, ToAddress)
            Msg.Subject = SubjectText
            Msg.Body = BodyText
            If AttachmentFiles IsNot Nothing Then
                For Each S As String In AttachmentFiles
                    Dim FileAttachment As New Attachment(S)
                    Msg.Attachments.Add(FileAttachment)
                Next
                ' Every attachment, already in the message or just added, is switched to Base64
                ' transfer encoding. SendReportProcedure passes Nothing, so its reports carry no
                ' attachments.
                For Each FileAttachment As Attachment In Msg.Attachments
                    FileAttachment.TransferEncoding = Mime.TransferEncoding.Base64
                Next
            End If
            ' Plain SMTP on port 25, to the server named in YourSmtpServerName.
            Dim Smtp As New SmtpClient(YourSmtpServerName, 25)
            Smtp.Credentials = New Net.NetworkCredential("SMTP_USER", "SMTP_PASSWORD")
            Smtp.DeliveryMethod = SmtpDeliveryMethod.Network
            Smtp.Send(Msg)
            Msg.Attachments.Clear()
            Smtp = Nothing
            Msg = Nothing
            ' This runs only after Send returned without throwing. Closing the form then raises
            ' FormClosing, which saves the identity fields.
            MsgBox(MainWindow.TranslateLine("TextEmailSent"), MsgBoxStyle.Information, "Email sent")
            Me.Close()
        Catch Ex As Exception
            MsgBox(MainWindow.TranslateLine("TextEmailNotSent") & " " & vbCr & vbCr & "Error: " & Ex.Message, MsgBoxStyle.Critical, "Email not sent")
        End Try
    End Sub

#End Region
    Private Sub ErrorsDataGridView_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles ErrorsDataGridView.RowsAdded
        ' Column 0 must be a combo box column for this cast to succeed. Its choices are filled in
        ' for each new row, not for the column.
        Dim CBO As DataGridViewComboBoxCell = CType(ErrorsDataGridView.Rows(e.RowIndex).Cells(0), System.Windows.Forms.DataGridViewComboBoxCell)
        CBO.Items.Add(MainWindow.TranslateLine("TextSongTitle"))
        CBO.Items.Add(MainWindow.TranslateLine("TextArtist"))
        CBO.Items.Add(MainWindow.TranslateLine("TextComposer"))
        CBO.Items.Add(MainWindow.TranslateLine("TextLyricist"))
        ' Points and place each appear twice, once for semifinal and once for final, joined with "
        ' - ".
        CBO.Items.Add(MainWindow.TranslateLine("TextPoints") & " - " & MainWindow.TranslateLine("TextSemifinal"))
        CBO.Items.Add(MainWindow.TranslateLine("TextPoints") & " - " & MainWindow.TranslateLine("TextFinal"))
        CBO.Items.Add(MainWindow.TranslateLine("TextPlace") & " - " & MainWindow.TranslateLine("TextSemifinal"))
        CBO.Items.Add(MainWindow.TranslateLine("TextPlace") & " - " & MainWindow.TranslateLine("TextFinal"))
        CBO.Items.Add(MainWindow.TranslateLine("TextOther"))
        ' Each new row starts with the song-title choice selected.
        CBO.Value = MainWindow.TranslateLine("TextSongTitle")
    End Sub

    Private Sub ErrorReport_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A blank text box never overwrites a stored value, so clearing a field keeps the previous
        ' one.
        If NameTextBox.Text <> "" Then ES.ErrorName = NameTextBox.Text
        If EmailTextBox.Text <> "" Then ES.ErrorEmail = EmailTextBox.Text
        If NationalityTextBox.Text <> "" Then ES.ErrorNation = NationalityTextBox.Text
        ES.WriteEuroSettings()
    End Sub

    Private Sub ErrorReport_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SplitContainer.Dock = DockStyle.Fill
        ' The splitter is set back to 130 pixels here and on every resize, so the top pane keeps a
        ' fixed height.
        SplitContainer.SplitterDistance = 130
        FillLang()
        NameTextBox.Text = ES.ErrorName
        EmailTextBox.Text = ES.ErrorEmail
        NationalityTextBox.Text = ES.ErrorNation
        If ES.ThemeFile = "" Then
            ToolStrip1.BackgroundImage = Nothing
        Else
            ' Dir returns an empty string when the theme file is missing. In that case the toolbar
            ' keeps its existing background and no exception is raised.
            If Dir(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile) <> "" Then
                ToolStrip1.BackgroundImage = Image.FromFile(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile)
            End If
        End If
        ToolStrip1.ForeColor = ES.ThemeColor
    End Sub

    Private Sub FillLang()
        Me.Text = MainWindow.TranslateLine("TextDataErrorReport")     'title: dataerrorreport
        SendToolStripButton.ToolTipText = MainWindow.TranslateLine("TextSendEmail")    'text: 06f.sendmessage
        CheckToolStripButton.ToolTipText = MainWindow.TranslateLine("TextPreviewEmail")    'text: 06f.previewemail
        ExitToolStripButton.ToolTipText = MainWindow.TranslateLine("TextExit") 'text: 06f.exit
        GroupBox.Text = MainWindow.TranslateLine("TextInformation")           'text: information
        NameLabel.Text = MainWindow.TranslateLine("TextName") & ":"                 'text: name
        EmailLabel.Text = MainWindow.TranslateLine("TextEmail") & ":"               'text: email
        NationalityLabel.Text = MainWindow.TranslateLine("TextNationality") & ":"         'text: nationality
        ErrorsDataGridView.Columns(0).HeaderText = MainWindow.TranslateLine("TextField")     'text: 04e.field
        ErrorsDataGridView.Columns(1).HeaderText = MainWindow.TranslateLine("TextOldValue")     'text: 04e.oldvalue
        ErrorsDataGridView.Columns(2).HeaderText = MainWindow.TranslateLine("TextNewValue")     'text: 04e.newvalue
    End Sub

    Private Sub ExitToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns an empty string when no row has a new value, and callers use that as the signal to
    ''' do nothing.
    ''' </summary>
    Private Function EmailMessage() As String
        Dim ReturningMsg As String = ""
        Dim FoundEmpty As Boolean = True
        ReturningMsg = "Name: " & NameTextBox.Text & vbCrLf
        ReturningMsg &= "Email address: " & EmailTextBox.Text & vbCrLf
        ReturningMsg &= "Nationality: " & NationalityTextBox.Text & vbCrLf & vbCrLf
        ReturningMsg &= "Errors List " & vbCrLf
        ' The underline is as long as the heading text, so "Errors List" (11 characters) gets 11
        ' dashes.
        ReturningMsg &= New String("-"c, Len("Errors List")) & vbCrLf & vbCrLf
        For R As Integer = 0 To ErrorsDataGridView.Rows.Count - 1
            ' Only rows with a non-empty New value cell are reported. An empty cell compares equal
            ' to "", so untouched rows, including the grid's blank entry row, are skipped.
            If ErrorsDataGridView.Item(2, R).Value <> "" Then
                ReturningMsg = ReturningMsg & "Field: " & ErrorsDataGridView.Item(0, R).Value & vbCrLf
                ReturningMsg = ReturningMsg & "Old value: " & ErrorsDataGridView.Item(1, R).Value & vbCrLf
                ReturningMsg = ReturningMsg & "New value: " & ErrorsDataGridView.Item(2, R).Value & vbCrLf & vbCrLf
                FoundEmpty = False
            End If
        Next
        If FoundEmpty = False Then
            Return ReturningMsg
        End If
        Return ""
    End Function

    Private Sub CheckToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles CheckToolStripButton.Click
        ' The report is built twice, once to test that it is non-empty and once to fill the
        ' preview box. The preview dialog is modal.
        If EmailMessage() <> "" Then
            ErrorReportEmail.ErrorTextBox.Text = EmailMessage()
            ErrorReportEmail.ShowDialog()

        End If
    End Sub

    Private Sub SendToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SendToolStripButton.Click
        ' The address only has to be non-empty and contain "@". For example, "user.example" gives
        ' InStr 0 and is rejected, and the text box turns red.
        If EmailTextBox.Text = "" Or InStr(EmailTextBox.Text, "@") = 0 Then
            MsgBox(MainWindow.TranslateLine("TextRequiredFieldNotFilled"), MsgBoxStyle.Critical, "Error")
            EmailTextBox.BackColor = Color.Red
            EmailTextBox.Focus()
            Return
        End If
        ' A valid address with no filled-in New values sends nothing, and no message is shown.
        If EmailMessage() <> "" Then
            SendReportProcedure()
        End If
    End Sub

    Sub SendReportProcedure()
        Dim FilesToAttach As New Microsoft.VisualBasic.Collection
        Dim ToAddress As String = ""
        Dim FromAddress As String = ""
        Dim BodyText As String = ""
        Dim SubjectText As String = ""
        SubjectText = "LanveLin: Database Error"
        BodyText = EmailMessage()
        FromAddress = "reports@contestapp.example"
        ToAddress = "reports@contestapp.example"
        ' The wait cursor covers the blocking Send call. SendThis reports its own errors, so the
        ' cursor is reset on both outcomes.
        Me.Cursor = Cursors.WaitCursor
        SendThis(SubjectText, BodyText, FromAddress, ToAddress, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorReport_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        SplitContainer.SplitterDistance = 130
    End Sub

    Private Sub ErrorsDataGridView_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ErrorsDataGridView.CellContentClick

    End Sub
End Class
