' Declares the designer-side half of a partial Windows Forms class: the form's controls, grid
' columns and shared state fields, plus its constructor and disposal. The controls include two
' combo boxes, a grid with many text and check-box columns, a FarsiDate date picker,
' sample-related text boxes, a check box and save, cancel and advanced-select buttons. The private
' fields hold data tables, flags and grid positions kept across event handlers. The public fields
' start as empty strings or zero and are readable and writable from outside the form.
Imports System.Data.SqlClient
Imports FarsiDate

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call, and only if a container
            ' was created; components stays Nothing when the form has no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, so the base class always releases the window handle and the
            ' child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handler methods can attach to it with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtKalaDate As FarsiDate.FarsiDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblSanad As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LSanad As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtManualCode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents cmbFromAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents cmbToAnbar As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSampleTranslate As CheckBox
    Friend WithEvents TxtSampleTranslate As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtIdSample As TextBox
    Friend WithEvents BtnAdvSelect As Button
    ''' <summary>
    ''' Grid columns are WithEvents fields too, so code can refer to them by name rather than by
    ''' index.
    ''' </summary>
    Friend WithEvents cln_type As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualCode As DataGridViewTextBoxColumn
    Friend WithEvents cln_name As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed As DataGridViewTextBoxColumn
    Friend WithEvents cln_count As DataGridViewTextBoxColumn
    Friend WithEvents cln_b As DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar As DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Both tables are created when the fields are initialized, so they exist, empty, before any
    ''' handler fills them.
    ''' </summary>
    Dim dt_FromAnbar As New DataTable
    Dim dt_ToAnbar As New DataTable
    ''' <summary>
    ''' Created when the field is initialized rather than by InitializeComponent; WithEvents lets
    ''' handlers attach to its events.
    ''' </summary>
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl
    Dim dv As DataView
    Dim flag_cell_edited As Boolean
    Dim KalDup As Boolean
    Dim Barcode As Boolean
    Dim BarcodeStat As Boolean
    ''' <summary>
    ''' Starts at 0 on every new instance of the form.
    ''' </summary>
    Dim FirstLoad As Integer = 0
    Dim nextRow As Integer
    Dim nextColumn As Integer

    Dim InComFromKalaselect As Integer
    ''' <summary>
    ''' These public fields default to "" and 0, so a check for an empty value passes until
    ''' something assigns them.
    ''' </summary>
    Public IdSample As String = ""
    Public NamSample As String = ""
    Public IdOneAnbar As String = ""
    Public IdTwoAnbar As String = ""
    Dim txtChangeFlag As Boolean = False
    Public Primary_Iduser As Long = 0

    ''' <summary>
    ''' In VB the field initializers above run before the constructor body, and InitializeComponent
    ''' then creates the controls, so no control may be used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
