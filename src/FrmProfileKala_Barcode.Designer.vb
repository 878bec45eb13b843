<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProfileKala_Barcode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProfileKala_Barcode))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PCImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtVahed = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtEndCost = New System.Windows.Forms.TextBox()
        Me.TxtKalaJoz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtKalaKol = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtKalaId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtKalaName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtKalaGroup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxSerch = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtBarcodeSearch = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbLevelCost = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtPeopleName = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtBarcode = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSerch.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.PCImage)
        Me.GroupBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(450, 450)
        Me.GroupBox2.TabIndex = 113
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تصویر کالا"
        '
        'PCImage
        '
        Me.PCImage.BackColor = System.Drawing.Color.SeaShell
        Me.PCImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PCImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PCImage.Location = New System.Drawing.Point(3, 25)
        Me.PCImage.Name = "PCImage"
        Me.PCImage.Size = New System.Drawing.Size(444, 422)
        Me.PCImage.TabIndex = 113
        Me.PCImage.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtBarcode)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtVahed)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtEndCost)
        Me.GroupBox1.Controls.Add(Me.TxtKalaJoz)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtKalaKol)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtKalaId)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtKalaName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtKalaGroup)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(458, 183)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(334, 267)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات کالا"
        '
        'TxtVahed
        '
        Me.TxtVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVahed.BackColor = System.Drawing.Color.MistyRose
        Me.TxtVahed.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtVahed.Location = New System.Drawing.Point(9, 108)
        Me.TxtVahed.MaxLength = 7
        Me.TxtVahed.Name = "TxtVahed"
        Me.TxtVahed.ReadOnly = True
        Me.TxtVahed.ShortcutsEnabled = False
        Me.TxtVahed.Size = New System.Drawing.Size(86, 31)
        Me.TxtVahed.TabIndex = 131
        Me.TxtVahed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(104, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 21)
        Me.Label2.TabIndex = 132
        Me.Label2.Text = "واحد کالا"
        '
        'TxtEndCost
        '
        Me.TxtEndCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtEndCost.BackColor = System.Drawing.Color.Honeydew
        Me.TxtEndCost.Font = New System.Drawing.Font("B Traffic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtEndCost.ForeColor = System.Drawing.Color.Black
        Me.TxtEndCost.Location = New System.Drawing.Point(9, 189)
        Me.TxtEndCost.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEndCost.Name = "TxtEndCost"
        Me.TxtEndCost.ReadOnly = True
        Me.TxtEndCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtEndCost.Size = New System.Drawing.Size(237, 42)
        Me.TxtEndCost.TabIndex = 130
        Me.TxtEndCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtKalaJoz
        '
        Me.TxtKalaJoz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaJoz.BackColor = System.Drawing.Color.MistyRose
        Me.TxtKalaJoz.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaJoz.Location = New System.Drawing.Point(9, 147)
        Me.TxtKalaJoz.MaxLength = 7
        Me.TxtKalaJoz.Name = "TxtKalaJoz"
        Me.TxtKalaJoz.ReadOnly = True
        Me.TxtKalaJoz.ShortcutsEnabled = False
        Me.TxtKalaJoz.Size = New System.Drawing.Size(86, 31)
        Me.TxtKalaJoz.TabIndex = 126
        Me.TxtKalaJoz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(98, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 21)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "نسبت جزء"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(257, 200)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 21)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "قیمت کالا"
        '
        'TxtKalaKol
        '
        Me.TxtKalaKol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaKol.BackColor = System.Drawing.Color.MistyRose
        Me.TxtKalaKol.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaKol.Location = New System.Drawing.Point(163, 148)
        Me.TxtKalaKol.MaxLength = 7
        Me.TxtKalaKol.Name = "TxtKalaKol"
        Me.TxtKalaKol.ReadOnly = True
        Me.TxtKalaKol.ShortcutsEnabled = False
        Me.TxtKalaKol.Size = New System.Drawing.Size(83, 31)
        Me.TxtKalaKol.TabIndex = 125
        Me.TxtKalaKol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(262, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 21)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "نسبت کل"
        '
        'TxtKalaId
        '
        Me.TxtKalaId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaId.BackColor = System.Drawing.Color.MistyRose
        Me.TxtKalaId.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaId.Location = New System.Drawing.Point(163, 109)
        Me.TxtKalaId.MaxLength = 7
        Me.TxtKalaId.Name = "TxtKalaId"
        Me.TxtKalaId.ReadOnly = True
        Me.TxtKalaId.ShortcutsEnabled = False
        Me.TxtKalaId.Size = New System.Drawing.Size(83, 31)
        Me.TxtKalaId.TabIndex = 117
        Me.TxtKalaId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(273, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 21)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "کدکالا"
        '
        'TxtKalaName
        '
        Me.TxtKalaName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaName.BackColor = System.Drawing.Color.MistyRose
        Me.TxtKalaName.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaName.Location = New System.Drawing.Point(8, 28)
        Me.TxtKalaName.MaxLength = 100
        Me.TxtKalaName.Name = "TxtKalaName"
        Me.TxtKalaName.ReadOnly = True
        Me.TxtKalaName.Size = New System.Drawing.Size(238, 31)
        Me.TxtKalaName.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(273, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 21)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "نام کالا"
        '
        'TxtKalaGroup
        '
        Me.TxtKalaGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtKalaGroup.BackColor = System.Drawing.Color.MistyRose
        Me.TxtKalaGroup.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtKalaGroup.Location = New System.Drawing.Point(8, 70)
        Me.TxtKalaGroup.MaxLength = 100
        Me.TxtKalaGroup.Name = "TxtKalaGroup"
        Me.TxtKalaGroup.ReadOnly = True
        Me.TxtKalaGroup.Size = New System.Drawing.Size(238, 31)
        Me.TxtKalaGroup.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(268, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "گروه کالا"
        '
        'GroupBoxSerch
        '
        Me.GroupBoxSerch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxSerch.Controls.Add(Me.Label11)
        Me.GroupBoxSerch.Controls.Add(Me.TxtBarcodeSearch)
        Me.GroupBoxSerch.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxSerch.Location = New System.Drawing.Point(458, 112)
        Me.GroupBoxSerch.Name = "GroupBoxSerch"
        Me.GroupBoxSerch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBoxSerch.Size = New System.Drawing.Size(332, 71)
        Me.GroupBoxSerch.TabIndex = 127
        Me.GroupBoxSerch.TabStop = False
        Me.GroupBoxSerch.Text = "جستجو بر اساس بارکد"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(244, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 21)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "بارکد کالا :"
        '
        'TxtBarcodeSearch
        '
        Me.TxtBarcodeSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBarcodeSearch.BackColor = System.Drawing.Color.Snow
        Me.TxtBarcodeSearch.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBarcodeSearch.Location = New System.Drawing.Point(11, 29)
        Me.TxtBarcodeSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtBarcodeSearch.MaxLength = 100
        Me.TxtBarcodeSearch.Name = "TxtBarcodeSearch"
        Me.TxtBarcodeSearch.Size = New System.Drawing.Size(222, 29)
        Me.TxtBarcodeSearch.TabIndex = 0
        Me.TxtBarcodeSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CmbLevelCost)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TxtPeopleName)
        Me.GroupBox3.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(458, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(332, 97)
        Me.GroupBox3.TabIndex = 128
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تنظیمات"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(249, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 21)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "مشتری"
        '
        'CmbLevelCost
        '
        Me.CmbLevelCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbLevelCost.BackColor = System.Drawing.Color.Snow
        Me.CmbLevelCost.FormattingEnabled = True
        Me.CmbLevelCost.Items.AddRange(New Object() {"خرده", "عمده", "مصرف کننده", "سطح 4 ", "سطح 5"})
        Me.CmbLevelCost.Location = New System.Drawing.Point(11, 59)
        Me.CmbLevelCost.Name = "CmbLevelCost"
        Me.CmbLevelCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbLevelCost.Size = New System.Drawing.Size(222, 29)
        Me.CmbLevelCost.TabIndex = 126
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(240, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 21)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "قیمت انتخابی"
        '
        'TxtPeopleName
        '
        Me.TxtPeopleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPeopleName.BackColor = System.Drawing.Color.Snow
        Me.TxtPeopleName.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtPeopleName.Location = New System.Drawing.Point(11, 27)
        Me.TxtPeopleName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtPeopleName.MaxLength = 100
        Me.TxtPeopleName.Name = "TxtPeopleName"
        Me.TxtPeopleName.Size = New System.Drawing.Size(222, 27)
        Me.TxtPeopleName.TabIndex = 0
        Me.TxtPeopleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtIdPeople.Location = New System.Drawing.Point(119, 27)
        Me.TxtIdPeople.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtIdPeople.MaxLength = 100
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.Size = New System.Drawing.Size(44, 27)
        Me.TxtIdPeople.TabIndex = 129
        Me.TxtIdPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.Location = New System.Drawing.Point(266, 238)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 21)
        Me.Label9.TabIndex = 133
        Me.Label9.Text = "بارکد"
        '
        'TxtBarcode
        '
        Me.TxtBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBarcode.BackColor = System.Drawing.Color.OldLace
        Me.TxtBarcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtBarcode.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBarcode.Location = New System.Drawing.Point(21, 237)
        Me.TxtBarcode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TxtBarcode.MaxLength = 100
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.Size = New System.Drawing.Size(222, 22)
        Me.TxtBarcode.TabIndex = 126
        Me.TxtBarcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrmProfileKala_Barcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(796, 458)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxSerch)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmProfileKala_Barcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استعلام کالا براساس بارکد"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PCImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxSerch.ResumeLayout(False)
        Me.GroupBoxSerch.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PCImage As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtKalaJoz As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtKalaKol As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtKalaId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtKalaName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtKalaGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSerch As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtBarcodeSearch As System.Windows.Forms.TextBox
    Friend WithEvents TxtEndCost As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtVahed As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPeopleName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbLevelCost As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
