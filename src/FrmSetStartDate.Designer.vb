<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetStartDate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSetStartDate))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblBox = New System.Windows.Forms.Label()
        Me.LblBank = New System.Windows.Forms.Label()
        Me.LblAmval = New System.Windows.Forms.Label()
        Me.LblSarmayeh = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.FarsiDateBox = New FarsiDate.FarsiDate()
        Me.FarsiDateBank = New FarsiDate.FarsiDate()
        Me.FarsiDateAmval = New FarsiDate.FarsiDate()
        Me.FarsiDateSarmayeh = New FarsiDate.FarsiDate()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FarsiDateSarmayeh)
        Me.GroupBox1.Controls.Add(Me.FarsiDateAmval)
        Me.GroupBox1.Controls.Add(Me.FarsiDateBank)
        Me.GroupBox1.Controls.Add(Me.FarsiDateBox)
        Me.GroupBox1.Controls.Add(Me.LblSarmayeh)
        Me.GroupBox1.Controls.Add(Me.LblAmval)
        Me.GroupBox1.Controls.Add(Me.LblBank)
        Me.GroupBox1.Controls.Add(Me.LblBox)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 19)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(347, 275)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تاریخ تعاریف"
        '
        'LblBox
        '
        Me.LblBox.AutoSize = True
        Me.LblBox.Location = New System.Drawing.Point(278, 55)
        Me.LblBox.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblBox.Name = "LblBox"
        Me.LblBox.Size = New System.Drawing.Size(49, 21)
        Me.LblBox.TabIndex = 0
        Me.LblBox.Text = "صندوق "
        '
        'LblBank
        '
        Me.LblBank.AutoSize = True
        Me.LblBank.Location = New System.Drawing.Point(294, 114)
        Me.LblBank.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblBank.Name = "LblBank"
        Me.LblBank.Size = New System.Drawing.Size(33, 21)
        Me.LblBank.TabIndex = 1
        Me.LblBank.Text = "بانک"
        '
        'LblAmval
        '
        Me.LblAmval.AutoSize = True
        Me.LblAmval.Location = New System.Drawing.Point(295, 171)
        Me.LblAmval.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAmval.Name = "LblAmval"
        Me.LblAmval.Size = New System.Drawing.Size(32, 21)
        Me.LblAmval.TabIndex = 2
        Me.LblAmval.Text = "اموال"
        '
        'LblSarmayeh
        '
        Me.LblSarmayeh.AutoSize = True
        Me.LblSarmayeh.Location = New System.Drawing.Point(283, 228)
        Me.LblSarmayeh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblSarmayeh.Name = "LblSarmayeh"
        Me.LblSarmayeh.Size = New System.Drawing.Size(44, 21)
        Me.LblSarmayeh.TabIndex = 3
        Me.LblSarmayeh.Text = "سرمایه"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(268, 302)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(95, 27)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FarsiDateBox
        '
        Me.FarsiDateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateBox.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateBox.Location = New System.Drawing.Point(8, 47)
        Me.FarsiDateBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateBox.Name = "FarsiDateBox"
        Me.FarsiDateBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateBox.Size = New System.Drawing.Size(104, 29)
        Me.FarsiDateBox.TabIndex = 108
        Me.FarsiDateBox.ThisText = Nothing
        '
        'FarsiDateBank
        '
        Me.FarsiDateBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateBank.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateBank.Location = New System.Drawing.Point(8, 106)
        Me.FarsiDateBank.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateBank.Name = "FarsiDateBank"
        Me.FarsiDateBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateBank.Size = New System.Drawing.Size(104, 29)
        Me.FarsiDateBank.TabIndex = 109
        Me.FarsiDateBank.ThisText = Nothing
        '
        'FarsiDateAmval
        '
        Me.FarsiDateAmval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateAmval.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateAmval.Location = New System.Drawing.Point(8, 163)
        Me.FarsiDateAmval.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateAmval.Name = "FarsiDateAmval"
        Me.FarsiDateAmval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateAmval.Size = New System.Drawing.Size(104, 29)
        Me.FarsiDateAmval.TabIndex = 110
        Me.FarsiDateAmval.ThisText = Nothing
        '
        'FarsiDateSarmayeh
        '
        Me.FarsiDateSarmayeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateSarmayeh.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDateSarmayeh.Location = New System.Drawing.Point(8, 220)
        Me.FarsiDateSarmayeh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateSarmayeh.Name = "FarsiDateSarmayeh"
        Me.FarsiDateSarmayeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateSarmayeh.Size = New System.Drawing.Size(104, 29)
        Me.FarsiDateSarmayeh.TabIndex = 111
        Me.FarsiDateSarmayeh.ThisText = Nothing
        '
        'FrmSetStartDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 359)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmSetStartDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LblBox As Label
    Friend WithEvents LblSarmayeh As Label
    Friend WithEvents LblAmval As Label
    Friend WithEvents LblBank As Label
    Friend WithEvents BtnSave As Button
    Friend WithEvents FarsiDateSarmayeh As FarsiDate.FarsiDate
    Friend WithEvents FarsiDateAmval As FarsiDate.FarsiDate
    Friend WithEvents FarsiDateBank As FarsiDate.FarsiDate
    Friend WithEvents FarsiDateBox As FarsiDate.FarsiDate
End Class
