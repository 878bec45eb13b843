' Opens the source document behind the selected row of the DGV grid, and can bring a given row
' back into view. The button handler reads the row's numeric Cln_Pre code and picks a modal form:
' ManageFactor for codes 1 to 5, one of two transfer forms for 7 and -1 depending on Cln_TransId,
' and FrmNewTranslateProduction for 6 and 1.5. Each form gets fromConvert and a selector flag set,
' and the document id placed in a textbox, before ShowDialog. SelectSanadRow searches the same
' grid by Cln_AutoId, but only after the public AutoIdForShowRow has been set to a non-zero value.
Partial Public Class Kardex_Kala_Exp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the caller before row selection; while it is zero SelectSanadRow does nothing.
    ''' </summary>
    Public AutoIdForShowRow As Integer
    Friend WithEvents Cln_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_AutoId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TransId As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub BtnShowSanad_Click(sender As Object, e As EventArgs) Handles BtnShowSanad.Click
        ' With no selected row there is no document to open, so the click is ignored.
        If DGV.CurrentRow Is Nothing Then Return
        ' Each If block handles one Cln_Pre code, opens its dialog and returns, so at most one
        ' form opens per click and a code not listed here opens nothing.
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 1 Then
            Try
                ' Using disposes the form once the modal ShowDialog returns.
                Using Frmsnd As New ManageFactor
                    Frmsnd.fromConvert = True
                    Frmsnd.ChkLimit.Checked = True
                    ' Code 1 covers two kinds of document; the label depends on whether the
                    ' Cln_Disc description contains the receipt phrase, and the purchase label is
                    ' used otherwise.
                    Frmsnd.CmbFac.Text = If(DGV.Item("Cln_Disc", DGV.CurrentRow.Index).Value.ToString().Contains("رسید تامین"), "رسید تامین کالا", "خرید")
                    ' Cln_AutoId is the document id ManageFactor loads; the cell value is
                    ' converted to text implicitly.
                    Frmsnd.TxtIdFac.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                    Frmsnd.ShowDialog()
                End Using
            Catch ex As Exception
                ' Errors go to GetError with message and stack trace; every branch passes the same
                ' context labels.
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 2 Then
            Try
                Using Frmsnd As New ManageFactor
                    Frmsnd.fromConvert = True
                    Frmsnd.ChkLimit.Checked = True
                    Frmsnd.CmbFac.Text = "برگشت از خرید"
                    Frmsnd.TxtIdFac.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                    Frmsnd.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 3 Then
            Try
                Using Frmsnd As New ManageFactor
                    Frmsnd.fromConvert = True
                    Frmsnd.ChkLimit.Checked = True
                    Frmsnd.CmbFac.Text = "فروش"
                    Frmsnd.TxtIdFac.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                    Frmsnd.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 4 Then
            Try
                Using Frmsnd As New ManageFactor
                    Frmsnd.fromConvert = True
                    Frmsnd.ChkLimit.Checked = True
                    Frmsnd.CmbFac.Text = "برگشت از فروش"
                    Frmsnd.TxtIdFac.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                    Frmsnd.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 5 Then
            Try
                ' Only the code 5 branch clears the shared Fnew flag before opening the form.
                Fnew = False
                Using Frmsnd As New ManageFactor
                    Frmsnd.fromConvert = True
                    Frmsnd.ChkLimit.Checked = True
                    Frmsnd.CmbFac.Text = "ضایعات"
                    Frmsnd.TxtIdFac.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                    Frmsnd.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 7 Then
            Try
                ' A transfer row whose Cln_TransId is DBNull opens in FrmNewAnbarToAnbarShow by
                ' its own AutoId; a positive TransId opens FrmNewAnbar2AnbarTow keyed by that
                ' TransId instead. A TransId of zero or below matches neither test, so no form
                ' opens but the handler still returns.
                If DGV.CurrentRow.Cells("Cln_TransId").Value Is DBNull.Value Then
                    Using frmTranslate As New FrmNewAnbarToAnbarShow
                        frmTranslate.fromConvert = True
                        frmTranslate.RdBtnTranslateSanad.Checked = True
                        frmTranslate.TxtTranslateSanad.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                        frmTranslate.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("Cln_TransId").Value > 0 Then
                    Using frmTranslate As New FrmNewAnbar2AnbarTow
                        frmTranslate.fromConvert = True
                        frmTranslate.RdBtnTranslateSanad.Checked = True
                        frmTranslate.TxtTranslateSanad.Text = DGV.Item("Cln_TransId", DGV.CurrentRow.Index).Value
                        frmTranslate.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        '+++++++ انتقال از انبار به انبار جدولی
        If DGV.CurrentRow.Cells("Cln_Pre").Value = -1 Then
            ' Code -1 follows the same DBNull or positive TransId logic as code 7.
            Try
                If DGV.CurrentRow.Cells("Cln_TransId").Value Is DBNull.Value Then
                    Using frmTranslate As New FrmNewAnbarToAnbarShow
                        frmTranslate.fromConvert = True
                        frmTranslate.RdBtnTranslateSanad.Checked = True
                        frmTranslate.TxtTranslateSanad.Text = DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value
                        frmTranslate.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("Cln_TransId").Value > 0 Then
                    Using frmTranslate As New FrmNewAnbar2AnbarTow
                        frmTranslate.fromConvert = True
                        frmTranslate.RdBtnTranslateSanad.Checked = True
                        frmTranslate.TxtTranslateSanad.Text = DGV.Item("Cln_TransId", DGV.CurrentRow.Index).Value
                        frmTranslate.ShowDialog()
                    End Using
                End If
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 6 Then
            Try
                Using frmTranslate As New FrmNewTranslateProduction
                    frmTranslate.fromConvert = True
                    frmTranslate.RdBtnTranslateSanad.Checked = True
                    ' The production form needs the production document id, which
                    ' GetIdsanadProduction looks up from the row's AutoId converted to Long.
                    frmTranslate.TxtTranslateSanad.Text = GetIdsanadProduction(CLng(DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value))
                    frmTranslate.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
        ' Cln_Pre is compared as a number, so a fractional code such as 1.5 is distinct from 1 and
        ' 2; it opens the same production form as code 6.
        If DGV.CurrentRow.Cells("Cln_Pre").Value = 1.5 Then
            Try
                Using frmTranslate As New FrmNewTranslateProduction
                    frmTranslate.fromConvert = True
                    frmTranslate.RdBtnTranslateSanad.Checked = True
                    frmTranslate.TxtTranslateSanad.Text = GetIdsanadProduction(CLng(DGV.Item("Cln_AutoId", DGV.CurrentRow.Index).Value))
                    frmTranslate.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_Anbar", "DGV_CellDoubleClick()")
            End Try
            Return
        End If
    End Sub

    ''' <summary>
    ''' Brings the first row whose Cln_AutoId equals AutoId into view and selects it.
    ''' </summary>
    Private Sub SelectSanadRow(ByVal AutoId As Integer)
        ' Any exception during the search is caught and ignored, with nothing reported.
        Try
            ' The guard tests the AutoIdForShowRow field, not the AutoId parameter, so a zero
            ' field skips the search whatever argument is passed.
            If AutoIdForShowRow = 0 Then Return
            For Each R As DataGridViewRow In DGV.Rows
                If R.Cells("Cln_AutoId").Value = AutoId Then
                    ' The grid gets focus first, so the selection shows as active. The match's
                    ' Cln_Date cell and row are then selected, and the grid scrolls so that this
                    ' row is the first one displayed. For example, a match at index 40 is shown at
                    ' the top.
                    DGV.Focus()
                    R.Cells("Cln_Date").Selected = True
                    R.Selected = True
                    DGV.FirstDisplayedScrollingRowIndex = R.Index
                    ' Only the first matching row is used.
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
