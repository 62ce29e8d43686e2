' Part of the main form that puts sort arrows or images into native list-view column headers
' through Win32 messages, and handles the contest list's context menu for pictures, music and
' videos. SetColumnHeaderImage reads a header's format, clears its arrow, image and alignment
' bits, sets new ones and writes the format back; EraseSortArrows runs it on every column with
' nothing to show. Each menu handler reads the contest year from the first selected item of
' ContestsListView. The two comparers at the end order list items by one subitem's text, ascending
' or descending.
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "System calls"
#Region "Header for listview column header"
    'http://www.vbforums.com/showthread.php?301345-Ascending-Descending-sorting-for-multi-columned-ListView
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Auto)> _
        Public Structure LVCOLUMN
        ''' <summary>
        ''' The fields keep this order and these types because the structure is marshalled
        ''' sequentially into the native column record that SendMessage fills and reads.
        ''' </summary>
        Public mask As Integer
        Public fmt As Integer
        Public cx As Integer
        Public pszText As IntPtr
        Public cchTextMax As Integer
        Public iSubItem As Integer
        Public iImage As Integer
        Public iOrder As Integer
    End Structure 'LVCOLUMN
    ''' <summary>
    ''' Values are native column format bits; Right places the header image to the right of the
    ''' text.
    ''' </summary>
    Public Enum HorizontalImageAlignment As Integer
        Left = &H0
        Right = &H1000
    End Enum
    ''' <summary>
    ''' Bits OR-ed into the column format to draw a sort arrow in the header.
    ''' </summary>
    Public Enum WindowsArrow As Integer
        WIN_ARROW_DOWN = &H200
        WIN_ARROW_UP = &H400
    End Enum
    ''' <summary>
    ''' lParam is ByRef so the native side gets the structure's address and LVM_GETCOLUMN can fill
    ''' it in.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByRef lParam As LVCOLUMN) As IntPtr
    ''' <summary>
    ''' Offsets 95 and 96 from the list-view message base are the Unicode forms, which match the
    ''' Auto character set of the declaration.
    ''' </summary>
    Private Const LVM_GETCOLUMN As Integer = &H1000 + 95
    Private Const LVM_SETCOLUMN As Integer = &H1000 + 96
    Private Const LVCF_FMT As Integer = &H1
    Private Const LVCF_IMAGE As Integer = &H10
    Private Const LVCFMT_IMAGE As Integer = &H800

    ''' <summary>
    ''' Shows a sort arrow, or the image ImageIndex of the list's own small image list, in a column
    ''' header, clearing what the header showed before. The arrow is a flag of the native Windows
    ''' column header, so elsewhere the headers stay plain.
    ''' </summary>
    Public Sub SetColumnHeaderImage(ByVal ListView As ListView, ByVal ColumnIndex As Integer, ByVal Align As HorizontalImageAlignment, ByVal ImageIndex As Integer, ByVal ShowImage As Boolean, ByVal ImgList As ImageList, ByVal Arrow As WindowsArrow)
        ' On platforms other than Win32NT the call does nothing.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        ' When ImgList is Nothing the list keeps its current small image list.
        If ImgList IsNot Nothing Then ListView.SmallImageList = ImgList
        Dim Column As New LVCOLUMN
        ' The mask limits both messages to the fmt and iImage fields.
        Column.mask = LVCF_FMT Or LVCF_IMAGE
        ' The current format is read first so bits not touched below, such as text alignment,
        ' survive the rewrite.
        SendMessage(ListView.Handle, LVM_GETCOLUMN, New IntPtr(ColumnIndex), Column)
        ' Both arrows, the image flag and right alignment are cleared, so the header starts plain
        ' before the new state is applied.
        Column.fmt = Column.fmt And Not (WindowsArrow.WIN_ARROW_UP Or WindowsArrow.WIN_ARROW_DOWN Or LVCFMT_IMAGE Or HorizontalImageAlignment.Right)
        ' Example: ShowImage True with ImageIndex 2 shows image 2 at Align; ShowImage True with
        ' ImageIndex -1 shows Arrow; ShowImage False leaves the header cleared.
        If ShowImage And ImageIndex >= 0 Then
            Column.fmt = Column.fmt Or LVCFMT_IMAGE Or Align
            Column.iImage = ImageIndex
        ElseIf ShowImage Then
            Column.fmt = Column.fmt Or Arrow
        End If
        SendMessage(ListView.Handle, LVM_SETCOLUMN, New IntPtr(ColumnIndex), Column)
    End Sub

    ''' <summary>
    ''' Clears the sort arrows of every column header before a new one is shown.
    ''' </summary>
    Public Sub EraseSortArrows(ByVal ListView As ListView)
        For ColumnIndex As Integer = 0 To ListView.Columns.Count - 1
            ' ImageIndex -1 and ShowImage False mean the Arrow argument is ignored and only the
            ' clearing step runs.
            SetColumnHeaderImage(ListView, ColumnIndex, HorizontalImageAlignment.Left, -1, False, Nothing, WindowsArrow.WIN_ARROW_UP)
        Next
    End Sub
#End Region
#End Region
#Region "Context Menus"
#Region "ContestListViewMenu"
    Private Sub ContestPicsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContestPicsToolStripMenuItem.Click
        Dim MyView As New DataView(ContestsDataSet.Multimedia)
        Dim imageEx As System.IO.FileStream
        Dim imageItem As Image

        ' Val turns the selected item's text into the year; SelectedItems(0) needs at least one
        ' selected item or it throws.
        MyView.RowFilter = "Country = 'Contest' and ContestYear = '" & Val(ContestsListView.SelectedItems(0).Text) & "' and Type = 'Picture'"
        If MyView.Count > 0 Then
            ' ShowViewer chooses between the form's own viewer and the program Windows associates
            ' with the file.
            If ShowViewer = True Then
                Viewer.Activate()
                Viewer.Height = Screen.PrimaryScreen.WorkingArea.Height
                Viewer.Width = Screen.PrimaryScreen.WorkingArea.Width
                Viewer.WindowState = FormWindowState.Maximized
                Viewer.Refresh()
                Viewer.FilesToOpen.Items.Clear()
                ' Each matching row's fourth column is passed through FilenameUnited to build the
                ' entry for the viewer's file list.
                For i = 0 To MyView.Count - 1
                    Viewer.FilesToOpen.Items.Add(FilenameUnited(MyView(i)(3), "Picture"))
                Next
                ' The first two toolbar items are enabled only when there is more than one
                ' picture.
                If Viewer.FilesToOpen.Items.Count > 1 Then
                    Viewer.ToolStrip1.Items(0).Enabled = True
                    Viewer.ToolStrip1.Items(1).Enabled = True
                Else
                    Viewer.ToolStrip1.Items(0).Enabled = False
                    Viewer.ToolStrip1.Items(1).Enabled = False
                End If
                Viewer.FilesToOpen.SelectedIndex = 0
                If IsURL(Viewer.FilesToOpen.Items(0).ToString) Then
                    Viewer.PictureViewer.Image = RemoteImageToPicture(Viewer.FilesToOpen.Items(0).ToString, False)
                Else
                    If My.Computer.FileSystem.FileExists(Viewer.FilesToOpen.Items(0).ToString) Then
                        ' The stream is read into a new Bitmap and then disposed, so the file is
                        ' not held open and the image stays valid after the stream closes.
                        imageEx = New System.IO.FileStream(Viewer.FilesToOpen.Items(0).ToString, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        imageItem = New Bitmap(Image.FromStream(imageEx))
                        imageEx.Dispose()
                        Viewer.PictureViewer.Image = imageItem
                    Else
                        ' A missing local file shows the built-in placeholder picture.
                        Viewer.PictureViewer.Image = My.Resources.nopicfound
                    End If
                End If
                ' With AutoSize the picture takes its natural size, and the steps below centre it
                ' in the panel; e.g. panel width 1000 and picture width 600 give Left 200, while a
                ' wider picture starts at 0.
                Viewer.PictureViewer.Dock = DockStyle.None
                Viewer.PictureViewer.SizeMode = PictureBoxSizeMode.AutoSize
                If Viewer.PicturePanel.Width > Viewer.PictureViewer.Width Then
                    Viewer.PictureViewer.Left = (Viewer.PicturePanel.Width - Viewer.PictureViewer.Width) / 2
                Else
                    Viewer.PictureViewer.Left = 0
                End If
                If Viewer.PicturePanel.Height > Viewer.PictureViewer.Height Then
                    Viewer.PictureViewer.Top = (Viewer.PicturePanel.Height - Viewer.PictureViewer.Height) / 2
                Else
                    Viewer.PictureViewer.Top = 0
                End If
                Viewer.Text = "LanveLin Photo Viewer: " & TranslateLine("TextPicturesOf") & " ESC " & Val(ContestsListView.SelectedItems(0).Text)
                ' ShowDialog blocks until the viewer closes.
                Viewer.ShowDialog()
            Else
                Cursor = Cursors.WaitCursor
                ' Without the viewer only the first matching picture is opened.
                Process.Start(FilenameUnited(MyView(0)(3), "Picture"))
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub ContestMusicToolStripMenuItem_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContestMusicToolStripMenuItem.DropDownItemClicked
        ' Tag holds either a URL or a local path; a URL opens at once, while a path is first
        ' checked for existence and a missing file is reported with its path.
        If IsURL(e.ClickedItem.Tag) Then
            Cursor = Cursors.WaitCursor
            Process.Start(e.ClickedItem.Tag)
            Cursor = Cursors.Default
        Else
            If My.Computer.FileSystem.FileExists(e.ClickedItem.Tag) Then
                Cursor = Cursors.WaitCursor
                Process.Start(e.ClickedItem.Tag)
                Cursor = Cursors.Default
            Else
                MsgBox(TranslateLine("TextFileNotFound") & vbCrLf & e.ClickedItem.Tag, vbCritical, "File not found")
            End If
        End If
    End Sub
    Private Sub ContestVideosToolStripMenuItem_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContestVideosToolStripMenuItem.DropDownItemClicked
        Dim Res() As String
        ' A URL tag is loaded into the player's Flash control; any other tag is split at "@", only
        ' the part before the first "@" is checked as a file, and the whole tag goes to RunAVideo.
        If IsURL(e.ClickedItem.Tag.ToString) Then
            YoutubePlayer.Text = TranslateLine("TextShowingYTVideo") & " ESC (" & Val(ContestsListView.SelectedItems(0).Text) & ")"
            YoutubePlayer.YoutubeShockwaveFlash.Movie = e.ClickedItem.Tag
            YoutubePlayer.Show()
        Else
            Res = Split(e.ClickedItem.Tag, "@")
            If My.Computer.FileSystem.FileExists(Res(0)) Then
                Cursor = Cursors.WaitCursor
                RunAVideo(e.ClickedItem.Tag)
                Cursor = Cursors.Default
            Else
                MsgBox(TranslateLine("TextFileNotFound") & vbCrLf & Res(0), vbCritical, "File not found")
            End If
        End If
    End Sub
#End Region
#End Region
End Class
#Region "SubClasses Comparer"
    ''' <summary>
    ''' Compares the text of subitem col with String.Compare, so order is alphabetical and
    ''' culture-aware rather than numeric; col defaults to 0 and must exist on every item.
    ''' </summary>
    Friend Class ListViewItemComparerAsc
        Implements IComparer
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class
    ' Implements the manual sorting of items by columns.
    Friend Class ListViewItemComparerDesc
        Implements IComparer
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' x and y are swapped compared with ListViewItemComparerAsc, which reverses the order.
            Return [String].Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
        End Function
    End Class
#End Region
