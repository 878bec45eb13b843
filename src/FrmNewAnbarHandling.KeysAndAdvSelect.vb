Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The keys the status bars list, as FrmNewAnbar2AnbarTow's GetKey: Esc closes, F1 opens the
    ''' help (the store operations' topic), F2 runs the button of the tab shown - save on the count
    ''' tab ("F2 ذخیره"), accept on the surplus and shortage tabs ("F2 تایید") - while it is enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "AnbarToAnbar.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If TabControl1.SelectedTab Is TabPage1 Then
                If btnAcceptEzafat.Enabled = True Then btnAcceptEzafat_Click(Nothing, Nothing)
            ElseIf TabControl1.SelectedTab Is TabPage5 Then
                If btnAcceptKsurat.Enabled = True Then btnAcceptKsurat_Click(Nothing, Nothing)
            ElseIf Btnsave.Enabled = True Then
                Btnsave_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub FrmNewAnbarHandling_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' As the transfer forms' grids, Enter acts as Tab. F7 and F9 are the count tab's "F7 سابقه
    ''' قیمت کالا" and "F9 قیمت تمام شده کالا" for the current row's goods: its purchase price
    ''' history (FileAllCustomer, as FrmNewTranslateProduction's F7) and the cost lots of its system
    ''' count on the document date (FrmEndCostKala, as FrmNewAnbar2AnbarTow's F9).
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    SendKeys.Send("{Tab}")
                Case Keys.F7, Keys.F9
                    e.Handled = True
                    If DGV.CurrentRow Is Nothing Then Exit Sub
                    Dim r As Integer = DGV.CurrentRow.Index
                    If Convert.ToString(DGV.Item("Cln_Code", r).Value) = "" Then
                        MessageBox.Show(If(e.KeyCode = Keys.F7, "کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کالایی جهت گزارش قیمت تمام شده کالا انتخاب نشده است"), "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If DoNotShowFeBuy = True Then
                        MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If e.KeyCode = Keys.F7 Then
                        Using frm As New FileAllCustomer
                            frm.LState.Text = "6"
                            frm.Lidkala.Text = CStr(CLng(DGV.Item("Cln_Code", r).Value))
                            frm.CmbFac.Text = "خرید"
                            frm.ShowDialog()
                        End Using
                    Else
                        ' One entry: the goods and its system count in stock units on the document
                        ' date; as in FrmNewAnbar2AnbarTow a non-zero JOZ count is sent as JOZ,
                        ' otherwise the KOL count.
                        Dim DK As Boolean = DGV.Item("Cln_DK", r).Value IsNot Nothing AndAlso DGV.Item("Cln_DK", r).Value IsNot DBNull.Value AndAlso CBool(DGV.Item("Cln_DK", r).Value)
                        Dim Sys() As Double = StockCount(Num(DGV.Item("cln_count", r).Value), Num(DGV.Item("cln_b", r).Value), DK, Num(DGV.Item("Cln_KOL", r).Value), Num(DGV.Item("Cln_JOZ", r).Value))
                        ReDim FifoCostKalaArray(0)
                        FifoCostKalaArray(0).idkala = CLng(DGV.Item("Cln_Code", r).Value)
                        FifoCostKalaArray(0).IdAnbar = CLng(Val(txtAnbarId.Text))
                        FifoCostKalaArray(0).IdFactor = 0
                        FifoCostKalaArray(0).type = 0
                        FifoCostKalaArray(0).dat = If(String.IsNullOrEmpty(TxtKalaDate.ThisText), GetDate(0), TxtKalaDate.ThisText)
                        FifoCostKalaArray(0).str = If(DK AndAlso Sys(1) <> 0, "JOZ", "KOL")
                        FifoCostKalaArray(0).co = If(DK AndAlso Sys(1) <> 0, Sys(1), Sys(0))
                        Using i As New FrmEndCostKala
                            i.Lidkala.Text = CStr(FifoCostKalaArray(0).idkala)
                            i.TxtBatch.Text = ""
                            i.ShowDialog()
                        End Using
                    End If
            End Select
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "DGV_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' "انتخاب پیشرفته": the ticked stock rows of the chosen warehouse (PickAnbarStock) become count
    ''' rows. As CellEndEdit asks, a warehouse must be chosen first.
    ''' </summary>
    Private Sub BtnAdvSelect_Click(sender As Object, e As EventArgs) Handles BtnAdvSelect.Click
        Try
            If Val(txtAnbarId.Text) <= 0 Then
                MessageBox.Show("لطفا انبار مورد نظر را انتخاب کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                txtAnbar.Focus()
                Exit Sub
            End If
            AddStockRows(PickAnbarStock(CLng(txtAnbarId.Text)))
            DGV.Focus()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "BtnAdvSelect_Click")
        End Try
    End Sub

    ''' <summary>
    ''' One grid row per picked stock row, with its goods, unit, batch and expiry; its stock is the
    ''' system count, split as CalculateKalaBarcode splits it (SetSystemCount).
    ''' </summary>
    Private Sub AddStockRows(ByVal Picks() As KalaSelect)
        For Each k As KalaSelect In Picks
            Dim i As Integer = DGV.Rows.Add()
            DGV.Item("cln_type", i).Value = k.OneGroup & "-" & k.TwoGroup
            DGV.Item("cln_name", i).Value = k.Namekala
            DGV.Item("Cln_Code", i).Value = k.IdKala
            DGV.Item("Cln_Vahed", i).Value = k.Vahed
            DGV.Item("Cln_DK", i).Value = k.Dk
            DGV.Item("Cln_KOL", i).Value = k.DK_KOL
            DGV.Item("Cln_JOZ", i).Value = k.DK_JOZ
            DGV.Item("Cln_Batch", i).Value = k.Batch
            DGV.Item("Cln_shamsiExp", i).Value = k.ShamsiExp
            DGV.Item("Cln_MiladiExp", i).Value = k.MiladiExp
            SetSystemCount(i, k.Dk IsNot Nothing AndAlso k.Dk IsNot DBNull.Value AndAlso CBool(k.Dk), k.DK_KOL, k.DK_JOZ, k.KolCount, k.JozCount)
        Next
    End Sub

    ''' <summary>
    ''' "ثبت به صورت فاکتور فروش": the shortage's party box, disabled in the designer, works only
    ''' while the shortage is to be recorded as a sale.
    ''' </summary>
    Private Sub ChkFactorSell_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFactorSell.CheckedChanged
        TxtKsuratPeopleName.Enabled = ChkFactorSell.Checked
    End Sub

    ''' <summary>
    ''' A count with goods rows that was never saved (SaveStateAnbarHandling is set by a save or by
    ''' opening a saved count) asks before closing, in FrmWhatsappSetting's words; No keeps it open.
    ''' </summary>
    Private Sub FrmNewAnbarHandling_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If SaveStateAnbarHandling Then Exit Sub
        If Not DGV.Rows.Cast(Of DataGridViewRow).Any(Function(r) Not r.IsNewRow AndAlso Convert.ToString(r.Cells("Cln_Code").Value) <> "") Then Exit Sub
        If MessageBox.Show("شما تغییرات ذخیره نشده دارید" & vbCrLf & "آیا مایل به خروج بدون ذخیره تغییرات هستید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

End Class
