<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReport
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorReport))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SendToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CheckToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ExitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.NationalityTextBox = New System.Windows.Forms.TextBox()
        Me.NationalityLabel = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ErrorsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataField = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataWrong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataRight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.ErrorsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToolStripButton, Me.CheckToolStripButton, Me.ExitToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(678, 39)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SendToolStripButton
        '
        Me.SendToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SendToolStripButton.Image = CType(resources.GetObject("SendToolStripButton.Image"), System.Drawing.Image)
        Me.SendToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SendToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SendToolStripButton.Name = "SendToolStripButton"
        Me.SendToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.SendToolStripButton.ToolTipText = "sendmessage"
        '
        'CheckToolStripButton
        '
        Me.CheckToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CheckToolStripButton.Image = CType(resources.GetObject("CheckToolStripButton.Image"), System.Drawing.Image)
        Me.CheckToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CheckToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CheckToolStripButton.Name = "CheckToolStripButton"
        Me.CheckToolStripButton.Size = New System.Drawing.Size(36, 36)
        Me.CheckToolStripButton.Text = "ToolStripButton1"
        '
        'ExitToolStripButton
        '
        Me.ExitToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ExitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitToolStripButton.Image = CType(resources.GetObject("ExitToolStripButton.Image"), System.Drawing.Image)
        Me.ExitToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolStripButton.Name = "ExitToolStripButton"
        Me.ExitToolStripButton.Size = New System.Drawing.Size(29, 36)
        Me.ExitToolStripButton.Text = "ToolStripButton2"
        Me.ExitToolStripButton.ToolTipText = "exit"
        '
        'SplitContainer
        '
        Me.SplitContainer.Location = New System.Drawing.Point(12, 53)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.GroupBox)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.ErrorsDataGridView)
        Me.SplitContainer.Size = New System.Drawing.Size(514, 336)
        Me.SplitContainer.SplitterDistance = 153
        Me.SplitContainer.TabIndex = 1
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.NationalityTextBox)
        Me.GroupBox.Controls.Add(Me.NationalityLabel)
        Me.GroupBox.Controls.Add(Me.EmailTextBox)
        Me.GroupBox.Controls.Add(Me.EmailLabel)
        Me.GroupBox.Controls.Add(Me.NameTextBox)
        Me.GroupBox.Controls.Add(Me.NameLabel)
        Me.GroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(514, 153)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "information"
        '
        'NationalityTextBox
        '
        Me.NationalityTextBox.Location = New System.Drawing.Point(124, 83)
        Me.NationalityTextBox.Name = "NationalityTextBox"
        Me.NationalityTextBox.Size = New System.Drawing.Size(293, 20)
        Me.NationalityTextBox.TabIndex = 5
        '
        'NationalityLabel
        '
        Me.NationalityLabel.Location = New System.Drawing.Point(-3, 85)
        Me.NationalityLabel.Name = "NationalityLabel"
        Me.NationalityLabel.Size = New System.Drawing.Size(121, 14)
        Me.NationalityLabel.TabIndex = 4
        Me.NationalityLabel.Text = "nationality"
        Me.NationalityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(124, 55)
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(293, 20)
        Me.EmailTextBox.TabIndex = 3
        '
        'EmailLabel
        '
        Me.EmailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.EmailLabel.Location = New System.Drawing.Point(-3, 57)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(121, 14)
        Me.EmailLabel.TabIndex = 2
        Me.EmailLabel.Text = "email"
        Me.EmailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(124, 27)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(293, 20)
        Me.NameTextBox.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.Location = New System.Drawing.Point(-3, 29)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(121, 14)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "name"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorsDataGridView
        '
        Me.ErrorsDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ErrorsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ErrorsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataField, Me.DataWrong, Me.DataRight})
        Me.ErrorsDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ErrorsDataGridView.Location = New System.Drawing.Point(0, 0)
        Me.ErrorsDataGridView.Name = "ErrorsDataGridView"
        Me.ErrorsDataGridView.Size = New System.Drawing.Size(514, 179)
        Me.ErrorsDataGridView.TabIndex = 0
        '
        'DataField
        '
        Me.DataField.HeaderText = "field"
        Me.DataField.Name = "DataField"
        '
        'DataWrong
        '
        Me.DataWrong.HeaderText = "old value"
        Me.DataWrong.Name = "DataWrong"
        '
        'DataRight
        '
        Me.DataRight.HeaderText = "new value"
        Me.DataRight.Name = "DataRight"
        '
        'ErrorReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 420)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ErrorReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ErrorReport"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.ErrorsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SendToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ErrorsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents NationalityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NationalityLabel As System.Windows.Forms.Label
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents DataField As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataWrong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataRight As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
