<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Translation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Translation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.VersionTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CreatorTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TranslationDataGridView = New System.Windows.Forms.DataGridView()
        Me.ActionsToolStrip = New System.Windows.Forms.ToolStrip()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DownloadToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CancelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteRowToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TotalToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalTransToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EnglishCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnglishText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TranslatedText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TranslationDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActionsToolStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Location = New System.Drawing.Point(12, 36)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.TranslationDataGridView)
        Me.SplitContainer.Size = New System.Drawing.Size(621, 339)
        Me.SplitContainer.SplitterDistance = 57
        Me.SplitContainer.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.VersionTextBox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CreatorTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LanguageComboBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 57)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Translation Information"
        '
        'VersionTextBox
        '
        Me.VersionTextBox.Enabled = False
        Me.VersionTextBox.Location = New System.Drawing.Point(9, 30)
        Me.VersionTextBox.Name = "VersionTextBox"
        Me.VersionTextBox.Size = New System.Drawing.Size(50, 20)
        Me.VersionTextBox.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "version"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CreatorTextBox
        '
        Me.CreatorTextBox.Location = New System.Drawing.Point(315, 30)
        Me.CreatorTextBox.Name = "CreatorTextBox"
        Me.CreatorTextBox.Size = New System.Drawing.Size(156, 20)
        Me.CreatorTextBox.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(312, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "creator"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.FormattingEnabled = True
        Me.LanguageComboBox.Location = New System.Drawing.Point(91, 30)
        Me.LanguageComboBox.Name = "LanguageComboBox"
        Me.LanguageComboBox.Size = New System.Drawing.Size(184, 21)
        Me.LanguageComboBox.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(88, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "language"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TranslationDataGridView
        '
        Me.TranslationDataGridView.AllowDrop = True
        Me.TranslationDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.TranslationDataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.TranslationDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TranslationDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EnglishCode, Me.EnglishText, Me.TranslatedText})
        Me.TranslationDataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.TranslationDataGridView.Location = New System.Drawing.Point(9, 15)
        Me.TranslationDataGridView.Name = "TranslationDataGridView"
        Me.TranslationDataGridView.Size = New System.Drawing.Size(443, 200)
        Me.TranslationDataGridView.TabIndex = 0
        '
        'ActionsToolStrip
        '
        Me.ActionsToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ActionsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.DownloadToolStripButton, Me.CancelToolStripButton, Me.DeleteRowToolStripButton, Me.ToolStripLabel1})
        Me.ActionsToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ActionsToolStrip.Name = "ActionsToolStrip"
        Me.ActionsToolStrip.Size = New System.Drawing.Size(773, 39)
        Me.ActionsToolStrip.TabIndex = 1
        Me.ActionsToolStrip.Text = "ToolStrip1"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.SaveToolStripButton.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'DownloadToolStripButton
        '
        Me.DownloadToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DownloadToolStripButton.Image = CType(resources.GetObject("DownloadToolStripButton.Image"), System.Drawing.Image)
        Me.DownloadToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DownloadToolStripButton.Name = "DownloadToolStripButton"
        Me.DownloadToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.DownloadToolStripButton.Text = "ToolStripButton1"
        '
        'CancelToolStripButton
        '
        Me.CancelToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CancelToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CancelToolStripButton.Image = CType(resources.GetObject("CancelToolStripButton.Image"), System.Drawing.Image)
        Me.CancelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelToolStripButton.Name = "CancelToolStripButton"
        Me.CancelToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.CancelToolStripButton.Text = "ToolStripButton1"
        '
        'DeleteRowToolStripButton
        '
        Me.DeleteRowToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteRowToolStripButton.Image = CType(resources.GetObject("DeleteRowToolStripButton.Image"), System.Drawing.Image)
        Me.DeleteRowToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteRowToolStripButton.Name = "DeleteRowToolStripButton"
        Me.DeleteRowToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.DeleteRowToolStripButton.Text = "ToolStripButton1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(535, 36)
        Me.ToolStripLabel1.Text = "Note: Don't forget to add the special characters ''%%'' to your translation, just " & _
            "like in the original text"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TotalToolStripStatusLabel, Me.TotalTransToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 461)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(773, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TotalToolStripStatusLabel
        '
        Me.TotalToolStripStatusLabel.Name = "TotalToolStripStatusLabel"
        Me.TotalToolStripStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.TotalToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        '
        'TotalTransToolStripStatusLabel
        '
        Me.TotalTransToolStripStatusLabel.Name = "TotalTransToolStripStatusLabel"
        Me.TotalTransToolStripStatusLabel.Size = New System.Drawing.Size(637, 17)
        Me.TotalTransToolStripStatusLabel.Spring = True
        Me.TotalTransToolStripStatusLabel.Text = "ToolStripStatusLabel1"
        Me.TotalTransToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EnglishCode
        '
        Me.EnglishCode.HeaderText = "EnCode"
        Me.EnglishCode.Name = "EnglishCode"
        '
        'EnglishText
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EnglishText.DefaultCellStyle = DataGridViewCellStyle1
        Me.EnglishText.HeaderText = "Original Text"
        Me.EnglishText.Name = "EnglishText"
        '
        'TranslatedText
        '
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TranslatedText.DefaultCellStyle = DataGridViewCellStyle2
        Me.TranslatedText.HeaderText = "Translated Text"
        Me.TranslatedText.Name = "TranslatedText"
        '
        'Translation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 483)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.ActionsToolStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Translation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Translation"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TranslationDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActionsToolStrip.ResumeLayout(False)
        Me.ActionsToolStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CreatorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LanguageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ActionsToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TranslationDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TotalToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalTransToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents VersionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DeleteRowToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents EnglishCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnglishText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TranslatedText As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
