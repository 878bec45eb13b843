<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mobile_ManageFactor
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.DGVKala = New System.Windows.Forms.DataGridView()
        Me.PnlHead = New System.Windows.Forms.Panel()
        Me.PnlKala = New System.Windows.Forms.Panel()
        Me.PnlList = New System.Windows.Forms.Panel()
        Me.ChkLimit = New System.Windows.Forms.CheckBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnConvert = New System.Windows.Forms.Button()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.PnlHead.SuspendLayout()
        Me.PnlKala.SuspendLayout()
        Me.PnlList.SuspendLayout()
        Me.SuspendLayout()
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Name = "DGV"
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVKala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVKala.Name = "DGVKala"
        Me.DGVKala.AllowUserToAddRows = False
        Me.DGVKala.ReadOnly = True
        Me.DGVKala.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVKala.BackgroundColor = System.Drawing.Color.White
        Me.DGVKala.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PnlList.Controls.Add(Me.DGV)
        Me.PnlKala.Controls.Add(Me.DGVKala)
        '
        'PnlHead
        '
        Me.PnlHead.Controls.Add(Me.ChkLimit)
        Me.PnlHead.Controls.Add(Me.BtnShow)
        Me.PnlHead.Controls.Add(Me.BtnConvert)
        Me.PnlHead.Controls.Add(Me.BtnSetting)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(850, 40)
        Me.PnlHead.TabIndex = 0
        Me.PnlHead.Dock = System.Windows.Forms.DockStyle.Top
        '
        'PnlKala
        '
        Me.PnlKala.Name = "PnlKala"
        Me.PnlKala.Size = New System.Drawing.Size(850, 200)
        Me.PnlKala.TabIndex = 1
        Me.PnlKala.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'PnlList
        '
        Me.PnlList.Name = "PnlList"
        Me.PnlList.Size = New System.Drawing.Size(850, 300)
        Me.PnlList.TabIndex = 2
        Me.PnlList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ChkLimit
        '
        Me.ChkLimit.Location = New System.Drawing.Point(10, 10)
        Me.ChkLimit.Name = "ChkLimit"
        Me.ChkLimit.TabIndex = 3
        Me.ChkLimit.Text = "فقط فاکتورهای تایید نشده"
        Me.ChkLimit.UseVisualStyleBackColor = True
        Me.ChkLimit.AutoSize = True
        Me.ChkLimit.Checked = True
        Me.ChkLimit.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'BtnShow
        '
        Me.BtnShow.Location = New System.Drawing.Point(200, 6)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(75, 26)
        Me.BtnShow.TabIndex = 4
        Me.BtnShow.Text = "نمایش"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnConvert
        '
        Me.BtnConvert.Location = New System.Drawing.Point(280, 6)
        Me.BtnConvert.Name = "BtnConvert"
        Me.BtnConvert.Size = New System.Drawing.Size(90, 26)
        Me.BtnConvert.TabIndex = 5
        Me.BtnConvert.Text = "صدور فاکتور"
        Me.BtnConvert.UseVisualStyleBackColor = True
        '
        'BtnSetting
        '
        Me.BtnSetting.Location = New System.Drawing.Point(375, 6)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(75, 26)
        Me.BtnSetting.TabIndex = 6
        Me.BtnSetting.Text = "تنظیمات"
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'Mobile_ManageFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 560)
        Me.Controls.Add(Me.PnlList)
        Me.Controls.Add(Me.PnlKala)
        Me.Controls.Add(Me.PnlHead)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "Mobile_ManageFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت فاکتورهای بازاریاب"
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        Me.PnlKala.ResumeLayout(False)
        Me.PnlKala.PerformLayout()
        Me.PnlList.ResumeLayout(False)
        Me.PnlList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlHead As System.Windows.Forms.Panel
    Friend WithEvents PnlKala As System.Windows.Forms.Panel
    Friend WithEvents PnlList As System.Windows.Forms.Panel
    Friend WithEvents ChkLimit As System.Windows.Forms.CheckBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnConvert As System.Windows.Forms.Button
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents DGVKala As System.Windows.Forms.DataGridView
End Class
