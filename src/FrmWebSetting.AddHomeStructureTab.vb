Partial Public Class FrmWebSetting
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' The home page rows editor (GethomeStructure, the Btn*1 buttons and the row fields) is made
    ''' in InitializeComponent but was put in no container. It gets a tab of its own: the row list
    ''' with its order buttons on the right, the fields of the row beside it, the record buttons
    ''' below, at the places the designer gives them (the boxes take their tab's size first, so
    ''' that the anchored controls keep those places).
    ''' </summary>
    Private Sub AddHomeStructureTab()
        TabPage7 = New System.Windows.Forms.TabPage With {.Name = "TabPage7", .Text = "ساختار صفحه اصلی", .UseVisualStyleBackColor = True}
        GroupBox26 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox26", .Dock = DockStyle.Bottom, .Size = New Size(548, 65)}
        GroupBox27 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox27", .Dock = DockStyle.Right, .Size = New Size(293, 459)}
        GroupBox28 = New System.Windows.Forms.GroupBox With {.Name = "GroupBox28", .Dock = DockStyle.Right, .Size = New Size(231, 459)}
        GroupBox26.Controls.AddRange({BtnAdd1, btnEdit1, BtnDel1, BtnSave1, BtnCancel1, Btndefault1})
        GroupBox27.Controls.AddRange({DGV1, BtnUp1, BtnDown1})
        GroupBox28.Controls.AddRange({Label44, CmbRowType, LblContentType, CmbContentType, LblContentId, TxtContentName, TxtContentId, ChkActive})
        TabPage7.Controls.AddRange({GroupBox28, GroupBox27, GroupBox26})
        TabControl1.Controls.Add(TabPage7)
    End Sub
End Class
