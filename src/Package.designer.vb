<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Package
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Package))
        Me.ArtistsListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ProgressListBox = New System.Windows.Forms.ListBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.FilenameLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ArtistsListView
        '
        Me.ArtistsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ArtistsListView.Location = New System.Drawing.Point(333, 12)
        Me.ArtistsListView.Name = "ArtistsListView"
        Me.ArtistsListView.Size = New System.Drawing.Size(146, 148)
        Me.ArtistsListView.TabIndex = 0
        Me.ArtistsListView.UseCompatibleStateImageBehavior = False
        Me.ArtistsListView.View = System.Windows.Forms.View.Details
        Me.ArtistsListView.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "last"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "first"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "idfrom1"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "id"
        '
        'ProgressListBox
        '
        Me.ProgressListBox.FormattingEnabled = True
        Me.ProgressListBox.Location = New System.Drawing.Point(3, 2)
        Me.ProgressListBox.Name = "ProgressListBox"
        Me.ProgressListBox.Size = New System.Drawing.Size(484, 186)
        Me.ProgressListBox.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(159, 194)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 42)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "ok"
        '
        'FilenameLabel
        '
        Me.FilenameLabel.AutoSize = True
        Me.FilenameLabel.Location = New System.Drawing.Point(333, 194)
        Me.FilenameLabel.Name = "FilenameLabel"
        Me.FilenameLabel.Size = New System.Drawing.Size(81, 13)
        Me.FilenameLabel.TabIndex = 7
        Me.FilenameLabel.Text = "hiddenFilename"
        Me.FilenameLabel.Visible = False
        '
        'Package
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 245)
        Me.Controls.Add(Me.FilenameLabel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ArtistsListView)
        Me.Controls.Add(Me.ProgressListBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Package"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Package"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ArtistsListView As System.Windows.Forms.ListView
    Friend WithEvents ProgressListBox As System.Windows.Forms.ListBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FilenameLabel As System.Windows.Forms.Label
End Class
