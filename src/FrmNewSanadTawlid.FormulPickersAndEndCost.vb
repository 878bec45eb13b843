Partial Public Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a picker with the typed key as its search text (PickerShow), as FrmNewTranslateProduction
    ''' opens Formul_ListNew. True when a row was picked (IdKala and Tmp_Namkala hold it); Enter opens
    ''' nothing.
    ''' </summary>
    Private Function Picked(ByVal List As Form, ByVal e As KeyPressEventArgs) As Boolean
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then List.Dispose() : Return False
        e.Handled = True
        Return PickerShow(List, e.KeyChar)
    End Function

    ''' <summary>The product; a formula already chosen is read again for it.</summary>
    Private Sub TxtNameKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNameKala.KeyPress
        If Not Picked(New Kala_List, e) Then Exit Sub
        TxtNameKala.Text = Tmp_Namkala
        TxtIdKala.Text = IdKala
        TxtVahed.Text = TmpVahed
        txtDK.Text = DK
        txtDK_KOL.Text = DK_KOL
        txtDK_JOZ.Text = DK_JOZ
        If txtIdFormul.Text <> "" Then GetInfoFromFormul(CLng(txtIdFormul.Text))
    End Sub

    ''' <summary>
    ''' The production center is the warehouse balancProductionAnbar takes the materials from and
    ''' puts the product into (txtIdAnbar and txtNameAnbar lie hidden under its box).
    ''' </summary>
    Private Sub txtProductionCenter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProductionCenter.KeyPress
        If Not Picked(New Anbar_List, e) Then Exit Sub
        txtProductionCenter.Text = Tmp_Namkala
        txtIdProductionCenter.Text = IdKala
        txtNameAnbar.Text = Tmp_Namkala
        txtIdAnbar.Text = IdKala
        ' A formula picked before it (its box comes first) is priced again from this warehouse.
        If DGV1.Rows.Count > 0 Then ScaleRows()
    End Sub

    Private Sub txtNameFormul_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNameFormul.KeyPress
        If Not Picked(New Formul_ListNew, e) Then Exit Sub
        txtNameFormul.Text = Tmp_Namkala
        txtIdFormul.Text = IdKala
        GetInfoFromFormul(IdKala)
    End Sub

    ''' <summary>
    ''' Reads formula IdFormul as FrmNewTranslateProduction reads it (FormulLines: its material
    ''' and product lines with the formula's Sarbar and Dastmozd) and fills the grid from it.
    ''' </summary>
    Private Sub GetInfoFromFormul(ByVal IdFormul As Long)
        Try
            FillFromFormul(FrmNewTranslateProduction.FormulLines(IdFormul))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewSanadTawlid", "GetInfoFromFormul")
        End Try
    End Sub

    ''' <summary>
    ''' The formula is written for the count on its line of the product (its first product line
    ''' when the product is not on it; 1 when it has none). Each material goes to the grid with its
    ''' amount per unit of product in Cln_Rate (in parts for two-unit goods), and so do the
    ''' formula's overhead and wage in txtSarbarRate and txtDastmozdRate; ScaleRows then works
    ''' them out for txtCount. For example, 6 boards for 2 tables give Cln_Rate 3, so 30 for 10.
    ''' </summary>
    Private Sub FillFromFormul(ByVal dt As DataTable)
        Dim ProductAll As Double = 0
        For Each r As DataRow In dt.Rows
            If Not CBool(r("isPrimKala")) AndAlso (ProductAll = 0 Or CStr(r("IdKala")) = TxtIdKala.Text) Then ProductAll = CDbl(If(CBool(r("DK")), r("CountJoz"), r("CountKol")))
        Next
        If ProductAll <= 0 Then ProductAll = 1
        DGV1.Rows.Clear()
        For Each r As DataRow In dt.Rows
            If Not CBool(r("isPrimKala")) Then Continue For
            Dim i As Integer = DGV1.Rows.Add()
            DGV1("cln_type", i).Value = r("NamOne")
            DGV1("cln_name", i).Value = r("NamKala")
            DGV1("Cln_Vahed", i).Value = r("Vahed")
            DGV1("Cln_Disc", i).Value = r("Disc")
            DGV1("Cln_Code", i).Value = r("IdKala")
            DGV1("Cln_DK", i).Value = r("DK")
            DGV1("Cln_KOL", i).Value = r("DK_KOL")
            DGV1("Cln_JOZ", i).Value = r("DK_JOZ")
            DGV1("Cln_Rate", i).Value = CDbl(If(CBool(r("DK")), r("CountJoz"), r("CountKol"))) / ProductAll
        Next
        txtSarbarRate.Text = If(dt.Rows.Count = 0, 0, CDbl(dt.Rows(0)("Sarbar")) / ProductAll)
        txtDastmozdRate.Text = If(dt.Rows.Count = 0, 0, CDbl(dt.Rows(0)("Dastmozd")) / ProductAll)
        ScaleRows()
    End Sub

    ''' <summary>A count or rate as the boxes and cells hold it, "/" being the decimal point; "" or a word is 0.</summary>
    Private Shared Function CountOf(ByVal Text As String) As Double
        Return Val(Text.Replace("/", "."))
    End Function

    ''' <summary>
    ''' Each material's amount for txtCount, kept as FrmNewFormulProduction keeps it (two-unit goods
    ''' in parts, their whole count worked out from DK_KOL/DK_JOZ), priced by GetCostKalaWithDiscount
    ''' as FrmNewTranslateProduction prices its rows; then the end cost.
    ''' </summary>
    Private Sub ScaleRows()
        Dim Count As Double = CountOf(txtCount.Text)
        For i As Integer = 0 To DGV1.Rows.Count - 1
            Dim Amount As Double = Valid2CurrencyNumber(CDbl(DGV1("Cln_Rate", i).Value) * Count, 7)
            Dim TwoUnit As Boolean = CBool(DGV1("Cln_DK", i).Value)
            DGV1("Cln_JozCount", i).Value = If(TwoUnit, Amount, 0)
            DGV1("Cln_KolCount", i).Value = If(TwoUnit, Valid2CurrencyNumber(Amount * CDbl(DGV1("Cln_KOL", i).Value) / CDbl(DGV1("Cln_JOZ", i).Value), 7), Amount)
            DGV1("Cln_Fe", i).Value = FormatNumber(GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", i).Value), Amount, If(TwoUnit, "JOZ", "KOL"), TxtDate.ThisText, "", "True", "True", "", "", 0, 0, txtIdAnbar.Text), 0)
        Next
        CalcEndCost()
    End Sub

    ''' <summary>
    ''' The cost box: materials (each row priced as balancProductionAnbar prices it), overhead and
    ''' wage at their rates for txtCount, their share of the total, and txtEndCost, the total per
    ''' unit of product, which balancProductionAnbar gives the product's receipt.
    ''' </summary>
    Private Sub CalcEndCost()
        Dim Count As Double = CountOf(txtCount.Text)
        Dim Prim As Double = 0
        For i As Integer = 0 To DGV1.Rows.Count - 1
            Prim += CDbl(DGV1("Cln_Fe", i).Value) * If(CBool(DGV1("Cln_DK", i).Value), CDbl(DGV1("Cln_JozCount", i).Value), CDbl(DGV1("Cln_KolCount", i).Value))
        Next
        Dim Sarbar As Double = CountOf(txtSarbarRate.Text) * Count
        Dim Dastmozd As Double = CountOf(txtDastmozdRate.Text) * Count
        Dim All As Double = Prim + Sarbar + Dastmozd
        txtSumCostPrimKala.Text = FormatNumber(Prim, 0)
        txtSumCostSarbar.Text = FormatNumber(Sarbar, 0)
        txtSumCostDastmozd.Text = FormatNumber(Dastmozd, 0)
        txtCostPrimKalaPerOne.Text = FormatNumber(If(Count > 0, Prim / Count, 0), 0)
        txtCostSarbarPerOne.Text = FormatNumber(CountOf(txtSarbarRate.Text), 0)
        txtCostDastmozdPerOne.Text = FormatNumber(CountOf(txtDastmozdRate.Text), 0)
        txtPercentCostPrimKala.Text = FormatNumber(If(All > 0, Prim * 100 / All, 0), 2)
        txtPercentCostSarbar.Text = FormatNumber(If(All > 0, Sarbar * 100 / All, 0), 2)
        txtPercentCostDastmozd.Text = FormatNumber(If(All > 0, Dastmozd * 100 / All, 0), 2)
        txtSumAll.Text = FormatNumber(All, 0)
        txtCountAll.Text = Count
        txtEndCost.Text = FormatNumber(If(Count > 0, All / Count, 0), 0)
    End Sub

    ''' <summary>A new count rescales the materials while ChkReCount is ticked; otherwise only the costs follow it.</summary>
    Private Sub txtCount_Leave(sender As Object, e As EventArgs) Handles txtCount.Leave
        If ChkReCount.Checked Then ScaleRows() Else CalcEndCost()
    End Sub

    Private Sub txtCount_TextChanged(sender As Object, e As EventArgs) Handles txtCount.TextChanged
        SetCountText(txtCount)
    End Sub

    Private Sub DGV1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>The two count columns take a number, as the production forms' count cells do.</summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        If DGV1.CurrentCell.OwningColumn Is Cln_KolCount Or DGV1.CurrentCell.OwningColumn Is Cln_JozCount Then SetCountText(txt_dgv)
    End Sub

    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ' An edited count is kept as a number (an emptied cell as 0), as the costs and balancProductionAnbar read it.
        If e.ColumnIndex = Cln_KolCount.Index Or e.ColumnIndex = Cln_JozCount.Index Then DGV1(e.ColumnIndex, e.RowIndex).Value = CountOf(If(DGV1(e.ColumnIndex, e.RowIndex).Value, "").ToString)
        CalcEndCost()
    End Sub

    ''' <summary>
    ''' Saves the document when the product, a count, the production center, at least one
    ''' material and a valid date are given, and closes the form as the sibling transfer forms
    ''' do; balancProductionAnbar reports its own error.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            DGV1.EndEdit()
            If TxtIdKala.Text.Trim = "" Then
                MessageBox.Show("محصول را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtNameKala.Focus()
                Exit Sub
            End If
            If CountOf(txtCount.Text) <= 0 Then
                MessageBox.Show("تعداد مورد نظر را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCount.Focus()
                Exit Sub
            End If
            ' F2 in the count box saves before its Leave works the rows out for the new count.
            If CountOf(txtCountAll.Text) <> CountOf(txtCount.Text) Then txtCount_Leave(txtCount, EventArgs.Empty)
            If txtIdAnbar.Text.Trim = "" Then
                MessageBox.Show("مرکز تولید را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtProductionCenter.Focus()
                Exit Sub
            End If
            If DGV1.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not CheckDate(TxtDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CType(TxtDate, Control).Focus()
                Exit Sub
            End If
            If balancProductionAnbar(LEdit.Text = "1") Then Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewSanadTawlid", "BtnSave_Click")
        End Try
    End Sub

End Class
