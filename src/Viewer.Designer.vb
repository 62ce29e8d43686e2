<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Viewer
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.PreviousToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NextToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PicturePanel = New System.Windows.Forms.Panel
        Me.PictureViewer = New System.Windows.Forms.PictureBox
        Me.FilesToOpen = New System.Windows.Forms.ListBox
        Me.ToolStrip1.SuspendLayout()
        Me.PicturePanel.SuspendLayout()
        CType(Me.PictureViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousToolStripButton, Me.NextToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PreviousToolStripButton
        '
        Me.PreviousToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PreviousToolStripButton.Name = "PreviousToolStripButton"
        Me.PreviousToolStripButton.Size = New System.Drawing.Size(56, 22)
        Me.PreviousToolStripButton.Text = "Previous"
        '
        'NextToolStripButton
        '
        Me.NextToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NextToolStripButton.Name = "NextToolStripButton"
        Me.NextToolStripButton.Size = New System.Drawing.Size(35, 22)
        Me.NextToolStripButton.Text = "Next"
        '
        'PicturePanel
        '
        Me.PicturePanel.AutoScroll = True
        Me.PicturePanel.Controls.Add(Me.PictureViewer)
        Me.PicturePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicturePanel.Location = New System.Drawing.Point(0, 25)
        Me.PicturePanel.Name = "PicturePanel"
        Me.PicturePanel.Size = New System.Drawing.Size(784, 537)
        Me.PicturePanel.TabIndex = 1
        '
        'PictureViewer
        '
        Me.PictureViewer.Location = New System.Drawing.Point(0, 0)
        Me.PictureViewer.Name = "PictureViewer"
        Me.PictureViewer.Size = New System.Drawing.Size(100, 50)
        Me.PictureViewer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureViewer.TabIndex = 0
        Me.PictureViewer.TabStop = False
        '
        'FilesToOpen
        '
        Me.FilesToOpen.FormattingEnabled = True
        Me.FilesToOpen.Location = New System.Drawing.Point(0, 0)
        Me.FilesToOpen.Name = "FilesToOpen"
        Me.FilesToOpen.Size = New System.Drawing.Size(120, 95)
        Me.FilesToOpen.TabIndex = 2
        Me.FilesToOpen.Visible = False
        '
        'Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.PicturePanel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.FilesToOpen)
        Me.MinimizeBox = False
        Me.Name = "Viewer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Viewer"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PicturePanel.ResumeLayout(False)
        Me.PicturePanel.PerformLayout()
        CType(Me.PictureViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PreviousToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NextToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PicturePanel As System.Windows.Forms.Panel
    Friend WithEvents PictureViewer As System.Windows.Forms.PictureBox
    Friend WithEvents FilesToOpen As System.Windows.Forms.ListBox
End Class
