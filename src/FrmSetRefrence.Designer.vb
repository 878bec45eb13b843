<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetRefrence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSetRefrence))
        Me.GrPeople = New System.Windows.Forms.GroupBox()
        Me.LblOther = New System.Windows.Forms.Label()
        Me.LblBoth = New System.Windows.Forms.Label()
        Me.LblSeller = New System.Windows.Forms.Label()
        Me.LblBuyer = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtMoeinOther = New System.Windows.Forms.TextBox()
        Me.TxtKolOther = New System.Windows.Forms.TextBox()
        Me.TxtGroupOther = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMoeinBoth = New System.Windows.Forms.TextBox()
        Me.TxtKolBoth = New System.Windows.Forms.TextBox()
        Me.TxtGroupBoth = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtMoeinSeller = New System.Windows.Forms.TextBox()
        Me.TxtKolSeller = New System.Windows.Forms.TextBox()
        Me.TxtGroupSeller = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtMoeinBuyer = New System.Windows.Forms.TextBox()
        Me.TxtKolBuyer = New System.Windows.Forms.TextBox()
        Me.TxtGroupBuyer = New System.Windows.Forms.TextBox()
        Me.TxtOther = New System.Windows.Forms.TextBox()
        Me.TxtBoth = New System.Windows.Forms.TextBox()
        Me.TxtSeller = New System.Windows.Forms.TextBox()
        Me.TxtBuyer = New System.Windows.Forms.TextBox()
        Me.Chk_Other = New System.Windows.Forms.CheckBox()
        Me.Chk_both = New System.Windows.Forms.CheckBox()
        Me.Chk_Seller = New System.Windows.Forms.CheckBox()
        Me.Chk_Buyer = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblMainGroup = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtMoeinMainGroup = New System.Windows.Forms.TextBox()
        Me.TxtKolMainGroup = New System.Windows.Forms.TextBox()
        Me.TxtGroupMainGroup = New System.Windows.Forms.TextBox()
        Me.TxtMainGroup = New System.Windows.Forms.TextBox()
        Me.Chk_MainGroup = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblPayChk = New System.Windows.Forms.Label()
        Me.LblGetChk = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtMoeinPayChk = New System.Windows.Forms.TextBox()
        Me.T = New System.Windows.Forms.TextBox()
        Me.TxtGroupPayChk = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtMoeinGetChk = New System.Windows.Forms.TextBox()
        Me.TxtKolGetChk = New System.Windows.Forms.TextBox()
        Me.TxtGroupGetChk = New System.Windows.Forms.TextBox()
        Me.TxtPayChk = New System.Windows.Forms.TextBox()
        Me.TxtGetChk = New System.Windows.Forms.TextBox()
        Me.Chk_PayCk = New System.Windows.Forms.CheckBox()
        Me.Chk_GetChk = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblBank = New System.Windows.Forms.Label()
        Me.LblBox = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtMoeinBank = New System.Windows.Forms.TextBox()
        Me.TxtKolBank = New System.Windows.Forms.TextBox()
        Me.TxtGroupBank = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtMoeinBox = New System.Windows.Forms.TextBox()
        Me.TxtKolBox = New System.Windows.Forms.TextBox()
        Me.TxtGroupBox = New System.Windows.Forms.TextBox()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.TxtBox = New System.Windows.Forms.TextBox()
        Me.Chk_Bank = New System.Windows.Forms.CheckBox()
        Me.Chk_Box = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnCacel = New System.Windows.Forms.Button()
        Me.GrPeople.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrPeople
        '
        Me.GrPeople.Controls.Add(Me.LblOther)
        Me.GrPeople.Controls.Add(Me.LblBoth)
        Me.GrPeople.Controls.Add(Me.LblSeller)
        Me.GrPeople.Controls.Add(Me.LblBuyer)
        Me.GrPeople.Controls.Add(Me.Label10)
        Me.GrPeople.Controls.Add(Me.Label11)
        Me.GrPeople.Controls.Add(Me.Label12)
        Me.GrPeople.Controls.Add(Me.TxtMoeinOther)
        Me.GrPeople.Controls.Add(Me.TxtKolOther)
        Me.GrPeople.Controls.Add(Me.TxtGroupOther)
        Me.GrPeople.Controls.Add(Me.Label7)
        Me.GrPeople.Controls.Add(Me.Label8)
        Me.GrPeople.Controls.Add(Me.Label9)
        Me.GrPeople.Controls.Add(Me.TxtMoeinBoth)
        Me.GrPeople.Controls.Add(Me.TxtKolBoth)
        Me.GrPeople.Controls.Add(Me.TxtGroupBoth)
        Me.GrPeople.Controls.Add(Me.Label4)
        Me.GrPeople.Controls.Add(Me.Label5)
        Me.GrPeople.Controls.Add(Me.Label6)
        Me.GrPeople.Controls.Add(Me.TxtMoeinSeller)
        Me.GrPeople.Controls.Add(Me.TxtKolSeller)
        Me.GrPeople.Controls.Add(Me.TxtGroupSeller)
        Me.GrPeople.Controls.Add(Me.Label3)
        Me.GrPeople.Controls.Add(Me.Label2)
        Me.GrPeople.Controls.Add(Me.Label1)
        Me.GrPeople.Controls.Add(Me.TxtMoeinBuyer)
        Me.GrPeople.Controls.Add(Me.TxtKolBuyer)
        Me.GrPeople.Controls.Add(Me.TxtGroupBuyer)
        Me.GrPeople.Controls.Add(Me.TxtOther)
        Me.GrPeople.Controls.Add(Me.TxtBoth)
        Me.GrPeople.Controls.Add(Me.TxtSeller)
        Me.GrPeople.Controls.Add(Me.TxtBuyer)
        Me.GrPeople.Controls.Add(Me.Chk_Other)
        Me.GrPeople.Controls.Add(Me.Chk_both)
        Me.GrPeople.Controls.Add(Me.Chk_Seller)
        Me.GrPeople.Controls.Add(Me.Chk_Buyer)
        Me.GrPeople.Location = New System.Drawing.Point(12, 5)
        Me.GrPeople.Name = "GrPeople"
        Me.GrPeople.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrPeople.Size = New System.Drawing.Size(615, 158)
        Me.GrPeople.TabIndex = 0
        Me.GrPeople.TabStop = False
        Me.GrPeople.Text = "طرف حساب ها"
        '
        'LblOther
        '
        Me.LblOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblOther.ForeColor = System.Drawing.Color.Red
        Me.LblOther.Location = New System.Drawing.Point(269, 120)
        Me.LblOther.Name = "LblOther"
        Me.LblOther.Size = New System.Drawing.Size(143, 29)
        Me.LblOther.TabIndex = 35
        Me.LblOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBoth
        '
        Me.LblBoth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBoth.ForeColor = System.Drawing.Color.Red
        Me.LblBoth.Location = New System.Drawing.Point(270, 85)
        Me.LblBoth.Name = "LblBoth"
        Me.LblBoth.Size = New System.Drawing.Size(143, 29)
        Me.LblBoth.TabIndex = 34
        Me.LblBoth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSeller
        '
        Me.LblSeller.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSeller.ForeColor = System.Drawing.Color.Red
        Me.LblSeller.Location = New System.Drawing.Point(270, 50)
        Me.LblSeller.Name = "LblSeller"
        Me.LblSeller.Size = New System.Drawing.Size(143, 29)
        Me.LblSeller.TabIndex = 33
        Me.LblSeller.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBuyer
        '
        Me.LblBuyer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBuyer.Font = New System.Drawing.Font("B Traffic", 7.0!, System.Drawing.FontStyle.Bold)
        Me.LblBuyer.ForeColor = System.Drawing.Color.Red
        Me.LblBuyer.Location = New System.Drawing.Point(270, 15)
        Me.LblBuyer.Name = "LblBuyer"
        Me.LblBuyer.Size = New System.Drawing.Size(143, 29)
        Me.LblBuyer.TabIndex = 32
        Me.LblBuyer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(63, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 21)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "معین"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(156, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 21)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "کل"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(238, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 21)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "گروه"
        '
        'TxtMoeinOther
        '
        Me.TxtMoeinOther.Enabled = False
        Me.TxtMoeinOther.Location = New System.Drawing.Point(8, 126)
        Me.TxtMoeinOther.Name = "TxtMoeinOther"
        Me.TxtMoeinOther.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinOther.TabIndex = 28
        Me.TxtMoeinOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolOther
        '
        Me.TxtKolOther.Enabled = False
        Me.TxtKolOther.Location = New System.Drawing.Point(101, 124)
        Me.TxtKolOther.Name = "TxtKolOther"
        Me.TxtKolOther.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolOther.TabIndex = 27
        Me.TxtKolOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupOther
        '
        Me.TxtGroupOther.Enabled = False
        Me.TxtGroupOther.Location = New System.Drawing.Point(184, 124)
        Me.TxtGroupOther.Name = "TxtGroupOther"
        Me.TxtGroupOther.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupOther.TabIndex = 26
        Me.TxtGroupOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(63, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 21)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "معین"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(156, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 21)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "کل"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(238, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 21)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "گروه"
        '
        'TxtMoeinBoth
        '
        Me.TxtMoeinBoth.Enabled = False
        Me.TxtMoeinBoth.Location = New System.Drawing.Point(8, 92)
        Me.TxtMoeinBoth.Name = "TxtMoeinBoth"
        Me.TxtMoeinBoth.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinBoth.TabIndex = 22
        Me.TxtMoeinBoth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolBoth
        '
        Me.TxtKolBoth.Enabled = False
        Me.TxtKolBoth.Location = New System.Drawing.Point(101, 90)
        Me.TxtKolBoth.Name = "TxtKolBoth"
        Me.TxtKolBoth.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolBoth.TabIndex = 21
        Me.TxtKolBoth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupBoth
        '
        Me.TxtGroupBoth.Enabled = False
        Me.TxtGroupBoth.Location = New System.Drawing.Point(184, 90)
        Me.TxtGroupBoth.Name = "TxtGroupBoth"
        Me.TxtGroupBoth.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupBoth.TabIndex = 20
        Me.TxtGroupBoth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(63, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 21)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "معین"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(156, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 21)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "کل"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(238, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 21)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "گروه"
        '
        'TxtMoeinSeller
        '
        Me.TxtMoeinSeller.Enabled = False
        Me.TxtMoeinSeller.Location = New System.Drawing.Point(8, 57)
        Me.TxtMoeinSeller.Name = "TxtMoeinSeller"
        Me.TxtMoeinSeller.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinSeller.TabIndex = 16
        Me.TxtMoeinSeller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolSeller
        '
        Me.TxtKolSeller.Enabled = False
        Me.TxtKolSeller.Location = New System.Drawing.Point(101, 55)
        Me.TxtKolSeller.Name = "TxtKolSeller"
        Me.TxtKolSeller.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolSeller.TabIndex = 15
        Me.TxtKolSeller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupSeller
        '
        Me.TxtGroupSeller.Enabled = False
        Me.TxtGroupSeller.Location = New System.Drawing.Point(184, 55)
        Me.TxtGroupSeller.Name = "TxtGroupSeller"
        Me.TxtGroupSeller.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupSeller.TabIndex = 14
        Me.TxtGroupSeller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 21)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "معین"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "کل"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(238, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "گروه"
        '
        'TxtMoeinBuyer
        '
        Me.TxtMoeinBuyer.Enabled = False
        Me.TxtMoeinBuyer.Location = New System.Drawing.Point(8, 18)
        Me.TxtMoeinBuyer.Name = "TxtMoeinBuyer"
        Me.TxtMoeinBuyer.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinBuyer.TabIndex = 10
        Me.TxtMoeinBuyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolBuyer
        '
        Me.TxtKolBuyer.Enabled = False
        Me.TxtKolBuyer.Location = New System.Drawing.Point(101, 16)
        Me.TxtKolBuyer.Name = "TxtKolBuyer"
        Me.TxtKolBuyer.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolBuyer.TabIndex = 9
        Me.TxtKolBuyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupBuyer
        '
        Me.TxtGroupBuyer.Enabled = False
        Me.TxtGroupBuyer.Location = New System.Drawing.Point(184, 16)
        Me.TxtGroupBuyer.Name = "TxtGroupBuyer"
        Me.TxtGroupBuyer.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupBuyer.TabIndex = 8
        Me.TxtGroupBuyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtOther
        '
        Me.TxtOther.Location = New System.Drawing.Point(417, 120)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(81, 29)
        Me.TxtOther.TabIndex = 7
        Me.TxtOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBoth
        '
        Me.TxtBoth.Location = New System.Drawing.Point(417, 85)
        Me.TxtBoth.Name = "TxtBoth"
        Me.TxtBoth.Size = New System.Drawing.Size(81, 29)
        Me.TxtBoth.TabIndex = 6
        Me.TxtBoth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtSeller
        '
        Me.TxtSeller.Location = New System.Drawing.Point(417, 50)
        Me.TxtSeller.Name = "TxtSeller"
        Me.TxtSeller.Size = New System.Drawing.Size(81, 29)
        Me.TxtSeller.TabIndex = 5
        Me.TxtSeller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBuyer
        '
        Me.TxtBuyer.Location = New System.Drawing.Point(417, 15)
        Me.TxtBuyer.Name = "TxtBuyer"
        Me.TxtBuyer.Size = New System.Drawing.Size(81, 29)
        Me.TxtBuyer.TabIndex = 4
        Me.TxtBuyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_Other
        '
        Me.Chk_Other.AutoSize = True
        Me.Chk_Other.Checked = True
        Me.Chk_Other.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Other.Location = New System.Drawing.Point(560, 122)
        Me.Chk_Other.Name = "Chk_Other"
        Me.Chk_Other.Size = New System.Drawing.Size(51, 25)
        Me.Chk_Other.TabIndex = 3
        Me.Chk_Other.Text = "سایر"
        Me.Chk_Other.UseVisualStyleBackColor = True
        '
        'Chk_both
        '
        Me.Chk_both.AutoSize = True
        Me.Chk_both.Checked = True
        Me.Chk_both.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_both.Location = New System.Drawing.Point(499, 89)
        Me.Chk_both.Name = "Chk_both"
        Me.Chk_both.Size = New System.Drawing.Size(112, 25)
        Me.Chk_both.TabIndex = 2
        Me.Chk_both.Text = "خریدار-فروشنده"
        Me.Chk_both.UseVisualStyleBackColor = True
        '
        'Chk_Seller
        '
        Me.Chk_Seller.AutoSize = True
        Me.Chk_Seller.Checked = True
        Me.Chk_Seller.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Seller.Location = New System.Drawing.Point(537, 54)
        Me.Chk_Seller.Name = "Chk_Seller"
        Me.Chk_Seller.Size = New System.Drawing.Size(73, 25)
        Me.Chk_Seller.TabIndex = 1
        Me.Chk_Seller.Text = "فروشنده"
        Me.Chk_Seller.UseVisualStyleBackColor = True
        '
        'Chk_Buyer
        '
        Me.Chk_Buyer.AutoSize = True
        Me.Chk_Buyer.Checked = True
        Me.Chk_Buyer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Buyer.Location = New System.Drawing.Point(548, 17)
        Me.Chk_Buyer.Name = "Chk_Buyer"
        Me.Chk_Buyer.Size = New System.Drawing.Size(62, 25)
        Me.Chk_Buyer.TabIndex = 0
        Me.Chk_Buyer.Text = "خریدار"
        Me.Chk_Buyer.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblMainGroup)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TxtMoeinMainGroup)
        Me.GroupBox1.Controls.Add(Me.TxtKolMainGroup)
        Me.GroupBox1.Controls.Add(Me.TxtGroupMainGroup)
        Me.GroupBox1.Controls.Add(Me.TxtMainGroup)
        Me.GroupBox1.Controls.Add(Me.Chk_MainGroup)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(615, 65)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "گروه کالایی"
        '
        'LblMainGroup
        '
        Me.LblMainGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMainGroup.ForeColor = System.Drawing.Color.Red
        Me.LblMainGroup.Location = New System.Drawing.Point(271, 19)
        Me.LblMainGroup.Name = "LblMainGroup"
        Me.LblMainGroup.Size = New System.Drawing.Size(143, 29)
        Me.LblMainGroup.TabIndex = 36
        Me.LblMainGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(63, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 21)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "معین"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(156, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 21)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "کل"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(238, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 21)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "گروه"
        '
        'TxtMoeinMainGroup
        '
        Me.TxtMoeinMainGroup.Enabled = False
        Me.TxtMoeinMainGroup.Location = New System.Drawing.Point(8, 24)
        Me.TxtMoeinMainGroup.Name = "TxtMoeinMainGroup"
        Me.TxtMoeinMainGroup.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinMainGroup.TabIndex = 16
        Me.TxtMoeinMainGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolMainGroup
        '
        Me.TxtKolMainGroup.Enabled = False
        Me.TxtKolMainGroup.Location = New System.Drawing.Point(101, 22)
        Me.TxtKolMainGroup.Name = "TxtKolMainGroup"
        Me.TxtKolMainGroup.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolMainGroup.TabIndex = 15
        Me.TxtKolMainGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupMainGroup
        '
        Me.TxtGroupMainGroup.Enabled = False
        Me.TxtGroupMainGroup.Location = New System.Drawing.Point(183, 22)
        Me.TxtGroupMainGroup.Name = "TxtGroupMainGroup"
        Me.TxtGroupMainGroup.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupMainGroup.TabIndex = 14
        Me.TxtGroupMainGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMainGroup
        '
        Me.TxtMainGroup.Location = New System.Drawing.Point(417, 18)
        Me.TxtMainGroup.Name = "TxtMainGroup"
        Me.TxtMainGroup.Size = New System.Drawing.Size(81, 29)
        Me.TxtMainGroup.TabIndex = 4
        Me.TxtMainGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_MainGroup
        '
        Me.Chk_MainGroup.AutoSize = True
        Me.Chk_MainGroup.Checked = True
        Me.Chk_MainGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_MainGroup.Location = New System.Drawing.Point(531, 22)
        Me.Chk_MainGroup.Name = "Chk_MainGroup"
        Me.Chk_MainGroup.Size = New System.Drawing.Size(79, 25)
        Me.Chk_MainGroup.TabIndex = 0
        Me.Chk_MainGroup.Text = "گروه اصلی"
        Me.Chk_MainGroup.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblPayChk)
        Me.GroupBox2.Controls.Add(Me.LblGetChk)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TxtMoeinPayChk)
        Me.GroupBox2.Controls.Add(Me.T)
        Me.GroupBox2.Controls.Add(Me.TxtGroupPayChk)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.TxtMoeinGetChk)
        Me.GroupBox2.Controls.Add(Me.TxtKolGetChk)
        Me.GroupBox2.Controls.Add(Me.TxtGroupGetChk)
        Me.GroupBox2.Controls.Add(Me.TxtPayChk)
        Me.GroupBox2.Controls.Add(Me.TxtGetChk)
        Me.GroupBox2.Controls.Add(Me.Chk_PayCk)
        Me.GroupBox2.Controls.Add(Me.Chk_GetChk)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 230)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(615, 88)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اسناد "
        '
        'LblPayChk
        '
        Me.LblPayChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPayChk.ForeColor = System.Drawing.Color.Red
        Me.LblPayChk.Location = New System.Drawing.Point(271, 52)
        Me.LblPayChk.Name = "LblPayChk"
        Me.LblPayChk.Size = New System.Drawing.Size(143, 29)
        Me.LblPayChk.TabIndex = 36
        Me.LblPayChk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblGetChk
        '
        Me.LblGetChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblGetChk.ForeColor = System.Drawing.Color.Red
        Me.LblGetChk.Location = New System.Drawing.Point(269, 17)
        Me.LblGetChk.Name = "LblGetChk"
        Me.LblGetChk.Size = New System.Drawing.Size(143, 29)
        Me.LblGetChk.TabIndex = 35
        Me.LblGetChk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(62, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 21)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "معین"
        Me.Label19.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(155, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 21)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "کل"
        Me.Label20.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(237, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 21)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "گروه"
        Me.Label21.Visible = False
        '
        'TxtMoeinPayChk
        '
        Me.TxtMoeinPayChk.Location = New System.Drawing.Point(7, 55)
        Me.TxtMoeinPayChk.Name = "TxtMoeinPayChk"
        Me.TxtMoeinPayChk.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinPayChk.TabIndex = 22
        Me.TxtMoeinPayChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMoeinPayChk.Visible = False
        '
        'T
        '
        Me.T.Location = New System.Drawing.Point(100, 53)
        Me.T.Name = "T"
        Me.T.Size = New System.Drawing.Size(49, 29)
        Me.T.TabIndex = 21
        Me.T.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T.Visible = False
        '
        'TxtGroupPayChk
        '
        Me.TxtGroupPayChk.Location = New System.Drawing.Point(182, 53)
        Me.TxtGroupPayChk.Name = "TxtGroupPayChk"
        Me.TxtGroupPayChk.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupPayChk.TabIndex = 20
        Me.TxtGroupPayChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtGroupPayChk.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(63, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 21)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "معین"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(156, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 21)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "کل"
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(238, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 21)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "گروه"
        Me.Label18.Visible = False
        '
        'TxtMoeinGetChk
        '
        Me.TxtMoeinGetChk.Location = New System.Drawing.Point(8, 20)
        Me.TxtMoeinGetChk.Name = "TxtMoeinGetChk"
        Me.TxtMoeinGetChk.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinGetChk.TabIndex = 16
        Me.TxtMoeinGetChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMoeinGetChk.Visible = False
        '
        'TxtKolGetChk
        '
        Me.TxtKolGetChk.Location = New System.Drawing.Point(101, 18)
        Me.TxtKolGetChk.Name = "TxtKolGetChk"
        Me.TxtKolGetChk.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolGetChk.TabIndex = 15
        Me.TxtKolGetChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtKolGetChk.Visible = False
        '
        'TxtGroupGetChk
        '
        Me.TxtGroupGetChk.Location = New System.Drawing.Point(183, 18)
        Me.TxtGroupGetChk.Name = "TxtGroupGetChk"
        Me.TxtGroupGetChk.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupGetChk.TabIndex = 14
        Me.TxtGroupGetChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtGroupGetChk.Visible = False
        '
        'TxtPayChk
        '
        Me.TxtPayChk.Enabled = False
        Me.TxtPayChk.Location = New System.Drawing.Point(417, 50)
        Me.TxtPayChk.Name = "TxtPayChk"
        Me.TxtPayChk.Size = New System.Drawing.Size(81, 29)
        Me.TxtPayChk.TabIndex = 5
        Me.TxtPayChk.Text = "3020010001"
        Me.TxtPayChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGetChk
        '
        Me.TxtGetChk.Enabled = False
        Me.TxtGetChk.Location = New System.Drawing.Point(417, 15)
        Me.TxtGetChk.Name = "TxtGetChk"
        Me.TxtGetChk.Size = New System.Drawing.Size(81, 29)
        Me.TxtGetChk.TabIndex = 4
        Me.TxtGetChk.Text = "1030010001"
        Me.TxtGetChk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_PayCk
        '
        Me.Chk_PayCk.AutoSize = True
        Me.Chk_PayCk.Checked = True
        Me.Chk_PayCk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_PayCk.Location = New System.Drawing.Point(516, 54)
        Me.Chk_PayCk.Name = "Chk_PayCk"
        Me.Chk_PayCk.Size = New System.Drawing.Size(95, 25)
        Me.Chk_PayCk.TabIndex = 1
        Me.Chk_PayCk.Text = "اسناد پرداختی"
        Me.Chk_PayCk.UseVisualStyleBackColor = True
        '
        'Chk_GetChk
        '
        Me.Chk_GetChk.AutoSize = True
        Me.Chk_GetChk.Checked = True
        Me.Chk_GetChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_GetChk.Location = New System.Drawing.Point(516, 22)
        Me.Chk_GetChk.Name = "Chk_GetChk"
        Me.Chk_GetChk.Size = New System.Drawing.Size(95, 25)
        Me.Chk_GetChk.TabIndex = 0
        Me.Chk_GetChk.Text = "اسناد دریافتی"
        Me.Chk_GetChk.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblBank)
        Me.GroupBox3.Controls.Add(Me.LblBox)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.TxtMoeinBank)
        Me.GroupBox3.Controls.Add(Me.TxtKolBank)
        Me.GroupBox3.Controls.Add(Me.TxtGroupBank)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.TxtMoeinBox)
        Me.GroupBox3.Controls.Add(Me.TxtKolBox)
        Me.GroupBox3.Controls.Add(Me.TxtGroupBox)
        Me.GroupBox3.Controls.Add(Me.TxtBank)
        Me.GroupBox3.Controls.Add(Me.TxtBox)
        Me.GroupBox3.Controls.Add(Me.Chk_Bank)
        Me.GroupBox3.Controls.Add(Me.Chk_Box)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 319)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(615, 95)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تعاریف"
        '
        'LblBank
        '
        Me.LblBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBank.ForeColor = System.Drawing.Color.Red
        Me.LblBank.Location = New System.Drawing.Point(271, 50)
        Me.LblBank.Name = "LblBank"
        Me.LblBank.Size = New System.Drawing.Size(143, 29)
        Me.LblBank.TabIndex = 36
        Me.LblBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBox
        '
        Me.LblBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBox.ForeColor = System.Drawing.Color.Red
        Me.LblBox.Location = New System.Drawing.Point(271, 18)
        Me.LblBox.Name = "LblBox"
        Me.LblBox.Size = New System.Drawing.Size(143, 29)
        Me.LblBox.TabIndex = 35
        Me.LblBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(63, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 21)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "معین"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(156, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 21)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "کل"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(238, 59)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 21)
        Me.Label27.TabIndex = 23
        Me.Label27.Text = "گروه"
        '
        'TxtMoeinBank
        '
        Me.TxtMoeinBank.Enabled = False
        Me.TxtMoeinBank.Location = New System.Drawing.Point(8, 56)
        Me.TxtMoeinBank.Name = "TxtMoeinBank"
        Me.TxtMoeinBank.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinBank.TabIndex = 22
        Me.TxtMoeinBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolBank
        '
        Me.TxtKolBank.Enabled = False
        Me.TxtKolBank.Location = New System.Drawing.Point(101, 54)
        Me.TxtKolBank.Name = "TxtKolBank"
        Me.TxtKolBank.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolBank.TabIndex = 21
        Me.TxtKolBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupBank
        '
        Me.TxtGroupBank.Enabled = False
        Me.TxtGroupBank.Location = New System.Drawing.Point(183, 54)
        Me.TxtGroupBank.Name = "TxtGroupBank"
        Me.TxtGroupBank.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupBank.TabIndex = 20
        Me.TxtGroupBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(62, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 21)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "معین"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(155, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 21)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "کل"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(237, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, 21)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "گروه"
        '
        'TxtMoeinBox
        '
        Me.TxtMoeinBox.Enabled = False
        Me.TxtMoeinBox.Location = New System.Drawing.Point(7, 19)
        Me.TxtMoeinBox.Name = "TxtMoeinBox"
        Me.TxtMoeinBox.Size = New System.Drawing.Size(49, 29)
        Me.TxtMoeinBox.TabIndex = 16
        Me.TxtMoeinBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKolBox
        '
        Me.TxtKolBox.Enabled = False
        Me.TxtKolBox.Location = New System.Drawing.Point(100, 17)
        Me.TxtKolBox.Name = "TxtKolBox"
        Me.TxtKolBox.Size = New System.Drawing.Size(49, 29)
        Me.TxtKolBox.TabIndex = 15
        Me.TxtKolBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGroupBox
        '
        Me.TxtGroupBox.Enabled = False
        Me.TxtGroupBox.Location = New System.Drawing.Point(182, 17)
        Me.TxtGroupBox.Name = "TxtGroupBox"
        Me.TxtGroupBox.Size = New System.Drawing.Size(49, 29)
        Me.TxtGroupBox.TabIndex = 14
        Me.TxtGroupBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBank
        '
        Me.TxtBank.Location = New System.Drawing.Point(417, 52)
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(81, 29)
        Me.TxtBank.TabIndex = 5
        Me.TxtBank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtBox
        '
        Me.TxtBox.Location = New System.Drawing.Point(417, 17)
        Me.TxtBox.Name = "TxtBox"
        Me.TxtBox.Size = New System.Drawing.Size(81, 29)
        Me.TxtBox.TabIndex = 4
        Me.TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk_Bank
        '
        Me.Chk_Bank.AutoSize = True
        Me.Chk_Bank.Checked = True
        Me.Chk_Bank.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Bank.Location = New System.Drawing.Point(558, 54)
        Me.Chk_Bank.Name = "Chk_Bank"
        Me.Chk_Bank.Size = New System.Drawing.Size(52, 25)
        Me.Chk_Bank.TabIndex = 1
        Me.Chk_Bank.Text = "بانک"
        Me.Chk_Bank.UseVisualStyleBackColor = True
        '
        'Chk_Box
        '
        Me.Chk_Box.AutoSize = True
        Me.Chk_Box.Checked = True
        Me.Chk_Box.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Box.Location = New System.Drawing.Point(545, 21)
        Me.Chk_Box.Name = "Chk_Box"
        Me.Chk_Box.Size = New System.Drawing.Size(65, 25)
        Me.Chk_Box.TabIndex = 0
        Me.Chk_Box.Text = "صندوق"
        Me.Chk_Box.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(356, 420)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(107, 32)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "اعمال"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCacel
        '
        Me.BtnCacel.Location = New System.Drawing.Point(525, 420)
        Me.BtnCacel.Name = "BtnCacel"
        Me.BtnCacel.Size = New System.Drawing.Size(107, 32)
        Me.BtnCacel.TabIndex = 11
        Me.BtnCacel.Text = "لغو"
        Me.BtnCacel.UseVisualStyleBackColor = True
        '
        'FrmSetRefrence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 463)
        Me.Controls.Add(Me.BtnCacel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrPeople)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmSetRefrence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اعمال سرفصل"
        Me.GrPeople.ResumeLayout(False)
        Me.GrPeople.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrPeople As System.Windows.Forms.GroupBox
    Friend WithEvents TxtOther As System.Windows.Forms.TextBox
    Friend WithEvents TxtBoth As System.Windows.Forms.TextBox
    Friend WithEvents TxtSeller As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Other As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_both As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Seller As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Buyer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtMainGroup As System.Windows.Forms.TextBox
    Friend WithEvents Chk_MainGroup As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPayChk As System.Windows.Forms.TextBox
    Friend WithEvents TxtGetChk As System.Windows.Forms.TextBox
    Friend WithEvents Chk_PayCk As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_GetChk As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Bank As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Box As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCacel As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinOther As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolOther As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupOther As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinBoth As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolBoth As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupBoth As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinSeller As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolSeller As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupSeller As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinBuyer As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolBuyer As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinMainGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolMainGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupMainGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinPayChk As System.Windows.Forms.TextBox
    Friend WithEvents T As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinGetChk As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolGetChk As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupGetChk As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupBank As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtMoeinBox As System.Windows.Forms.TextBox
    Friend WithEvents TxtKolBox As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupBox As System.Windows.Forms.TextBox
    Friend WithEvents LblBuyer As System.Windows.Forms.Label
    Friend WithEvents LblOther As System.Windows.Forms.Label
    Friend WithEvents LblBoth As System.Windows.Forms.Label
    Friend WithEvents LblSeller As System.Windows.Forms.Label
    Friend WithEvents TxtGroupPayChk As System.Windows.Forms.TextBox
    Friend WithEvents LblMainGroup As System.Windows.Forms.Label
    Friend WithEvents LblPayChk As System.Windows.Forms.Label
    Friend WithEvents LblGetChk As System.Windows.Forms.Label
    Friend WithEvents LblBank As System.Windows.Forms.Label
    Friend WithEvents LblBox As System.Windows.Forms.Label
End Class
