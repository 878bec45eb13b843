' Recalculates one product row's cost and its five selling-price levels in the grid DGV as the
' user types into the txt_dgv edit box, touching only the grid's current row. txt_dgv_TextChanged
' first checks that the row has a name, then picks a branch by the current column. A percentage
' cell sets its paired price, and a price cell works back to its paired percentage. The buy,
' packaging and final-cost cells rebalance one another and rebuild all five prices, and every
' derived price passes through RoundUpToFive. Each assignment that changes txt_dgv.Text raises
' TextChanged again, so the handler re-enters on its own normalised text before the outer call
' continues.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports SSP1126.PcPos

Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form


    ''' <summary>Rounds a price up to the next multiple of five (a last digit of 0 or 5 is kept).</summary>
    Private Shared Function RoundUpToFive(ByVal V As Object) As Object
        ' Mod 10 gives the last digit. 120 stays 120, 123 gives Floor(12.3) × 10 + 5 = 125, and
        ' 127 gives 120 + 10 = 130. Fractions take the same test, so 121.4 has a remainder of 1.4
        ' and becomes 125.
        Return If(((V Mod 10) = 0 Or (V Mod 10) = 5), V, If(V Mod 10 < 5, (Math.Floor(CDbl(V) / 10) * 10) + 5, (Math.Floor(CDbl(V) / 10) * 10) + 10))
    End Function

    ''' <summary>
    ''' Runs on every edit of txt_dgv and reads and writes only cells of DGV.CurrentRow, so the
    ''' current row and DGV.CurrentCell must be set before text arrives. The percentage columns
    ''' ClnDarsad1, ClnDarsad2, ClnDarsad3, Clndarsad4 and ClnDarsad5 pair in that order with
    ''' Cln_Cost, Cln_BCost, Cln_EndCost, Cln_CostLevel_4 and Cln_CostLevel_5. Cln_CostFinal is the
    ''' base for all five pairs.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged


        ' Any exception, such as a missing current row or a cell value CDbl cannot convert, is
        ' caught by the empty Catch and ends the handler without a message. Cells already written
        ' earlier in the same pass keep their new values.
        Try
            ' A row with no Cln_Name, whether DBNull or an empty string, accepts no input: the box
            ' is emptied and the grid is left unchanged. Clearing raises the event again, which
            ' lands here and stops.
            If DGV("Cln_Name", DGV.CurrentRow.Index).Value Is DBNull.Value Then
                txt_dgv.Clear()
                Exit Sub
            End If
            If DGV("Cln_Name", DGV.CurrentRow.Index).Value = "" Then
                txt_dgv.Clear()
                Exit Sub
            End If
            ' Empty input in any column except the free-text ClnCostDesc becomes 0. SelectAll
            ' highlights it so the next keystroke replaces the zero instead of appending to it.
            ' Setting the text re-enters the handler with "0", and that inner run updates the
            ' grid, so this pass exits.
            If txt_dgv.Text.Trim = "" And Not DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnCostDesc").Index Then
                txt_dgv.Text = 0
                txt_dgv.SelectAll()
                Exit Sub
            End If
            ' Text that PublicFunction.CheckDigit rejects is forced to 0 in every numeric column.
            ' ClnCostDesc is exempt, so descriptions pass through and match none of the branches
            ' below.
            If Not PublicFunction.CheckDigit(txt_dgv.Text) And Not DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnCostDesc").Index Then
                txt_dgv.Text = 0
            End If
            ' Percentage branches: each of the five runs the same steps, reading the percentage
            ' from the box and writing only its paired price cell.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnDarsad1").Index Then
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                ' A negative percentage is clamped to 0, which the next test then turns into a
                ' price of 0 rather than a price below cost.
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0

                ' Comparing the text with the number 0 converts the text to a number, so both "0"
                ' and "0.0" take this branch.
                If txt_dgv.Text = 0 Then
                    DGV("Cln_Cost", DGV.CurrentRow.Index).Value = 0
                Else

                    ' Price = CostFinal + CostFinal × percent / 100. With Cln_CostFinal at 1000
                    ' and 12.3 typed, 1000 × 12.3 / 100 + 1000 = 1123.
                    DGV("Cln_Cost", DGV.CurrentRow.Index).Value = ((DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value * txt_dgv.Text) / 100) + DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value
                    ' The result is rounded up to a multiple of five, so 1123 is stored as 1125.
                    ' An empty value is stored as 0 instead of being rounded.
                    DGV("Cln_Cost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Cln_Cost", DGV.CurrentRow.Index).Value), 0, RoundUpToFive(DGV("Cln_Cost", DGV.CurrentRow.Index).Value))

                End If

            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnDarsad2").Index Then
                ' Same steps as ClnDarsad1, but the result goes to Cln_BCost. With CostFinal 2000
                ' and 7 typed, 2000 × 7 / 100 + 2000 = 2140, which already ends in 0 and is kept.
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0
                If txt_dgv.Text = 0 Then
                    DGV("Cln_BCost", DGV.CurrentRow.Index).Value = 0
                Else

                    DGV("Cln_BCost", DGV.CurrentRow.Index).Value = ((DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value * txt_dgv.Text) / 100) + DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value
                    DGV("Cln_BCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Cln_BCost", DGV.CurrentRow.Index).Value), 0, RoundUpToFive(DGV("Cln_BCost", DGV.CurrentRow.Index).Value))
                End If

            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnDarsad3").Index Then
                ' ClnDarsad3 drives Cln_EndCost with the same markup formula and the same handling
                ' of zero and negative input.
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0
                If txt_dgv.Text = 0 Then
                    DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = 0
                Else

                    DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = ((DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value * txt_dgv.Text) / 100) + DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value
                    ' Example: CostFinal 999 at 10 percent gives 999 × 10 / 100 + 999 = 1098.9.
                    ' Its remainder by Mod is 8.9, above 5, so 1100 is stored.
                    DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Cln_EndCost", DGV.CurrentRow.Index).Value), 0, RoundUpToFive(DGV("Cln_EndCost", DGV.CurrentRow.Index).Value))
                End If

            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Clndarsad4").Index Then
                ' Clndarsad4 is spelt with a lower-case d as it stands, and it pairs with
                ' Cln_CostLevel_4. Its steps match the other percentage branches.
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0

                If txt_dgv.Text = 0 Then
                    DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = 0
                Else
                    ' Level 4 is marked up from Cln_CostFinal, not from the level-3 price, so the
                    ' five levels are independent markups of one cost.
                    DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = ((DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value * txt_dgv.Text) / 100) + DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value
                    DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value), 0, RoundUpToFive(DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value))
                End If

            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnDarsad5").Index Then
                ' ClnDarsad5 pairs with Cln_CostLevel_5 and is the last of the five percentage
                ' branches.
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0
                ' Zero percent stores 0 rather than CostFinal itself, so a level left at zero
                ' percent reads as 0, not as the bare cost.
                If txt_dgv.Text = 0 Then
                    DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = 0
                Else
                    DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = ((DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value * txt_dgv.Text) / 100) + DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value
                    DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value), 0, RoundUpToFive(DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value))
                End If


            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Cost").Index Then
                ' Price branches: the typed price is the input, and the paired percentage is
                ' derived from it. Input is checked with PublicFunction.CheckDigitWithOutpoint
                ' rather than CheckDigit, and text that fails becomes 0.
                If Not PublicFunction.CheckDigitWithOutpoint(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If

                ' A negative price becomes 0. The percentage then also comes out as 0, because any
                ' ratio at or below zero is stored as 0.
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0


                ' Text longer than three characters is regrouped with thousands separators: commas
                ' are stripped, Val reads the number and "###,###,###" rewrites it, so 12345 shows
                ' as 12,345 and any fraction is rounded away. A value of 0, such as "0000",
                ' formats as an empty string, which the empty-input check turns back into 0 on
                ' re-entry. Shorter text goes through CDbl, so forms such as 007 settle as 7.
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    ' SendKeys queues an End keystroke so the caret finishes after the last digit
                    ' of the reformatted text. Send does not wait, so the key is handled after
                    ' this handler returns.
                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If
                ' Percent = round((price − CostFinal) / CostFinal × 100, 3). A CostFinal of 0 is
                ' replaced by 1 to avoid dividing by zero, and results of 0 or below are stored as
                ' 0. A price of 1150 over a CostFinal of 1000 gives 15, a price of 900 gives −10
                ' and is stored as 0, and with CostFinal 0 a price of 50 gives 5000.
                DGV("ClnDarsad1", DGV.CurrentRow.Index).Value = If(Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3) <= 0, 0, Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3))

            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_BCost").Index Then
                ' Cln_BCost follows the same pattern, and its derived percentage goes back to
                ' ClnDarsad2.
                If Not PublicFunction.CheckDigitWithOutpoint(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If


                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' The ratio is computed twice inside the If, once for the sign test and once for
                ' the stored value. Both use the same text and CostFinal, so they agree. A price
                ' of 1234 over 1000 gives 23.4.
                DGV("ClnDarsad2", DGV.CurrentRow.Index).Value = If(Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3) <= 0, 0, Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3))
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_EndCost").Index Then
                ' Cln_EndCost feeds ClnDarsad3 through the same validation, regrouping and
                ' back-calculation.
                If Not PublicFunction.CheckDigitWithOutpoint(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0

                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' Rounding to three decimals keeps small markups visible: CostFinal 3000 with a
                ' price of 3001 gives 0.0333… and stores 0.033.
                DGV("ClnDarsad3", DGV.CurrentRow.Index).Value = If(Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3) <= 0, 0, Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3))
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_CostLevel_4").Index Then
                ' Cln_CostLevel_4 feeds Clndarsad4 in the same way.
                If Not PublicFunction.CheckDigitWithOutpoint(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0

                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' A price that RoundUpToFive has raised does not give back the percentage that
                ' produced it. CostFinal 1000 at 12.3 percent stores 1125, and typing 1125 here
                ' gives 12.5.
                DGV("Clndarsad4", DGV.CurrentRow.Index).Value = If(Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3) <= 0, 0, Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3))
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_CostLevel_5").Index Then
                ' Cln_CostLevel_5 feeds ClnDarsad5, the last of the price-to-percentage branches.
                If Not PublicFunction.CheckDigitWithOutpoint(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0


                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                DGV("ClnDarsad5", DGV.CurrentRow.Index).Value = If(Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3) <= 0, 0, Math.Round(((CDbl(txt_dgv.Text) - CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) / If(CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value) = 0, 1, CDbl(DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value)) * 100), 3))
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Buy_Bazar").Index Then


                ' Buy-price branch: it has no CheckDigit step of its own and relies on the general
                ' check above. The text is regrouped the same way as in the price columns.
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' Cln_CostFinal is rebuilt as the buy price plus Cln_PackagingCost, with a DBNull
                ' packaging cost counted as 0. For example, 900 + 100 = 1000.
                DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value = CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))
                ' Each price is recomputed from buy + packaging rather than read back from
                ' Cln_CostFinal, and its own percentage is applied. An empty or "0" percentage
                ' gives a price of 0. With buy 900, packaging 100 and ClnDarsad1 at 12, 1000 × 12
                ' / 100 + 1000 = 1120.
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad1", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value)))))
                ' Rounding here skips the empty check used in the percentage branches, because the
                ' line above writes either 0 or a computed number.
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_Cost", DGV.CurrentRow.Index).Value)
                ' Cln_BCost is rebuilt from ClnDarsad2 with the same formula and base.
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad2", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_BCost", DGV.CurrentRow.Index).Value)
                ' Levels three to five repeat the pattern with ClnDarsad3, Clndarsad4 and
                ' ClnDarsad5. Each percentage is read from its own cell, so editing the buy price
                ' changes the prices but never a percentage.
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad3", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_EndCost", DGV.CurrentRow.Index).Value)

                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) Or DGV("Clndarsad4", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))) * CDbl(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value)
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad5", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value)


            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_PackagingCost").Index Then


                ' Packaging-cost branch: the text is regrouped like the other numeric entries. The
                ' rebuild then matches the buy-price branch with the two addends swapped.
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' Packaging 150 with a buy price of 850 gives a CostFinal of 1000, and a DBNull
                ' buy price counts as 0.
                DGV("Cln_CostFinal", DGV.CurrentRow.Index).Value = CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))
                ' Prices again use the freshly summed cost. ClnDarsad1 at 5 on a cost of 1000
                ' gives 1050, which ends in 0 and is kept as it is.
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad1", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_Cost", DGV.CurrentRow.Index).Value)
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad2", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_BCost", DGV.CurrentRow.Index).Value)
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad3", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_EndCost", DGV.CurrentRow.Index).Value)

                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) Or DGV("Clndarsad4", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))) * CDbl(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value)
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad5", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value))) * CDbl(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) / 100) + ((CDbl(txt_dgv.Text) + If(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value)))))
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value)


            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_CostFinal").Index Then

                ' Final-cost branch: typing the total directly works backwards, so the buy price
                ' is derived instead of the total.
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If

                ' Cln_Buy_Bazar = CostFinal − packaging, with a DBNull packaging cost counted as
                ' 0. A CostFinal of 1000 with packaging 120 leaves 880, and the packaging cell
                ' itself is not changed.
                DGV("Cln_Buy_Bazar", DGV.CurrentRow.Index).Value = CDbl(txt_dgv.Text) - If(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, CDbl(DGV("Cln_PackagingCost", DGV.CurrentRow.Index).Value))
                ' Prices are marked up from the typed CostFinal directly. With ClnDarsad1 at 8,
                ' 1000 × 8 / 100 + 1000 = 1080.
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad1", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) * CDbl(DGV("ClnDarsad1", DGV.CurrentRow.Index).Value) / 100) + CDbl(txt_dgv.Text)))
                DGV("Cln_Cost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_Cost", DGV.CurrentRow.Index).Value)
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad2", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) * CDbl(DGV("ClnDarsad2", DGV.CurrentRow.Index).Value) / 100) + CDbl(txt_dgv.Text)))
                DGV("Cln_BCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_BCost", DGV.CurrentRow.Index).Value)
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad3", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) * CDbl(DGV("ClnDarsad3", DGV.CurrentRow.Index).Value) / 100) + CDbl(txt_dgv.Text)))
                DGV("Cln_EndCost", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_EndCost", DGV.CurrentRow.Index).Value)

                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) Or DGV("Clndarsad4", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) * CDbl(DGV("Clndarsad4", DGV.CurrentRow.Index).Value) / 100) + CDbl(txt_dgv.Text)))
                DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_4", DGV.CurrentRow.Index).Value)
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = If(String.IsNullOrEmpty(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) Or DGV("ClnDarsad5", DGV.CurrentRow.Index).Value = "0", 0, ((CDbl(txt_dgv.Text) * CDbl(DGV("ClnDarsad5", DGV.CurrentRow.Index).Value) / 100) + CDbl(txt_dgv.Text)))
                DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value = RoundUpToFive(DGV("Cln_CostLevel_5", DGV.CurrentRow.Index).Value)

            End If


            ' Second pass, for the five price columns only, on text the branch above may already
            ' have regrouped. It revalidates with CheckDigit, and on failure sets 0 and exits. The
            ' assignment itself re-runs the handler with "0" before the exit.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Cost").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_BCost").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_EndCost").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_CostLevel_4").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_CostLevel_5").Index Then
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then
                    txt_dgv.Text = 0
                    Exit Sub
                End If
                ' Zero and below both become 0 here, whereas the earlier test clamped only
                ' negative values.
                If CDbl(txt_dgv.Text) <= 0 Then
                    txt_dgv.Text = 0
                End If

                ' The regrouping repeats the branch's rule: text longer than three characters gets
                ' thousands separators, and another End keystroke is queued.
                If txt_dgv.Text.Length > 3 Then
                    Dim strTmp As String = ""

                    SendKeys.Send("{end}")
                    strTmp = Format(txt_dgv.Text.Replace(",", ""), "")
                    txt_dgv.Text = Format(Val(strTmp), "###,###,###")
                Else
                    txt_dgv.Text = CType(CDbl(txt_dgv.Text), String)
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
