<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdatePackagesList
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdatePackagesList))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TotalToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ExistToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NotExistToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.InstructionsToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PackagesListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OnDatabaseImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TotalToolStripStatusLabel, Me.ExistToolStripStatusLabel, Me.NotExistToolStripStatusLabel, Me.InstructionsToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 364)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(613, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TotalToolStripStatusLabel
        '
        Me.TotalToolStripStatusLabel.Name = "TotalToolStripStatusLabel"
        Me.TotalToolStripStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.TotalToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        '
        'ExistToolStripStatusLabel
        '
        Me.ExistToolStripStatusLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExistToolStripStatusLabel.Name = "ExistToolStripStatusLabel"
        Me.ExistToolStripStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.ExistToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        Me.ExistToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NotExistToolStripStatusLabel
        '
        Me.NotExistToolStripStatusLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NotExistToolStripStatusLabel.Name = "NotExistToolStripStatusLabel"
        Me.NotExistToolStripStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.NotExistToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        Me.NotExistToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InstructionsToolStripStatusLabel
        '
        Me.InstructionsToolStripStatusLabel.Name = "InstructionsToolStripStatusLabel"
        Me.InstructionsToolStripStatusLabel.Size = New System.Drawing.Size(235, 17)
        Me.InstructionsToolStripStatusLabel.Spring = True
        Me.InstructionsToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        Me.InstructionsToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PackagesListView
        '
        Me.PackagesListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.PackagesListView.FullRowSelect = True
        Me.PackagesListView.Location = New System.Drawing.Point(12, 28)
        Me.PackagesListView.Name = "PackagesListView"
        Me.PackagesListView.ShowItemToolTips = True
        Me.PackagesListView.Size = New System.Drawing.Size(534, 242)
        Me.PackagesListView.SmallImageList = Me.OnDatabaseImageList
        Me.PackagesListView.TabIndex = 1
        Me.PackagesListView.UseCompatibleStateImageBehavior = False
        Me.PackagesListView.View = System.Windows.Forms.View.Details
        '
        'OnDatabaseImageList
        '
        Me.OnDatabaseImageList.ImageStream = CType(resources.GetObject("OnDatabaseImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.OnDatabaseImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.OnDatabaseImageList.Images.SetKeyName(0, "tick.gif")
        Me.OnDatabaseImageList.Images.SetKeyName(1, "delete_16x16.gif")
        '
        'UpdatePackagesList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 386)
        Me.Controls.Add(Me.PackagesListView)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdatePackagesList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UpdatePackagesList"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PackagesListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TotalToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExistToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NotExistToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OnDatabaseImageList As System.Windows.Forms.ImageList
    Friend WithEvents InstructionsToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
