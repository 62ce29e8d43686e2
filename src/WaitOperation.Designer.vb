<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitOperation
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaitOperation))
        Me.WaitLabel = New System.Windows.Forms.Label()
        Me.WaitAndCloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.WaitPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.WaitPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WaitLabel
        '
        Me.WaitLabel.BackColor = System.Drawing.Color.White
        Me.WaitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.WaitLabel.Location = New System.Drawing.Point(22, 98)
        Me.WaitLabel.Name = "WaitLabel"
        Me.WaitLabel.Size = New System.Drawing.Size(276, 40)
        Me.WaitLabel.TabIndex = 1
        Me.WaitLabel.Text = "Label1"
        Me.WaitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WaitAndCloseTimer
        '
        Me.WaitAndCloseTimer.Interval = 200
        '
        'WaitPictureBox
        '
        Me.WaitPictureBox.Location = New System.Drawing.Point(125, 21)
        Me.WaitPictureBox.Name = "WaitPictureBox"
        Me.WaitPictureBox.Size = New System.Drawing.Size(64, 64)
        Me.WaitPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.WaitPictureBox.TabIndex = 2
        Me.WaitPictureBox.TabStop = False
        '
        'WaitOperation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(319, 162)
        Me.Controls.Add(Me.WaitPictureBox)
        Me.Controls.Add(Me.WaitLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WaitOperation"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WaitOperation"
        Me.TopMost = True
        CType(Me.WaitPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WaitLabel As System.Windows.Forms.Label
    Friend WithEvents WaitAndCloseTimer As System.Windows.Forms.Timer
    Friend WithEvents WaitPictureBox As System.Windows.Forms.PictureBox
End Class
