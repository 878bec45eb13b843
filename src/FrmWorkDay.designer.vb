<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWorkDay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWorkDay))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FarsiDate2 = New FarsiDate.FarsiDate()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Cln_Shanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_YekShanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DoShanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SeShanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Chharshanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_PanjShanbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Jome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(675, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 21)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "تاریخ شروع :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(680, 90)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 21)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "تاریخ پایان :"
        '
        'FarsiDate2
        '
        Me.FarsiDate2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate2.Location = New System.Drawing.Point(6, 82)
        Me.FarsiDate2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate2.Name = "FarsiDate2"
        Me.FarsiDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate2.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate2.TabIndex = 43
        Me.FarsiDate2.ThisText = Nothing
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(6, 30)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate1.TabIndex = 42
        Me.FarsiDate1.ThisText = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.FarsiDate2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(761, 451)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Shanbe, Me.Cln_YekShanbe, Me.Cln_DoShanbe, Me.Cln_SeShanbe, Me.Cln_Chharshanbe, Me.Cln_PanjShanbe, Me.Cln_Jome})
        Me.DataGridView1.Location = New System.Drawing.Point(7, 144)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(748, 294)
        Me.DataGridView1.TabIndex = 44
        '
        'Cln_Shanbe
        '
        Me.Cln_Shanbe.HeaderText = "شنبه"
        Me.Cln_Shanbe.Name = "Cln_Shanbe"
        Me.Cln_Shanbe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cln_Shanbe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cln_YekShanbe
        '
        Me.Cln_YekShanbe.HeaderText = "یکشنبه"
        Me.Cln_YekShanbe.Name = "Cln_YekShanbe"
        Me.Cln_YekShanbe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cln_DoShanbe
        '
        Me.Cln_DoShanbe.HeaderText = "دوشنبه"
        Me.Cln_DoShanbe.Name = "Cln_DoShanbe"
        Me.Cln_DoShanbe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cln_SeShanbe
        '
        Me.Cln_SeShanbe.HeaderText = "سه شنبه"
        Me.Cln_SeShanbe.Name = "Cln_SeShanbe"
        Me.Cln_SeShanbe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cln_Chharshanbe
        '
        Me.Cln_Chharshanbe.HeaderText = "چهارشنبه"
        Me.Cln_Chharshanbe.Name = "Cln_Chharshanbe"
        Me.Cln_Chharshanbe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cln_PanjShanbe
        '
        Me.Cln_PanjShanbe.HeaderText = "پنجشنبه"
        Me.Cln_PanjShanbe.Name = "Cln_PanjShanbe"
        '
        'Cln_Jome
        '
        Me.Cln_Jome.HeaderText = "جمعه"
        Me.Cln_Jome.Name = "Cln_Jome"
        '
        'FrmWorkDay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 461)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmWorkDay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "روزهای کاری"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Public WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Shanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_YekShanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DoShanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SeShanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Chharshanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PanjShanbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Jome As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
