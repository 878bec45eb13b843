' Handles key presses in the grid's editing text box for three columns and opens a modal picker in
' place of typing, then writes the picker's results back into the current row. For
' Cln_NameBankHavaleh and Cln_MonChk it may also recompute Cln_MonDiscount and Cln_DarsadDiscount,
' then calls CalculateRow and GetLabelMon. CalculateRow reads the row given by the shared
' RowNumber field, not the current row, so callers set RowNumber first. When MultiHavaleh is on,
' entries in Dt_List_Havale whose Type_number equals the row's Cln_IdFactor are copied into
' List_HavaleArray and removed before the dialog opens. If MultiHavaleh_savestate is set
' afterwards, they are added back.
Imports System.Data.SqlClient
Imports ConvertWindowsPersianToDos


Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting e.Handled in each branch discards the typed character, so these cells change only
    ''' through their dialogs.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dgv.KeyPress
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_NameBankHavaleh").Index Then
            e.Handled = True
            Using _FrmHavalehBank As New FrmHavalehBank
                _FrmHavalehBank.temporary_Active_Multihavaleh = True
                ' The dialog is prefilled from the row only when Cln_MonHavaleh is a positive
                ' number; an empty or DBNull amount counts as 0 and the dialog opens with txtMon
                ' at "0".
                If If(DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value), 0, CDbl(DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value)) > 0 Then
                    _FrmHavalehBank.txtBank.Text = DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value
                    _FrmHavalehBank.txtIdBank.Text = DGV.Item("Cln_IdBank", DGV.CurrentRow.Index).Value
                    _FrmHavalehBank.txtMon.Text = DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value

                    _FrmHavalehBank.txtFollowupId.Text = If(DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value Is DBNull.Value Or DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value Is Nothing, "", DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value)
                    ' When LEdit shows "0", the dialog always gets "0" as txtIdSanad, whatever the
                    ' row holds.
                    If LEdit.Text = "0" Then
                        _FrmHavalehBank.txtIdSanad.Text = "0"
                    Else
                        _FrmHavalehBank.txtIdSanad.Text = If(String.IsNullOrEmpty(DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value), 0, Trim(DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value))
                    End If
                    _FrmHavalehBank.txtIdpos.Text = If(DGV.Item("Cln_Idpos", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("Cln_Idpos", DGV.CurrentRow.Index).Value)
                    ' The POS name is looked up only when the row has a non-DBNull Cln_Idpos.
                    If Not DGV.Item("Cln_Idpos", DGV.CurrentRow.Index).Value Is DBNull.Value Then _FrmHavalehBank.txtNamePos.Text = PublicFunction.GepDevicePosname(DGV.Item("Cln_Idpos", DGV.CurrentRow.Index).Value)
                    If MultiHavaleh = True Then

                        ' The filter keeps only the entries of this row's factor; an empty
                        ' Cln_IdFactor filters on 0.
                        Dt_List_Havale.DefaultView.RowFilter = "Type_number=" & If(String.IsNullOrEmpty(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value), 0, Trim(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value))
                        If Dt_List_Havale.DefaultView.Count > 0 Then

                            ' Resizing to 0 before resizing to the new count gives fresh default
                            ' elements, so nothing from an earlier row stays in List_HavaleArray.
                            Array.Resize(List_HavaleArray, 0)

                            Array.Resize(List_HavaleArray, Dt_List_Havale.DefaultView.Count)
                            For i As Integer = 0 To Dt_List_Havale.DefaultView.Count - 1 Step 1
                                List_HavaleArray(i).Id = Dt_List_Havale.DefaultView(i)("Id")
                                List_HavaleArray(i).Idbank = Dt_List_Havale.DefaultView(i)("Idbank")
                                List_HavaleArray(i).Nam = Dt_List_Havale.DefaultView(i)("Nam")
                                List_HavaleArray(i).MonHavaleh = Dt_List_Havale.DefaultView(i)("MonHavaleh")
                                List_HavaleArray(i).FollowUpId = If(Dt_List_Havale.DefaultView(i)("FollowUpId") Is DBNull.Value, "", Dt_List_Havale.DefaultView(i)("FollowUpId"))
                                List_HavaleArray(i).HavalehDesc = If(Dt_List_Havale.DefaultView(i)("HavalehDesc") Is DBNull.Value, "", Dt_List_Havale.DefaultView(i)("HavalehDesc"))
                                List_HavaleArray(i).IdMoeinBank = If(Dt_List_Havale.DefaultView(i)("IdMoeinBank") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i)("IdMoeinBank"))
                                List_HavaleArray(i).IdMoeinPeople = If(Dt_List_Havale.DefaultView(i)("IdMoeinPeople") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i)("IdMoeinPeople"))
                                List_HavaleArray(i).IdSanad = If(Dt_List_Havale.DefaultView(i)("IdSanad") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i)("IdSanad"))
                                List_HavaleArray(i).Type_R = If(Dt_List_Havale.DefaultView(i)("Type_R") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i)("Type_R"))
                                List_HavaleArray(i).Type_number = Dt_List_Havale.DefaultView(i)("Type_number")
                                List_HavaleArray(i).Idpos = If(Dt_List_Havale.DefaultView(i)("Idpos") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i)("Idpos"))
                                ' Namepos stays empty when Idpos is DBNull or 0, so
                                ' GepDevicePosname is only called with a nonzero id.
                                List_HavaleArray(i).Namepos = If(Dt_List_Havale.DefaultView(i)("Idpos") Is DBNull.Value OrElse Dt_List_Havale.DefaultView(i)("Idpos") = 0, "", PublicFunction.GepDevicePosname(Dt_List_Havale.DefaultView(i)("Idpos")))
                            Next
                        End If
                        ' The filter is cleared so the loop below walks every row of the table.
                        Dt_List_Havale.DefaultView.RowFilter = ""
                        Dim counter = 0
                        ' Rows are read from a copy but removed from the live table, and counter
                        ' tracks the live index. Example: Type_number values 5, 7, 5 with factor 5
                        ' remove index 0, then skip 7 (counter becomes 1), then remove index 1,
                        ' leaving only 7.
                        With Dt_List_Havale.Copy
                            For Each _Row As DataRow In .Rows
                                If _Row.Item("Type_number") = If(String.IsNullOrEmpty(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value), 0, Trim(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value)) Then
                                    Dt_List_Havale.Rows.RemoveAt(counter)
                                Else
                                    counter += 1
                                End If
                            Next
                        End With
                    End If
                Else
                    _FrmHavalehBank.txtMon.Text = "0"
                End If

                ' Type_number is set for every row, including rows with no amount yet.
                _FrmHavalehBank.Type_number = If(String.IsNullOrEmpty(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value), 0, Trim(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value))
                _FrmHavalehBank.ShowDialog()
                ' When the dialog leaves LAdd at "0", the method returns at once and skips
                ' EndEdit, CalculateRow and GetLabelMon. In multi mode without savestate, an empty
                ' bank name also resets the amount to 0.
                If _FrmHavalehBank.LAdd.Text = "0" Then
                    Try
                        If MultiHavaleh And Not MultiHavaleh_savestate And String.IsNullOrEmpty(_FrmHavalehBank.txtBank.Text.Trim) Then DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = 0
                    Catch ex As Exception

                    End Try
                    Exit Sub
                Else
                    If Not MultiHavaleh_savestate Then
                        DGV.Item("Cln_IdBank", DGV.CurrentRow.Index).Value = _FrmHavalehBank.txtIdBank.Text
                        Dim outputT As String = ""
                        ' Commas are stripped so the amount can be read as a plain number.
                        outputT = Format(_FrmHavalehBank.txtMon.Text.Replace(",", ""), "")
                        If LEdit.Text = "0" Then
                            ' With LEdit at "0" the amount is stored grouped (1234567 becomes
                            ' "1,234,567"), otherwise as the ungrouped digits.
                            DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = Format(Val(outputT), "###,###,###")
                        Else
                            DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = outputT
                        End If
                        If String.IsNullOrEmpty(_FrmHavalehBank.txtFollowupId.Text) Then
                            DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value = DBNull.Value
                        Else
                            DGV.Item("Cln_FollowUpNumber", DGV.CurrentRow.Index).Value = _FrmHavalehBank.txtFollowupId.Text
                        End If
                        DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value = _FrmHavalehBank.txtBank.Text

                        If Not AllowChangeCashDiscount Then

                            Dim Multi_MonForLimitAutomaticDiscount_tmp As Decimal = 0
                            Dim Multi_MonForLimitAutomaticDiscount As Decimal = 0
                            Multi_MonForLimitAutomaticDiscount_tmp = 0
                            ' The amount counts toward the automatic discount unless Cln_TypeResid
                            ' equals the literal shown, in which case 0 is passed; a Nothing type
                            ' also passes the amount.
                            Multi_MonForLimitAutomaticDiscount = CDec(If(DGV.Item("Cln_TypeResid", RowNumber).Value Is Nothing, outputT, If(DGV.Item("Cln_TypeResid", RowNumber).Value <> "چک", outputT, 0)))
                            Dim Cheque As Decimal = CDec(0)
                            Dim Discount_s As Decimal = MonForLimitAutomaticDiscount(Multi_MonForLimitAutomaticDiscount_tmp, Multi_MonForLimitAutomaticDiscount, Cheque,
                                                                                                 DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value, SUBDAY(FarsiDate1.ThisText, ExitDateFactor))

                            ' Discount_s is applied as a percentage of Cln_SellKhales, rounded to
                            ' 2 places: 2 on a Cln_SellKhales of 150000 gives 3000.
                            DGV.Item("Cln_MonDiscount", DGV.CurrentRow.Index).Value = Math.Round(Convert.ToDouble(Discount_s) * CDbl(DGV.Item("Cln_SellKhales", DGV.CurrentRow.Index).Value) / 100, 2)
                            DGV.Item("Cln_DarsadDiscount", DGV.CurrentRow.Index).Value = Discount_s

                            ' The first argument is true only for a positive discount; the label
                            ' is passed with the row index.
                            disableDiscountCell(Discount_s > 0, DGV.CurrentRow.Index, "تخفیفات حواله بانکی")

                        End If
                        ' An empty POS id in the dialog clears the cell to DBNull.
                        DGV.Item("Cln_Idpos", DGV.CurrentRow.Index).Value = If(Not String.IsNullOrEmpty(_FrmHavalehBank.txtIdpos.Text), _FrmHavalehBank.txtIdpos.Text, DBNull.Value)
                    Else
                        Dim outputT As String = ""
                        outputT = Format(_FrmHavalehBank.txtMon.Text.Replace(",", ""), "")
                        If LEdit.Text = "0" Then
                            DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = Format(Val(outputT), "###,###,###")
                        Else
                            DGV.Item("Cln_MonHavaleh", DGV.CurrentRow.Index).Value = outputT
                        End If
                        ' The bank name is rebuilt below from the saved entries of this factor.
                        DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value = ""
                        ' Each matching saved entry is appended back to Dt_List_Havale in the
                        ' table's column order. Its Nam is joined into the cell: names A and B
                        ' give " A , B".
                        If List_HavaleArray.Length > 0 Then
                            For i As Integer = 0 To List_HavaleArray.Length - 1 Step 1
                                If List_HavaleArray(i).Type_number = If(String.IsNullOrEmpty(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value), 0, Trim(DGV.Item("Cln_IdFactor", DGV.CurrentRow.Index).Value)) Then
                                    Dt_List_Havale.Rows.Add(List_HavaleArray(i).Id, List_HavaleArray(i).Idbank, List_HavaleArray(i).IdMoeinBank, List_HavaleArray(i).IdMoeinPeople, List_HavaleArray(i).FollowUpId, List_HavaleArray(i).MonHavaleh, List_HavaleArray(i).Nam, List_HavaleArray(i).IdSanad, List_HavaleArray(i).Type_R, List_HavaleArray(i).HavalehDesc, List_HavaleArray(i).Type_number, List_HavaleArray(i).Namepos, List_HavaleArray(i).Idpos)
                                    DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value = If(DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value <> "",
                                                                               DGV.Item("Cln_NameBankHavaleh", DGV.CurrentRow.Index).Value + " , ",
                                                                             " ") &
                                                                             List_HavaleArray(i).Nam
                                End If
                            Next
                            ' The array is emptied once its entries are back in the table.
                            Array.Resize(List_HavaleArray, 0)

                        End If
                    End If
                End If
            End Using

            DGV.EndEdit()
            ' RowNumber must point at this row before CalculateRow runs, because CalculateRow
            ' reads only RowNumber.
            RowNumber = DGV.CurrentRow.Index
            Call CalculateRow()
            GetLabelMon()

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonChk").Index Then
            e.Handled = True
            Get_Date_Sodoor = ""
            ' Get_Date_Sodoor is set to the form's current date text before the cheque dialog
            ' opens.
            Get_Date_Sodoor = FarsiDate1.ThisText
            Using Getcheck As New Recive_Check
                Getcheck.LName.Text = DGV.Item("Cln_PeopleName", DGV.CurrentRow.Index).Value
                Getcheck.LIdname.Text = DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value
                ' A row with no Cln_IdSanad, or with "0", gets a new one from CreateSanad, so the
                ' cheque dialog always receives a document id in LFac.
                If String.IsNullOrEmpty(DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value) Or DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value = "0" Then DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value = CreateSanad()
                Getcheck.LFac.Text = DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value
                Getcheck.LState.Text = 12
                Getcheck.ShowDialog()
                If LEdit.Text = "1" Then BtnCancle.Enabled = False
                ' The paid total is stored without commas.
                DGV.Item("Cln_MonChk", DGV.CurrentRow.Index).Value = Getcheck.TxtallmoneyPay.Text.Replace(",", "")
                ' A slash in TxtRasChk is read as the decimal point and the value is floored:
                ' "12/7" gives 12.
                RasCheque = Math.Floor(CDbl(Getcheck.TxtRasChk.Text.Replace("/", ".")))
                If Not AllowChangeCashDiscount Then

                    Dim Cheque_tmp As Decimal = 0
                    Dim Cash As Decimal = 0
                    ' RasCheque is passed as the cheque figure unless Cln_TypeResid equals the
                    ' literal shown; a Nothing type also passes it.
                    Dim Cheque As Decimal = CDec(If(DGV.Item("Cln_TypeResid", RowNumber).Value Is Nothing, RasCheque, If(DGV.Item("Cln_TypeResid", RowNumber).Value <> "نقد", RasCheque, 0)))
                    Dim Discount_s As Decimal = MonForLimitAutomaticDiscount(Cheque_tmp, Cash, Cheque,
                                                                                                  DGV.Item("Cln_IdPeople", DGV.CurrentRow.Index).Value, SUBDAY(FarsiDate1.ThisText, ExitDateFactor))

                    ' Same percentage rule as the other branch: Discount_s percent of
                    ' Cln_SellKhales, rounded to 2 places.
                    DGV.Item("Cln_MonDiscount", DGV.CurrentRow.Index).Value = Math.Round(Convert.ToDouble(Discount_s) * CDbl(DGV.Item("Cln_SellKhales", DGV.CurrentRow.Index).Value) / 100, 2)
                    DGV.Item("Cln_DarsadDiscount", DGV.CurrentRow.Index).Value = Discount_s

                    disableDiscountCell(Discount_s > 0, DGV.CurrentRow.Index, "تخفیفات چک")

                End If
            End Using
            DGV.EndEdit()
            RowNumber = DGV.CurrentRow.Index
            Call CalculateRow()
            GetLabelMon()
        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_BoxName").Index Then
            e.Handled = True
            Using FrmG As New Box_List
                FrmG.ShowDialog()
            End Using
            DGV.Focus()
            ' Tmp_Namkala and IdKala are shared fields read after Box_List closes. An empty
            ' Tmp_Namkala leaves the box cells unchanged.
            If Tmp_Namkala <> "" Then
                DGV.Item("Cln_BoxName", DGV.CurrentRow.Index).Value = Tmp_Namkala
                DGV.Item("Cln_IdBox", DGV.CurrentRow.Index).Value = IdKala
            End If
            ' This branch does not call CalculateRow, because no amount column changes.
            DGV.EndEdit()
        End If
    End Sub
    '------------------------------------Functions---------------------------------------------
    Private Sub CalculateRow()
        ' Recomputes the totals of the row at RowNumber.
        Try
            Dim sum As Decimal = 0D
            ' DBNull or Nothing cells count as 0. Example: cash 100, Cln_MonHavaleh 200, discount
            ' 5 and cheque 50 give a sum of 355.
            sum = If(DGV.Item("Cln_MonCash", RowNumber).Value Is DBNull.Value OrElse DGV.Item("Cln_MonCash", RowNumber).Value Is Nothing, 0, CDbl(DGV.Item("Cln_MonCash", RowNumber).Value)) +
                (If(DGV.Item("Cln_MonHavaleh", RowNumber).Value Is DBNull.Value OrElse DGV.Item("Cln_MonHavaleh", RowNumber).Value Is Nothing, 0, CDbl(DGV.Item("Cln_MonHavaleh", RowNumber).Value)) +
                If(DGV.Item("Cln_MonDiscount", RowNumber).Value Is DBNull.Value OrElse DGV.Item("Cln_MonDiscount", RowNumber).Value Is Nothing, 0, CDbl(DGV.Item("Cln_MonDiscount", RowNumber).Value))) +
                If(DGV.Item("Cln_MonChk", RowNumber).Value Is DBNull.Value OrElse DGV.Item("Cln_MonChk", RowNumber).Value Is Nothing, 0, CDbl(DGV.Item("Cln_MonChk", RowNumber).Value))
            ' With LEdit at "0" the sum is stored grouped and rounded to a whole number (1234.6
            ' becomes "1,235"), otherwise as the raw decimal.
            If LEdit.Text = "0" Then
                DGV.Item("Cln_SumMonGet", RowNumber).Value = Format(Val(sum), "###,###,###")
            Else
                DGV.Item("Cln_SumMonGet", RowNumber).Value = sum
            End If
            ' Any slash in Cln_Remain becomes a dot before the sum is subtracted: a remain of
            ' "1000" with a sum of 355 gives a Cln_Mandeh of 645.
            DGV.Item("Cln_Mandeh", RowNumber).Value = Val(Decimal.Subtract(DGV.Item("Cln_Remain", RowNumber).Value.ToString().Replace("/", "."), sum))

        Catch ex As Exception

        End Try
    End Sub

End Class
