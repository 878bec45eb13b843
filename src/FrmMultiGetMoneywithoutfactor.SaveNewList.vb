Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' New mode (LEdit "0") saves the list through SaveNewList and closes the form. Edit mode has no
    ''' save routine in this form's code, so it saves nothing.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Commits the cell still being edited, so SaveNewList reads its typed value and not
            ' the value from before the edit.
            DGV.EndEdit()
            ' Edit mode (LEdit not "0") leaves silently here, with the form still enabled and
            ' open.
            If LEdit.Text <> "0" Then Exit Sub
            ' Disabling the whole form blocks a second click and any grid edits while the rows are
            ' read and written.
            Me.Enabled = False
            ' On False, whether from a warning or a rolled-back transaction, the form stays open
            ' and LOk stays "0", so closing it later still rolls back the row vouchers.
            If SaveNewList() = False Then
                Me.Enabled = True
                Exit Sub
            End If
            ' LOk must be "1" before Close, because FormClosing rolls back every row voucher while
            ' LOk is "0".
            LOk.Text = "1"
            Me.Enabled = True
            Me.Close()
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The box of row RowIndex: its own (Cln_IdBox), else the form's box when ChkBox is ticked.
    ''' The bank is the form's bank when ChkBank is ticked, else the row's (Cln_IdBank).
    ''' </summary>
    Private Function RowBox(ByVal RowIndex As Integer) As Long
        ' Convert.ToString turns Nothing or DBNull into an empty string, which Val reads as 0.
        ' Example: the cell is empty, ChkBox is ticked and TxtIdBox is "7", so the result is 7. A
        ' cell of "3" gives 3 whatever the check box says.
        Dim Id As Long = CLng(Val(Convert.ToString(DGV.Item("Cln_IdBox", RowIndex).Value)))
        If Id = 0 And ChkBox.Checked Then Id = CLng(Val(TxtIdBox.Text))
        Return Id
    End Function

    Private Function RowBank(ByVal RowIndex As Integer) As Long
        ' The header bank wins only when it is ticked and positive. Example: ChkBank is ticked but
        ' TxtIdBank is empty, so Val gives 0 and the row's Cln_IdBank is used.
        If ChkBank.Checked And Val(TxtIdBank.Text) > 0 Then Return CLng(Val(TxtIdBank.Text))
        Return CLng(Val(Convert.ToString(DGV.Item("Cln_IdBank", RowIndex).Value)))
    End Function

    ''' <summary>
    ''' One ListmultiGetMoney header (as CreateListSanad writes it) and one receipt (Get_Pay_Sanad,
    ''' State 0, IdListsanad = the header) per grid row with a party and an amount, posted as
    ''' FrmMultiGetMoney posts a receipt: cash to Moein_Box, the transfer to Moein_Bank, and each
    ''' part to the party's ledger (Moein_People, Type 12, Type_Sanad 4 discount, 5 cash, 6
    ''' transfer, 7 cheque). The receipt made for a row's cheques (CreateSanad) is filled in. A row
    ''' that carries an invoice (Cln_IdFactor) also gets its PayLimitFrosh row. All in one
    ''' transaction.
    ''' </summary>
    Private Function SaveNewList() As Boolean
        ' Every early exit below returns this False.
        SaveNewList = False
        Dim Rows As New List(Of Integer)
        For i As Integer = 0 To DGV.RowCount - 1
            ' The grid's blank entry row is never saved.
            If DGV.Rows(i).IsNewRow Then Continue For
            Dim Cash As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonCash", i).Value)
            Dim Havaleh As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonHavaleh", i).Value)
            ' A row whose four amounts sum to zero or less is skipped with no warning. An
            ' all-empty row sums to 0 through MonCell.
            If Cash + Havaleh + FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonChk", i).Value) + FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonDiscount", i).Value) <= 0 Then Continue For
            ' The party check comes first. Only when a party is present does RowWarning judge the
            ' cash and transfer against the box and bank resolved for this row.
            Dim Warning As String = If(Val(Convert.ToString(DGV.Item("Cln_IdPeople", i).Value)) = 0, "طرف حساب را انتخاب کنید", FrmMultiGetMoney.RowWarning(Cash, Havaleh, RowBox(i), RowBank(i), False))
            ' The first warning stops the whole save before anything is written to the database.
            If Warning <> "" Then
                MessageBox.Show(Warning, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Rows.Add(i)
        Next
        ' When no row qualifies, nothing is written and no transaction is opened.
        If Rows.Count = 0 Then
            MessageBox.Show("مبلغ سند وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' A zero Id_User is stored as NULL in the receipt.
        Dim IdUser As Object = If(Id_User = 0, DBNull.Value, CObj(Id_User))
        Dim Tr As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Each command below runs on ConectionBank and so joins Tr. A rollback removes the
            ' header, the receipts, the ledger rows and the PayLimitFrosh rows together.
            ConectionBank.EnlistTransaction(Tr)
            Dim IdList As Long = 0
            ' The header is inserted once, before any receipt, because its new identity becomes
            ' IdListsanad on every receipt of this save.
            Using Cmd As New SqlCommand("INSERT ListmultiGetMoney (Date,IdUser,Idvisitor,IdReciver,IdDriver) VALUES(@Date,@IdUser,@Idvisitor,@IdReciver,@IdDriver);SELECT @@IDENTITY", ConectionBank)
                Cmd.Parameters.AddWithValue("@Date", 0)
                Cmd.Parameters.AddWithValue("@IdUser", Id_User)
                ' An empty or zero visitor, receiver or driver id is stored as NULL.
                Cmd.Parameters.AddWithValue("@Idvisitor", If(Val(TxtIdVisitor.Text) = 0, DBNull.Value, CObj(CLng(Val(TxtIdVisitor.Text)))))
                Cmd.Parameters.AddWithValue("@IdReciver", If(Val(TxtIdReciver.Text) = 0, DBNull.Value, CObj(CLng(Val(TxtIdReciver.Text)))))
                Cmd.Parameters.AddWithValue("@IdDriver", If(Val(TxtIdDriver.Text) = 0, DBNull.Value, CObj(CLng(Val(TxtIdDriver.Text)))))
                IdList = CLng(Cmd.ExecuteScalar())
            End Using
            ' The second pass reads the same cells again. The disabled form keeps them unchanged
            ' since the checks above.
            For Each i As Integer In Rows
                Dim Cash As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonCash", i).Value)
                Dim Havaleh As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonHavaleh", i).Value)
                Dim Chk As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonChk", i).Value)
                Dim Discount As Decimal = FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonDiscount", i).Value)
                Dim IdBox As Long = RowBox(i), IdBank As Long = RowBank(i)
                Dim ManualSanad As String = Convert.ToString(DGV.Item("Cln_ManualSanad", i).Value).Trim
                Dim IdFactor As Long = CLng(Val(Convert.ToString(DGV.Item("Cln_IdFactor", i).Value)))

                ' A row that already holds a receipt id, such as one from CreateSanad made for its
                ' cheques, keeps that receipt. Otherwise a zeroed placeholder is inserted first,
                ' so its id can appear in the ledger descriptions before the real values are
                ' written.
                Dim IdSanad As Long = CLng(Val(Convert.ToString(DGV.Item("Cln_IdSanad", i).Value)))
                If IdSanad = 0 Then
                    Using Cmd As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(0,0,0,0,0,0,0,0);SELECT @@IDENTITY", ConectionBank)
                        IdSanad = CLng(Cmd.ExecuteScalar())
                    End Using
                End If
                ' A ledger id left at 0 is stored as NULL by NullIfZero in the update below.
                Dim IdBoxMoein As Long = 0, IdBankMoein As Long = 0
                If Cash > 0 Then IdBoxMoein = Ledger("Moein_Box", "IdBox", IdBox, "دریافت بابت سند " & IdSanad & Desc(DGV.Item("Cln_DescCash", i).Value), Cash)
                If Havaleh > 0 Then IdBankMoein = Ledger("Moein_Bank", "IDBank", IdBank, "دریافت بابت سند " & IdSanad & Desc(DGV.Item("Cln_DescHavaleh", i).Value), Havaleh)
                ' The manual voucher text is added to the party descriptions only when one was
                ' entered.
                Dim Daftar As String = If(ManualSanad = "", "", " سند دفتری " & ManualSanad)
                Dim IdSanadDiscount As Long = 0, IdSanadCash As Long = 0, IdSanadHavaleh As Long = 0, IdSanadChk As Long = 0
                ' Each part is posted only when it is positive. Example: Cash 500 with all else 0
                ' gives one Moein_Box row and one Moein_People row with Type_Sanad 5, and the
                ' other ids stay 0.
                If Discount > 0 Then IdSanadDiscount = PeopleLedger(i, IdSanad, " تخفیف نقدی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescDiscount", i).Value), Discount, 4)
                If Cash > 0 Then IdSanadCash = PeopleLedger(i, IdSanad, " دریافت نقدی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescCash", i).Value), Cash, 5)
                If Havaleh > 0 Then IdSanadHavaleh = PeopleLedger(i, IdSanad, " مبلغ حواله بانکی بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescHavaleh", i).Value), Havaleh, 6)
                If Chk > 0 Then IdSanadChk = PeopleLedger(i, IdSanad, " مبلغ چک بابت سند" & IdSanad & Daftar & Desc(DGV.Item("Cln_DescChk", i).Value), Chk, 7)

                ' This overwrites the placeholder, or the CreateSanad receipt, with the full
                ' values and sets Active and EditFlag to 1.
                Using Cmd As New SqlCommand("Update Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=1,State=0,EditFlag=1,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,MonSellChk=0,IdSanadChk=@IdSanadChk,IdSanadHavaleh=@IdSanadHavaleh,DiscDiscount=@DiscDiscount,DiscChk=@DiscChk,DiscSellChk=NULL,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,Sanad=@Sanad,FactorId=@FactorId,FollowUpIdHavale=@FollowUpIdHavale,IdListsanad=@IdListsanad WHERE Id=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
                    Cmd.Parameters.AddWithValue("@Idname", CLng(Val(Convert.ToString(DGV.Item("Cln_IdPeople", i).Value))))
                    Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                    Cmd.Parameters.AddWithValue("@Discount", Discount)
                    Cmd.Parameters.AddWithValue("@IdSanadDiscount", NullIfZero(IdSanadDiscount))
                    Cmd.Parameters.AddWithValue("@Cash", Cash)
                    Cmd.Parameters.AddWithValue("@IdSanadCash", NullIfZero(IdSanadCash))
                    Cmd.Parameters.AddWithValue("@MonHavaleh", Havaleh)
                    ' The bank id is kept only when a transfer amount exists. Otherwise NULL is
                    ' stored even if a bank was resolved.
                    Cmd.Parameters.AddWithValue("@IdBankHavaleh", If(Havaleh > 0, NullIfZero(IdBank), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@DiscHavaleh", Convert.ToString(DGV.Item("Cln_DescHavaleh", i).Value))
                    Cmd.Parameters.AddWithValue("@MonPayChk", Chk)
                    Cmd.Parameters.AddWithValue("@IdSanadChk", NullIfZero(IdSanadChk))
                    Cmd.Parameters.AddWithValue("@IdSanadHavaleh", NullIfZero(IdSanadHavaleh))
                    Cmd.Parameters.AddWithValue("@DiscDiscount", Convert.ToString(DGV.Item("Cln_DescDiscount", i).Value))
                    Cmd.Parameters.AddWithValue("@DiscChk", Convert.ToString(DGV.Item("Cln_DescChk", i).Value))
                    Cmd.Parameters.AddWithValue("@IdBoxMoein", NullIfZero(IdBoxMoein))
                    ' Likewise, the box is stored only when there is cash.
                    Cmd.Parameters.AddWithValue("@IdBox", If(Cash > 0, NullIfZero(IdBox), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@IdBankMoein", NullIfZero(IdBankMoein))
                    Cmd.Parameters.AddWithValue("@AllDisc", Convert.ToString(DGV.Item("Cln_AllDesc", i).Value))
                    Cmd.Parameters.AddWithValue("@DiscCash", Convert.ToString(DGV.Item("Cln_DescCash", i).Value))
                    Cmd.Parameters.AddWithValue("@Sanad", ManualSanad)
                    Cmd.Parameters.AddWithValue("@FactorId", NullIfZero(IdFactor))
                    Cmd.Parameters.AddWithValue("@FollowUpIdHavale", If(Havaleh > 0, NullIfZero(CLng(Val(Convert.ToString(DGV.Item("Cln_FollowUpNumber", i).Value)))), DBNull.Value))
                    Cmd.Parameters.AddWithValue("@IdListsanad", IdList)
                    Cmd.Parameters.AddWithValue("@Id", IdSanad)
                    Cmd.ExecuteNonQuery()
                End Using
                ' These are the type 12 cheque records tied to this receipt, the same ones
                ' RoolBackSanad deletes. They are activated only when the row has a cheque amount.
                If Chk > 0 Then
                    Using Cmd As New SqlCommand("UPDATE Chk_Get_Pay SET Activ=1 WHERE ([Type] =12 ) AND (Number_Type = @IdSanad)", ConectionBank)
                        Cmd.Parameters.AddWithValue("@IdSanad", IdSanad)
                        Cmd.ExecuteNonQuery()
                    End Using
                End If
                If IdFactor > 0 Then
                    Using Cmd As New SqlCommand("INSERT INTO PayLimitFrosh (IdSanad,IdFactor,Pay,Discount) VALUES(@IdSanad,@IdFactor,@Pay,@Discount)", ConectionBank)
                        Cmd.Parameters.AddWithValue("@IdSanad", IdSanad)
                        Cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
                        ' Pay is cash plus transfer plus cheque, and the discount is stored apart.
                        ' Example: 500 + 200 + 0 gives Pay 700 with Discount 50.
                        Cmd.Parameters.AddWithValue("@Pay", Cash + Havaleh + Chk)
                        Cmd.Parameters.AddWithValue("@Discount", Discount)
                        Cmd.ExecuteNonQuery()
                    End Using
                End If
                ' The post-commit loop and FormClosing read the receipt id back from this cell.
                DGV.Item("Cln_IdSanad", i).Value = IdSanad
            Next
            Tr.Commit()
            Tr.Dispose()
            ' The connection is closed here even if it was already open before this call.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' Any failure inside the loop undoes every row, not just the failing one, and
            ' BtnSave_Click re-enables the form.
            Tr.Rollback()
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoneywithoutfactor", "SaveNewList")
            Return False
        End Try

        ' After the commit, as FrmMultiGetMoney does: automatic documents and the user trace.
        For Each i As Integer In Rows
            ' The cell was set to the id just above, so a direct CLng is enough here.
            Dim IdSanad As Long = CLng(DGV.Item("Cln_IdSanad", i).Value)
            Try
                ' Automatic documents are made only when AutoConvert is set. hasNewFloatingCoding
                ' picks Factor over getGetMoney, and getGetMoney runs only when Double_State is 1.
                If PublicFunction.AutoConvert Then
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
            ' The traced total is the sum of the four parts, discount included. Example: 500 + 200
            ' + 0 + 50 gives 750.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت گروهی", "جدید", "ثبت سند :" & IdSanad & " طرف حساب:" & DGV.Item("Cln_PeopleName", i).Value & " جمع مبلغ:" & (FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonCash", i).Value) + FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonHavaleh", i).Value) + FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonChk", i).Value) + FrmMultiGetMoney.MonCell(DGV.Item("Cln_MonDiscount", i).Value)), "")
        Next
        Return True
    End Function

    ''' <summary>A box (Moein_Box) or bank (Moein_Bank) ledger row for a receipt (T=0).</summary>
    Private Function Ledger(ByVal Table As String, ByVal IdColumn As String, ByVal IdValue As Long, ByVal Disc As String, ByVal Mon As Decimal) As Long
        ' Table and IdColumn are joined into the SQL text and come only from the fixed names
        ' passed in SaveNewList. The values go in as parameters, and the new row's identity is
        ' returned.
        Using Cmd As New SqlCommand("INSERT " & Table & " (D_date,disc,mon,T," & IdColumn & ",IdUser) VALUES(@D_date,@disc,@mon,0,@Id,@IdUser);SELECT @@IDENTITY", ConectionBank)
            Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
            Cmd.Parameters.AddWithValue("@disc", Disc)
            Cmd.Parameters.AddWithValue("@mon", Mon)
            Cmd.Parameters.AddWithValue("@Id", IdValue)
            Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
            Return CLng(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>One part of row RowIndex's receipt in the party's ledger (T=1, Type 12).</summary>
    Private Function PeopleLedger(ByVal RowIndex As Integer, ByVal IdSanad As Long, ByVal Disc As String, ByVal Mon As Decimal, ByVal TypeSanad As Integer) As Long
        ' T is 1 here and 0 in Ledger. Number_Type ties each party row to its receipt id.
        Using Cmd As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,1,@IdPeople,@IdUser,12,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
            Cmd.Parameters.AddWithValue("@D_date", FarsiDate1.ThisText)
            Cmd.Parameters.AddWithValue("@disc", Disc)
            Cmd.Parameters.AddWithValue("@mon", Mon)
            Cmd.Parameters.AddWithValue("@IdPeople", CLng(Val(Convert.ToString(DGV.Item("Cln_IdPeople", RowIndex).Value))))
            Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
            Cmd.Parameters.AddWithValue("@Number_Type", IdSanad)
            Cmd.Parameters.AddWithValue("@Type_Sanad", TypeSanad)
            Return CLng(Cmd.ExecuteScalar())
        End Using
    End Function

    Private Shared Function Desc(ByVal Value As Object) As String
        ' Nothing, DBNull and blank text all give an empty string. Example: "  note " becomes " -
        ' note", and an empty cell adds nothing to the description.
        Dim s As String = If(Value Is Nothing OrElse Value Is DBNull.Value, "", Value.ToString.Trim)
        Return If(s = "", "", " - " & s)
    End Function

    Private Shared Function NullIfZero(ByVal Id As Long) As Object
        ' 0 becomes DBNull. Any other id is boxed as Long so it can fill the same Object-typed
        ' parameter.
        Return If(Id = 0, DBNull.Value, CObj(Id))
    End Function
End Class
