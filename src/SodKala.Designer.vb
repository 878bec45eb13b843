<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SodKala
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
        Me.components = New System.ComponentModel.Container()
        Me.LState = New System.Windows.Forms.Label()
        Me.LFactor = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Cln_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_GroupKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Vahed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_JozCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Fe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Darsad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MonSell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_NamAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdAnbar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ShamsiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MiladiExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KalaDisc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_EndMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SodKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadSodBuy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadSodSell = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LState
        '
        Me.LState.AutoSize = True
        Me.LState.Location = New System.Drawing.Point(161, 8)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(90, 20)
        Me.LState.TabIndex = 0
        Me.LState.Text = ""
        Me.LState.Visible = False
        '
        'LFactor
        '
        Me.LFactor.AutoSize = True
        Me.LFactor.Location = New System.Drawing.Point(161, 8)
        Me.LFactor.Name = "LFactor"
        Me.LFactor.Size = New System.Drawing.Size(90, 20)
        Me.LFactor.TabIndex = 1
        Me.LFactor.Text = ""
        Me.LFactor.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "تاریخ"
        '
        'TxtDate
        '
        Me.TxtDate.Enabled = False
        Me.TxtDate.Location = New System.Drawing.Point(45, 8)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(110, 24)
        Me.TxtDate.TabIndex = 3
        Me.TxtDate.ThisText = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(988, 400)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.Text = "کالاهای فاکتور"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Id, Me.Cln_code, Me.Cln_NamKala, Me.Cln_GroupKala, Me.Cln_Vahed, Me.Cln_KolCount, Me.Cln_JozCount, Me.Cln_Fe, Me.Cln_Darsad, Me.Cln_DarsadMon, Me.Cln_Mon, Me.Cln_MonSell, Me.Cln_NamAnbar, Me.Cln_IdAnbar, Me.Cln_Batch, Me.Cln_ShamsiExp, Me.Cln_MiladiExp, Me.Cln_KalaDisc, Me.Cln_EndMon, Me.Cln_SodKala, Me.Cln_DarsadSodBuy, Me.Cln_DarsadSodSell})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.TabIndex = 5
        '
        'Cln_Id
        '
        Me.Cln_Id.DataPropertyName = "Id"
        Me.Cln_Id.HeaderText = "ردیف"
        Me.Cln_Id.Name = "Cln_Id"
        Me.Cln_Id.Visible = False
        '
        'Cln_code
        '
        Me.Cln_code.DataPropertyName = "IdKala"
        Me.Cln_code.HeaderText = "کد کالا"
        Me.Cln_code.Name = "Cln_code"
        '
        'Cln_NamKala
        '
        Me.Cln_NamKala.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_NamKala.DataPropertyName = "NamKala"
        Me.Cln_NamKala.HeaderText = "نام کالا"
        Me.Cln_NamKala.Name = "Cln_NamKala"
        '
        'Cln_GroupKala
        '
        Me.Cln_GroupKala.DataPropertyName = "GroupKala"
        Me.Cln_GroupKala.HeaderText = "گروه کالا"
        Me.Cln_GroupKala.Name = "Cln_GroupKala"
        '
        'Cln_Vahed
        '
        Me.Cln_Vahed.DataPropertyName = "Vahed"
        Me.Cln_Vahed.HeaderText = "واحد"
        Me.Cln_Vahed.Name = "Cln_Vahed"
        '
        'Cln_KolCount
        '
        Me.Cln_KolCount.DataPropertyName = "KolCount"
        Me.Cln_KolCount.HeaderText = "تعداد"
        Me.Cln_KolCount.Name = "Cln_KolCount"
        '
        'Cln_JozCount
        '
        Me.Cln_JozCount.DataPropertyName = "JozCount"
        Me.Cln_JozCount.HeaderText = "نسبت جزء"
        Me.Cln_JozCount.Name = "Cln_JozCount"
        '
        'Cln_Fe
        '
        Me.Cln_Fe.DataPropertyName = "Fe"
        Me.Cln_Fe.HeaderText = "فی"
        Me.Cln_Fe.Name = "Cln_Fe"
        '
        'Cln_Darsad
        '
        Me.Cln_Darsad.DataPropertyName = "DarsadDiscount"
        Me.Cln_Darsad.HeaderText = "درصد تخفیف"
        Me.Cln_Darsad.Name = "Cln_Darsad"
        '
        'Cln_DarsadMon
        '
        Me.Cln_DarsadMon.DataPropertyName = "DarsadMon"
        Me.Cln_DarsadMon.HeaderText = "مبلغ تخفیف"
        Me.Cln_DarsadMon.Name = "Cln_DarsadMon"
        '
        'Cln_Mon
        '
        Me.Cln_Mon.DataPropertyName = "Mon"
        Me.Cln_Mon.HeaderText = "جمع مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        '
        'Cln_MonSell
        '
        Me.Cln_MonSell.DataPropertyName = "MonSell"
        Me.Cln_MonSell.HeaderText = "مبلغ فروش"
        Me.Cln_MonSell.Name = "Cln_MonSell"
        Me.Cln_MonSell.Visible = False
        '
        'Cln_NamAnbar
        '
        Me.Cln_NamAnbar.DataPropertyName = "NamAnbar"
        Me.Cln_NamAnbar.HeaderText = "انبار"
        Me.Cln_NamAnbar.Name = "Cln_NamAnbar"
        '
        'Cln_IdAnbar
        '
        Me.Cln_IdAnbar.DataPropertyName = "IdAnbar"
        Me.Cln_IdAnbar.HeaderText = "IdAnbar"
        Me.Cln_IdAnbar.Name = "Cln_IdAnbar"
        Me.Cln_IdAnbar.Visible = False
        '
        'Cln_Batch
        '
        Me.Cln_Batch.DataPropertyName = "Batch"
        Me.Cln_Batch.HeaderText = "بچ"
        Me.Cln_Batch.Name = "Cln_Batch"
        '
        'Cln_ShamsiExp
        '
        Me.Cln_ShamsiExp.DataPropertyName = "ShamsiExp"
        Me.Cln_ShamsiExp.HeaderText = "انقضاء(شمسی)"
        Me.Cln_ShamsiExp.Name = "Cln_ShamsiExp"
        '
        'Cln_MiladiExp
        '
        Me.Cln_MiladiExp.DataPropertyName = "MiladiExp"
        Me.Cln_MiladiExp.HeaderText = "انقضاء(میلادی)"
        Me.Cln_MiladiExp.Name = "Cln_MiladiExp"
        '
        'Cln_KalaDisc
        '
        Me.Cln_KalaDisc.DataPropertyName = "KalaDisc"
        Me.Cln_KalaDisc.HeaderText = "توضیحات"
        Me.Cln_KalaDisc.Name = "Cln_KalaDisc"
        '
        'Cln_EndMon
        '
        Me.Cln_EndMon.DataPropertyName = "EndMon"
        Me.Cln_EndMon.HeaderText = "جمع مبلغ تمام شده"
        Me.Cln_EndMon.Name = "Cln_EndMon"
        '
        'Cln_SodKala
        '
        Me.Cln_SodKala.DataPropertyName = "Sodkala"
        Me.Cln_SodKala.HeaderText = "سود کالا"
        Me.Cln_SodKala.Name = "Cln_SodKala"
        '
        'Cln_DarsadSodBuy
        '
        Me.Cln_DarsadSodBuy.DataPropertyName = "DarsadSodBuy"
        Me.Cln_DarsadSodBuy.HeaderText = "% سود از خرید"
        Me.Cln_DarsadSodBuy.Name = "Cln_DarsadSodBuy"
        '
        'Cln_DarsadSodSell
        '
        Me.Cln_DarsadSodSell.DataPropertyName = "DarsadSodSell"
        Me.Cln_DarsadSodSell.HeaderText = "% سود از فروش"
        Me.Cln_DarsadSodSell.Name = "Cln_DarsadSodSell"
        '
        'SodKala
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 446)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtDate)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.LFactor)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Name = "SodKala"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سود کالا"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents LFactor As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonSell As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NamAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KalaDisc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_EndMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SodKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadSodBuy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadSodSell As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
