' Declares the controls and per-instance state of a Windows Forms form, as one part of a partial
' class that inherits Form and is marked DesignerGenerated. Every control is a Friend WithEvents
' field, so Handles clauses anywhere in the class attach to whichever instance the field holds,
' and other code in the same assembly can reach the controls directly. Below the controls are
' plain fields: strings, flags, grid positions, two public values and four public and one private
' unsized arrays of discount-related types. All of them belong to one form instance and keep the
' language defaults until some code assigns them.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Transactions
Imports Newtonsoft.Json
Imports SSP1126.PcPos.ns
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control to one moves its Handles-clause
    ''' handlers to the new instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNameKala As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtDate is declared with its own control type rather than TextBox, so code written against
    ''' the TextBox fields here cannot be assumed to work on it without checking that type's
    ''' members.
    ''' </summary>
    Friend WithEvents TxtDate As FarsiDate.FarsiDate
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDisc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The grid's columns are declared as separate fields further down, so code can reach a column
    ''' through its field instead of by index or name.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LEdit As System.Windows.Forms.Label
    Friend WithEvents LIdFac As System.Windows.Forms.Label
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Friend WithEvents LTell2 As Label
    Friend WithEvents LTell1 As Label
    Friend WithEvents TxtDarDisc As TextBox
    Friend WithEvents TxtIdKala As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNameFormul As TextBox
    Friend WithEvents txtCount As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtVahed As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtIdVahed As TextBox
    Friend WithEvents LUser As Label
    Friend WithEvents txtIdFormul As TextBox
    Friend WithEvents txtDK_JOZ As TextBox
    Friend WithEvents txtDK_KOL As TextBox
    Friend WithEvents txtDK As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtProductionCenter As TextBox
    Friend WithEvents txtNamePeople As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtCountReal As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtCountDamage As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtSumCostSarbar As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txtSumCostPrimKala As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtPercentCostSarbar As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtCostSarbarPerOne As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtPercentCostDastmozd As TextBox
    Friend WithEvents txtCostDastmozdPerOne As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents txtCostPrimKalaPerOne As TextBox
    Friend WithEvents txtSumCostDastmozd As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents txtPercentCostPrimKala As TextBox
    Friend WithEvents txtSumAll As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtEndCost As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtCountAll As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtIdProductionCenter As TextBox
    Friend WithEvents txtIdPeople As TextBox
    Friend WithEvents btnExitAnbar As Button
    Friend WithEvents btnEnterAnbar As Button
    Friend WithEvents btnEndProduction As Button
    Friend WithEvents txtSarbarRate As TextBox
    Friend WithEvents txtDastmozdRate As TextBox
    Friend WithEvents txtIdAnbar As TextBox
    Friend WithEvents LIdDamage As Label
    Friend WithEvents LIdCostSarbar As Label
    Friend WithEvents LIdCostDastmozd As Label
    Friend WithEvents LIncomingTransId As Label
    Friend WithEvents LExitTransId As Label
    Friend WithEvents txtNameAnbar As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents LIncomingTempId As Label
    Friend WithEvents LExitTempId As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents txtCountSefaresh As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents ChkReCount As CheckBox
    ''' <summary>
    ''' Field declaration order does not set the grid's column order, which depends on how the
    ''' columns are added to DGV1, so column positions should not be inferred from this list.
    ''' </summary>
    Friend WithEvents cln_type As DataGridViewTextBoxColumn
    Friend WithEvents cln_name As DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JozCount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DarsadMon As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Anbar As DataGridViewTextBoxColumn
    Friend WithEvents cln_Money As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualCode As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeAnbar As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cln_DK is the only checkbox column declared here, so its cell values are checkbox states
    ''' rather than text, unlike every other declared column.
    ''' </summary>
    Friend WithEvents Cln_DK As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldAnbar As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldFe As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MonAddedValue As DataGridViewTextBoxColumn
    Friend WithEvents Cln_SpecialDarsadDiscount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_SpecialMonDiscount As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad_AddedValue As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Rate As DataGridViewTextBoxColumn

    ''' <summary>
    ''' These private fields are per-instance. The String fields start as Nothing and the Boolean
    ''' fields start as False, so any read that comes before an assignment sees those defaults.
    ''' </summary>
    Private state As String
    Private Idfactor As String
    Private lend As String
    Private PrintSQl As String
    Private q As Boolean
    Private GK As Boolean
    Private SCost As Boolean
    Private dkALA As Boolean

    Private Mojody As Boolean
    Private TGK As Boolean
    ''' <summary>
    ''' Kfe and addVal are Public, so any code holding the form instance can read or overwrite them.
    ''' Before assignment, addVal is 0 and Kfe is Nothing.
    ''' </summary>
    Public Kfe As String
    Public addVal As Double

    ''' <summary>
    ''' nextRow and nextColumn start at 0, which is also a valid grid index for the first row and
    ''' first column. A value of 0 therefore cannot by itself mean that no position was recorded.
    ''' flag_cell_edited starts as False.
    ''' </summary>
    Private flag_cell_edited As Boolean
    Private nextRow As Integer
    Private nextColumn As Integer

    ''' <summary>
    ''' focusOnDate starts as False until some code sets it.
    ''' </summary>
    Private focusOnDate As Boolean

#Region "variables for discounts"
    ''' <summary>
    ''' These arrays are declared without a size, so they stay Nothing until they are assigned or
    ''' ReDim'd. Reading Length or indexing them before that throws a NullReferenceException, so a
    ''' check with IsNot Nothing is needed first. Alldiscount and Alldiscount2 share the same
    ''' element type, and so do gdiscount and gdiscount2.
    ''' </summary>
    Public Alldiscount() As KalaDiscount
    Public Alldiscount2() As KalaDiscount

    Public gdiscount() As group_Discount
    Public gdiscount2() As group_Discount

    ''' <summary>
    ''' ListKasri is private and also starts as Nothing, so it needs the same guard before it is
    ''' read.
    ''' </summary>
    Private ListKasri() As Kasri
#End Region
End Class
