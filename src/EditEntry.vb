' Declares a Windows Forms dialog as a partial class. It holds the form's controls, which include
' buttons, check boxes, list views with their column headers, a list box, a combo box, image lists
' and a context menu. It also keeps a few private fields that track drag-and-drop, plus a public
' array of picture boxes. The constructor runs InitializeComponent to build the form. Dispose
' releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True), and
            ' only when it was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GoesSemiCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GoesFinalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AddVideoText As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddMusicText As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MultimediaToDeleteListbox As System.Windows.Forms.ListBox
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SFNumberComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DownloadInfoButton As System.Windows.Forms.Button
    Friend WithEvents PicturesImages2 As System.Windows.Forms.ImageList
    Friend WithEvents MultimediaOptionsContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabsImageList As System.Windows.Forms.ImageList

    'Drag and drop operation
    Private DropWhat As Byte = 0
    ''' <summary>
    ''' The array stays Nothing until something assigns it, so check it before indexing.
    ''' </summary>
    Private DropFilename() As String

    ''' <summary>
    ''' An upper bound of 4 gives five slots, indices 0 to 4, and each slot is Nothing until a
    ''' PictureBox is stored in it.
    ''' </summary>
    Public StarPics(4) As PictureBox

    Private URLFromDrag As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
