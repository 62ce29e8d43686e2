<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditOnlyNames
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditOnlyNames))
        Me.OnlyNamesPanel = New System.Windows.Forms.Panel
        Me.IDText = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.FirstNameText = New System.Windows.Forms.TextBox
        Me.LastNameText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ContestPanel = New System.Windows.Forms.Panel
        Me.MultimediaMaterialButton = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.FinalDatePicker = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.SemiFinalDatePicker = New System.Windows.Forms.DateTimePicker
        Me.FinalActText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PresentersText = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CityText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.VenueText = New System.Windows.Forms.TextBox
        Me.YearText = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.AddNewButton = New System.Windows.Forms.Button
        Me.Previous_Button = New System.Windows.Forms.Button
        Me.Next_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.OnlyNamesPanel.SuspendLayout()
        Me.ContestPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'OnlyNamesPanel
        '
        Me.OnlyNamesPanel.Controls.Add(Me.IDText)
        Me.OnlyNamesPanel.Controls.Add(Me.Label10)
        Me.OnlyNamesPanel.Controls.Add(Me.FirstNameText)
        Me.OnlyNamesPanel.Controls.Add(Me.LastNameText)
        Me.OnlyNamesPanel.Controls.Add(Me.Label2)
        Me.OnlyNamesPanel.Controls.Add(Me.Label1)
        Me.OnlyNamesPanel.Location = New System.Drawing.Point(12, 6)
        Me.OnlyNamesPanel.Name = "OnlyNamesPanel"
        Me.OnlyNamesPanel.Size = New System.Drawing.Size(308, 131)
        Me.OnlyNamesPanel.TabIndex = 1
        '
        'IDText
        '
        Me.IDText.Location = New System.Drawing.Point(27, 99)
        Me.IDText.Name = "IDText"
        Me.IDText.ReadOnly = True
        Me.IDText.Size = New System.Drawing.Size(117, 20)
        Me.IDText.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "ID"
        '
        'FirstNameText
        '
        Me.FirstNameText.Location = New System.Drawing.Point(3, 72)
        Me.FirstNameText.Name = "FirstNameText"
        Me.FirstNameText.Size = New System.Drawing.Size(302, 20)
        Me.FirstNameText.TabIndex = 1
        '
        'LastNameText
        '
        Me.LastNameText.Location = New System.Drawing.Point(3, 22)
        Me.LastNameText.Name = "LastNameText"
        Me.LastNameText.Size = New System.Drawing.Size(302, 20)
        Me.LastNameText.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "First Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Last Name"
        '
        'ContestPanel
        '
        Me.ContestPanel.Controls.Add(Me.MultimediaMaterialButton)
        Me.ContestPanel.Controls.Add(Me.Label9)
        Me.ContestPanel.Controls.Add(Me.FinalDatePicker)
        Me.ContestPanel.Controls.Add(Me.Label8)
        Me.ContestPanel.Controls.Add(Me.SemiFinalDatePicker)
        Me.ContestPanel.Controls.Add(Me.FinalActText)
        Me.ContestPanel.Controls.Add(Me.Label7)
        Me.ContestPanel.Controls.Add(Me.PresentersText)
        Me.ContestPanel.Controls.Add(Me.Label6)
        Me.ContestPanel.Controls.Add(Me.CityText)
        Me.ContestPanel.Controls.Add(Me.Label5)
        Me.ContestPanel.Controls.Add(Me.VenueText)
        Me.ContestPanel.Controls.Add(Me.YearText)
        Me.ContestPanel.Controls.Add(Me.Label3)
        Me.ContestPanel.Controls.Add(Me.Label4)
        Me.ContestPanel.Location = New System.Drawing.Point(12, 143)
        Me.ContestPanel.Name = "ContestPanel"
        Me.ContestPanel.Size = New System.Drawing.Size(308, 234)
        Me.ContestPanel.TabIndex = 2
        '
        'MultimediaMaterialButton
        '
        Me.MultimediaMaterialButton.Image = CType(resources.GetObject("MultimediaMaterialButton.Image"), System.Drawing.Image)
        Me.MultimediaMaterialButton.Location = New System.Drawing.Point(218, 55)
        Me.MultimediaMaterialButton.Name = "MultimediaMaterialButton"
        Me.MultimediaMaterialButton.Size = New System.Drawing.Size(84, 45)
        Me.MultimediaMaterialButton.TabIndex = 14
        Me.MultimediaMaterialButton.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Final Date"
        '
        'FinalDatePicker
        '
        Me.FinalDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FinalDatePicker.Location = New System.Drawing.Point(3, 65)
        Me.FinalDatePicker.MinDate = New Date(1956, 1, 1, 0, 0, 0, 0)
        Me.FinalDatePicker.Name = "FinalDatePicker"
        Me.FinalDatePicker.Size = New System.Drawing.Size(84, 20)
        Me.FinalDatePicker.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(218, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Semifinal Date"
        '
        'SemiFinalDatePicker
        '
        Me.SemiFinalDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SemiFinalDatePicker.Location = New System.Drawing.Point(218, 22)
        Me.SemiFinalDatePicker.MinDate = New Date(1956, 1, 1, 0, 0, 0, 0)
        Me.SemiFinalDatePicker.Name = "SemiFinalDatePicker"
        Me.SemiFinalDatePicker.Size = New System.Drawing.Size(84, 20)
        Me.SemiFinalDatePicker.TabIndex = 3
        '
        'FinalActText
        '
        Me.FinalActText.Location = New System.Drawing.Point(3, 201)
        Me.FinalActText.Name = "FinalActText"
        Me.FinalActText.Size = New System.Drawing.Size(299, 20)
        Me.FinalActText.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Final Act"
        '
        'PresentersText
        '
        Me.PresentersText.Location = New System.Drawing.Point(3, 154)
        Me.PresentersText.Name = "PresentersText"
        Me.PresentersText.Size = New System.Drawing.Size(299, 20)
        Me.PresentersText.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Presenters"
        '
        'CityText
        '
        Me.CityText.Location = New System.Drawing.Point(58, 22)
        Me.CityText.Name = "CityText"
        Me.CityText.Size = New System.Drawing.Size(145, 20)
        Me.CityText.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "City"
        '
        'VenueText
        '
        Me.VenueText.Location = New System.Drawing.Point(3, 110)
        Me.VenueText.Name = "VenueText"
        Me.VenueText.Size = New System.Drawing.Size(299, 20)
        Me.VenueText.TabIndex = 4
        '
        'YearText
        '
        Me.YearText.Enabled = False
        Me.YearText.Location = New System.Drawing.Point(3, 22)
        Me.YearText.Name = "YearText"
        Me.YearText.Size = New System.Drawing.Size(31, 20)
        Me.YearText.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Venue"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Year"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Image = CType(resources.GetObject("Cancel_Button.Image"), System.Drawing.Image)
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(340, 48)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 35)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'AddNewButton
        '
        Me.AddNewButton.Image = CType(resources.GetObject("AddNewButton.Image"), System.Drawing.Image)
        Me.AddNewButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddNewButton.Location = New System.Drawing.Point(340, 173)
        Me.AddNewButton.Name = "AddNewButton"
        Me.AddNewButton.Size = New System.Drawing.Size(112, 36)
        Me.AddNewButton.TabIndex = 4
        Me.AddNewButton.Text = "Add New"
        Me.AddNewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Previous_Button
        '
        Me.Previous_Button.Image = CType(resources.GetObject("Previous_Button.Image"), System.Drawing.Image)
        Me.Previous_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Previous_Button.Location = New System.Drawing.Point(340, 89)
        Me.Previous_Button.Name = "Previous_Button"
        Me.Previous_Button.Size = New System.Drawing.Size(112, 36)
        Me.Previous_Button.TabIndex = 2
        Me.Previous_Button.Text = "Previous"
        Me.Previous_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Next_Button
        '
        Me.Next_Button.Image = CType(resources.GetObject("Next_Button.Image"), System.Drawing.Image)
        Me.Next_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Next_Button.Location = New System.Drawing.Point(338, 131)
        Me.Next_Button.Name = "Next_Button"
        Me.Next_Button.Size = New System.Drawing.Size(112, 36)
        Me.Next_Button.TabIndex = 3
        Me.Next_Button.Text = "Next"
        Me.Next_Button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OK_Button
        '
        Me.OK_Button.Image = CType(resources.GetObject("OK_Button.Image"), System.Drawing.Image)
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(338, 6)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(112, 36)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'EditOnlyNames
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(464, 429)
        Me.Controls.Add(Me.AddNewButton)
        Me.Controls.Add(Me.Previous_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Next_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ContestPanel)
        Me.Controls.Add(Me.OnlyNamesPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditOnlyNames"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditOnlyNames"
        Me.OnlyNamesPanel.ResumeLayout(False)
        Me.OnlyNamesPanel.PerformLayout()
        Me.ContestPanel.ResumeLayout(False)
        Me.ContestPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OnlyNamesPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FirstNameText As System.Windows.Forms.TextBox
    Friend WithEvents LastNameText As System.Windows.Forms.TextBox
    Friend WithEvents IDNumber As System.Windows.Forms.Label
    Friend WithEvents ContestPanel As System.Windows.Forms.Panel
    Friend WithEvents PresentersText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CityText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VenueText As System.Windows.Forms.TextBox
    Friend WithEvents YearText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FinalActText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SemiFinalDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FinalDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents IDText As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Previous_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Next_Button As System.Windows.Forms.Button
    Friend WithEvents AddNewButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MultimediaMaterialButton As System.Windows.Forms.Button
End Class
