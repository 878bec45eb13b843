' Loads one saved production document, chosen by id, into the form: its cost summary, two grids of
' item transfer lines, and money totals for each grid. The cost query fills txtSumCost and
' txtIdCost. The same line query then runs twice against the production warehouse chosen in
' CmbToProAnbar: lines whose source warehouse differs from it fill DGV1, and lines whose
' destination differs fill DGV2. CmbToProAnbar must therefore hold a value before the call.
' ConectionBank is opened at the start and closed at the end or on error. If either line query
' returns nothing, the form closes itself.
Imports System.Data.SqlClient

Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the queries in a fixed order on one shared connection. The id is concatenated into each
    ''' SQL text, and only the warehouse filter is passed as a parameter. Any exception sends the
    ''' error text to GetError and closes the form.
    ''' </summary>
    Private Sub GetInfoSanad(ByVal id As Long)
        Try
            ' The connection is opened only from the Closed state, so a caller that already opened
            ' it can reuse it here.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Dim IdToAnbar As Long = cmbToAnbar.SelectedValue
            Dim NameToAnbar As String = cmbToAnbar.Text

            Dim dt As New DataTable
            Dim dtCost As New DataTable

            ' OUTER APPLY keeps the document row even when no cost rows exist, and yields one row
            ' per matching cost row, each repeating the document's MonCost.
            Using command As New SqlCommand("SELECT MonCost ,d.* FROM Translate_ProductionAnbar_Sanad s outer apply (select * from tbl_Production_Cost c where c.IdSanadProduction = s.Id) d where s.Id = " & id, ConectionBank)
                dtCost.Load(command.ExecuteReader)
            End Using



            If dtCost.Rows.Count > 0 Then


                ' Cost fields are filled only when the document's MonCost is positive, so a
                ' zero-cost document leaves txtSumCost and txtIdCost untouched.
                If CDec(dtCost.Rows.Item(0)("MonCost")) > 0 Then

                    ' For example, a MonCost of 1250000 is shown as "1,250,000".
                    txtSumCost.Text = Format(Val(dtCost.Rows.Item(0)("MonCost")), "###,###")
                    For i1 As Integer = 0 To dtCost.Rows.Count - 1
                        ' For cost rows with IdSanadCharge 5 and 9, this builds "-5-9" after the
                        ' existing text, and the Substring(1) below strips the leading dash to
                        ' give "5-9".
                        txtIdCost.Text &= "-" & dtCost.Rows.Item(i1)("IdSanadCharge")
                    Next
                    txtIdCost.Text = txtIdCost.Text.Substring(1)
                End If
            End If

            ' Loads the source-side lines into a DataTable so that the form-level view dv can be
            ' set from it. The local reader named dv further down is a separate variable scoped to
            ' its own Using block.
            Using command As New SqlCommand("SELECT Alldata.Id ,Kol ,Joz ,Disc ,D_date ,NamKala ,NamOne + '-' + NamTwo AS GroupKala ,OneAnbar ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,TransId ,ManualCode ,SanadDesc ,Vahed FROM ( SELECT Tranlate_Anbar.Id ,Tranlate_Anbar.IdKala ,Tranlate_Anbar.IdOneAnbar ,Tranlate_Anbar.Kol ,Tranlate_Anbar.Joz ,Tranlate_Anbar.Disc ,Tranlate_Anbar.D_date ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Anbar.nam AS OneAnbar ,Tranlate_Anbar.IdTwoAnbar ,Fe ,Mon ,Tranlate_Anbar.TransId ,ManualCode ,Translate_Anbar_Sanad.Disc AS SanadDesc ,ProductionId ,Define_Vahed.Nam as Vahed FROM Translate_Anbar_Sanad INNER JOIN Tranlate_Anbar ON Tranlate_Anbar.TransId = Translate_Anbar_Sanad.Id INNER JOIN Define_Kala ON Tranlate_Anbar.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON Define_Anbar.ID = Tranlate_Anbar.IdOneAnbar INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.id = Define_Kala.IdVahed ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.ProductionId=" & id & " and idoneanbar<>@ToProAnbar", ConectionBank)
                command.Parameters.AddWithValue("@ToProAnbar", CmbToProAnbar.SelectedValue)
                dt.Load(command.ExecuteReader)

                dv = dt.DefaultView

            End Using


            ' Runs the same query again as a forward-only reader to fill DGV1 row by row.
            Using command As New SqlCommand("SELECT Alldata.Id ,Kol ,Joz ,Disc ,D_date ,NamKala ,NamOne + '-' + NamTwo AS GroupKala ,OneAnbar ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,TransId ,ManualCode ,SanadDesc ,Vahed FROM ( SELECT Tranlate_Anbar.Id ,Tranlate_Anbar.IdKala ,Tranlate_Anbar.IdOneAnbar ,Tranlate_Anbar.Kol ,Tranlate_Anbar.Joz ,Tranlate_Anbar.Disc ,Tranlate_Anbar.D_date ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Anbar.nam AS OneAnbar ,Tranlate_Anbar.IdTwoAnbar ,Fe ,Mon ,Tranlate_Anbar.TransId ,ManualCode ,Translate_Anbar_Sanad.Disc AS SanadDesc ,ProductionId ,Define_Vahed.Nam as Vahed FROM Translate_Anbar_Sanad INNER JOIN Tranlate_Anbar ON Tranlate_Anbar.TransId = Translate_Anbar_Sanad.Id INNER JOIN Define_Kala ON Tranlate_Anbar.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON Define_Anbar.ID = Tranlate_Anbar.IdOneAnbar INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.id = Define_Kala.IdVahed ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.ProductionId=" & id & " and idoneanbar<>@ToProAnbar", ConectionBank)
                command.Parameters.AddWithValue("@ToProAnbar", CmbToProAnbar.SelectedValue)
                Dim dv As SqlDataReader = command.ExecuteReader


                ' With no source-side lines, the connection and form are closed and the method
                ' exits at once, so DGV2 and the totals are never filled.
                If Not dv.HasRows Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Me.Close()
                    Exit Sub
                Else
                    ' Turning off the new-row placeholder makes RowCount - 1 point at the row just
                    ' added rather than at the empty editing row.
                    DGV1.AllowUserToAddRows = False
                    While dv.Read
                        DGV1.Rows.Add()
                        ' The date, manual code and description are overwritten on every row, so
                        ' the form shows the values from the last line read.
                        TxtKalaDate.ThisText = dv("D_Date")
                        DGV1.Item("Cln_Id", DGV1.RowCount - 1).Value = dv("Id")

                        DGV1.Item("cln_name", DGV1.RowCount - 1).Value = dv("NamKala")
                        ' When DK is true and DK_JOZ exceeds DK_KOL, the count is derived from
                        ' Joz. For example, with DK_KOL 1, DK_JOZ 12 and Joz 30, the count is 30 *
                        ' 1 / 12 = 2.5. In every other case Kol is used directly.
                        DGV1.Item("cln_count", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(dv("DK") = True And dv("DK_JOZ") > dv("DK_KOL"), If(dv("DK_KOL") = dv("DK_JOZ"), dv("Kol"), dv("Joz") * dv("DK_KOL") / dv("DK_JOZ")), dv("Kol"))), 7)
                        DGV1.Item("Cln_Disc", DGV1.RowCount - 1).Value = dv("Disc")
                        ' VB evaluates * before Mod, so this computes (Joz * DK_KOL) Mod DK_JOZ.
                        ' With the same numbers, 30 Mod 12 = 6. When the DK condition is false,
                        ' the value is 0.
                        DGV1.Item("cln_b", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(dv("DK") = True And dv("DK_JOZ") > dv("DK_KOL"), If(dv("DK_KOL") = dv("DK_JOZ"), dv("Joz"), dv("Joz") * dv("DK_KOL") Mod dv("DK_JOZ")), 0)), 7)

                        ' Under the same DK condition, the total small-unit quantity is Joz (30 in
                        ' the example). Otherwise it is Kol.
                        DGV1.Item("Cln_AllJoz", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(dv("DK") = True And dv("DK_JOZ") > dv("DK_KOL"), dv("Joz"), dv("Kol"))), 7)

                        DGV1.Item("Cln_Code", DGV1.RowCount - 1).Value = dv("IdKala")
                        DGV1.Item("Cln_DK", DGV1.RowCount - 1).Value = dv("DK")
                        DGV1.Item("Cln_KOL", DGV1.RowCount - 1).Value = dv("DK_KOL")
                        DGV1.Item("Cln_JOZ", DGV1.RowCount - 1).Value = dv("DK_JOZ")

                        ' The raw stored Kol, Joz and both warehouse ids are kept in separate
                        ' columns next to the derived display values.
                        DGV1.Item("Cln_OldKol", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(CDec(dv("Kol")), 7)
                        DGV1.Item("Cln_OldJoz", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(CDec(dv("Joz")), 7)
                        DGV1.Item("Cln_OldOneAnbar", DGV1.RowCount - 1).Value = dv("IdOneAnbar")
                        DGV1.Item("Cln_OldTwoAnbar", DGV1.RowCount - 1).Value = dv("IdTwoAnbar")

                        DGV1.Item("Cln_Vahed1", DGV1.RowCount - 1).Value = dv("Vahed")

                        If dv("Fe") >= 0 Then
                            DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = FormatNumber(dv("Fe"), 0)
                        End If
                        DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = dv("Fe")
                        DGV1.Item("Cln_FeOLD", DGV1.RowCount - 1).Value = dv("Fe")

                        ' Cln_Mon is unlocked only while this row's amount is written and is
                        ' locked again afterwards, so the column stays read-only for the user.
                        DGV1.Columns("Cln_Mon").ReadOnly = False
                        If dv("Mon") >= 0 Then
                            DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = FormatNumber(dv("Mon"), 0)
                        End If
                        DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = dv("Mon")
                        DGV1.Columns("Cln_Mon").ReadOnly = True

                        txtManualCode.Text = dv("ManualCode")
                        txtDisc.Text = dv("SanadDesc")

                    End While
                    ' The reader has to be closed before the next command runs on the same
                    ' connection, because a connection without multiple active result sets allows
                    ' only one open reader at a time.
                    dv.Close()
                End If


            End Using


            ' This query is identical except that the filter is on IdTwoAnbar, which selects the
            ' lines whose destination is not the production warehouse.
            Using command As New SqlCommand("SELECT Alldata.Id ,Kol ,Joz ,Disc ,D_date ,NamKala ,NamOne + '-' + NamTwo AS GroupKala ,OneAnbar ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,TransId ,ManualCode ,SanadDesc ,Vahed FROM ( SELECT Tranlate_Anbar.Id ,Tranlate_Anbar.IdKala ,Tranlate_Anbar.IdOneAnbar ,Tranlate_Anbar.Kol ,Tranlate_Anbar.Joz ,Tranlate_Anbar.Disc ,Tranlate_Anbar.D_date ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Anbar.nam AS OneAnbar ,Tranlate_Anbar.IdTwoAnbar ,Fe ,Mon ,Tranlate_Anbar.TransId ,ManualCode ,Translate_Anbar_Sanad.Disc AS SanadDesc ,ProductionId ,Define_Vahed.Nam as Vahed FROM Translate_Anbar_Sanad INNER JOIN Tranlate_Anbar ON Tranlate_Anbar.TransId = Translate_Anbar_Sanad.Id INNER JOIN Define_Kala ON Tranlate_Anbar.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON Define_Anbar.ID = Tranlate_Anbar.IdOneAnbar INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.id = Define_Kala.IdVahed ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.ProductionId=" & id & " and IdTwoanbar<>@ToProAnbar", ConectionBank)
                command.Parameters.AddWithValue("@ToProAnbar", CmbToProAnbar.SelectedValue)

                Dim ds As SqlDataReader = command.ExecuteReader

                ' Unlike the DGV1 case, there is no Exit Sub here. After the connection and form
                ' are closed, execution still falls through to the totals below.
                If Not ds.HasRows Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Me.Close()
                Else
                    ' The same placeholder rule as for DGV1 applies, so RowCount - 1 addresses the
                    ' new row.
                    DGV2.AllowUserToAddRows = False
                    While ds.Read


                        DGV2.Rows.Add()
                        TxtKalaDate.ThisText = ds("D_Date")
                        DGV2.Item("Cln_Id2", DGV2.RowCount - 1).Value = ds("Id")

                        DGV2.Item("cln_name2", DGV2.RowCount - 1).Value = ds("NamKala")
                        ' The count, remainder and total small-unit formulas match those used for
                        ' DGV1, so the example of 30, 1 and 12 gives 2.5, 6 and 30 here as well.
                        DGV2.Item("cln_count2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(ds("DK") = True And ds("DK_JOZ") > ds("DK_KOL"), If(ds("DK_KOL") = ds("DK_JOZ"), ds("Kol"), ds("Joz") * ds("DK_KOL") / ds("DK_JOZ")), ds("Kol"))), 7)
                        DGV2.Item("Cln_Disc2", DGV2.RowCount - 1).Value = ds("Disc")

                        DGV2.Item("cln_b2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(ds("DK") = True And ds("DK_JOZ") > ds("DK_KOL"), If(ds("DK_KOL") = ds("DK_JOZ"), ds("Joz"), ds("Joz") * ds("DK_KOL") Mod ds("DK_JOZ")), 0)), 7)
                        DGV2.Item("Cln_AllJoz2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(CDec(If(ds("DK") = True And ds("DK_JOZ") > ds("DK_KOL"), ds("Joz"), ds("Kol"))), 7)

                        DGV2.Item("Cln_Code2", DGV2.RowCount - 1).Value = ds("IdKala")
                        DGV2.Item("Cln_DK2", DGV2.RowCount - 1).Value = ds("DK")
                        DGV2.Item("Cln_KOL2", DGV2.RowCount - 1).Value = ds("DK_KOL")
                        DGV2.Item("Cln_JOZ2", DGV2.RowCount - 1).Value = ds("DK_JOZ")

                        DGV2.Item("Cln_OldKol2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(CDec(ds("Kol")), 7)
                        DGV2.Item("Cln_OldJoz2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(CDec(ds("Joz")), 7)
                        DGV2.Item("Cln_OldOneAnbar2", DGV2.RowCount - 1).Value = ds("IdOneAnbar")
                        DGV2.Item("Cln_OldTwoAnbar2", DGV2.RowCount - 1).Value = ds("IdTwoAnbar")

                        DGV2.Item("Cln_Vahed2", DGV2.RowCount - 1).Value = ds("Vahed")

                        If ds("Fe") >= 0 Then
                            DGV2.Item("Cln_Fe2", DGV2.RowCount - 1).Value = FormatNumber(ds("Fe"), 0)
                        End If
                        DGV2.Item("Cln_Fe2", DGV2.RowCount - 1).Value = ds("Fe")

                        DGV2.Item("Cln_FeOLD2", DGV2.RowCount - 1).Value = ds("Fe")

                        ' Cln_Mon2 is unlocked for the write and locked again, just as Cln_Mon is
                        ' in DGV1.
                        DGV2.Columns("Cln_Mon2").ReadOnly = False
                        If ds("Mon") >= 0 Then
                            DGV2.Item("Cln_Mon2", DGV2.RowCount - 1).Value = FormatNumber(ds("Mon"), 0)
                        End If
                        DGV2.Item("Cln_Mon2", DGV2.RowCount - 1).Value = ds("Mon")
                        DGV2.Columns("Cln_Mon2").ReadOnly = True

                        txtManualCode.Text = ds("ManualCode")
                        txtDisc.Text = ds("SanadDesc")
                    End While
                    ' The reader is closed here only when rows were read. In the empty case the
                    ' connection was already closed.
                    ds.Close()
                End If
            End Using

            ' The connection is closed before the totals are computed, since those work only on
            ' grid cells.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            ' The running total is kept as text in TxtSumMon1 and re-parsed with CDbl on each
            ' pass. Only cells that pass CheckDigit contribute to it.
            If DGV1.RowCount > 0 Then
                TxtSumMon1.Text = "0"
                For i As Integer = 0 To DGV1.RowCount - 1

                    If CheckDigit(DGV1.Item("Cln_Mon", i).Value) Then
                        TxtSumMon1.Text = CDbl(TxtSumMon1.Text) + CDbl(DGV1.Item("Cln_Mon", i).Value.ToString)
                    End If
                Next


                ' Only totals longer than three characters are regrouped. For example, "1500000"
                ' becomes "1,500,000", while "950" is left as it is.
                If TxtSumMon1.Text.Length > 3 Then
                    Dim a As String = ""
                    a = TxtSumMon1.Text.Replace(",", "")
                    TxtSumMon1.Text = Format(Val(a), "###,###,###")

                End If

            Else
                ' An empty grid shows a total of "0" instead of a blank.
                TxtSumMon1.Text = "0"
            End If

            ' Sums Cln_Mon2 in the same way that DGV1's amounts are summed above.
            If DGV2.RowCount > 0 Then
                TxtSumMon2.Text = "0"
                For i As Integer = 0 To DGV2.RowCount - 1

                    If CheckDigit(DGV2.Item("Cln_Mon2", i).Value) Then
                        TxtSumMon2.Text = CDbl(TxtSumMon2.Text) + CDbl(DGV2.Item("Cln_Mon2", i).Value.ToString)
                    End If
                Next


                ' Applies the same length-based grouping to TxtSumMon2, with commas removed first
                ' so that Val reads the whole number.
                If TxtSumMon2.Text.Length > 3 Then
                    Dim a As String = ""
                    a = TxtSumMon2.Text.Replace(",", "")
                    TxtSumMon2.Text = Format(Val(a), "###,###,###")

                End If

            Else
                TxtSumMon2.Text = "0"
            End If


        Catch ex As Exception
            ' The connection is closed only from the Open state before the error is reported, so
            ' it is not left open after a failure.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            ' The message and stack trace are passed to GetError together with the form's Name and
            ' this method's name, and then the form closes.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Name, "GetInfoSanad")
            Me.Close()
        End Try
    End Sub

End Class
