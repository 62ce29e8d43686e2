<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReportEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorReportEmail))
        Me.ErrorTextBox = New System.Windows.Forms.TextBox
        Me.ErrorNoteLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ErrorTextBox
        '
        Me.ErrorTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ErrorTextBox.Location = New System.Drawing.Point(12, 16)
        Me.ErrorTextBox.Multiline = True
        Me.ErrorTextBox.Name = "ErrorTextBox"
        Me.ErrorTextBox.Size = New System.Drawing.Size(538, 248)
        Me.ErrorTextBox.TabIndex = 0
        '
        'ErrorNoteLabel
        '
        Me.ErrorNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ErrorNoteLabel.ForeColor = System.Drawing.Color.Red
        Me.ErrorNoteLabel.Location = New System.Drawing.Point(18, 273)
        Me.ErrorNoteLabel.Name = "ErrorNoteLabel"
        Me.ErrorNoteLabel.Size = New System.Drawing.Size(531, 46)
        Me.ErrorNoteLabel.TabIndex = 1
        Me.ErrorNoteLabel.Text = "message"
        '
        'ErrorReportEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 321)
        Me.Controls.Add(Me.ErrorNoteLabel)
        Me.Controls.Add(Me.ErrorTextBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorReportEmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "preview message"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErrorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorNoteLabel As System.Windows.Forms.Label
End Class
