' Declares the fields of a Windows Forms form: grid text columns, a radio button, row and edit
' state, dataset and adapter holders, and a handle to the grid's text editing control. It also
' overrides Dispose so the designer component container is released before the base form cleans
' up.
Imports System.Data.SqlClient
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers for these columns and the radio button be attached through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Cln_Two As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Idkala As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCodeOne As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdCodeTwo As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdSabad As DataGridViewTextBoxColumn
    Friend WithEvents RdoFifoWMA As RadioButton

    Public EDIT As Long
    Public IdRow As Long
    Private hasCalculatedEndCost As Boolean
    Private dv As DataView
    Private ext As Boolean

    Private TmpArray() As PublicFunction.KalaSelect

    Dim ds_O As DataSet
    Dim strK As String
    Dim dsK As DataSet
    Dim dtaK As SqlDataAdapter
    Dim bsK As BindingSource


    ''' <summary>
    ''' Kept as WithEvents so the text box a DataGridView cell uses while editing can raise events
    ''' to handlers declared with Handles.
    ''' </summary>
    Private WithEvents txt_dgv As DataGridViewTextBoxEditingControl
    Private flag_cell_edited As Boolean

    Private nextRow As Integer
    Private nextColumn As Integer

    Private StrIdSabad As String
    Private FilterIdSabad As String
    Private ArrIdSabad() As String

    Private StrMultiIdkala As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing is False when called from finalization, so managed components are left
            ' alone then; components may also be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
