Imports FarsiDate.FarsiDate
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.Net

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control and column field here is declared WithEvents, so any Handles clause in the
    ''' class binds to it by field name, and renaming a field means renaming it in every such clause
    ''' too.
    ''' </summary>
    Friend WithEvents RdBtnMabda As System.Windows.Forms.RadioButton
    Friend WithEvents ChkIdSanad As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdSanad As System.Windows.Forms.TextBox
    Friend WithEvents BtnSendChk As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid columns are WithEvents fields too, so their names must stay stable for the same
    ''' Handles reason.
    ''' </summary>
    Friend WithEvents Cln_IdSanadCurrent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonBed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonBes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Pname As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column's cell value changes only when its edit is committed, so code that reads
    ''' it in a click or value-changed handler sees the previous state unless the edit is committed
    ''' first.
    ''' </summary>
    Friend WithEvents Cln_SelectCurrent As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdTypeSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdInNewperiodM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdNameCrnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkSellToBuy As System.Windows.Forms.CheckBox
    Friend WithEvents Cln_IdSanadTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdInCurrentPeriod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdInNewperiod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DateTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SelectTax As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_IdTypeSanadTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeDestination As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Value outside the Minimum to Maximum range throws ArgumentOutOfRangeException, so
    ''' Maximum has to cover the number of steps before Value is advanced.
    ''' </summary>
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LblCount_Erorr As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

#Region "Variable"
    Private strTypeSanad As String
    ''' <summary>
    ''' Each of these two views exposes the rows of its underlying DataTable only through its
    ''' current RowFilter and Sort, so changing either one changes what a grid bound to it shows
    ''' without altering the table's rows.
    ''' </summary>
    Private dvPrimPeriod As DataView
    Private dvTaxPeriod As DataView
#End Region

End Class
