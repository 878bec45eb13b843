' Holds the designer-side half of a money-receipt form: the Dispose override, the control fields
' and a constructor. A DataGridView named DGV carries one row per person, with columns for cash,
' bank transfer, cheque and discount amounts, their descriptions, totals and hidden-looking id
' columns. Dataset, adapter, binding-source and table fields are declared here and shared as
' private per-form state with the rest of the partial class. The constructor runs
' InitializeComponent before anything else.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form cleanup runs even if releasing the component
        ' container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' The container is Nothing when no component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Traz As CYVOVO.Traz
    Friend WithEvents LEdit As System.Windows.Forms.TextBox
    Friend WithEvents LOk As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TrazBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtDriverName As System.Windows.Forms.TextBox
    Friend WithEvents TxtReciverName As System.Windows.Forms.TextBox
    Friend WithEvents LblDriver As System.Windows.Forms.Label
    Friend WithEvents LblReciver As System.Windows.Forms.Label
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVisitor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdReciver As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdDriver As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every Cln_ field below is a column of this grid. Cells are reached by these column objects
    ''' or their names.
    ''' </summary>
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents ChkBank As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBox As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdBank As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblMessageEditAccountingsanad As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' All grid columns except Cln_Promise are plain text-box columns, so their cell values arrive
    ''' as edited text unless something converts them.
    ''' </summary>
    Friend WithEvents Cln_PeopleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Moein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MandehKol As System.Windows.Forms.DataGridViewTextBoxColumn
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
    ''' <summary>
    ''' This is the only button column in the grid. Its clicks surface through the grid's
    ''' CellContentClick/CellClick events, not through an event on the column itself.
    ''' </summary>
    Friend WithEvents Cln_Promise As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Cln_AllDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_LLimit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdPeople As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBox As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdFactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Inserted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Remain As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declared As New, so an editing-control instance exists as soon as the form is constructed.
    ''' Its WithEvents handlers follow whichever control is assigned to this field later.
    ''' </summary>
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Instance fields declared with Dim are private to this form. Each form instance gets its own
    ''' empty DataSet, adapter and BindingSource when the object is created.
    ''' </summary>
    Dim dsK As New DataSet
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string concatenation on it needs no null
    ''' check.
    ''' </summary>
    Dim strK As String = ""
    Dim dtaK As New SqlDataAdapter
    Dim bsK As New BindingSource
    ''' <summary>
    ''' Integer field, so it starts at 0 until code assigns a row index.
    ''' </summary>
    Dim RowNumber As Integer
    Dim dt As New DataTable
    ''' <summary>
    ''' Boolean field, so it starts as False for every new form instance.
    ''' </summary>
    Dim ErrorInSaveOredit As Boolean

    ''' <summary>
    ''' Created empty. It has no columns or rows until some code fills it.
    ''' </summary>
    Dim DtPayLimitFrosh As New DataTable

    ''' <summary>
    ''' InitializeComponent has to run before any control field is read. Until something assigns
    ''' them, those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
