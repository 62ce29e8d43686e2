Partial Class EditEntry
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditEntry))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.EntryDetailsPage = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PointsNumeric2 = New System.Windows.Forms.NumericUpDown()
        Me.PositionNumeric2 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SFNumberComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PointsNumeric = New System.Windows.Forms.NumericUpDown()
        Me.PositionNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CountriesComboBox = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.YearText = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Add = New System.Windows.Forms.Button()
        Me.PlaceAppearFinalNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PlaceAppearSemiNumeric = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LyricistText = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ComposerText = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ArtistText = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IDText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SongTitleText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LyricsPage = New System.Windows.Forms.TabPage()
        Me.LyricsText = New System.Windows.Forms.TextBox()
        Me.MultimediaPage = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.AddVideoText = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MultimediaOptionsContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AddMusicText = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PicturesThumbnails = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NotesPage = New System.Windows.Forms.TabPage()
        Me.NotesText = New System.Windows.Forms.TextBox()
        Me.TabsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ArtistTextHidden = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DroppedOperation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAndLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonX = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GoesSemiCheckBox = New System.Windows.Forms.CheckBox()
        Me.GoesFinalCheckBox = New System.Windows.Forms.CheckBox()
        Me.MultimediaToDeleteListbox = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StarPicture = New System.Windows.Forms.PictureBox()
        Me.DownloadInfoButton = New System.Windows.Forms.Button()
        Me.PicturesImages2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.EntryDetailsPage.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PointsNumeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PositionNumeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PointsNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PositionNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PlaceAppearFinalNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlaceAppearSemiNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LyricsPage.SuspendLayout()
        Me.MultimediaPage.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.MultimediaOptionsContextMenuStrip.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.NotesPage.SuspendLayout()
        Me.DroppedOperation.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StarPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(334, 440)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(143, 91)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Image = CType(resources.GetObject("Cancel_Button.Image"), System.Drawing.Image)
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 48)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(137, 40)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OK_Button
        '
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Image = CType(resources.GetObject("OK_Button.Image"), System.Drawing.Image)
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(137, 39)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.EntryDetailsPage)
        Me.TabControl1.Controls.Add(Me.LyricsPage)
        Me.TabControl1.Controls.Add(Me.MultimediaPage)
        Me.TabControl1.Controls.Add(Me.NotesPage)
        Me.TabControl1.ImageList = Me.TabsImageList
        Me.TabControl1.Location = New System.Drawing.Point(4, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(320, 523)
        Me.TabControl1.TabIndex = 0
        '
        'EntryDetailsPage
        '
        Me.EntryDetailsPage.BackColor = System.Drawing.SystemColors.MenuBar
        Me.EntryDetailsPage.Controls.Add(Me.CheckBox1)
        Me.EntryDetailsPage.Controls.Add(Me.TrackBar1)
        Me.EntryDetailsPage.Controls.Add(Me.GroupBox6)
        Me.EntryDetailsPage.Controls.Add(Me.GroupBox2)
        Me.EntryDetailsPage.Controls.Add(Me.GroupBox1)
        Me.EntryDetailsPage.ImageIndex = 0
        Me.EntryDetailsPage.Location = New System.Drawing.Point(4, 23)
        Me.EntryDetailsPage.Name = "EntryDetailsPage"
        Me.EntryDetailsPage.Padding = New System.Windows.Forms.Padding(3)
        Me.EntryDetailsPage.Size = New System.Drawing.Size(312, 496)
        Me.EntryDetailsPage.TabIndex = 1
        Me.EntryDetailsPage.Text = "Entry Details"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(153, 447)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(12, 422)
        Me.TrackBar1.Maximum = 5
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(141, 45)
        Me.TrackBar1.TabIndex = 7
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar1.Value = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PointsNumeric2)
        Me.GroupBox6.Controls.Add(Me.PositionNumeric2)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Location = New System.Drawing.Point(162, 322)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(147, 71)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Position / Points"
        '
        'PointsNumeric2
        '
        Me.PointsNumeric2.Location = New System.Drawing.Point(77, 39)
        Me.PointsNumeric2.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.PointsNumeric2.Name = "PointsNumeric2"
        Me.PointsNumeric2.Size = New System.Drawing.Size(39, 20)
        Me.PointsNumeric2.TabIndex = 1
        Me.PointsNumeric2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PositionNumeric2
        '
        Me.PositionNumeric2.Location = New System.Drawing.Point(9, 39)
        Me.PositionNumeric2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PositionNumeric2.Name = "PositionNumeric2"
        Me.PositionNumeric2.Size = New System.Drawing.Size(39, 20)
        Me.PositionNumeric2.TabIndex = 0
        Me.PositionNumeric2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(74, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Points"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Position"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SFNumberComboBox)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.PointsNumeric)
        Me.GroupBox2.Controls.Add(Me.PositionNumeric)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 322)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(147, 71)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Position / Points"
        '
        'SFNumberComboBox
        '
        Me.SFNumberComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SFNumberComboBox.FormattingEnabled = True
        Me.SFNumberComboBox.Items.AddRange(New Object() {"1", "2"})
        Me.SFNumberComboBox.Location = New System.Drawing.Point(4, 38)
        Me.SFNumberComboBox.Name = "SFNumberComboBox"
        Me.SFNumberComboBox.Size = New System.Drawing.Size(37, 21)
        Me.SFNumberComboBox.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "semifinal"
        '
        'PointsNumeric
        '
        Me.PointsNumeric.Location = New System.Drawing.Point(105, 39)
        Me.PointsNumeric.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.PointsNumeric.Name = "PointsNumeric"
        Me.PointsNumeric.Size = New System.Drawing.Size(39, 20)
        Me.PointsNumeric.TabIndex = 1
        Me.PointsNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PositionNumeric
        '
        Me.PositionNumeric.Location = New System.Drawing.Point(55, 39)
        Me.PositionNumeric.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PositionNumeric.Name = "PositionNumeric"
        Me.PositionNumeric.Size = New System.Drawing.Size(39, 20)
        Me.PositionNumeric.TabIndex = 0
        Me.PositionNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(102, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Points"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(52, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Position"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.CountriesComboBox)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.YearText)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Add)
        Me.GroupBox1.Controls.Add(Me.PlaceAppearFinalNumeric)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.PlaceAppearSemiNumeric)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.LyricistText)
        Me.GroupBox1.Controls.Add(Me.ComposerText)
        Me.GroupBox1.Controls.Add(Me.ArtistText)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.IDText)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.SongTitleText)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 307)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information"
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(239, 227)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 19)
        Me.Button5.TabIndex = 38
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(105, 227)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 19)
        Me.Button4.TabIndex = 37
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(127, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "country"
        '
        'CountriesComboBox
        '
        Me.CountriesComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.CountriesComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CountriesComboBox.FormattingEnabled = True
        Me.CountriesComboBox.Location = New System.Drawing.Point(130, 34)
        Me.CountriesComboBox.Name = "CountriesComboBox"
        Me.CountriesComboBox.Size = New System.Drawing.Size(153, 21)
        Me.CountriesComboBox.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(69, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "year"
        '
        'YearText
        '
        Me.YearText.Enabled = False
        Me.YearText.Location = New System.Drawing.Point(72, 35)
        Me.YearText.Name = "YearText"
        Me.YearText.Size = New System.Drawing.Size(51, 20)
        Me.YearText.TabIndex = 33
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(265, 227)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(21, 19)
        Me.Button3.TabIndex = 32
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(130, 227)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 19)
        Me.Button2.TabIndex = 31
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Add
        '
        Me.Add.Image = CType(resources.GetObject("Add.Image"), System.Drawing.Image)
        Me.Add.Location = New System.Drawing.Point(265, 152)
        Me.Add.Name = "Add"
        Me.Add.Size = New System.Drawing.Size(21, 19)
        Me.Add.TabIndex = 30
        Me.Add.UseVisualStyleBackColor = True
        '
        'PlaceAppearFinalNumeric
        '
        Me.PlaceAppearFinalNumeric.Location = New System.Drawing.Point(167, 84)
        Me.PlaceAppearFinalNumeric.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PlaceAppearFinalNumeric.Name = "PlaceAppearFinalNumeric"
        Me.PlaceAppearFinalNumeric.Size = New System.Drawing.Size(39, 20)
        Me.PlaceAppearFinalNumeric.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(164, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Position"
        '
        'PlaceAppearSemiNumeric
        '
        Me.PlaceAppearSemiNumeric.Location = New System.Drawing.Point(9, 84)
        Me.PlaceAppearSemiNumeric.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PlaceAppearSemiNumeric.Name = "PlaceAppearSemiNumeric"
        Me.PlaceAppearSemiNumeric.Size = New System.Drawing.Size(39, 20)
        Me.PlaceAppearSemiNumeric.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Position"
        '
        'LyricistText
        '
        Me.LyricistText.AutoArrange = False
        Me.LyricistText.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12})
        Me.LyricistText.FullRowSelect = True
        Me.LyricistText.GridLines = True
        Me.LyricistText.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LyricistText.Location = New System.Drawing.Point(158, 246)
        Me.LyricistText.MultiSelect = False
        Me.LyricistText.Name = "LyricistText"
        Me.LyricistText.Size = New System.Drawing.Size(128, 51)
        Me.LyricistText.TabIndex = 6
        Me.LyricistText.UseCompatibleStateImageBehavior = False
        Me.LyricistText.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Width = 0
        '
        'ComposerText
        '
        Me.ComposerText.AutoArrange = False
        Me.ComposerText.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ComposerText.FullRowSelect = True
        Me.ComposerText.GridLines = True
        Me.ComposerText.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ComposerText.Location = New System.Drawing.Point(9, 246)
        Me.ComposerText.MultiSelect = False
        Me.ComposerText.Name = "ComposerText"
        Me.ComposerText.Size = New System.Drawing.Size(141, 51)
        Me.ComposerText.TabIndex = 5
        Me.ComposerText.UseCompatibleStateImageBehavior = False
        Me.ComposerText.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Width = 0
        '
        'ArtistText
        '
        Me.ArtistText.AutoArrange = False
        Me.ArtistText.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ArtistText.FullRowSelect = True
        Me.ArtistText.GridLines = True
        Me.ArtistText.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ArtistText.Location = New System.Drawing.Point(9, 173)
        Me.ArtistText.MultiSelect = False
        Me.ArtistText.Name = "ArtistText"
        Me.ArtistText.Size = New System.Drawing.Size(277, 51)
        Me.ArtistText.TabIndex = 4
        Me.ArtistText.UseCompatibleStateImageBehavior = False
        Me.ArtistText.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Width = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(156, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Lyricist"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "ID"
        '
        'IDText
        '
        Me.IDText.Enabled = False
        Me.IDText.Location = New System.Drawing.Point(9, 35)
        Me.IDText.Name = "IDText"
        Me.IDText.Size = New System.Drawing.Size(51, 20)
        Me.IDText.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Artist"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Composer"
        '
        'SongTitleText
        '
        Me.SongTitleText.Location = New System.Drawing.Point(6, 126)
        Me.SongTitleText.Name = "SongTitleText"
        Me.SongTitleText.Size = New System.Drawing.Size(280, 20)
        Me.SongTitleText.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Song Title"
        '
        'LyricsPage
        '
        Me.LyricsPage.BackColor = System.Drawing.SystemColors.MenuBar
        Me.LyricsPage.Controls.Add(Me.LyricsText)
        Me.LyricsPage.ImageIndex = 1
        Me.LyricsPage.Location = New System.Drawing.Point(4, 23)
        Me.LyricsPage.Name = "LyricsPage"
        Me.LyricsPage.Size = New System.Drawing.Size(312, 496)
        Me.LyricsPage.TabIndex = 2
        Me.LyricsPage.Text = "Lyrics"
        '
        'LyricsText
        '
        Me.LyricsText.BackColor = System.Drawing.SystemColors.MenuBar
        Me.LyricsText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LyricsText.Location = New System.Drawing.Point(0, 0)
        Me.LyricsText.Multiline = True
        Me.LyricsText.Name = "LyricsText"
        Me.LyricsText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LyricsText.Size = New System.Drawing.Size(312, 496)
        Me.LyricsText.TabIndex = 2
        '
        'MultimediaPage
        '
        Me.MultimediaPage.BackColor = System.Drawing.SystemColors.MenuBar
        Me.MultimediaPage.Controls.Add(Me.GroupBox5)
        Me.MultimediaPage.Controls.Add(Me.GroupBox4)
        Me.MultimediaPage.Controls.Add(Me.GroupBox3)
        Me.MultimediaPage.ImageIndex = 2
        Me.MultimediaPage.Location = New System.Drawing.Point(4, 23)
        Me.MultimediaPage.Name = "MultimediaPage"
        Me.MultimediaPage.Size = New System.Drawing.Size(312, 496)
        Me.MultimediaPage.TabIndex = 3
        Me.MultimediaPage.Text = "Multimedia"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.AddVideoText)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 325)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(293, 155)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Video File"
        '
        'AddVideoText
        '
        Me.AddVideoText.AllowDrop = True
        Me.AddVideoText.AutoArrange = False
        Me.AddVideoText.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader13, Me.ColumnHeader5, Me.ColumnHeader14})
        Me.AddVideoText.ContextMenuStrip = Me.MultimediaOptionsContextMenuStrip
        Me.AddVideoText.FullRowSelect = True
        Me.AddVideoText.GridLines = True
        Me.AddVideoText.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.AddVideoText.Location = New System.Drawing.Point(12, 17)
        Me.AddVideoText.MultiSelect = False
        Me.AddVideoText.Name = "AddVideoText"
        Me.AddVideoText.ShowItemToolTips = True
        Me.AddVideoText.Size = New System.Drawing.Size(275, 130)
        Me.AddVideoText.TabIndex = 25
        Me.AddVideoText.UseCompatibleStateImageBehavior = False
        Me.AddVideoText.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Width = 0
        '
        'MultimediaOptionsContextMenuStrip
        '
        Me.MultimediaOptionsContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.AddOnlineToolStripMenuItem, Me.EditToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.MultimediaOptionsContextMenuStrip.Name = "MultimediaOptionsContextMenuStrip"
        Me.MultimediaOptionsContextMenuStrip.Size = New System.Drawing.Size(184, 92)
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AddToolStripMenuItem.Text = "ToolStripMenuItem1"
        '
        'AddOnlineToolStripMenuItem
        '
        Me.AddOnlineToolStripMenuItem.Name = "AddOnlineToolStripMenuItem"
        Me.AddOnlineToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AddOnlineToolStripMenuItem.Text = "ToolStripMenuItem1"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EditToolStripMenuItem.Text = "ToolStripMenuItem1"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.DeleteToolStripMenuItem.Text = "ToolStripMenuItem1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AddMusicText)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 164)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(293, 155)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Music File"
        '
        'AddMusicText
        '
        Me.AddMusicText.AllowDrop = True
        Me.AddMusicText.AutoArrange = False
        Me.AddMusicText.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.AddMusicText.ContextMenuStrip = Me.MultimediaOptionsContextMenuStrip
        Me.AddMusicText.FullRowSelect = True
        Me.AddMusicText.GridLines = True
        Me.AddMusicText.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.AddMusicText.Location = New System.Drawing.Point(6, 19)
        Me.AddMusicText.MultiSelect = False
        Me.AddMusicText.Name = "AddMusicText"
        Me.AddMusicText.ShowItemToolTips = True
        Me.AddMusicText.Size = New System.Drawing.Size(275, 130)
        Me.AddMusicText.TabIndex = 24
        Me.AddMusicText.UseCompatibleStateImageBehavior = False
        Me.AddMusicText.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 68
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 70
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PicturesThumbnails)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(293, 155)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Available Pictures"
        '
        'PicturesThumbnails
        '
        Me.PicturesThumbnails.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.PicturesThumbnails.AllowDrop = True
        Me.PicturesThumbnails.BackColor = System.Drawing.SystemColors.Window
        Me.PicturesThumbnails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16})
        Me.PicturesThumbnails.ContextMenuStrip = Me.MultimediaOptionsContextMenuStrip
        Me.PicturesThumbnails.FullRowSelect = True
        Me.PicturesThumbnails.GridLines = True
        Me.PicturesThumbnails.ImeMode = System.Windows.Forms.ImeMode.AlphaFull
        Me.PicturesThumbnails.Location = New System.Drawing.Point(6, 17)
        Me.PicturesThumbnails.Margin = New System.Windows.Forms.Padding(1)
        Me.PicturesThumbnails.MultiSelect = False
        Me.PicturesThumbnails.Name = "PicturesThumbnails"
        Me.PicturesThumbnails.ShowItemToolTips = True
        Me.PicturesThumbnails.Size = New System.Drawing.Size(275, 130)
        Me.PicturesThumbnails.TabIndex = 0
        Me.PicturesThumbnails.UseCompatibleStateImageBehavior = False
        Me.PicturesThumbnails.View = System.Windows.Forms.View.Details
        '
        'NotesPage
        '
        Me.NotesPage.BackColor = System.Drawing.SystemColors.MenuBar
        Me.NotesPage.Controls.Add(Me.NotesText)
        Me.NotesPage.ImageIndex = 3
        Me.NotesPage.Location = New System.Drawing.Point(4, 23)
        Me.NotesPage.Name = "NotesPage"
        Me.NotesPage.Size = New System.Drawing.Size(312, 496)
        Me.NotesPage.TabIndex = 4
        Me.NotesPage.Text = "Notes"
        '
        'NotesText
        '
        Me.NotesText.BackColor = System.Drawing.SystemColors.MenuBar
        Me.NotesText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesText.Location = New System.Drawing.Point(0, 0)
        Me.NotesText.MaxLength = 32267
        Me.NotesText.Multiline = True
        Me.NotesText.Name = "NotesText"
        Me.NotesText.Size = New System.Drawing.Size(312, 496)
        Me.NotesText.TabIndex = 1
        '
        'TabsImageList
        '
        Me.TabsImageList.ImageStream = CType(resources.GetObject("TabsImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabsImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TabsImageList.Images.SetKeyName(0, "list.png")
        Me.TabsImageList.Images.SetKeyName(1, "lyrics.png")
        Me.TabsImageList.Images.SetKeyName(2, "multimediaicon.png")
        Me.TabsImageList.Images.SetKeyName(3, "edit.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ArtistTextHidden
        '
        Me.ArtistTextHidden.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ArtistTextHidden.Location = New System.Drawing.Point(326, 193)
        Me.ArtistTextHidden.Name = "ArtistTextHidden"
        Me.ArtistTextHidden.Size = New System.Drawing.Size(77, 53)
        Me.ArtistTextHidden.TabIndex = 2
        Me.ArtistTextHidden.UseCompatibleStateImageBehavior = False
        Me.ArtistTextHidden.View = System.Windows.Forms.View.Details
        Me.ArtistTextHidden.Visible = False
        '
        'DroppedOperation
        '
        Me.DroppedOperation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinkToolStripMenuItem, Me.CopyAndLinkToolStripMenuItem})
        Me.DroppedOperation.Name = "DroppedOperation"
        Me.DroppedOperation.ShowImageMargin = False
        Me.DroppedOperation.Size = New System.Drawing.Size(123, 48)
        '
        'LinkToolStripMenuItem
        '
        Me.LinkToolStripMenuItem.Name = "LinkToolStripMenuItem"
        Me.LinkToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.LinkToolStripMenuItem.Text = "Link"
        '
        'CopyAndLinkToolStripMenuItem
        '
        Me.CopyAndLinkToolStripMenuItem.Name = "CopyAndLinkToolStripMenuItem"
        Me.CopyAndLinkToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CopyAndLinkToolStripMenuItem.Text = "Copy and link"
        '
        'ButtonX
        '
        Me.ButtonX.Location = New System.Drawing.Point(409, 188)
        Me.ButtonX.Name = "ButtonX"
        Me.ButtonX.Size = New System.Drawing.Size(65, 46)
        Me.ButtonX.TabIndex = 5
        Me.ButtonX.Text = "Button1"
        Me.ButtonX.UseVisualStyleBackColor = True
        Me.ButtonX.Visible = False
        '
        'GoesSemiCheckBox
        '
        Me.GoesSemiCheckBox.AutoSize = True
        Me.GoesSemiCheckBox.Location = New System.Drawing.Point(330, 36)
        Me.GoesSemiCheckBox.Name = "GoesSemiCheckBox"
        Me.GoesSemiCheckBox.Size = New System.Drawing.Size(70, 17)
        Me.GoesSemiCheckBox.TabIndex = 19
        Me.GoesSemiCheckBox.Text = "goessemi"
        Me.GoesSemiCheckBox.UseVisualStyleBackColor = True
        '
        'GoesFinalCheckBox
        '
        Me.GoesFinalCheckBox.AutoSize = True
        Me.GoesFinalCheckBox.Location = New System.Drawing.Point(330, 59)
        Me.GoesFinalCheckBox.Name = "GoesFinalCheckBox"
        Me.GoesFinalCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.GoesFinalCheckBox.TabIndex = 20
        Me.GoesFinalCheckBox.Text = "goesfinal"
        Me.GoesFinalCheckBox.UseVisualStyleBackColor = True
        '
        'MultimediaToDeleteListbox
        '
        Me.MultimediaToDeleteListbox.FormattingEnabled = True
        Me.MultimediaToDeleteListbox.Location = New System.Drawing.Point(331, 101)
        Me.MultimediaToDeleteListbox.Name = "MultimediaToDeleteListbox"
        Me.MultimediaToDeleteListbox.Size = New System.Drawing.Size(127, 69)
        Me.MultimediaToDeleteListbox.TabIndex = 21
        Me.MultimediaToDeleteListbox.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(354, 252)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 91)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'StarPicture
        '
        Me.StarPicture.Image = CType(resources.GetObject("StarPicture.Image"), System.Drawing.Image)
        Me.StarPicture.Location = New System.Drawing.Point(326, 252)
        Me.StarPicture.Name = "StarPicture"
        Me.StarPicture.Size = New System.Drawing.Size(16, 16)
        Me.StarPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.StarPicture.TabIndex = 18
        Me.StarPicture.TabStop = False
        Me.StarPicture.Visible = False
        '
        'DownloadInfoButton
        '
        Me.DownloadInfoButton.Image = CType(resources.GetObject("DownloadInfoButton.Image"), System.Drawing.Image)
        Me.DownloadInfoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DownloadInfoButton.Location = New System.Drawing.Point(334, 372)
        Me.DownloadInfoButton.Name = "DownloadInfoButton"
        Me.DownloadInfoButton.Size = New System.Drawing.Size(143, 39)
        Me.DownloadInfoButton.TabIndex = 22
        Me.DownloadInfoButton.Text = "download"
        Me.DownloadInfoButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DownloadInfoButton.UseVisualStyleBackColor = True
        '
        'PicturesImages2
        '
        Me.PicturesImages2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.PicturesImages2.ImageSize = New System.Drawing.Size(70, 70)
        Me.PicturesImages2.TransparentColor = System.Drawing.Color.Transparent
        '
        'EditEntry
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(484, 536)
        Me.Controls.Add(Me.MultimediaToDeleteListbox)
        Me.Controls.Add(Me.DownloadInfoButton)
        Me.Controls.Add(Me.GoesFinalCheckBox)
        Me.Controls.Add(Me.GoesSemiCheckBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.StarPicture)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonX)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ArtistTextHidden)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditEntry"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.EntryDetailsPage.ResumeLayout(False)
        Me.EntryDetailsPage.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PointsNumeric2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PositionNumeric2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PointsNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PositionNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PlaceAppearFinalNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlaceAppearSemiNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LyricsPage.ResumeLayout(False)
        Me.LyricsPage.PerformLayout()
        Me.MultimediaPage.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.MultimediaOptionsContextMenuStrip.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.NotesPage.ResumeLayout(False)
        Me.NotesPage.PerformLayout()
        Me.DroppedOperation.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StarPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
