' Filter and event handlers for the mobile payment grid, plus a helper that creates an empty
' payment header record. Each filter checkbox, radio button, date picker and text box enables or
' clears its own inputs and then calls FillDgv to reload DGV. The name pickers open a list dialog
' and read the chosen name back from the shared Tmp_Namkala value after it closes. Row painting
' adds row numbers and colors, double-clicking opens FrmGetPay for that row's document, and
' CreateSanad inserts a zeroed Get_Pay_Sanad row inside a transaction and returns its new
' identity.
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmGetPayMobile
  Inherits System.Windows.Forms.Form

  Private Sub RdoAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAll.CheckedChanged
    If RdoAll.Checked Then
      ChkTime.Enabled = True

      FillDgv()
    End If
  End Sub

  Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
    ' Row numbers are drawn over the row header at a fixed offset from the grid's right edge. With
    ' 1000 or more rows the numbers can reach four digits, so the offset grows from 40 to 55 to
    ' fit them.
    If DGV.RowCount < 1000 Then
      Using B As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
        e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, B, DGV.Size.Width - 35, 6)
        e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGV.Size.Width - 40, _
                              e.RowBounds.Location.Y)
      End Using
    Else
      Using B As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
        e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, B, DGV.Size.Width - 35, 6)
        e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGV.Size.Width - 55, _
                              e.RowBounds.Location.Y)
      End Using
    End If
    ' Pink for a Cln_Kindsanad of "-1" is checked first and wins over yellow for a negative
    ' Cln_IdPeople. Other rows keep their existing color.
    If DGV.Item("Cln_Kindsanad", e.RowIndex).Value IsNot DBNull.Value AndAlso DGV.Item("Cln_Kindsanad", e.RowIndex).Value = "-1" Then
      DGV.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Pink
    ElseIf DGV.Item("Cln_IdPeople", e.RowIndex).Value < 0 Then
      DGV.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow
    End If
  End Sub

  Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
    Try
      ' A header double-click (RowIndex -1) does nothing. Any other exception in these guards or
      ' in FrmGetPay is caught below and reported through GetError.
      If e.RowIndex < 0 OrElse DGV.CurrentRow Is Nothing Or DGV.CurrentCell Is Nothing Then Exit Sub
      ' A row is only opened when Cln_IdSanadSystem holds a real value; Nothing, DBNull and empty
      ' text all return here.
      If DGV.Item("Cln_IdSanadSystem", e.RowIndex).Value Is Nothing Then Exit Sub
      If DGV.Item("Cln_IdSanadSystem", e.RowIndex).Value Is DBNull.Value Then Exit Sub
      If String.IsNullOrEmpty(DGV.Item("Cln_IdSanadSystem", e.RowIndex).Value) Then Exit Sub

      Using F As New FrmGetPay
        F.ChkSanad.Checked = True
        ' The same id goes into both document boxes, so FrmGetPay's document range is a single
        ' document.
        F.TxtSanad.Text = DGV.Item("Cln_IdSanadSystem", e.RowIndex).Value
        F.TxtSanad2.Text = DGV.Item("Cln_IdSanadSystem", e.RowIndex).Value
        F.LCal.Text = "-11"
        F.CmbSanad.Text = F.CmbSanad.Items(0)
        F.ShowDialog()
      End Using

    Catch ex As Exception
      GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmGetPayMobile", "DGV_CellDoubleClick")
    End Try
  End Sub

  Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
    ' The date checkboxes and BtnShow are usable only while the time filter is on. Every toggle
    ' reloads the grid.
    If ChkTime.Checked Then
      ChkAzDate.Enabled = True
      ChkTaDate.Enabled = True
      BtnShow.Enabled = True
    Else
      ChkAzDate.Enabled = False
      ChkTaDate.Enabled = False
      BtnShow.Enabled = False
    End If
    FillDgv()
  End Sub

  Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
    If ChkAzDate.Checked Then
      FarsiDate1.Enabled = True
    Else
      FarsiDate1.Enabled = False
    End If
    FillDgv()
  End Sub

  Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
    If ChkTaDate.Checked Then
      FarsiDate2.Enabled = True
    Else
      FarsiDate2.Enabled = False
    End If
    FillDgv()
  End Sub

  Private Sub FarsiDate1_TextChanging(sender As Object, e As String) Handles FarsiDate1.TextChanging
    ' The grid reloads only while the user is editing the picker, so text changes made from code
    ' do not start extra queries.
    If FarsiDate1.Focused Then FillDgv()

  End Sub

  Private Sub FarsiDate2_TextChanging(sender As Object, e As String) Handles FarsiDate2.TextChanging
    If FarsiDate2.Focused Then FillDgv()
  End Sub

  Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
    If RadioButton2.Checked Then
      ChkTime.Enabled = False
      ' Clearing ChkTime raises ChkTime_CheckedChanged, which also calls FillDgv, so the grid can
      ' reload twice here.
      ChkTime.Checked = False
      FillDgv()
    End If
  End Sub


  Private Sub RdoId_CheckedChanged(sender As Object, e As EventArgs)
    If ChkBSanad.Checked Then
      TxtSanad.Enabled = True
    Else
      TxtSanad.Enabled = False
    End If
  End Sub

  Private Sub TxtSanad_TextChanged(sender As Object, e As EventArgs) Handles TxtSanad.TextChanged
    FillDgv()
  End Sub

  Private Sub RdoP_CheckedChanged(sender As Object, e As EventArgs)
    If ChkBPeople.Checked Then
      TxtName.Enabled = True
    Else
      TxtName.Enabled = False
    End If
  End Sub

  Private Sub TxtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtName.KeyPress
    If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
    ' People_List is seeded with the typed key as its search text. The key is then marked handled,
    ' so the character never reaches TxtName itself.
    Using B As New People_List
      B.TxtSearch.Text = e.KeyChar
      B.BtnNewP.Enabled = 1
      B.Condition2 = "1"
      B.ShowDialog()
    End Using
    e.Handled = True
    TxtName.Focus()


    ' The picker reports its choice through the shared Tmp_Namkala and IdKala values. An empty
    ' Tmp_Namkala leaves both boxes unchanged.
    If Not Tmp_Namkala = "" Then
      TxtName.Text = Tmp_Namkala
      TxtIdName.Text = IdKala
    End If
  End Sub


  Private Sub TxtName_TextChanged(sender As Object, e As EventArgs) Handles TxtName.TextChanged
    FillDgv()
  End Sub

  Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)
    If ChkBState.Checked Then
      CmbConfirm.Visible = 1
      CmbConfirm.Enabled = 1
      CmbConfirm.Text = CmbConfirm.Items(0)
      ' The handler is called directly so the grid reloads even when setting Text does not change
      ' the selected index.
      CmbConfirm_SelectedIndexChanged(Nothing, Nothing)
    Else
      CmbConfirm.Visible = 0
      CmbConfirm.Enabled = 0
    End If

  End Sub


  Private Sub CmbConfirm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbConfirm.SelectedIndexChanged
    FillDgv()

  End Sub

  Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs)
    If ChkBPeople.Checked Then
      TxtName.Enabled = 0
      TxtSanad.Enabled = 0
    Else
      TxtVisitorNam.Enabled = 1
      TxtIdVisitor.Enabled = 1
    End If
  End Sub

  Private Sub TxtVisitorNam_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitorNam.KeyPress
    If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
    ' Visitor_List reports its choice through the same shared Tmp_Namkala used by the other
    ' pickers. Only the name box is filled here.
    Using B As New Visitor_List
      B.TxtSearch.Text = e.KeyChar
      B.BtnNewP.Enabled = 1
      B.ShowDialog()
    End Using
    e.Handled = True
    TxtVisitorNam.Focus()


    If Not Tmp_Namkala = "" Then
      TxtVisitorNam.Text = Tmp_Namkala

    End If
  End Sub

  Private Sub TxtVisitorNam_TextChanged(sender As Object, e As EventArgs) Handles TxtVisitorNam.TextChanged
    FillDgv()
  End Sub

  Private Sub ChkBPeople_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBPeople.CheckedChanged
    If ChkBPeople.Checked Then
      TxtName.Enabled = True
    Else
      TxtName.Enabled = False
      ' Clearing the boxes can raise their TextChanged handlers, which reload the grid before the
      ' explicit FillDgv call.
      TxtName.Clear()
      TxtIdName.Clear()
      FillDgv()
    End If
  End Sub

  Private Sub ChkBState_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBState.CheckedChanged
    If ChkBState.Checked Then
      CmbConfirm.Enabled = True
      ' Setting SelectedIndex can raise CmbConfirm_SelectedIndexChanged, which reloads the grid
      ' once before the FillDgv call below.
      CmbConfirm.SelectedIndex = 0
    Else
      CmbConfirm.Enabled = False
    End If
    FillDgv()
  End Sub

  Private Sub ChkBSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBSanad.CheckedChanged
    If ChkBSanad.Checked Then
      TxtSanad.Enabled = True
    Else
      TxtSanad.Enabled = False
      TxtSanad.Clear()
      FillDgv()
    End If
  End Sub

  Private Sub ChkBVisitor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBVisitor.CheckedChanged
    If ChkBVisitor.Checked Then
      TxtVisitorNam.Enabled = True
    Else
      TxtVisitorNam.Enabled = False
      TxtVisitorNam.Clear()
      TxtIdVisitor.Clear()
      FillDgv()
    End If
  End Sub

  Private Sub ChkBDistribute_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBDistribute.CheckedChanged
    If ChkBDistribute.Checked Then
      TxtBoxDistibuter.Enabled = True
    Else
      TxtBoxDistibuter.Enabled = False
      TxtBoxDistibuter.Clear()
      FillDgv()
    End If
  End Sub

  Private Sub TxtBoxDistibuter_TextChanged(sender As Object, e As EventArgs) Handles TxtBoxDistibuter.TextChanged
    FillDgv()

  End Sub

  Private Sub TxtIdName_TextChanged(sender As Object, e As EventArgs)
    FillDgv()
  End Sub

  Private Sub TxtIdName_TextChanged_1(sender As Object, e As EventArgs) Handles TxtIdName.TextChanged
    FillDgv()
  End Sub

  Private Sub TxtBoxDistibuter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBoxDistibuter.KeyPress
    ' Unlike the other pickers, this one has no Enter check, so every key press opens
    ' Reciver_List.
    Using C As New Reciver_List
      C.TxtSearch.Text = e.KeyChar
      C.ShowDialog()

    End Using
    e.Handled = True
    TxtBoxDistibuter.Focus()

    ' When nothing is chosen, the box is emptied instead of keeping its old text.
    If Not Tmp_Namkala = "" Then
      TxtBoxDistibuter.Text = Tmp_Namkala

    Else
      TxtBoxDistibuter.Text = ""
    End If
  End Sub

  ''' <summary>
  ''' Returns the new Get_Pay_Sanad identity, or 0 if anything fails, so callers must treat 0 as
  ''' "not created".
  ''' </summary>
  Private Function CreateSanad() As Long
    Dim idH As Long = 0
    Dim Mof As New CommittableTransaction
    Try
      ' The shared connection is opened only if needed but closed at the end in both paths, so
      ' callers cannot count on it staying open.
      If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
      ConectionBank.EnlistTransaction(Mof)
      ' Every flag and amount starts at zero. SELECT @@IDENTITY in the same batch returns the id
      ' the insert just generated, and ExecuteScalar's result is converted to Long.
      Using CMD As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk);SELECT @@IDENTITY", ConectionBank)
        CMD.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
        CMD.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
        CMD.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
        CMD.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
        CMD.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
        CMD.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
        CMD.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
        CMD.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
        idH = CMD.ExecuteScalar
      End Using
      ' The commit must come before Return; otherwise the inserted row would not be kept.
      Mof.Commit()
      Mof.Dispose()
      If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
      Return idH
    Catch ex As Exception
      ' Rollback discards the insert. The error is then logged through GetError with the form and
      ' method names.
      Mof.Rollback()
      Mof.Dispose()
      If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
      GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmGetPayMobile", "CreateSanad")
      Return 0
    End Try
  End Function

End Class
