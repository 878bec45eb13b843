<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSodorPrimaryAndEnd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSodorPrimaryAndEnd))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdBtnCloseAccounting = New System.Windows.Forms.RadioButton()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSodor = New System.Windows.Forms.Button()
        Me.RdBtnEnd = New System.Windows.Forms.RadioButton()
        Me.RdBtnPrimary = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdBtnCloseAccounting)
        Me.GroupBox1.Controls.Add(Me.TxtDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.BtnSodor)
        Me.GroupBox1.Controls.Add(Me.RdBtnEnd)
        Me.GroupBox1.Controls.Add(Me.RdBtnPrimary)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(378, 137)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'RdBtnCloseAccounting
        '
        Me.RdBtnCloseAccounting.AutoSize = True
        Me.RdBtnCloseAccounting.Checked = True
        Me.RdBtnCloseAccounting.Location = New System.Drawing.Point(271, 61)
        Me.RdBtnCloseAccounting.Name = "RdBtnCloseAccounting"
        Me.RdBtnCloseAccounting.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdBtnCloseAccounting.Size = New System.Drawing.Size(90, 25)
        Me.RdBtnCloseAccounting.TabIndex = 31
        Me.RdBtnCloseAccounting.TabStop = True
        Me.RdBtnCloseAccounting.Text = "بستن حسابها"
        Me.RdBtnCloseAccounting.UseVisualStyleBackColor = True
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDate.Location = New System.Drawing.Point(6, 28)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(102, 29)
        Me.TxtDate.TabIndex = 30
        Me.TxtDate.ThisText = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(129, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "تاریخ سند"
        '
        'BtnSodor
        '
        Me.BtnSodor.Location = New System.Drawing.Point(6, 102)
        Me.BtnSodor.Name = "BtnSodor"
        Me.BtnSodor.Size = New System.Drawing.Size(102, 29)
        Me.BtnSodor.TabIndex = 2
        Me.BtnSodor.Text = "صدور"
        Me.BtnSodor.UseVisualStyleBackColor = True
        '
        'RdBtnEnd
        '
        Me.RdBtnEnd.AutoSize = True
        Me.RdBtnEnd.Location = New System.Drawing.Point(241, 93)
        Me.RdBtnEnd.Name = "RdBtnEnd"
        Me.RdBtnEnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdBtnEnd.Size = New System.Drawing.Size(120, 25)
        Me.RdBtnEnd.TabIndex = 1
        Me.RdBtnEnd.Text = "صدور سند اختتامیه"
        Me.RdBtnEnd.UseVisualStyleBackColor = True
        '
        'RdBtnPrimary
        '
        Me.RdBtnPrimary.AutoSize = True
        Me.RdBtnPrimary.Checked = True
        Me.RdBtnPrimary.Location = New System.Drawing.Point(241, 28)
        Me.RdBtnPrimary.Name = "RdBtnPrimary"
        Me.RdBtnPrimary.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdBtnPrimary.Size = New System.Drawing.Size(120, 25)
        Me.RdBtnPrimary.TabIndex = 0
        Me.RdBtnPrimary.TabStop = True
        Me.RdBtnPrimary.Text = "صدور سند افتتاحیه"
        Me.RdBtnPrimary.UseVisualStyleBackColor = True
        '
        'FrmSodorPrimaryAndEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 160)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSodorPrimaryAndEnd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "صدور سند افتتاحیه / اختتامیه"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSodor As System.Windows.Forms.Button
    Friend WithEvents RdBtnPrimary As System.Windows.Forms.RadioButton
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Public WithEvents RdBtnEnd As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnCloseAccounting As System.Windows.Forms.RadioButton
End Class
