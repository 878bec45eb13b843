<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStoreMoreConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStoreMoreConfig))
        Me.TxtPachedSize = New System.Windows.Forms.TextBox()
        Me.GrBoxVahed = New System.Windows.Forms.GroupBox()
        Me.LblWoPass = New System.Windows.Forms.Label()
        Me.RdoShamsi = New System.Windows.Forms.RadioButton()
        Me.RdoMiladi = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnForceUpdate = New System.Windows.Forms.Button()
        Me.BtnDeleteUnCategory = New System.Windows.Forms.Button()
        Me.BtnAttribute = New System.Windows.Forms.Button()
        Me.BtnResetCategoryProductR = New System.Windows.Forms.Button()
        Me.BtnResetCategory = New System.Windows.Forms.Button()
        Me.BtnResetProduct = New System.Windows.Forms.Button()
        Me.ChkJusSync = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RdoRial = New System.Windows.Forms.RadioButton()
        Me.RdoToman = New System.Windows.Forms.RadioButton()
        Me.ChkAutoUpdateAll = New System.Windows.Forms.CheckBox()
        Me.ChkAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.GrBoxUpdate = New System.Windows.Forms.GroupBox()
        Me.BtnUp = New System.Windows.Forms.PictureBox()
        Me.BtnDown = New System.Windows.Forms.PictureBox()
        Me.TxtAutoUpdatePeriod = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkJusSyncPrice = New System.Windows.Forms.CheckBox()
        Me.ChkJusSyncCount = New System.Windows.Forms.CheckBox()
        Me.ChkDraftProduct = New System.Windows.Forms.CheckBox()
        Me.ChkManageStock = New System.Windows.Forms.CheckBox()
        Me.ChkUpdateCategory = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkUpdateAttribute = New System.Windows.Forms.CheckBox()
        Me.GrBoxVahed.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrBoxUpdate.SuspendLayout()
        CType(Me.BtnUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPachedSize
        '
        Me.TxtPachedSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPachedSize.Location = New System.Drawing.Point(44, 27)
        Me.TxtPachedSize.MaxLength = 100
        Me.TxtPachedSize.Name = "TxtPachedSize"
        Me.TxtPachedSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPachedSize.Size = New System.Drawing.Size(169, 29)
        Me.TxtPachedSize.TabIndex = 78
        Me.TxtPachedSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GrBoxVahed
        '
        Me.GrBoxVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxVahed.Controls.Add(Me.LblWoPass)
        Me.GrBoxVahed.Controls.Add(Me.TxtPachedSize)
        Me.GrBoxVahed.Location = New System.Drawing.Point(7, 6)
        Me.GrBoxVahed.Name = "GrBoxVahed"
        Me.GrBoxVahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxVahed.Size = New System.Drawing.Size(270, 94)
        Me.GrBoxVahed.TabIndex = 125
        Me.GrBoxVahed.TabStop = False
        Me.GrBoxVahed.Text = "تعداد ارسالی در هر بار بروزرسانی"
        '
        'LblWoPass
        '
        Me.LblWoPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblWoPass.AutoSize = True
        Me.LblWoPass.Location = New System.Drawing.Point(114, 15)
        Me.LblWoPass.Name = "LblWoPass"
        Me.LblWoPass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblWoPass.Size = New System.Drawing.Size(0, 21)
        Me.LblWoPass.TabIndex = 81
        '
        'RdoShamsi
        '
        Me.RdoShamsi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoShamsi.AutoSize = True
        Me.RdoShamsi.Location = New System.Drawing.Point(44, 23)
        Me.RdoShamsi.Name = "RdoShamsi"
        Me.RdoShamsi.Size = New System.Drawing.Size(61, 25)
        Me.RdoShamsi.TabIndex = 80
        Me.RdoShamsi.Text = "شمسی"
        Me.RdoShamsi.UseVisualStyleBackColor = True
        '
        'RdoMiladi
        '
        Me.RdoMiladi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoMiladi.AutoSize = True
        Me.RdoMiladi.Checked = True
        Me.RdoMiladi.Location = New System.Drawing.Point(148, 24)
        Me.RdoMiladi.Name = "RdoMiladi"
        Me.RdoMiladi.Size = New System.Drawing.Size(61, 25)
        Me.RdoMiladi.TabIndex = 79
        Me.RdoMiladi.TabStop = True
        Me.RdoMiladi.Text = "میلادی"
        Me.RdoMiladi.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RdoMiladi)
        Me.GroupBox1.Controls.Add(Me.RdoShamsi)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(270, 60)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تاریخ سفارشات"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSave.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(8, 397)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(86, 34)
        Me.BtnSave.TabIndex = 127
        Me.BtnSave.Text = "ذخیره"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnForceUpdate)
        Me.GroupBox2.Controls.Add(Me.BtnDeleteUnCategory)
        Me.GroupBox2.Controls.Add(Me.BtnAttribute)
        Me.GroupBox2.Controls.Add(Me.BtnResetCategoryProductR)
        Me.GroupBox2.Controls.Add(Me.BtnResetCategory)
        Me.GroupBox2.Controls.Add(Me.BtnResetProduct)
        Me.GroupBox2.Location = New System.Drawing.Point(283, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(270, 192)
        Me.GroupBox2.TabIndex = 127
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بازنشانی فروشگاه"
        '
        'BtnForceUpdate
        '
        Me.BtnForceUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnForceUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnForceUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnForceUpdate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnForceUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnForceUpdate.Location = New System.Drawing.Point(7, 134)
        Me.BtnForceUpdate.Name = "BtnForceUpdate"
        Me.BtnForceUpdate.Size = New System.Drawing.Size(125, 34)
        Me.BtnForceUpdate.TabIndex = 133
        Me.BtnForceUpdate.Text = "بروزرسانی اجباری"
        Me.BtnForceUpdate.UseVisualStyleBackColor = False
        '
        'BtnDeleteUnCategory
        '
        Me.BtnDeleteUnCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDeleteUnCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnDeleteUnCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnDeleteUnCategory.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDeleteUnCategory.ForeColor = System.Drawing.Color.White
        Me.BtnDeleteUnCategory.Location = New System.Drawing.Point(138, 134)
        Me.BtnDeleteUnCategory.Name = "BtnDeleteUnCategory"
        Me.BtnDeleteUnCategory.Size = New System.Drawing.Size(128, 34)
        Me.BtnDeleteUnCategory.TabIndex = 132
        Me.BtnDeleteUnCategory.Text = "کالاهای بدون دسته بندی"
        Me.BtnDeleteUnCategory.UseVisualStyleBackColor = False
        '
        'BtnAttribute
        '
        Me.BtnAttribute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAttribute.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnAttribute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnAttribute.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAttribute.ForeColor = System.Drawing.Color.White
        Me.BtnAttribute.Location = New System.Drawing.Point(7, 83)
        Me.BtnAttribute.Name = "BtnAttribute"
        Me.BtnAttribute.Size = New System.Drawing.Size(125, 34)
        Me.BtnAttribute.TabIndex = 131
        Me.BtnAttribute.Text = "ویژگی ها"
        Me.BtnAttribute.UseVisualStyleBackColor = False
        '
        'BtnResetCategoryProductR
        '
        Me.BtnResetCategoryProductR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnResetCategoryProductR.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnResetCategoryProductR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnResetCategoryProductR.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnResetCategoryProductR.ForeColor = System.Drawing.Color.White
        Me.BtnResetCategoryProductR.Location = New System.Drawing.Point(138, 83)
        Me.BtnResetCategoryProductR.Name = "BtnResetCategoryProductR"
        Me.BtnResetCategoryProductR.Size = New System.Drawing.Size(128, 34)
        Me.BtnResetCategoryProductR.TabIndex = 130
        Me.BtnResetCategoryProductR.Text = "رابطه دسته بندی و کالا"
        Me.BtnResetCategoryProductR.UseVisualStyleBackColor = False
        '
        'BtnResetCategory
        '
        Me.BtnResetCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnResetCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnResetCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnResetCategory.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnResetCategory.ForeColor = System.Drawing.Color.White
        Me.BtnResetCategory.Location = New System.Drawing.Point(138, 33)
        Me.BtnResetCategory.Name = "BtnResetCategory"
        Me.BtnResetCategory.Size = New System.Drawing.Size(128, 34)
        Me.BtnResetCategory.TabIndex = 129
        Me.BtnResetCategory.Text = "دسته بندی ها"
        Me.BtnResetCategory.UseVisualStyleBackColor = False
        '
        'BtnResetProduct
        '
        Me.BtnResetProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnResetProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.BtnResetProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnResetProduct.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnResetProduct.ForeColor = System.Drawing.Color.White
        Me.BtnResetProduct.Location = New System.Drawing.Point(7, 32)
        Me.BtnResetProduct.Name = "BtnResetProduct"
        Me.BtnResetProduct.Size = New System.Drawing.Size(125, 34)
        Me.BtnResetProduct.TabIndex = 128
        Me.BtnResetProduct.Text = "کالاها"
        Me.BtnResetProduct.UseVisualStyleBackColor = False
        '
        'ChkJusSync
        '
        Me.ChkJusSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkJusSync.AutoSize = True
        Me.ChkJusSync.Location = New System.Drawing.Point(33, 228)
        Me.ChkJusSync.Name = "ChkJusSync"
        Me.ChkJusSync.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkJusSync.Size = New System.Drawing.Size(241, 25)
        Me.ChkJusSync.TabIndex = 128
        Me.ChkJusSync.Text = "تغییر فروشگاه ساز به حالت فقط همگام سازی"
        Me.ChkJusSync.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RdoRial)
        Me.GroupBox3.Controls.Add(Me.RdoToman)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 162)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(270, 60)
        Me.GroupBox3.TabIndex = 127
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "واحد پولی"
        '
        'RdoRial
        '
        Me.RdoRial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoRial.AutoSize = True
        Me.RdoRial.Checked = True
        Me.RdoRial.Location = New System.Drawing.Point(161, 22)
        Me.RdoRial.Name = "RdoRial"
        Me.RdoRial.Size = New System.Drawing.Size(48, 25)
        Me.RdoRial.TabIndex = 79
        Me.RdoRial.TabStop = True
        Me.RdoRial.Text = "ریال"
        Me.RdoRial.UseVisualStyleBackColor = True
        '
        'RdoToman
        '
        Me.RdoToman.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RdoToman.AutoSize = True
        Me.RdoToman.Location = New System.Drawing.Point(51, 22)
        Me.RdoToman.Name = "RdoToman"
        Me.RdoToman.Size = New System.Drawing.Size(54, 25)
        Me.RdoToman.TabIndex = 80
        Me.RdoToman.Text = "تومان"
        Me.RdoToman.UseVisualStyleBackColor = True
        '
        'ChkAutoUpdateAll
        '
        Me.ChkAutoUpdateAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAutoUpdateAll.AutoSize = True
        Me.ChkAutoUpdateAll.Location = New System.Drawing.Point(20, 63)
        Me.ChkAutoUpdateAll.Name = "ChkAutoUpdateAll"
        Me.ChkAutoUpdateAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAutoUpdateAll.Size = New System.Drawing.Size(233, 25)
        Me.ChkAutoUpdateAll.TabIndex = 130
        Me.ChkAutoUpdateAll.Text = "همه کالاهای فروشگاه ساز بروزرسانی شوند"
        Me.ChkAutoUpdateAll.UseVisualStyleBackColor = True
        '
        'ChkAutoUpdate
        '
        Me.ChkAutoUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAutoUpdate.AutoSize = True
        Me.ChkAutoUpdate.Location = New System.Drawing.Point(417, 3)
        Me.ChkAutoUpdate.Name = "ChkAutoUpdate"
        Me.ChkAutoUpdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAutoUpdate.Size = New System.Drawing.Size(123, 25)
        Me.ChkAutoUpdate.TabIndex = 133
        Me.ChkAutoUpdate.Text = "بروزرسانی اتوماتیک"
        Me.ChkAutoUpdate.UseVisualStyleBackColor = True
        '
        'GrBoxUpdate
        '
        Me.GrBoxUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBoxUpdate.Controls.Add(Me.ChkAutoUpdateAll)
        Me.GrBoxUpdate.Controls.Add(Me.BtnUp)
        Me.GrBoxUpdate.Controls.Add(Me.BtnDown)
        Me.GrBoxUpdate.Controls.Add(Me.TxtAutoUpdatePeriod)
        Me.GrBoxUpdate.Controls.Add(Me.Label4)
        Me.GrBoxUpdate.Controls.Add(Me.Label2)
        Me.GrBoxUpdate.Location = New System.Drawing.Point(283, 6)
        Me.GrBoxUpdate.Name = "GrBoxUpdate"
        Me.GrBoxUpdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrBoxUpdate.Size = New System.Drawing.Size(270, 94)
        Me.GrBoxUpdate.TabIndex = 132
        Me.GrBoxUpdate.TabStop = False
        '
        'BtnUp
        '
        Me.BtnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUp.Image = CType(resources.GetObject("BtnUp.Image"), System.Drawing.Image)
        Me.BtnUp.Location = New System.Drawing.Point(137, 25)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(24, 24)
        Me.BtnUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BtnUp.TabIndex = 133
        Me.BtnUp.TabStop = False
        '
        'BtnDown
        '
        Me.BtnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDown.Image = CType(resources.GetObject("BtnDown.Image"), System.Drawing.Image)
        Me.BtnDown.Location = New System.Drawing.Point(57, 25)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(24, 24)
        Me.BtnDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BtnDown.TabIndex = 132
        Me.BtnDown.TabStop = False
        '
        'TxtAutoUpdatePeriod
        '
        Me.TxtAutoUpdatePeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtAutoUpdatePeriod.BackColor = System.Drawing.Color.White
        Me.TxtAutoUpdatePeriod.Location = New System.Drawing.Point(84, 22)
        Me.TxtAutoUpdatePeriod.Mask = "00"
        Me.TxtAutoUpdatePeriod.Name = "TxtAutoUpdatePeriod"
        Me.TxtAutoUpdatePeriod.ReadOnly = True
        Me.TxtAutoUpdatePeriod.Size = New System.Drawing.Size(50, 29)
        Me.TxtAutoUpdatePeriod.TabIndex = 131
        Me.TxtAutoUpdatePeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 21)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "ساعت"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 21)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "توالی بروزرسانی :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ChkJusSyncPrice)
        Me.GroupBox4.Controls.Add(Me.ChkJusSyncCount)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 228)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(270, 65)
        Me.GroupBox4.TabIndex = 127
        Me.GroupBox4.TabStop = False
        '
        'ChkJusSyncPrice
        '
        Me.ChkJusSyncPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkJusSyncPrice.AutoSize = True
        Me.ChkJusSyncPrice.Location = New System.Drawing.Point(53, 29)
        Me.ChkJusSyncPrice.Name = "ChkJusSyncPrice"
        Me.ChkJusSyncPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkJusSyncPrice.Size = New System.Drawing.Size(57, 25)
        Me.ChkJusSyncPrice.TabIndex = 135
        Me.ChkJusSyncPrice.Text = "قیمت"
        Me.ChkJusSyncPrice.UseVisualStyleBackColor = True
        '
        'ChkJusSyncCount
        '
        Me.ChkJusSyncCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkJusSyncCount.AutoSize = True
        Me.ChkJusSyncCount.Location = New System.Drawing.Point(145, 29)
        Me.ChkJusSyncCount.Name = "ChkJusSyncCount"
        Me.ChkJusSyncCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkJusSyncCount.Size = New System.Drawing.Size(68, 25)
        Me.ChkJusSyncCount.TabIndex = 134
        Me.ChkJusSyncCount.Text = "موجودی"
        Me.ChkJusSyncCount.UseVisualStyleBackColor = True
        '
        'ChkDraftProduct
        '
        Me.ChkDraftProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkDraftProduct.AutoSize = True
        Me.ChkDraftProduct.Location = New System.Drawing.Point(306, 25)
        Me.ChkDraftProduct.Name = "ChkDraftProduct"
        Me.ChkDraftProduct.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDraftProduct.Size = New System.Drawing.Size(232, 25)
        Me.ChkDraftProduct.TabIndex = 134
        Me.ChkDraftProduct.Text = "تغییر کالاهای بدون موجودی به پیش نمایش"
        Me.ChkDraftProduct.UseVisualStyleBackColor = True
        '
        'ChkManageStock
        '
        Me.ChkManageStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkManageStock.AutoSize = True
        Me.ChkManageStock.Checked = True
        Me.ChkManageStock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkManageStock.Location = New System.Drawing.Point(76, 25)
        Me.ChkManageStock.Name = "ChkManageStock"
        Me.ChkManageStock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkManageStock.Size = New System.Drawing.Size(187, 25)
        Me.ChkManageStock.TabIndex = 135
        Me.ChkManageStock.Text = "فعال کردن مدیریت موجودی انبار"
        Me.ChkManageStock.UseVisualStyleBackColor = True
        '
        'ChkUpdateCategory
        '
        Me.ChkUpdateCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdateCategory.AutoSize = True
        Me.ChkUpdateCategory.Checked = True
        Me.ChkUpdateCategory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkUpdateCategory.Location = New System.Drawing.Point(357, 60)
        Me.ChkUpdateCategory.Name = "ChkUpdateCategory"
        Me.ChkUpdateCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdateCategory.Size = New System.Drawing.Size(180, 25)
        Me.ChkUpdateCategory.TabIndex = 137
        Me.ChkUpdateCategory.Text = "عدم بروزرسانی دسته بندی کالا"
        Me.ChkUpdateCategory.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ChkUpdateAttribute)
        Me.GroupBox5.Controls.Add(Me.ChkDraftProduct)
        Me.GroupBox5.Controls.Add(Me.ChkManageStock)
        Me.GroupBox5.Controls.Add(Me.ChkUpdateCategory)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 292)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(546, 99)
        Me.GroupBox5.TabIndex = 128
        Me.GroupBox5.TabStop = False
        '
        'ChkUpdateAttribute
        '
        Me.ChkUpdateAttribute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkUpdateAttribute.AutoSize = True
        Me.ChkUpdateAttribute.Location = New System.Drawing.Point(86, 56)
        Me.ChkUpdateAttribute.Name = "ChkUpdateAttribute"
        Me.ChkUpdateAttribute.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkUpdateAttribute.Size = New System.Drawing.Size(177, 25)
        Me.ChkUpdateAttribute.TabIndex = 138
        Me.ChkUpdateAttribute.Text = "عدم بروزرسانی ویژگی های کالا"
        Me.ChkUpdateAttribute.UseVisualStyleBackColor = True
        '
        'FrmStoreMoreConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(562, 436)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ChkJusSync)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ChkAutoUpdate)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrBoxVahed)
        Me.Controls.Add(Me.GrBoxUpdate)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStoreMoreConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سایر تنظیمات فروشگاه"
        Me.GrBoxVahed.ResumeLayout(False)
        Me.GrBoxVahed.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrBoxUpdate.ResumeLayout(False)
        Me.GrBoxUpdate.PerformLayout()
        CType(Me.BtnUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrBoxVahed As GroupBox
    Friend WithEvents LblWoPass As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnSave As Button
    Public WithEvents TxtPachedSize As TextBox
    Public WithEvents RdoShamsi As RadioButton
    Public WithEvents RdoMiladi As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents BtnResetCategoryProductR As Button
    Friend WithEvents BtnResetCategory As Button
    Friend WithEvents BtnResetProduct As Button
    Friend WithEvents BtnAttribute As Button
    Friend WithEvents BtnDeleteUnCategory As Button
    Friend WithEvents ChkJusSync As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Public WithEvents RdoRial As RadioButton
    Public WithEvents RdoToman As RadioButton
    Friend WithEvents BtnForceUpdate As Button
    Friend WithEvents ChkAutoUpdateAll As CheckBox
    Friend WithEvents ChkAutoUpdate As CheckBox
    Friend WithEvents GrBoxUpdate As GroupBox
    Friend WithEvents BtnUp As PictureBox
    Friend WithEvents BtnDown As PictureBox
    Friend WithEvents TxtAutoUpdatePeriod As MaskedTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents ChkJusSyncPrice As CheckBox
    Friend WithEvents ChkJusSyncCount As CheckBox
    Friend WithEvents ChkDraftProduct As CheckBox
    Friend WithEvents ChkManageStock As CheckBox
    Friend WithEvents ChkUpdateCategory As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ChkUpdateAttribute As CheckBox
End Class
