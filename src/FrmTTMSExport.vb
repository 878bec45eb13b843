' Declares the fields of a Windows Forms export form: two groups of grid columns (suffixes _S and
' _BS), a check box, an export button, a Persian calendar, an Access OLE DB connection, two data
' views and two Boolean flags. The connection string points the ACE provider at an .mdb file in
' the application's startup folder, so that file must sit beside the executable. The constructor
' only builds the controls through InitializeComponent. Dispose releases the component container
' before the base form.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports FarsiDate
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports ConvertWindowsPersianToDos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if releasing the container throws.
        Try
            ' components stays Nothing when no container-held components exist, so this check
            ' avoids a null reference. A False disposing comes from finalization, when managed
            ' objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ClnAmount_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnDiscount_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnMonAddedValue_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnDate_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnTypeTTMS_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnIdName_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnKind_S As DataGridViewTextBoxColumn
    Friend WithEvents ClnLess5_S As DataGridViewCheckBoxColumn
    Friend WithEvents ClnSelect_S As DataGridViewCheckBoxColumn
    Friend WithEvents ClnIdFactor_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnName_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnPeopleType_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnAmount_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnDiscount_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnMonAddedValue_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnDate_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnTypeTTMS_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnIdName_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnKind_BS As DataGridViewTextBoxColumn
    Friend WithEvents ClnLess5_BS As DataGridViewCheckBoxColumn
    Friend WithEvents ClnSelect_BS As DataGridViewCheckBoxColumn
    Friend WithEvents ChkJustkalaAddedValue As CheckBox
    Friend WithEvents BtnExcelExportKala As Button

    Private Pc As Globalization.PersianCalendar = New Globalization.PersianCalendar()
    ''' <summary>
    ''' The connection is created with the form but not opened here, so code that opens it is
    ''' responsible for closing it.
    ''' </summary>
    Private OleDbCon As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\TTMS_96_New.mdb;Persist Security Info=False")
    Private DvZone As New DataView
    Private DvZone1 As New DataView
    Public StatContinue As Boolean = False
    Private TabChangeTime As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
