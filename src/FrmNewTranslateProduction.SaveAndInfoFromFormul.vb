Imports System.Data.SqlClient
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kardex_Kala_Exp opens a production document for viewing as it did with
    ''' FrmTranslateProduction: fromConvert set, RdBtnTranslateSanad checked and the document id
    ''' (Translate_ProductionAnbar_Sanad.Id) in TxtTranslateSanad, which is this form's TxtSanad
    ''' (Load opens it).
    ''' </summary>
    Public fromConvert As Boolean
    Public RdBtnTranslateSanad As New RadioButton
    ''' <summary>
    ''' Returns the same TextBox rather than a copy, so a caller that writes TxtTranslateSanad.Text
    ''' is setting TxtSanad.Text. That value later decides whether Btnsave_Click creates a new
    ''' document or edits an existing one.
    ''' </summary>
    Public ReadOnly Property TxtTranslateSanad As TextBox
        Get
            Return TxtSanad
        End Get
    End Property

    ''' <summary>
    ''' Checks the document (date, formula, warehouses, both grids, a manual code no other
    ''' document uses) and saves it: a new one when TxtSanad is blank, else the one in TxtSanad.
    ''' The form closes only when the save succeeds.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Try
            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If
            ' CommitEdit and EndEdit push the text of the cell still being edited into its value.
            ' The checks below and the save loops then see what the user typed last, not the
            ' cell's previous value.
            DGV1.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV1.EndEdit()
            DGV2.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV2.EndEdit()
            If String.IsNullOrEmpty(txtIdFormul.Text.Trim) Then
                MessageBox.Show("فرمول ساخت را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNameFormul.Focus()
                Exit Sub
            End If
            ' Or, not OrElse, so all three SelectedValue reads always run. If any warehouse is
            ' Nothing, the save stops.
            If cmbFromAnbar.SelectedValue Is Nothing Or cmbToAnbar.SelectedValue Is Nothing Or CmbToProAnbar.SelectedValue Is Nothing Then
                MessageBox.Show("انبارها را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Both grids allow user-added rows, so the empty new-row placeholder is counted too. A
            ' count of 1 means no real line, and the save loops likewise stop one short of
            ' Rows.Count.
            If DGV1.Rows.Count <= 1 Or DGV2.Rows.Count <= 1 Then
                MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' SaveKala converts txtSumCost with CDec, which throws on empty text, so a blank cost
            ' is replaced with 0 first.
            If String.IsNullOrEmpty(txtSumCost.Text.Trim) Then txtSumCost.Text = "0"
            ' The current document number is passed as 0 when TxtSanad is blank. Otherwise CInt
            ' converts it, and non-numeric text throws into the catch below, so nothing is saved.
            If HasManualCode(txtManualCode.Text.Trim, If(String.IsNullOrEmpty(TxtSanad.Text), 0, CInt(TxtSanad.Text))) Then
                MessageBox.Show("کد دستی وارد شده تکراری است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtManualCode.Focus()
                Exit Sub
            End If
            ' SaveKala and EditKala return False on failure, so the form stays open with the
            ' user's data still in it.
            If String.IsNullOrEmpty(TxtSanad.Text) Then
                If SaveKala() Then Me.Close()
            Else
                If EditKala() Then Me.Close()
            End If
        Catch ex As Exception
            ' Every failure is logged through GetError rather than thrown, so the caller of the
            ' click never sees an exception.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "Btnsave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Fills both grids from formula IdFormul (tbl_FormulSakhtPrimKalaNew, as
    ''' FrmNewFormulProduction.GetInfoSanad reads it): raw materials (isPrimKala) go to DGV1 with
    ''' their rate per unit of the first product in Cln_RateCount, products go to DGV2 with their
    ''' percentage in Cln_Darsad. The totals are then rebuilt.
    ''' </summary>
    Private Sub GetInfoFromFormul(ByVal IdFormul As Long)
        Try
            Dim dt As DataTable = FormulLines(IdFormul)
            Dim ProductAll As Decimal = 0
            For Each r As DataRow In dt.Rows
                ' ProductAll is the total of the first product line in formula order, in sub-units
                ' when DK is set and whole units otherwise. If the formula has no product line, it
                ' stays 0 and every material rate below becomes 0.
                If Not CBool(r("isPrimKala")) Then ProductAll = CDec(If(r("DK"), r("CountJoz"), r("CountKol"))) : Exit For
            Next
            ' Placeholder rows are switched off while the formula lines are added, then switched
            ' back on after the loop. The row counts elsewhere assume one trailing empty row.
            DGV1.AllowUserToAddRows = False
            DGV2.AllowUserToAddRows = False
            For Each r As DataRow In dt.Rows
                Dim AllJoz As Decimal = CDec(If(r("DK"), r("CountJoz"), r("CountKol")))
                ' "\" is integer division, applied after the product. With DK set, CountJoz 30,
                ' DK_KOL 1 and DK_JOZ 12, this gives Count = 30 \ 12 = 2, and the next line gives
                ' b = 30 Mod 12 = 6: two whole units and six left over. Without DK, Count is
                ' CountKol and b is 0.
                Dim Count As Decimal = Valid2CurrencyNumber(CDec(If(r("DK"), r("CountJoz") * r("DK_KOL") \ r("DK_JOZ"), r("CountKol"))), 7)
                Dim b As Decimal = Valid2CurrencyNumber(CDec(If(r("DK"), r("CountJoz") * r("DK_KOL") Mod r("DK_JOZ"), 0)), 7)
                If CBool(r("isPrimKala")) Then
                    Dim i As Integer = DGV1.Rows.Add()
                    DGV1.Item("cln_name", i).Value = r("NamKala")
                    DGV1.Item("Cln_Code", i).Value = r("IdKala")
                    DGV1.Item("Cln_Vahed1", i).Value = r("Vahed")
                    DGV1.Item("cln_count", i).Value = Count
                    DGV1.Item("cln_b", i).Value = b
                    DGV1.Item("Cln_AllJoz", i).Value = Valid2CurrencyNumber(AllJoz, 7)
                    ' This is the material needed per unit of product. For example, AllJoz 50 with
                    ' ProductAll 10 gives a rate of 5.
                    DGV1.Item("Cln_RateCount", i).Value = If(ProductAll > 0, Valid2CurrencyNumber(AllJoz / ProductAll, 7), 0)
                    DGV1.Item("Cln_DK", i).Value = r("DK")
                    DGV1.Item("Cln_KOL", i).Value = r("DK_KOL")
                    DGV1.Item("Cln_JOZ", i).Value = r("DK_JOZ")
                    DGV1.Item("Cln_Disc", i).Value = r("Disc")
                    DGV1.Item("Cln_Darsad1", i).Value = r("Darsad")
                    DGV1.Item("Cln_Fe", i).Value = FormatNumber(r("Fe"), 0)
                    DGV1.Item("Cln_FeOLD", i).Value = r("Fe")
                    ' The amount column is unlocked only for this write and locked again straight
                    ' after. Its value is Fe times AllJoz with no decimals, so Fe 1500 and AllJoz
                    ' 4 give 6000, grouped by the locale.
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                    DGV1.Item("Cln_Mon", i).Value = FormatNumber(CDbl(r("Fe")) * AllJoz, 0)
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                Else
                    Dim i As Integer = DGV2.Rows.Add()
                    DGV2.Item("cln_name2", i).Value = r("NamKala")
                    DGV2.Item("Cln_Code2", i).Value = r("IdKala")
                    DGV2.Item("Cln_Vahed2", i).Value = r("Vahed")
                    DGV2.Item("cln_count2", i).Value = Count
                    DGV2.Item("cln_b2", i).Value = b
                    DGV2.Item("Cln_AllJoz2", i).Value = Valid2CurrencyNumber(AllJoz, 7)
                    DGV2.Item("Cln_DK2", i).Value = r("DK")
                    DGV2.Item("Cln_KOL2", i).Value = r("DK_KOL")
                    DGV2.Item("Cln_JOZ2", i).Value = r("DK_JOZ")
                    DGV2.Item("Cln_Disc2", i).Value = r("Disc")
                    DGV2.Item("Cln_Darsad", i).Value = r("Darsad")
                    DGV2.Item("Cln_Fe2", i).Value = FormatNumber(r("Fe"), 0)
                    DGV2.Item("Cln_FeOLD2", i).Value = r("Fe")
                    ' The product grid uses the same unlock, write and lock steps on Cln_Mon2 as
                    ' the material grid.
                    DGV2.Columns("Cln_Mon2").ReadOnly = False
                    DGV2.Item("Cln_Mon2", i).Value = FormatNumber(CDbl(r("Fe")) * AllJoz, 0)
                    DGV2.Columns("Cln_Mon2").ReadOnly = True
                End If
            Next
            DGV1.AllowUserToAddRows = True
            DGV2.AllowUserToAddRows = True
            calcMon()
        Catch ex As Exception
            ' If a row fails, the rows already added stay in the grids, and the placeholder
            ' setting is not restored.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "GetInfoFromFormul")
        End Try
    End Sub

    ''' <summary>
    ''' The lines of formula IdFormul as FrmNewFormulProduction saves them (tbl_FormulSakhtPrimKalaNew),
    ''' with their goods' unit and group and the formula's Sarbar and Dastmozd (tbl_FormulSakhtNew);
    ''' read by GetInfoFromFormul here and in FrmNewSanadTawlid.
    ''' </summary>
    Friend Shared Function FormulLines(ByVal IdFormul As Long) As DataTable
        Dim dt As New DataTable
        ' The shared connection is opened if it is closed. The Finally block closes it whatever
        ' its state was before, so any work a caller had open on ConectionBank ends here too.
        If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
        Try
            ' Inner joins leave out any formula line whose good, group or unit row is missing.
            ' ORDER BY f.Id keeps the saved line order, which decides which product counts as
            ' first in GetInfoFromFormul.
            Using cmd As New SqlCommand("SELECT f.IdKala ,f.CountKol ,f.CountJoz ,f.Disc ,isnull(f.Fe,0) AS Fe ,f.isPrimKala ,isnull(f.Darsad,0) AS Darsad ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Vahed.Nam AS Vahed ,isnull(h.Sarbar,0) AS Sarbar ,isnull(h.Dastmozd,0) AS Dastmozd FROM tbl_FormulSakhtPrimKalaNew AS f INNER JOIN tbl_FormulSakhtNew AS h ON h.Id = f.IdFormul INNER JOIN Define_Kala ON f.IdKala = Define_Kala.Id INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed WHERE f.IdFormul = @IdFormul ORDER BY f.Id", ConectionBank)
                cmd.Parameters.AddWithValue("@IdFormul", IdFormul)
                dt.Load(cmd.ExecuteReader)
            End Using
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
        Return dt
    End Function

    ''' <summary>FileAllCustomer1 for the product grid DGV2: the purchase history of its current item.</summary>
    Private Sub FileAllCustomer2()
        ' RowCount includes the placeholder row. If the current row is that empty row, its code
        ' reads as an empty string, so the check below shows the "no item" message.
        If DGV2.RowCount > 0 Then
            If DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value Is DBNull.Value OrElse CStr(DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value) = "" Then
                MessageBox.Show("کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' This check runs only after an item is confirmed, so a user without permission to see
            ' purchase prices reaches this message only for a real row.
            If DoNotShowFeBuy = True Then
                MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Using frm As New FileAllCustomer
                frm.LState.Text = "6"
                ' The code cell is converted with CLng, which throws on a non-numeric code. No
                ' catch is shown here.
                frm.Lidkala.Text = CLng(DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value)
                frm.CmbFac.Text = "خرید"
                frm.ShowDialog()
            End Using
        Else
            MessageBox.Show("هیچ کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>EndCostKala for the raw-material grid DGV1.</summary>
    Private Sub EndCostKala1()
        EndCostKala(DGV1, "Cln_Code")
    End Sub

End Class
