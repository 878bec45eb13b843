''' <summary>
''' Collects a product, an optional batch and optional dates, builds one SQL text that sums amounts
''' per product and batch into SodKala and related columns, and hands it with date labels to
''' FrmPrint. Typing in TxtName or TxtPart opens Kala_List or FrmBatchList modally, and the pick
''' comes back through shared values (Tmp_Namkala, IdKala, NamBatchForKala, IdBatchForKala) that are
''' read after the dialog closes. The ChkTime, ChkAzDate and ChkTaDate handlers enable and reset the
''' two date boxes together. BtnReport_Click reads those boxes and the option check boxes to choose
''' between a cumulative query and a period query. A batch can be picked only after a product, and
''' the report stops without a product name.
''' </summary>
Public Class FrmSodPart

    ''' <summary>
    ''' The typed key opens the product list with that character as the search text, instead of
    ''' being typed into TxtName.
    ''' </summary>
    Private Sub TxtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        ' Enter is ignored so that moving on with Return does not open the list.
        If e.KeyChar = ChrW(Keys.Return) Then Exit Sub
        ' Escape closes the whole form instead of opening the list. Exit Sub is needed because the
        ' rest of the handler would otherwise still create and show Kala_List on a form that is
        ' closing.
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close() : Exit Sub
        ' A new Kala_List is made for each key, shown modally and then disposed. A form shown with
        ' ShowDialog is only hidden when it closes, not disposed.
        Dim FKala As New Kala_List
        ' The single typed character becomes the starting search text, so typing "a" opens the
        ' list with "a" already in TxtSearch.
        FKala.TxtSearch.Text = e.KeyChar
        ' ShowDialog blocks here until the list closes, so the shared values read below are the
        ' ones in place after the user picks or cancels.
        FKala.ShowDialog()
        FKala.Dispose()
        ' Handled keeps the typed character out of TxtName, so the name only comes from the
        ' dialog.
        e.Handled = True
        ' Focus returns to TxtName whether or not a product was picked.
        Me.TxtName.Focus()
        ' The fields change only when Tmp_Namkala is non-empty after the dialog closes.
        If Not Tmp_Namkala = "" Then
            ' The name, id and group text are filled together from the same pick, so the three
            ' boxes describe one product.
            Me.TxtName.Text = Tmp_Namkala
            ' BtnReport_Click later passes this id through Val into the SQL product filter, and
            ' TextBox1_KeyPress requires it before it opens the batch list.
            Me.TxtIdName.Text = IdKala
            ' The two group parts are joined with a hyphen, so Tmp_OneGroup "3" and Tmp_TwoGroup
            ' "7" show as "3-7".
            Me.TxtGroup.Text = Tmp_OneGroup & "-" & Tmp_TwoGroup
            ' A batch picked for the earlier product would otherwise stay with the new one.
            Me.TxtPart.Clear()
            Me.TxtIdPart.Clear()
        End If
    End Sub
    ''' <summary>
    ''' This handles TxtPart. A product must be picked first, because the batch list is given its
    ''' id.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPart.KeyPress
        ' Any exception below is passed to GetError with the message, the stack trace, the form
        ' name and the handler's name, instead of leaving the handler.
        Try
            ' Return exits before the product check, so Enter neither shows the warning nor opens
            ' the batch list.
            If e.KeyChar = ChrW(Keys.Return) Then Exit Sub
            ' Trim makes a box holding only spaces count as empty, and either empty box keeps the
            ' batch list from opening.
            If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Then
                MessageBox.Show("هیچ کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' TxtPart is emptied and focus goes to TxtName, which leads the user back to
                ' picking a product first.
                Me.TxtPart.Clear()
                Me.TxtName.Focus()
                Exit Sub
            End If
            ' A fresh FrmBatchList is made for each key and disposed after its modal run, the same
            ' way as Kala_List above.
            Dim FBatchList As New FrmBatchList
            ' The product id reaches the batch list through its TxtIdKalaBatch box.
            FBatchList.TxtIdKalaBatch.Text = TxtIdName.Text
            ' ShowDialog waits for the batch list to close before the shared batch values are read
            ' below.
            FBatchList.ShowDialog()
            FBatchList.Dispose()
            ' Handled is set after the dialog so the key that opened it does not land in TxtPart.
            e.Handled = True
            ' Focus stays in TxtPart after the list closes, whatever the outcome.
            Me.TxtPart.Focus()
            ' An empty NamBatchForKala clears both boxes, so closing the list without a pick drops
            ' the earlier batch.
            If Not NamBatchForKala = "" Then
                ' The batch name and id are set as a pair. BtnReport_Click checks the name in
                ' TxtPart but filters on TxtIdPart, so the two boxes are kept in step here and in
                ' TxtName_KeyPress.
                Me.TxtPart.Text = NamBatchForKala
                Me.TxtIdPart.Text = IdBatchForKala
            Else
                ' Because TxtIdPart is cleared along with TxtPart, BtnReport_Click with
                ' ChkSelectBatch checked stops on the empty name instead of filtering on an id
                ' from an earlier pick.
                Me.TxtPart.Text = ""
                Me.TxtIdPart.Text = ""
            End If
        Catch ex As Exception
            ' The third argument names the handler by its declared name TextBox1_KeyPress, not by
            ' the TxtPart control it handles.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "TextBox1_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Turning the time limit on or off resets both dates to GetDate(0) and sets both date boxes to
    ''' match.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        ' Checking the time limit turns on both date check boxes and both date boxes, and
        ' unchecking turns all four off. In either case both dates are set to GetDate(0) before
        ' the check boxes change and run their own handlers.
        If ChkTime.Checked = True Then
            Me.ChkAzDate.Enabled = True
            Me.ChkTaDate.Enabled = True
            Me.FarsiDate1.Enabled = True
            ' BtnReport_Click reads FarsiDate1.ThisText as the from-date, so it holds GetDate(0)
            ' until the user edits it.
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = True
            Me.FarsiDate2.ThisText = GetDate(0)
            ' Checking these boxes runs their own handlers, which set the dates again and move
            ' focus to FarsiDate1 and then FarsiDate2.
            Me.ChkAzDate.Checked = True
            ' CheckedChanged fires only when the value actually changes. A box that was already
            ' checked runs no handler and keeps the date just set above.
            Me.ChkTaDate.Checked = True
        Else
            Me.ChkAzDate.Enabled = False
            Me.ChkTaDate.Enabled = False
            Me.FarsiDate1.Enabled = False
            ' BtnReport_Click empties Str1 and State while ChkTime is unchecked, so these reset
            ' dates do not appear as report labels.
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = False
            Me.FarsiDate2.ThisText = GetDate(0)
            ' Each box's handler runs only if the box was checked, and it disables and resets its
            ' date box a second time. With ChkAzDate unchecked, BtnReport_Click then builds the
            ' cumulative query.
            Me.ChkAzDate.Checked = False
            Me.ChkTaDate.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Every toggle resets FarsiDate1 to GetDate(0), so a date typed earlier is lost.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        ' Checking enables and focuses FarsiDate1. With ChkTime also checked, BtnReport_Click
        ' builds the period query. In that query movements start at D_date >= FarsiDate1, and
        ' FarsiDate1 is the fourth argument of dbo.GetCostChargeEXP when stock counted before it
        ' is valued.
        If ChkAzDate.Checked = True Then
            ' The date is reset before the box is enabled and focused, so editing starts from
            ' GetDate(0).
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate1.Enabled = True
            Me.FarsiDate1.Focus()
        Else
            ' While this is unchecked, BtnReport_Click builds the cumulative query and sets the
            ' Str1 label to empty.
            Me.FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub

    ''' <summary>
    ''' Every toggle resets FarsiDate2 to GetDate(0), so a date typed earlier is lost.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        ' Checking enables FarsiDate2 as an upper bound. While ChkTaDate is checked,
        ' BtnReport_Click adds D_date <= FarsiDate2 to the movement subqueries. It also passes
        ' FarsiDate2 as the fifth argument of dbo.GetCostChargeEXP when it computes EndKala.
        If ChkTaDate.Checked = True Then
            Me.FarsiDate2.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = True
            Me.FarsiDate2.Focus()
        Else
            ' While this is unchecked, the queries get no upper D_date bound and that cost
            ' argument is an empty date text.
            Me.FarsiDate2.Enabled = False
            Me.FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub
    ''' <summary>
    ''' Checks the inputs, builds three filter strings, then assigns one of two SQL texts to
    ''' FrmPrint.PrintSQl. Both texts list each product and batch pair found in KalaFactorBuy or
    ''' Define_PrimaryKala and pair it with every Define_Anbar row. They compute amounts and EndKala
    ''' per row in Sod, apply _Where, and sum by Id, Nam and Batch into ENDSOD. They then apply the
    ''' ChkNo and batch filters and sort by SodKala. The period text is built when ChkTime and
    ''' ChkAzDate are both checked; every other combination gets the cumulative text.
    ''' </summary>
    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        ' _WhereNamkala limits the product list to one id. It is spliced into both halves of the
        ' UNION ALL that lists product and batch pairs from KalaFactorBuy and Define_PrimaryKala.
        ' When ChkActive is unchecked it follows the Activ = 'False' condition; when ChkActive is
        ' checked it stands on its own.
        Dim _WhereNamkala As String = ""
        ' _Count counts the conditions joined with OR, so the branch below knows whether there is
        ' a trailing OR to cut.
        Dim _Count As Long = 0
        ' When ChkActive is unchecked, the filter follows " WHERE Define_Kala.Activ = 'False' "
        ' and so must start with AND. Otherwise it is the only WHERE.
        _WhereNamkala = If(ChkActive.Checked = False, " AND (", " WHERE (")

        ' Val turns a non-numeric id into 0, so the id always goes into the SQL as a bare number.
        ' For example, "12" becomes Define_Kala.ID=12.
        _WhereNamkala &= "Define_Kala.ID=" & Val(TxtIdName.Text) & " OR "
        _Count += 1
        ' This checks the name box only. The id was already read above and is 0 when TxtIdName is
        ' empty.
        If String.IsNullOrEmpty(TxtName.Text) Then
            ' This path returns before anything is assigned to FrmPrint, so no report opens and
            ' nothing is logged.
            MessageBox.Show("کالايي انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only the id condition above is added, so _Count is 1 here and the ElseIf branch trims
        ' the filter.
        If _Count = 3 Then
            _WhereNamkala = ""
        ElseIf _Count > 0 Then
            ' Drops the trailing " OR " (4 characters) and closes the parenthesis. For example, "
            ' WHERE (Define_Kala.ID=12 OR " becomes " WHERE (Define_Kala.ID=12)".
            _WhereNamkala = _WhereNamkala.Substring(0, _WhereNamkala.Length - 4)
            _WhereNamkala &= ")"
        Else
            MessageBox.Show("کالايي انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' A checked batch box with no batch picked stops the report.
        If ChkSelectBatch.Checked Then
            ' The name box is checked here, while the query later filters on TxtIdPart. The batch
            ' handler sets and clears those two boxes as a pair.
            If String.IsNullOrEmpty(TxtPart.Text) Then
                ' StrLabelBatchNam, which the form also uses as its title on load, is put before
                ' the fixed message text.
                MessageBox.Show(StrLabelBatchNam & "انتخاب نشده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' _Where works on the same per-row expression that is summed into SodKala. After grouping,
        ' Darsad is SodKala times 100 over the summed Frosh minus BackFrosh, or 0 when that sum is
        ' 0. DFrosh is net Frosh times 100 over OneKala plus Kharid plus BackFrosh minus
        ' BackKharid, returned as text with '/' for the decimal point, or '0' when that divisor is
        ' 0.
        Dim _Where As String = ""
        ' All three result boxes checked means no result filter at all; none checked lets no row
        ' through, as in AllKalaSod.
        If ChkSod.Checked And ChkZyan.Checked And ChkZ.Checked Then
            ' An empty _Where splices nothing between the Sod alias and GROUP BY.
            _Where = ""
        ElseIf Not (ChkSod.Checked Or ChkZyan.Checked Or ChkZ.Checked) Then
            ' 1 = 0 holds for no row, so the query still runs and returns an empty report rather
            ' than failing.
            _Where = " WHERE 1 = 0"
        Else
            ' This filter is placed on the Sod table before GROUP BY, so it keeps or drops single
            ' product, batch and warehouse rows, not the summed batch. A batch with profit in one
            ' warehouse and a loss in another can therefore show a total the filter would have
            ' rejected.
            _Where = " WHERE "
            ' Worked case for one row: Frosh 500, BackFrosh 50, Kharid 300, OneKala 100,
            ' BackKharid 20 and EndKala 80 give 450 - ((400 - 20) - 80) = 150. The row passes this
            ' clause and fails the other two. Grouped alone, that row's Darsad is 150 × 100 / 450,
            ' about 33. Its DFrosh is 450 × 100 / 430, about 104.65, shown as 104/65.
            If ChkSod.Checked Then
                ' Each clause ends in "OR" without a trailing space. This is valid because the
                ' next clause starts with "(".
                _Where &= "((Frosh-BackFrosh)-(((Kharid +OneKala)-BackKharid )-EndKala )) >0 OR"
            End If
            ' This clause keeps rows where the expression is below zero. With more than one box
            ' checked the clauses are joined by OR, so a row passes when any one of them holds.
            If ChkZyan.Checked Then
                _Where &= "((Frosh-BackFrosh)-(((Kharid +OneKala)-BackKharid )-EndKala )) <0 OR"
            End If
            ' Exactly zero passes here. An example is a row with no movement whose OneKala equals
            ' EndKala, since 0 - (OneKala - EndKala) is 0.
            If ChkZ.Checked Then
                _Where &= "((Frosh-BackFrosh)-(((Kharid +OneKala)-BackKharid )-EndKala )) =0 OR"
            End If
            ' Cuts the last " OR". For example, " WHERE (...)>0 OR(...)<0 OR" becomes " WHERE
            ' (...)>0 OR(...)<0".
            _Where = _Where.Substring(0, _Where.Length - 3)

        End If
        ' Each Sod row's EndKala comes from KolCount and JozCount. It is 0 when both are 0, and
        ' ROUND(KolCount, 2) times dbo.GetCostChargeEXP with 'KOL' when only JozCount is 0.
        ' Otherwise it is ROUND(JozCount, 2) times that function with 'JOZ', rounded to whole
        ' units. Each count adds Define_PrimaryKala, KalaFactorBuy and KalaFactorBackSell rows and
        ' subtracts KalaFactorSell, KalaFactorBackBuy and KalaFactorDamage rows.
        Dim _WhereNoKala2 As String = ""

        ' ChkNo drops grouped rows where nothing moved: opening equals closing and every movement
        ' is 0. It is applied to ENDSOD, after the totals are built.
        If ChkNo.Checked = False Then
            ' With ChkNo unchecked nothing is added, so pairs with no movement stay in the report.
            _WhereNoKala2 = ""
        Else
            ' A pair with OneKala 100, EndKala 100 and every movement 0 matches the inner test, so
            ' NOT drops it. A pair with OneKala 100, EndKala 90 and no movement stays. "NOT"
            ' joined to "(" gives NOT(...), which is valid SQL.
            _WhereNoKala2 = "NOT" & "(OneKala=endkala AND Kharid=0 AND Frosh=0 AND Damage=0  AND BackFrosh=0  AND BackKharid=0)"
        End If
        ' The batch filter joins the ChkNo condition with AND when that exists and starts its own
        ' WHERE otherwise. It runs on ENDSOD, so every batch is still computed first.
        Dim Groupselect As String = " "
        ' Groupselect is appended last, before ORDER BY. It stays a single space when no batch is
        ' selected, which keeps the SQL words on each side apart.
        If ChkSelectBatch.Checked Then
            If String.IsNullOrEmpty(_WhereNoKala2) Then
                ' The batch id from TxtIdPart is used, not the name shown in TxtPart. Single
                ' quotes are doubled so the value stays inside the N'...' literal.
                Groupselect = "  where batch = N'" & TxtIdPart.Text.Replace("'", "''") & "'"
            Else
                ' The final text then reads WHERE NOT(...) And Batch = N'id', so a row must pass
                ' both the ChkNo test and the batch match.
                Groupselect = "  And Batch = N'" & TxtIdPart.Text.Replace("'", "''") & "'"
            End If
        End If
        ' With no time limit, or with no from-date, the query is cumulative. Every amount then
        ' has at most the upper bound D_date <= FarsiDate2.
        If ChkTime.Checked = False Or ChkAzDate.Checked = False Then
            ' Every distinct product and batch pair from purchases and opening stock is joined to
            ' every row of Define_Anbar with no join condition. Each pair is therefore costed once
            ' per warehouse, including warehouses where it never moved, and GROUP BY Id, Nam,
            ' Batch then adds the warehouses together.
            FrmPrint.PrintSQl = " SELECT * FROM " & "( SELECT DFrosh = CASE WHEN (sum(OneKala) + sum(Kharid) + sum(BackFrosh) - sum(BackKharid)) = 0 THEN '0' ELSE REPLACE(ROUND((CAST((sum(Frosh) - sum(Backfrosh)) AS FLOAT) * 100) / (sum(OneKala) + sum(Kharid) + sum(BackFrosh) - sum(BackKharid)), 2), '.', '/') END ,Id ,Nam AS NamKala ,sum(OneKala) AS OneKala ,sum(Kharid) AS Kharid ,sum(Frosh) AS Frosh ,sum(Damage) AS Damage ,sum(BackFrosh) AS BackFrosh ,sum(BackKharid) AS BackKharid ,sum(EndKala) AS EndKala ,sum(((Frosh - BackFrosh) - (((Kharid + OneKala) - BackKharid) - EndKala))) AS SodKala ,CASE WHEN SUM(Frosh - BackFrosh) = 0 THEN 0 ELSE ROUND((sum(((Frosh - BackFrosh) - (((Kharid + OneKala) - BackKharid) - EndKala))) * 100) / SUM(Frosh - BackFrosh), 2) END AS Darsad ,Batch " & _
        "FROM ( " & _
        " SELECT Id ,Nam ,OneKala ,Kharid ,Frosh ,TFrosh ,Damage ,BackFrosh ,BackKharid " & _
        ",EndKala = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 WHEN ( JozCount = 0 AND KOlCount <> 0 ) THEN ROUND(ROUND(KolCount, 2) * dbo.GetCostChargeEXP(id, ROUND(KolCount, 2), 'KOL', '', '" & IIf(ChkTaDate.Checked, FarsiDate2.ThisText, "") & "', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, batch " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", IdAnbar), 0) ELSE ROUND(ROUND(JozCount, 2) * dbo.GetCostChargeEXP(id, ROUND(JozCount, 2), 'JOZ', '', '" & IIf(ChkTaDate.Checked, FarsiDate2.ThisText, "") & "', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, batch " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", IdAnbar), 0) END " & _
        ",Batch FROM ( SELECT Id " & _
                    ",( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala = AllKala.Id AND ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorSell.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) AS TFrosh " & _
                    ",Nam " & _
                    ",( SELECT ISNULL(SUM(Mon), 0) FROM Define_PrimaryKala WHERE IdKala = AllKala.Id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar) AS OneKala " & _
                    ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                        ",0 ) FROM ( " & _
                        "SELECT KalaFactorBuy.IdFactor AS Id  " & _
                        ",KalaFactorBuy.JozCount  " & _
                        ",KalaFactorBuy.KolCount  " & _
                        ",KalaFactorBuy.Mon + ( ( CAST(KalaFactorBuy.Mon AS FLOAT) * " & _
                                                IIf(ChkCharge.Checked, " ( SELECT ISNULL(SUM(Mon), 0) FROM ListFactorCharge INNER JOIN KalaFactorCharge ON ListFactorCharge.Id = KalaFactorCharge.IdSanad WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor AND ListFactorCharge.Activ = 1 ) ) ", " 1 ) ") & _
                        " / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) ) " & IIf(ChkDecAdd.Checked, " + ( ( (CAST(KalaFactorBuy.Mon AS FLOAT) * ((ListFactorBuy.MonDec))) / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) ) ) * (- 1) + ( (CAST(KalaFactorBuy.Mon AS FLOAT) * ((ListFactorBuy.MonAdd))) / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) ) ) ) ", "") & " ) AS Mon  " & _
                        ",KalaFactorBuy.DarsadMon  " & _
                        ",ListFactorBuy.D_date  " & _
                                    ",ListFactorBuy.MonAdd " & _
              ",ListFactorBuy.MonDec " & _
                        "FROM KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.IdKala = AllKala.Id " & _
                        "AND ListFactorBuy.Stat = 0 " & _
                        "AND KalaFactorBuy.Batch = AllKala.Batch " & _
                        "AND ListFactorBuy.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorBuy.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) ) AS d ) AS Kharid " & _
                    ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                            ",0 ) FROM KalaFactorSell " & _
                            "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                            "WHERE KalaFactorSell.IdKala = AllKala.Id " & _
                            "AND ListFactorSell.Stat = 3 " & _
                            "AND ListFactorSell.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorSell.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) AS Frosh " & _
                    ",( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorDamage " & _
                            "INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                            "WHERE KalaFactorDamage.IdKala = AllKala.Id " & _
                            "AND ListFactorDamage.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorDamage.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) AS Damage " & _
                    ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                        ",0 ) FROM KalaFactorBackSell " & _
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                        "WHERE KalaFactorBackSell.IdKala = AllKala.Id " & _
                        "AND ListFactorBackSell.Stat = 4 " & _
                        "AND ListFactorBackSell.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorBackSell.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) AS BackFrosh " & _
                    ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " + DarsadMon) ") & _
                        ",0 ) FROM KalaFactorBackBuy " & _
                        "INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE KalaFactorBackBuy.IdKala = AllKala.Id " & _
                        "AND ListFactorBackBuy.Activ = 1 " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND KalaFactorBackBuy.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar ) AS BackKharid  " & _
                    ",( SELECT ISNULL(SUM(AllKolCount.KolCount), 0) " & _
                        "FROM " & _
                        "( " & _
                        "SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount " & _
                        "FROM Define_PrimaryKala WHERE IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Define_PrimaryKala.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount " & _
                        "FROM " & _
                        "KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                        "WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount " & _
                        "FROM " & _
                        "KalaFactorBackSell " & _
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                        "WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount " & _
                        "FROM " & _
                        "KalaFactorSell " & _
                        "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                        "WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 " & _
                        "AND ListFactorSell.Stat = 3) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount " & _
                        "FROM KalaFactorBackBuy " & _
                        "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                        "WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount " & _
                        "FROM KalaFactorDamage " & _
                        "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                        "WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & _
                        ") " & _
                        "AS AllKolCount ) " & _
                        "AS KolCount " & _
                    ",( SELECT ISNULL(SUM(AllJozCount.JozCount), 0) " & _
                        "FROM " & _
                        "( " & _
                        "SELECT ISNULL(SUM(Count_joz), 0) AS JozCount " & _
                        "FROM Define_PrimaryKala WHERE IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount " & _
                        "FROM " & _
                        "KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                        "WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount " & _
                        "FROM " & _
                        "KalaFactorBackSell " & _
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount " & _
                        "FROM " & _
                        "KalaFactorSell " & _
                        "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                        "WHERE (KalaFactorSell.Activ = 1 " & _
                        "AND ListFactorSell.Activ = 1 " & _
                        "AND ListFactorSell.Stat = 3) " & _
                        "AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount " & _
                        "FROM KalaFactorBackBuy " & _
                        "INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                        "WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & _
                                " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount " & _
                        "FROM KalaFactorDamage " & _
                        "INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                        "WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) " & _
                        "AND IdKala = AllKala.id " & IIf(ChkTaDate.Checked, " AND (D_date <= N'" & FarsiDate2.ThisText & "') ", "") & " AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & _
                        " ) " & _
                        "AS AllJozCount ) " & _
                        "AS JozCount  " & _
                        ",Batch,IdAnbar FROM " & _
                        "( " & _
                        "SELECT KalaListANbar.*,Define_Anbar.ID as IdAnbar,Define_Anbar.nam as AnbarName " & _
                        "FROM(SELECT DISTINCT * FROM ( SELECT Define_Kala.Id ,Define_Kala.Nam ,Batch " & _
                        "FROM Define_Kala " & _
                        "INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " & _
                        If(ChkActive.Checked = False, " WHERE Define_Kala.Activ = 'False' " & _WhereNamkala, _WhereNamkala) & _
                        " " & _
                        "UNION ALL SELECT Define_Kala.Id ,Define_Kala.Nam ,Batch FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id" & _
                        If(ChkActive.Checked = False, " WHERE Define_Kala.Activ = 'False' " & _WhereNamkala, _WhereNamkala) & _
                        " ) AS LIST ) as KalaListANbar,Define_Anbar" & _
                        " ) AS AllKala" & _
                        " ) AS Allinfo ) AS Sod " & _Where & _
                        " GROUP BY Id ,Nam ,Batch ) AS ENDSOD " & _
                        If(String.IsNullOrEmpty(_WhereNoKala2), " " & Groupselect, " WHERE " & _WhereNoKala2 & Groupselect) & _
                        " ORDER BY SodKala "

        ElseIf (ChkAzDate.Checked = True And ChkTaDate.Checked = True) Or (ChkAzDate.Checked = True And ChkTaDate.Checked = False) Then
            ' In this text, sales, purchases, returns and damage are limited to D_date from
            ' FarsiDate1, plus up to FarsiDate2 when ChkTaDate is checked. The closing counts get
            ' only the upper bound.
            FrmPrint.PrintSQl = " SELECT * FROM " & "( SELECT DFrosh = CASE WHEN (sum(OneKala) + sum(Kharid) + sum(BackFrosh) - sum(BackKharid)) = 0 THEN '0' ELSE REPLACE(ROUND((CAST((sum(Frosh) - sum(Backfrosh)) AS FLOAT) * 100) / (sum(OneKala) + sum(Kharid) + sum(BackFrosh) - sum(BackKharid)), 2), '.', '/') END ,Id ,Nam AS NamKala ,sum(OneKala) AS OneKala ,sum(Kharid) AS Kharid ,sum(Frosh) AS Frosh ,sum(Damage) AS Damage ,sum(BackFrosh) AS BackFrosh ,sum(BackKharid) AS BackKharid ,sum(EndKala) AS EndKala " & _
                        ",sum(((Frosh - BackFrosh) - (((Kharid + OneKala) - BackKharid) - EndKala))) AS SodKala " & _
                        ",CASE WHEN SUM(Frosh - BackFrosh) = 0 THEN 0 ELSE ROUND((sum(((Frosh - BackFrosh) - (((Kharid + OneKala) - BackKharid) - EndKala))) * 100) / SUM(Frosh - BackFrosh), 2) END AS Darsad" & _
                        " ,Batch FROM ( SELECT Id ,Nam ,OneKala ,Kharid ,Frosh ,TFrosh ,Damage ,BackFrosh ,BackKharid " & _
                        ",EndKala = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 WHEN ( JozCount = 0 AND KOlCount <> 0 ) THEN ROUND(ROUND(KolCount, 2) * dbo.GetCostChargeEXP(id, ROUND(KolCount, 2), 'KOL', '', '" & IIf(ChkTaDate.Checked, FarsiDate2.ThisText, "") & "', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, BATCH " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", idanbar), 0) ELSE ROUND(ROUND(JozCount, 2) * dbo.GetCostChargeEXP(id, ROUND(JozCount, 2), 'JOZ', '', '" & IIf(ChkTaDate.Checked, FarsiDate2.ThisText, "") & "', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, BATCH " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", IdAnbar), 0) END " & _
                        ",Batch FROM ( " & _
                                        "SELECT Id,IdAnbar" & _
                        ",( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala = AllKala.Id AND KalaFactorSell.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "AND ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS TFrosh "
            ' Here OneKala is the stock counted before FarsiDate1 times the cost at FarsiDate1,
            ' passed as the fourth argument with the fifth left empty. Opening-stock amounts
            ' entered inside the period are added to it as EndKala2.
            FrmPrint.PrintSQl &= ",Nam " & _
                            ",( SELECT SUM((EndKala + EndKala2)) FROM (" & _
                            " SELECT Id" & _
                            ",EndKala = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 WHEN ( JozCount = 0 AND KOlCount <> 0 ) THEN ROUND(ROUND(KolCount, 2) * dbo.GetCostChargeEXP(id, ROUND(KolCount, 2), 'KOL', '" & FarsiDate1.ThisText & "', '', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, batch " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", idanbar), 0) ELSE ROUND(ROUND(JozCount, 2) * dbo.GetCostChargeEXP(id, ROUND(JozCount, 2), 'JOZ', '" & FarsiDate1.ThisText & "', '', " & If(ChkDiscount.Checked = False, " 'False' ", " 'True' ") & ", 0, Batch " & IIf(ChkCharge.Checked, ", 1 ", ", 0 ") & ", IdAnbar), 0) END " & _
                            ",( SELECT ISNULL(SUM(Mon), 0) FROM Define_PrimaryKala WHERE IdKala = Allinfo2.Id AND Batch = Allinfo2.Batch AND IdAnbar = Allinfo2.IdAnbar AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS EndKala2 ,Batch FROM ( " & _
                            "SELECT Id,IdAnbar" & _
                            ",( SELECT ISNULL(SUM(AllKolCount.KolCount), 0) FROM ( " & _
                            "SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL " & _
                                             "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount " & _
                                             "FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) " & _
                                             "AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell " & _
                                             "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) " & _
                                             "AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) " & _
                                             "AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) " & _
                                             "AND IdKala = AllKala2.Id  AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) " & _
                                             "AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') ) AS AllKolCount ) AS KolCount ,( SELECT ISNULL(SUM(AllJozCount.JozCount), 0) FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar " & _
                                             "AND (D_date < N'" & FarsiDate1.ThisText & "') UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy " & _
                                             "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar " & _
                                             "AND (D_date < N'" & FarsiDate1.ThisText & "') UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) " & _
                                             "AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                                             "WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') " & _
                                             "UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * " & "(- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) AND IdKala = AllKala2.Id AND Batch = Allkala2.Batch AND IdAnbar = Allkala.IdAnbar AND (D_date < N'" & FarsiDate1.ThisText & "') ) AS AllJozCount ) AS JozCount ,Batch FROM ( SELECT KalaListANbar.* FROM ( SELECT DISTINCT * FROM ( SELECT Define_Kala.Id ,Batch FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.ID UNION ALL SELECT Define_Kala.Id ,Batch FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.ID ) AS LIST ) AS KalaListANbar ) AS AllKala2 ) AS Allinfo2) AS Allinfo3 WHERE Id = AllKala.Id AND Batch = Allkala.Batch ) AS OneKala " & _
                        ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                        ",0 ) FROM ( SELECT KalaFactorBuy.IdFactor AS Id " & _
                            IIf(ChkDecAdd.Checked, ",monadd " & _
                         "   ,mondec ", "") & _
                          " ,KalaFactorBuy.JozCount  " & _
                        ",KalaFactorBuy.KolCount  " & _
                        ",KalaFactorBuy.Mon + ( ( CAST(KalaFactorBuy.Mon AS FLOAT) * " & _
                        IIf(ChkCharge.Checked, " ( SELECT ISNULL(SUM(Mon), 0) FROM ListFactorCharge INNER JOIN KalaFactorCharge ON ListFactorCharge.Id = KalaFactorCharge.IdSanad WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor AND ListFactorCharge.Activ = 1 ) ) ", " 1 ) ") & _
                        " / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) " & IIf(ChkDecAdd.Checked, " + ( ( (CAST(KalaFactorBuy.Mon AS FLOAT) * ((ListFactorBuy.MonDec))) / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) ) ) * (- 1) + ( (CAST(KalaFactorBuy.Mon AS FLOAT) * ((ListFactorBuy.MonAdd))) / ( ( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 ) ) ) ) ", "") & " ) ) AS Mon " & _
                        ",KalaFactorBuy.DarsadMon " & _
                        ",ListFactorBuy.D_date " & _
                        "FROM KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.IdKala = AllKala.Id " & _
                        "AND ListFactorBuy.Stat = 0 " & _
                        "AND KalaFactorBuy.Batch = AllKala.Batch AND IdAnbar = Allkala.IdAnbar " & _
                        "AND ListFactorBuy.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) ) AS d" & _
                        " ) AS Kharid " & _
                        ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                        ",0 ) FROM KalaFactorSell " & _
                        "INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE KalaFactorSell.IdKala = AllKala.Id " & _
                        "AND KalaFactorSell.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar AND ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS Frosh " & _
                        ",( SELECT ISNULL(SUM(Mon), 0) FROM KalaFactorDamage " & _
                        "INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE KalaFactorDamage.IdKala = AllKala.Id AND KalaFactorDamage.Batch = AllKala.Batch AND IdAnbar = Allkala.IdAnbar AND ListFactorDamage.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS Damage " & _
                        ",( SELECT ISNULL(SUM(Mon " & If(ChkDiscount.Checked = False, ") ", " - DarsadMon) ") & _
                        ",0 ) FROM KalaFactorBackSell " & _
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdKala = AllKala.Id AND KalaFactorBackSell.Batch = AllKala.Batch AND IdAnbar = Allkala.IdAnbar AND ListFactorBackSell.Stat = 4 AND ListFactorBackSell.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS BackFrosh " & _
                        ",( SELECT ISNULL(SUM(Mon " & _
            If(ChkDiscount.Checked = False, ") ", " + DarsadMon) ") & _
                        ",0 ) FROM KalaFactorBackBuy " & _
                        "INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE KalaFactorBackBuy.IdKala = AllKala.Id AND KalaFactorBackBuy.Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar AND ListFactorBackBuy.Activ = 1 AND ( D_date > = N'" & FarsiDate1.ThisText & "' " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & " ) ) AS BackKharid " & _
            ",( SELECT ISNULL(SUM(AllKolCount.KolCount), 0) " & _
                        "FROM " & _
                        "( " & _
                        "SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                        "WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                        "WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                        "WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                        "WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) " & _
                        "AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " ) AS AllKolCount ) AS KolCount " & _
                        ",( SELECT ISNULL(SUM(AllJozCount.JozCount), 0) " & _
                        "FROM " & _
                        "( " & _
                        "SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy " & _
                        "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                        "WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell " & _
                        "INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                        "WHERE (KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                        "WHERE (KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar " & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " UNION ALL " & _
                        "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) AND IdKala = AllKala.id AND Batch = Allkala.Batch AND IdAnbar = Allkala.IdAnbar" & IIf(ChkTaDate.Checked, " AND D_date < = N'" & FarsiDate2.ThisText & "' ", "") & _
                        " ) AS AllJozCount ) AS JozCount  ,Batch FROM ( SELECT KalaListANbar.* ,Define_Anbar.ID AS IdAnbar ,Define_Anbar.nam AS AnbarName FROM ( SELECT DISTINCT * FROM ( SELECT Define_Kala.Id ,Define_Kala.Nam ,Batch FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " & If(ChkActive.Checked = False, " WHERE Define_Kala.Activ = 'False' " & _WhereNamkala, _WhereNamkala) & " UNION ALL SELECT Define_Kala.Id ,Define_Kala.Nam ,Batch FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " & If(ChkActive.Checked = False, " WHERE Define_Kala.Activ = 'False' " & _WhereNamkala, _WhereNamkala) & " ) AS LIST ) AS KalaListANbar ,Define_Anbar ) AS AllKala ) AS Allinfo ) AS Sod " & _Where & _
        " GROUP BY Id ,Nam ,Batch ) AS ENDSOD " & _
        If(String.IsNullOrEmpty(_WhereNoKala2), " " & Groupselect, " WHERE " & _WhereNoKala2 & Groupselect) & _
        " ORDER BY SodKala"

        End If
        ' All FrmPrint fields are set before ShowDialog.
        FrmPrint.CHoose = "SODPART"
        ' The date labels are empty when the time limit is off, and each one is empty when its own
        ' box is unchecked.
        If ChkTime.Checked Then
            ' Str1 gets the from-date and State the to-date. With ChkTime on and only ChkTaDate
            ' checked, Str1 is empty and State holds FarsiDate2. That matches the cumulative query
            ' bounded above by FarsiDate2.
            FrmPrint.Str1 = If(ChkAzDate.Checked, FarsiDate1.ThisText, "")
            FrmPrint.State = If(ChkTaDate.Checked, FarsiDate2.ThisText, "")
        Else
            FrmPrint.Str1 = ""
            FrmPrint.State = ""
        End If
        ' The report run is logged through TraceUser before the report form opens. The call passes
        ' Id_User, GetDate(0), the current time as a long time string and two fixed labels.
        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سود و زيان ناخالص", "تهيه گزارش", "", "")
        ' The report form is shown modally, so this click handler ends only after that form is
        ' closed.
        FrmPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checking ChkGroup enables both radio buttons and selects RdoTwo. Unchecking disables both
    ''' and clears both, so neither option is left selected.
    ''' </summary>
    Private Sub ChkGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChkGroup.Checked = True Then
            Me.RdoOne.Enabled = True
            Me.RdoTwo.Enabled = True
            Me.RdoTwo.Checked = True
        Else
            Me.RdoOne.Enabled = False
            Me.RdoTwo.Enabled = False
            Me.RdoOne.Checked = False
            Me.RdoTwo.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking only disables TxtPart and keeps its text. The batch values are read only while
    ''' ChkSelectBatch is checked.
    ''' </summary>
    Private Sub ChkSelectBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectBatch.CheckedChanged
        ' Enabling TxtPart lets its KeyPress handler open the batch list. BtnReport_Click then
        ' requires a batch name and adds the batch filter.
        If ChkSelectBatch.Checked Then
            TxtPart.Enabled = True
        Else
            ' TxtPart and TxtIdPart keep their values, so checking the box again later makes
            ' BtnReport_Click use the batch picked before.
            TxtPart.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' "-1" skips every check. An empty access string or a first character of 0 closes the form. A
    ''' first character that isn't a digit makes the Double conversion throw.
    ''' </summary>
    Private Sub FrmSodPart_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Get_Access_Form is called with the code "F322", and its result is kept in Access_Form
        ' for the checks below.
        Access_Form = Get_Access_Form("F322")
        If Not Access_Form = "-1" Then
            ' The empty case is tested before any character is read, so Substring is never called
            ' on an empty string.
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close does not leave Load, so Exit Sub follows it.
                Me.Close()
                Exit Sub
            Else
                ' An access string starting with "1" gives 1 and loading continues. One starting
                ' with "0" gives 0 and shows the blocked message.
                If CType(Access_Form.Substring(0, 1), Double) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' The title and checkbox take the shared StrLabelBatchNam label, which is also used in the
        ' missing-batch message.
        Me.Text = StrLabelBatchNam
        Me.ChkSelectBatch.Text = StrLabelBatchNam
        ' TxtPart starts disabled to match ChkSelectBatch starting unchecked.
        Me.TxtPart.Enabled = False
    End Sub
End Class
