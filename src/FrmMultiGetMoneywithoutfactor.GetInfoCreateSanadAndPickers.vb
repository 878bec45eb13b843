' Loads the lines of one multi-receipt list into the grid and handles entry in its cells. GetInfo
' reads the Get_Pay_Sanad rows for the list id in TxtListIdGetMoney, fills the header boxes from
' the first row and binds the grid through bsK. Key presses in the grid's cell editor arrive
' through txt_dgv, which DGV_EditingControlShowing re-points at each new editor. The check, box
' and person columns open pickers instead of taking typed text. CreateListSanad and CreateSanad
' each insert one row inside their own committable transaction on the shared ConectionBank and
' return the new identity, or 0 on failure. CalculateRow recomputes the row whose index is held in
' RowNumber, so callers set RowNumber first.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the database for the list id in TxtListIdGetMoney. Any failure,
    ''' including a non-numeric id rejected by CLng, is logged through GetError and closes the form.
    ''' </summary>
    Private Sub GetInfo()
        Try
            ' The grid is unbound here and bound again at the end, after dsK has been refilled.
            DGV.DataSource = Nothing
            dsK.Clear()

            ' The inner query d gives one row per line of the list, and leaves out lines whose id
            ' is the Turning of a listsanaddouble row with sanadtype 11 and sanadstate 2.
            ' SumMonGet adds cash, transfer, paid check and discount. Moein is the person's
            ' balance: T=0 sums, minus T=1 sums, plus Allmoney signed by State, plus the
            ' double-entry balance when Double_State is 1. DarCash is Cash as a percent of Moein,
            ' rounded to 2 places. For example, Cash 500 and Moein 2000 give 25. A Moein of 0
            ' becomes NULL through NULLIF, so the percent falls back to 0.
            strK = "select * " &
                   ",DarCash = isnull(round(( (isnull(Cash, 0) * 100) / ( NULLIF(Moein,0) ) ), 2),0) " &
                   ",DarDiscount = isnull(round(( (isnull(Discount, 0) * 100) / ( NULLIF(Moein,0) ) ), 2),0) " &
                   ",Mandehkol = Moein" &
                   ",Remain = Moein + SumMonGet from(SELECT * " &
                   ",LLimit = (isnull(Cash, 0) + isnull(MonHavaleh, 0) + isnull(MonPayChk, 0) + isnull(Discount, 0)) " &
                   ",( SELECT nam FROM define_box WHERE id = d.idbox ) AS NamBox " &
                   ",isnull(( select nam from define_reciver where id=d.IdReciver ), '') AS ReciverName " &
                   ",isnull(( select nam from define_driver where id=d.IdDriver ), '') AS DriverName " &
                   ",ISNULL((select nam from Define_Visitor where id=d.idvisitor) ,'') as VisitorName " &
                   ",isnull((select nam from Define_Visitor where id=d.idvisitor ),'') as UserName " &
                   ",( SELECT n_bank FROM define_bank WHERE id = d.IdBankHavaleh ) AS Namebank " &
                   ",SumMonGet = (isnull(Cash, 0) + isnull(MonHavaleh, 0) + isnull(MonPayChk, 0) + isnull(Discount, 0)) " &
                   ", (SELECT SUM(OnMoney+bed+bes)" & If(Double_State = 1, "+isnull((select MandehDouble=sum(bed)-sum(bes) from itemsanaddouble inner join listsanaddouble on ListsanadDouble.IdManualSanad=itemsanaddouble.IdListSanad" & " where SanadState>=1 and StatusOnBalanceSheet<>0 and idlistsanad>0 and active=1 and insert_type=0" & " AND refrence=(select refrence from Define_People WHERE ID = d.Idname)),0)", "") & " AS Moein" & " FROM (SELECT ISNULL(SUM(MON),0) AS BED FROM Moein_People WHERE IDPeople =d.Idname AND T=0) AS Bed,(SELECT ISNULL(SUM(MON),0)*(-1) AS BES FROM Moein_People WHERE IDPeople =d.Idname AND T=1) As Bes,(SELECT ISNULL(SUM(AllOneMoney.Allmoney),0) As OnMoney FROM (SELECT Allmoney= CASE [State] WHEN N'بستانکار' THEN Allmoney *(-1) WHEN N'بدهکار' THEN Allmoney Else 0 End FROM Define_People WHERE Id=d.Idname )As AllOneMoney )As One) as Moein" &
                   " FROM ( SELECT BtnText = N'ارتباط با وعده' ,Get_Pay_Sanad.id ,define_people.nam AS PeopleNam " &
                   ",D_date ,Idname ,ListmultiGetMoney.IdUser " &
                   ",Discount ,IdSanadDiscount ,Cash ,IdSanadCash " &
                   ",MonHavaleh ,IdBankHavaleh ,DiscHavaleh " &
                   ",MonPayChk ,IdSanadChk ,IdSanadHavaleh " &
                   ",DiscDiscount ,DiscChk ,IdBoxMoein " &
                   ",IdBox ,IdBankMoein ,AllDisc ,DiscCash " &
                   ",Sanad ,FactorId AS Idfactor ,FollowUpIdHavale " &
                   ",IdExitFactor ,idreciver ,iddriver ,Idvisitor " &
                   "FROM Get_Pay_Sanad " &
                   "INNER JOIN define_people ON define_people.id = Get_Pay_Sanad.idname " &
                   "inner join ListmultiGetMoney on ListmultiGetMoney.id=Get_Pay_Sanad.IdListsanad " &
                   "WHERE IdListsanad = " & CLng(TxtListIdGetMoney.Text.Trim) & " and Get_Pay_Sanad.id not in(select  Turning from listsanaddouble where Turning in (select id from get_pay_sanad where IdListsanad=" & CLng(TxtListIdGetMoney.Text.Trim) & ") and sanadtype=11 and sanadstate=2)) AS d " &
                   ") as dd"

            ' The adapter from an earlier load is disposed before a new one replaces it in the
            ' same field.
            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlDataAdapter(strK, DataSource)
            dtaK.Fill(dsK, "ListGet")

            ' When the list has no rows, the header boxes keep whatever they held before.
            If dsK.Tables("ListGet").Rows.Count > 0 Then
                FarsiDate1.ThisText = dsK.Tables("ListGet").Rows(0)("D_date")

                ' DBNull becomes an empty string, so the text boxes always get text.
                TxtDriverName.Text = If(dsK.Tables("ListGet").Rows(0)("DriverName") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("DriverName"))
                TxtIdDriver.Text = If(dsK.Tables("ListGet").Rows(0)("IdDriver") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("IdDriver"))

                TxtReciverName.Text = If(dsK.Tables("ListGet").Rows(0)("ReciverName") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("ReciverName"))
                TxtIdReciver.Text = If(dsK.Tables("ListGet").Rows(0)("IdReciver") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("IdReciver"))

                TxtVisitor.Text = If(dsK.Tables("ListGet").Rows(0)("VisitorName") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("VisitorName"))
                TxtIdVisitor.Text = If(dsK.Tables("ListGet").Rows(0)("idvisitor") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("idvisitor"))

                TxtBank.Text = If(dsK.Tables("ListGet").Rows(0)("Namebank") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("Namebank"))
                TxtIdBank.Text = If(dsK.Tables("ListGet").Rows(0)("IdBankHavaleh") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("IdBankHavaleh"))
                ' ChkBank is ticked only when the bank lookup returned a name, and the Enabled
                ' settings below follow these check boxes.
                ChkBank.Checked = If(dsK.Tables("ListGet").Rows(0)("Namebank") Is DBNull.Value, 0, 1)

                TxtBox.Text = If(dsK.Tables("ListGet").Rows(0)("NamBox") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("NamBox"))
                TxtIdBox.Text = If(dsK.Tables("ListGet").Rows(0)("idbox") Is DBNull.Value, "", dsK.Tables("ListGet").Rows(0)("idbox"))
                ChkBox.Checked = If(dsK.Tables("ListGet").Rows(0)("NamBox") Is DBNull.Value, 0, 1)
            End If

            ' With AutoGenerateColumns off, only the columns defined on the grid are shown, each
            ' one bound to a query field by its DataPropertyName.
            DGV.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "ListGet"
            DGV.DataSource = bsK

            TxtBank.Enabled = ChkBank.Checked
            TxtBox.Enabled = ChkBox.Checked

            ' The list id is locked after loading, which keeps the grid tied to the list it was
            ' read for.
            TxtListIdGetMoney.Enabled = False

            DGV.AllowUserToDeleteRows = False

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "GetInfo")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Because txt_dgv carries a Handles clause, assigning it moves the KeyPress handler to the
    ''' editor just shown. This is how typing in any cell reaches txt_dgv_KeyPress.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = e.Control
    End Sub

    ''' <summary>
    ''' Inserts one ListmultiGetMoney header row and returns its identity. After any failure it
    ''' rolls back and returns 0, so callers should read 0 as "no list created".
    ''' </summary>
    Private Function CreateListSanad() As Long
        Dim AcceptTransaction As New Transactions.CommittableTransaction
        Dim Id As Long = 0

        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Enlisting after Open ties the insert to AcceptTransaction, so Commit or Rollback
            ' decides whether the row is kept.
            ConectionBank.EnlistTransaction(AcceptTransaction)

            Using Cmd As New SqlCommand("INSERT ListmultiGetMoney" &
                                        " (Date,IdUser,Idvisitor,IdReciver,IdDriver)" &
                                        " VALUES(@Date,@IdUser,@Idvisitor,@IdReciver,@IdDriver);" &
                                        "SELECT @@IDENTITY", ConectionBank)
                ' The second argument of AddWithValue only seeds the value; the Value set after it
                ' is what is sent. The header row gets Date 0 and the form's visitor, receiver and
                ' driver ids.
                Cmd.Parameters.AddWithValue("@Date", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.Int).Value = Id_User
                Cmd.Parameters.AddWithValue("@Idvisitor", SqlDbType.Int).Value = TxtIdVisitor.Text
                Cmd.Parameters.AddWithValue("@IdReciver", SqlDbType.BigInt).Value = TxtIdReciver.Text
                Cmd.Parameters.AddWithValue("@IdDriver", SqlDbType.BigInt).Value = TxtIdDriver.Text
                ' ExecuteScalar returns the SELECT @@IDENTITY value, which is converted to Long
                ' when assigned to Id.
                Id = Cmd.ExecuteScalar()
            End Using

            AcceptTransaction.Commit()
            AcceptTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return Id
        Catch ex As Exception
            AcceptTransaction.Rollback()
            AcceptTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "CreateListSanad")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Inserts an inactive Get_Pay_Sanad row with every amount at zero, only to obtain an id. The
    ''' check column calls it when a line has no sanad id yet, so the check dialog has an id to
    ''' record against.
    ''' </summary>
    Private Function CreateSanad() As Long
        Dim AcceptTransaction As New Transactions.CommittableTransaction
        Dim Id As Long = 0
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(AcceptTransaction)

            Using Cmd As New SqlCommand("INSERT Get_Pay_Sanad" &
                                        " (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk)" &
                                        " VALUES(@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk);" &
                                        "SELECT @@IDENTITY", ConectionBank)
                Cmd.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                Id = Cmd.ExecuteScalar()
            End Using

            AcceptTransaction.Commit()
            AcceptTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return Id
        Catch ex As Exception
            AcceptTransaction.Rollback()
            AcceptTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "CreateSanad")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Routes each key by the current cell's column. In the transfer, cash and discount columns the
    ''' key falls through and is typed normally. In the check, box and person columns the key is
    ''' swallowed and a dialog opens instead.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_dgv.KeyPress

        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonHavaleh").Index Then

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonCash").Index Then

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonCash").Index Then

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonDiscount").Index Then

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonChk").Index Then

            ' Setting Handled keeps the key out of the cell, so the check amount comes only from
            ' the dialog.
            e.Handled = True

            ' The form's date is placed in Get_Date_Sodoor before the dialog opens.
            Get_Date_Sodoor = ""
            Get_Date_Sodoor = FarsiDate1.ThisText

            Using frm_Bed As New Recive_Check
                frm_Bed.LName.Text = DGV("Cln_PeopleName", DGV.CurrentRow.Index).Value
                frm_Bed.LIdname.Text = DGV("Cln_IdPeople", DGV.CurrentRow.Index).Value

                ' A missing id or an id of "0" gets a fresh row from CreateSanad. If that insert
                ' fails it returns 0, so the next key press in this cell tries again.
                If String.IsNullOrEmpty(DGV("Cln_IdSanad", DGV.CurrentRow.Index).Value) Or DGV("Cln_IdSanad", DGV.CurrentRow.Index).Value = "0" Then
                    DGV("Cln_IdSanad", DGV.CurrentRow.Index).Value = CreateSanad()
                End If

                frm_Bed.LFac.Text = DGV("Cln_IdSanad", DGV.CurrentRow.Index).Value

                frm_Bed.LState.Text = 12

                frm_Bed.ShowDialog()
                If LEdit.Text = "1" Then
                    BtnCancle.Enabled = False
                End If

                ' Commas are stripped from the dialog's total so that CalculateRow can convert the
                ' cell with CDbl.
                DGV("Cln_MonChk", DGV.CurrentRow.Index).Value = frm_Bed.TxtallmoneyPay.Text.Replace(",", "")
            End Using

            DGV.EndEdit()
            ' RowNumber has to point at this row before the call, because CalculateRow reads
            ' RowNumber rather than CurrentRow.
            RowNumber = DGV.CurrentRow.Index
            CalculateRow()
        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_BoxName").Index Then

            ' Box_List reports its choice through the shared Tmp_Namkala and IdKala. A non-empty
            ' Tmp_Namkala is taken as a selection; otherwise the cells are left unchanged.
            e.Handled = True
            Using Frm = New Box_List
                Frm.ShowDialog()
            End Using
            DGV.Focus()
            If Tmp_Namkala <> "" Then
                DGV("Cln_BoxName", DGV.CurrentRow.Index).Value = Tmp_Namkala
                DGV("Cln_IdBox", DGV.CurrentRow.Index).Value = IdKala
            End If

            DGV.EndEdit()

        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_PeopleName").Index Then

            e.Handled = True
            Using Frm = New People_List
                Frm.ShowDialog()
            End Using
            DGV.Focus()
            If Tmp_Namkala <> "" Then
                DGV("Cln_PeopleName", DGV.CurrentRow.Index).Value = Tmp_Namkala
                DGV("Cln_IdPeople", DGV.CurrentRow.Index).Value = IdKala
                ' This is the same text the query returns as BtnText for lines that are already
                ' saved.
                DGV("Cln_Promise", DGV.CurrentRow.Index).Value = "ارتباط با وعده"
                ' A newly chosen person starts with Remain and MandehKol equal to the balance from
                ' GetMoeinPeople, before any amount is entered.
                DGV("Cln_Moein", DGV.CurrentRow.Index).Value = GetMoeinPeople(IdKala)
                DGV("Cln_Remain", DGV.CurrentRow.Index).Value = DGV("Cln_Moein", DGV.CurrentRow.Index).Value
                DGV("Cln_MandehKol", DGV.CurrentRow.Index).Value = DGV("Cln_Moein", DGV.CurrentRow.Index).Value
            End If

            DGV.EndEdit()

            ' CalculateRow recomputes the row held in RowNumber, which this branch does not set.
            CalculateRow()
        End If
    End Sub

    ''' <summary>
    ''' Sums the cash, transfer, discount and check cells of row RowNumber, counting an empty or
    ''' DBNull cell as 0, then sets MandehKol to Remain minus that sum. Any exception, such as from
    ''' a non-numeric cell, is swallowed, and anything already written to the row stays as it is.
    ''' </summary>
    Private Sub CalculateRow()
        Try
            Dim SumMon As Decimal = 0
            SumMon = If(DGV("Cln_MonCash", RowNumber).Value Is DBNull.Value Or DGV("Cln_MonCash", RowNumber).Value Is Nothing, 0, CDbl(DGV("Cln_MonCash", RowNumber).Value)) +
                     (If(DGV("Cln_MonHavaleh", RowNumber).Value Is DBNull.Value Or DGV("Cln_MonHavaleh", RowNumber).Value Is Nothing, 0, CDbl(DGV("Cln_MonHavaleh", RowNumber).Value)) +
                     If(DGV("Cln_MonDiscount", RowNumber).Value Is DBNull.Value Or DGV("Cln_MonDiscount", RowNumber).Value Is Nothing, 0, CDbl(DGV("Cln_MonDiscount", RowNumber).Value))) +
                     If(DGV("Cln_MonChk", RowNumber).Value Is DBNull.Value Or DGV("Cln_MonChk", RowNumber).Value Is Nothing, 0, CDbl(DGV("Cln_MonChk", RowNumber).Value))

            If LEdit.Text = "0" Then
                ' When LEdit is "0" the total is shown with thousands separators, so 1500000
                ' becomes "1,500,000". With this pattern a total of zero shows as an empty string.
                DGV("Cln_SumMonGet", RowNumber).Value = Format(Val(SumMon), "###,###,###")
            Else
                DGV("Cln_SumMonGet", RowNumber).Value = SumMon
            End If
            ' Slashes in Remain are changed to dots before CDec converts it. For example, a Remain
            ' of 2000000 and a sum of 500000 give a MandehKol of 1500000.
            DGV("Cln_MandehKol", RowNumber).Value = Val(CDec(DGV("Cln_Remain", RowNumber).Value.ToString.Replace("/", ".")) - SumMon)

        Catch ex As Exception

        End Try
    End Sub

End Class
