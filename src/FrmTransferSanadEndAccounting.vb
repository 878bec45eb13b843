' Holds the designer-side half of a Windows Forms form: the Dispose override, the controls
' declared as WithEvents fields, and a set of form-level state fields such as tables, adapters,
' strings and counters. The constructor calls InitializeComponent, which has to run before any
' control field is used, because every control field is Nothing until then. Dispose first releases
' the designer's component container and then hands off to the base form. TransferList holds items
' of TransferInfo, a type nested inside this same class.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Bytescout.BarCode
Imports System.Drawing
Imports System.Drawing.Imaging
Imports FarsiLibrary.Utils
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, and managed objects must
            ' not be touched then, so the container is released only on an explicit Dispose and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events, and assigning
    ''' a new instance to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblPercent As System.Windows.Forms.Label
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LblShowSendSanad As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCount_Erorr As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblCount_Wait As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAllCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents DGVTransfer As System.Windows.Forms.DataGridView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents LblCount_InProcess As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCount_Done As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblCount_All As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GpBoxTaxPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCount_ErorrDelete As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ProgBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents LblPercent2 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are text box columns, so each cell shows its value as text whatever type the value is.
    ''' </summary>
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CountTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ErrorCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Progress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Statuse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DeleteCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DeleteTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DeleteDone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblCount_Deleted As System.Windows.Forms.Label

#Region "Defs Global"
    ''' <summary>
    ''' The Stopwatch starts stopped, and Elapsed reads zero until Start is called.
    ''' </summary>
    Dim SW As New Stopwatch
    ''' <summary>
    ''' Each table created with New starts with no columns and no rows.
    ''' </summary>
    Dim DTTransfer As New DataTable
    Dim DTError As New DataTable
    Dim DTError_deletion As New DataTable
    Dim DTDone As New DataTable
    ''' <summary>
    ''' DtDelete has no New, so it stays Nothing until it is assigned, and reading its rows before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim DtDelete As DataTable
    Dim DtDelete_ChkState As New DataTable
    Dim DTError_deletionChkState As New DataTable
    Dim DbNameTaxPeriod As String = ""
    Dim DbNameCurrentPeriod As String = ""
    Dim DB As String = ""
    Dim IpAddress As String = ""
    Dim ds_U As New DataTable
    Dim EditState As Integer = 0
    Dim StCheckPic As Boolean = False
    Public StrDate As String = ""
    ''' <summary>
    ''' Both Long counters start at zero.
    ''' </summary>
    Dim ExistsRowInsetting As Long = 0
    Dim CountTransferSanad As Long = 0

#End Region

#Region "Form Events"

    ''' <summary>
    ''' InitializeComponent must come first so the controls exist before anything else in the form
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region ""
    ''' <summary>
    ''' Public fields like these can be set by the caller on a new instance before the form is
    ''' shown; First_Entry starts as True.
    ''' </summary>
    Public DB_name As String = ""

    Public First_Entry As Boolean = True
    Dim dt As New DataTable
    ''' <summary>
    ''' Each adapter is created with no command or connection, so a SelectCommand must be assigned
    ''' before Fill is called.
    ''' </summary>
    Dim dta As New SqlClient.SqlDataAdapter
    Dim dsP As New DataTable
    Dim dtaP As New SqlClient.SqlDataAdapter
    Dim Get_Address As String = ""
    ''' <summary>
    ''' The list starts empty, with a count of zero.
    ''' </summary>
    Dim TransferList As New List(Of FrmTransferSanadEndAccounting.TransferInfo)

#End Region

#Region "Function Events"

#End Region

End Class
