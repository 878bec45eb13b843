' Holds the designer-managed half of a WinForms form built around a data grid, with one column per
' payment field for each row (cash, havaleh, cheque, discount, totals and ids). The constructor
' calls InitializeComponent to build the controls, and Dispose releases the component container.
' The fields at the end keep form-wide state shared by the form's other methods: a DataSet,
' SqlDataAdapter, BindingSource, a DataTable, flags and a running cheque value.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields below have no New, so they stay Nothing until InitializeComponent assigns
    ''' them; code must not touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' components stays Nothing when no designer component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these controls attach automatically whenever
    ''' a control is assigned to the field.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LblExitFactor As System.Windows.Forms.Label
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents ChkPrinResid As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents Traz As CYVOVO.Traz
    Friend WithEvents TrazBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LEdit As System.Windows.Forms.TextBox
    Friend WithEvents LOk As System.Windows.Forms.TextBox
    Friend WithEvents LblDriver As System.Windows.Forms.Label
    Friend WithEvents LblReciver As System.Windows.Forms.Label
    Friend WithEvents TxtDriverName As System.Windows.Forms.TextBox
    Friend WithEvents TxtReciverName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMonCash As System.Windows.Forms.TextBox
    Friend WithEvents TxtMonHavaleh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtMonchk As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMonDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMandeh As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Grid columns, one per field of a row. Cln_TypeResid is a combo-box column and Cln_Promise a
    ''' button column; the rest are text columns.
    ''' </summary>
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SellKhales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_PeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mandeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeResid As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Cln_ManualSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_BoxName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameBankHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FollowUpNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonChk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescChk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SumMonGet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Promise As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Cln_AllDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_LLimit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPeople As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBox As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Inserted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Remain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPos As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' This is created with New when the form is built. Because it is WithEvents, assigning another
    ''' editing control to it moves any Handles txt_dgv handlers to that control.
    ''' </summary>
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' These field initializers run during construction before InitializeComponent, so the data
    ''' objects exist as soon as the form is created.
    ''' </summary>
    Dim dsK As New DataSet
    Dim strK As String = ""
    Dim dtaK As New SqlDataAdapter
    Dim bsK As New BindingSource
    Dim RowNumber As Integer
    Dim dt As New DataTable
    Dim ErrorInSaveOredit As Boolean
    Dim ExitDateFactor As String = ""
    ''' <summary>
    ''' A Double that starts at zero, so reading it before any assignment yields 0 rather than
    ''' Nothing.
    ''' </summary>
    Dim RasCheque As Double = 0

    ''' <summary>
    ''' Starts True for every new instance of the form.
    ''' </summary>
    Dim ExitForm As Boolean = True
    ''' <summary>
    ''' CreatTableList_Havale runs as a field initializer, before InitializeComponent. Any control
    ''' it read at that point would still be Nothing.
    ''' </summary>
    Dim Dt_List_Havale As DataTable = CreatTableList_Havale()

End Class
