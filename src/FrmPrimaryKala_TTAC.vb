' Backs a Windows form with a grid that has a per-row select check box and row numbers painted at
' its right edge, plus a product picker tied to a name box and an id box. A key typed in the name
' box opens a search dialog seeded with that key, then copies the chosen name and id back; the
' Delete key clears both boxes. A check box ticks or clears the select column on every row, and
' the grid's active text editor is kept in a field.
Imports System
Imports System.Net.Http
Imports System.Web
Imports System.Security
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Json
Imports TtacLib
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPrimaryKala_TTAC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, when disposing is True,
            ' and only if the designer created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Cln_TypeExchange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLn_eventId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_StatusCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLn_Successed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_GLNSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Joz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Kol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_DK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_MD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_UOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id_TTac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeWarehouseSend As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TypeWarehouseSendName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IsCanceled As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_T_time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_D_date As System.Windows.Forms.DataGridViewTextBoxColumn

    Private ds As New DataTable, dv As New DataView
    Private DtFactor As New DataTable
    Private DtKala As New DataTable
    Private User_TTAC As String = "", Pass_TTAC As String = ""
    Private readPointId_TTAC As String = ""
    Private strArryId As String()
    Private IdAnbar_TTAC As Long = 0
    Private callBackUrl_TTAC As String = ""
    Private FirstLoad As Boolean = False
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' A new brush is made and freed on every row paint, because this handler runs once per
        ' painted row.
        Using brushRowPostPaint As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header label sits at a fixed spot 40 pixels in from the grid's right edge and 6
            ' pixels down.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brushRowPostPaint, DGV.Size.Width - 40, 6)
            ' The number is one more than the zero-based index, so row index 0 shows "1"; X is
            ' offset by the row's left edge plus the same right-edge position.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Only text-box editors are stored; when another kind of cell is edited, the field keeps
        ' the last text editor it held.
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>
    ''' Ticks or clears the select column on every row.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For i As Integer = 0 To DGV.RowCount - 1
            DGV("Cln_Select", i).Value = ChkAll.Checked
        Next
    End Sub

    Private Sub TxtNameKala_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNameKala.KeyDown
        ' Delete is handled in KeyDown because that key raises no KeyPress.
        If e.KeyCode = Keys.Delete Then
            TxtNameKala.Text = ""
            TxtIdKala.Text = ""
        End If
    End Sub

    Private Sub TxtNameKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNameKala.KeyPress
        ' Enter is let through so it keeps its normal behaviour instead of opening the picker.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using kala As New Kala_List
            ' Passing the typed key into the search box means the first keystroke is not lost.
            kala.TxtSearch.Text = e.KeyChar
            kala.ShowDialog()
        End Using
        ' Marking the key handled keeps it out of the name box, so that box changes only through a
        ' selection.
        e.Handled = True
        TxtNameKala.Focus()
        ' When Tmp_Namkala is empty, both boxes keep their previous text.
        If Tmp_Namkala <> "" Then
            TxtNameKala.Text = Tmp_Namkala
            TxtIdKala.Text = IdKala
        End If
    End Sub
End Class
