<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmNewNoSell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewNoSell))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtDisc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSelectReason = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtComment = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FarsiDate4 = New FarsiDate.FarsiDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtIdPeople = New System.Windows.Forms.TextBox()
        Me.TxtIdCityFac = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TxtCity = New System.Windows.Forms.TextBox()
        Me.TxtIdReason = New System.Windows.Forms.TextBox()
        Me.TxtState = New System.Windows.Forms.TextBox()
        Me.FarsiDate1 = New FarsiDate.FarsiDate()
        Me.TxtTime = New System.Windows.Forms.TextBox()
        Me.TxtId = New System.Windows.Forms.TextBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtDisc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtSelectReason)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtComment)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.FarsiDate4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtName)
        Me.GroupBox1.Controls.Add(Me.TxtIdPeople)
        Me.GroupBox1.Controls.Add(Me.TxtIdCityFac)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.TxtCity)
        Me.GroupBox1.Controls.Add(Me.TxtIdReason)
        Me.GroupBox1.Controls.Add(Me.TxtState)
        Me.GroupBox1.Controls.Add(Me.FarsiDate1)
        Me.GroupBox1.Controls.Add(Me.TxtTime)
        Me.GroupBox1.Controls.Add(Me.TxtId)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(400, 445)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxtDisc
        '
        Me.TxtDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDisc.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDisc.Location = New System.Drawing.Point(7, 125)
        Me.TxtDisc.MaxLength = 1000
        Me.TxtDisc.Multiline = True
        Me.TxtDisc.Name = "TxtDisc"
        Me.TxtDisc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDisc.ShortcutsEnabled = False
        Me.TxtDisc.Size = New System.Drawing.Size(227, 116)
        Me.TxtDisc.TabIndex = 78
        Me.TxtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(301, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 21)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "اقدام انجام گرفته"
        '
        'TxtSelectReason
        '
        Me.TxtSelectReason.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSelectReason.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSelectReason.Location = New System.Drawing.Point(7, 79)
        Me.TxtSelectReason.MaxLength = 20
        Me.TxtSelectReason.Name = "TxtSelectReason"
        Me.TxtSelectReason.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtSelectReason.ShortcutsEnabled = False
        Me.TxtSelectReason.Size = New System.Drawing.Size(227, 29)
        Me.TxtSelectReason.TabIndex = 75
        Me.TxtSelectReason.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 21)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "انتخاب دلیل"
        '
        'TxtComment
        '
        Me.TxtComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtComment.BackColor = System.Drawing.SystemColors.Window
        Me.TxtComment.Location = New System.Drawing.Point(7, 258)
        Me.TxtComment.MaxLength = 1000
        Me.TxtComment.Multiline = True
        Me.TxtComment.Name = "TxtComment"
        Me.TxtComment.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtComment.ShortcutsEnabled = False
        Me.TxtComment.Size = New System.Drawing.Size(227, 116)
        Me.TxtComment.TabIndex = 73
        Me.TxtComment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 258)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 21)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "اقدام لازم در پیگیری بعدی"
        '
        'FarsiDate4
        '
        Me.FarsiDate4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate4.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate4.Location = New System.Drawing.Point(6, 382)
        Me.FarsiDate4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate4.Name = "FarsiDate4"
        Me.FarsiDate4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate4.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate4.TabIndex = 71
        Me.FarsiDate4.ThisText = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(295, 390)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 21)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "تاریخ پیگیری بعدی"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(323, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "طرف حساب"
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtName.Location = New System.Drawing.Point(6, 36)
        Me.TxtName.MaxLength = 20
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtName.ShortcutsEnabled = False
        Me.TxtName.Size = New System.Drawing.Size(227, 29)
        Me.TxtName.TabIndex = 64
        Me.TxtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdPeople
        '
        Me.TxtIdPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdPeople.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdPeople.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdPeople.Location = New System.Drawing.Point(196, 36)
        Me.TxtIdPeople.MaxLength = 20
        Me.TxtIdPeople.Name = "TxtIdPeople"
        Me.TxtIdPeople.ReadOnly = True
        Me.TxtIdPeople.ShortcutsEnabled = False
        Me.TxtIdPeople.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdPeople.TabIndex = 66
        Me.TxtIdPeople.Visible = False
        '
        'TxtIdCityFac
        '
        Me.TxtIdCityFac.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdCityFac.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdCityFac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIdCityFac.Location = New System.Drawing.Point(161, 36)
        Me.TxtIdCityFac.MaxLength = 20
        Me.TxtIdCityFac.Name = "TxtIdCityFac"
        Me.TxtIdCityFac.ReadOnly = True
        Me.TxtIdCityFac.ShortcutsEnabled = False
        Me.TxtIdCityFac.Size = New System.Drawing.Size(33, 29)
        Me.TxtIdCityFac.TabIndex = 67
        Me.TxtIdCityFac.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(137, 36)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ShortcutsEnabled = False
        Me.TextBox1.Size = New System.Drawing.Size(33, 29)
        Me.TextBox1.TabIndex = 68
        Me.TextBox1.Visible = False
        '
        'TxtCity
        '
        Me.TxtCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCity.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCity.Location = New System.Drawing.Point(196, 36)
        Me.TxtCity.MaxLength = 20
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.ReadOnly = True
        Me.TxtCity.ShortcutsEnabled = False
        Me.TxtCity.Size = New System.Drawing.Size(33, 29)
        Me.TxtCity.TabIndex = 65
        Me.TxtCity.Visible = False
        '
        'TxtIdReason
        '
        Me.TxtIdReason.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIdReason.BackColor = System.Drawing.SystemColors.Window
        Me.TxtIdReason.Location = New System.Drawing.Point(157, 79)
        Me.TxtIdReason.MaxLength = 20
        Me.TxtIdReason.Name = "TxtIdReason"
        Me.TxtIdReason.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtIdReason.ShortcutsEnabled = False
        Me.TxtIdReason.Size = New System.Drawing.Size(37, 29)
        Me.TxtIdReason.TabIndex = 76
        Me.TxtIdReason.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtIdReason.Visible = False
        '
        'TxtState
        '
        Me.TxtState.Location = New System.Drawing.Point(118, 324)
        Me.TxtState.Name = "TxtState"
        Me.TxtState.Size = New System.Drawing.Size(100, 29)
        Me.TxtState.TabIndex = 79
        Me.TxtState.Visible = False
        '
        'FarsiDate1
        '
        Me.FarsiDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FarsiDate1.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FarsiDate1.Location = New System.Drawing.Point(103, 296)
        Me.FarsiDate1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FarsiDate1.Name = "FarsiDate1"
        Me.FarsiDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FarsiDate1.Size = New System.Drawing.Size(91, 29)
        Me.FarsiDate1.TabIndex = 80
        Me.FarsiDate1.ThisText = Nothing
        Me.FarsiDate1.Visible = False
        '
        'TxtTime
        '
        Me.TxtTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTime.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTime.Location = New System.Drawing.Point(103, 289)
        Me.TxtTime.MaxLength = 20
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTime.ShortcutsEnabled = False
        Me.TxtTime.Size = New System.Drawing.Size(55, 29)
        Me.TxtTime.TabIndex = 81
        Me.TxtTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTime.Visible = False
        '
        'TxtId
        '
        Me.TxtId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtId.BackColor = System.Drawing.SystemColors.Window
        Me.TxtId.Location = New System.Drawing.Point(137, 296)
        Me.TxtId.MaxLength = 20
        Me.TxtId.Name = "TxtId"
        Me.TxtId.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtId.ShortcutsEnabled = False
        Me.TxtId.Size = New System.Drawing.Size(53, 29)
        Me.TxtId.TabIndex = 82
        Me.TxtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtId.Visible = False
        '
        'Btn_Save
        '
        Me.Btn_Save.Location = New System.Drawing.Point(331, 463)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(81, 27)
        Me.Btn_Save.TabIndex = 1
        Me.Btn_Save.Text = "ذخیره"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(244, 463)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(81, 27)
        Me.Btn_Cancel.TabIndex = 2
        Me.Btn_Cancel.Text = "انصراف"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'FrmNewNoSell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 502)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmNewNoSell"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "عدم فروش"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents Btn_Save As Windows.Forms.Button
    Friend WithEvents Btn_Cancel As Windows.Forms.Button
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents TxtName As Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As Windows.Forms.TextBox
    Friend WithEvents TxtIdCityFac As Windows.Forms.TextBox
    Friend WithEvents TextBox1 As Windows.Forms.TextBox
    Friend WithEvents TxtCity As Windows.Forms.TextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents FarsiDate4 As FarsiDate.FarsiDate
    Friend WithEvents TxtSelectReason As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents TxtIdReason As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents TxtDisc As Windows.Forms.TextBox
    Private WithEvents TxtComment As Windows.Forms.TextBox
    Public WithEvents TxtState As Windows.Forms.TextBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents TxtTime As Windows.Forms.TextBox
    Public WithEvents TxtId As Windows.Forms.TextBox
End Class
