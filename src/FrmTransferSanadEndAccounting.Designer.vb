Partial Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferSanadEndAccounting))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnStoreSync = New System.Windows.Forms.Button()
        Me.LblPercent2 = New System.Windows.Forms.Label()
        Me.ProgBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblPercent = New System.Windows.Forms.Label()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.LblShowSendSanad = New System.Windows.Forms.Label()
        Me.GpBoxTaxPeriod = New System.Windows.Forms.GroupBox()
        Me.CmbPeriod = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbAccount = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Btn_ListErorrTransfer = New System.Windows.Forms.Button()
        Me.LblCount_Erorr = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LblCount_Wait = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ChkAllCurrent = New System.Windows.Forms.CheckBox()
        Me.DGVTransfer = New System.Windows.Forms.DataGridView()
        Me.Cln_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TypeSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CountTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ErrorCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Progress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Statuse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DeleteCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DeleteTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DeleteDone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.LblCount_InProcess = New System.Windows.Forms.Label()
        Me.Btn_ListDoneTransfer = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblCount_Done = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblCount_All = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Btn_ListError_deletion = New System.Windows.Forms.Button()
        Me.LblCount_ErorrDelete = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnDeleteAllSanad = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LblCount_Deleted = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GpBoxTaxPeriod.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGVTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.BtnStoreSync)
        Me.GroupBox1.Controls.Add(Me.LblPercent2)
        Me.GroupBox1.Controls.Add(Me.ProgBar2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LblPercent)
        Me.GroupBox1.Controls.Add(Me.ProgBar)
        Me.GroupBox1.Controls.Add(Me.LblShowSendSanad)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(886, 100)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        'BtnStoreSync
        Me.BtnStoreSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStoreSync.BackColor = System.Drawing.Color.Transparent
        Me.BtnStoreSync.BackgroundImage = CType(resources.GetObject("BtnStoreSync.BackgroundImage"), System.Drawing.Image)
        Me.BtnStoreSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnStoreSync.FlatAppearance.BorderSize = 0
        Me.BtnStoreSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStoreSync.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnStoreSync.Location = New System.Drawing.Point(8, 23)
        Me.BtnStoreSync.Name = "BtnStoreSync"
        Me.BtnStoreSync.Size = New System.Drawing.Size(72, 64)
        Me.BtnStoreSync.TabIndex = 22
        Me.BtnStoreSync.UseVisualStyleBackColor = False
        'LblPercent2
        Me.LblPercent2.AutoSize = True
        Me.LblPercent2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblPercent2.ForeColor = System.Drawing.Color.Blue
        Me.LblPercent2.Location = New System.Drawing.Point(825, 75)
        Me.LblPercent2.Name = "LblPercent2"
        Me.LblPercent2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPercent2.Size = New System.Drawing.Size(37, 19)
        Me.LblPercent2.TabIndex = 111
        Me.LblPercent2.Text = "0 %"
        Me.LblPercent2.Visible = False
        'ProgBar2
        Me.ProgBar2.Location = New System.Drawing.Point(99, 77)
        Me.ProgBar2.Name = "ProgBar2"
        Me.ProgBar2.Size = New System.Drawing.Size(701, 15)
        Me.ProgBar2.TabIndex = 110
        Me.ProgBar2.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(92, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 19)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "لطفا منتظر بمانید عملیات در حال انجام است  . . ."
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(89, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 27)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "انتقال اسناد به دوره مالی"
        'LblPercent
        Me.LblPercent.AutoSize = True
        Me.LblPercent.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblPercent.ForeColor = System.Drawing.Color.Blue
        Me.LblPercent.Location = New System.Drawing.Point(825, 49)
        Me.LblPercent.Name = "LblPercent"
        Me.LblPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPercent.Size = New System.Drawing.Size(37, 19)
        Me.LblPercent.TabIndex = 1
        Me.LblPercent.Text = "0 %"
        'ProgBar
        Me.ProgBar.Location = New System.Drawing.Point(100, 52)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(701, 15)
        Me.ProgBar.TabIndex = 21
        'LblShowSendSanad
        Me.LblShowSendSanad.AutoSize = True
        Me.LblShowSendSanad.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblShowSendSanad.ForeColor = System.Drawing.Color.DimGray
        Me.LblShowSendSanad.Location = New System.Drawing.Point(405, 28)
        Me.LblShowSendSanad.Name = "LblShowSendSanad"
        Me.LblShowSendSanad.Size = New System.Drawing.Size(101, 19)
        Me.LblShowSendSanad.TabIndex = 20
        Me.LblShowSendSanad.Text = "در حال انتقال فاکتور ها"
        'GpBoxTaxPeriod
        Me.GpBoxTaxPeriod.Controls.Add(Me.CmbPeriod)
        Me.GpBoxTaxPeriod.Controls.Add(Me.Label2)
        Me.GpBoxTaxPeriod.Controls.Add(Me.CmbAccount)
        Me.GpBoxTaxPeriod.Controls.Add(Me.Label3)
        Me.GpBoxTaxPeriod.Location = New System.Drawing.Point(34, 112)
        Me.GpBoxTaxPeriod.Name = "GpBoxTaxPeriod"
        Me.GpBoxTaxPeriod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GpBoxTaxPeriod.Size = New System.Drawing.Size(201, 92)
        Me.GpBoxTaxPeriod.TabIndex = 109
        Me.GpBoxTaxPeriod.TabStop = False
        Me.GpBoxTaxPeriod.Text = "دوره مالیاتی مقصد"
        Me.GpBoxTaxPeriod.Visible = False
        'CmbPeriod
        Me.CmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPeriod.FormattingEnabled = True
        Me.CmbPeriod.Location = New System.Drawing.Point(7, 55)
        Me.CmbPeriod.Name = "CmbPeriod"
        Me.CmbPeriod.Size = New System.Drawing.Size(119, 32)
        Me.CmbPeriod.TabIndex = 109
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 24)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "دوره مالی"
        'CmbAccount
        Me.CmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAccount.FormattingEnabled = True
        Me.CmbAccount.Location = New System.Drawing.Point(7, 16)
        Me.CmbAccount.Name = "CmbAccount"
        Me.CmbAccount.Size = New System.Drawing.Size(119, 32)
        Me.CmbAccount.TabIndex = 109
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(129, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "نام حسابداری"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Btn_ListErorrTransfer)
        Me.GroupBox3.Controls.Add(Me.LblCount_Erorr)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(642, 99)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(122, 70)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        'Btn_ListErorrTransfer
        Me.Btn_ListErorrTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_ListErorrTransfer.BackColor = System.Drawing.Color.Transparent
        Me.Btn_ListErorrTransfer.BackgroundImage = CType(resources.GetObject("Btn_ListErorrTransfer.BackgroundImage"), System.Drawing.Image)
        Me.Btn_ListErorrTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn_ListErorrTransfer.FlatAppearance.BorderSize = 0
        Me.Btn_ListErorrTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ListErorrTransfer.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_ListErorrTransfer.Location = New System.Drawing.Point(5, 20)
        Me.Btn_ListErorrTransfer.Name = "Btn_ListErorrTransfer"
        Me.Btn_ListErorrTransfer.Size = New System.Drawing.Size(38, 37)
        Me.Btn_ListErorrTransfer.TabIndex = 25
        Me.Btn_ListErorrTransfer.UseVisualStyleBackColor = False
        'LblCount_Erorr
        Me.LblCount_Erorr.AutoSize = True
        Me.LblCount_Erorr.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_Erorr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCount_Erorr.Location = New System.Drawing.Point(77, 20)
        Me.LblCount_Erorr.Name = "LblCount_Erorr"
        Me.LblCount_Erorr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_Erorr.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_Erorr.TabIndex = 4
        Me.LblCount_Erorr.Text = "0"
        'Label8
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(50, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 24)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "خطا انتقال"
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.LblCount_Wait)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox4.Location = New System.Drawing.Point(387, 99)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(119, 70)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(50, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 24)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "در انتظار"
        'Button3
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(4, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 40)
        Me.Button3.TabIndex = 25
        Me.Button3.UseVisualStyleBackColor = False
        'LblCount_Wait
        Me.LblCount_Wait.AutoSize = True
        Me.LblCount_Wait.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_Wait.ForeColor = System.Drawing.Color.Orange
        Me.LblCount_Wait.Location = New System.Drawing.Point(75, 20)
        Me.LblCount_Wait.Name = "LblCount_Wait"
        Me.LblCount_Wait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_Wait.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_Wait.TabIndex = 4
        Me.LblCount_Wait.Text = "0"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.RichTextBox1)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox7.Location = New System.Drawing.Point(10, 558)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(878, 114)
        Me.GroupBox7.TabIndex = 26
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "آخرین پیام ها"
        'RichTextBox1
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 25)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(872, 95)
        Me.RichTextBox1.TabIndex = 30
        Me.RichTextBox1.Text = ""
        'BtnCancel
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.BackColor = System.Drawing.Color.White
        Me.BtnCancel.BackgroundImage = CType(resources.GetObject("BtnCancel.BackgroundImage"), System.Drawing.Image)
        Me.BtnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.Location = New System.Drawing.Point(20, 683)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(99, 30)
        Me.BtnCancel.TabIndex = 30
        Me.BtnCancel.Text = "          لغو عملیات"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = False
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.ChkAllCurrent)
        Me.GroupBox8.Controls.Add(Me.DGVTransfer)
        Me.GroupBox8.Controls.Add(Me.GpBoxTaxPeriod)
        Me.GroupBox8.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(11, 168)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(881, 389)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "عملیات"
        'ChkAllCurrent
        Me.ChkAllCurrent.AutoSize = True
        Me.ChkAllCurrent.Location = New System.Drawing.Point(427, 544)
        Me.ChkAllCurrent.Name = "ChkAllCurrent"
        Me.ChkAllCurrent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAllCurrent.Size = New System.Drawing.Size(51, 28)
        Me.ChkAllCurrent.TabIndex = 1
        Me.ChkAllCurrent.Text = "همه"
        Me.ChkAllCurrent.UseVisualStyleBackColor = True
        'DGVTransfer
        Me.DGVTransfer.AllowUserToAddRows = False
        Me.DGVTransfer.AllowUserToDeleteRows = False
        Me.DGVTransfer.BackgroundColor = System.Drawing.Color.White
        Me.DGVTransfer.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGVTransfer.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTransfer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVTransfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTransfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_Type, Me.Cln_TypeSanad, Me.Cln_Category, Me.Cln_CountTotal, Me.Cln_ErrorCount, Me.Cln_Progress, Me.Cln_Statuse, Me.Cln_DeleteCount, Me.Cln_DeleteTotal, Me.Cln_DeleteDone})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVTransfer.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVTransfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVTransfer.EnableHeadersVisualStyles = False
        Me.DGVTransfer.GridColor = System.Drawing.Color.White
        Me.DGVTransfer.Location = New System.Drawing.Point(3, 27)
        Me.DGVTransfer.MultiSelect = False
        Me.DGVTransfer.Name = "DGVTransfer"
        Me.DGVTransfer.ReadOnly = True
        Me.DGVTransfer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGVTransfer.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVTransfer.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.GhostWhite
        Me.DGVTransfer.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVTransfer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVTransfer.Size = New System.Drawing.Size(875, 359)
        Me.DGVTransfer.TabIndex = 0
        'Cln_Type
        Me.Cln_Type.DataPropertyName = "Type"
        Me.Cln_Type.HeaderText = "Type"
        Me.Cln_Type.Name = "Cln_Type"
        Me.Cln_Type.ReadOnly = True
        Me.Cln_Type.Visible = False
        'Cln_TypeSanad
        Me.Cln_TypeSanad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cln_TypeSanad.DataPropertyName = "TypeSanad"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_TypeSanad.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_TypeSanad.HeaderText = "نوع سند"
        Me.Cln_TypeSanad.Name = "Cln_TypeSanad"
        Me.Cln_TypeSanad.ReadOnly = True
        'Cln_Category
        Me.Cln_Category.DataPropertyName = "Category"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_Category.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_Category.HeaderText = "دسته بندی"
        Me.Cln_Category.Name = "Cln_Category"
        Me.Cln_Category.ReadOnly = True
        Me.Cln_Category.Width = 145
        'Cln_CountTotal
        Me.Cln_CountTotal.DataPropertyName = "CountTotal"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cln_CountTotal.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_CountTotal.HeaderText = "انتقال(انجام شده / کل)"
        Me.Cln_CountTotal.Name = "Cln_CountTotal"
        Me.Cln_CountTotal.ReadOnly = True
        Me.Cln_CountTotal.Width = 115
        'Cln_ErrorCount
        Me.Cln_ErrorCount.DataPropertyName = "ErrorCount"
        Me.Cln_ErrorCount.HeaderText = "خطا"
        Me.Cln_ErrorCount.Name = "Cln_ErrorCount"
        Me.Cln_ErrorCount.ReadOnly = True
        Me.Cln_ErrorCount.Width = 50
        'Cln_Progress
        Me.Cln_Progress.DataPropertyName = "Progress"
        Me.Cln_Progress.HeaderText = "پیشرفت%"
        Me.Cln_Progress.Name = "Cln_Progress"
        Me.Cln_Progress.ReadOnly = True
        Me.Cln_Progress.Width = 85
        'Cln_Statuse
        Me.Cln_Statuse.DataPropertyName = "Statuse"
        Me.Cln_Statuse.HeaderText = "وضعیت"
        Me.Cln_Statuse.Name = "Cln_Statuse"
        Me.Cln_Statuse.ReadOnly = True
        Me.Cln_Statuse.Width = 115
        'Cln_DeleteCount
        Me.Cln_DeleteCount.DataPropertyName = "DeleteCount"
        Me.Cln_DeleteCount.HeaderText = "پاکسازی (انجام شده / کل)"
        Me.Cln_DeleteCount.Name = "Cln_DeleteCount"
        Me.Cln_DeleteCount.ReadOnly = True
        Me.Cln_DeleteCount.Width = 135
        'Cln_DeleteTotal
        Me.Cln_DeleteTotal.DataPropertyName = "DeleteTotal"
        Me.Cln_DeleteTotal.HeaderText = "DeleteTotal"
        Me.Cln_DeleteTotal.Name = "Cln_DeleteTotal"
        Me.Cln_DeleteTotal.ReadOnly = True
        Me.Cln_DeleteTotal.Visible = False
        'Cln_DeleteDone
        Me.Cln_DeleteDone.DataPropertyName = "DeleteDone"
        Me.Cln_DeleteDone.HeaderText = "DeleteDone"
        Me.Cln_DeleteDone.Name = "Cln_DeleteDone"
        Me.Cln_DeleteDone.ReadOnly = True
        Me.Cln_DeleteDone.Visible = False
        'Button6
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.BackgroundImage = CType(resources.GetObject("Button6.BackgroundImage"), System.Drawing.Image)
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button6.Location = New System.Drawing.Point(859, 683)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 29)
        Me.Button6.TabIndex = 27
        Me.Button6.UseVisualStyleBackColor = False
        'Label15
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(771, 690)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 19)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "زمان سپری شده"
        'LblTime
        Me.LblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTime.AutoSize = True
        Me.LblTime.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblTime.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblTime.Location = New System.Drawing.Point(696, 691)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(66, 17)
        Me.LblTime.TabIndex = 33
        Me.LblTime.Text = "00:01:25"
        'LblCount_InProcess
        Me.LblCount_InProcess.AutoSize = True
        Me.LblCount_InProcess.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_InProcess.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblCount_InProcess.Location = New System.Drawing.Point(83, 22)
        Me.LblCount_InProcess.Name = "LblCount_InProcess"
        Me.LblCount_InProcess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_InProcess.Size = New System.Drawing.Size(25, 19)
        Me.LblCount_InProcess.TabIndex = 4
        Me.LblCount_InProcess.Text = "10"
        'Btn_ListDoneTransfer
        Me.Btn_ListDoneTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_ListDoneTransfer.BackColor = System.Drawing.Color.Transparent
        Me.Btn_ListDoneTransfer.BackgroundImage = CType(resources.GetObject("Btn_ListDoneTransfer.BackgroundImage"), System.Drawing.Image)
        Me.Btn_ListDoneTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn_ListDoneTransfer.FlatAppearance.BorderSize = 0
        Me.Btn_ListDoneTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ListDoneTransfer.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_ListDoneTransfer.Location = New System.Drawing.Point(3, 19)
        Me.Btn_ListDoneTransfer.Name = "Btn_ListDoneTransfer"
        Me.Btn_ListDoneTransfer.Size = New System.Drawing.Size(37, 40)
        Me.Btn_ListDoneTransfer.TabIndex = 25
        Me.Btn_ListDoneTransfer.UseVisualStyleBackColor = False
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(46, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 24)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "در حال انجام"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Btn_ListDoneTransfer)
        Me.GroupBox5.Controls.Add(Me.LblCount_InProcess)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox5.Location = New System.Drawing.Point(259, 99)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        'LblCount_Done
        Me.LblCount_Done.AutoSize = True
        Me.LblCount_Done.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_Done.ForeColor = System.Drawing.Color.Green
        Me.LblCount_Done.Location = New System.Drawing.Point(65, 21)
        Me.LblCount_Done.Name = "LblCount_Done"
        Me.LblCount_Done.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_Done.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_Done.TabIndex = 4
        Me.LblCount_Done.Text = "0"
        'Button5
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(3, 20)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(39, 39)
        Me.Button5.TabIndex = 25
        Me.Button5.UseVisualStyleBackColor = False
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(40, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 24)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "انجام شده"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.LblCount_Done)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox6.Location = New System.Drawing.Point(136, 99)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(120, 70)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        'Label5
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(55, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 24)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "کل اسناد"
        'LblCount_All
        Me.LblCount_All.AutoSize = True
        Me.LblCount_All.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_All.ForeColor = System.Drawing.Color.DarkMagenta
        Me.LblCount_All.Location = New System.Drawing.Point(67, 20)
        Me.LblCount_All.Name = "LblCount_All"
        Me.LblCount_All.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_All.Size = New System.Drawing.Size(53, 19)
        Me.LblCount_All.TabIndex = 4
        Me.LblCount_All.Text = "12,450"
        'Button1
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(4, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 40)
        Me.Button1.TabIndex = 25
        Me.Button1.UseVisualStyleBackColor = False
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.LblCount_All)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(767, 99)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(124, 70)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.Btn_ListError_deletion)
        Me.GroupBox9.Controls.Add(Me.LblCount_ErorrDelete)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox9.Location = New System.Drawing.Point(508, 99)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(131, 70)
        Me.GroupBox9.TabIndex = 27
        Me.GroupBox9.TabStop = False
        'Btn_ListError_deletion
        Me.Btn_ListError_deletion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_ListError_deletion.BackColor = System.Drawing.Color.Transparent
        Me.Btn_ListError_deletion.BackgroundImage = CType(resources.GetObject("Btn_ListError_deletion.BackgroundImage"), System.Drawing.Image)
        Me.Btn_ListError_deletion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn_ListError_deletion.FlatAppearance.BorderSize = 0
        Me.Btn_ListError_deletion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ListError_deletion.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_ListError_deletion.Location = New System.Drawing.Point(3, 17)
        Me.Btn_ListError_deletion.Name = "Btn_ListError_deletion"
        Me.Btn_ListError_deletion.Size = New System.Drawing.Size(40, 40)
        Me.Btn_ListError_deletion.TabIndex = 25
        Me.Btn_ListError_deletion.UseVisualStyleBackColor = False
        'LblCount_ErorrDelete
        Me.LblCount_ErorrDelete.AutoSize = True
        Me.LblCount_ErorrDelete.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_ErorrDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCount_ErorrDelete.Location = New System.Drawing.Point(87, 20)
        Me.LblCount_ErorrDelete.Name = "LblCount_ErorrDelete"
        Me.LblCount_ErorrDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_ErorrDelete.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_ErorrDelete.TabIndex = 4
        Me.LblCount_ErorrDelete.Text = "0"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(43, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(75, 24)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "خطا پاکسازی"
        'BtnDeleteAllSanad
        Me.BtnDeleteAllSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteAllSanad.BackColor = System.Drawing.Color.White
        Me.BtnDeleteAllSanad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDeleteAllSanad.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDeleteAllSanad.Location = New System.Drawing.Point(130, 683)
        Me.BtnDeleteAllSanad.Name = "BtnDeleteAllSanad"
        Me.BtnDeleteAllSanad.Size = New System.Drawing.Size(171, 31)
        Me.BtnDeleteAllSanad.TabIndex = 34
        Me.BtnDeleteAllSanad.Text = "پاکسازی اسناد انتقال داده شده "
        Me.BtnDeleteAllSanad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDeleteAllSanad.UseVisualStyleBackColor = False
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Controls.Add(Me.LblCount_Deleted)
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox10.Location = New System.Drawing.Point(7, 99)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox10.TabIndex = 30
        Me.GroupBox10.TabStop = False
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(30, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 24)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "پاکسازی شده"
        'Button2
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(1, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 35)
        Me.Button2.TabIndex = 25
        Me.Button2.UseVisualStyleBackColor = False
        'LblCount_Deleted
        Me.LblCount_Deleted.AutoSize = True
        Me.LblCount_Deleted.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblCount_Deleted.ForeColor = System.Drawing.Color.Green
        Me.LblCount_Deleted.Location = New System.Drawing.Point(65, 21)
        Me.LblCount_Deleted.Name = "LblCount_Deleted"
        Me.LblCount_Deleted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCount_Deleted.Size = New System.Drawing.Size(17, 19)
        Me.LblCount_Deleted.TabIndex = 4
        Me.LblCount_Deleted.Text = "0"
        'FrmTransferSanadEndAccounting
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(901, 716)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnDeleteAllSanad)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.LblTime)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmTransferSanadEndAccounting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "انتقال اسناد ( بستن دوره با تاریخ)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GpBoxTaxPeriod.ResumeLayout(False)
        Me.GpBoxTaxPeriod.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DGVTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
