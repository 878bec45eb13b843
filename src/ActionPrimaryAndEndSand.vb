Imports System.Data.SqlClient
Imports System.Transactions
''' <summary>
''' Issues the period documents of the double-entry ledger (ListsanadDouble / ItemSanadDouble) for
''' FrmSodorPrimaryAndEnd. Each call first voids (deletes) the earlier document of its kind, so a
''' re-issue replaces it. Each returns 1 when the document was saved, 0 otherwise.
''' - Primary: the opening document, number 1 with StatusOnBalanceSheet 0, from the opening balances
'''   that FrmAccountingListOne lists (banks, boxes, people, goods, assets, capital, cheques).
''' - CloseAccounting: the "بستن حساب" document: every profit-and-loss account (its group has
'''   StateSodZyan = 1) is closed into the balance-sheet account named "سود و زیان".
''' - EndSanad: the closing document, StatusOnBalanceSheet 2: every balance-sheet account (its group
'''   has StateTaraz = 1) is closed.
''' </summary>
Public Class ActionPrimaryAndEndSand

    Private Const NameClose As String = "بستن حساب"

    ''' <summary>The opening balances, one row per account line (the rows of FrmAccountingListOne).</summary>
    Private Const QueryPrimary As String = "SELECT d.Nam ,d.Refrence ,d.Part ,d.MonBed ,d.MonBes " &
        ",IdMoein = ( SELECT TOP 1 refrence FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = 0 ) " &
        ",MoeinName = ( SELECT TOP 1 nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = 0 ) ,d.idtafsil " &
        ",TafsilName = ( SELECT TOP 1 nam FROM Define_Coding WHERE Idgroup = d.idgroup AND idkol = d.idkol AND idmoein = d.idmoein AND IdTafsil = d.IdTafsil ) FROM ( " &
        "SELECT (n_bank + ' _ ' + shobeh + ' _ ' + define_bank.nam) AS Nam ,define_bank.Refrence ,N'موجودی اولیه بانک' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_bank INNER JOIN Define_Coding ON define_coding.refrence = define_bank.refrence WHERE define_bank.refrence IS NOT NULL " &
        "UNION ALL SELECT Define_Box.Nam ,Define_Box.Refrence ,N'موجودی اولیه صندوق' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Define_Box INNER JOIN Define_Coding ON define_coding.refrence = Define_Box.refrence WHERE Define_Box.refrence IS NOT NULL " &
        "UNION ALL SELECT Define_People.Nam ,Define_People.refrence ,( CASE WHEN STATE = N'بدهکار' THEN N'بدهکاری اول دوره' WHEN STATE = N'بستانکار' THEN N'بستانکاری اول دوره' END ) AS Part ,MonBed = ( CASE WHEN STATE = N'بدهکار' THEN AllMoney ELSE 0 END ) ,MonBes = ( CASE WHEN STATE = N'بستانکار' THEN AllMoney ELSE 0 END ) ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Define_People INNER JOIN Define_Coding ON define_coding.refrence = Define_People.refrence WHERE Define_People.refrence IS NOT NULL " &
        "UNION ALL SELECT define_kala.nam ,define_kala.refrence ,N'موجودی اولیه کالا' AS Part ,MonBed = Mon ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id INNER JOIN Define_Coding ON define_coding.refrence = define_kala.refrence WHERE define_kala.refrence IS NOT NULL " &
        "UNION ALL SELECT define_amval.Nam ,define_amval.refrence ,N'موجودی اولیه اموال' AS Part ,MonBed = AllMoney ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_amval INNER JOIN Define_Coding ON define_coding.refrence = define_amval.refrence WHERE define_amval.refrence IS NOT NULL " &
        "UNION ALL SELECT define_sarmayeh.nam ,define_sarmayeh.refrence ,N'ارزش اسمی سهام دار' AS Part ,MonBed = ( CASE WHEN stat = N'بدهکار' THEN AllMoney ELSE 0 END ) ,MonBes = ( CASE WHEN stat = N'بستانکار' THEN AllMoney ELSE 0 END ) ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM define_sarmayeh INNER JOIN Define_Coding ON define_coding.refrence = define_sarmayeh.refrence WHERE define_sarmayeh.refrence IS NOT NULL " &
        "UNION ALL SELECT (N_Bank + ' _ ' + Shobeh + ' _ ' + Define_People.Nam) AS Nam ,Chk_Get_Pay.refrence ,N'اسناد دریافتی نزد صندوق' AS Part ,MonBed = ISNULL((MoneyChk), 0) ,MonBes = 0 ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople WHERE Define_Coding.Idgroup = 1 AND idkol = 03 AND idmoein = 004 " &
        "UNION ALL SELECT (N_Bank + ' _ ' + Shobeh + ' _ ' + Define_People.Nam) AS Nam ,Chk_Get_Pay.refrence ,N'اسناد پرداختنی نزد صندوق' AS Part ,MonBed = 0 ,MonBes = ISNULL((MoneyChk), 0) ,Define_Coding.Idgroup ,Define_Coding.idKol ,Define_Coding.Idmoein ,Define_Coding.idtafsil FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = Chk_Get_Pay.refrence INNER JOIN Chk_Id ON Chk_Id.ID = Chk_Get_Pay.id INNER JOIN Define_People ON Define_People.ID = Chk_Id.IdPeople WHERE Define_Coding.Idgroup = 3 AND idkol = 02 AND Idmoein = 007 " &
        ") AS d WHERE d.MonBed <> 0 OR d.MonBes <> 0"

    ''' <summary>
    ''' The balance up to @D_date of every account of the groups flagged by GroupFlag (StateTaraz or
    ''' StateSodZyan), over active documents other than closing documents (StatusOnBalanceSheet 2).
    ''' </summary>
    Private Shared Function QueryBalance(ByVal GroupFlag As String) As String
        ' GroupFlag is pasted into the SQL as a column name, so it must be one of the flag columns
        ' of Define_Coding. A group is the Define_Coding row whose idKol, Idmoein and IdTafsil are
        ' all 0. Mandeh is debit minus credit per reference, and MAX picks one value of the
        ' descriptive columns for each reference. A null StatusOnBalanceSheet counts as 1, so such
        ' documents are included. The HAVING clause drops accounts that are zero after rounding to
        ' 2 places: Bed 100.004 and Bes 100 leave 0.004, which rounds to 0.00 and is dropped.
        Return "SELECT I.Refrence ,MAX(I.Idmoein) AS IdMoein ,MAX(I.moeinName) AS MoeinName ,MAX(I.IdTafsil) AS IdTafsil ,MAX(I.TafsilName) AS TafsilName " &
               ",SUM(I.Bed) - SUM(I.Bes) AS Mandeh FROM ListsanadDouble AS L INNER JOIN ItemSanadDouble AS I ON I.IdListSanad = L.IdManualSanad " &
               "INNER JOIN Define_Coding AS C ON C.refrence = I.Refrence " &
               "WHERE L.Active = 1 AND L.D_date <= @D_date AND ISNULL(L.StatusOnBalanceSheet, 1) <> 2 " &
               "AND C.Idgroup IN ( SELECT Idgroup FROM Define_Coding WHERE idKol = 0 AND Idmoein = 0 AND IdTafsil = 0 AND " & GroupFlag & " = 1 ) " &
               "GROUP BY I.Refrence HAVING ROUND(SUM(I.Bed) - SUM(I.Bes), 2) <> 0"
    End Function

    ''' <summary>
    ''' Reads the opening balances and turns each row into one article. Issue then deletes every
    ''' earlier opening document (StatusOnBalanceSheet = 0) and saves this one as manual number 1
    ''' with status 0, all in one transaction. The method returns 0 without writing in three cases:
    ''' there are no balances, number 1 is taken, or the user declines to save an unbalanced draft.
    ''' </summary>
    Public Shared Function Primary(ByVal Dat As String) As Integer
        Try
            Dim Dt As DataTable = Fill(QueryPrimary, Dat)
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("مانده اول دوره ای برای صدور سند افتتاحیه ثبت نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If
            ' The opening document is number 1 (FrmPilotTaraz reads it so); another document must not hold it.
            If CLng(Scalar("SELECT COUNT(*) FROM ListsanadDouble WHERE IdManualSanad = 1 AND ISNULL(StatusOnBalanceSheet, 1) <> 0", Dat)) > 0 Then
                MessageBox.Show("شماره سند 1 به سند دیگری داده شده است؛ سند افتتاحیه باید سند شماره 1 باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If
            Dim Items As New List(Of PublicFunction.ItemSanad)
            Dim SumBed As Double = 0, SumBes As Double = 0
            For Each Row As DataRow In Dt.Rows
                Dim it As New PublicFunction.ItemSanad
                ' IdMoein and MoeinName come from correlated subqueries, so they are DBNull when
                ' the branch has no moein-level coding row. Convert.ToString turns a DBNull name
                ' into an empty string.
                it.IdMoein = Row("IdMoein")
                it.MoeinName = Convert.ToString(Row("MoeinName"))
                it.IdTafsil = Row("idtafsil")
                it.TafsilName = Convert.ToString(Row("TafsilName"))
                it.Refrence = Row("Refrence")
                ' A null amount becomes an empty string through Convert.ToString, and Val of that
                ' gives 0.
                it.Bed = Val(Convert.ToString(Row("MonBed")))
                it.Bes = Val(Convert.ToString(Row("MonBes")))
                it.ArticleDesc = Convert.ToString(Row("Part")) & " - " & Convert.ToString(Row("Nam"))
                SumBed += it.Bed
                SumBes += it.Bes
                Items.Add(it)
            Next
            ' As in FrmAccountingListOne: an unbalanced opening document is saved only as a draft, if the user agrees.
            Dim SanadState As String = "2"
            ' Both sums are rounded to 2 places so floating drift from adding doubles does not
            ' count as imbalance. For example, SumBed 1,000,000.004 and SumBes 1,000,000 both
            ' round to 1,000,000.00, so the document stays in state "2".
            If Math.Round(SumBed, 2) <> Math.Round(SumBes, 2) Then
                If MessageBox.Show(" جمع بدهکاران و بستانکاران در سند افتتاحیه نابرابر است " & vbCrLf & "     آیا می خواهید این سند به صورت پیش نویس ذخیره می شود ", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return 0
                SanadState = "0"
            End If
            ' The arguments are OldWhere for the earlier opening documents, manual number 1, state
            ' "2" or "0" (draft), and StatusOnBalanceSheet "0".
            Return Issue("StatusOnBalanceSheet = 0", 1, Dat, SanadState, "0", Items, "سند افتتاحیه", "افتتاحیه")
        Catch ex As Exception
            ' This catch covers failures in the queries and in building the articles. Issue
            ' handles its own failures and returns 0 itself.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ActionPrimaryAndEndSand", "Primary")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Closes every profit-and-loss account with one reversing article each. It adds one article
    ''' that carries their net result to the balance-sheet profit-and-loss account. The document is
    ''' saved with StatusOnBalanceSheet 1, so it counts as an ordinary document: a later EndSanad
    ''' includes the carried result in the balance-sheet balances it closes.
    ''' </summary>
    Public Shared Function CloseAccounting(ByVal Dat As String) As Integer
        Try
            ' The earlier closing document is left out of the balances, since it is replaced.
            Dim Dt As DataTable = Fill(QueryBalance("StateSodZyan").Replace("WHERE L.Active = 1", "WHERE L.Active = 1 AND ISNULL(L.SanadTypeName, '') <> @NameClose"), Dat)
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("حساب سود و زیان مانده ای برای بستن ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If
            ' The balance-sheet account the result goes to: the account named "سود و زیان" of a balance-sheet group.
            Dim Target As DataTable = Fill("SELECT TOP 1 C.refrence ,C.nam ,M.refrence AS IdMoein ,M.nam AS MoeinName ,C.IdTafsil FROM Define_Coding AS C " &
                                           "LEFT JOIN Define_Coding AS M ON M.Idgroup = C.Idgroup AND M.idKol = C.idKol AND M.Idmoein = C.Idmoein AND M.IdTafsil = 0 " &
                                           "WHERE C.nam LIKE N'%سود%زیان%' AND C.Idmoein <> 0 AND C.Idgroup IN ( SELECT Idgroup FROM Define_Coding WHERE idKol = 0 AND Idmoein = 0 AND IdTafsil = 0 AND StateTaraz = 1 ) " &
                                           "ORDER BY C.IdTafsil DESC ,C.Idgroup ,C.idKol ,C.Idmoein", Dat)
            If Target.Rows.Count = 0 Then
                MessageBox.Show("لطفا ابتدا در کدینگ حساب ها، حساب سود و زیان را در گروه های ترازنامه ای تعریف کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If
            Dim Items As List(Of PublicFunction.ItemSanad) = CloseItems(Dt)
            ' Worked example: revenue Mandeh -500 and expense Mandeh 300 give Net -200, which is a
            ' profit. CloseItems writes Bed 500 and Bes 300, and the target article below gets Bes
            ' 200. Both sides then total 500.
            Dim Net As Double = 0
            For Each Row As DataRow In Dt.Rows
                Net += CDbl(Row("Mandeh"))
            Next
            ' Net debit balance of the P&L accounts (a loss) is debited to the target; a profit is credited.
            Dim it As New PublicFunction.ItemSanad
            it.Refrence = Target.Rows(0)("refrence")
            it.IdMoein = Target.Rows(0)("IdMoein")
            it.MoeinName = Convert.ToString(Target.Rows(0)("MoeinName"))
            it.IdTafsil = Target.Rows(0)("IdTafsil")
            ' The tafsil name is the target account's own name (C.nam), whatever its level.
            it.TafsilName = Convert.ToString(Target.Rows(0)("nam"))
            it.Bed = If(Net > 0, Net, 0)
            it.Bes = If(Net < 0, -Net, 0)
            it.ArticleDesc = NameClose
            Items.Add(it)
            ' Manual number 0 and state "2" are passed. The earlier document is found by its type
            ' name, not by status, because its status 1 is shared with ordinary documents.
            Return Issue("SanadTypeName = N'" & NameClose & "'", 0, Dat, "2", "1", Items, "بستن حساب های موقت", NameClose)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ActionPrimaryAndEndSand", "CloseAccounting")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Closes every balance-sheet account with one reversing article each. QueryBalance leaves out
    ''' status-2 documents, so a re-issue reads the balances from before the earlier closing
    ''' document. Issue then deletes that document (StatusOnBalanceSheet = 2) and saves the new one
    ''' with status 2.
    ''' </summary>
    Public Shared Function EndSanad(ByVal Dat As String) As Integer
        Try
            Dim Dt As DataTable = Fill(QueryBalance("StateTaraz"), Dat)
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("حساب های ترازنامه ای مانده ای برای بستن ندارند", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return 0
            End If
            Return Issue("StatusOnBalanceSheet = 2", 0, Dat, "2", "2", CloseItems(Dt), "سند اختتامیه", "اختتامیه")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ActionPrimaryAndEndSand", "EndSanad")
            Return 0
        End Try
    End Function

    ''' <summary>One article per account that brings its balance (Mandeh = debit - credit) to zero.</summary>
    Private Shared Function CloseItems(ByVal Dt As DataTable) As List(Of PublicFunction.ItemSanad)
        ' Each article mirrors the balance. Mandeh 250 (a debit balance) gives Bes 250, and Mandeh
        ' -80 gives Bed 80. Rows come from QueryBalance, whose HAVING clause already removed zero
        ' balances. The unrounded Mandeh is used as the amount.
        Dim Items As New List(Of PublicFunction.ItemSanad)
        For Each Row As DataRow In Dt.Rows
            Dim Mandeh As Double = CDbl(Row("Mandeh"))
            Dim it As New PublicFunction.ItemSanad
            it.Refrence = Row("Refrence")
            it.IdMoein = Row("IdMoein")
            it.MoeinName = Convert.ToString(Row("MoeinName"))
            it.IdTafsil = Row("IdTafsil")
            it.TafsilName = Convert.ToString(Row("TafsilName"))
            it.Bed = If(Mandeh < 0, -Mandeh, 0)
            it.Bes = If(Mandeh > 0, Mandeh, 0)
            ' This is the same text as NameClose, written out literally.
            it.ArticleDesc = "بستن حساب"
            Items.Add(it)
        Next
        Return Items
    End Function

    ''' <summary>
    ''' Deletes the documents matching OldWhere and saves the new one, in one transaction. Returns 1
    ''' when saved.
    ''' </summary>
    Private Shared Function Issue(ByVal OldWhere As String, ByVal IdManual As Long, ByVal Dat As String, ByVal SanadState As String, ByVal StatusOnBalanceSheet As String,
                                  ByVal Items As List(Of PublicFunction.ItemSanad), ByVal SanadDesc As String, ByVal SanadTypeName As String) As Integer
        ' SqlConnection.EnlistTransaction makes commands on ConectionBank part of this
        ' System.Transactions transaction. Commands on other connections are not part of it.
        Dim Tr As New CommittableTransaction
        Try
            ' The connection must be open before it can be enlisted.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            ' Item rows are found through the header rows that match OldWhere, so they are deleted
            ' first. If the headers went first, the IN subquery would find nothing and the items
            ' would remain.
            Using Cmd As New SqlCommand("DELETE FROM ItemSanadDouble WHERE IdListSanad IN ( SELECT IdManualSanad FROM ListsanadDouble WHERE " & OldWhere & " ); DELETE FROM ListsanadDouble WHERE " & OldWhere, ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            ' IdManual is 1 for the opening document and 0 for the others, and Id_User is the
            ' current user. A returned 0 is taken as failure: the deletion is rolled back, so the
            ' earlier document survives. Otherwise the returned value is shown to the user as the
            ' document number.
            Dim Id As Long = ManualSanad.SaveManualsanad(IdManual, Id_User, "", SanadDesc, Dat, "", SanadState, StatusOnBalanceSheet, Items.ToArray, "0", 0, DBNull.Value, DBNull.Value, "0", 1, SanadTypeName)
            If Id = 0 Then
                Tr.Rollback()
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Return 0
            End If
            ' The commit comes before the connection is closed and before the message, so the
            ' message only appears once the document is stored.
            Tr.Commit()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            MessageBox.Show(SanadDesc & " به شماره " & Id & " صادر شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 1
        Catch ex As Exception
            ' The rollback is wrapped in its own Try because the transaction may already be
            ' aborted. A failing rollback must not escape before the error is logged and 0 is
            ' returned.
            Try
                Tr.Rollback()
            Catch
            End Try
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ActionPrimaryAndEndSand", "Issue")
            Return 0
        Finally
            ' Runs on every path, including the early Return 0 after a rollback.
            Tr.Dispose()
        End Try
    End Function

    Private Shared Function Fill(ByVal Sql As String, ByVal Dat As String) As DataTable
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@D_date", Dat)
            Da.SelectCommand.Parameters.AddWithValue("@NameClose", NameClose)
            Da.SelectCommand.CommandTimeout = 0
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    Private Shared Function Scalar(ByVal Sql As String, ByVal Dat As String) As Object
        Using Cn As New SqlConnection(DataSource)
            Using Cmd As New SqlCommand(Sql, Cn)
                Cmd.Parameters.AddWithValue("@D_date", Dat)
                Cn.Open()
                Return Cmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Class
