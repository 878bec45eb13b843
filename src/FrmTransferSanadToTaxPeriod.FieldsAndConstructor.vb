' Holds the form's shared state (type lists, query text, database-name strings, data tables,
' datasets, adapters, counters and flags), which the other parts of the partial class read and
' write. The constructor only calls InitializeComponent, so the designer controls exist before any
' other member runs.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private listIdType As New List(Of String)
    Private listNamType As New List(Of String)
    Private FirstLoad As Boolean = False
    Private strQuery As String = ""
    Private DbNameTaxPeriod As String = ""
    Private DbNameCurrentPeriod As String = ""
    Private IpMabda As String = ""
    Private Allow_click As String = ""
    ''' <summary>
    ''' Each error table takes the result of its own CreatTableAsDefineKala call, made while the
    ''' form is being constructed and before InitializeComponent runs.
    ''' </summary>
    Private DTError_Transfer As DataTable = CreatTableAsDefineKala()
    Private DTError_Roolback As DataTable = CreatTableAsDefineKala()
    Private dt As New DataTable
    Private dsPrimPeriod As New DataSet
    Private dstaxPeriod As New DataSet
    Private dta As New SqlDataAdapter
    Private dsP As New DataTable
    Private dtaP As New SqlDataAdapter
    Private Get_Address As String = ""

    Private ExistsRowInsetting As Int64 = 0
    Private CountTransferSanad As Int64 = 0
    Private DB As String = ""
    Private IpAddress As String = ""
    Private ds_U As New DataTable

    Private EditState As Int32 = 0
    Private StCheckPic As Boolean = False
    Private ToolTipButton As New ToolTip

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws. The
        ' components are skipped when disposing is False or when none were created.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
