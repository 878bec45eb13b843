Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and built when the form is constructed, so a caller can read or fill it before or
    ''' after the form is shown.
    ''' </summary>
    Public Ds As New DataSet
    ''' <summary>
    ''' Created with no commands, so Fill needs a SelectCommand assigned first, and Update needs
    ''' matching insert, update or delete commands.
    ''' </summary>
    Private Dta As New SqlDataAdapter
    Public StateSanad As Integer
    Public AutoId As Long
    ''' <summary>
    ''' Starts with no Table, so it exposes no rows until one is assigned.
    ''' </summary>
    Dim Dv As New DataView
    ''' <summary>
    ''' Typed Object, so string operations on it are late-bound and resolved at run time.
    ''' </summary>
    Dim strQuery As Object = ""
    ''' <summary>
    ''' WithEvents makes any Handles clause on this field follow whichever instance is assigned;
    ''' assigning a new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl
    Private dt As New DataTable
    Private counter As Integer
    Public isPreview As Boolean

    ''' <summary>
    ''' Visual Basic runs the field initializers before this body, so Ds, Dta, Dv and dt already
    ''' exist while InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so this check is what keeps the call
            ' from failing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelectMoeinForAutoDocument))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.LblUserName = New System.Windows.Forms.Label()
        Me.TxtDate = New FarsiDate.FarsiDate()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LblSanadType = New System.Windows.Forms.Label()
        Me.BtnSCost = New System.Windows.Forms.Button()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Cln_MoeinRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_MoeinName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_idTafsil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_ArticleDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Refrence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Bes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_FollowUpDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StateSanad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_D_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SubHeading1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdManualSanad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_id1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_SanadType1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_IdRelation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_DayCounterSanad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Insert_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_StatusOnBalanceSheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SanadDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_TafsilRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cln_Idmoein = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Dgv1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(1092, 380)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.LblUserName)
        Me.GroupBox2.Controls.Add(Me.TxtDate)
        Me.GroupBox2.Controls.Add(Me.LblDate)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.LblSanadType)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1092, 82)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(139, 26)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(164, 27)
        Me.TextBox2.TabIndex = 5
        '
        'LblUserName
        '
        Me.LblUserName.AutoSize = True
        Me.LblUserName.Location = New System.Drawing.Point(328, 29)
        Me.LblUserName.Name = "LblUserName"
        Me.LblUserName.Size = New System.Drawing.Size(32, 19)
        Me.LblUserName.TabIndex = 4
        Me.LblUserName.Text = "کاربر"
        '
        'TxtDate
        '
        Me.TxtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDate.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtDate.Location = New System.Drawing.Point(439, 22)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(155, 29)
        Me.TxtDate.TabIndex = 3
        Me.TxtDate.ThisText = Nothing
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(657, 27)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(52, 19)
        Me.LblDate.TabIndex = 2
        Me.LblDate.Text = "تاریخ سند"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(786, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(164, 27)
        Me.TextBox1.TabIndex = 1
        '
        'LblSanadType
        '
        Me.LblSanadType.AutoSize = True
        Me.LblSanadType.Location = New System.Drawing.Point(985, 27)
        Me.LblSanadType.Name = "LblSanadType"
        Me.LblSanadType.Size = New System.Drawing.Size(45, 19)
        Me.LblSanadType.TabIndex = 0
        Me.LblSanadType.Text = "نوع سند"
        '
        'BtnSCost
        '
        Me.BtnSCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSCost.Enabled = False
        Me.BtnSCost.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSCost.Location = New System.Drawing.Point(12, 497)
        Me.BtnSCost.Name = "BtnSCost"
        Me.BtnSCost.Size = New System.Drawing.Size(88, 30)
        Me.BtnSCost.TabIndex = 37
        Me.BtnSCost.Text = "ثبت"
        Me.BtnSCost.UseVisualStyleBackColor = True
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToResizeRows = False
        Me.Dgv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cln_MoeinRef, Me.Cln_MoeinName, Me.Cln_idTafsil, Me.Cln_TafsilName, Me.Cln_ArticleDesc, Me.Cln_Refrence, Me.Cln_Bed, Me.Cln_Bes, Me.Cln_FollowUpID, Me.Cln_FollowUpDate, Me.Cln_StateSanad, Me.Cln_D_Date, Me.Cln_SubHeading1, Me.Cln_IdManualSanad1, Me.Cln_id1, Me.Cln_SanadType1, Me.Cln_IdRelation, Me.Cln_DayCounterSanad1, Me.Insert_type, Me.Cln_StatusOnBalanceSheet, Me.SanadDesc, Me.Cln_TafsilRef, Me.Cln_Idmoein})
        Me.Dgv1.Location = New System.Drawing.Point(10, 14)
        Me.Dgv1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dgv1.MultiSelect = False
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Dgv1.Size = New System.Drawing.Size(1075, 359)
        Me.Dgv1.TabIndex = 34
        '
        'Cln_MoeinRef
        '
        Me.Cln_MoeinRef.DataPropertyName = "MoeinRef"
        Me.Cln_MoeinRef.HeaderText = "کد معین"
        Me.Cln_MoeinRef.Name = "Cln_MoeinRef"
        Me.Cln_MoeinRef.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_MoeinRef.Width = 50
        '
        'Cln_MoeinName
        '
        Me.Cln_MoeinName.DataPropertyName = "MoeinName"
        Me.Cln_MoeinName.HeaderText = "نام معین"
        Me.Cln_MoeinName.Name = "Cln_MoeinName"
        Me.Cln_MoeinName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_MoeinName.Width = 200
        '
        'Cln_idTafsil
        '
        Me.Cln_idTafsil.DataPropertyName = "IdTafsil"
        Me.Cln_idTafsil.HeaderText = "کد تفصیل"
        Me.Cln_idTafsil.Name = "Cln_idTafsil"
        Me.Cln_idTafsil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_idTafsil.Width = 50
        '
        'Cln_TafsilName
        '
        Me.Cln_TafsilName.DataPropertyName = "TafsilName"
        Me.Cln_TafsilName.HeaderText = "نام تفصیل"
        Me.Cln_TafsilName.Name = "Cln_TafsilName"
        Me.Cln_TafsilName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_TafsilName.Width = 200
        '
        'Cln_ArticleDesc
        '
        Me.Cln_ArticleDesc.DataPropertyName = "ArticleDesc"
        Me.Cln_ArticleDesc.HeaderText = "شرح آرتیکل"
        Me.Cln_ArticleDesc.Name = "Cln_ArticleDesc"
        Me.Cln_ArticleDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_ArticleDesc.Width = 245
        '
        'Cln_Refrence
        '
        Me.Cln_Refrence.DataPropertyName = "refrence"
        Me.Cln_Refrence.HeaderText = "refrence"
        Me.Cln_Refrence.Name = "Cln_Refrence"
        Me.Cln_Refrence.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        Me.Cln_Bed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Bed.Width = 150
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
        Me.Cln_Bes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Bes.Width = 150
        '
        'Cln_FollowUpID
        '
        Me.Cln_FollowUpID.DataPropertyName = "FollowUpId"
        Me.Cln_FollowUpID.HeaderText = "ش .پیگیری"
        Me.Cln_FollowUpID.Name = "Cln_FollowUpID"
        Me.Cln_FollowUpID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_FollowUpID.Width = 110
        '
        'Cln_FollowUpDate
        '
        Me.Cln_FollowUpDate.DataPropertyName = "FollowUpDate"
        Me.Cln_FollowUpDate.HeaderText = "تاریخ پیگیری"
        Me.Cln_FollowUpDate.Name = "Cln_FollowUpDate"
        Me.Cln_FollowUpDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_FollowUpDate.Width = 110
        '
        'Cln_StateSanad
        '
        Me.Cln_StateSanad.DataPropertyName = "SanadState"
        Me.Cln_StateSanad.HeaderText = "SanadState"
        Me.Cln_StateSanad.Name = "Cln_StateSanad"
        Me.Cln_StateSanad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_StateSanad.Visible = False
        '
        'Cln_D_Date
        '
        Me.Cln_D_Date.DataPropertyName = "D_Date"
        Me.Cln_D_Date.HeaderText = "D_Date"
        Me.Cln_D_Date.Name = "Cln_D_Date"
        Me.Cln_D_Date.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_D_Date.Visible = False
        '
        'Cln_SubHeading1
        '
        Me.Cln_SubHeading1.DataPropertyName = "SubHeading"
        Me.Cln_SubHeading1.HeaderText = "SubHeading"
        Me.Cln_SubHeading1.Name = "Cln_SubHeading1"
        Me.Cln_SubHeading1.Visible = False
        '
        'Cln_IdManualSanad1
        '
        Me.Cln_IdManualSanad1.DataPropertyName = "IdManualSanad"
        Me.Cln_IdManualSanad1.HeaderText = "IdManualSanad"
        Me.Cln_IdManualSanad1.Name = "Cln_IdManualSanad1"
        Me.Cln_IdManualSanad1.Visible = False
        '
        'Cln_id1
        '
        Me.Cln_id1.DataPropertyName = "id"
        Me.Cln_id1.HeaderText = "id"
        Me.Cln_id1.Name = "Cln_id1"
        Me.Cln_id1.Visible = False
        '
        'Cln_SanadType1
        '
        Me.Cln_SanadType1.DataPropertyName = "SanadType"
        Me.Cln_SanadType1.HeaderText = "SanadType"
        Me.Cln_SanadType1.Name = "Cln_SanadType1"
        Me.Cln_SanadType1.Visible = False
        '
        'Cln_IdRelation
        '
        Me.Cln_IdRelation.DataPropertyName = "IdRelation"
        Me.Cln_IdRelation.HeaderText = "IdRelation"
        Me.Cln_IdRelation.Name = "Cln_IdRelation"
        Me.Cln_IdRelation.Visible = False
        '
        'Cln_DayCounterSanad1
        '
        Me.Cln_DayCounterSanad1.DataPropertyName = "DayCounterSanad"
        Me.Cln_DayCounterSanad1.HeaderText = "DayCounterSanad"
        Me.Cln_DayCounterSanad1.Name = "Cln_DayCounterSanad1"
        Me.Cln_DayCounterSanad1.Visible = False
        '
        'Insert_type
        '
        Me.Insert_type.DataPropertyName = "Insert_type"
        Me.Insert_type.HeaderText = "Insert_type"
        Me.Insert_type.Name = "Insert_type"
        Me.Insert_type.Visible = False
        '
        'Cln_StatusOnBalanceSheet
        '
        Me.Cln_StatusOnBalanceSheet.DataPropertyName = "StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.HeaderText = "StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.Name = "Cln_StatusOnBalanceSheet"
        Me.Cln_StatusOnBalanceSheet.Visible = False
        '
        'SanadDesc
        '
        Me.SanadDesc.DataPropertyName = "SanadDesc"
        Me.SanadDesc.HeaderText = "SanadDesc"
        Me.SanadDesc.Name = "SanadDesc"
        Me.SanadDesc.Visible = False
        '
        'Cln_TafsilRef
        '
        Me.Cln_TafsilRef.DataPropertyName = "TafsilRef"
        Me.Cln_TafsilRef.HeaderText = "کد تفصیل"
        Me.Cln_TafsilRef.Name = "Cln_TafsilRef"
        Me.Cln_TafsilRef.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_TafsilRef.Visible = False
        '
        'Cln_Idmoein
        '
        Me.Cln_Idmoein.DataPropertyName = "Idmoein"
        Me.Cln_Idmoein.HeaderText = "کد معین"
        Me.Cln_Idmoein.Name = "Cln_Idmoein"
        Me.Cln_Idmoein.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cln_Idmoein.Visible = False
        Me.Cln_Idmoein.Width = 50
        '
        'FrmSelectMoeinForAutoDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1116, 531)
        Me.Controls.Add(Me.BtnSCost)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSelectMoeinForAutoDocument"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents LblSanadType As Label
    Friend WithEvents LblDate As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents LblUserName As Label
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents TextBox2 As TextBox
    ''' <summary>
    ''' Starts disabled in the designer, so saving is impossible until it is enabled.
    ''' </summary>
    Friend WithEvents BtnSCost As Button
    ''' <summary>
    ''' Columns bind by DataPropertyName, so the bound table's column names must match them exactly;
    ''' the hidden columns carry the voucher fields.
    ''' </summary>
    Friend WithEvents Dgv1 As DataGridView
    ''' <summary>
    ''' The visible grid columns are NotSortable, so clicking a header leaves the rows in their
    ''' bound order.
    ''' </summary>
    Friend WithEvents Cln_MoeinRef As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MoeinName As DataGridViewTextBoxColumn
    Friend WithEvents Cln_idTafsil As DataGridViewTextBoxColumn
    Friend WithEvents Cln_TafsilName As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ArticleDesc As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Hidden, and its header text equals its DataPropertyName, unlike the visible columns.
    ''' </summary>
    Friend WithEvents Cln_Refrence As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Debit amounts use the "###,###,###" format: 1234567 shows as 1,234,567, a zero shows as an
    ''' empty cell, and only a null cell shows the "0" NullValue.
    ''' </summary>
    Friend WithEvents Cln_Bed As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Credit amounts follow the same format and null display as the debit column.
    ''' </summary>
    Friend WithEvents Cln_Bes As DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpID As DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpDate As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Every column from here down is hidden; those with no SortMode set keep automatic sorting,
    ''' but a hidden header cannot be clicked.
    ''' </summary>
    Friend WithEvents Cln_StateSanad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_Date As DataGridViewTextBoxColumn
    Friend WithEvents Cln_SubHeading1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdManualSanad1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_id1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_SanadType1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdRelation As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DayCounterSanad1 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Named without the Cln_ prefix, so a lookup by column name uses "Insert_type"; the same holds
    ''' for "SanadDesc".
    ''' </summary>
    Friend WithEvents Insert_type As DataGridViewTextBoxColumn
    Friend WithEvents Cln_StatusOnBalanceSheet As DataGridViewTextBoxColumn
    Friend WithEvents SanadDesc As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Has the same header text as Cln_idTafsil; the two differ only by Name and DataPropertyName.
    ''' </summary>
    Friend WithEvents Cln_TafsilRef As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Has the same header text as Cln_MoeinRef and is told apart from it the same way.
    ''' </summary>
    Friend WithEvents Cln_Idmoein As DataGridViewTextBoxColumn
End Class
