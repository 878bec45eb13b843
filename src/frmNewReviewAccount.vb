<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents turns each of these Friend fields into a property behind the scenes. Any handler
    ''' with a Handles clause naming the field is attached when a control is assigned to it.
    ''' Reassigning the field detaches the handler from the old control first, and assigning Nothing
    ''' leaves it attached to none.
    ''' </summary>
    Friend WithEvents cln_midkol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_midmoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbCenter As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFloatingCenter As System.Windows.Forms.CheckBox
    Friend WithEvents ChkWithoutTafsilfilter As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnRefreshMojodyKala As System.Windows.Forms.Button
    ''' <summary>
    ''' DgvTafsil and DgvGTafsil are separate grids. Because they are Friend, any code in the same
    ''' assembly can reach them directly. Changing a grid's type or name here therefore affects
    ''' those callers as well as handlers bound through WithEvents.
    ''' </summary>
    Friend WithEvents DgvTafsil As System.Windows.Forms.DataGridView
    Friend WithEvents DgvGTafsil As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Each column field holds a DataGridViewTextBoxColumn. A column shows values only after it is
    ''' added to a grid's Columns collection. Setting its DataPropertyName binds it by name to a
    ''' field of the grid's data source, so a renamed source field leaves the column empty.
    ''' </summary>
    Friend WithEvents Cln_gtIdSanadManual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtReference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtnam1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtnam2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtbedmon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtbesmon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtmandehbed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtmandehbes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtMandeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtSubHeading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtStatusOnBalanceSheet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtIdgroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtidkol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtidmoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_gtidtafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdManualsanad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_tReference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tnam1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tidtafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tnam2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tbedmon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tbesmon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tmandehbed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tmandehbes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_tIdSanadManual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_tSubHeading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_tStatusOnBalanceSheet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tIdgroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tidkol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_tidmoein As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' String fields start as Nothing until assigned. The = operator treats Nothing as equal to "",
    ''' but calling a member such as Length on Nothing throws NullReferenceException.
    ''' </summary>
    Private filterListSanadDouble As String
    ''' <summary>
    ''' The class is Partial, so these Private fields are shared by every declaration of
    ''' frmNewReviewAccount. A value set in one part is the value read in any other part.
    ''' </summary>
    Private filterItemSanadDouble As String
    Private filterDefineCoding As String
    ''' <summary>
    ''' Dim at class level declares a Private field, so idgroup through review are visible only
    ''' inside this class and its partial declarations. Having no initializer, they begin as Nothing
    ''' like the filter strings above.
    ''' </summary>
    Dim idgroup As String
    Dim idkol As String
    Dim idmoein As String
    Dim idtafsil As String
    Dim review As String
    ''' <summary>
    ''' LoadedKol starts as False and the Integer and Long fields start as 0, so any test of them
    ''' reads these defaults until the code sets them.
    ''' </summary>
    Private LoadedKol As Boolean



End Class
