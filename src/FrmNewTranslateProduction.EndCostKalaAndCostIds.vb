' Builds a cost-price report for the product selected in a grid and handles the extra-cost box of
' the production transfer form. The SQL in EndCostKala returns one stock row per product and
' warehouse. Those rows are totalled into a single entry of the shared
' PublicFunction.FifoCostKalaArray, which FrmEndCostKala reads when it is shown. GetDefaultValue
' preselects the source warehouse and the next manual code from the newest transfer document. The
' txtIdCost handlers collect charges through FrmShowOtherCharge and spread them over the unit
' price of row 0 of DGV2. Each old sum is passed to CalcFeBeforCost before it is replaced, and
' each new sum is passed to CalcFeAfterCost.
Imports System.Data.SqlClient
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

 
    ''' <summary>EndCostKala for the product grid DGV2.</summary>
    Private Sub EndCostKala2()
        ' The shared routine needs only a grid and the name of its code column, so this wrapper
        ' just passes DGV2 and Cln_Code2.
        EndCostKala(DGV2, "Cln_Code2")
    End Sub

    ''' <summary>The cost lots of the current item of Grid (its product id in column CodeCol) in FrmEndCostKala.</summary>
    Private Sub EndCostKala(ByVal Grid As DataGridView, ByVal CodeCol As String)
        ' Committing the pending edit first means the code read below is what the user typed, not
        ' the cell's value from before editing.
        Grid.EndEdit()
        ' An empty grid is rejected before CurrentRow is read at all.
        If Grid.RowCount < 1 Then
            MessageBox.Show("هیچ کالایی جهت گزارش قیمت تمام شده کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' DBNull is tested on its own because CStr on DBNull.Value raises an exception, so the
        ' empty-string check below could not catch it.
        If Grid.Item(CodeCol, Grid.CurrentRow.Index).Value Is DBNull.Value Then
            MessageBox.Show("کالایی جهت گزارش قیمت تمام شده کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If CStr(Grid.Item(CodeCol, Grid.CurrentRow.Index).Value) = "" Then
            MessageBox.Show("کالایی جهت گزارش قیمت تمام شده کالاانتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Users who are barred from purchase prices get the message and no query is sent.
        If PublicFunction.DoNotShowFeBuy Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim imin As Integer
        Dim sBrowse As String = ""
        Dim A As New DataSet
        ' Per product and warehouse row, KolCount and JozCount are signed sums rounded to 2
        ' places. Opening stock, inbound transfers, purchases with Stat 0 and sales returns add.
        ' Outbound transfers, sales with Stat 3, purchase returns and damages subtract. For
        ' example, opening 10, bought 5, sold 3 and sent out 2 gives 10. A user with no
        ' Define_UserRAnbar rows sees every warehouse whose SetDeActiv is 'False'. Otherwise only
        ' warehouses listed in Define_UserRPAnbar are kept. The product id goes through CLng, so a
        ' non-numeric code raises an exception before any query runs.
        sBrowse = "IF ( SELECT COUNT(IdUser) FROM Define_UserRAnbar WHERE IdUser = " & PublicFunction.Id_User & " ) = 0 " & _
 "SELECT DISTINCT * FROM ( SELECT AllKalaAnbar.* ,isnull(( SELECT Darsad_Added = ( SELECT TOP 1 s14 FROM settingprogram ) FROM Define_AddedValue WHERE IdKala = AllKalaAnbar.Id ), 0) AS AddedValue ,isnull(( SELECT DarsadDisc FROM Define_KalaSpecialDisc WHERE IdKala = AllKalaAnbar.Id ), 0) AS SpecialDarsadDisc ,KolCount = ( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllKolCount ) ,JozCount = ( SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllJozCount ) FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,SetDeActiv ,Define_Anbar.ID AS Idanbar FROM ( SELECT Define_Kala.Id ,Define_Kala.Ex_Date ,Define_Kala.Nam ,Define_Kala.DK ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Cashing ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE Define_Kala.Activ = 'False' and Define_Kala.Id=" & CLng(Grid.Item(CodeCol, Grid.CurrentRow.Index).Value) & " ) AS AllKala ,Define_Anbar WHERE SetDeActiv = 'False' ) AS AllKalaAnbar ) AS AllKalaAnbar2 ORDER BY NamOne ,NamTwo ,Nam ,NamAnbar " & _
"ELSE " & _
"SELECT * " & _
    "FROM ( " & _
        "SELECT AllKalaAnbar.* " & _
            ",isnull(( " & _
                    "SELECT Darsad_Added = ( " & _
                            "SELECT TOP 1 s14 " & _
                            "FROM settingprogram " & _
                            ") " & _
                    "FROM Define_AddedValue " & _
                    "WHERE IdKala = AllKalaAnbar.Id " & _
                    "), 0) AS AddedValue " & _
            ",isnull(( " & _
                    "SELECT DarsadDisc " & _
                    "FROM Define_KalaSpecialDisc " & _
                    "WHERE IdKala = AllKalaAnbar.Id " & _
                    "), 0) AS SpecialDarsadDisc " & _
            ",KolCount = ( " & _
                "SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) " & _
                "FROM ( " & _
                    "SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount " & _
                    "FROM Define_PrimaryKala " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdOneAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdTwoAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount " & _
                    "FROM KalaFactorBuy INNER JOIN ListFactorBuy " & _
                        "ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                    "WHERE ( KalaFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Stat = 0 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount " & _
                    "FROM KalaFactorBackSell INNER JOIN ListFactorBackSell " & _
                        "ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                    "WHERE ( KalaFactorBackSell.Activ = 1 " & _
                            "AND ListFactorBackSell.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorSell INNER JOIN ListFactorSell " & _
                        "ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                    "WHERE ( KalaFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Stat = 3 ) " & _
                    "AND IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy " & _
                        "ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 " & _
                            "AND listFactorBackBuy.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorDamage INNER JOIN listFactorDamage " & _
                        "ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 " & _
                            "AND ListFactorDamage.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    ") AS AllKolCount " & _
            ") " & _
            ",JozCount = ( " & _
                "SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) " & _
                "FROM ( " & _
                    "SELECT ISNULL(SUM(Count_joz), 0) AS JozCount " & _
                    "FROM Define_PrimaryKala " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdOneAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdTwoAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBuy INNER JOIN ListFactorBuy " & _
                        "ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                    "WHERE ( KalaFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Stat = 0 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBackSell INNER JOIN ListFactorBackSell " & _
                        "ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                    "WHERE ( KalaFactorBackSell.Activ = 1 " & _
                            "AND ListFactorBackSell.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorSell INNER JOIN ListFactorSell " & _
                        "ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                    "WHERE ( KalaFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Stat = 3 ) " & _
                    "AND IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy " & _
                        "ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 " & _
                            "AND listFactorBackBuy.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorDamage INNER JOIN listFactorDamage " & _
                        "ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 " & _
                            "AND ListFactorDamage.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    ") AS AllJozCount " & _
            ") " & _
        "FROM ( " & _
            "SELECT AllKala.* " & _
                    ",Define_Anbar.nam AS NamAnbar " & _
                    ",Define_Anbar.ID AS Idanbar " & _
                    "FROM ( " & _
                            "SELECT Define_Kala.Id " & _
                            ",Define_Kala.Ex_Date " & _
                            ",Define_Kala.Nam " & _
                            ",Define_Kala.DK " & _
                            ",Define_Kala.DK_JOZ " & _
                            ",Define_Kala.DK_KOL " & _
                            ",Define_Kala.Cashing " & _
                            ",Define_OneGroup.NamOne " & _
                            ",Define_TwoGroup.NamTwo " & _
                            ",Define_Vahed.Nam AS Vahed " & _
                        "FROM Define_Kala INNER JOIN Define_OneGroup " & _
                            "ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup " & _
                            "ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id " & _
                                "AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed " & _
                            "ON Define_Kala.IdVahed = Define_Vahed.Id " & _
                        "WHERE " & _
                            "Define_Kala.Activ = 'False' and Define_Kala.Id=" & CLng(Grid.Item(CodeCol, Grid.CurrentRow.Index).Value) & " " & _
                        ") AS AllKala " & _
              ",Define_Anbar " & _
        ") AS AllKalaAnbar " & _
    "WHERE Idanbar IN ( " & _
                        "SELECT IDA FROM Define_UserRPAnbar WHERE IdUser = " & PublicFunction.Id_User & " " & _
                        ") " & _
        ") AS AllKalaAnbar2 ORDER BY NamOne ,NamTwo ,Nam ,NamAnbar"
        ' The adapter opens and closes the connection itself. The result table is named
        ' Define_Kala, and that name is how the loop below finds it.
        Using da As New SqlDataAdapter(sBrowse, PublicFunction.DataSource)
            da.Fill(A, "Define_Kala")
        End Using
        ' The shared array is emptied before the report form is created, so no entry from an
        ' earlier report is left for it.
        Array.Resize(PublicFunction.FifoCostKalaArray, 0)
        Using frm As New FrmEndCostKala
            ' Passing the code through CLng normalises the label text, so a cell holding "0042"
            ' shows as 42.
            frm.Lidkala.Text = CStr(CLng(Grid.Item(CodeCol, Grid.CurrentRow.Index).Value))
            Array.Resize(PublicFunction.FifoCostKalaArray, 0)
            Try
                ' The report gets exactly one entry: IdFactor 0, the product id, the date from
                ' GetDate(0), and, after the loop, a unit kind and a quantity.
                Array.Resize(PublicFunction.FifoCostKalaArray, 1)
                PublicFunction.FifoCostKalaArray(0).IdFactor = 0
                PublicFunction.FifoCostKalaArray(0).idkala = CLng(Grid.Item(CodeCol, Grid.CurrentRow.Index).Value)
                PublicFunction.FifoCostKalaArray(0).dat = PublicFunction.GetDate(0)
                ' TKol and TJoz total the stock across all returned warehouses, in whole units and
                ' in parts.
                Dim TKol As Double = 0, TJoz As Double = 0
                For RoWKalaCount As Integer = 0 To A.Tables("Define_Kala").Rows.Count - 1
                    TJoz = TJoz + A.Tables("Define_Kala").Rows(RoWKalaCount)("jozcount")
                    ' For DK products, kolcount is rebuilt from parts as jozcount / dk_joz rounded
                    ' to 2 places, and the query's value in the table is overwritten. For example,
                    ' 25 parts with dk_joz 12 gives 2.08.
                    If A.Tables("Define_Kala").Rows(RoWKalaCount)("DK") = True Then
                        A.Tables("Define_Kala").Rows(RoWKalaCount)("kolcount") = Math.Round(A.Tables("Define_Kala").Rows(RoWKalaCount)("jozcount") / A.Tables("Define_Kala").Rows(RoWKalaCount)("dk_joz"), 2)
                    End If
                    TKol = TKol + A.Tables("Define_Kala").Rows(RoWKalaCount)("kolcount")
                Next
                ' imin is never assigned here, so the JOZ or KOL choice always comes from the
                ' first returned row. If no rows come back, this throws and the catch clears the
                ' entry without opening the report.
                If A.Tables("Define_Kala").Rows(imin)("DK") = True Then
                    ' DK products are reported in parts: two warehouses holding 4 and 6 parts give
                    ' JOZ with co 10. Other products use the whole-unit total as KOL.
                    PublicFunction.FifoCostKalaArray(0).str = "JOZ"
                    PublicFunction.FifoCostKalaArray(0).co = TJoz
                Else
                    PublicFunction.FifoCostKalaArray(0).str = "KOL"
                    PublicFunction.FifoCostKalaArray(0).co = TKol
                End If
                ' FSELL and type are always 0 for this entry; only str and co depend on the data.
                PublicFunction.FifoCostKalaArray(0).FSELL = 0
                PublicFunction.FifoCostKalaArray(0).type = 0
            Catch ex As Exception
                ' On any failure the array is emptied so no half-built entry is left for other
                ' forms. The error is logged with the form name and method, and the method returns
                ' without opening the report.
                Array.Resize(PublicFunction.FifoCostKalaArray, 0)
                PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Name, "EndCostKala")
                Exit Sub
            End Try
            ' The report opens only when the totals were built.
            frm.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' The query reads every transfer document newest Id first, and only the first row is used. The
    ''' subquery turns a NULL ManualCode into 0, so a document with no code leads to 1 as the next
    ''' code. Any exception is swallowed, which leaves cmbFromAnbar and txtManualCode as they were.
    ''' </summary>
    Private Sub GetDefaultValue()
        Try
            Dim dtB As New DataTable
            Using DA As New SqlDataAdapter("Select IdOneAnbar,ManualCode=(Select top 1 isnull(tps.ManualCode,0) From Translate_ProductionAnbar_Sanad tps where tps.Id=Translate_ProductionAnbar_Sanad.Id) From Translate_ProductionAnbar_Sanad Order By Id desc", PublicFunction.DataSource)
                DA.Fill(dtB)
            End Using
            If dtB.Rows.Count > 0 Then
                ' The manual code is filled only when the latest document has a source warehouse.
                If dtB.Rows(0)("IdOneAnbar") IsNot DBNull.Value Then
                    cmbFromAnbar.SelectedValue = dtB.Rows(0)("IdOneAnbar")
                    If IsNumeric(dtB.Rows(0)("ManualCode")) Then
                        ' The addition is late bound on the cell value: a stored 41 puts 42 in the
                        ' box.
                        txtManualCode.Text = dtB.Rows(0)("ManualCode") + 1
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Enter moves focus to the save button. Delete removes the applied charge. GetKey then runs
    ''' for every key, including these two.
    ''' </summary>
    Private Sub txtIdCost_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdCost.KeyDown

        If e.KeyCode = Keys.Enter Then
            Btnsave.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            ' CalcFeBeforCost must get the current sum before txtSumCost is zeroed on the next
            ' line, otherwise it would receive 0.
            txtIdCost.Text = ""
            CalcFeBeforCost(txtSumCost.Text)
            txtSumCost.Text = 0
        End If
        GetKey(e)
    End Sub


    ''' <summary>
    ''' Enter is left to KeyDown. Any other key opens the charge chooser instead of typing into the
    ''' box.
    ''' </summary>
    Private Sub txtIdCost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdCost.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
            Else
                ' FirstLoad is set to 0 for any non-Enter key, even when the dialog is not opened
                ' below.
                FirstLoad = 0

                ' At least two rows are needed in DGV2, counting any new-entry row, before a
                ' charge can be applied.
                If DGV2.Rows.Count <= 1 Then
                    MessageBox.Show("اطلاعاتی جهت اعمال هزینه وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV2.Focus()
                    Exit Sub
                End If

                ' The chooser is opened in multi-select mode. Its results come back through
                ' PublicFunction: AllSelectKala for checked rows, or IdKala, Tmp_Namkala and
                ' Tmp_OneGroup for a single pick.
                Using frm As New FrmShowOtherCharge
                    frm.ChkAll.Visible = True
                    frm.DGV2.Columns("Cln_Select").Visible = True
                    frm.ShowDialog()
                    ' Marking the key handled keeps the typed character out of txtIdCost.
                    e.Handled = True
                    txtIdCost.Focus()
                    If PublicFunction.AllSelectKala.Length > 0 Then
                        txtIdCost.Text = ""
                        ' The previously applied sum is backed out of row 0 before the box is
                        ' overwritten. The check skips that call when nothing was applied.
                        If CDec(txtSumCost.Text) > 0 Then
                            CalcFeBeforCost(txtSumCost.Text)
                        End If
                        txtSumCost.Text = "0"
                        ' Ids are joined with a leading dash that is then dropped, and their
                        ' OneGroup amounts are summed. For example, ids 3 and 7 with 1500 and 2500
                        ' give "3-7" and 4000.
                        For I As Integer = 0 To PublicFunction.AllSelectKala.Length - 1
                            txtIdCost.Text += "-" + CStr(PublicFunction.AllSelectKala(I).IdKala)
                            txtSumCost.Text = CDec(txtSumCost.Text) + CDec(PublicFunction.AllSelectKala(I).OneGroup)
                        Next
                        txtIdCost.Text = txtIdCost.Text.Substring(1)

                        ' The plain total is reformatted with group separators, so 4000 shows as
                        ' "4,000".
                        txtSumCost.Text = Format(Val(txtSumCost.Text), "###,###,##0")
                        ' A zero total leaves the unit price untouched.
                        If CDec(txtSumCost.Text) > 0 Then
                            CalcFeAfterCost(txtSumCost.Text)
                        End If
                    ElseIf PublicFunction.Tmp_Namkala.Length > 0 Then
                        txtIdCost.Text = ""
                        If CDec(txtSumCost.Text) > 0 Then
                            CalcFeBeforCost(txtSumCost.Text)
                        End If
                        txtSumCost.Text = "0"
                        txtIdCost.Text = PublicFunction.IdKala
                        txtSumCost.Text = Format(Val(PublicFunction.Tmp_OneGroup), "###,###,##0")
                        If CDec(txtSumCost.Text) > 0 Then
                            CalcFeAfterCost(txtSumCost.Text)
                        End If
                    End If
                    ' calcMon runs after either branch, and also when the dialog returned nothing.
                    calcMon()
                End Using

            End If
        Catch ex As Exception
            ' On any error the charge is removed as a whole: the id is cleared, the applied sum is
            ' backed out, and the sum is reset to "0".
            txtIdCost.Text = ""
            If CDec(txtSumCost.Text) > 0 Then
                CalcFeBeforCost(txtSumCost.Text)
            End If
            txtSumCost.Text = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Only row 0 of DGV2 changes. The charge is shared per part, as mon / Cln_AllJoz2, and added
    ''' to the unit price; the line amount is then recomputed. For example, a price of 1,000, mon
    ''' 4,000 and AllJoz 8 give a price of 1,500 and an amount of 12,000. The "###,###,###" format
    ''' rounds both to whole numbers. Errors are logged, not raised.
    ''' </summary>
    Private Sub CalcFeAfterCost(mon As Decimal)
        Try
            DGV2.Item("Cln_Fe2", 0).Value = Format(Val(CDec(DGV2.Item("Cln_Fe2", 0).Value) + (mon / DGV2.Item("Cln_AllJoz2", 0).Value)), "###,###,###")
            ' Slashes in the cell text are turned into dots before conversion, so values written
            ' with "/" as the decimal mark still parse. The amount uses the price just written,
            ' not the old one.
            DGV2.Item("Cln_Mon2", 0).Value = Format(Val(CDbl(DGV2.Item("Cln_Fe2", 0).Value.ToString.Replace("/", ".")) * Convert.ToDouble(CDec(DGV2.Item("Cln_AllJoz2", 0).Value.ToString.Replace("/", ".")))), "###,###,###")
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Name, "CalcFeAfterCost")
        End Try
    End Sub


End Class
