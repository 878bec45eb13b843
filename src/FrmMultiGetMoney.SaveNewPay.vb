Imports System.Data.SqlClient
Imports System.Transactions
Imports CYVOVO.ActionOnAutomaticSanad

Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A grid amount as a number: new mode shows thousands separators ("1,234,567"), and an empty,
    ''' DBNull or Nothing cell counts as 0.
    ''' </summary>
    Public Shared Function MonCell(ByVal Value As Object) As Decimal
        ' Nothing and DBNull are checked first, because ToString would fail on Nothing.
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return 0D
        Dim d As Decimal = 0D
        ' Commas are dropped and a slash becomes the decimal point, so "1,234/5" parses as 1234.5.
        ' When TryParse fails it sets d to 0, so text such as "abc" also gives 0.
        Decimal.TryParse(Value.ToString.Replace(",", "").Replace("/", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d)
        Return d
    End Function

    ''' <summary>
    ''' The warning for a receipt row that cannot be saved, or "" when it can: cash needs a box and
    ''' a single bank transfer needs a bank (a multiple transfer carries its own banks).
    ''' </summary>
    Public Shared Function RowWarning(ByVal Cash As Decimal, ByVal Havaleh As Decimal, ByVal IdBox As Object, ByVal IdBank As Object, ByVal Multi As Boolean) As String
        ' Val reads the leading number of the id text, and a missing id becomes "" and so 0. The
        ' box check comes first, so a row lacking both a box and a bank gets the box warning: Cash
        ' 100 with IdBox DBNull returns at once.
        If Cash > 0 And Val(If(IdBox Is Nothing OrElse IdBox Is DBNull.Value, "", IdBox.ToString)) = 0 Then Return "صندوق را انتخاب کنید"
        ' With Multi True the bank is not checked, since each transfer in the list names its own
        ' bank.
        If Havaleh > 0 And Not Multi And Val(If(IdBank Is Nothing OrElse IdBank Is DBNull.Value, "", IdBank.ToString)) = 0 Then Return "بانک حواله را انتخاب کنید"
        Return ""
    End Function

    ''' <summary>
    ''' New mode (LEdit "0"): one receipt (Get_Pay_Sanad, State 0) per grid row with an amount,
    ''' posted as Editpay posts an edited one: cash to Moein_Box, transfers to Moein_Bank, and each
    ''' part to the party's ledger (Moein_People, Type 12, Type_Sanad 4 discount, 5 cash, 6
    ''' transfer, 7 cheque), plus the invoice's payment row. All rows go in one transaction. A row
    ''' whose cheques were entered already has its receipt (CreateSanad) and its cheques
    ''' (Recive_Check); that receipt is filled in. After the commit the multiple transfers are
    ''' written to havaleh_Id and the automatic documents are built, as Editpay does.
    ''' </summary>
    Private Function SaveNewPay() As Boolean
        ' False is the default result; every exit below also returns its value explicitly.
        SaveNewPay = False
        ' The first loop only checks rows and collects their indices. Nothing is written until
        ' every row passes, so a warning on any row leaves the database untouched.
        Dim Rows As New List(Of Integer)
        Dim MultiList As New Dictionary(Of Integer, Havale())
        For i As Integer = 0 To DGV.RowCount - 1
            Dim Cash As Decimal = MonCell(DGV.Item("Cln_MonCash", i).Value)
            Dim Havaleh As Decimal = MonCell(DGV.Item("Cln_MonHavaleh", i).Value)
            ' Sum is the whole receipt. A row whose amounts total 0 or less, such as an all-empty
            ' row, is skipped without a warning.
            Dim Sum As Decimal = Cash + Havaleh + MonCell(DGV.Item("Cln_MonChk", i).Value) + MonCell(DGV.Item("Cln_MonDiscount", i).Value)
            If Sum <= 0 Then Continue For
            ' The transfers of a multiple transfer are matched by invoice id, as Editpay does.
            If MultiHavaleh And MultiHavaleh_savestate And Havaleh > 0 Then
                ' Val turns an empty invoice cell into 0, so such a row filters on Type_number=0.
                Dt_List_Havale.DefaultView.RowFilter = "Type_number=" & Val(If(DGV.Item("Cln_IdFactor", i).Value Is DBNull.Value, "", Convert.ToString(DGV.Item("Cln_IdFactor", i).Value)))
                If Dt_List_Havale.DefaultView.Count > 0 Then
                    Dim L(Dt_List_Havale.DefaultView.Count - 1) As Havale
                    For j As Integer = 0 To Dt_List_Havale.DefaultView.Count - 1
                        Dim R As DataRowView = Dt_List_Havale.DefaultView(j)
                        L(j).Id = R("Id")
                        L(j).Idbank = R("Idbank")
                        L(j).Nam = R("Nam")
                        L(j).MonHavaleh = R("MonHavaleh")
                        L(j).FollowUpId = If(R("FollowUpId") Is DBNull.Value, "", R("FollowUpId"))
                        L(j).HavalehDesc = If(R("HavalehDesc") Is DBNull.Value, "", R("HavalehDesc"))
                        ' These ids are reset. IdMoeinBank is filled per transfer in the save
                        ' loop, and Type_R is fixed at 12, the type Load passes to
                        ' FillDt_List_Havale.
                        L(j).IdMoeinBank = 0
                        L(j).IdMoeinPeople = 0
                        L(j).IdSanad = 0
                        L(j).Type_R = 12
                        L(j).Type_number = R("Type_number")
                        L(j).Idpos = If(R("Idpos") Is DBNull.Value, 0, R("Idpos"))
                    Next
                    ' Only rows with at least one matching transfer get an entry. A row with a
                    ' transfer amount but no match is saved as a single transfer, so RowWarning
                    ' requires a bank for it.
                    MultiList(i) = L
                End If
                ' The filter is cleared so that the next row, and any other user of the view, sees
                ' all transfers.
                Dt_List_Havale.DefaultView.RowFilter = ""
            End If
            Dim Warning As String = RowWarning(Cash, Havaleh, DGV.Item("Cln_IdBox", i).Value, DGV.Item("Cln_IdBank", i).Value, MultiList.ContainsKey(i))
            If Warning <> "" Then
                MessageBox.Show(Warning & " (" & DGV.Item("Cln_PeopleName", i).Value & ")", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Focus moves to the box column for the box warning, and to the transfer bank
                ' column otherwise.
                DGV.CurrentCell = DGV.Item(If(Cash > 0 And Warning.Contains("صندوق"), "Cln_BoxName", "Cln_NameBankHavaleh"), i)
                Return False
            End If
            Rows.Add(i)
        Next
        If Rows.Count = 0 Then
            MessageBox.Show("مبلغ سند وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' This keeps each row's transfer ledger id for the havaleh_Id write after the commit.
        Dim IdHavalehPeople As New Dictionary(Of Integer, Long)
        ' One transaction covers every row. An error on any row undoes the writes of all rows,
        ' including receipts inserted below.
        Dim Tr As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            For Each i As Integer In Rows
                Dim Cash As Decimal = MonCell(DGV.Item("Cln_MonCash", i).Value)
                Dim Havaleh As Decimal = MonCell(DGV.Item("Cln_MonHavaleh", i).Value)
                Dim Chk As Decimal = MonCell(DGV.Item("Cln_MonChk", i).Value)
                Dim Discount As Decimal = MonCell(DGV.Item("Cln_MonDiscount", i).Value)
                Dim IsMulti As Boolean = MultiList.ContainsKey(i)
                Dim ManualSanad As String = Convert.ToString(DGV.Item("Cln_ManualSanad", i).Value).Trim
                ' IdFactor is the invoice id, or DBNull when the cell is empty or 0. Its value
                ' later picks the payment table.
                Dim IdFactor As Object = If(Val(Convert.ToString(DGV.Item("Cln_IdFactor", i).Value)) > 0, CObj(CLng(Val(Convert.ToString(DGV.Item("Cln_IdFactor", i).Value)))), DBNull.Value)
                Dim IdUser As Object = If(Id_User = 0, DBNull.Value, CObj(Id_User))

                ' The receipt made for the row's cheques is kept; otherwise one is made now.
                Dim IdSanad As Long = CLng(Val(Convert.ToString(DGV.Item("Cln_IdSanad", i).Value)))
                ' Val of an empty cell gives 0, which means the row has no receipt yet. A receipt
                ' from CreateSanad was committed in its own transaction, so a rollback here leaves
                ' it in place with its zero amounts.
                If IdSanad = 0 Then
                    Using Cmd As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(0,0,0,0,0,0,0,0);SELECT @@IDENTITY", ConectionBank)
                        IdSanad = CLng(Cmd.ExecuteScalar())
                    End Using
                End If

                Dim IdBoxMoein As Long = 0, IdBankMoein As Long = 0
                Dim IdSanadDiscount As Long = 0, IdSanadCash As Long = 0, IdSanadHavaleh As Long = 0, IdSanadChk As Long = 0
                If Cash > 0 Then
                    ' The box row gets T 0, while PeopleLedger writes the party's rows with T 1.
                    Using Cmd As New SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", ConectionBank)
                        Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
                        Cmd.Parameters.AddWithValue("@disc", "دریافت بابت سند " & IdSanad & Desc(DGV.Item("Cln_DescCash", i).Value))
                        Cmd.Parameters.AddWithValue("@mon", Cash)
                        Cmd.Parameters.AddWithValue("@T", 0)
                        Cmd.Parameters.AddWithValue("@IdBox", CLng(Val(Convert.ToString(DGV.Item("Cln_IdBox", i).Value))))
                        Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                        IdBoxMoein = CLng(Cmd.ExecuteScalar())
                    End Using
                End If
                If Havaleh > 0 Then
                    Using Cmd As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", ConectionBank)
                        ' For a multiple transfer, each list entry gets its own Moein_Bank row
                        ' with its own amount and bank. IdBankMoein stays 0 in this case, so
                        ' Get_Pay_Sanad.IdBankMoein is saved as NULL.
                        If IsMulti Then
                            Dim L() As Havale = MultiList(i)
                            For j As Integer = 0 To L.Length - 1
                                Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
                                Cmd.Parameters.AddWithValue("@disc", "دریافت بابت سند " & IdSanad & Desc(L(j).HavalehDesc))
                                Cmd.Parameters.AddWithValue("@mon", L(j).MonHavaleh)
                                Cmd.Parameters.AddWithValue("@T", 0)
                                Cmd.Parameters.AddWithValue("@IDBank", L(j).Idbank)
                                Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                                Cmd.Parameters.AddWithValue("@Idpos", If(Val(Convert.ToString(L(j).Idpos)) = 0, DBNull.Value, L(j).Idpos))
                                ' The new id goes into the array element. L is the same array
                                ' stored in MultiList(i), so the id is already there when the
                                ' transfers are written after the commit.
                                L(j).IdMoeinBank = CLng(Cmd.ExecuteScalar())
                                ' Clearing lets the next pass add the same parameter names again
                                ' on the reused command.
                                Cmd.Parameters.Clear()
                            Next
                        Else
                            Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
                            Cmd.Parameters.AddWithValue("@disc", "دریافت بابت سند " & IdSanad & Desc(DGV.Item("Cln_DescHavaleh", i).Value))
                            Cmd.Parameters.AddWithValue("@mon", Havaleh)
                            Cmd.Parameters.AddWithValue("@T", 0)
                            Cmd.Parameters.AddWithValue("@IDBank", CLng(Val(Convert.ToString(DGV.Item("Cln_IdBank", i).Value))))
                            Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                            ' A POS id of 0, or an empty cell, is saved as NULL.
                            Cmd.Parameters.AddWithValue("@Idpos", If(Val(Convert.ToString(DGV.Item("Cln_IdPos", i).Value)) = 0, DBNull.Value, DGV.Item("Cln_IdPos", i).Value))
                            IdBankMoein = CLng(Cmd.ExecuteScalar())
                        End If
                    End Using
                End If
                ' A typed manual document number is added to every ledger text of the row.
                Dim Daftar As String = If(ManualSanad = "", "", " سند دفتری " & ManualSanad)
                ' Each amount above zero gets its own ledger row, in the order discount, cash,
                ' transfer, cheque, and the receipt stores that row's id.
                If Discount > 0 Then IdSanadDiscount = PeopleLedger(i, IdSanad, " تخفیف نقدی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescDiscount", i).Value), Discount, 4)
                If Cash > 0 Then IdSanadCash = PeopleLedger(i, IdSanad, " دریافت نقدی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescCash", i).Value), Cash, 5)
                If Havaleh > 0 Then IdSanadHavaleh = PeopleLedger(i, IdSanad, " مبلغ حواله بانکی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescHavaleh", i).Value), Havaleh, 6)
                If Chk > 0 Then IdSanadChk = PeopleLedger(i, IdSanad, " مبلغ چک بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescChk", i).Value), Chk, 7)

                ' The same columns Editpay writes; a multiple transfer keeps its banks in havaleh_Id.
                Using Cmd As New SqlCommand("Update Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=1,State=0,EditFlag=1,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,MonSellChk=0,IdSanadChk=@IdSanadChk,IdSanadHavaleh=@IdSanadHavaleh,DiscDiscount=@DiscDiscount,DiscChk=@DiscChk,DiscSellChk=NULL,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,Sanad=@Sanad,FactorId=@FactorId,FollowUpIdHavale=@FollowUpIdHavale,IdExitFactor=@IdExitFactor WHERE Id=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
                    Cmd.Parameters.AddWithValue("@Idname", DGV.Item("Cln_IdPeople", i).Value)
                    Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                    Cmd.Parameters.AddWithValue("@Discount", Discount)
                    Cmd.Parameters.AddWithValue("@IdSanadDiscount", NullIfZero(IdSanadDiscount))
                    Cmd.Parameters.AddWithValue("@Cash", Cash)
                    Cmd.Parameters.AddWithValue("@IdSanadCash", NullIfZero(IdSanadCash))
                    Cmd.Parameters.AddWithValue("@MonHavaleh", Havaleh)
                    ' The bank id is saved only for a single transfer; the banks of a multiple
                    ' transfer go to havaleh_Id.
                    Cmd.Parameters.AddWithValue("@IdBankHavaleh", If(Havaleh > 0 And Not IsMulti, CObj(CLng(Val(Convert.ToString(DGV.Item("Cln_IdBank", i).Value)))), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@DiscHavaleh", Convert.ToString(DGV.Item("Cln_DescHavaleh", i).Value))
                    Cmd.Parameters.AddWithValue("@MonPayChk", Chk)
                    Cmd.Parameters.AddWithValue("@IdSanadChk", NullIfZero(IdSanadChk))
                    Cmd.Parameters.AddWithValue("@IdSanadHavaleh", NullIfZero(IdSanadHavaleh))
                    Cmd.Parameters.AddWithValue("@DiscDiscount", Convert.ToString(DGV.Item("Cln_DescDiscount", i).Value))
                    Cmd.Parameters.AddWithValue("@DiscChk", Convert.ToString(DGV.Item("Cln_DescChk", i).Value))
                    Cmd.Parameters.AddWithValue("@IdBoxMoein", NullIfZero(IdBoxMoein))
                    Cmd.Parameters.AddWithValue("@IdBox", If(Val(Convert.ToString(DGV.Item("Cln_IdBox", i).Value)) = 0, DBNull.Value, CObj(CLng(Val(Convert.ToString(DGV.Item("Cln_IdBox", i).Value))))))
                    Cmd.Parameters.AddWithValue("@IdBankMoein", NullIfZero(IdBankMoein))
                    Cmd.Parameters.AddWithValue("@AllDisc", Convert.ToString(DGV.Item("Cln_AllDesc", i).Value))
                    Cmd.Parameters.AddWithValue("@DiscCash", Convert.ToString(DGV.Item("Cln_DescCash", i).Value))
                    Cmd.Parameters.AddWithValue("@Sanad", ManualSanad)
                    Cmd.Parameters.AddWithValue("@FactorId", IdFactor)
                    ' The follow-up number is saved only for a single transfer whose number is
                    ' above 0.
                    Cmd.Parameters.AddWithValue("@FollowUpIdHavale", If(Havaleh > 0 And Not IsMulti And Val(Convert.ToString(DGV.Item("Cln_FollowUpNumber", i).Value)) > 0, CObj(CLng(Val(Convert.ToString(DGV.Item("Cln_FollowUpNumber", i).Value)))), DBNull.Value))
                    ' Empty or non-numeric exit-number text gives Val 0, and so NULL.
                    Cmd.Parameters.AddWithValue("@IdExitFactor", If(Val(TxtExitFactor.Text) > 0, CObj(CLng(Val(TxtExitFactor.Text))), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@Id", IdSanad)
                    Cmd.ExecuteNonQuery()
                End Using
                If Chk > 0 Then
                    ' Cheques entered before saving were attached to this receipt with Type 12.
                    ' They become active only now, inside the same transaction.
                    Using Cmd As New SqlCommand("UPDATE Chk_Get_Pay SET Activ=1 WHERE ([Type] =12 ) AND (Number_Type = @IdSanad)", ConectionBank)
                        Cmd.Parameters.AddWithValue("@IdSanad", IdSanad)
                        Cmd.ExecuteNonQuery()
                    End Using
                End If
                ' The invoice's payment row, in the table Editpay chooses: Pay leaves the discount out.
                Using Cmd As New SqlCommand("INSERT INTO " & If(IdFactor IsNot DBNull.Value, "PayLimitFrosh", "PayFirstWantedFrosh") & " (IdSanad,IdFactor,Pay,Discount) VALUES(@IdSanad,@IdFactor,@Pay,@Discount)", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdSanad", IdSanad)
                    Cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
                    Cmd.Parameters.AddWithValue("@Pay", Cash + Havaleh + Chk)
                    Cmd.Parameters.AddWithValue("@Discount", Discount)
                    Cmd.ExecuteNonQuery()
                End Using
                ' The id is written back to the row so that the loop after the commit can read it.
                DGV.Item("Cln_IdSanad", i).Value = IdSanad
                IdHavalehPeople(i) = IdSanadHavaleh
            Next
            Tr.Commit()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' Rollback undoes the writes of every row and the method returns False, so the
            ' post-commit steps below do not run.
            Tr.Rollback()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMultiGetMoney", "SaveNewPay")
            Return False
        End Try

        ' As in Editpay, these run after the commit and cannot undo the saved receipts.
        For Each i As Integer In Rows
            ' Rows holds only the rows saved above, so each one has a receipt id in Cln_IdSanad.
            Dim IdSanad As Long = CLng(DGV.Item("Cln_IdSanad", i).Value)
            If MultiList.ContainsKey(i) Then
                ' The row's transfers go into the shared List_HavaleArray for
                ' InsertORupdateTable_Havaleh_Id, along with the ledger id of the transfer. The
                ' array is emptied right after, so the next row starts with no transfers.
                List_HavaleArray = MultiList(i)
                InsertORupdateTable_Havaleh_Id(IdSanad, 12, IdHavalehPeople(i), False, False)
                Array.Resize(List_HavaleArray, 0)
            End If
            ' Errors while building automatic documents are ignored, so one failing row does not
            ' stop the remaining rows or this row's TraceUser entry.
            Try
                If PublicFunction.AutoConvert Then
                    ' Automatic documents are built only when AutoConvert is on and either
                    ' Double_State is 1 or hasNewFloatingCoding is set. hasNewFloatingCoding
                    ' chooses Factor over getGetMoney.
                    If Double_State = 1 Or hasNewFloatingCoding Then
                        Dim sanadinfo As New GetSanadInfo()
                        If hasNewFloatingCoding Then
                            sanadinfo.Factor(IdSanad, 11)
                        Else
                            sanadinfo.getGetMoney(IdSanad, 11)
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            ' The logged total is computed again from the four amount cells.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب - خروجی", "جدید", "ثبت سند :" & IdSanad & " طرف حساب:" & DGV.Item("Cln_PeopleName", i).Value & " جمع مبلغ:" & (MonCell(DGV.Item("Cln_MonCash", i).Value) + MonCell(DGV.Item("Cln_MonHavaleh", i).Value) + MonCell(DGV.Item("Cln_MonChk", i).Value) + MonCell(DGV.Item("Cln_MonDiscount", i).Value)), "")
        Next
        ' The flag is cleared so that loaded transfers are not matched again until
        ' FillDt_List_Havale sets it.
        MultiHavaleh_savestate = False
        Return True
    End Function

    ''' <summary>One part of row RowIndex's receipt in the party's ledger (T=1, Type 12).</summary>
    Private Function PeopleLedger(ByVal RowIndex As Integer, ByVal IdSanad As Long, ByVal Disc As String, ByVal Mon As Decimal, ByVal TypeSanad As Integer) As Long
        ' The row is written on ConectionBank, so it joins the transaction SaveNewPay enlisted.
        ' Number_Type links it to the receipt, and Type_Sanad tells which part of the receipt it
        ' records. The new id is returned.
        Using Cmd As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,1,@IdPeople,@IdUser,12,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
            Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
            Cmd.Parameters.AddWithValue("@disc", Disc)
            Cmd.Parameters.AddWithValue("@mon", Mon)
            Cmd.Parameters.AddWithValue("@IdPeople", DGV.Item("Cln_IdPeople", RowIndex).Value)
            Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
            Cmd.Parameters.AddWithValue("@Number_Type", IdSanad)
            Cmd.Parameters.AddWithValue("@Type_Sanad", TypeSanad)
            Return CLng(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' An empty or blank note gives "". Any other note is trimmed and prefixed with " - ", so "
    ''' note " becomes " - note".
    ''' </summary>
    Private Shared Function Desc(ByVal Value As Object) As String
        Dim s As String = If(Value Is Nothing OrElse Value Is DBNull.Value, "", Value.ToString.Trim)
        Return If(s = "", "", " - " & s)
    End Function

    ''' <summary>
    ''' A zero id is saved as NULL rather than 0.
    ''' </summary>
    Private Shared Function NullIfZero(ByVal Id As Long) As Object
        Return If(Id = 0, DBNull.Value, CObj(Id))
    End Function

End Class
