<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Scoresheet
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
        Me.ScoresheetDataGrid = New System.Windows.Forms.DataGridView
        Me.AllCountriesList = New System.Windows.Forms.ListBox
        CType(Me.ScoresheetDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScoresheetDataGrid
        '
        Me.ScoresheetDataGrid.AllowUserToAddRows = False
        Me.ScoresheetDataGrid.AllowUserToDeleteRows = False
        Me.ScoresheetDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ScoresheetDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScoresheetDataGrid.Location = New System.Drawing.Point(0, 0)
        Me.ScoresheetDataGrid.Name = "ScoresheetDataGrid"
        Me.ScoresheetDataGrid.ReadOnly = True
        Me.ScoresheetDataGrid.Size = New System.Drawing.Size(784, 462)
        Me.ScoresheetDataGrid.TabIndex = 0
        '
        'AllCountriesList
        '
        Me.AllCountriesList.FormattingEnabled = True
        Me.AllCountriesList.Location = New System.Drawing.Point(0, 0)
        Me.AllCountriesList.Name = "AllCountriesList"
        Me.AllCountriesList.Size = New System.Drawing.Size(120, 95)
        Me.AllCountriesList.TabIndex = 1
        Me.AllCountriesList.Visible = False
        '
        'Scoresheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.ScoresheetDataGrid)
        Me.Controls.Add(Me.AllCountriesList)
        Me.MinimizeBox = False
        Me.Name = "Scoresheet"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scoresheet"
        CType(Me.ScoresheetDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScoresheetDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AllCountriesList As System.Windows.Forms.ListBox
End Class
