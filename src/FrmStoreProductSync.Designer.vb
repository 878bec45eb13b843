<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreProductSync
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreProductSync))
        Me.GrbProduct = New System.Windows.Forms.GroupBox()
        Me.PrBProduct = New System.Windows.Forms.ProgressBar()
        Me.GrbCategory = New System.Windows.Forms.GroupBox()
        Me.PrBCategory = New System.Windows.Forms.ProgressBar()
        Me.GrbPriceAndCount = New System.Windows.Forms.GroupBox()
        Me.PrBPriceAndCount = New System.Windows.Forms.ProgressBar()
        Me.GrbCategoryProductR = New System.Windows.Forms.GroupBox()
        Me.PrbCategoryProductR = New System.Windows.Forms.ProgressBar()
        Me.BtnSync = New System.Windows.Forms.Button()
        Me.BtnSyncAll = New System.Windows.Forms.Button()
        Me.GrbProduct.SuspendLayout()
        Me.GrbCategory.SuspendLayout()
        Me.GrbPriceAndCount.SuspendLayout()
        Me.GrbCategoryProductR.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrbProduct
        '
        Me.GrbProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbProduct.Controls.Add(Me.PrBProduct)
        Me.GrbProduct.Enabled = False
        Me.GrbProduct.Location = New System.Drawing.Point(7, 68)
        Me.GrbProduct.Name = "GrbProduct"
        Me.GrbProduct.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbProduct.Size = New System.Drawing.Size(452, 61)
        Me.GrbProduct.TabIndex = 92
        Me.GrbProduct.TabStop = False
        Me.GrbProduct.Text = "بروزرسانی کالا"
        '
        'PrBProduct
        '
        Me.PrBProduct.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrBProduct.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.PrBProduct.Location = New System.Drawing.Point(3, 24)
        Me.PrBProduct.Name = "PrBProduct"
        Me.PrBProduct.Size = New System.Drawing.Size(446, 34)
        Me.PrBProduct.Step = 1
        Me.PrBProduct.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PrBProduct.TabIndex = 102
        '
        'GrbCategory
        '
        Me.GrbCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbCategory.Controls.Add(Me.PrBCategory)
        Me.GrbCategory.Enabled = False
        Me.GrbCategory.Location = New System.Drawing.Point(7, 4)
        Me.GrbCategory.Name = "GrbCategory"
        Me.GrbCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbCategory.Size = New System.Drawing.Size(452, 61)
        Me.GrbCategory.TabIndex = 103
        Me.GrbCategory.TabStop = False
        Me.GrbCategory.Text = "بروزرسانی دسته بندی"
        '
        'PrBCategory
        '
        Me.PrBCategory.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrBCategory.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.PrBCategory.Location = New System.Drawing.Point(3, 24)
        Me.PrBCategory.Name = "PrBCategory"
        Me.PrBCategory.Size = New System.Drawing.Size(446, 34)
        Me.PrBCategory.Step = 1
        Me.PrBCategory.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PrBCategory.TabIndex = 102
        '
        'GrbPriceAndCount
        '
        Me.GrbPriceAndCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbPriceAndCount.Controls.Add(Me.PrBPriceAndCount)
        Me.GrbPriceAndCount.Enabled = False
        Me.GrbPriceAndCount.Location = New System.Drawing.Point(7, 202)
        Me.GrbPriceAndCount.Name = "GrbPriceAndCount"
        Me.GrbPriceAndCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbPriceAndCount.Size = New System.Drawing.Size(452, 61)
        Me.GrbPriceAndCount.TabIndex = 103
        Me.GrbPriceAndCount.TabStop = False
        Me.GrbPriceAndCount.Text = "بروزرسانی قیمت و موجودی"
        '
        'PrBPriceAndCount
        '
        Me.PrBPriceAndCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrBPriceAndCount.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.PrBPriceAndCount.Location = New System.Drawing.Point(3, 24)
        Me.PrBPriceAndCount.Name = "PrBPriceAndCount"
        Me.PrBPriceAndCount.Size = New System.Drawing.Size(446, 34)
        Me.PrBPriceAndCount.Step = 1
        Me.PrBPriceAndCount.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PrBPriceAndCount.TabIndex = 102
        '
        'GrbCategoryProductR
        '
        Me.GrbCategoryProductR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbCategoryProductR.Controls.Add(Me.PrbCategoryProductR)
        Me.GrbCategoryProductR.Enabled = False
        Me.GrbCategoryProductR.Location = New System.Drawing.Point(7, 135)
        Me.GrbCategoryProductR.Name = "GrbCategoryProductR"
        Me.GrbCategoryProductR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrbCategoryProductR.Size = New System.Drawing.Size(452, 61)
        Me.GrbCategoryProductR.TabIndex = 104
        Me.GrbCategoryProductR.TabStop = False
        Me.GrbCategoryProductR.Text = "بروزرسانی رابطه کالا و دسته بندی"
        '
        'PrbCategoryProductR
        '
        Me.PrbCategoryProductR.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrbCategoryProductR.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.PrbCategoryProductR.Location = New System.Drawing.Point(3, 24)
        Me.PrbCategoryProductR.Name = "PrbCategoryProductR"
        Me.PrbCategoryProductR.Size = New System.Drawing.Size(446, 34)
        Me.PrbCategoryProductR.Step = 1
        Me.PrbCategoryProductR.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PrbCategoryProductR.TabIndex = 102
        '
        'BtnSync
        '
        Me.BtnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSync.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSync.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSync.ForeColor = System.Drawing.Color.White
        Me.BtnSync.Location = New System.Drawing.Point(12, 279)
        Me.BtnSync.Name = "BtnSync"
        Me.BtnSync.Size = New System.Drawing.Size(145, 33)
        Me.BtnSync.TabIndex = 105
        Me.BtnSync.Text = "همگام سازی با وب سایت"
        Me.BtnSync.UseVisualStyleBackColor = False
        '
        'BtnSyncAll
        '
        Me.BtnSyncAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSyncAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSyncAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSyncAll.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSyncAll.ForeColor = System.Drawing.Color.White
        Me.BtnSyncAll.Location = New System.Drawing.Point(303, 278)
        Me.BtnSyncAll.Name = "BtnSyncAll"
        Me.BtnSyncAll.Size = New System.Drawing.Size(151, 33)
        Me.BtnSyncAll.TabIndex = 107
        Me.BtnSyncAll.Text = "بروزرسانی مشخصات کالاها"
        Me.BtnSyncAll.UseVisualStyleBackColor = False
        '
        'FrmStoreProductSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 320)
        Me.Controls.Add(Me.BtnSyncAll)
        Me.Controls.Add(Me.BtnSync)
        Me.Controls.Add(Me.GrbCategoryProductR)
        Me.Controls.Add(Me.GrbPriceAndCount)
        Me.Controls.Add(Me.GrbCategory)
        Me.Controls.Add(Me.GrbProduct)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmStoreProductSync"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "همگام سازی با وب سایت"
        Me.GrbProduct.ResumeLayout(False)
        Me.GrbCategory.ResumeLayout(False)
        Me.GrbPriceAndCount.ResumeLayout(False)
        Me.GrbCategoryProductR.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrbProduct As GroupBox
    Friend WithEvents PrBProduct As ProgressBar
    Friend WithEvents GrbCategory As GroupBox
    Friend WithEvents PrBCategory As ProgressBar
    Friend WithEvents GrbPriceAndCount As GroupBox
    Friend WithEvents GrbCategoryProductR As GroupBox
    Friend WithEvents PrbCategoryProductR As ProgressBar
    Friend WithEvents BtnSync As Button
    Friend WithEvents BtnSyncAll As Button
    Public WithEvents PrBPriceAndCount As ProgressBar
End Class
