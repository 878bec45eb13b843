Partial Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewReviewAccount))
        Me.Cln_pBedMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pMandehBed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pMandehBes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pFollowUpId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pFollowUpDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdListSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pArticlDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pBesMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdManualSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pStatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pIdTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabGardeshmoein = New System.Windows.Forms.TabPage()
        Me.DGVGMoein = New System.Windows.Forms.DataGridView()
        Me.Cln_gtIdSanadManual1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtReference1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtnam3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtnam4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtbedmon1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtbesmon1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtmandehbed1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtmandehbes1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtMandeh1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtSubHeading1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtStatusOnBalanceSheet1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdgroup1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdkol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdmoein1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdtafsil1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pSubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblBes = New System.Windows.Forms.Label()
        Me.TabpReView = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGVReView = New System.Windows.Forms.DataGridView()
        Me.Cln_pReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pKol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_pMoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GBIdReView = New System.Windows.Forms.GroupBox()
        Me.txtIdFollowUpTa = New System.Windows.Forms.TextBox()
        Me.txtIdFollowUpAz = New System.Windows.Forms.TextBox()
        Me.ChkIdFollowUpTa = New System.Windows.Forms.CheckBox()
        Me.ChkIdFollowUpAz = New System.Windows.Forms.CheckBox()
        Me.ChkIdFollowUp = New System.Windows.Forms.CheckBox()
        Me.TxtTitle1 = New System.Windows.Forms.TextBox()
        Me.TxtmandeBes = New System.Windows.Forms.TextBox()
        Me.TxtMandeBed = New System.Windows.Forms.TextBox()
        Me.GBDateReView = New System.Windows.Forms.GroupBox()
        Me.txtFollowDateTa = New FarsiDate.FarsiDate()
        Me.txtFollowDateAz = New FarsiDate.FarsiDate()
        Me.ChkDateFollowUpTa = New System.Windows.Forms.CheckBox()
        Me.ChkDateFollowUpAz = New System.Windows.Forms.CheckBox()
        Me.ChkDateFollowUp = New System.Windows.Forms.CheckBox()
        Me.GBoxSearchTafsil = New System.Windows.Forms.GroupBox()
        Me.txtSearchTafsil = New System.Windows.Forms.TextBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.LblBed = New System.Windows.Forms.Label()
        Me.txtMandeh = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.GetGardeshMoein = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TxtTitle2 = New System.Windows.Forms.TextBox()
        Me.TxtBes = New System.Windows.Forms.TextBox()
        Me.txtBed = New System.Windows.Forms.TextBox()
        Me.ChkEnd = New System.Windows.Forms.CheckBox()
        Me.ChkEftetah = New System.Windows.Forms.CheckBox()
        Me.TabcLevel = New System.Windows.Forms.TabControl()
        Me.TabpKol = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Dgvkol = New System.Windows.Forms.DataGridView()
        Me.Cln_kReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_knam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_knam2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kBedMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kBesmon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kMandeBed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kMandeBes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kIdManualSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_kSubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_kidgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_kidkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tabpmoien = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DgvMoein = New System.Windows.Forms.DataGridView()
        Me.Cln_mReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mnam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mnam2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mBedMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mBesMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mMandehBed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_mMandehBes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mIdManualSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mSubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_mStatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_midgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_midkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_midmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tabptafsil = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TabGardeshTafsil = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ChkEndHesab = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmboListMon = New System.Windows.Forms.ComboBox()
        Me.Chkdate = New System.Windows.Forms.CheckBox()
        Me.ChkTaDate = New System.Windows.Forms.CheckBox()
        Me.ChkAzDate = New System.Windows.Forms.CheckBox()
        Me.FarsiDateaz = New FarsiDate.FarsiDate()
        Me.FarsiDateta = New FarsiDate.FarsiDate()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TxtIdTa = New System.Windows.Forms.TextBox()
        Me.TxtIdAz = New System.Windows.Forms.TextBox()
        Me.ChkTaId = New System.Windows.Forms.CheckBox()
        Me.ChkAzId = New System.Windows.Forms.CheckBox()
        Me.ChkId = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSubHeading2 = New System.Windows.Forms.TextBox()
        Me.txtSubHeading1 = New System.Windows.Forms.TextBox()
        Me.ChkTaSubHeading = New System.Windows.Forms.CheckBox()
        Me.ChkAzSubHeading = New System.Windows.Forms.CheckBox()
        Me.ChkSubHeading = New System.Windows.Forms.CheckBox()
        Me.CmbCenter = New System.Windows.Forms.ComboBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ChkFloatingCenter = New System.Windows.Forms.CheckBox()
        Me.ChkWithoutTafsilfilter = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnRefreshMojodyKala = New System.Windows.Forms.Button()
        Me.Cln_IdManualsanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtidtafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtidmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtidkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtStatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtSubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtMandeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtmandehbes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtmandehbed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtbesmon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtbedmon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtnam2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtnam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_gtIdSanadManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvGTafsil = New System.Windows.Forms.DataGridView()
        Me.DgvTafsil = New System.Windows.Forms.DataGridView()
        Me.Cln_tReference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tnam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tidtafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tnam2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tbedmon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tbesmon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tmandehbed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tmandehbes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_tDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_tIdSanadManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_tSubHeading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_tStatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tIdgroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tidkol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cln_tidmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabGardeshmoein.SuspendLayout()
        CType(Me.DGVGMoein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabpReView.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DGVReView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBIdReView.SuspendLayout()
        Me.GBDateReView.SuspendLayout()
        Me.GBoxSearchTafsil.SuspendLayout()
        Me.TabcLevel.SuspendLayout()
        Me.TabpKol.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Dgvkol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabpmoien.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DgvMoein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabptafsil.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabGardeshTafsil.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DgvGTafsil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvTafsil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cln_pBedMon
        '
        Me.Cln_pBedMon.DataPropertyName = "bedmon"
        Me.Cln_pBedMon.HeaderText = "گردش بدهکار"
        Me.Cln_pBedMon.Name = "Cln_pBedMon"
        Me.Cln_pBedMon.ReadOnly = True
        '
        'Cln_pMandehBed
        '
        Me.Cln_pMandehBed.DataPropertyName = "MandehBed"
        Me.Cln_pMandehBed.HeaderText = "مانده بدهکار"
        Me.Cln_pMandehBed.Name = "Cln_pMandehBed"
        Me.Cln_pMandehBed.ReadOnly = True
        '
        'Cln_pMandehBes
        '
        Me.Cln_pMandehBes.DataPropertyName = "MandehBes"
        Me.Cln_pMandehBes.HeaderText = "مانده بستانکار"
        Me.Cln_pMandehBes.Name = "Cln_pMandehBes"
        Me.Cln_pMandehBes.ReadOnly = True
        '
        'Cln_pFollowUpId
        '
        Me.Cln_pFollowUpId.DataPropertyName = "FollowUpId"
        Me.Cln_pFollowUpId.HeaderText = "شماره پیگیری"
        Me.Cln_pFollowUpId.Name = "Cln_pFollowUpId"
        Me.Cln_pFollowUpId.ReadOnly = True
        '
        'Cln_pFollowUpDate
        '
        Me.Cln_pFollowUpDate.DataPropertyName = "FollowUpDate"
        Me.Cln_pFollowUpDate.HeaderText = "تاریخ پیگیری"
        Me.Cln_pFollowUpDate.Name = "Cln_pFollowUpDate"
        Me.Cln_pFollowUpDate.ReadOnly = True
        '
        'Cln_pIdListSanad
        '
        Me.Cln_pIdListSanad.DataPropertyName = "IdListSanad"
        Me.Cln_pIdListSanad.HeaderText = "شماره سند"
        Me.Cln_pIdListSanad.Name = "Cln_pIdListSanad"
        Me.Cln_pIdListSanad.ReadOnly = True
        '
        'Cln_pArticlDesc
        '
        Me.Cln_pArticlDesc.DataPropertyName = "ArticleDesc"
        Me.Cln_pArticlDesc.HeaderText = "شرح"
        Me.Cln_pArticlDesc.Name = "Cln_pArticlDesc"
        Me.Cln_pArticlDesc.ReadOnly = True
        '
        'Cln_pDate
        '
        Me.Cln_pDate.DataPropertyName = "D_date"
        Me.Cln_pDate.HeaderText = "تاریخ"
        Me.Cln_pDate.Name = "Cln_pDate"
        Me.Cln_pDate.ReadOnly = True
        '
        'Cln_pBesMon
        '
        Me.Cln_pBesMon.DataPropertyName = "besmon"
        Me.Cln_pBesMon.HeaderText = "گردش بستانکار"
        Me.Cln_pBesMon.Name = "Cln_pBesMon"
        Me.Cln_pBesMon.ReadOnly = True
        '
        'Cln_pIdManualSanad
        '
        Me.Cln_pIdManualSanad.DataPropertyName = "IdManualSanad"
        Me.Cln_pIdManualSanad.HeaderText = "سند دستی"
        Me.Cln_pIdManualSanad.Name = "Cln_pIdManualSanad"
        Me.Cln_pIdManualSanad.ReadOnly = True
        '
        'Cln_pStatusOnBalanceSheet
        '
        Me.Cln_pStatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_pStatusOnBalanceSheet.HeaderText = "نوع سند"
        Me.Cln_pStatusOnBalanceSheet.Name = "Cln_pStatusOnBalanceSheet"
        Me.Cln_pStatusOnBalanceSheet.ReadOnly = True
        Me.Cln_pStatusOnBalanceSheet.Visible = False
        '
        'Cln_pIdgroup
        '
        Me.Cln_pIdgroup.DataPropertyName = "Idgroup"
        Me.Cln_pIdgroup.HeaderText = "Idgroup"
        Me.Cln_pIdgroup.Name = "Cln_pIdgroup"
        Me.Cln_pIdgroup.ReadOnly = True
        Me.Cln_pIdgroup.Visible = False
        '
        'Cln_pIdkol
        '
        Me.Cln_pIdkol.DataPropertyName = "Idkol"
        Me.Cln_pIdkol.HeaderText = "Idkol"
        Me.Cln_pIdkol.Name = "Cln_pIdkol"
        Me.Cln_pIdkol.ReadOnly = True
        Me.Cln_pIdkol.Visible = False
        '
        'Cln_pIdmoein
        '
        Me.Cln_pIdmoein.DataPropertyName = "Idmoein"
        Me.Cln_pIdmoein.HeaderText = "Idmoein"
        Me.Cln_pIdmoein.Name = "Cln_pIdmoein"
        Me.Cln_pIdmoein.ReadOnly = True
        Me.Cln_pIdmoein.Visible = False
        '
        'Cln_pIdTafsil
        '
        Me.Cln_pIdTafsil.DataPropertyName = "IdTafsil"
        Me.Cln_pIdTafsil.HeaderText = "IdTafsil"
        Me.Cln_pIdTafsil.Name = "Cln_pIdTafsil"
        Me.Cln_pIdTafsil.ReadOnly = True
        Me.Cln_pIdTafsil.Visible = False
        '
        'TabGardeshmoein
        '
        Me.TabGardeshmoein.Controls.Add(Me.DGVGMoein)
        Me.TabGardeshmoein.Location = New System.Drawing.Point(4, 30)
        Me.TabGardeshmoein.Name = "TabGardeshmoein"
        Me.TabGardeshmoein.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGardeshmoein.Size = New System.Drawing.Size(1334, 443)
        Me.TabGardeshmoein.TabIndex = 6
        Me.TabGardeshmoein.Text = "گردش معین"
        Me.TabGardeshmoein.UseVisualStyleBackColor = True
        '
        'DGVGMoein
        '
        Me.DGVGMoein.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGMoein.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_gtIdSanadManual1, Me.Cln_gtDate1, Me.Cln_gtReference1, Me.Cln_gtnam3, Me.Cln_gtnam4, Me.Cln_gtbedmon1, Me.Cln_gtbesmon1, Me.Cln_gtmandehbed1, Me.Cln_gtmandehbes1, Me.Cln_gtT1, Me.Cln_gtMandeh1, Me.Cln_gtSubHeading1, Me.Cln_gtStatusOnBalanceSheet1, Me.Cln_gtIdgroup1, Me.Cln_gtIdkol1, Me.Cln_gtIdmoein1, Me.Cln_gtIdtafsil1})
        Me.DGVGMoein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGMoein.Location = New System.Drawing.Point(3, 3)
        Me.DGVGMoein.Name = "DGVGMoein"
        Me.DGVGMoein.ReadOnly = True
        Me.DGVGMoein.Size = New System.Drawing.Size(1328, 437)
        Me.DGVGMoein.TabIndex = 0
        '
        'Cln_gtIdSanadManual1
        '
        Me.Cln_gtIdSanadManual1.DataPropertyName = "idlistsanad"
        Me.Cln_gtIdSanadManual1.HeaderText = "سند دستی"
        Me.Cln_gtIdSanadManual1.Name = "Cln_gtIdSanadManual1"
        Me.Cln_gtIdSanadManual1.ReadOnly = True
        '
        'Cln_gtDate1
        '
        Me.Cln_gtDate1.DataPropertyName = "D_Date"
        Me.Cln_gtDate1.HeaderText = "تاریخ"
        Me.Cln_gtDate1.Name = "Cln_gtDate1"
        Me.Cln_gtDate1.ReadOnly = True
        '
        'Cln_gtReference1
        '
        Me.Cln_gtReference1.DataPropertyName = "refrence"
        Me.Cln_gtReference1.HeaderText = "کد حساب"
        Me.Cln_gtReference1.Name = "Cln_gtReference1"
        Me.Cln_gtReference1.ReadOnly = True
        '
        'Cln_gtnam3
        '
        Me.Cln_gtnam3.DataPropertyName = "nam1"
        Me.Cln_gtnam3.HeaderText = "معین"
        Me.Cln_gtnam3.Name = "Cln_gtnam3"
        Me.Cln_gtnam3.ReadOnly = True
        Me.Cln_gtnam3.Width = 250
        '
        'Cln_gtnam4
        '
        Me.Cln_gtnam4.DataPropertyName = "nam2"
        Me.Cln_gtnam4.HeaderText = "تفصیل"
        Me.Cln_gtnam4.Name = "Cln_gtnam4"
        Me.Cln_gtnam4.ReadOnly = True
        Me.Cln_gtnam4.Visible = False
        '
        'Cln_gtbedmon1
        '
        Me.Cln_gtbedmon1.DataPropertyName = "bedmon"
        DataGridViewCellStyle1.Format = "N0"
        Me.Cln_gtbedmon1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cln_gtbedmon1.HeaderText = "گردش بدهکار"
        Me.Cln_gtbedmon1.Name = "Cln_gtbedmon1"
        Me.Cln_gtbedmon1.ReadOnly = True
        '
        'Cln_gtbesmon1
        '
        Me.Cln_gtbesmon1.DataPropertyName = "besmon"
        DataGridViewCellStyle2.Format = "N0"
        Me.Cln_gtbesmon1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cln_gtbesmon1.HeaderText = "گردش بستانکار"
        Me.Cln_gtbesmon1.Name = "Cln_gtbesmon1"
        Me.Cln_gtbesmon1.ReadOnly = True
        '
        'Cln_gtmandehbed1
        '
        Me.Cln_gtmandehbed1.DataPropertyName = "mandehbed"
        DataGridViewCellStyle3.Format = "N0"
        Me.Cln_gtmandehbed1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cln_gtmandehbed1.HeaderText = "مانده بدهکار"
        Me.Cln_gtmandehbed1.Name = "Cln_gtmandehbed1"
        Me.Cln_gtmandehbed1.ReadOnly = True
        '
        'Cln_gtmandehbes1
        '
        Me.Cln_gtmandehbes1.DataPropertyName = "mandehbes"
        DataGridViewCellStyle4.Format = "N0"
        Me.Cln_gtmandehbes1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Cln_gtmandehbes1.HeaderText = "مانده بستانکار"
        Me.Cln_gtmandehbes1.Name = "Cln_gtmandehbes1"
        Me.Cln_gtmandehbes1.ReadOnly = True
        '
        'Cln_gtT1
        '
        Me.Cln_gtT1.DataPropertyName = "T"
        Me.Cln_gtT1.HeaderText = "ت"
        Me.Cln_gtT1.Name = "Cln_gtT1"
        Me.Cln_gtT1.ReadOnly = True
        '
        'Cln_gtMandeh1
        '
        Me.Cln_gtMandeh1.DataPropertyName = "Mandeh"
        DataGridViewCellStyle5.Format = "N0"
        Me.Cln_gtMandeh1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cln_gtMandeh1.HeaderText = "مانده"
        Me.Cln_gtMandeh1.Name = "Cln_gtMandeh1"
        Me.Cln_gtMandeh1.ReadOnly = True
        '
        'Cln_gtSubHeading1
        '
        Me.Cln_gtSubHeading1.DataPropertyName = "SubHeading"
        Me.Cln_gtSubHeading1.HeaderText = "شماره فرعی"
        Me.Cln_gtSubHeading1.Name = "Cln_gtSubHeading1"
        Me.Cln_gtSubHeading1.ReadOnly = True
        '
        'Cln_gtStatusOnBalanceSheet1
        '
        Me.Cln_gtStatusOnBalanceSheet1.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_gtStatusOnBalanceSheet1.HeaderText = "نوع سند"
        Me.Cln_gtStatusOnBalanceSheet1.Name = "Cln_gtStatusOnBalanceSheet1"
        Me.Cln_gtStatusOnBalanceSheet1.ReadOnly = True
        Me.Cln_gtStatusOnBalanceSheet1.Visible = False
        '
        'Cln_gtIdgroup1
        '
        Me.Cln_gtIdgroup1.DataPropertyName = "Idgroup"
        Me.Cln_gtIdgroup1.HeaderText = "Idgroup"
        Me.Cln_gtIdgroup1.Name = "Cln_gtIdgroup1"
        Me.Cln_gtIdgroup1.ReadOnly = True
        Me.Cln_gtIdgroup1.Visible = False
        '
        'Cln_gtIdkol1
        '
        Me.Cln_gtIdkol1.DataPropertyName = "Idkol"
        Me.Cln_gtIdkol1.HeaderText = "Idkol"
        Me.Cln_gtIdkol1.Name = "Cln_gtIdkol1"
        Me.Cln_gtIdkol1.ReadOnly = True
        Me.Cln_gtIdkol1.Visible = False
        '
        'Cln_gtIdmoein1
        '
        Me.Cln_gtIdmoein1.DataPropertyName = "Idmoein"
        Me.Cln_gtIdmoein1.HeaderText = "Idmoein"
        Me.Cln_gtIdmoein1.Name = "Cln_gtIdmoein1"
        Me.Cln_gtIdmoein1.ReadOnly = True
        Me.Cln_gtIdmoein1.Visible = False
        '
        'Cln_gtIdtafsil1
        '
        Me.Cln_gtIdtafsil1.DataPropertyName = "Idtafsil"
        Me.Cln_gtIdtafsil1.HeaderText = "Idtafsil"
        Me.Cln_gtIdtafsil1.Name = "Cln_gtIdtafsil1"
        Me.Cln_gtIdtafsil1.ReadOnly = True
        Me.Cln_gtIdtafsil1.Visible = False
        '
        'Cln_pSubHeading
        '
        Me.Cln_pSubHeading.DataPropertyName = "SubHeading"
        Me.Cln_pSubHeading.HeaderText = "شماره فرعی"
        Me.Cln_pSubHeading.Name = "Cln_pSubHeading"
        Me.Cln_pSubHeading.ReadOnly = True
        '
        'Cln_pTafsil
        '
        Me.Cln_pTafsil.DataPropertyName = "nam2"
        Me.Cln_pTafsil.HeaderText = "تفصیل"
        Me.Cln_pTafsil.Name = "Cln_pTafsil"
        Me.Cln_pTafsil.ReadOnly = True
        '
        'LblBes
        '
        Me.LblBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBes.AutoSize = True
        Me.LblBes.ForeColor = System.Drawing.Color.Blue
        Me.LblBes.Location = New System.Drawing.Point(176, 628)
        Me.LblBes.Name = "LblBes"
        Me.LblBes.Size = New System.Drawing.Size(49, 21)
        Me.LblBes.TabIndex = 114
        Me.LblBes.Text = "بستانکار"
        '
        'TabpReView
        '
        Me.TabpReView.Controls.Add(Me.GroupBox8)
        Me.TabpReView.Location = New System.Drawing.Point(4, 30)
        Me.TabpReView.Name = "TabpReView"
        Me.TabpReView.Padding = New System.Windows.Forms.Padding(3)
        Me.TabpReView.Size = New System.Drawing.Size(1334, 443)
        Me.TabpReView.TabIndex = 4
        Me.TabpReView.Text = "پیگیری"
        Me.TabpReView.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DGVReView)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox8.Size = New System.Drawing.Size(1328, 437)
        Me.GroupBox8.TabIndex = 74
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "لیست حساب ها"
        '
        'DGVReView
        '
        Me.DGVReView.AllowUserToAddRows = False
        Me.DGVReView.AllowUserToDeleteRows = False
        Me.DGVReView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVReView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_pReference, Me.Cln_pKol, Me.Cln_pMoein, Me.Cln_pTafsil, Me.Cln_pBedMon, Me.Cln_pBesMon, Me.Cln_pMandehBed, Me.Cln_pMandehBes, Me.Cln_pFollowUpId, Me.Cln_pFollowUpDate, Me.Cln_pIdListSanad, Me.Cln_pArticlDesc, Me.Cln_pDate, Me.Cln_pIdManualSanad, Me.Cln_pSubHeading, Me.Cln_pStatusOnBalanceSheet, Me.Cln_pIdgroup, Me.Cln_pIdkol, Me.Cln_pIdmoein, Me.Cln_pIdTafsil})
        Me.DGVReView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVReView.Location = New System.Drawing.Point(4, 27)
        Me.DGVReView.Name = "DGVReView"
        Me.DGVReView.ReadOnly = True
        Me.DGVReView.Size = New System.Drawing.Size(1320, 405)
        Me.DGVReView.TabIndex = 55
        '
        'Cln_pReference
        '
        Me.Cln_pReference.DataPropertyName = "Refrence"
        Me.Cln_pReference.HeaderText = "کد حساب"
        Me.Cln_pReference.Name = "Cln_pReference"
        Me.Cln_pReference.ReadOnly = True
        '
        'Cln_pKol
        '
        Me.Cln_pKol.DataPropertyName = "nam"
        Me.Cln_pKol.HeaderText = "کل"
        Me.Cln_pKol.Name = "Cln_pKol"
        Me.Cln_pKol.ReadOnly = True
        '
        'Cln_pMoein
        '
        Me.Cln_pMoein.DataPropertyName = "nam1"
        Me.Cln_pMoein.HeaderText = "معین"
        Me.Cln_pMoein.Name = "Cln_pMoein"
        Me.Cln_pMoein.ReadOnly = True
        '
        'GBIdReView
        '
        Me.GBIdReView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBIdReView.Controls.Add(Me.txtIdFollowUpTa)
        Me.GBIdReView.Controls.Add(Me.txtIdFollowUpAz)
        Me.GBIdReView.Controls.Add(Me.ChkIdFollowUpTa)
        Me.GBIdReView.Controls.Add(Me.ChkIdFollowUpAz)
        Me.GBIdReView.Controls.Add(Me.ChkIdFollowUp)
        Me.GBIdReView.Location = New System.Drawing.Point(594, 82)
        Me.GBIdReView.Name = "GBIdReView"
        Me.GBIdReView.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBIdReView.Size = New System.Drawing.Size(289, 60)
        Me.GBIdReView.TabIndex = 108
        Me.GBIdReView.TabStop = False
        Me.GBIdReView.Visible = False
        '
        'txtIdFollowUpTa
        '
        Me.txtIdFollowUpTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdFollowUpTa.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdFollowUpTa.Enabled = False
        Me.txtIdFollowUpTa.Location = New System.Drawing.Point(31, 20)
        Me.txtIdFollowUpTa.MaxLength = 18
        Me.txtIdFollowUpTa.Name = "txtIdFollowUpTa"
        Me.txtIdFollowUpTa.ShortcutsEnabled = False
        Me.txtIdFollowUpTa.Size = New System.Drawing.Size(86, 29)
        Me.txtIdFollowUpTa.TabIndex = 17
        Me.txtIdFollowUpTa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdFollowUpAz
        '
        Me.txtIdFollowUpAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdFollowUpAz.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdFollowUpAz.Enabled = False
        Me.txtIdFollowUpAz.Location = New System.Drawing.Point(170, 20)
        Me.txtIdFollowUpAz.MaxLength = 18
        Me.txtIdFollowUpAz.Name = "txtIdFollowUpAz"
        Me.txtIdFollowUpAz.ShortcutsEnabled = False
        Me.txtIdFollowUpAz.Size = New System.Drawing.Size(70, 29)
        Me.txtIdFollowUpAz.TabIndex = 15
        Me.txtIdFollowUpAz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkIdFollowUpTa
        '
        Me.ChkIdFollowUpTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdFollowUpTa.AutoSize = True
        Me.ChkIdFollowUpTa.Enabled = False
        Me.ChkIdFollowUpTa.Location = New System.Drawing.Point(123, 24)
        Me.ChkIdFollowUpTa.Name = "ChkIdFollowUpTa"
        Me.ChkIdFollowUpTa.Size = New System.Drawing.Size(36, 25)
        Me.ChkIdFollowUpTa.TabIndex = 16
        Me.ChkIdFollowUpTa.Text = "تا"
        Me.ChkIdFollowUpTa.UseVisualStyleBackColor = True
        '
        'ChkIdFollowUpAz
        '
        Me.ChkIdFollowUpAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkIdFollowUpAz.AutoSize = True
        Me.ChkIdFollowUpAz.Enabled = False
        Me.ChkIdFollowUpAz.Location = New System.Drawing.Point(244, 25)
        Me.ChkIdFollowUpAz.Name = "ChkIdFollowUpAz"
        Me.ChkIdFollowUpAz.Size = New System.Drawing.Size(37, 25)
        Me.ChkIdFollowUpAz.TabIndex = 14
        Me.ChkIdFollowUpAz.Text = "از"
        Me.ChkIdFollowUpAz.UseVisualStyleBackColor = True
        '
        'ChkIdFollowUp
        '
        Me.ChkIdFollowUp.AutoSize = True
        Me.ChkIdFollowUp.Location = New System.Drawing.Point(136, -3)
        Me.ChkIdFollowUp.Name = "ChkIdFollowUp"
        Me.ChkIdFollowUp.Size = New System.Drawing.Size(147, 25)
        Me.ChkIdFollowUp.TabIndex = 13
        Me.ChkIdFollowUp.Text = "محدوديت شماره پیگیری"
        Me.ChkIdFollowUp.UseVisualStyleBackColor = True
        '
        'TxtTitle1
        '
        Me.TxtTitle1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTitle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtTitle1.Location = New System.Drawing.Point(968, 625)
        Me.TxtTitle1.Name = "TxtTitle1"
        Me.TxtTitle1.ReadOnly = True
        Me.TxtTitle1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTitle1.Size = New System.Drawing.Size(254, 29)
        Me.TxtTitle1.TabIndex = 101
        Me.TxtTitle1.Text = "0"
        Me.TxtTitle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtmandeBes
        '
        Me.TxtmandeBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtmandeBes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtmandeBes.Location = New System.Drawing.Point(235, 625)
        Me.TxtmandeBes.Name = "TxtmandeBes"
        Me.TxtmandeBes.ReadOnly = True
        Me.TxtmandeBes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtmandeBes.Size = New System.Drawing.Size(113, 29)
        Me.TxtmandeBes.TabIndex = 106
        Me.TxtmandeBes.Text = "0"
        Me.TxtmandeBes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMandeBed
        '
        Me.TxtMandeBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMandeBed.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtMandeBed.Location = New System.Drawing.Point(350, 625)
        Me.TxtMandeBed.Name = "TxtMandeBed"
        Me.TxtMandeBed.ReadOnly = True
        Me.TxtMandeBed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtMandeBed.Size = New System.Drawing.Size(120, 29)
        Me.TxtMandeBed.TabIndex = 105
        Me.TxtMandeBed.Text = "0"
        Me.TxtMandeBed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GBDateReView
        '
        Me.GBDateReView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBDateReView.Controls.Add(Me.txtFollowDateTa)
        Me.GBDateReView.Controls.Add(Me.txtFollowDateAz)
        Me.GBDateReView.Controls.Add(Me.ChkDateFollowUpTa)
        Me.GBDateReView.Controls.Add(Me.ChkDateFollowUpAz)
        Me.GBDateReView.Controls.Add(Me.ChkDateFollowUp)
        Me.GBDateReView.Location = New System.Drawing.Point(1023, 82)
        Me.GBDateReView.Name = "GBDateReView"
        Me.GBDateReView.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBDateReView.Size = New System.Drawing.Size(320, 60)
        Me.GBDateReView.TabIndex = 109
        Me.GBDateReView.TabStop = False
        Me.GBDateReView.Visible = False
        '
        'txtFollowDateTa
        '
        Me.txtFollowDateTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFollowDateTa.Enabled = False
        Me.txtFollowDateTa.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFollowDateTa.Location = New System.Drawing.Point(37, 20)
        Me.txtFollowDateTa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFollowDateTa.Name = "txtFollowDateTa"
        Me.txtFollowDateTa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFollowDateTa.Size = New System.Drawing.Size(96, 29)
        Me.txtFollowDateTa.TabIndex = 68
        Me.txtFollowDateTa.ThisText = Nothing
        '
        'txtFollowDateAz
        '
        Me.txtFollowDateAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFollowDateAz.Enabled = False
        Me.txtFollowDateAz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFollowDateAz.Location = New System.Drawing.Point(180, 21)
        Me.txtFollowDateAz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFollowDateAz.Name = "txtFollowDateAz"
        Me.txtFollowDateAz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFollowDateAz.Size = New System.Drawing.Size(84, 29)
        Me.txtFollowDateAz.TabIndex = 67
        Me.txtFollowDateAz.ThisText = Nothing
        '
        'ChkDateFollowUpTa
        '
        Me.ChkDateFollowUpTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDateFollowUpTa.AutoSize = True
        Me.ChkDateFollowUpTa.Enabled = False
        Me.ChkDateFollowUpTa.Location = New System.Drawing.Point(139, 24)
        Me.ChkDateFollowUpTa.Name = "ChkDateFollowUpTa"
        Me.ChkDateFollowUpTa.Size = New System.Drawing.Size(36, 25)
        Me.ChkDateFollowUpTa.TabIndex = 16
        Me.ChkDateFollowUpTa.Text = "تا"
        Me.ChkDateFollowUpTa.UseVisualStyleBackColor = True
        '
        'ChkDateFollowUpAz
        '
        Me.ChkDateFollowUpAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDateFollowUpAz.AutoSize = True
        Me.ChkDateFollowUpAz.Enabled = False
        Me.ChkDateFollowUpAz.Location = New System.Drawing.Point(275, 25)
        Me.ChkDateFollowUpAz.Name = "ChkDateFollowUpAz"
        Me.ChkDateFollowUpAz.Size = New System.Drawing.Size(37, 25)
        Me.ChkDateFollowUpAz.TabIndex = 14
        Me.ChkDateFollowUpAz.Text = "از"
        Me.ChkDateFollowUpAz.UseVisualStyleBackColor = True
        '
        'ChkDateFollowUp
        '
        Me.ChkDateFollowUp.AutoSize = True
        Me.ChkDateFollowUp.Location = New System.Drawing.Point(158, -3)
        Me.ChkDateFollowUp.Name = "ChkDateFollowUp"
        Me.ChkDateFollowUp.Size = New System.Drawing.Size(142, 25)
        Me.ChkDateFollowUp.TabIndex = 13
        Me.ChkDateFollowUp.Text = "محدوديت تاریخ پیگیری"
        Me.ChkDateFollowUp.UseVisualStyleBackColor = True
        '
        'GBoxSearchTafsil
        '
        Me.GBoxSearchTafsil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxSearchTafsil.Controls.Add(Me.txtSearchTafsil)
        Me.GBoxSearchTafsil.Location = New System.Drawing.Point(888, 81)
        Me.GBoxSearchTafsil.Name = "GBoxSearchTafsil"
        Me.GBoxSearchTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBoxSearchTafsil.Size = New System.Drawing.Size(455, 60)
        Me.GBoxSearchTafsil.TabIndex = 110
        Me.GBoxSearchTafsil.TabStop = False
        Me.GBoxSearchTafsil.Text = "جستجوی تفصیل"
        Me.GBoxSearchTafsil.Visible = False
        '
        'txtSearchTafsil
        '
        Me.txtSearchTafsil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearchTafsil.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearchTafsil.Location = New System.Drawing.Point(6, 27)
        Me.txtSearchTafsil.MaxLength = 18
        Me.txtSearchTafsil.Name = "txtSearchTafsil"
        Me.txtSearchTafsil.ShortcutsEnabled = False
        Me.txtSearchTafsil.Size = New System.Drawing.Size(441, 29)
        Me.txtSearchTafsil.TabIndex = 15
        Me.txtSearchTafsil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Location = New System.Drawing.Point(472, 111)
        Me.btnShow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(117, 30)
        Me.btnShow.TabIndex = 111
        Me.btnShow.Text = "نمایش"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'LblBed
        '
        Me.LblBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBed.AutoSize = True
        Me.LblBed.ForeColor = System.Drawing.Color.Red
        Me.LblBed.Location = New System.Drawing.Point(176, 628)
        Me.LblBed.Name = "LblBed"
        Me.LblBed.Size = New System.Drawing.Size(43, 21)
        Me.LblBed.TabIndex = 113
        Me.LblBed.Text = "بدهکار"
        '
        'txtMandeh
        '
        Me.txtMandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMandeh.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtMandeh.Location = New System.Drawing.Point(38, 625)
        Me.txtMandeh.Name = "txtMandeh"
        Me.txtMandeh.ReadOnly = True
        Me.txtMandeh.Size = New System.Drawing.Size(113, 29)
        Me.txtMandeh.TabIndex = 112
        Me.txtMandeh.Text = "0"
        Me.txtMandeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMandeh.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(351, 111)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(117, 30)
        Me.btnPrint.TabIndex = 107
        Me.btnPrint.Text = "تهیه گزارش"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'GetGardeshMoein
        '
        Me.GetGardeshMoein.Name = "ContextMenuStripRightClick"
        Me.GetGardeshMoein.Size = New System.Drawing.Size(61, 4)
        '
        'TxtTitle2
        '
        Me.TxtTitle2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTitle2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtTitle2.Location = New System.Drawing.Point(717, 625)
        Me.TxtTitle2.Name = "TxtTitle2"
        Me.TxtTitle2.ReadOnly = True
        Me.TxtTitle2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTitle2.Size = New System.Drawing.Size(249, 29)
        Me.TxtTitle2.TabIndex = 102
        Me.TxtTitle2.Text = "0"
        Me.TxtTitle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBes
        '
        Me.TxtBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TxtBes.Location = New System.Drawing.Point(472, 625)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.ReadOnly = True
        Me.TxtBes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBes.Size = New System.Drawing.Size(120, 29)
        Me.TxtBes.TabIndex = 104
        Me.TxtBes.Text = "0"
        Me.TxtBes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBed
        '
        Me.txtBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBed.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtBed.Location = New System.Drawing.Point(594, 625)
        Me.txtBed.Name = "txtBed"
        Me.txtBed.ReadOnly = True
        Me.txtBed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBed.Size = New System.Drawing.Size(121, 29)
        Me.txtBed.TabIndex = 103
        Me.txtBed.Text = "0"
        Me.txtBed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkEnd
        '
        Me.ChkEnd.AutoSize = True
        Me.ChkEnd.Location = New System.Drawing.Point(45, 49)
        Me.ChkEnd.Name = "ChkEnd"
        Me.ChkEnd.Size = New System.Drawing.Size(65, 25)
        Me.ChkEnd.TabIndex = 4
        Me.ChkEnd.Text = "اختتامیه"
        Me.ChkEnd.UseVisualStyleBackColor = True
        '
        'ChkEftetah
        '
        Me.ChkEftetah.AutoSize = True
        Me.ChkEftetah.Location = New System.Drawing.Point(46, 21)
        Me.ChkEftetah.Name = "ChkEftetah"
        Me.ChkEftetah.Size = New System.Drawing.Size(65, 25)
        Me.ChkEftetah.TabIndex = 3
        Me.ChkEftetah.Text = "افتتاحیه"
        Me.ChkEftetah.UseVisualStyleBackColor = True
        '
        'TabcLevel
        '
        Me.TabcLevel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabcLevel.Controls.Add(Me.TabpKol)
        Me.TabcLevel.Controls.Add(Me.Tabpmoien)
        Me.TabcLevel.Controls.Add(Me.Tabptafsil)
        Me.TabcLevel.Controls.Add(Me.TabGardeshTafsil)
        Me.TabcLevel.Controls.Add(Me.TabpReView)
        Me.TabcLevel.Controls.Add(Me.TabGardeshmoein)
        Me.TabcLevel.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TabcLevel.Location = New System.Drawing.Point(4, 148)
        Me.TabcLevel.Name = "TabcLevel"
        Me.TabcLevel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabcLevel.RightToLeftLayout = True
        Me.TabcLevel.SelectedIndex = 0
        Me.TabcLevel.Size = New System.Drawing.Size(1342, 477)
        Me.TabcLevel.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabcLevel.TabIndex = 100
        '
        'TabpKol
        '
        Me.TabpKol.Controls.Add(Me.GroupBox5)
        Me.TabpKol.Location = New System.Drawing.Point(4, 30)
        Me.TabpKol.Name = "TabpKol"
        Me.TabpKol.Padding = New System.Windows.Forms.Padding(3)
        Me.TabpKol.Size = New System.Drawing.Size(1334, 443)
        Me.TabpKol.TabIndex = 1
        Me.TabpKol.Text = "کل"
        Me.TabpKol.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Dgvkol)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(1328, 437)
        Me.GroupBox5.TabIndex = 73
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "لیست حساب ها"
        '
        'Dgvkol
        '
        Me.Dgvkol.AllowUserToAddRows = False
        Me.Dgvkol.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvkol.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Dgvkol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgvkol.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_kReference, Me.cln_knam1, Me.cln_knam2, Me.Cln_kBedMon, Me.Cln_kBesmon, Me.Cln_kMandeBed, Me.Cln_kMandeBes, Me.Cln_kDate, Me.Cln_kIdManualSanad, Me.Cln_kSubHeading, Me.cln_kidgroup, Me.cln_kidkol, Me.Cln_StatusOnBalanceSheet})
        Me.Dgvkol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgvkol.Location = New System.Drawing.Point(4, 27)
        Me.Dgvkol.Name = "Dgvkol"
        Me.Dgvkol.ReadOnly = True
        Me.Dgvkol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Dgvkol.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Dgvkol.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.Dgvkol.Size = New System.Drawing.Size(1320, 405)
        Me.Dgvkol.TabIndex = 53
        '
        'Cln_kReference
        '
        Me.Cln_kReference.DataPropertyName = "refrence"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Cln_kReference.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cln_kReference.Frozen = True
        Me.Cln_kReference.HeaderText = "کد حساب"
        Me.Cln_kReference.Name = "Cln_kReference"
        Me.Cln_kReference.ReadOnly = True
        '
        'cln_knam1
        '
        Me.cln_knam1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cln_knam1.DataPropertyName = "nam1"
        Me.cln_knam1.Frozen = True
        Me.cln_knam1.HeaderText = "گروه حساب"
        Me.cln_knam1.Name = "cln_knam1"
        Me.cln_knam1.ReadOnly = True
        Me.cln_knam1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cln_knam1.Visible = False
        Me.cln_knam1.Width = 250
        '
        'cln_knam2
        '
        Me.cln_knam2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cln_knam2.DataPropertyName = "nam2"
        Me.cln_knam2.Frozen = True
        Me.cln_knam2.HeaderText = "کل"
        Me.cln_knam2.Name = "cln_knam2"
        Me.cln_knam2.ReadOnly = True
        Me.cln_knam2.Width = 250
        '
        'Cln_kBedMon
        '
        Me.Cln_kBedMon.DataPropertyName = "BedMon"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Cln_kBedMon.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cln_kBedMon.HeaderText = "گردش بدهکار"
        Me.Cln_kBedMon.Name = "Cln_kBedMon"
        Me.Cln_kBedMon.ReadOnly = True
        Me.Cln_kBedMon.Width = 120
        '
        'Cln_kBesmon
        '
        Me.Cln_kBesmon.DataPropertyName = "BesMon"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Cln_kBesmon.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cln_kBesmon.HeaderText = "گردش بستانکار"
        Me.Cln_kBesmon.Name = "Cln_kBesmon"
        Me.Cln_kBesmon.ReadOnly = True
        Me.Cln_kBesmon.Width = 120
        '
        'Cln_kMandeBed
        '
        Me.Cln_kMandeBed.DataPropertyName = "MandehBed"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = "0"
        Me.Cln_kMandeBed.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cln_kMandeBed.HeaderText = "مانده بدهکار"
        Me.Cln_kMandeBed.Name = "Cln_kMandeBed"
        Me.Cln_kMandeBed.ReadOnly = True
        Me.Cln_kMandeBed.Width = 120
        '
        'Cln_kMandeBes
        '
        Me.Cln_kMandeBes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cln_kMandeBes.DataPropertyName = "MandehBes"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Cln_kMandeBes.DefaultCellStyle = DataGridViewCellStyle11
        Me.Cln_kMandeBes.HeaderText = "مانده بستانکار"
        Me.Cln_kMandeBes.Name = "Cln_kMandeBes"
        Me.Cln_kMandeBes.ReadOnly = True
        Me.Cln_kMandeBes.Width = 120
        '
        'Cln_kDate
        '
        Me.Cln_kDate.DataPropertyName = "D_date"
        Me.Cln_kDate.HeaderText = "تاریخ"
        Me.Cln_kDate.Name = "Cln_kDate"
        Me.Cln_kDate.ReadOnly = True
        Me.Cln_kDate.Visible = False
        '
        'Cln_kIdManualSanad
        '
        Me.Cln_kIdManualSanad.DataPropertyName = "IdManualSanad"
        Me.Cln_kIdManualSanad.HeaderText = "سند دستی"
        Me.Cln_kIdManualSanad.Name = "Cln_kIdManualSanad"
        Me.Cln_kIdManualSanad.ReadOnly = True
        Me.Cln_kIdManualSanad.Visible = False
        '
        'Cln_kSubHeading
        '
        Me.Cln_kSubHeading.DataPropertyName = "SubHeading"
        Me.Cln_kSubHeading.HeaderText = "شماره فرعی"
        Me.Cln_kSubHeading.Name = "Cln_kSubHeading"
        Me.Cln_kSubHeading.ReadOnly = True
        Me.Cln_kSubHeading.Visible = False
        '
        'cln_kidgroup
        '
        Me.cln_kidgroup.DataPropertyName = "idgroup"
        Me.cln_kidgroup.HeaderText = "kidgroup"
        Me.cln_kidgroup.Name = "cln_kidgroup"
        Me.cln_kidgroup.ReadOnly = True
        Me.cln_kidgroup.Visible = False
        '
        'cln_kidkol
        '
        Me.cln_kidkol.DataPropertyName = "idkol"
        Me.cln_kidkol.HeaderText = "kidkol"
        Me.cln_kidkol.Name = "cln_kidkol"
        Me.cln_kidkol.ReadOnly = True
        Me.cln_kidkol.Visible = False
        '
        'Cln_StatusOnBalanceSheet
        '
        Me.Cln_StatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.HeaderText = "نوع سند"
        Me.Cln_StatusOnBalanceSheet.Name = "Cln_StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.ReadOnly = True
        Me.Cln_StatusOnBalanceSheet.Visible = False
        '
        'Tabpmoien
        '
        Me.Tabpmoien.Controls.Add(Me.GroupBox3)
        Me.Tabpmoien.Location = New System.Drawing.Point(4, 30)
        Me.Tabpmoien.Name = "Tabpmoien"
        Me.Tabpmoien.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabpmoien.Size = New System.Drawing.Size(1334, 443)
        Me.Tabpmoien.TabIndex = 2
        Me.Tabpmoien.Text = "معین"
        Me.Tabpmoien.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DgvMoein)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(1328, 437)
        Me.GroupBox3.TabIndex = 74
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "لیست حساب ها"
        '
        'DgvMoein
        '
        Me.DgvMoein.AllowUserToAddRows = False
        Me.DgvMoein.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMoein.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvMoein.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMoein.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_mReference, Me.cln_mnam1, Me.cln_mnam2, Me.cln_mBedMon, Me.cln_mBesMon, Me.cln_mMandehBed, Me.cln_mMandehBes, Me.Cln_mDate, Me.Cln_mIdManualSanad, Me.Cln_mSubHeading, Me.Cln_mStatusOnBalanceSheet, Me.cln_midgroup, Me.cln_midkol, Me.cln_midmoein})
        Me.DgvMoein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMoein.Location = New System.Drawing.Point(4, 27)
        Me.DgvMoein.Name = "DgvMoein"
        Me.DgvMoein.ReadOnly = True
        Me.DgvMoein.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DgvMoein.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DgvMoein.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DgvMoein.Size = New System.Drawing.Size(1320, 405)
        Me.DgvMoein.TabIndex = 53
        '
        'Cln_mReference
        '
        Me.Cln_mReference.DataPropertyName = "refrence"
        Me.Cln_mReference.Frozen = True
        Me.Cln_mReference.HeaderText = "کد حساب"
        Me.Cln_mReference.Name = "Cln_mReference"
        Me.Cln_mReference.ReadOnly = True
        '
        'cln_mnam1
        '
        Me.cln_mnam1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cln_mnam1.DataPropertyName = "nam1"
        Me.cln_mnam1.Frozen = True
        Me.cln_mnam1.HeaderText = "کل"
        Me.cln_mnam1.Name = "cln_mnam1"
        Me.cln_mnam1.ReadOnly = True
        Me.cln_mnam1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cln_mnam1.Visible = False
        Me.cln_mnam1.Width = 250
        '
        'cln_mnam2
        '
        Me.cln_mnam2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cln_mnam2.DataPropertyName = "nam2"
        Me.cln_mnam2.Frozen = True
        Me.cln_mnam2.HeaderText = "معین"
        Me.cln_mnam2.Name = "cln_mnam2"
        Me.cln_mnam2.ReadOnly = True
        Me.cln_mnam2.Width = 250
        '
        'cln_mBedMon
        '
        Me.cln_mBedMon.DataPropertyName = "BedMon"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = "0"
        Me.cln_mBedMon.DefaultCellStyle = DataGridViewCellStyle13
        Me.cln_mBedMon.HeaderText = "گردش بدهکار"
        Me.cln_mBedMon.Name = "cln_mBedMon"
        Me.cln_mBedMon.ReadOnly = True
        Me.cln_mBedMon.Width = 120
        '
        'cln_mBesMon
        '
        Me.cln_mBesMon.DataPropertyName = "BesMon"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = "0"
        Me.cln_mBesMon.DefaultCellStyle = DataGridViewCellStyle14
        Me.cln_mBesMon.HeaderText = "گردش بستانکار"
        Me.cln_mBesMon.Name = "cln_mBesMon"
        Me.cln_mBesMon.ReadOnly = True
        Me.cln_mBesMon.Width = 120
        '
        'cln_mMandehBed
        '
        Me.cln_mMandehBed.DataPropertyName = "MandehBed"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = "0"
        Me.cln_mMandehBed.DefaultCellStyle = DataGridViewCellStyle15
        Me.cln_mMandehBed.HeaderText = "مانده بدهکار"
        Me.cln_mMandehBed.Name = "cln_mMandehBed"
        Me.cln_mMandehBed.ReadOnly = True
        Me.cln_mMandehBed.Width = 120
        '
        'cln_mMandehBes
        '
        Me.cln_mMandehBes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cln_mMandehBes.DataPropertyName = "MandehBes"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = "0"
        Me.cln_mMandehBes.DefaultCellStyle = DataGridViewCellStyle16
        Me.cln_mMandehBes.HeaderText = "مانده بستانکار"
        Me.cln_mMandehBes.Name = "cln_mMandehBes"
        Me.cln_mMandehBes.ReadOnly = True
        Me.cln_mMandehBes.Width = 120
        '
        'Cln_mDate
        '
        Me.Cln_mDate.DataPropertyName = "D_date"
        Me.Cln_mDate.HeaderText = "تاریخ"
        Me.Cln_mDate.Name = "Cln_mDate"
        Me.Cln_mDate.ReadOnly = True
        Me.Cln_mDate.Visible = False
        '
        'Cln_mIdManualSanad
        '
        Me.Cln_mIdManualSanad.DataPropertyName = "IdManualSanad"
        Me.Cln_mIdManualSanad.HeaderText = "سند دستی"
        Me.Cln_mIdManualSanad.Name = "Cln_mIdManualSanad"
        Me.Cln_mIdManualSanad.ReadOnly = True
        Me.Cln_mIdManualSanad.Visible = False
        '
        'Cln_mSubHeading
        '
        Me.Cln_mSubHeading.DataPropertyName = "SubHeading"
        Me.Cln_mSubHeading.HeaderText = "شماره فرعی"
        Me.Cln_mSubHeading.Name = "Cln_mSubHeading"
        Me.Cln_mSubHeading.ReadOnly = True
        Me.Cln_mSubHeading.Visible = False
        '
        'Cln_mStatusOnBalanceSheet
        '
        Me.Cln_mStatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_mStatusOnBalanceSheet.HeaderText = "نوع سند"
        Me.Cln_mStatusOnBalanceSheet.Name = "Cln_mStatusOnBalanceSheet"
        Me.Cln_mStatusOnBalanceSheet.ReadOnly = True
        Me.Cln_mStatusOnBalanceSheet.Visible = False
        '
        'cln_midgroup
        '
        Me.cln_midgroup.DataPropertyName = "Idgroup"
        Me.cln_midgroup.HeaderText = "midgroup"
        Me.cln_midgroup.Name = "cln_midgroup"
        Me.cln_midgroup.ReadOnly = True
        Me.cln_midgroup.Visible = False
        '
        'cln_midkol
        '
        Me.cln_midkol.DataPropertyName = "idkol"
        Me.cln_midkol.HeaderText = "midkol"
        Me.cln_midkol.Name = "cln_midkol"
        Me.cln_midkol.ReadOnly = True
        Me.cln_midkol.Visible = False
        '
        'cln_midmoein
        '
        Me.cln_midmoein.DataPropertyName = "idmoein"
        Me.cln_midmoein.HeaderText = "midmoein"
        Me.cln_midmoein.Name = "cln_midmoein"
        Me.cln_midmoein.ReadOnly = True
        Me.cln_midmoein.Visible = False
        '
        'Tabptafsil
        '
        Me.Tabptafsil.Controls.Add(Me.GroupBox7)
        Me.Tabptafsil.Location = New System.Drawing.Point(4, 30)
        Me.Tabptafsil.Name = "Tabptafsil"
        Me.Tabptafsil.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabptafsil.Size = New System.Drawing.Size(1334, 443)
        Me.Tabptafsil.TabIndex = 3
        Me.Tabptafsil.Text = "تفصیل"
        Me.Tabptafsil.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DgvTafsil)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox7.Size = New System.Drawing.Size(1328, 437)
        Me.GroupBox7.TabIndex = 74
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "لیست حساب ها"
        '
        'TabGardeshTafsil
        '
        Me.TabGardeshTafsil.Controls.Add(Me.GroupBox9)
        Me.TabGardeshTafsil.Location = New System.Drawing.Point(4, 30)
        Me.TabGardeshTafsil.Name = "TabGardeshTafsil"
        Me.TabGardeshTafsil.Size = New System.Drawing.Size(1334, 443)
        Me.TabGardeshTafsil.TabIndex = 5
        Me.TabGardeshTafsil.Text = "گردش تفصیل"
        Me.TabGardeshTafsil.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.DgvGTafsil)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox9.Size = New System.Drawing.Size(1334, 443)
        Me.GroupBox9.TabIndex = 75
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "لیست حساب ها"
        '
        'ChkEndHesab
        '
        Me.ChkEndHesab.AutoSize = True
        Me.ChkEndHesab.Location = New System.Drawing.Point(6, 77)
        Me.ChkEndHesab.Name = "ChkEndHesab"
        Me.ChkEndHesab.Size = New System.Drawing.Size(104, 25)
        Me.ChkEndHesab.TabIndex = 5
        Me.ChkEndHesab.Text = "بستن حساب ها"
        Me.ChkEndHesab.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ChkEnd)
        Me.GroupBox4.Controls.Add(Me.ChkEndHesab)
        Me.GroupBox4.Controls.Add(Me.ChkEftetah)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(118, 115)
        Me.GroupBox4.TabIndex = 99
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "نوع سند"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmboListMon)
        Me.GroupBox1.Controls.Add(Me.Chkdate)
        Me.GroupBox1.Controls.Add(Me.ChkTaDate)
        Me.GroupBox1.Controls.Add(Me.ChkAzDate)
        Me.GroupBox1.Controls.Add(Me.FarsiDateaz)
        Me.GroupBox1.Controls.Add(Me.FarsiDateta)
        Me.GroupBox1.Location = New System.Drawing.Point(888, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(456, 60)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        '
        'CmboListMon
        '
        Me.CmboListMon.Enabled = False
        Me.CmboListMon.FormattingEnabled = True
        Me.CmboListMon.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
        Me.CmboListMon.Location = New System.Drawing.Point(315, 19)
        Me.CmboListMon.Name = "CmboListMon"
        Me.CmboListMon.Size = New System.Drawing.Size(132, 29)
        Me.CmboListMon.TabIndex = 72
        '
        'Chkdate
        '
        Me.Chkdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chkdate.AutoSize = True
        Me.Chkdate.Location = New System.Drawing.Point(330, -5)
        Me.Chkdate.Name = "Chkdate"
        Me.Chkdate.Size = New System.Drawing.Size(109, 25)
        Me.Chkdate.TabIndex = 69
        Me.Chkdate.Text = "محدودیت زمانی"
        Me.Chkdate.UseVisualStyleBackColor = True
        '
        'ChkTaDate
        '
        Me.ChkTaDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaDate.AutoSize = True
        Me.ChkTaDate.Enabled = False
        Me.ChkTaDate.Location = New System.Drawing.Point(124, 23)
        Me.ChkTaDate.Name = "ChkTaDate"
        Me.ChkTaDate.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaDate.TabIndex = 68
        Me.ChkTaDate.Text = "تا"
        Me.ChkTaDate.UseVisualStyleBackColor = True
        '
        'ChkAzDate
        '
        Me.ChkAzDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzDate.AutoSize = True
        Me.ChkAzDate.Enabled = False
        Me.ChkAzDate.Location = New System.Drawing.Point(273, 23)
        Me.ChkAzDate.Name = "ChkAzDate"
        Me.ChkAzDate.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzDate.TabIndex = 67
        Me.ChkAzDate.Text = "از"
        Me.ChkAzDate.UseVisualStyleBackColor = True
        '
        'FarsiDateaz
        '
        Me.FarsiDateaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateaz.Enabled = False
        Me.FarsiDateaz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FarsiDateaz.Location = New System.Drawing.Point(172, 21)
        Me.FarsiDateaz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateaz.Name = "FarsiDateaz"
        Me.FarsiDateaz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateaz.Size = New System.Drawing.Size(96, 29)
        Me.FarsiDateaz.TabIndex = 66
        Me.FarsiDateaz.ThisText = Nothing
        '
        'FarsiDateta
        '
        Me.FarsiDateta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDateta.Enabled = False
        Me.FarsiDateta.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FarsiDateta.Location = New System.Drawing.Point(25, 21)
        Me.FarsiDateta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDateta.Name = "FarsiDateta"
        Me.FarsiDateta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDateta.Size = New System.Drawing.Size(96, 29)
        Me.FarsiDateta.TabIndex = 65
        Me.FarsiDateta.ThisText = Nothing
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TxtIdTa)
        Me.GroupBox6.Controls.Add(Me.TxtIdAz)
        Me.GroupBox6.Controls.Add(Me.ChkTaId)
        Me.GroupBox6.Controls.Add(Me.ChkAzId)
        Me.GroupBox6.Controls.Add(Me.ChkId)
        Me.GroupBox6.Location = New System.Drawing.Point(594, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(291, 60)
        Me.GroupBox6.TabIndex = 97
        Me.GroupBox6.TabStop = False
        '
        'TxtIdTa
        '
        Me.TxtIdTa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdTa.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdTa.Enabled = False
        Me.TxtIdTa.Location = New System.Drawing.Point(31, 21)
        Me.TxtIdTa.MaxLength = 18
        Me.TxtIdTa.Name = "TxtIdTa"
        Me.TxtIdTa.ShortcutsEnabled = False
        Me.TxtIdTa.Size = New System.Drawing.Size(86, 29)
        Me.TxtIdTa.TabIndex = 17
        Me.TxtIdTa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdAz
        '
        Me.TxtIdAz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdAz.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdAz.Enabled = False
        Me.TxtIdAz.Location = New System.Drawing.Point(170, 21)
        Me.TxtIdAz.MaxLength = 18
        Me.TxtIdAz.Name = "TxtIdAz"
        Me.TxtIdAz.ShortcutsEnabled = False
        Me.TxtIdAz.Size = New System.Drawing.Size(70, 29)
        Me.TxtIdAz.TabIndex = 15
        Me.TxtIdAz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaId
        '
        Me.ChkTaId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaId.AutoSize = True
        Me.ChkTaId.Enabled = False
        Me.ChkTaId.Location = New System.Drawing.Point(123, 23)
        Me.ChkTaId.Name = "ChkTaId"
        Me.ChkTaId.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaId.TabIndex = 16
        Me.ChkTaId.Text = "تا"
        Me.ChkTaId.UseVisualStyleBackColor = True
        '
        'ChkAzId
        '
        Me.ChkAzId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzId.AutoSize = True
        Me.ChkAzId.Enabled = False
        Me.ChkAzId.Location = New System.Drawing.Point(246, 25)
        Me.ChkAzId.Name = "ChkAzId"
        Me.ChkAzId.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzId.TabIndex = 14
        Me.ChkAzId.Text = "از"
        Me.ChkAzId.UseVisualStyleBackColor = True
        '
        'ChkId
        '
        Me.ChkId.AutoSize = True
        Me.ChkId.Location = New System.Drawing.Point(178, -4)
        Me.ChkId.Name = "ChkId"
        Me.ChkId.Size = New System.Drawing.Size(103, 25)
        Me.ChkId.TabIndex = 13
        Me.ChkId.Text = "محدوديت سند"
        Me.ChkId.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtSubHeading2)
        Me.GroupBox2.Controls.Add(Me.txtSubHeading1)
        Me.GroupBox2.Controls.Add(Me.ChkTaSubHeading)
        Me.GroupBox2.Controls.Add(Me.ChkAzSubHeading)
        Me.GroupBox2.Controls.Add(Me.ChkSubHeading)
        Me.GroupBox2.Location = New System.Drawing.Point(350, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(239, 60)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'txtSubHeading2
        '
        Me.txtSubHeading2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubHeading2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubHeading2.Enabled = False
        Me.txtSubHeading2.Location = New System.Drawing.Point(13, 22)
        Me.txtSubHeading2.MaxLength = 18
        Me.txtSubHeading2.Name = "txtSubHeading2"
        Me.txtSubHeading2.ShortcutsEnabled = False
        Me.txtSubHeading2.Size = New System.Drawing.Size(61, 29)
        Me.txtSubHeading2.TabIndex = 17
        Me.txtSubHeading2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubHeading1
        '
        Me.txtSubHeading1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubHeading1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubHeading1.Enabled = False
        Me.txtSubHeading1.Location = New System.Drawing.Point(122, 22)
        Me.txtSubHeading1.MaxLength = 18
        Me.txtSubHeading1.Name = "txtSubHeading1"
        Me.txtSubHeading1.ShortcutsEnabled = False
        Me.txtSubHeading1.Size = New System.Drawing.Size(61, 29)
        Me.txtSubHeading1.TabIndex = 15
        Me.txtSubHeading1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkTaSubHeading
        '
        Me.ChkTaSubHeading.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkTaSubHeading.AutoSize = True
        Me.ChkTaSubHeading.Enabled = False
        Me.ChkTaSubHeading.Location = New System.Drawing.Point(80, 23)
        Me.ChkTaSubHeading.Name = "ChkTaSubHeading"
        Me.ChkTaSubHeading.Size = New System.Drawing.Size(36, 25)
        Me.ChkTaSubHeading.TabIndex = 16
        Me.ChkTaSubHeading.Text = "تا"
        Me.ChkTaSubHeading.UseVisualStyleBackColor = True
        '
        'ChkAzSubHeading
        '
        Me.ChkAzSubHeading.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAzSubHeading.AutoSize = True
        Me.ChkAzSubHeading.Enabled = False
        Me.ChkAzSubHeading.Location = New System.Drawing.Point(189, 24)
        Me.ChkAzSubHeading.Name = "ChkAzSubHeading"
        Me.ChkAzSubHeading.Size = New System.Drawing.Size(37, 25)
        Me.ChkAzSubHeading.TabIndex = 14
        Me.ChkAzSubHeading.Text = "از"
        Me.ChkAzSubHeading.UseVisualStyleBackColor = True
        '
        'ChkSubHeading
        '
        Me.ChkSubHeading.AutoSize = True
        Me.ChkSubHeading.Location = New System.Drawing.Point(98, -4)
        Me.ChkSubHeading.Name = "ChkSubHeading"
        Me.ChkSubHeading.Size = New System.Drawing.Size(141, 25)
        Me.ChkSubHeading.TabIndex = 13
        Me.ChkSubHeading.Text = "محدودیت شماره فرعی"
        Me.ChkSubHeading.UseVisualStyleBackColor = True
        '
        'CmbCenter
        '
        Me.CmbCenter.FormattingEnabled = True
        Me.CmbCenter.Location = New System.Drawing.Point(17, 20)
        Me.CmbCenter.Name = "CmbCenter"
        Me.CmbCenter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCenter.Size = New System.Drawing.Size(167, 29)
        Me.CmbCenter.TabIndex = 115
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChkFloatingCenter)
        Me.GroupBox10.Controls.Add(Me.CmbCenter)
        Me.GroupBox10.Location = New System.Drawing.Point(131, 17)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox10.Size = New System.Drawing.Size(212, 60)
        Me.GroupBox10.TabIndex = 116
        Me.GroupBox10.TabStop = False
        '
        'ChkFloatingCenter
        '
        Me.ChkFloatingCenter.AutoSize = True
        Me.ChkFloatingCenter.Location = New System.Drawing.Point(115, -5)
        Me.ChkFloatingCenter.Name = "ChkFloatingCenter"
        Me.ChkFloatingCenter.Size = New System.Drawing.Size(83, 25)
        Me.ChkFloatingCenter.TabIndex = 116
        Me.ChkFloatingCenter.Text = "مرکز شناور"
        Me.ChkFloatingCenter.UseVisualStyleBackColor = True
        '
        'ChkWithoutTafsilfilter
        '
        Me.ChkWithoutTafsilfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkWithoutTafsilfilter.AutoSize = True
        Me.ChkWithoutTafsilfilter.Location = New System.Drawing.Point(228, 117)
        Me.ChkWithoutTafsilfilter.Name = "ChkWithoutTafsilfilter"
        Me.ChkWithoutTafsilfilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkWithoutTafsilfilter.Size = New System.Drawing.Size(115, 25)
        Me.ChkWithoutTafsilfilter.TabIndex = 16
        Me.ChkWithoutTafsilfilter.Text = "بدون فیلتر تفصیل"
        Me.ChkWithoutTafsilfilter.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Font = New System.Drawing.Font("B Traffic", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 656)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(1350, 29)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 117
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(181, 24)
        Me.ToolStripStatusLabel1.Text = "F8 مشاهده معین تجمیعی سطوح تفصیل"
        '
        'BtnRefreshMojodyKala
        '
        Me.BtnRefreshMojodyKala.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRefreshMojodyKala.Location = New System.Drawing.Point(7, 138)
        Me.BtnRefreshMojodyKala.Name = "BtnRefreshMojodyKala"
        Me.BtnRefreshMojodyKala.Size = New System.Drawing.Size(118, 31)
        Me.BtnRefreshMojodyKala.TabIndex = 118
        Me.BtnRefreshMojodyKala.Text = "بروز رسانی کالا "
        Me.BtnRefreshMojodyKala.UseVisualStyleBackColor = True
        Me.BtnRefreshMojodyKala.Visible = False
        '
        'Cln_IdManualsanad
        '
        Me.Cln_IdManualsanad.DataPropertyName = "Idmanualsanad"
        Me.Cln_IdManualsanad.HeaderText = "IdManualsanad"
        Me.Cln_IdManualsanad.Name = "Cln_IdManualsanad"
        Me.Cln_IdManualsanad.ReadOnly = True
        Me.Cln_IdManualsanad.Visible = False
        '
        'Cln_gtidtafsil
        '
        Me.Cln_gtidtafsil.DataPropertyName = "idtafsil"
        Me.Cln_gtidtafsil.HeaderText = "idtafsil"
        Me.Cln_gtidtafsil.Name = "Cln_gtidtafsil"
        Me.Cln_gtidtafsil.ReadOnly = True
        Me.Cln_gtidtafsil.Visible = False
        '
        'Cln_gtidmoein
        '
        Me.Cln_gtidmoein.DataPropertyName = "idmoein"
        Me.Cln_gtidmoein.HeaderText = "idmoein"
        Me.Cln_gtidmoein.Name = "Cln_gtidmoein"
        Me.Cln_gtidmoein.ReadOnly = True
        Me.Cln_gtidmoein.Visible = False
        '
        'Cln_gtidkol
        '
        Me.Cln_gtidkol.DataPropertyName = "idkol"
        Me.Cln_gtidkol.HeaderText = "idkol"
        Me.Cln_gtidkol.Name = "Cln_gtidkol"
        Me.Cln_gtidkol.ReadOnly = True
        Me.Cln_gtidkol.Visible = False
        '
        'Cln_gtIdgroup
        '
        Me.Cln_gtIdgroup.DataPropertyName = "Idgroup"
        Me.Cln_gtIdgroup.HeaderText = "Idgroup"
        Me.Cln_gtIdgroup.Name = "Cln_gtIdgroup"
        Me.Cln_gtIdgroup.ReadOnly = True
        Me.Cln_gtIdgroup.Visible = False
        '
        'Cln_gtStatusOnBalanceSheet
        '
        Me.Cln_gtStatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_gtStatusOnBalanceSheet.HeaderText = "نوع سند"
        Me.Cln_gtStatusOnBalanceSheet.Name = "Cln_gtStatusOnBalanceSheet"
        Me.Cln_gtStatusOnBalanceSheet.ReadOnly = True
        Me.Cln_gtStatusOnBalanceSheet.Visible = False
        '
        'Cln_gtSubHeading
        '
        Me.Cln_gtSubHeading.DataPropertyName = "SubHeading"
        Me.Cln_gtSubHeading.HeaderText = "شماره فرعی"
        Me.Cln_gtSubHeading.Name = "Cln_gtSubHeading"
        Me.Cln_gtSubHeading.ReadOnly = True
        '
        'Cln_gtMandeh
        '
        Me.Cln_gtMandeh.DataPropertyName = "Mandeh"
        DataGridViewCellStyle17.Format = "N0"
        Me.Cln_gtMandeh.DefaultCellStyle = DataGridViewCellStyle17
        Me.Cln_gtMandeh.HeaderText = "مانده"
        Me.Cln_gtMandeh.Name = "Cln_gtMandeh"
        Me.Cln_gtMandeh.ReadOnly = True
        '
        'Cln_gtT
        '
        Me.Cln_gtT.DataPropertyName = "T"
        Me.Cln_gtT.HeaderText = "ت"
        Me.Cln_gtT.Name = "Cln_gtT"
        Me.Cln_gtT.ReadOnly = True
        Me.Cln_gtT.Width = 80
        '
        'Cln_gtmandehbes
        '
        Me.Cln_gtmandehbes.DataPropertyName = "mandehbes"
        DataGridViewCellStyle18.Format = "N0"
        Me.Cln_gtmandehbes.DefaultCellStyle = DataGridViewCellStyle18
        Me.Cln_gtmandehbes.HeaderText = "مانده بستانکار"
        Me.Cln_gtmandehbes.Name = "Cln_gtmandehbes"
        Me.Cln_gtmandehbes.ReadOnly = True
        Me.Cln_gtmandehbes.Visible = False
        '
        'Cln_gtmandehbed
        '
        Me.Cln_gtmandehbed.DataPropertyName = "mandehbed"
        DataGridViewCellStyle19.Format = "N0"
        Me.Cln_gtmandehbed.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cln_gtmandehbed.HeaderText = "مانده بدهکار"
        Me.Cln_gtmandehbed.Name = "Cln_gtmandehbed"
        Me.Cln_gtmandehbed.ReadOnly = True
        Me.Cln_gtmandehbed.Visible = False
        '
        'Cln_gtbesmon
        '
        Me.Cln_gtbesmon.DataPropertyName = "besmon"
        DataGridViewCellStyle20.Format = "N0"
        Me.Cln_gtbesmon.DefaultCellStyle = DataGridViewCellStyle20
        Me.Cln_gtbesmon.HeaderText = "گردش بستانکار"
        Me.Cln_gtbesmon.Name = "Cln_gtbesmon"
        Me.Cln_gtbesmon.ReadOnly = True
        '
        'Cln_gtbedmon
        '
        Me.Cln_gtbedmon.DataPropertyName = "bedmon"
        DataGridViewCellStyle21.Format = "N0"
        Me.Cln_gtbedmon.DefaultCellStyle = DataGridViewCellStyle21
        Me.Cln_gtbedmon.HeaderText = "گردش بدهکار"
        Me.Cln_gtbedmon.Name = "Cln_gtbedmon"
        Me.Cln_gtbedmon.ReadOnly = True
        '
        'Cln_gtnam2
        '
        Me.Cln_gtnam2.DataPropertyName = "nam2"
        Me.Cln_gtnam2.HeaderText = "شرح"
        Me.Cln_gtnam2.Name = "Cln_gtnam2"
        Me.Cln_gtnam2.ReadOnly = True
        Me.Cln_gtnam2.Width = 210
        '
        'Cln_gtnam1
        '
        Me.Cln_gtnam1.DataPropertyName = "nam1"
        Me.Cln_gtnam1.HeaderText = "معین"
        Me.Cln_gtnam1.Name = "Cln_gtnam1"
        Me.Cln_gtnam1.ReadOnly = True
        Me.Cln_gtnam1.Visible = False
        Me.Cln_gtnam1.Width = 210
        '
        'Cln_gtReference
        '
        Me.Cln_gtReference.DataPropertyName = "Refrence"
        Me.Cln_gtReference.HeaderText = "کد حساب"
        Me.Cln_gtReference.Name = "Cln_gtReference"
        Me.Cln_gtReference.ReadOnly = True
        '
        'Cln_gtDate
        '
        Me.Cln_gtDate.DataPropertyName = "D_Date"
        Me.Cln_gtDate.HeaderText = "تاریخ"
        Me.Cln_gtDate.Name = "Cln_gtDate"
        Me.Cln_gtDate.ReadOnly = True
        '
        'Cln_gtIdSanadManual
        '
        Me.Cln_gtIdSanadManual.DataPropertyName = "IdListsanad"
        Me.Cln_gtIdSanadManual.HeaderText = "سند دستی"
        Me.Cln_gtIdSanadManual.Name = "Cln_gtIdSanadManual"
        Me.Cln_gtIdSanadManual.ReadOnly = True
        '
        'DgvGTafsil
        '
        Me.DgvGTafsil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGTafsil.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_gtIdSanadManual, Me.Cln_gtDate, Me.Cln_gtReference, Me.Cln_gtnam1, Me.Cln_gtnam2, Me.Cln_gtbedmon, Me.Cln_gtbesmon, Me.Cln_gtmandehbed, Me.Cln_gtmandehbes, Me.Cln_gtT, Me.Cln_gtMandeh, Me.Cln_gtSubHeading, Me.Cln_gtStatusOnBalanceSheet, Me.Cln_gtIdgroup, Me.Cln_gtidkol, Me.Cln_gtidmoein, Me.Cln_gtidtafsil, Me.Cln_IdManualsanad})
        Me.DgvGTafsil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvGTafsil.Location = New System.Drawing.Point(4, 27)
        Me.DgvGTafsil.Name = "DgvGTafsil"
        Me.DgvGTafsil.ReadOnly = True
        Me.DgvGTafsil.Size = New System.Drawing.Size(1326, 411)
        Me.DgvGTafsil.TabIndex = 54
        '
        'DgvTafsil
        '
        Me.DgvTafsil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTafsil.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_tReference, Me.cln_tnam1, Me.cln_tidtafsil, Me.cln_tnam2, Me.cln_tbedmon, Me.cln_tbesmon, Me.cln_tmandehbed, Me.cln_tmandehbes, Me.Cln_tDate, Me.Cln_tIdSanadManual, Me.Cln_tSubHeading, Me.Cln_tStatusOnBalanceSheet, Me.cln_tIdgroup, Me.cln_tidkol, Me.cln_tidmoein})
        Me.DgvTafsil.Location = New System.Drawing.Point(10, 23)
        Me.DgvTafsil.Name = "DgvTafsil"
        Me.DgvTafsil.ReadOnly = True
        Me.DgvTafsil.Size = New System.Drawing.Size(1309, 406)
        Me.DgvTafsil.TabIndex = 56
        '
        'Cln_tReference
        '
        Me.Cln_tReference.DataPropertyName = "refrence"
        Me.Cln_tReference.HeaderText = "کد معین"
        Me.Cln_tReference.Name = "Cln_tReference"
        Me.Cln_tReference.ReadOnly = True
        Me.Cln_tReference.Width = 110
        '
        'cln_tnam1
        '
        Me.cln_tnam1.DataPropertyName = "nam1"
        Me.cln_tnam1.HeaderText = "معین"
        Me.cln_tnam1.Name = "cln_tnam1"
        Me.cln_tnam1.ReadOnly = True
        Me.cln_tnam1.Width = 200
        '
        'cln_tidtafsil
        '
        Me.cln_tidtafsil.DataPropertyName = "idtafsil"
        Me.cln_tidtafsil.HeaderText = "کد حساب"
        Me.cln_tidtafsil.Name = "cln_tidtafsil"
        Me.cln_tidtafsil.ReadOnly = True
        Me.cln_tidtafsil.Width = 110
        '
        'cln_tnam2
        '
        Me.cln_tnam2.DataPropertyName = "nam2"
        Me.cln_tnam2.HeaderText = "تفصیل"
        Me.cln_tnam2.Name = "cln_tnam2"
        Me.cln_tnam2.ReadOnly = True
        Me.cln_tnam2.Width = 200
        '
        'cln_tbedmon
        '
        Me.cln_tbedmon.DataPropertyName = "bedmon"
        Me.cln_tbedmon.HeaderText = "گردش بدهکار"
        Me.cln_tbedmon.Name = "cln_tbedmon"
        Me.cln_tbedmon.ReadOnly = True
        Me.cln_tbedmon.Width = 110
        '
        'cln_tbesmon
        '
        Me.cln_tbesmon.DataPropertyName = "besmon"
        Me.cln_tbesmon.HeaderText = "گردش بستانکار"
        Me.cln_tbesmon.Name = "cln_tbesmon"
        Me.cln_tbesmon.ReadOnly = True
        Me.cln_tbesmon.Width = 110
        '
        'cln_tmandehbed
        '
        Me.cln_tmandehbed.DataPropertyName = "mandehbed"
        Me.cln_tmandehbed.HeaderText = "مانده بدهکار"
        Me.cln_tmandehbed.Name = "cln_tmandehbed"
        Me.cln_tmandehbed.ReadOnly = True
        Me.cln_tmandehbed.Width = 110
        '
        'cln_tmandehbes
        '
        Me.cln_tmandehbes.DataPropertyName = "mandehbes"
        Me.cln_tmandehbes.HeaderText = "مانده بستانکار"
        Me.cln_tmandehbes.Name = "cln_tmandehbes"
        Me.cln_tmandehbes.ReadOnly = True
        Me.cln_tmandehbes.Width = 110
        '
        'Cln_tDate
        '
        Me.Cln_tDate.DataPropertyName = "D_date"
        Me.Cln_tDate.HeaderText = "تاریخ"
        Me.Cln_tDate.Name = "Cln_tDate"
        Me.Cln_tDate.ReadOnly = True
        Me.Cln_tDate.Visible = False
        '
        'Cln_tIdSanadManual
        '
        Me.Cln_tIdSanadManual.DataPropertyName = "IdManualSanad"
        Me.Cln_tIdSanadManual.HeaderText = "سند دستی"
        Me.Cln_tIdSanadManual.Name = "Cln_tIdSanadManual"
        Me.Cln_tIdSanadManual.ReadOnly = True
        Me.Cln_tIdSanadManual.Visible = False
        '
        'Cln_tSubHeading
        '
        Me.Cln_tSubHeading.DataPropertyName = "SubHeading"
        Me.Cln_tSubHeading.HeaderText = "شماره فرعی"
        Me.Cln_tSubHeading.Name = "Cln_tSubHeading"
        Me.Cln_tSubHeading.ReadOnly = True
        Me.Cln_tSubHeading.Visible = False
        '
        'Cln_tStatusOnBalanceSheet
        '
        Me.Cln_tStatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_tStatusOnBalanceSheet.HeaderText = "نوع سند"
        Me.Cln_tStatusOnBalanceSheet.Name = "Cln_tStatusOnBalanceSheet"
        Me.Cln_tStatusOnBalanceSheet.ReadOnly = True
        Me.Cln_tStatusOnBalanceSheet.Visible = False
        '
        'cln_tIdgroup
        '
        Me.cln_tIdgroup.DataPropertyName = "Idgroup"
        Me.cln_tIdgroup.HeaderText = "Idgroup"
        Me.cln_tIdgroup.Name = "cln_tIdgroup"
        Me.cln_tIdgroup.ReadOnly = True
        Me.cln_tIdgroup.Visible = False
        '
        'cln_tidkol
        '
        Me.cln_tidkol.DataPropertyName = "idkol"
        Me.cln_tidkol.HeaderText = "idKol"
        Me.cln_tidkol.Name = "cln_tidkol"
        Me.cln_tidkol.ReadOnly = True
        Me.cln_tidkol.Visible = False
        '
        'cln_tidmoein
        '
        Me.cln_tidmoein.DataPropertyName = "idmoein"
        Me.cln_tidmoein.HeaderText = "idmoein"
        Me.cln_tidmoein.Name = "cln_tidmoein"
        Me.cln_tidmoein.ReadOnly = True
        Me.cln_tidmoein.Visible = False
        '
        'frmNewReviewAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 685)
        Me.Controls.Add(Me.BtnRefreshMojodyKala)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ChkWithoutTafsilfilter)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.LblBes)
        Me.Controls.Add(Me.GBIdReView)
        Me.Controls.Add(Me.TxtTitle1)
        Me.Controls.Add(Me.TxtmandeBes)
        Me.Controls.Add(Me.TxtMandeBed)
        Me.Controls.Add(Me.GBDateReView)
        Me.Controls.Add(Me.GBoxSearchTafsil)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.LblBed)
        Me.Controls.Add(Me.txtMandeh)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.TxtTitle2)
        Me.Controls.Add(Me.TxtBes)
        Me.Controls.Add(Me.txtBed)
        Me.Controls.Add(Me.TabcLevel)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmNewReviewAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مرور حساب"
        Me.TabGardeshmoein.ResumeLayout(False)
        CType(Me.DGVGMoein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabpReView.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.DGVReView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBIdReView.ResumeLayout(False)
        Me.GBIdReView.PerformLayout()
        Me.GBDateReView.ResumeLayout(False)
        Me.GBDateReView.PerformLayout()
        Me.GBoxSearchTafsil.ResumeLayout(False)
        Me.GBoxSearchTafsil.PerformLayout()
        Me.TabcLevel.ResumeLayout(False)
        Me.TabpKol.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.Dgvkol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabpmoien.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DgvMoein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabptafsil.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TabGardeshTafsil.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DgvGTafsil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvTafsil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
