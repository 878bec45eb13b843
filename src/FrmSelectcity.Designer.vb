<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelectcity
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
        Dim ChkComOstan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelectcity))
        Dim ChkComCity_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim ChkComPart_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkComOstan = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkComCity = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkComPart = New Janus.Windows.GridEX.EditControls.CheckedComboBox()
        Me.ChkP = New System.Windows.Forms.CheckBox()
        Me.ChkCity = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtOstan = New System.Windows.Forms.TextBox()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.Location = New System.Drawing.Point(175, 148)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(88, 30)
        Me.BtnCancel.TabIndex = 99
        Me.BtnCancel.Text = "انصراف"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(269, 148)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 30)
        Me.BtnOk.TabIndex = 98
        Me.BtnOk.Text = "انتخاب"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkComOstan)
        Me.GroupBox3.Controls.Add(Me.ChkComCity)
        Me.GroupBox3.Controls.Add(Me.ChkComPart)
        Me.GroupBox3.Controls.Add(Me.ChkP)
        Me.GroupBox3.Controls.Add(Me.ChkCity)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TxtOstan)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(345, 136)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        '
        'ChkComOstan
        '
        Me.ChkComOstan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComOstan.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComOstan.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComOstan_DesignTimeLayout.LayoutString = resources.GetString("ChkComOstan_DesignTimeLayout.LayoutString")
        Me.ChkComOstan.DesignTimeLayout = ChkComOstan_DesignTimeLayout
        Me.ChkComOstan.DropDownButtonsVisible = False
        Me.ChkComOstan.DropDownDisplayMember = "namO"
        Me.ChkComOstan.DropDownValueMember = "Code"
        Me.ChkComOstan.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComOstan.Location = New System.Drawing.Point(14, 22)
        Me.ChkComOstan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComOstan.Name = "ChkComOstan"
        Me.ChkComOstan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComOstan.SaveSettings = False
        Me.ChkComOstan.Size = New System.Drawing.Size(267, 29)
        Me.ChkComOstan.TabIndex = 101
        Me.ChkComOstan.ValueItemDataMember = "(None)"
        Me.ChkComOstan.ValuesDataMember = Nothing
        '
        'ChkComCity
        '
        Me.ChkComCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComCity.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComCity.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComCity_DesignTimeLayout.LayoutString = resources.GetString("ChkComCity_DesignTimeLayout.LayoutString")
        Me.ChkComCity.DesignTimeLayout = ChkComCity_DesignTimeLayout
        Me.ChkComCity.DropDownButtonsVisible = False
        Me.ChkComCity.DropDownDisplayMember = "NamCi"
        Me.ChkComCity.DropDownValueMember = "Code"
        Me.ChkComCity.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComCity.Location = New System.Drawing.Point(14, 59)
        Me.ChkComCity.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComCity.Name = "ChkComCity"
        Me.ChkComCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkComCity.SaveSettings = False
        Me.ChkComCity.Size = New System.Drawing.Size(267, 29)
        Me.ChkComCity.TabIndex = 100
        Me.ChkComCity.ValueItemDataMember = "(None)"
        Me.ChkComCity.ValuesDataMember = Nothing
        '
        'ChkComPart
        '
        Me.ChkComPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComPart.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.ChkComPart.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        ChkComPart_DesignTimeLayout.LayoutString = resources.GetString("ChkComPart_DesignTimeLayout.LayoutString")
        Me.ChkComPart.DesignTimeLayout = ChkComPart_DesignTimeLayout
        Me.ChkComPart.DropDownButtonsVisible = False
        Me.ChkComPart.DropDownDisplayMember = "namP"
        Me.ChkComPart.DropDownValueMember = "Code"
        Me.ChkComPart.FlatBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ChkComPart.Location = New System.Drawing.Point(14, 96)
        Me.ChkComPart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkComPart.Name = "ChkComPart"
        Me.ChkComPart.SaveSettings = False
        Me.ChkComPart.Size = New System.Drawing.Size(267, 29)
        Me.ChkComPart.TabIndex = 99
        Me.ChkComPart.ValueItemDataMember = "(None)"
        Me.ChkComPart.ValuesDataMember = Nothing
        '
        'ChkP
        '
        Me.ChkP.AutoSize = True
        Me.ChkP.Location = New System.Drawing.Point(284, 99)
        Me.ChkP.Name = "ChkP"
        Me.ChkP.Size = New System.Drawing.Size(55, 25)
        Me.ChkP.TabIndex = 31
        Me.ChkP.Text = "مسیر"
        Me.ChkP.UseVisualStyleBackColor = True
        '
        'ChkCity
        '
        Me.ChkCity.AutoSize = True
        Me.ChkCity.Location = New System.Drawing.Point(290, 59)
        Me.ChkCity.Name = "ChkCity"
        Me.ChkCity.Size = New System.Drawing.Size(49, 25)
        Me.ChkCity.TabIndex = 29
        Me.ChkCity.Text = "شهر"
        Me.ChkCity.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.Location = New System.Drawing.Point(303, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 21)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "استان"
        '
        'TxtOstan
        '
        Me.TxtOstan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOstan.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtOstan.Location = New System.Drawing.Point(127, 22)
        Me.TxtOstan.MaxLength = 30
        Me.TxtOstan.Name = "TxtOstan"
        Me.TxtOstan.Size = New System.Drawing.Size(50, 29)
        Me.TxtOstan.TabIndex = 42
        '
        'FrmSelectcity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 184)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FrmSelectcity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " استان - شهرستان -منطقه"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkComOstan As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComCity As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkComPart As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Friend WithEvents ChkP As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCity As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtOstan As System.Windows.Forms.TextBox
End Class
