<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DefineSpecialKalaDisc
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
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Txt_Mon = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_NamKala = New System.Windows.Forms.TextBox()
        Me.Txt_IdCodeOne = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Lbl_DarsadTakhfif = New System.Windows.Forms.Label()
        Me.Lbl_NamKala = New System.Windows.Forms.Label()
        Me.Txt_Darsad = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txt_IdKala = New System.Windows.Forms.TextBox()
        Me.Txt_IdCodeTwo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Count = New System.Windows.Forms.TextBox()
        Me.Cln_NamKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_CountKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DarsadVizhe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdKala = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdcodeOne = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdCodeTwo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(443, 93)
        Me.Btn_New.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(90, 31)
        Me.Btn_New.TabIndex = 7
        Me.Btn_New.Text = "جدید"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(158, 93)
        Me.Btn_Delete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(90, 31)
        Me.Btn_Delete.TabIndex = 8
        Me.Btn_Delete.Text = "حذف"
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Location = New System.Drawing.Point(60, 93)
        Me.Btn_Save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(90, 31)
        Me.Btn_Save.TabIndex = 9
        Me.Btn_Save.Text = "ذخیره"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Txt_Count)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Btn_Delete)
        Me.GroupBox1.Controls.Add(Me.Txt_Mon)
        Me.GroupBox1.Controls.Add(Me.Btn_New)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Btn_Save)
        Me.GroupBox1.Controls.Add(Me.Txt_NamKala)
        Me.GroupBox1.Controls.Add(Me.Txt_IdCodeOne)
        Me.GroupBox1.Controls.Add(Me.Lbl_DarsadTakhfif)
        Me.GroupBox1.Controls.Add(Me.Lbl_NamKala)
        Me.GroupBox1.Controls.Add(Me.Txt_Darsad)
        Me.GroupBox1.Controls.Add(Me.Txt_IdKala)
        Me.GroupBox1.Controls.Add(Me.Txt_IdCodeTwo)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(550, 148)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Txt_Mon
        '
        Me.Txt_Mon.Enabled = False
        Me.Txt_Mon.Location = New System.Drawing.Point(380, 54)
        Me.Txt_Mon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_Mon.Name = "Txt_Mon"
        Me.Txt_Mon.Size = New System.Drawing.Size(95, 29)
        Me.Txt_Mon.TabIndex = 20
        Me.Txt_Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(484, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 21)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "مبلغ کالا"
        '
        'Txt_NamKala
        '
        Me.Txt_NamKala.Enabled = False
        Me.Txt_NamKala.Location = New System.Drawing.Point(60, 20)
        Me.Txt_NamKala.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_NamKala.Name = "Txt_NamKala"
        Me.Txt_NamKala.Size = New System.Drawing.Size(415, 29)
        Me.Txt_NamKala.TabIndex = 12
        Me.Txt_NamKala.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_IdCodeOne
        '
        Me.Txt_IdCodeOne.Location = New System.Drawing.Point(290, 20)
        Me.Txt_IdCodeOne.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdCodeOne.Name = "Txt_IdCodeOne"
        Me.Txt_IdCodeOne.Size = New System.Drawing.Size(45, 29)
        Me.Txt_IdCodeOne.TabIndex = 17
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(252, 93)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 31)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "انصراف"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Lbl_DarsadTakhfif
        '
        Me.Lbl_DarsadTakhfif.AutoSize = True
        Me.Lbl_DarsadTakhfif.Location = New System.Drawing.Point(124, 57)
        Me.Lbl_DarsadTakhfif.Name = "Lbl_DarsadTakhfif"
        Me.Lbl_DarsadTakhfif.Size = New System.Drawing.Size(101, 21)
        Me.Lbl_DarsadTakhfif.TabIndex = 15
        Me.Lbl_DarsadTakhfif.Text = "درصد تخفیف ویژه"
        '
        'Lbl_NamKala
        '
        Me.Lbl_NamKala.AutoSize = True
        Me.Lbl_NamKala.Location = New System.Drawing.Point(490, 23)
        Me.Lbl_NamKala.Name = "Lbl_NamKala"
        Me.Lbl_NamKala.Size = New System.Drawing.Size(43, 21)
        Me.Lbl_NamKala.TabIndex = 14
        Me.Lbl_NamKala.Text = "نام کالا"
        '
        'Txt_Darsad
        '
        Me.Txt_Darsad.Enabled = False
        Me.Txt_Darsad.Location = New System.Drawing.Point(60, 54)
        Me.Txt_Darsad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_Darsad.Name = "Txt_Darsad"
        Me.Txt_Darsad.Size = New System.Drawing.Size(57, 29)
        Me.Txt_Darsad.TabIndex = 13
        Me.Txt_Darsad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(350, 93)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 31)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "ویرایش"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Txt_IdKala
        '
        Me.Txt_IdKala.Location = New System.Drawing.Point(343, 20)
        Me.Txt_IdKala.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdKala.Name = "Txt_IdKala"
        Me.Txt_IdKala.Size = New System.Drawing.Size(45, 29)
        Me.Txt_IdKala.TabIndex = 13
        '
        'Txt_IdCodeTwo
        '
        Me.Txt_IdCodeTwo.Location = New System.Drawing.Point(237, 20)
        Me.Txt_IdCodeTwo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_IdCodeTwo.Name = "Txt_IdCodeTwo"
        Me.Txt_IdCodeTwo.Size = New System.Drawing.Size(45, 29)
        Me.Txt_IdCodeTwo.TabIndex = 18
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 163)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(550, 551)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_NamKala, Me.Cln_Mon, Me.Cln_CountKala, Me.Cln_DarsadVizhe, Me.Cln_IdKala, Me.Cln_IdcodeOne, Me.Cln_IdCodeTwo})
        Me.DGV1.Location = New System.Drawing.Point(8, 32)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(534, 509)
        Me.DGV1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(301, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 21)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "تعداد کل کالا"
        Me.Label2.Visible = False
        '
        'Txt_Count
        '
        Me.Txt_Count.Enabled = False
        Me.Txt_Count.Location = New System.Drawing.Point(237, 54)
        Me.Txt_Count.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_Count.Name = "Txt_Count"
        Me.Txt_Count.Size = New System.Drawing.Size(57, 29)
        Me.Txt_Count.TabIndex = 22
        Me.Txt_Count.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Count.Visible = False
        '
        'Cln_NamKala
        '
        Me.Cln_NamKala.DataPropertyName = "NameKala"
        Me.Cln_NamKala.HeaderText = "نام کالا"
        Me.Cln_NamKala.Name = "Cln_NamKala"
        Me.Cln_NamKala.Width = 250
        '
        'Cln_Mon
        '
        Me.Cln_Mon.DataPropertyName = "FeKolKala"
        Me.Cln_Mon.HeaderText = "مبلغ"
        Me.Cln_Mon.Name = "Cln_Mon"
        Me.Cln_Mon.Width = 110
        '
        'Cln_CountKala
        '
        Me.Cln_CountKala.DataPropertyName = "KolCountKala"
        Me.Cln_CountKala.HeaderText = "تعداد کالا"
        Me.Cln_CountKala.Name = "Cln_CountKala"
        Me.Cln_CountKala.Visible = False
        Me.Cln_CountKala.Width = 60
        '
        'Cln_DarsadVizhe
        '
        Me.Cln_DarsadVizhe.DataPropertyName = "DarsadDisc"
        Me.Cln_DarsadVizhe.HeaderText = "درصد تخفیف ویژه"
        Me.Cln_DarsadVizhe.Name = "Cln_DarsadVizhe"
        Me.Cln_DarsadVizhe.Width = 130
        '
        'Cln_IdKala
        '
        Me.Cln_IdKala.DataPropertyName = "IdKala"
        Me.Cln_IdKala.HeaderText = "IdKala"
        Me.Cln_IdKala.Name = "Cln_IdKala"
        Me.Cln_IdKala.Visible = False
        '
        'Cln_IdcodeOne
        '
        Me.Cln_IdcodeOne.DataPropertyName = "IdcodeOne"
        Me.Cln_IdcodeOne.HeaderText = "IdcodeOne"
        Me.Cln_IdcodeOne.Name = "Cln_IdcodeOne"
        Me.Cln_IdcodeOne.Visible = False
        '
        'Cln_IdCodeTwo
        '
        Me.Cln_IdCodeTwo.DataPropertyName = "IdCodeTwo"
        Me.Cln_IdCodeTwo.HeaderText = "IdCodeTwo"
        Me.Cln_IdCodeTwo.Name = "Cln_IdCodeTwo"
        Me.Cln_IdCodeTwo.Visible = False
        '
        'Frm_DefineSpecialKalaDisc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 736)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Frm_DefineSpecialKalaDisc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "کالا دارای تخفیف ویژه"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Txt_NamKala As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DarsadTakhfif As System.Windows.Forms.Label
    Friend WithEvents Lbl_NamKala As System.Windows.Forms.Label
    Friend WithEvents Txt_Darsad As System.Windows.Forms.TextBox
    Friend WithEvents Txt_IdKala As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Txt_IdCodeOne As System.Windows.Forms.TextBox
    Friend WithEvents Txt_IdCodeTwo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Mon As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Count As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cln_NamKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CountKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadVizhe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdKala As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdcodeOne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCodeTwo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
