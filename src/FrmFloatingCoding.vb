Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these controls receive their events, and
    ''' assigning a new instance to a field moves those handlers from the old instance to the new
    ''' one.
    ''' </summary>
    Friend WithEvents TxtCodeRefrence As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVTafsil As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancelManual As System.Windows.Forms.Button
    Friend WithEvents BtnSaveManual As System.Windows.Forms.Button
    Friend WithEvents BtnEditManual As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteManual As System.Windows.Forms.Button
    Friend WithEvents BtnNewManual As System.Windows.Forms.Button
    Friend WithEvents LblFloatCode As System.Windows.Forms.Label
    Friend WithEvents TxtCodefloat As System.Windows.Forms.TextBox
    Friend WithEvents TxtTafsil As System.Windows.Forms.TextBox
    Friend WithEvents LblManualTafsil As System.Windows.Forms.Label
    Friend WithEvents LblCenterName As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing is selected, SelectedIndex is -1 and SelectedItem and SelectedValue return
    ''' Nothing, so code reading this combo must allow for no choice.
    ''' </summary>
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents CmbRAuto As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Unlike the grid's checkbox cells, a Windows Forms CheckBox updates Checked at once and
    ''' raises CheckedChanged before any handler reads it.
    ''' </summary>
    Friend WithEvents ChkRAuto As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Code that reaches cells through a column field, by its Index or Name, keeps pointing at the
    ''' same column even if columns are reordered or inserted.
    ''' </summary>
    Friend WithEvents Cln_MoeinName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_RefMoein As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CenterName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CenterCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Length As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FloatingCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A checkbox cell keeps its new state in edit mode until the edit is committed, so reading its
    ''' value straight after a click can return the previous state.
    ''' </summary>
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Text box columns hold cell values as Object, so an unfilled cell reads as Nothing, or as
    ''' DBNull.Value when the grid is bound to a DataTable, and both must be checked before
    ''' converting.
    ''' </summary>
    Friend WithEvents Cln_GroupCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdAuto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TblId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualCodeTafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualNameTafsil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualGroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ManualGroupCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TafsilCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AutoIdManual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_StAuto As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private, unlike the Friend controls above.
    ''' </summary>
    Dim StrRefrenceMoein, StrNameMoein As String

    ''' <summary>
    ''' As Integer fields, these start at 0 and keep their values for the life of the form instance
    ''' until code assigns them again.
    ''' </summary>
    Dim StManual, StAuto As Integer
    ''' <summary>
    ''' These start as Nothing; the &amp; operator treats Nothing as an empty string, but calling a
    ''' String method on one that was never assigned throws NullReferenceException.
    ''' </summary>
    Dim StrIdGroup, StrGroupName As String

End Class
