' Declares part of a Windows Forms form. It holds the container the Designer manages, two parallel
' groups of grid columns, and a few private flags and counters that last as long as the form. The
' second column group repeats each column of the first group with a 2 suffix and adds several
' more.
Imports System.Windows.Forms.Control
Imports System.Data.SqlClient
Imports System.Math
Imports ConvertWindowsPersianToDos

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports LauncherNetwork

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these columns through Handles clauses, and Friend makes
    ''' them reachable from anywhere in the assembly. The first group is made of text columns plus
    ''' one check box column, Cln_DK.
    ''' </summary>
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The second group starts with columns that have no match in the first group. From Cln_Disc2
    ''' onward it mirrors the first group one for one, except that Cln_Batch2 comes earlier than
    ''' Cln_Batch does.
    ''' </summary>
    Friend WithEvents cln_name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Vahed2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_count2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_b2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AllJoz2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Darsad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is private to the class and is shared by all of the form's methods. These
    ''' Booleans start as False until code assigns them.
    ''' </summary>
    Dim flag_cell_edited As Boolean
    Dim KalDup As Boolean
    Dim Barcode As Boolean
    Dim BarcodeStat As Boolean
    ''' <summary>
    ''' Both start at 0, which is also the index of a first row or column. By value alone, an unset
    ''' position can't be told apart from that first cell.
    ''' </summary>
    Dim nextRow As Integer
    Dim nextColumn As Integer
    Dim InComFromKalaselect As Integer
End Class
