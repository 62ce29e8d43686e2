<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LyricsDisplay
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LyricsDisplay))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.SlowToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PauseToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PlayToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FastToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ExitToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.LyricsPanel = New System.Windows.Forms.Panel
        Me.LyricsTextBox = New System.Windows.Forms.TextBox
        Me.ScrollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.LyricsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SlowToolStripButton, Me.PauseToolStripButton, Me.PlayToolStripButton, Me.FastToolStripButton, Me.ExitToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(311, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SlowToolStripButton
        '
        Me.SlowToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SlowToolStripButton.Image = CType(resources.GetObject("SlowToolStripButton.Image"), System.Drawing.Image)
        Me.SlowToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SlowToolStripButton.Name = "SlowToolStripButton"
        Me.SlowToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SlowToolStripButton.Text = "ToolStripButton1"
        '
        'PauseToolStripButton
        '
        Me.PauseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PauseToolStripButton.Image = CType(resources.GetObject("PauseToolStripButton.Image"), System.Drawing.Image)
        Me.PauseToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PauseToolStripButton.Name = "PauseToolStripButton"
        Me.PauseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PauseToolStripButton.Text = "ToolStripButton1"
        '
        'PlayToolStripButton
        '
        Me.PlayToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PlayToolStripButton.Image = CType(resources.GetObject("PlayToolStripButton.Image"), System.Drawing.Image)
        Me.PlayToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PlayToolStripButton.Name = "PlayToolStripButton"
        Me.PlayToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PlayToolStripButton.Text = "ToolStripButton1"
        '
        'FastToolStripButton
        '
        Me.FastToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FastToolStripButton.Image = CType(resources.GetObject("FastToolStripButton.Image"), System.Drawing.Image)
        Me.FastToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FastToolStripButton.Name = "FastToolStripButton"
        Me.FastToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FastToolStripButton.Text = "ToolStripButton1"
        '
        'ExitToolStripButton
        '
        Me.ExitToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ExitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitToolStripButton.Image = CType(resources.GetObject("ExitToolStripButton.Image"), System.Drawing.Image)
        Me.ExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolStripButton.Name = "ExitToolStripButton"
        Me.ExitToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitToolStripButton.Text = "ToolStripButton1"
        '
        'LyricsPanel
        '
        Me.LyricsPanel.Controls.Add(Me.LyricsTextBox)
        Me.LyricsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LyricsPanel.Location = New System.Drawing.Point(0, 25)
        Me.LyricsPanel.Name = "LyricsPanel"
        Me.LyricsPanel.Size = New System.Drawing.Size(311, 368)
        Me.LyricsPanel.TabIndex = 1
        '
        'LyricsTextBox
        '
        Me.LyricsTextBox.BackColor = System.Drawing.Color.Black
        Me.LyricsTextBox.ForeColor = System.Drawing.Color.White
        Me.LyricsTextBox.Location = New System.Drawing.Point(50, 63)
        Me.LyricsTextBox.Multiline = True
        Me.LyricsTextBox.Name = "LyricsTextBox"
        Me.LyricsTextBox.ReadOnly = True
        Me.LyricsTextBox.ShortcutsEnabled = False
        Me.LyricsTextBox.Size = New System.Drawing.Size(170, 155)
        Me.LyricsTextBox.TabIndex = 0
        Me.LyricsTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LyricsDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(311, 393)
        Me.Controls.Add(Me.LyricsPanel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LyricsDisplay"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "LyricsDisplay"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.LyricsPanel.ResumeLayout(False)
        Me.LyricsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SlowToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PauseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PlayToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FastToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LyricsPanel As System.Windows.Forms.Panel
    Friend WithEvents ScrollTimer As System.Windows.Forms.Timer
    Friend WithEvents LyricsTextBox As System.Windows.Forms.TextBox
End Class
