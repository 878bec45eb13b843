<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfoFrmNewSodKhales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfoFrmNewSodKhales))
        Me.TxtSodBeforeTax = New System.Windows.Forms.TextBox()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.TxtSodAmalyati = New System.Windows.Forms.TextBox()
        Me.Txtadd = New System.Windows.Forms.TextBox()
        Me.Txtdec = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtCharge = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txtdramad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblSodAmalyati = New System.Windows.Forms.Label()
        Me.LblCharge = New System.Windows.Forms.Label()
        Me.TxtEndMonKalaSel2 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtEndMon = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtEndMonForSell = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBuyKhaless = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSellKhales = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtFM = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtBBM = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNsod = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtKHM = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtBFM = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtH = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtMonBuyAddValue = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSodAmaliaty = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtMonSellAddValue = New System.Windows.Forms.TextBox()
        Me.TxtDiscountFroshCharge = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtHFac = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtHDaramad = New System.Windows.Forms.TextBox()
        Me.TxtDiscountKharidPeople = New System.Windows.Forms.TextBox()
        Me.TxtDiscountFroshPeople = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Txttraz = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtSodBeforeTax
        '
        Me.TxtSodBeforeTax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSodBeforeTax.Location = New System.Drawing.Point(8, 692)
        Me.TxtSodBeforeTax.Name = "TxtSodBeforeTax"
        Me.TxtSodBeforeTax.ReadOnly = True
        Me.TxtSodBeforeTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSodBeforeTax.Size = New System.Drawing.Size(264, 22)
        Me.TxtSodBeforeTax.TabIndex = 41
        Me.TxtSodBeforeTax.Text = "(هزینه های غیر عملیاتی) - (سود عملیاتی)"
        '
        'TxtOtherCharge
        '
        Me.TxtOtherCharge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtOtherCharge.Font = New System.Drawing.Font("B Traffic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtOtherCharge.Location = New System.Drawing.Point(8, 664)
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.ReadOnly = True
        Me.TxtOtherCharge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtOtherCharge.Size = New System.Drawing.Size(449, 22)
        Me.TxtOtherCharge.TabIndex = 40
        Me.TxtOtherCharge.Text = "(مجموع هزینه های غیر عملیاتی)"
        '
        'TxtSodAmalyati
        '
        Me.TxtSodAmalyati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSodAmalyati.Location = New System.Drawing.Point(8, 625)
        Me.TxtSodAmalyati.Name = "TxtSodAmalyati"
        Me.TxtSodAmalyati.ReadOnly = True
        Me.TxtSodAmalyati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSodAmalyati.Size = New System.Drawing.Size(444, 22)
        Me.TxtSodAmalyati.TabIndex = 39
        Me.TxtSodAmalyati.Text = "(هزینه های عملیاتی) - (سود و زیان ناویژه)"
        '
        'Txtadd
        '
        Me.Txtadd.BackColor = System.Drawing.SystemColors.Window
        Me.Txtadd.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtadd.Location = New System.Drawing.Point(305, 54)
        Me.Txtadd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txtadd.Name = "Txtadd"
        Me.Txtadd.ReadOnly = True
        Me.Txtadd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtadd.Size = New System.Drawing.Size(145, 29)
        Me.Txtadd.TabIndex = 12
        Me.Txtadd.Text = "0"
        Me.Txtadd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txtdec
        '
        Me.Txtdec.BackColor = System.Drawing.SystemColors.Window
        Me.Txtdec.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtdec.Location = New System.Drawing.Point(8, 54)
        Me.Txtdec.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txtdec.Name = "Txtdec"
        Me.Txtdec.ReadOnly = True
        Me.Txtdec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtdec.Size = New System.Drawing.Size(156, 29)
        Me.Txtdec.TabIndex = 13
        Me.Txtdec.Text = "0"
        Me.Txtdec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label24.Location = New System.Drawing.Point(526, 57)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(46, 21)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "اضافات"
        '
        'TxtCharge
        '
        Me.TxtCharge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCharge.Font = New System.Drawing.Font("B Traffic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtCharge.Location = New System.Drawing.Point(14, 580)
        Me.TxtCharge.Name = "TxtCharge"
        Me.TxtCharge.ReadOnly = True
        Me.TxtCharge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCharge.Size = New System.Drawing.Size(450, 22)
        Me.TxtCharge.TabIndex = 38
        Me.TxtCharge.Text = "(مجموع هزینه های عملیاتی)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label22.Location = New System.Drawing.Point(520, 24)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(52, 21)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "درآمدها"
        '
        'Txtdramad
        '
        Me.Txtdramad.BackColor = System.Drawing.SystemColors.Window
        Me.Txtdramad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtdramad.Location = New System.Drawing.Point(305, 21)
        Me.Txtdramad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txtdramad.Name = "Txtdramad"
        Me.Txtdramad.ReadOnly = True
        Me.Txtdramad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtdramad.Size = New System.Drawing.Size(145, 29)
        Me.Txtdramad.TabIndex = 8
        Me.Txtdramad.Text = "0"
        Me.Txtdramad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(224, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(50, 21)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "هزينه ها"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(586, 692)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(122, 21)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "سود قبل از کسر مالیات"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(595, 656)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(119, 21)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "هزینه های غیر عملیاتی:"
        '
        'LblSodAmalyati
        '
        Me.LblSodAmalyati.AutoSize = True
        Me.LblSodAmalyati.ForeColor = System.Drawing.Color.Blue
        Me.LblSodAmalyati.Location = New System.Drawing.Point(636, 622)
        Me.LblSodAmalyati.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblSodAmalyati.Name = "LblSodAmalyati"
        Me.LblSodAmalyati.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblSodAmalyati.Size = New System.Drawing.Size(72, 21)
        Me.LblSodAmalyati.TabIndex = 35
        Me.LblSodAmalyati.Text = "سود عملیاتی:"
        '
        'LblCharge
        '
        Me.LblCharge.AutoSize = True
        Me.LblCharge.ForeColor = System.Drawing.Color.Blue
        Me.LblCharge.Location = New System.Drawing.Point(608, 581)
        Me.LblCharge.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCharge.Name = "LblCharge"
        Me.LblCharge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblCharge.Size = New System.Drawing.Size(100, 21)
        Me.LblCharge.TabIndex = 34
        Me.LblCharge.Text = "هزینه های عملیاتی:"
        '
        'TxtEndMonKalaSel2
        '
        Me.TxtEndMonKalaSel2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtEndMonKalaSel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtEndMonKalaSel2.ForeColor = System.Drawing.Color.Red
        Me.TxtEndMonKalaSel2.Location = New System.Drawing.Point(8, 469)
        Me.TxtEndMonKalaSel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEndMonKalaSel2.Name = "TxtEndMonKalaSel2"
        Me.TxtEndMonKalaSel2.ReadOnly = True
        Me.TxtEndMonKalaSel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEndMonKalaSel2.Size = New System.Drawing.Size(456, 22)
        Me.TxtEndMonKalaSel2.TabIndex = 32
        Me.TxtEndMonKalaSel2.Text = "(موجودی پایان دوره) - (بهای تمام شده ی کالای آماده برای فروش)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(541, 445)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(170, 21)
        Me.Label30.TabIndex = 30
        Me.Label30.Text = "بهای تمام شده کالای فروش رفته:"
        '
        'TxtEndMon
        '
        Me.TxtEndMon.BackColor = System.Drawing.SystemColors.Control
        Me.TxtEndMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtEndMon.Font = New System.Drawing.Font("B Traffic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtEndMon.Location = New System.Drawing.Point(11, 381)
        Me.TxtEndMon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEndMon.Name = "TxtEndMon"
        Me.TxtEndMon.ReadOnly = True
        Me.TxtEndMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEndMon.Size = New System.Drawing.Size(557, 22)
        Me.TxtEndMon.TabIndex = 29
        Me.TxtEndMon.Text = "(موجودی کالا برگشت از خرید + موجودی کالا فروش) - (موجودی کالا برگشت از فروش  + م" & _
    "وجودی کالا خرید )"
        Me.TxtEndMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label25.Location = New System.Drawing.Point(223, 57)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(51, 21)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "کسورات"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox3)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.TextBox2)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.TextBox1)
        Me.GroupBox6.Controls.Add(Me.TxtSodBeforeTax)
        Me.GroupBox6.Controls.Add(Me.TxtOtherCharge)
        Me.GroupBox6.Controls.Add(Me.TxtSodAmalyati)
        Me.GroupBox6.Controls.Add(Me.TxtCharge)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.LblSodAmalyati)
        Me.GroupBox6.Controls.Add(Me.LblCharge)
        Me.GroupBox6.Controls.Add(Me.TxtEndMonKalaSel2)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.TxtEndMon)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.TxtEndMonForSell)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.TextBuyKhaless)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.TxtSellKhales)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.TxtFM)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.TxtBBM)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.TxtNsod)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.TxtKHM)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.TxtBFM)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox6.Size = New System.Drawing.Size(719, 724)
        Me.GroupBox6.TabIndex = 91
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "سود و زيان نا خالص"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.ForeColor = System.Drawing.Color.Red
        Me.TextBox3.Location = New System.Drawing.Point(8, 497)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(445, 22)
        Me.TextBox3.TabIndex = 48
        Me.TextBox3.Text = "(موجودی پایان دوره کالا) - (موجودی اول دوره کالا  + بهای تمام شده کالای خریداری " & _
    "شده )"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(576, 499)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(40, 21)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "دائمی:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(572, 469)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(44, 21)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "ادواری:"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("B Traffic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(10, 411)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(560, 22)
        Me.TextBox2.TabIndex = 45
        Me.TextBox2.Text = "محاسبه موجودی پایان دوره با توجه به یکی از روشهای محاسبه (فایفو ویژه - شناسایی ویژ" & _
    "ه - میانگین موزون متحرک)"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(576, 411)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(40, 21)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "دائمی:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(572, 381)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(44, 21)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "ادواری:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(8, 178)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(571, 22)
        Me.TextBox1.TabIndex = 42
        Me.TextBox1.Text = "(جمع مبالغ اول دوره کالا)"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(607, 360)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(104, 21)
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "موجودی پایان دوره:"
        '
        'TxtEndMonForSell
        '
        Me.TxtEndMonForSell.BackColor = System.Drawing.SystemColors.Control
        Me.TxtEndMonForSell.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtEndMonForSell.Location = New System.Drawing.Point(111, 321)
        Me.TxtEndMonForSell.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEndMonForSell.Name = "TxtEndMonForSell"
        Me.TxtEndMonForSell.ReadOnly = True
        Me.TxtEndMonForSell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEndMonForSell.Size = New System.Drawing.Size(393, 22)
        Me.TxtEndMonForSell.TabIndex = 27
        Me.TxtEndMonForSell.Text = "(بهای تمام شده کالای خریداری شده + موجودی اول دوره)"
        Me.TxtEndMonForSell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(512, 321)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(199, 21)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "بهای تمام شده کالای آماده برای فروش:"
        '
        'TextBuyKhaless
        '
        Me.TextBuyKhaless.BackColor = System.Drawing.SystemColors.Control
        Me.TextBuyKhaless.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBuyKhaless.Font = New System.Drawing.Font("B Traffic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBuyKhaless.Location = New System.Drawing.Point(111, 281)
        Me.TextBuyKhaless.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBuyKhaless.Name = "TextBuyKhaless"
        Me.TextBuyKhaless.ReadOnly = True
        Me.TextBuyKhaless.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBuyKhaless.Size = New System.Drawing.Size(393, 22)
        Me.TextBuyKhaless.TabIndex = 25
        Me.TextBuyKhaless.Text = "(برگشت از خرید(سطر بالا)) - (خرید طی دوره )"
        Me.TextBuyKhaless.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(529, 282)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(182, 21)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "بهای تمام شده کالای خریداری شده:"
        '
        'TxtSellKhales
        '
        Me.TxtSellKhales.BackColor = System.Drawing.SystemColors.Control
        Me.TxtSellKhales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSellKhales.Location = New System.Drawing.Point(8, 54)
        Me.TxtSellKhales.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSellKhales.Name = "TxtSellKhales"
        Me.TxtSellKhales.ReadOnly = True
        Me.TxtSellKhales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSellKhales.Size = New System.Drawing.Size(696, 22)
        Me.TxtSellKhales.TabIndex = 21
        Me.TxtSellKhales.Text = "((ت نقدی برگشت از فروش + ت حجمی برگشت از فروش) - برگشت از فروش ناخالص) - ((ت نقد" & _
    "ی فروش + ت حجمی فروش) - فروش ناخالص )"
        Me.TxtSellKhales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(637, 29)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(74, 21)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "فروش خالص:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(630, 84)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(81, 21)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "فروش ناخالص:"
        '
        'TxtFM
        '
        Me.TxtFM.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtFM.Location = New System.Drawing.Point(8, 107)
        Me.TxtFM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtFM.Name = "TxtFM"
        Me.TxtFM.ReadOnly = True
        Me.TxtFM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFM.Size = New System.Drawing.Size(696, 22)
        Me.TxtFM.TabIndex = 3
        Me.TxtFM.Text = "((جمع مبالغ کالاهای خدماتی) + (ارزش افزوده فروش)+( تخفیفات حجمی فروش)) - (جمع م" & _
    "بالغ ناخالص فروش )"
        Me.TxtFM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(618, 246)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(90, 21)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "برگشت از خريد:"
        '
        'TxtBBM
        '
        Me.TxtBBM.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBBM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtBBM.ForeColor = System.Drawing.Color.Red
        Me.TxtBBM.Location = New System.Drawing.Point(8, 246)
        Me.TxtBBM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBBM.Name = "TxtBBM"
        Me.TxtBBM.ReadOnly = True
        Me.TxtBBM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBBM.Size = New System.Drawing.Size(571, 22)
        Me.TxtBBM.TabIndex = 5
        Me.TxtBBM.Text = "(((ت نقدی برگشت از خرید + ت حجمی برگشت از خرید)+ (ارزش افزوده برگشت از خرید)) - " & _
    "برگشت از خرید ناخالص )"
        Me.TxtBBM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(614, 541)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(97, 21)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "سود و زيان ناویژه:"
        '
        'TxtNsod
        '
        Me.TxtNsod.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNsod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNsod.Location = New System.Drawing.Point(6, 540)
        Me.TxtNsod.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNsod.Name = "TxtNsod"
        Me.TxtNsod.ReadOnly = True
        Me.TxtNsod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNsod.Size = New System.Drawing.Size(452, 22)
        Me.TxtNsod.TabIndex = 7
        Me.TxtNsod.Text = "(بهای تمام شده کالای فروش رفته) - (فروش خالص)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(618, 178)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(96, 21)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "موجودی اول دوره:"
        '
        'TxtKHM
        '
        Me.TxtKHM.BackColor = System.Drawing.SystemColors.Control
        Me.TxtKHM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtKHM.ForeColor = System.Drawing.Color.Black
        Me.TxtKHM.Location = New System.Drawing.Point(8, 211)
        Me.TxtKHM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtKHM.Name = "TxtKHM"
        Me.TxtKHM.ReadOnly = True
        Me.TxtKHM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtKHM.Size = New System.Drawing.Size(571, 22)
        Me.TxtKHM.TabIndex = 2
        Me.TxtKHM.Text = "(((تخفیفات نقدی خرید + تخفیفات حجمی خرید)  + (ارزش افزوده خرید) ) - خرید ناخالص " & _
    ")"
        Me.TxtKHM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(627, 211)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(84, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "خريد طی دوره:"
        '
        'TxtBFM
        '
        Me.TxtBFM.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBFM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtBFM.ForeColor = System.Drawing.Color.Red
        Me.TxtBFM.Location = New System.Drawing.Point(8, 146)
        Me.TxtBFM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBFM.Name = "TxtBFM"
        Me.TxtBFM.ReadOnly = True
        Me.TxtBFM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBFM.Size = New System.Drawing.Size(604, 22)
        Me.TxtBFM.TabIndex = 4
        Me.TxtBFM.Text = "(((  ت حجمی برگشت از فروش )+ (ارزش افزوده برگشت از فروش) ) - برگشت از فروش ناخ" & _
    "الص) "
        Me.TxtBFM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(615, 146)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(96, 21)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "برگشت از فروش:"
        '
        'TxtH
        '
        Me.TxtH.BackColor = System.Drawing.SystemColors.Window
        Me.TxtH.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtH.Location = New System.Drawing.Point(8, 21)
        Me.TxtH.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtH.Name = "TxtH"
        Me.TxtH.ReadOnly = True
        Me.TxtH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtH.Size = New System.Drawing.Size(156, 29)
        Me.TxtH.TabIndex = 9
        Me.TxtH.Text = "0"
        Me.TxtH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(461, 120)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(107, 21)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "ارزش افزوده فروش"
        '
        'TxtMonBuyAddValue
        '
        Me.TxtMonBuyAddValue.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMonBuyAddValue.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMonBuyAddValue.Location = New System.Drawing.Point(8, 117)
        Me.TxtMonBuyAddValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtMonBuyAddValue.Name = "TxtMonBuyAddValue"
        Me.TxtMonBuyAddValue.ReadOnly = True
        Me.TxtMonBuyAddValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMonBuyAddValue.Size = New System.Drawing.Size(157, 29)
        Me.TxtMonBuyAddValue.TabIndex = 49
        Me.TxtMonBuyAddValue.Text = "0"
        Me.TxtMonBuyAddValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(176, 122)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(101, 21)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "ارزش افزوده خرید"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(483, 162)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(98, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "سودو زيان عملیاتی"
        '
        'TxtSodAmaliaty
        '
        Me.TxtSodAmaliaty.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSodAmaliaty.Location = New System.Drawing.Point(9, 163)
        Me.TxtSodAmaliaty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSodAmaliaty.Name = "TxtSodAmaliaty"
        Me.TxtSodAmaliaty.ReadOnly = True
        Me.TxtSodAmaliaty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtSodAmaliaty.Size = New System.Drawing.Size(442, 29)
        Me.TxtSodAmaliaty.TabIndex = 20
        Me.TxtSodAmaliaty.Text = "0"
        Me.TxtSodAmaliaty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtMonSellAddValue)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.TxtMonBuyAddValue)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.TxtDiscountFroshCharge)
        Me.GroupBox4.Controls.Add(Me.TxtSodAmaliaty)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.TxtHFac)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.TxtHDaramad)
        Me.GroupBox4.Controls.Add(Me.TxtDiscountKharidPeople)
        Me.GroupBox4.Controls.Add(Me.TxtDiscountFroshPeople)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 493)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox4.Size = New System.Drawing.Size(583, 27)
        Me.GroupBox4.TabIndex = 94
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "تخفیفات"
        Me.GroupBox4.Visible = False
        '
        'txtMonSellAddValue
        '
        Me.txtMonSellAddValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMonSellAddValue.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMonSellAddValue.Location = New System.Drawing.Point(298, 117)
        Me.txtMonSellAddValue.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMonSellAddValue.Name = "txtMonSellAddValue"
        Me.txtMonSellAddValue.ReadOnly = True
        Me.txtMonSellAddValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMonSellAddValue.Size = New System.Drawing.Size(153, 29)
        Me.txtMonSellAddValue.TabIndex = 51
        Me.txtMonSellAddValue.Text = "0"
        Me.txtMonSellAddValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDiscountFroshCharge
        '
        Me.TxtDiscountFroshCharge.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDiscountFroshCharge.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDiscountFroshCharge.Location = New System.Drawing.Point(9, 84)
        Me.TxtDiscountFroshCharge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDiscountFroshCharge.Name = "TxtDiscountFroshCharge"
        Me.TxtDiscountFroshCharge.ReadOnly = True
        Me.TxtDiscountFroshCharge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDiscountFroshCharge.Size = New System.Drawing.Size(156, 29)
        Me.TxtDiscountFroshCharge.TabIndex = 13
        Me.TxtDiscountFroshCharge.Text = "0"
        Me.TxtDiscountFroshCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.Location = New System.Drawing.Point(168, 87)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(142, 21)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "هزینه فاکتور خرید و متفرقه"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label21.Location = New System.Drawing.Point(501, 0)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(79, 21)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "تخفيفات خريد"
        '
        'TxtHFac
        '
        Me.TxtHFac.BackColor = System.Drawing.SystemColors.Window
        Me.TxtHFac.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtHFac.Location = New System.Drawing.Point(9, 16)
        Me.TxtHFac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtHFac.Name = "TxtHFac"
        Me.TxtHFac.ReadOnly = True
        Me.TxtHFac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtHFac.Size = New System.Drawing.Size(156, 29)
        Me.TxtHFac.TabIndex = 11
        Me.TxtHFac.Text = "0"
        Me.TxtHFac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.Location = New System.Drawing.Point(204, 0)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(85, 21)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "تخفيفات فروش"
        '
        'TxtHDaramad
        '
        Me.TxtHDaramad.BackColor = System.Drawing.SystemColors.Window
        Me.TxtHDaramad.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtHDaramad.Location = New System.Drawing.Point(295, 16)
        Me.TxtHDaramad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtHDaramad.Name = "TxtHDaramad"
        Me.TxtHDaramad.ReadOnly = True
        Me.TxtHDaramad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtHDaramad.Size = New System.Drawing.Size(155, 29)
        Me.TxtHDaramad.TabIndex = 10
        Me.TxtHDaramad.Text = "0"
        Me.TxtHDaramad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDiscountKharidPeople
        '
        Me.TxtDiscountKharidPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDiscountKharidPeople.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDiscountKharidPeople.Location = New System.Drawing.Point(294, 51)
        Me.TxtDiscountKharidPeople.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDiscountKharidPeople.Name = "TxtDiscountKharidPeople"
        Me.TxtDiscountKharidPeople.ReadOnly = True
        Me.TxtDiscountKharidPeople.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDiscountKharidPeople.Size = New System.Drawing.Size(156, 29)
        Me.TxtDiscountKharidPeople.TabIndex = 10
        Me.TxtDiscountKharidPeople.Text = "0"
        Me.TxtDiscountKharidPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDiscountFroshPeople
        '
        Me.TxtDiscountFroshPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDiscountFroshPeople.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtDiscountFroshPeople.Location = New System.Drawing.Point(9, 49)
        Me.TxtDiscountFroshPeople.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDiscountFroshPeople.Name = "TxtDiscountFroshPeople"
        Me.TxtDiscountFroshPeople.ReadOnly = True
        Me.TxtDiscountFroshPeople.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDiscountFroshPeople.Size = New System.Drawing.Size(156, 29)
        Me.TxtDiscountFroshPeople.TabIndex = 11
        Me.TxtDiscountFroshPeople.Text = "0"
        Me.TxtDiscountFroshPeople.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.Location = New System.Drawing.Point(456, 54)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(125, 21)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "پرداخت به طرف حساب"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.Location = New System.Drawing.Point(169, 54)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(123, 21)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "دریافت از طرف حساب"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(451, 19)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(129, 21)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "خرید و برگشت از فروش"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.Location = New System.Drawing.Point(166, 21)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(129, 21)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "فروش و برگشت از خرید"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Txtadd)
        Me.GroupBox5.Controls.Add(Me.Txtdec)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Txtdramad)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.TxtH)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 526)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox5.Size = New System.Drawing.Size(583, 87)
        Me.GroupBox5.TabIndex = 93
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "هزينه-درآمد"
        Me.GroupBox5.Visible = False
        '
        'Txttraz
        '
        Me.Txttraz.BackColor = System.Drawing.SystemColors.Window
        Me.Txttraz.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txttraz.Location = New System.Drawing.Point(8, 27)
        Me.Txttraz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txttraz.Name = "Txttraz"
        Me.Txttraz.ReadOnly = True
        Me.Txttraz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txttraz.Size = New System.Drawing.Size(442, 29)
        Me.Txttraz.TabIndex = 14
        Me.Txttraz.Text = "0"
        Me.Txttraz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(479, 30)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(87, 21)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "سود و زيان ویژه"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Txttraz)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 553)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(583, 60)
        Me.GroupBox1.TabIndex = 95
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "سود و زیان ویژه"
        Me.GroupBox1.Visible = False
        '
        'FrmInfoFrmNewSodKhales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 729)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmInfoFrmNewSodKhales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شیوه محاسبه سود و زیان ناویژه"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TxtSodBeforeTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtOtherCharge As System.Windows.Forms.TextBox
    Friend WithEvents TxtSodAmalyati As System.Windows.Forms.TextBox
    Friend WithEvents Txtadd As System.Windows.Forms.TextBox
    Friend WithEvents Txtdec As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txtdramad As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblSodAmalyati As System.Windows.Forms.Label
    Friend WithEvents LblCharge As System.Windows.Forms.Label
    Friend WithEvents TxtEndMonKalaSel2 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtEndMon As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtEndMonForSell As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBuyKhaless As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtSellKhales As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtFM As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtBBM As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNsod As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtKHM As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBFM As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtH As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtMonBuyAddValue As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSodAmaliaty As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMonSellAddValue As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountFroshCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtHFac As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtHDaramad As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountKharidPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountFroshPeople As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Txttraz As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
End Class
