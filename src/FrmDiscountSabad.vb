' Steers keyboard focus and handles closing for a discount form built around the grid DGV. When a
' cell in Cln_Count1 or Cln_DKol finishes editing with a non-empty value, DGV_CellEndEdit queues
' Tab or Shift+Tab keystrokes through SendKeys to move focus to another cell.
' DGV_EditingControlShowing keeps the grid's active text editor in txt_dgv each time the grid
' opens one for editing. BtnCancel closes the form and does nothing else.
Partial Public Class FrmDiscountSabad
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtIdkala As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DGV As DataGridView
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnCancel As Button
    Friend WithEvents BtnService As Button
    Friend WithEvents TxtJoz As TextBox
    Friend WithEvents TxtKol As TextBox
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents Button1 As Button
    Public WithEvents TxtMiladiExp As TextBox
    Public WithEvents TxtEditMiladiExp As TextBox
    Public WithEvents TxtEditShamsiExp As TextBox
    Public WithEvents TxtEditBatch As TextBox
    Public WithEvents TxtEditIdGroup As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ChkActive As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents CbSabad As ComboBox
    Friend WithEvents TxtVisitor As TextBox
    Friend WithEvents EDIT As Label
    Friend WithEvents Cln_Count1 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Count2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_KolCount As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_JozCount As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Namkala As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As DataGridViewTextBoxColumn
    Friend WithEvents Cln_MiladiExp As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DKol As DataGridViewTextBoxColumn
    Friend WithEvents Cln_DJoz As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Dk As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Kol As DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdService As DataGridViewTextBoxColumn
    Friend WithEvents Cln_T As DataGridViewCheckBoxColumn
    Friend WithEvents Cln_Replace As DataGridViewButtonColumn
    Friend WithEvents Cln_IdSabadDiscount As DataGridViewTextBoxColumn
    Friend WithEvents GrBoxGroup As GroupBox
    Friend WithEvents Label2 As Label
    Public WithEvents TxtIdgroup As TextBox
    Friend WithEvents ChkComGroup As Janus.Windows.GridEX.EditControls.CheckedComboBox
    Public WithEvents TxtIdkalaAward As TextBox
    Public WithEvents TxtCount2 As TextBox
    Public WithEvents TxtCount1 As TextBox
    Public WithEvents TxtIdServiceAward As TextBox
    Friend WithEvents txt_dgv As DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Only an edit that leaves a value behind moves focus, so clearing a cell leaves the cursor
    ''' where the grid put it. Any exception is caught and discarded so that editing continues. One
    ''' example is the exception raised when a column name is not found and Columns returns Nothing.
    ''' </summary>
    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Try

            If e.ColumnIndex = DGV.Columns("Cln_Count1").Index Then

                ' AndAlso short-circuits, so the text comparison runs only when the value is
                ' neither Nothing nor DBNull.
                If DGV.Item(e.ColumnIndex, e.RowIndex).Value IsNot Nothing AndAlso DGV.Item(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value AndAlso DGV.Item(e.ColumnIndex, e.RowIndex).Value.ToString() <> "" Then
                    ' On any row except the last, five Shift+Tab presses step focus five cells
                    ' back from the grid's current cell. On the last row, a single Tab moves focus
                    ' forward instead. SendKeys only queues the keys, so they take effect after
                    ' the edit has been committed.
                    If Not e.RowIndex = DGV.RowCount - 1 Then

                        For index = 1 To 5
                            SendKeys.Send("+{TAB}")
                        Next
                    Else
                        SendKeys.Send("{TAB}")
                    End If
                End If
            ElseIf e.ColumnIndex = DGV.Columns("Cln_DKol").Index Then


                If DGV.Item(e.ColumnIndex, e.RowIndex).Value IsNot Nothing AndAlso DGV.Item(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value AndAlso DGV.Item(e.ColumnIndex, e.RowIndex).Value.ToString() <> "" Then

                    ' A single Shift+Tab moves focus one cell back after a non-empty Cln_DKol
                    ' entry.
                    SendKeys.Send("+{TAB}")
                End If
            End If
        Catch ex As System.Exception
        End Try
    End Sub


    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' The editor is stored in txt_dgv, which is declared WithEvents, so handlers of its events
        ' can run while a cell is being edited. The CType cast expects the editor to be a
        ' DataGridViewTextBoxEditingControl.
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' This handler only closes the form and writes nothing from the grid.
        Me.Close()
    End Sub

End Class
