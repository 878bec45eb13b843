Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports SadrLabelScale
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Windows Form Designer maintains these fields for this DesignerGenerated class, so rename
    ''' or remove them through the designer. Handles clauses bind to these WithEvents names and stop
    ''' compiling if a name disappears.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtManualCode As System.Windows.Forms.TextBox
    Friend WithEvents LSanad As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    ''' <summary>
    ''' The strip shows its labels in the order they are added to StatusStrip1.Items. The field
    ''' numbering runs 1, 2, 3, 8, then 4 to 7 and 9, so it says nothing about where each label
    ''' appears.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblSanad As System.Windows.Forms.Label
    ''' <summary>
    ''' DGV1 and DGV2 are separate grids, and each keeps its own rows, columns and current cell, so
    ''' a row index taken from one means nothing in the other.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtKalaDate As FarsiDate.FarsiDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TextBox holds its value only as a String in Text, so any number shown here must be
    ''' formatted when written and parsed when read.
    ''' </summary>
    Friend WithEvents TxtSumMon1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSumMon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtIdFormul As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNameFormul As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' These two fields use the short type names Button and CheckBox instead of the fully qualified
    ''' names above, so they compile only while the project's imports resolve those names.
    ''' </summary>
    Friend WithEvents btnFetchEndCost As Button
    ''' <summary>
    ''' Checked reports only True or False. If ThreeState is set, CheckState can also be
    ''' Indeterminate, which Checked reports as True.
    ''' </summary>
    Friend WithEvents ChkCalculationFe As CheckBox
    ''' <summary>
    ''' Declaring a column field here does not place it in a grid. The order of these declarations
    ''' has no effect on the column order a grid shows.
    ''' </summary>
    Friend WithEvents cln_name As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateCount As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Visual Basic ignores case in identifiers, so the mixed cln_ and Cln_ prefixes do not keep
    ''' fields apart; a new field named Cln_count would clash with cln_count.
    ''' </summary>
    Friend WithEvents cln_count As DataGridViewTextBoxColumn
    Friend WithEvents cln_b As DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a check-box column, unlike its text neighbours, so its cells hold check states
    ''' rather than text.
    ''' </summary>
    Friend WithEvents Cln_DK As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar As DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad1 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The names above reappear here with a 2 suffix as separate fields. A DataGridViewColumn can
    ''' belong to only one grid at a time, so two grids cannot share one column object.
    ''' </summary>
    Friend WithEvents cln_name2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed2 As DataGridViewTextBoxColumn
    Friend WithEvents cln_count2 As DataGridViewTextBoxColumn
    Friend WithEvents cln_b2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllJoz2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK2 As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_RateCount2 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cln_Darsad has no 2 suffix while Cln_Darsad1 above has a 1, so the suffix alone does not
    ''' show which grid a column sits in; check the grid's Columns collection instead.
    ''' </summary>
    Friend WithEvents Cln_Darsad As DataGridViewTextBoxColumn
    Friend WithEvents txtSumCost As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtIdCost As TextBox

    ''' <summary>
    ''' Holds Nothing until code assigns it, so filtering or sorting through it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private dv As DataView
    ''' <summary>
    ''' A class-level Dim is Private, the same access as InComFromKalaselect below. The Boolean
    ''' flags here start as False until code sets them.
    ''' </summary>
    Dim flag_cell_edited As Boolean

    Dim KalDup As Boolean 'for Duplicate Kala
    Dim Barcode As Boolean  ' be horof(try) nabayad Guncode ba 0 shoru shavad'
    Dim BarcodeStat As Boolean
    ''' <summary>
    ''' The single As Integer types both names. Both start at 0, which is itself a valid row and
    ''' column index, so 0 cannot mark an unset position.
    ''' </summary>
    Dim nextRow, nextColumn As Integer
    ''' <summary>
    ''' Starts at 0 until code assigns it, so a 0 here cannot be told apart from an explicit
    ''' assignment of 0.
    ''' </summary>
    Private InComFromKalaselect As Integer

End Class
