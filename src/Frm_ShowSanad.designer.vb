<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ShowSanad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShowSanad))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkShowKolInSanad = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDayCounter = New System.Windows.Forms.TextBox()
        Me.LblDayCounter = New System.Windows.Forms.Label()
        Me.txt_SubHeading = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdBtnDaem = New System.Windows.Forms.RadioButton()
        Me.RdBtnMoaghat = New System.Windows.Forms.RadioButton()
        Me.RdBtnPishNevis = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.Id = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Desc = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnEditSanad = New System.Windows.Forms.Button()
        Me.LblDifBes = New System.Windows.Forms.Label()
        Me.LblDifBed = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Cln_idTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MoeinRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MoeinName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ArticleDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCenter1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CenterName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCenter2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CenterName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StateSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubHeading1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdManualSanad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_id1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SanadType1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdRelation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DayCounterSanad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Insert_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_KolName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SanadDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBes = New System.Windows.Forms.TextBox()
        Me.TxtDifBedBes = New System.Windows.Forms.TextBox()
        Me.TxtBed = New System.Windows.Forms.TextBox()
        Me.LblBes = New System.Windows.Forms.Label()
        Me.LblBed = New System.Windows.Forms.Label()
        Me.TxtIdSanadEdit = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkShowKolInSanad)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtDayCounter)
        Me.GroupBox2.Controls.Add(Me.LblDayCounter)
        Me.GroupBox2.Controls.Add(Me.txt_SubHeading)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtDate)
        Me.GroupBox2.Controls.Add(Me.Id)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Txt_Desc)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1215, 145)
        Me.GroupBox2.TabIndex = 79
        Me.GroupBox2.TabStop = False
        '
        'ChkShowKolInSanad
        '
        Me.ChkShowKolInSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkShowKolInSanad.AutoSize = True
        Me.ChkShowKolInSanad.Location = New System.Drawing.Point(422, 68)
        Me.ChkShowKolInSanad.Name = "ChkShowKolInSanad"
        Me.ChkShowKolInSanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShowKolInSanad.Size = New System.Drawing.Size(105, 25)
        Me.ChkShowKolInSanad.TabIndex = 83
        Me.ChkShowKolInSanad.Text = "نمایش سطح کل"
        Me.ChkShowKolInSanad.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(1151, 104)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 21)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "شرح سند"
        '
        'TxtDayCounter
        '
        Me.TxtDayCounter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDayCounter.Enabled = False
        Me.TxtDayCounter.Location = New System.Drawing.Point(875, 24)
        Me.TxtDayCounter.Name = "TxtDayCounter"
        Me.TxtDayCounter.Size = New System.Drawing.Size(85, 29)
        Me.TxtDayCounter.TabIndex = 81
        Me.TxtDayCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblDayCounter
        '
        Me.LblDayCounter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDayCounter.AutoSize = True
        Me.LblDayCounter.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblDayCounter.Location = New System.Drawing.Point(967, 27)
        Me.LblDayCounter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDayCounter.Name = "LblDayCounter"
        Me.LblDayCounter.Size = New System.Drawing.Size(72, 21)
        Me.LblDayCounter.TabIndex = 80
        Me.LblDayCounter.Text = "شماره روزانه"
        '
        'txt_SubHeading
        '
        Me.txt_SubHeading.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_SubHeading.BackColor = System.Drawing.SystemColors.Window
        Me.txt_SubHeading.Enabled = False
        Me.txt_SubHeading.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_SubHeading.Location = New System.Drawing.Point(1047, 55)
        Me.txt_SubHeading.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_SubHeading.MaxLength = 20
        Me.txt_SubHeading.Name = "txt_SubHeading"
        Me.txt_SubHeading.ShortcutsEnabled = False
        Me.txt_SubHeading.Size = New System.Drawing.Size(85, 29)
        Me.txt_SubHeading.TabIndex = 78
        Me.txt_SubHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.Location = New System.Drawing.Point(1140, 57)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "شماره فرعی"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RdBtnDaem)
        Me.GroupBox1.Controls.Add(Me.RdBtnMoaghat)
        Me.GroupBox1.Controls.Add(Me.RdBtnPishNevis)
        Me.GroupBox1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(534, 24)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(330, 69)
        Me.GroupBox1.TabIndex = 73
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "وضعیت سند"
        '
        'RdBtnDaem
        '
        Me.RdBtnDaem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdBtnDaem.AutoSize = True
        Me.RdBtnDaem.Location = New System.Drawing.Point(25, 30)
        Me.RdBtnDaem.Margin = New System.Windows.Forms.Padding(4)
        Me.RdBtnDaem.Name = "RdBtnDaem"
        Me.RdBtnDaem.Size = New System.Drawing.Size(48, 25)
        Me.RdBtnDaem.TabIndex = 0
        Me.RdBtnDaem.TabStop = True
        Me.RdBtnDaem.Text = "دائم"
        Me.RdBtnDaem.UseVisualStyleBackColor = True
        '
        'RdBtnMoaghat
        '
        Me.RdBtnMoaghat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdBtnMoaghat.AutoSize = True
        Me.RdBtnMoaghat.Location = New System.Drawing.Point(120, 30)
        Me.RdBtnMoaghat.Margin = New System.Windows.Forms.Padding(4)
        Me.RdBtnMoaghat.Name = "RdBtnMoaghat"
        Me.RdBtnMoaghat.Size = New System.Drawing.Size(57, 25)
        Me.RdBtnMoaghat.TabIndex = 0
        Me.RdBtnMoaghat.TabStop = True
        Me.RdBtnMoaghat.Text = "موقت"
        Me.RdBtnMoaghat.UseVisualStyleBackColor = True
        '
        'RdBtnPishNevis
        '
        Me.RdBtnPishNevis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdBtnPishNevis.AutoSize = True
        Me.RdBtnPishNevis.Checked = True
        Me.RdBtnPishNevis.Location = New System.Drawing.Point(226, 30)
        Me.RdBtnPishNevis.Margin = New System.Windows.Forms.Padding(4)
        Me.RdBtnPishNevis.Name = "RdBtnPishNevis"
        Me.RdBtnPishNevis.Size = New System.Drawing.Size(80, 25)
        Me.RdBtnPishNevis.TabIndex = 0
        Me.RdBtnPishNevis.TabStop = True
        Me.RdBtnPishNevis.Text = "پیش نویس"
        Me.RdBtnPishNevis.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(1004, 58)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 21)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "تاریخ"
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Enabled = False
        Me.TxtDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDate.Location = New System.Drawing.Point(875, 55)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(85, 29)
        Me.TxtDate.TabIndex = 72
        Me.TxtDate.ThisText = Nothing
        '
        'Id
        '
        Me.Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Id.BackColor = System.Drawing.SystemColors.Window
        Me.Id.Enabled = False
        Me.Id.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Id.Location = New System.Drawing.Point(1047, 24)
        Me.Id.Margin = New System.Windows.Forms.Padding(4)
        Me.Id.MaxLength = 20
        Me.Id.Name = "Id"
        Me.Id.ShortcutsEnabled = False
        Me.Id.Size = New System.Drawing.Size(85, 29)
        Me.Id.TabIndex = 75
        Me.Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(1144, 27)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 21)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "شماره سند"
        '
        'Txt_Desc
        '
        Me.Txt_Desc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Desc.Enabled = False
        Me.Txt_Desc.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Txt_Desc.Location = New System.Drawing.Point(7, 101)
        Me.Txt_Desc.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_Desc.Name = "Txt_Desc"
        Me.Txt_Desc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txt_Desc.Size = New System.Drawing.Size(1125, 29)
        Me.Txt_Desc.TabIndex = 74
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BtnEditSanad)
        Me.GroupBox3.Controls.Add(Me.LblDifBes)
        Me.GroupBox3.Controls.Add(Me.LblDifBed)
        Me.GroupBox3.Controls.Add(Me.Dgv1)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TxtBes)
        Me.GroupBox3.Controls.Add(Me.TxtDifBedBes)
        Me.GroupBox3.Controls.Add(Me.TxtBed)
        Me.GroupBox3.Controls.Add(Me.LblBes)
        Me.GroupBox3.Controls.Add(Me.LblBed)
        Me.GroupBox3.Controls.Add(Me.TxtIdSanadEdit)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 157)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1216, 416)
        Me.GroupBox3.TabIndex = 80
        Me.GroupBox3.TabStop = False
        '
        'BtnEditSanad
        '
        Me.BtnEditSanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEditSanad.Location = New System.Drawing.Point(1108, 384)
        Me.BtnEditSanad.Name = "BtnEditSanad"
        Me.BtnEditSanad.Size = New System.Drawing.Size(100, 26)
        Me.BtnEditSanad.TabIndex = 90
        Me.BtnEditSanad.Text = "لیست اسناد"
        Me.BtnEditSanad.UseVisualStyleBackColor = True
        '
        'LblDifBes
        '
        Me.LblDifBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblDifBes.AutoSize = True
        Me.LblDifBes.ForeColor = System.Drawing.Color.Blue
        Me.LblDifBes.Location = New System.Drawing.Point(441, 384)
        Me.LblDifBes.Name = "LblDifBes"
        Me.LblDifBes.Size = New System.Drawing.Size(42, 21)
        Me.LblDifBes.TabIndex = 89
        Me.LblDifBes.Text = "بستکار"
        '
        'LblDifBed
        '
        Me.LblDifBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblDifBed.AutoSize = True
        Me.LblDifBed.ForeColor = System.Drawing.Color.Red
        Me.LblDifBed.Location = New System.Drawing.Point(440, 384)
        Me.LblDifBed.Name = "LblDifBed"
        Me.LblDifBed.Size = New System.Drawing.Size(43, 21)
        Me.LblDifBed.TabIndex = 88
        Me.LblDifBed.Text = "بدهکار"
        '
        'Dgv1
        '
        Me.Dgv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_idTafsil, Me.Cln_TafsilName, Me.Cln_MoeinRef, Me.Cln_MoeinName, Me.Cln_ArticleDesc, Me.Cln_Refrence, Me.Cln_Bed, Me.Cln_Bes, Me.Cln_FollowUpID, Me.Cln_FollowUpDate, Me.Cln_IdCenter1, Me.Cln_CenterName1, Me.Cln_IdCenter2, Me.Cln_CenterName2, Me.Cln_StateSanad, Me.Cln_D_Date, Me.Cln_SubHeading1, Me.Cln_IdManualSanad1, Me.Cln_id1, Me.Cln_SanadType1, Me.Cln_IdRelation, Me.Cln_DayCounterSanad1, Me.Insert_type, Me.Cln_IdGroup, Me.Cln_IdKol, Me.Cln_KolName, Me.Cln_StatusOnBalanceSheet, Me.SanadDesc, Me.Cln_Idmoein})
        Me.Dgv1.Location = New System.Drawing.Point(7, 18)
        Me.Dgv1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Dgv1.Size = New System.Drawing.Size(1202, 356)
        Me.Dgv1.TabIndex = 81
        '
        'Cln_idTafsil
        '
        Me.Cln_idTafsil.DataPropertyName = "IdTafsil"
        Me.Cln_idTafsil.HeaderText = "کد تفصیل"
        Me.Cln_idTafsil.Name = "Cln_idTafsil"
        Me.Cln_idTafsil.ReadOnly = True
        Me.Cln_idTafsil.Width = 60
        '
        'Cln_TafsilName
        '
        Me.Cln_TafsilName.DataPropertyName = "TafsilName"
        Me.Cln_TafsilName.HeaderText = "نام تفصیل"
        Me.Cln_TafsilName.Name = "Cln_TafsilName"
        Me.Cln_TafsilName.ReadOnly = True
        Me.Cln_TafsilName.Width = 190
        '
        'Cln_MoeinRef
        '
        Me.Cln_MoeinRef.DataPropertyName = "Idmoein"
        Me.Cln_MoeinRef.HeaderText = "کد معین"
        Me.Cln_MoeinRef.Name = "Cln_MoeinRef"
        Me.Cln_MoeinRef.ReadOnly = True
        '
        'Cln_MoeinName
        '
        Me.Cln_MoeinName.DataPropertyName = "MoeinName"
        Me.Cln_MoeinName.HeaderText = "نام معین"
        Me.Cln_MoeinName.Name = "Cln_MoeinName"
        Me.Cln_MoeinName.ReadOnly = True
        Me.Cln_MoeinName.Width = 190
        '
        'Cln_ArticleDesc
        '
        Me.Cln_ArticleDesc.DataPropertyName = "ArticleDesc"
        Me.Cln_ArticleDesc.HeaderText = "شرح آرتیکل"
        Me.Cln_ArticleDesc.Name = "Cln_ArticleDesc"
        Me.Cln_ArticleDesc.ReadOnly = True
        Me.Cln_ArticleDesc.Width = 235
        '
        'Cln_Refrence
        '
        Me.Cln_Refrence.DataPropertyName = "refrence"
        Me.Cln_Refrence.HeaderText = "refrence"
        Me.Cln_Refrence.Name = "Cln_Refrence"
        Me.Cln_Refrence.ReadOnly = True
        Me.Cln_Refrence.Visible = False
        '
        'Cln_Bed
        '
        Me.Cln_Bed.DataPropertyName = "Bed"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "###,###,###"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Cln_Bed.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_Bed.HeaderText = "بدهکار"
        Me.Cln_Bed.Name = "Cln_Bed"
        Me.Cln_Bed.ReadOnly = True
        '
        'Cln_Bes
        '
        Me.Cln_Bes.DataPropertyName = "Bes"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "###,###,###"
        DataGridViewCellStyle2.NullValue = "0"
        Me.Cln_Bes.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_Bes.HeaderText = "بستانکار"
        Me.Cln_Bes.Name = "Cln_Bes"
        Me.Cln_Bes.ReadOnly = True
        '
        'Cln_FollowUpID
        '
        Me.Cln_FollowUpID.DataPropertyName = "FollowUpId"
        Me.Cln_FollowUpID.HeaderText = "ش .پیگیری"
        Me.Cln_FollowUpID.Name = "Cln_FollowUpID"
        Me.Cln_FollowUpID.ReadOnly = True
        Me.Cln_FollowUpID.Width = 90
        '
        'Cln_FollowUpDate
        '
        Me.Cln_FollowUpDate.DataPropertyName = "FollowUpDate"
        Me.Cln_FollowUpDate.HeaderText = "تاریخ پیگیری"
        Me.Cln_FollowUpDate.Name = "Cln_FollowUpDate"
        Me.Cln_FollowUpDate.ReadOnly = True
        '
        'Cln_IdCenter1
        '
        Me.Cln_IdCenter1.DataPropertyName = "IdCenter1"
        Me.Cln_IdCenter1.HeaderText = "کد مرکز هزینه 1"
        Me.Cln_IdCenter1.Name = "Cln_IdCenter1"
        Me.Cln_IdCenter1.ReadOnly = True
        Me.Cln_IdCenter1.Visible = False
        Me.Cln_IdCenter1.Width = 70
        '
        'Cln_CenterName1
        '
        Me.Cln_CenterName1.DataPropertyName = "CenterName1"
        Me.Cln_CenterName1.HeaderText = "نام مرکز هزینه 1"
        Me.Cln_CenterName1.Name = "Cln_CenterName1"
        Me.Cln_CenterName1.ReadOnly = True
        Me.Cln_CenterName1.Visible = False
        '
        'Cln_IdCenter2
        '
        Me.Cln_IdCenter2.DataPropertyName = "IdCenter2"
        Me.Cln_IdCenter2.HeaderText = "کد مرکز هزینه 2"
        Me.Cln_IdCenter2.Name = "Cln_IdCenter2"
        Me.Cln_IdCenter2.ReadOnly = True
        Me.Cln_IdCenter2.Visible = False
        Me.Cln_IdCenter2.Width = 70
        '
        'Cln_CenterName2
        '
        Me.Cln_CenterName2.DataPropertyName = "CenterName2"
        Me.Cln_CenterName2.HeaderText = "نام مرکز هزینه 2"
        Me.Cln_CenterName2.Name = "Cln_CenterName2"
        Me.Cln_CenterName2.ReadOnly = True
        Me.Cln_CenterName2.Visible = False
        '
        'Cln_StateSanad
        '
        Me.Cln_StateSanad.DataPropertyName = "SanadState"
        Me.Cln_StateSanad.HeaderText = "SanadState"
        Me.Cln_StateSanad.Name = "Cln_StateSanad"
        Me.Cln_StateSanad.ReadOnly = True
        Me.Cln_StateSanad.Visible = False
        '
        'Cln_D_Date
        '
        Me.Cln_D_Date.DataPropertyName = "D_Date"
        Me.Cln_D_Date.HeaderText = "D_Date"
        Me.Cln_D_Date.Name = "Cln_D_Date"
        Me.Cln_D_Date.ReadOnly = True
        Me.Cln_D_Date.Visible = False
        '
        'Cln_SubHeading1
        '
        Me.Cln_SubHeading1.DataPropertyName = "SubHeading"
        Me.Cln_SubHeading1.HeaderText = "SubHeading"
        Me.Cln_SubHeading1.Name = "Cln_SubHeading1"
        Me.Cln_SubHeading1.ReadOnly = True
        Me.Cln_SubHeading1.Visible = False
        '
        'Cln_IdManualSanad1
        '
        Me.Cln_IdManualSanad1.DataPropertyName = "IdManualSanad"
        Me.Cln_IdManualSanad1.HeaderText = "IdManualSanad"
        Me.Cln_IdManualSanad1.Name = "Cln_IdManualSanad1"
        Me.Cln_IdManualSanad1.ReadOnly = True
        Me.Cln_IdManualSanad1.Visible = False
        '
        'Cln_id1
        '
        Me.Cln_id1.DataPropertyName = "id"
        Me.Cln_id1.HeaderText = "id"
        Me.Cln_id1.Name = "Cln_id1"
        Me.Cln_id1.ReadOnly = True
        Me.Cln_id1.Visible = False
        '
        'Cln_SanadType1
        '
        Me.Cln_SanadType1.DataPropertyName = "SanadType"
        Me.Cln_SanadType1.HeaderText = "SanadType"
        Me.Cln_SanadType1.Name = "Cln_SanadType1"
        Me.Cln_SanadType1.ReadOnly = True
        Me.Cln_SanadType1.Visible = False
        '
        'Cln_IdRelation
        '
        Me.Cln_IdRelation.DataPropertyName = "IdRelation"
        Me.Cln_IdRelation.HeaderText = "IdRelation"
        Me.Cln_IdRelation.Name = "Cln_IdRelation"
        Me.Cln_IdRelation.ReadOnly = True
        Me.Cln_IdRelation.Visible = False
        '
        'Cln_DayCounterSanad1
        '
        Me.Cln_DayCounterSanad1.DataPropertyName = "DayCounterSanad"
        Me.Cln_DayCounterSanad1.HeaderText = "DayCounterSanad"
        Me.Cln_DayCounterSanad1.Name = "Cln_DayCounterSanad1"
        Me.Cln_DayCounterSanad1.ReadOnly = True
        Me.Cln_DayCounterSanad1.Visible = False
        '
        'Insert_type
        '
        Me.Insert_type.DataPropertyName = "Insert_type"
        Me.Insert_type.HeaderText = "Insert_type"
        Me.Insert_type.Name = "Insert_type"
        Me.Insert_type.ReadOnly = True
        Me.Insert_type.Visible = False
        '
        'Cln_IdGroup
        '
        Me.Cln_IdGroup.DataPropertyName = "IdGroup"
        Me.Cln_IdGroup.HeaderText = "IdGroup"
        Me.Cln_IdGroup.Name = "Cln_IdGroup"
        Me.Cln_IdGroup.ReadOnly = True
        Me.Cln_IdGroup.Visible = False
        '
        'Cln_IdKol
        '
        Me.Cln_IdKol.DataPropertyName = "Idkol"
        Me.Cln_IdKol.HeaderText = "کد کل"
        Me.Cln_IdKol.Name = "Cln_IdKol"
        Me.Cln_IdKol.ReadOnly = True
        Me.Cln_IdKol.Visible = False
        '
        'Cln_KolName
        '
        Me.Cln_KolName.DataPropertyName = "KolName"
        Me.Cln_KolName.HeaderText = "نام کل"
        Me.Cln_KolName.Name = "Cln_KolName"
        Me.Cln_KolName.ReadOnly = True
        Me.Cln_KolName.Width = 120
        '
        'Cln_StatusOnBalanceSheet
        '
        Me.Cln_StatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.HeaderText = "StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.Name = "Cln_StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.ReadOnly = True
        Me.Cln_StatusOnBalanceSheet.Visible = False
        '
        'SanadDesc
        '
        Me.SanadDesc.DataPropertyName = "SanadDesc"
        Me.SanadDesc.HeaderText = "SanadDesc"
        Me.SanadDesc.Name = "SanadDesc"
        Me.SanadDesc.ReadOnly = True
        Me.SanadDesc.Visible = False
        '
        'Cln_Idmoein
        '
        Me.Cln_Idmoein.DataPropertyName = "Idmoein"
        Me.Cln_Idmoein.HeaderText = "کد معین"
        Me.Cln_Idmoein.Name = "Cln_Idmoein"
        Me.Cln_Idmoein.ReadOnly = True
        Me.Cln_Idmoein.Visible = False
        Me.Cln_Idmoein.Width = 50
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(489, 386)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(69, 21)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "اختلاف سند:"
        '
        'TxtBes
        '
        Me.TxtBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtBes.Location = New System.Drawing.Point(6, 381)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.Size = New System.Drawing.Size(100, 29)
        Me.TxtBes.TabIndex = 82
        Me.TxtBes.Text = "0"
        Me.TxtBes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDifBedBes
        '
        Me.TxtDifBedBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtDifBedBes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtDifBedBes.Location = New System.Drawing.Point(334, 381)
        Me.TxtDifBedBes.Name = "TxtDifBedBes"
        Me.TxtDifBedBes.Size = New System.Drawing.Size(100, 29)
        Me.TxtDifBedBes.TabIndex = 86
        Me.TxtDifBedBes.Text = "0"
        Me.TxtDifBedBes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBed
        '
        Me.TxtBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBed.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TxtBed.Location = New System.Drawing.Point(167, 381)
        Me.TxtBed.Name = "TxtBed"
        Me.TxtBed.Size = New System.Drawing.Size(100, 29)
        Me.TxtBed.TabIndex = 83
        Me.TxtBed.Text = "0"
        Me.TxtBed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblBes
        '
        Me.LblBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblBes.AutoSize = True
        Me.LblBes.Location = New System.Drawing.Point(112, 386)
        Me.LblBes.Name = "LblBes"
        Me.LblBes.Size = New System.Drawing.Size(49, 21)
        Me.LblBes.TabIndex = 85
        Me.LblBes.Text = "بستانکار"
        '
        'LblBed
        '
        Me.LblBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblBed.AutoSize = True
        Me.LblBed.Location = New System.Drawing.Point(273, 386)
        Me.LblBed.Name = "LblBed"
        Me.LblBed.Size = New System.Drawing.Size(43, 21)
        Me.LblBed.TabIndex = 84
        Me.LblBed.Text = "بدهکار"
        '
        'TxtIdSanadEdit
        '
        Me.TxtIdSanadEdit.Enabled = False
        Me.TxtIdSanadEdit.Location = New System.Drawing.Point(311, 151)
        Me.TxtIdSanadEdit.Name = "TxtIdSanadEdit"
        Me.TxtIdSanadEdit.Size = New System.Drawing.Size(100, 29)
        Me.TxtIdSanadEdit.TabIndex = 83
        Me.TxtIdSanadEdit.Visible = False
        '
        'Frm_ShowSanad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1237, 585)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_ShowSanad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ریز سند"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtDayCounter As System.Windows.Forms.TextBox
    Friend WithEvents LblDayCounter As System.Windows.Forms.Label
    Friend WithEvents txt_SubHeading As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdBtnDaem As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnMoaghat As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnPishNevis As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents Id As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblDifBed As System.Windows.Forms.Label
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtBes As System.Windows.Forms.TextBox
    Friend WithEvents TxtDifBedBes As System.Windows.Forms.TextBox
    Friend WithEvents TxtBed As System.Windows.Forms.TextBox
    Friend WithEvents LblBes As System.Windows.Forms.Label
    Friend WithEvents LblBed As System.Windows.Forms.Label
    Public WithEvents TxtIdSanadEdit As System.Windows.Forms.TextBox
    Friend WithEvents LblDifBes As System.Windows.Forms.Label
    Friend WithEvents ChkShowKolInSanad As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_idTafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TafsilName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MoeinRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MoeinName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ArticleDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Refrence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Bed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Bes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCenter1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CenterName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCenter2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CenterName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_StateSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubHeading1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdManualSanad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_id1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SanadType1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdRelation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DayCounterSanad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Insert_type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_StatusOnBalanceSheet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SanadDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idmoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnEditSanad As Button
End Class
