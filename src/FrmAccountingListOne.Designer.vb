<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccountingListOne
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccountingListOne))
        Me.GBoxSanad = New System.Windows.Forms.GroupBox()
        Me.TxtSumBed = New System.Windows.Forms.TextBox()
        Me.TxtSumBes = New System.Windows.Forms.TextBox()
        Me.DGVSanadList = New System.Windows.Forms.DataGridView()
        Me.Cln_SanadNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ManualSanadNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Kol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MoeinKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescMoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DescTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_RowDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bedehkar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bestankar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GBox = New System.Windows.Forms.GroupBox()
        Me.BtnTaraz = New System.Windows.Forms.Button()
        Me.BtnOpeningSanad = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GBoxSanad.SuspendLayout()
        CType(Me.DGVSanadList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBoxSanad
        '
        Me.GBoxSanad.Controls.Add(Me.DGVSanadList)
        Me.GBoxSanad.Controls.Add(Me.TxtSumBed)
        Me.GBoxSanad.Controls.Add(Me.TxtSumBes)
        Me.GBoxSanad.Location = New System.Drawing.Point(12, 229)
        Me.GBoxSanad.Name = "GBoxSanad"
        Me.GBoxSanad.Size = New System.Drawing.Size(1184, 418)
        Me.GBoxSanad.TabIndex = 0
        Me.GBoxSanad.TabStop = False
        '
        'TxtSumBed
        '
        Me.TxtSumBed.Location = New System.Drawing.Point(108, 380)
        Me.TxtSumBed.Name = "TxtSumBed"
        Me.TxtSumBed.Size = New System.Drawing.Size(100, 29)
        Me.TxtSumBed.TabIndex = 2
        '
        'TxtSumBes
        '
        Me.TxtSumBes.Location = New System.Drawing.Point(6, 380)
        Me.TxtSumBes.Name = "TxtSumBes"
        Me.TxtSumBes.Size = New System.Drawing.Size(100, 29)
        Me.TxtSumBes.TabIndex = 1
        '
        'DGVSanadList
        '
        Me.DGVSanadList.AllowDrop = True
        Me.DGVSanadList.AllowUserToOrderColumns = True
        Me.DGVSanadList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSanadList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_SanadNumber, Me.Cln_ManualSanadNumber, Me.Cln_Date, Me.Cln_Kol, Me.Cln_DescKol, Me.Cln_MoeinKol, Me.Cln_DescMoein, Me.Cln_TafsilCode, Me.Cln_DescTafsil, Me.Cln_RowDesc, Me.Cln_Bedehkar, Me.Cln_Bestankar, Me.Cln_State})
        Me.DGVSanadList.Location = New System.Drawing.Point(6, 20)
        Me.DGVSanadList.Name = "DGVSanadList"
        Me.DGVSanadList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVSanadList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DGVSanadList.Size = New System.Drawing.Size(1172, 354)
        Me.DGVSanadList.TabIndex = 0
        '
        'Cln_SanadNumber
        '
        Me.Cln_SanadNumber.HeaderText = "ش سند"
        Me.Cln_SanadNumber.Name = "Cln_SanadNumber"
        Me.Cln_SanadNumber.Width = 80
        '
        'Cln_ManualSanadNumber
        '
        Me.Cln_ManualSanadNumber.HeaderText = "سند اولیه"
        Me.Cln_ManualSanadNumber.Name = "Cln_ManualSanadNumber"
        Me.Cln_ManualSanadNumber.Width = 80
        '
        'Cln_Date
        '
        Me.Cln_Date.DataPropertyName = "D_date"
        Me.Cln_Date.HeaderText = "تاریخ"
        Me.Cln_Date.Name = "Cln_Date"
        Me.Cln_Date.Width = 80
        '
        'Cln_Kol
        '
        Me.Cln_Kol.DataPropertyName = "idKol"
        Me.Cln_Kol.HeaderText = "کل"
        Me.Cln_Kol.Name = "Cln_Kol"
        Me.Cln_Kol.Width = 80
        '
        'Cln_DescKol
        '
        Me.Cln_DescKol.DataPropertyName = "DescKol"
        Me.Cln_DescKol.HeaderText = "شرح کل"
        Me.Cln_DescKol.Name = "Cln_DescKol"
        '
        'Cln_MoeinKol
        '
        Me.Cln_MoeinKol.DataPropertyName = "idMoein"
        Me.Cln_MoeinKol.HeaderText = "کد معین"
        Me.Cln_MoeinKol.Name = "Cln_MoeinKol"
        Me.Cln_MoeinKol.Width = 80
        '
        'Cln_DescMoein
        '
        Me.Cln_DescMoein.DataPropertyName = "DescMoein"
        Me.Cln_DescMoein.HeaderText = "شرح معین"
        Me.Cln_DescMoein.Name = "Cln_DescMoein"
        '
        'Cln_TafsilCode
        '
        Me.Cln_TafsilCode.DataPropertyName = "IdTafsil"
        Me.Cln_TafsilCode.HeaderText = "کد تفصیل"
        Me.Cln_TafsilCode.Name = "Cln_TafsilCode"
        Me.Cln_TafsilCode.Width = 80
        '
        'Cln_DescTafsil
        '
        Me.Cln_DescTafsil.DataPropertyName = "DescTafsil"
        Me.Cln_DescTafsil.HeaderText = "شرح تفصیل"
        Me.Cln_DescTafsil.Name = "Cln_DescTafsil"
        '
        'Cln_RowDesc
        '
        Me.Cln_RowDesc.DataPropertyName = "Part"
        Me.Cln_RowDesc.HeaderText = "شرح ردیف سند"
        Me.Cln_RowDesc.Name = "Cln_RowDesc"
        Me.Cln_RowDesc.Width = 145
        '
        'Cln_Bedehkar
        '
        Me.Cln_Bedehkar.DataPropertyName = "MonBed"
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Cln_Bedehkar.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_Bedehkar.HeaderText = "بدهکار"
        Me.Cln_Bedehkar.Name = "Cln_Bedehkar"
        '
        'Cln_Bestankar
        '
        Me.Cln_Bestankar.DataPropertyName = "MonBes"
        DataGridViewCellStyle2.Format = "N0"
        Me.Cln_Bestankar.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Bestankar.HeaderText = "بستانکار"
        Me.Cln_Bestankar.Name = "Cln_Bestankar"
        '
        'Cln_State
        '
        Me.Cln_State.HeaderText = "وضعیت سند"
        Me.Cln_State.Name = "Cln_State"
        Me.Cln_State.Visible = False
        '
        'GBox
        '
        Me.GBox.Controls.Add(Me.BtnOpeningSanad)
        Me.GBox.Controls.Add(Me.BtnTaraz)
        Me.GBox.Location = New System.Drawing.Point(12, 5)
        Me.GBox.Name = "GBox"
        Me.GBox.Size = New System.Drawing.Size(1184, 62)
        Me.GBox.TabIndex = 1
        Me.GBox.TabStop = False
        '
        'BtnTaraz
        '
        Me.BtnTaraz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTaraz.Location = New System.Drawing.Point(1014, 16)
        Me.BtnTaraz.Name = "BtnTaraz"
        Me.BtnTaraz.Size = New System.Drawing.Size(150, 32)
        Me.BtnTaraz.TabIndex = 2
        Me.BtnTaraz.Text = "تراز آزمایشی"
        Me.BtnTaraz.UseVisualStyleBackColor = True
        '
        'BtnOpeningSanad
        '
        Me.BtnOpeningSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOpeningSanad.Location = New System.Drawing.Point(858, 16)
        Me.BtnOpeningSanad.Name = "BtnOpeningSanad"
        Me.BtnOpeningSanad.Size = New System.Drawing.Size(150, 32)
        Me.BtnOpeningSanad.TabIndex = 3
        Me.BtnOpeningSanad.Text = "سند افتتاحیه"
        Me.BtnOpeningSanad.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1184, 159)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.UseCompatibleTextRendering = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 17)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1172, 133)
        Me.DataGridView1.TabIndex = 0
        '
        'FrmAccountingListOne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1208, 659)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GBox)
        Me.Controls.Add(Me.GBoxSanad)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmAccountingListOne"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لیست اسناد"
        Me.GBoxSanad.ResumeLayout(False)
        Me.GBoxSanad.PerformLayout()
        CType(Me.DGVSanadList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBox.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBoxSanad As System.Windows.Forms.GroupBox
    Friend WithEvents DGVSanadList As System.Windows.Forms.DataGridView
    Friend WithEvents GBox As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSumBed As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumBes As System.Windows.Forms.TextBox
    Friend WithEvents Cln_SanadNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualSanadNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Kol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MoeinKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescMoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TafsilCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescTafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RowDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Bedehkar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Bestankar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_State As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnTaraz As System.Windows.Forms.Button
    Friend WithEvents BtnOpeningSanad As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
