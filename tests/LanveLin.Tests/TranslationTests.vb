Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The translation editor and the lyrics window, driven as the main window opens them.
''' </summary>
Public Class TranslationTests
    Inherits TwoContestsProgram

    ''' <summary>
    ''' Runs the editor from the first Translation menu item, with an extra language file beside
    ''' English, and checks that the editor lists it and shows its text.
    ''' </summary>
    <Fact>
    Public Sub TheEditorListsTheLanguagesAndReadsTheOneChosen()
        Dim Langs As String = LanveLin.ES.RealDirectoryPath() & "langs\"
        ' Test.esl is English.esl with only the TextFile entry's text changed to "Datei", written
        ' as UTF-16, so a read of that entry shows which file was loaded.
        File.WriteAllText(Langs & "Test.esl", File.ReadAllText(Langs & "English.esl").Replace("ID=""TextFile"" Text=""File""", "ID=""TextFile"" Text=""Datei"""), Text.Encoding.Unicode)
        Dim Listed As String() = Nothing
        Dim Read As New List(Of String)
        ' OnForm claims only the Translation window and queues the steps on its message loop;
        ' Driving returns the message box texts, so an empty list means none appeared.
        Dim Shown = TestProgram.Driving(Sub() Main.TranslationToolStripMenuItem.DropDownItems(0).PerformClick(), OnForm:=Function(Window)
                                                                                                                     Dim Editor = TryCast(Window, Translation)
                                                                                                                     If Editor Is Nothing Then Return False
                                                                                                                     TestProgram.Later(Editor, Sub()
                                                                                                                                                ' Gives the third cell of the row whose first cell
                                                                                                                                                ' is the TextFile ID, the text the chosen language
                                                                                                                                                ' gives that entry.
                                                                                                                                                Dim Datei = Function() CStr(Editor.TranslationDataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "TextFile").Cells(2).Value)
                                                                                                                                                Listed = Editor.LanguageComboBox.Items.Cast(Of String).ToArray()
                                                                                                                                                Editor.LanguageComboBox.SelectedItem = "Test"
                                                                                                                                                Read.Add(Datei())
                                                                                                                                                ' A cleared choice leaves the language read.
                                                                                                                                                Editor.LanguageComboBox.SelectedIndex = -1
                                                                                                                                                Read.Add(Datei())
                                                                                                                                                ' Closing the modal editor lets the menu click, and
                                                                                                                                                ' with it Driving, return.
                                                                                                                                                Editor.Close()
                                                                                                                                            End Sub)
                                                                                                                     Return True
                                                                                                                 End Function)
        ' The extra language is deleted before the assertions, so a failing assertion does not
        ' leave it behind for later tests.
        File.Delete(Langs & "Test.esl")
        Assert.Empty(Shown)
        ' Sorting makes the check independent of the order the box lists them in, while still
        ' requiring exactly these two languages.
        Assert.Equal({"English", "Test"}, Listed.OrderBy(Function(l) l).ToArray())
        Assert.Equal({"Datei", "Datei"}, Read)
    End Sub

    <Fact>
    Public Sub TheLyricsWindowHoldsEveryLineItScrolls()
        Dim Lyrics As String = LanveLin.ES.RealDirectoryPath() & "Countries\Norway\2001.txt"
        Directory.CreateDirectory(Path.GetDirectoryName(Lyrics))
        ' Ten identical lines joined by CRLF, so the text is ten lines long.
        File.WriteAllText(Lyrics, String.Join(vbCrLf, Enumerable.Repeat("La la la, we sing the song", 10)))
        Main.DisplayScrolledLyrics("2001", "Norway")
        ' The file is deleted once the call returns, so the window must already hold its text.
        File.Delete(Lyrics)
        Dim Window = TestProgram.Forms.LyricsDisplay
        Assert.True(Window.Visible)
        ' The box must be at least ten font heights tall, one for each line; the message gives the
        ' actual height.
        Assert.True(Window.LyricsTextBox.Height >= 10 * Window.LyricsTextBox.Font.Height, "Box of " & Window.LyricsTextBox.Height & " px")
    End Sub
End Class
