<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreLoading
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
        Me.PicBLoading = New System.Windows.Forms.PictureBox()
        CType(Me.PicBLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBLoading
        '
        Me.PicBLoading.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PicBLoading.BackgroundImage = My.Resources.Resources.StoreloadingGif
        Me.PicBLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicBLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBLoading.Location = New System.Drawing.Point(0, 0)
        Me.PicBLoading.Name = "PicBLoading"
        Me.PicBLoading.Size = New System.Drawing.Size(150, 150)
        Me.PicBLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBLoading.TabIndex = 0
        Me.PicBLoading.TabStop = False
        Me.PicBLoading.WaitOnLoad = True
        '
        'FrmStoreLoading
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(150, 150)
        Me.Controls.Add(Me.PicBLoading)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("B Traffic", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStoreLoading"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PicBLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PicBLoading As System.Windows.Forms.PictureBox
End Class
