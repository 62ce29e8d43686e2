<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Update5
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
        Me.ContestsDataSet = New LanveLin.ContestsDataSet()
        Me.ContestsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContestsTableAdapter = New LanveLin.ContestsDataSetTableAdapters.ContestsTableAdapter()
        Me.ArtistsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableAdapterManager = New LanveLin.ContestsDataSetTableAdapters.TableAdapterManager()
        Me.ArtistsTableAdapter = New LanveLin.ContestsDataSetTableAdapters.ArtistsTableAdapter()
        Me.CountriesTableAdapter = New LanveLin.ContestsDataSetTableAdapters.CountriesTableAdapter()
        Me.MainEntriesTableAdapter = New LanveLin.ContestsDataSetTableAdapters.MainEntriesTableAdapter()
        Me.MultimediaTableAdapter = New LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter()
        Me.CountriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MainEntriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MultimediaTableAdapter1 = New LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter()
        Me.MultimediaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MainEntriesButton = New System.Windows.Forms.Button()
        Me.UserDataButton = New System.Windows.Forms.Button()
        Me.ScoresheetsButton = New System.Windows.Forms.Button()
        CType(Me.ContestsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContestsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtistsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainEntriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MultimediaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContestsDataSet
        '
        Me.ContestsDataSet.DataSetName = "ContestsDataSet"
        Me.ContestsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ContestsBindingSource
        '
        Me.ContestsBindingSource.DataMember = "Contests"
        Me.ContestsBindingSource.DataSource = Me.ContestsDataSet
        '
        'ContestsTableAdapter
        '
        Me.ContestsTableAdapter.ClearBeforeFill = True
        '
        'ArtistsBindingSource
        '
        Me.ArtistsBindingSource.DataMember = "Artists"
        Me.ArtistsBindingSource.DataSource = Me.ContestsDataSet
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.ArtistsTableAdapter = Me.ArtistsTableAdapter
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.ContestsTableAdapter = Me.ContestsTableAdapter
        Me.TableAdapterManager.CountriesTableAdapter = Me.CountriesTableAdapter
        Me.TableAdapterManager.MainEntriesTableAdapter = Me.MainEntriesTableAdapter
        Me.TableAdapterManager.MultimediaTableAdapter = Me.MultimediaTableAdapter
        Me.TableAdapterManager.UpdateOrder = LanveLin.ContestsDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'ArtistsTableAdapter
        '
        Me.ArtistsTableAdapter.ClearBeforeFill = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'MainEntriesTableAdapter
        '
        Me.MainEntriesTableAdapter.ClearBeforeFill = True
        '
        'MultimediaTableAdapter
        '
        Me.MultimediaTableAdapter.ClearBeforeFill = True
        '
        'CountriesBindingSource
        '
        Me.CountriesBindingSource.DataMember = "Countries"
        Me.CountriesBindingSource.DataSource = Me.ContestsDataSet
        '
        'MainEntriesBindingSource
        '
        Me.MainEntriesBindingSource.DataMember = "MainEntries"
        Me.MainEntriesBindingSource.DataSource = Me.ContestsDataSet
        '
        'MultimediaTableAdapter1
        '
        Me.MultimediaTableAdapter1.ClearBeforeFill = True
        '
        'MultimediaBindingSource
        '
        Me.MultimediaBindingSource.DataMember = "Multimedia"
        Me.MultimediaBindingSource.DataSource = Me.ContestsDataSet
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ScoresheetsButton)
        Me.GroupBox1.Controls.Add(Me.UserDataButton)
        Me.GroupBox1.Controls.Add(Me.MainEntriesButton)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 163)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'MainEntriesButton
        '
        Me.MainEntriesButton.Location = New System.Drawing.Point(6, 31)
        Me.MainEntriesButton.Name = "MainEntriesButton"
        Me.MainEntriesButton.Size = New System.Drawing.Size(122, 59)
        Me.MainEntriesButton.TabIndex = 0
        Me.MainEntriesButton.Text = "Create MainEntries file"
        Me.MainEntriesButton.UseVisualStyleBackColor = True
        '
        'UserDataButton
        '
        Me.UserDataButton.Location = New System.Drawing.Point(134, 31)
        Me.UserDataButton.Name = "UserDataButton"
        Me.UserDataButton.Size = New System.Drawing.Size(122, 59)
        Me.UserDataButton.TabIndex = 1
        Me.UserDataButton.Text = "Create Userdata file"
        Me.UserDataButton.UseVisualStyleBackColor = True
        '
        'ScoresheetsButton
        '
        Me.ScoresheetsButton.Location = New System.Drawing.Point(262, 31)
        Me.ScoresheetsButton.Name = "ScoresheetsButton"
        Me.ScoresheetsButton.Size = New System.Drawing.Size(122, 59)
        Me.ScoresheetsButton.TabIndex = 2
        Me.ScoresheetsButton.Text = "Create scoresheets file"
        Me.ScoresheetsButton.UseVisualStyleBackColor = True
        '
        'Update5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 458)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Update5"
        Me.Text = "Update5"
        CType(Me.ContestsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContestsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtistsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainEntriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MultimediaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContestsDataSet As LanveLin.ContestsDataSet
    Friend WithEvents ContestsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ContestsTableAdapter As LanveLin.ContestsDataSetTableAdapters.ContestsTableAdapter
    Friend WithEvents ArtistsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableAdapterManager As LanveLin.ContestsDataSetTableAdapters.TableAdapterManager
    Friend WithEvents ArtistsTableAdapter As LanveLin.ContestsDataSetTableAdapters.ArtistsTableAdapter
    Friend WithEvents CountriesTableAdapter As LanveLin.ContestsDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents MainEntriesTableAdapter As LanveLin.ContestsDataSetTableAdapters.MainEntriesTableAdapter
    Friend WithEvents MultimediaTableAdapter As LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MainEntriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MultimediaTableAdapter1 As LanveLin.ContestsDataSetTableAdapters.MultimediaTableAdapter
    Friend WithEvents MultimediaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MainEntriesButton As System.Windows.Forms.Button
    Friend WithEvents ScoresheetsButton As System.Windows.Forms.Button
    Friend WithEvents UserDataButton As System.Windows.Forms.Button
End Class
