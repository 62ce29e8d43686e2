<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Searching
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromYearNumeric = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToYearNumeric = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.CountryComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SongTitleTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PicturesComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.MusicComboBox = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.VideoComboBox = New System.Windows.Forms.ComboBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        CType(Me.FromYearNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToYearNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Year"
        '
        'FromYearNumeric
        '
        Me.FromYearNumeric.Location = New System.Drawing.Point(100, 12)
        Me.FromYearNumeric.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.FromYearNumeric.Minimum = New Decimal(New Integer() {1956, 0, 0, 0})
        Me.FromYearNumeric.Name = "FromYearNumeric"
        Me.FromYearNumeric.Size = New System.Drawing.Size(70, 20)
        Me.FromYearNumeric.TabIndex = 1
        Me.FromYearNumeric.Value = New Decimal(New Integer() {1956, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(176, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "-"
        '
        'ToYearNumeric
        '
        Me.ToYearNumeric.Location = New System.Drawing.Point(190, 12)
        Me.ToYearNumeric.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.ToYearNumeric.Minimum = New Decimal(New Integer() {1956, 0, 0, 0})
        Me.ToYearNumeric.Name = "ToYearNumeric"
        Me.ToYearNumeric.Size = New System.Drawing.Size(70, 20)
        Me.ToYearNumeric.TabIndex = 3
        Me.ToYearNumeric.Value = New Decimal(New Integer() {2100, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Country"
        '
        'CountryComboBox
        '
        Me.CountryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CountryComboBox.FormattingEnabled = True
        Me.CountryComboBox.Location = New System.Drawing.Point(100, 42)
        Me.CountryComboBox.Name = "CountryComboBox"
        Me.CountryComboBox.Size = New System.Drawing.Size(180, 21)
        Me.CountryComboBox.Sorted = True
        Me.CountryComboBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Song title"
        '
        'SongTitleTextBox
        '
        Me.SongTitleTextBox.Location = New System.Drawing.Point(100, 72)
        Me.SongTitleTextBox.Name = "SongTitleTextBox"
        Me.SongTitleTextBox.Size = New System.Drawing.Size(180, 20)
        Me.SongTitleTextBox.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Pictures"
        '
        'PicturesComboBox
        '
        Me.PicturesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PicturesComboBox.FormattingEnabled = True
        Me.PicturesComboBox.Location = New System.Drawing.Point(100, 102)
        Me.PicturesComboBox.Name = "PicturesComboBox"
        Me.PicturesComboBox.Size = New System.Drawing.Size(120, 21)
        Me.PicturesComboBox.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Music"
        '
        'MusicComboBox
        '
        Me.MusicComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MusicComboBox.FormattingEnabled = True
        Me.MusicComboBox.Location = New System.Drawing.Point(100, 132)
        Me.MusicComboBox.Name = "MusicComboBox"
        Me.MusicComboBox.Size = New System.Drawing.Size(120, 21)
        Me.MusicComboBox.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Video"
        '
        'VideoComboBox
        '
        Me.VideoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VideoComboBox.FormattingEnabled = True
        Me.VideoComboBox.Location = New System.Drawing.Point(100, 162)
        Me.VideoComboBox.Name = "VideoComboBox"
        Me.VideoComboBox.Size = New System.Drawing.Size(120, 21)
        Me.VideoComboBox.TabIndex = 13
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(124, 205)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 14
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(205, 205)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 15
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Searching
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(292, 240)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.VideoComboBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.MusicComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PicturesComboBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SongTitleTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CountryComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ToYearNumeric)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FromYearNumeric)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Searching"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search"
        CType(Me.FromYearNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToYearNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromYearNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToYearNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CountryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SongTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicturesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MusicComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VideoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
