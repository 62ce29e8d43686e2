<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YoutubePlayer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(YoutubePlayer))
        Me.YoutubeShockwaveFlash = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.LoadImage = New System.Windows.Forms.PictureBox()
        CType(Me.YoutubeShockwaveFlash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoadImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'YoutubeShockwaveFlash
        '
        Me.YoutubeShockwaveFlash.Enabled = True
        Me.YoutubeShockwaveFlash.Location = New System.Drawing.Point(2, -3)
        Me.YoutubeShockwaveFlash.Name = "YoutubeShockwaveFlash"
        Me.YoutubeShockwaveFlash.OcxState = CType(resources.GetObject("YoutubeShockwaveFlash.OcxState"), System.Windows.Forms.AxHost.State)
        Me.YoutubeShockwaveFlash.Size = New System.Drawing.Size(347, 325)
        Me.YoutubeShockwaveFlash.TabIndex = 0
        '
        'LoadImage
        '
        Me.LoadImage.BackColor = System.Drawing.Color.Black
        Me.LoadImage.Location = New System.Drawing.Point(440, 56)
        Me.LoadImage.Name = "LoadImage"
        Me.LoadImage.Size = New System.Drawing.Size(46, 38)
        Me.LoadImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LoadImage.TabIndex = 1
        Me.LoadImage.TabStop = False
        Me.LoadImage.WaitOnLoad = True
        '
        'YoutubePlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 309)
        Me.Controls.Add(Me.LoadImage)
        Me.Controls.Add(Me.YoutubeShockwaveFlash)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "YoutubePlayer"
        Me.Text = "YoutubePlayer"
        CType(Me.YoutubeShockwaveFlash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoadImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents YoutubeShockwaveFlash As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents LoadImage As System.Windows.Forms.PictureBox
End Class
