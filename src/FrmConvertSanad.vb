' Holds the designer-managed part of a Windows Forms form: control fields for a grid with a
' checkbox selection column, date-range and filter options, radio-button choices and a
' BackgroundWorker, plus data-access fields for SQL Server queries. The constructor must run
' InitializeComponent before any of these controls are touched. Dispose releases everything
' registered in components before the base form cleans up. Data fields are created with each
' instance, while bgw is shared by all instances.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmConvertSanad
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers be attached with Handles clauses, and assigning a new control
    ''' to one of these fields moves those handlers to the new instance automatically.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkSanad As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoUser As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAutoId As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAllSanad As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RdoConvertId As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ChkAllSanad As System.Windows.Forms.CheckBox
    Friend WithEvents txtTypeSanad As System.Windows.Forms.TextBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBoxAcceptedSanad As System.Windows.Forms.GroupBox
    Friend WithEvents ChkConvert As System.Windows.Forms.CheckBox
    Friend WithEvents CmbConvert As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CmboListMon As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Cln_Select is the only checkbox column declared for the grid, so its cells hold check states
    ''' while the other columns are text cells.
    ''' </summary>
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_AutoId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_typeSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_NameUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdTypeSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClnIdName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtIdName As System.Windows.Forms.TextBox
    Friend WithEvents ChkIdName As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These data objects are created along with each form instance, so they start empty rather
    ''' than Nothing; dv has no initializer and stays Nothing until it is assigned.
    ''' </summary>
    Dim ds As New DataSet
    Dim dv As DataView
    ''' <summary>
    ''' Because bgw is Shared, every instance of this form sees one value, and assigning it from one
    ''' open form replaces it for all the others.
    ''' </summary>
    Public Shared bgw As System.ComponentModel.BackgroundWorker
    Dim strQuery As String = ""
    Dim dta As New SqlClient.SqlDataAdapter
    Dim dt As New DataTable
    Dim dt1 As New DataTable
    Dim DsG As New DataSet
    Dim DtaG As New SqlClient.SqlDataAdapter
    Dim strTypeSanad As String
    Dim listIdType As New List(Of String)
    Dim listNamType As New List(Of String)
    Dim mainStatusBar As New System.Windows.Forms.StatusBar()
    Private statusPanel As New System.Windows.Forms.StatusBarPanel()
    Private iconPanel As New System.Windows.Forms.StatusBarPanel()
    ''' <summary>
    ''' IdName starts at 0 for each new form instance.
    ''' </summary>
    Dim IdName As Integer = 0

    ''' <summary>
    ''' Controls exist only after InitializeComponent runs, so nothing in the constructor may touch
    ''' them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form is still disposed even if disposing a component throws.
        Try
            ' disposing is False when the call comes from the finalizer, so managed components are
            ' left alone then; the Nothing check covers a form whose components container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
