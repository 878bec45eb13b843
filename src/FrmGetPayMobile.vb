' Declares part of a Windows Forms form: grid text columns and a button held as event-capable
' fields, a few private state fields, a constructor that builds the designer layout, and disposal
' of the designer's components. The constructor must run InitializeComponent before any control
' field is used. Disposal frees the component container before the base form cleans up.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Transactions
Imports Janus.Windows.GridEX.EditControls
Imports Bytescout.BarCode
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGetPayMobile
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The column fields are declared WithEvents so handlers in the partial class can attach to
    ''' them with Handles, and Friend lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Cln_BankNam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vaziat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RejectReason As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanadSystem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Kindsanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdBankHavaleh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_VisitorId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_State As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Confirm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_DistributeId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescCash As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescHavale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DescSellChk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnHide As System.Windows.Forms.Button

#Region "Property"
    ''' <summary>
    ''' These initializers run before the constructor body, so the values hold from the start; dv
    ''' has no table assigned and therefore no rows yet.
    ''' </summary>
    Private dv As New DataView
    Private State As Integer = 1
    Private F As String = ""
    Private conRelationuser_City As String = ""
    Private LoadStat As Boolean = False
#End Region

    ''' <summary>
    ''' The WithEvents fields stay Nothing until InitializeComponent creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not from finalization,
            ' and is skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
