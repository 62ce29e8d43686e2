Imports System.IO
Imports System.Xml

Public Class Translation

#Region "Translation Events"
    ''' <summary>
    ''' This runs after closing, so the main window's language list picks up any file saved here.
    ''' </summary>
    Private Sub Translation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Read its default English so the Tags are Updated in mainWindow settings
        ReadLanguageFile(ES.LanguageName)
        MainWindow.CreateLanguageList()
        MainWindow.RefreshSelectedTab()
    End Sub

    Private Sub Translation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' KeyPreview is set on the form, so Alt or Insert reaches here even while the grid has
        ' focus. Only EraseLines turns moderation mode back off.
        If e.Alt = True Or e.KeyCode = Keys.Insert Then
            ModerationMode(True)
        End If
    End Sub

    Private Sub Translation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActivateTranslation()
    End Sub

    Public Sub ActivateTranslation()
        SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        TranslationDataGridView.Dock = System.Windows.Forms.DockStyle.Fill

        ' Order matters: list the available files, build the rows from English, then fill column 2
        ' from the current language.
        ReadLanguages()
        ReadEnglish()
        ReadLanguageFile(ES.LanguageName)
        SaveToolStripButton.ToolTipText = MainWindow.TranslateLine("TextSave")
        DownloadToolStripButton.ToolTipText = MainWindow.TranslateLine("TextVisitWebsiteLang")
        DeleteRowToolStripButton.ToolTipText = "Delete row"
        CancelToolStripButton.ToolTipText = MainWindow.TranslateLine("TextExit")
        GroupBox1.Text = MainWindow.TranslateLine("TextInformation")
        Label3.Text = MainWindow.TranslateLine("TextVersion")
        Label1.Text = MainWindow.TranslateLine("TextLanguages")
        Label2.Text = MainWindow.TranslateLine("TextCreator")
        ' Column 0 holds the ID, column 1 the English text and column 2 the translation. Every
        ' other method uses these indices.
        TranslationDataGridView.Columns(1).HeaderText = MainWindow.TranslateLine("TextOriginalText")
        TranslationDataGridView.Columns(2).HeaderText = MainWindow.TranslateLine("TextTranslatedText")

        ' Read the theme if any has one
        If ES.ThemeFile = "" Then
            ActionsToolStrip.BackgroundImage = Nothing
        ElseIf (Dir(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile)) <> "" Then
            ' One copy serves both strips; it is read through a FileStream and keeps no file open,
            ' and the copy of an earlier call is let go.
            If ActionsToolStrip.BackgroundImage IsNot Nothing Then ActionsToolStrip.BackgroundImage.Dispose()
            Using ThemeStream As New FileStream(ES.RealDirectoryPath() & "Themes\" & ES.ThemeFile, FileMode.Open, FileAccess.Read), Theme As System.Drawing.Image = System.Drawing.Image.FromStream(ThemeStream)
                ActionsToolStrip.BackgroundImage = New System.Drawing.Bitmap(Theme)
            End Using
            StatusStrip1.BackgroundImage = ActionsToolStrip.BackgroundImage
        End If
        ToolStripLabel1.ForeColor = ES.ThemeColor
        TotalToolStripStatusLabel.ForeColor = ES.ThemeColor
        TotalTransToolStripStatusLabel.ForeColor = ES.ThemeColor
    End Sub

    Private Sub Translation_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Resets the header panel height on every resize so the grid takes any extra space.
        SplitContainer.SplitterDistance = 50
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If CreatorTextBox.Text = "" Then
            MsgBox(MainWindow.TranslateLine("TextTransNotCreator"), MsgBoxStyle.Critical, "No creator")
            Exit Sub
        End If
        If LanguageComboBox.Text = "" Then
            MsgBox(MainWindow.TranslateLine("TextTransNotLang"), MsgBoxStyle.Critical, "No language")
        Else
            WriteLanguageFile()
        End If
    End Sub

#End Region

#Region "Translation Procedures"

    '---------------------------
    ' Write the translated text
    '---------------------------
    Private Sub WriteLanguageFile()
        Dim MyXmlWriter As XmlTextWriter
        Dim i As Integer
        If Not My.Computer.FileSystem.DirectoryExists(ES.RealDirectoryPath() & "langs") Then
            Try
                My.Computer.FileSystem.CreateDirectory(ES.RealDirectoryPath() & "langs")
            Catch ex As Exception
                ' If the folder cannot be created, nothing is written.
                MsgBox("Error creating directory", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End Try
        End If
        ' UnicodeEncoding makes the file UTF-16, and the XML declaration says so.
        Dim encoding As New Text.UnicodeEncoding()
        ' The file name is whatever is in the language box, and an existing file with that name is
        ' overwritten.
        MyXmlWriter = New XmlTextWriter(ES.RealDirectoryPath() & "langs\" & LanguageComboBox.Text & ".esl", encoding)

        ' Here we setup the parameters for the XmlWriter.
        MyXmlWriter.Formatting = Formatting.Indented
        MyXmlWriter.Indentation = 3

        ' Next we write the header. To start then we write the StartDocument Method
        MyXmlWriter.WriteStartDocument()

        ' Next write our first element (The root Element).
        MyXmlWriter.WriteStartElement("LanveLinLanguageFile")

        ' Write the Header line
        MyXmlWriter.WriteStartElement("Header")
        ' Save the essential information
        MyXmlWriter.WriteAttributeString("LanguageVersion", VersionTextBox.Text)
        MyXmlWriter.WriteAttributeString("Creator", CreatorTextBox.Text)
        MyXmlWriter.WriteEndElement()

        ' Write all lines
        For i = 0 To TranslationDataGridView.RowCount - 1
            MyXmlWriter.WriteStartElement("TranslationLine")
            ' Column 0 is saved as ID and column 2 as Text, so a row left untranslated is written
            ' with empty text.
            MyXmlWriter.WriteAttributeString("ID", TranslationDataGridView.Item(0, i).Value)
            MyXmlWriter.WriteAttributeString("Text", TranslationDataGridView.Item(2, i).Value)
            MyXmlWriter.WriteEndElement()
        Next

        ' To finish the work close the file, which writes the end tags
        MyXmlWriter.Close()

        MsgBox(MainWindow.TranslateLine("TextSaveCompleted"), MsgBoxStyle.Exclamation, "File Saved")

    End Sub

    Private Sub EraseLines()
        Dim i As Integer
        For i = 0 To TranslationDataGridView.RowCount - 1
            TranslationDataGridView.Item(2, i).Value = ""
        Next i
        CreatorTextBox.Text = ""
        ' A new or unread language starts at version "4.00", the format the save writes.
        VersionTextBox.Text = "4.00"
        ModerationMode(False)
    End Sub

    ' Read the languages present in the language directory
    Private Sub ReadLanguages()
        If My.Computer.FileSystem.DirectoryExists(ES.RealDirectoryPath() & "langs") Then
            Dim d As New DirectoryInfo(ES.RealDirectoryPath() & "langs")
            Dim Files As FileInfo() = d.GetFiles("*.esl")
            Dim file As FileInfo
            LanguageComboBox.Items.Clear()
            For Each file In Files
                ' Drops the four characters of ".esl", so "German.esl" is listed as "German".
                LanguageComboBox.Items.Add(Microsoft.VisualBasic.Left(file.Name, Len(file.Name) - 4))
            Next file
        End If
    End Sub

    ' Read the English reference texts
    Private Sub ReadEnglish()
        Dim i As Integer = 0
        LanguageComboBox.Text = ""
        CreatorTextBox.Text = ""
        TranslationDataGridView.Rows.Clear()
        Dim reader As XmlTextReader = Nothing
        Try ' Try to open not presented XML file
            reader = New XmlTextReader(ES.RealDirectoryPath() & "langs\English.esl")
            ' With no resolver, DTDs and external entities are not fetched.
            reader.XmlResolver = Nothing

            ' Creator was cleared above so this loop runs. The header is taken as the first
            ' element with attributes, and the creator as its second attribute.
            Do While CreatorTextBox.Text = "" ' Read until the creator is found
                reader.Read()
                ' Let's get elements:
                If reader.NodeType = XmlNodeType.Element Then
                    ' Let's get attributes:
                    ' If the element contains the attribute then we read it:
                    If reader.AttributeCount > 0 Then
                        ' Get the attribute which is at postion 1 = "Creator" (attributes count from 0)
                        reader.MoveToNextAttribute()
                        reader.MoveToNextAttribute()
                        ' Show the attribute value
                        CreatorTextBox.Text = reader.Value
                    End If
                End If
            Loop

            Do While reader.Read ' Read until end of file
                ' Let's get elements:
                If reader.NodeType = XmlNodeType.Element Then
                    ' Let's get attributes:
                    ' If the element contains the attribute then we read it:
                    If reader.AttributeCount > 0 Then
                        ' Get the attribute which is at postion 0 = "ID" (attributes count from 0)
                        reader.MoveToNextAttribute()
                        ' Show the attribute value
                        If reader.Value <> "" Then
                            ' Row i is the row just added, since the grid was cleared above and
                            ' rows are only appended here. Each line must carry ID first and Text
                            ' second. Elements with an empty ID are skipped.
                            TranslationDataGridView.Rows.Add(reader.Value)
                            reader.MoveToNextAttribute()
                            TranslationDataGridView.Item(1, i).Value = reader.Value
                            i = i + 1
                        End If
                    End If
                End If
            Loop

            reader.Close()

        Catch ex As Exception
            ' A file that fails partway is closed too, so that it stays free.
            If reader IsNot Nothing Then reader.Close()
            MsgBox("Error reading the engish language file" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    '-------------------------------------------
    ' Read the language information in the file
    '-------------------------------------------
    Public Sub ReadLanguageFile(ByVal Whatlanguage As String)
        ' Read the language file English.esl or whatever the available languages
        LanguageComboBox.Text = Whatlanguage
        ' We erase the file and write the code
        EraseLines()

        Dim reader As XmlTextReader = Nothing
        Try 'Try to open not presented XML file
            reader = New XmlTextReader(ES.RealDirectoryPath() & "langs\" & Whatlanguage & ".esl")
            reader.XmlResolver = Nothing

            ' EraseLines has just cleared the creator, so this loop runs. It stops at the first
            ' element that has attributes, which must be the Header with LanguageVersion first and
            ' Creator second.
            Do While CreatorTextBox.Text = "" ' Read until the creator is found
                reader.Read()
                ' Let's get elements:
                If reader.NodeType = XmlNodeType.Element Then
                    ' Let's get attributes:
                    ' If the element contains the attribute then we read it:
                    If reader.AttributeCount > 0 Then
                        ' Get the attribute which is at postion 0 = "LanguageVersion" (attributes count from 0)
                        reader.MoveToNextAttribute()
                        ' Stored versions of "400" and "4.00" both show as "4.00": a version with
                        ' a dot stays as it is, one without gets a dot before its last two
                        ' characters. The save writes this text back unchanged, so the value
                        ' round-trips.
                        VersionTextBox.Text = If(reader.Value.Contains("."), reader.Value, reader.Value.Insert(Math.Max(0, reader.Value.Length - 2), "."))
                        ' Get the attribute which is at postion 1 = "Creator" (attributes count from 0)
                        reader.MoveToNextAttribute()
                        ' Show the attribute value
                        CreatorTextBox.Text = reader.Value
                    End If
                End If
            Loop

            Do While reader.Read
                ' Let's get elements:
                If reader.NodeType = XmlNodeType.Element Then
                    ' Let's get attributes:
                    ' If the element contains the attribute then we read it:
                    If reader.AttributeCount > 0 Then
                        ' Get the attribute which is at postion 0 = "ID" (attributes count from 0)
                        reader.MoveToNextAttribute()
                        ' Translated lines are matched to the English rows by ID, so ReadEnglish
                        ' must run first. IDs missing from the English file are dropped. The
                        ' reader moves to Text only after a match.
                        If reader.Value <> "" Then
                            Dim i As Integer
                            For i = 0 To TranslationDataGridView.RowCount - 1
                                If TranslationDataGridView.Item(0, i).Value = reader.Value Then
                                    reader.MoveToNextAttribute()
                                    TranslationDataGridView.Item(2, i).Value = reader.Value
                                    Exit For
                                End If
                            Next i
                        End If
                    End If
                End If
            Loop

            ' Now we must close the file to free memory and access from other app
            reader.Close()

        Catch ex As Exception
            ' A file that fails partway is closed too, so that it stays free.
            If reader IsNot Nothing Then reader.Close()
            MsgBox(ex.Message)
        End Try
        SumOfLines()
    End Sub

    Private Sub SumOfLines()
        Dim tot As Integer = 0
        ' The empty row for new entries, there only in moderation mode, is not a line.
        TotalToolStripStatusLabel.Text = CStr(TranslationDataGridView.RowCount - If(TranslationDataGridView.AllowUserToAddRows, 1, 0)) & " " & MainWindow.TranslateLine("TextLines")
        Dim i As Integer
        For i = 0 To TranslationDataGridView.RowCount - 1
            ' Unset cells count as untranslated, the same as empty text, because VB compares
            ' Nothing equal to "".
            If TranslationDataGridView.Item(2, i).Value <> "" Then
                tot = tot + 1
            End If
        Next i
        TotalTransToolStripStatusLabel.Text = CStr(tot) & " " & MainWindow.TranslateLine("TextTransLines")
    End Sub

    Private Sub LanguageComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageComboBox.LostFocus
        ' A name typed in that is not in the list is treated as a new language: empty translations
        ' and the default version. Saving then creates a file under that name.
        If LanguageComboBox.SelectedIndex = -1 Then
            EraseLines()
            SumOfLines()
            VersionTextBox.Text = "4.00"
        Else
            ReadLanguageFile(LanguageComboBox.Text)
        End If
    End Sub

    Private Sub TranslationDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TranslationDataGridView.CellEndEdit
        SumOfLines()
    End Sub

    Private Sub CancelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' True lets the user edit the English column, see IDs and add or delete rows. False restores
    ''' plain translating.
    ''' </summary>
    Private Sub ModerationMode(ByVal switch As Boolean)
        TranslationDataGridView.Columns(0).Visible = switch
        TranslationDataGridView.AllowUserToAddRows = switch
        TranslationDataGridView.AllowUserToDeleteRows = switch
        TranslationDataGridView.Columns(1).ReadOnly = Not switch
        DeleteRowToolStripButton.Visible = switch
    End Sub

    Private Sub LanguageComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LanguageComboBox.SelectedIndexChanged
        ' Picking a language replaces all translated text with that file's contents, and unsaved
        ' edits are lost. A cleared choice (index -1, no item) reads nothing.
        If LanguageComboBox.SelectedIndex = -1 Then Exit Sub
        ReadLanguageFile(LanguageComboBox.SelectedItem.ToString)
    End Sub

    Private Sub DeleteRowToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripButton.Click
        ' The empty row for new entries is not a real row and cannot be removed.
        If Not (TranslationDataGridView.CurrentRow.IsNewRow) Then
            TranslationDataGridView.Rows.Remove(TranslationDataGridView.CurrentRow)
        End If
    End Sub

#End Region

    Private Sub DownloadToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripButton.Click
        Try
            Process.Start("http://www.languagepacks.example/Download-Languages.php")
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub
End Class
