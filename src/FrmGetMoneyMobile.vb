Imports System.Data.SqlClient

''' <summary>
''' Confirms one receipt sent from the mobile app (Mobile_Get_Pay_Sanad, id in TxtIdsanad) that
''' FrmGetPayMobile fills in. Saving posts it as FrmGetPayMobile's automatic posting does: one
''' Get_Pay_Sanad header with its box, bank, people-ledger rows and the receipt's mobile cheques,
''' and marks the mobile receipt confirmed. LIdFac then holds the new Get_Pay_Sanad id, which the
''' caller prints when ChkFactor is checked. The amounts come from the phone and stay read-only.
''' </summary>
Public Class FrmGetMoneyMobile

    ''' <summary>
    ''' F2 saves only while BtnSave is enabled, so the key has the same gate as a click.
    ''' BtnSave_Click disables the button for the whole posting and re-enables it only after a
    ''' failure.
    ''' </summary>
    Private Sub FrmGetMoneyMobile_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 And BtnSave.Enabled Then
            BtnSave.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>Runs Sql on ConectionBank (already in the transaction) and returns its scalar.</summary>
    Private Function Exec(ByVal Sql As String, ByVal ParamArray NameValues() As Object) As Object
        ' The command runs on the shared ConectionBank, which BtnSave_Click enlists in its
        ' transaction, so every Exec call in one save commits or rolls back together.
        ' CommandTimeout 0 lifts the time limit for long inserts.
        Using Cmd As New SqlCommand(Sql, ConectionBank)
            ' Arguments come as name/value pairs, so the loop steps by two. For Exec(sql, "@Id",
            ' 5) the length is 2 and only i = 0 runs. A trailing name with no value is skipped,
            ' and a Nothing value is sent as DBNull.Value.
            For i As Integer = 0 To NameValues.Length - 2 Step 2
                Cmd.Parameters.AddWithValue(CStr(NameValues(i)), If(NameValues(i + 1), DBNull.Value))
            Next
            Cmd.CommandTimeout = 0
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>One Moein_People row (T=1, Type 12) of the new receipt; returns its id.</summary>
    Private Function MoeinPeople(ByVal IdSanad As Long, ByVal Mon As Double, ByVal Disc As String, ByVal TypeSanad As Integer) As Long
        ' Every people-ledger row of a receipt is written here with T=1 and Type 12, and
        ' Number_Type links it to the new Get_Pay_Sanad id. The callers pass Type_Sanad 5 for
        ' cash, 6 for transfer, 4 for discount and 7 for cheques. A user id of 0 is stored as
        ' NULL. @@IDENTITY returns the id just inserted.
        Return CLng(Exec("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,1,@IdPeople,@IdUser,12,@Number_Type,@Type_Sanad);SELECT @@IDENTITY",
                         "@D_date", TxtDate.ThisText, "@disc", Disc, "@mon", Mon, "@IdPeople", CLng(TxtIdName.Text), "@IdUser", If(Id_User = 0, CObj(DBNull.Value), Id_User), "@Number_Type", IdSanad, "@Type_Sanad", TypeSanad))
    End Function

    ''' <summary>
    ''' Thousands separators are removed before Val, so "1,250,000" gives 1250000. Empty or
    ''' non-numeric text gives 0, and the save then skips that part through its "&gt; 0" checks.
    ''' </summary>
    Private Shared Function Amount(ByVal T As TextBox) As Double
        Return Val(T.Text.Replace(",", ""))
    End Function

    ''' <summary>
    ''' Builds the optional note suffix for ledger descriptions. For example, "  cheque 12 " becomes
    ''' " - cheque 12", and blank text adds nothing.
    ''' </summary>
    Private Shared Function Desc(ByVal T As TextBox) As String
        Return If(String.IsNullOrEmpty(T.Text.Trim), "", " - " & T.Text.Trim)
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Both the mobile receipt id and the person id must be positive, otherwise the save
        ' quietly does nothing.
        Dim IdMobile As Long = CLng(Val(TxtIdsanad.Text))
        If IdMobile <= 0 Or Val(TxtIdName.Text) <= 0 Then Exit Sub
        ' The four amounts are read once here and reused for the ledger rows, the header update
        ' and the trace message.
        Dim Cash As Double = Amount(TxtCash), Havaleh As Double = Amount(Txtbank), Chk As Double = Amount(TxtChk), Discount As Double = Amount(TxtDiscountC)
        Dim DtChk As New DataTable, DtHavaleh As New DataTable
        ' Stays DBNull when no box row is found, and is then written as NULL.
        Dim IdBox As Object = DBNull.Value
        Try
            ' The cheques and transfer lines of the receipt, and the cash box: the visitor's box,
            ' else the user's box, else the first box (as in the automatic posting).
            Using Da As New SqlDataAdapter("SELECT * ,isnull(SayadiNumber,0) AS Sayadi FROM Mobile_Chk_Get_Pay WHERE idSanad=@Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", IdMobile)
                Da.Fill(DtChk)
            End Using
            ' Transfer lines are read only in multi-transfer mode, and only unconfirmed lines with
            ' State=1. The constant IdMoeinBank column gives each row a slot that the posting loop
            ' fills with its Moein_Bank id.
            If MultiHavaleh Then
                Using Da As New SqlDataAdapter("SELECT IdBankHavaleh AS Idbank ,MonHavaleh ,isnull(traceNumber,'') AS FollowUpId ,isnull(DescHavale,'') AS HavalehDesc ,IdMoeinBank=0 FROM Mobile_Get_Pay_Havaleh WHERE sanadId=@Id AND Confirm=0 AND State=1", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@Id", IdMobile)
                    Da.Fill(DtHavaleh)
                End Using
            End If
            ' The nested isnull takes the first non-NULL choice. For example, with no box for the
            ' visitor and box 3 for the user, IdBox becomes 3. If define_box is empty too, the
            ' result is NULL.
            Using Da As New SqlDataAdapter("SELECT isnull(isnull((SELECT TOP 1 IdBox FROM Define_VisitorRBox WHERE IdVisitor=@IdVisitor),(SELECT TOP 1 idb FROM Define_UserRPBox WHERE iduser=@IdUser)),(SELECT TOP 1 id FROM define_box))", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdVisitor", CLng(Val(lblVisitorId.Text)))
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Dim Dt As New DataTable
                Da.Fill(Dt)
                If Dt.Rows.Count > 0 Then IdBox = Dt.Rows(0)(0)
            End Using
        Catch ex As Exception
            ' All reads so far happen before anything is written, so a failure here only logs and
            ' returns with nothing to undo.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetMoneyMobile", "BtnSave_Click")
            Exit Sub
        End Try
        ' A cheque drawn on a bank missing from the system's bank list stops the save.
        For Each R As DataRow In DtChk.Rows
            ' The bank check also runs before the transaction starts, so a rejected receipt leaves
            ' no rows behind.
            If ThisBankIsInBankListWithoutConnection(Convert.ToString(R("N_Bank"))) = -1 Then
                MessageBox.Show(" نام بانک  در چک دریافتی سند شماره  " & IdMobile & "  .در لیست بانکهای سیستم ثبت نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Next
        ' Per-line transfers are used only when the setting is on, lines exist and the transfer
        ' total is positive. Otherwise a single transfer to TxtIdBank is posted.
        Dim Multi As Boolean = MultiHavaleh And DtHavaleh.Rows.Count > 0 And Havaleh > 0
        ' The Committed flag keeps the Catch block from rolling back after a successful commit, if
        ' a later step such as tracing or notification throws.
        Dim Tr As New Transactions.CommittableTransaction
        Dim Committed As Boolean = False
        Try
            BtnSave.Enabled = False
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            ' The header is inserted first with zero amounts and Active=0, only to obtain the id
            ' that every description and link row needs. The UPDATE near the end fills it in and
            ' activates it.
            Dim IdSanad As Long = CLng(Exec("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(0,0,0,0,0,0,0,0);SELECT @@IDENTITY"))
            Dim IdUser As Object = If(Id_User = 0, CObj(DBNull.Value), Id_User)
            Dim IdMoeinBox As Long = 0, IdMoeinBank As Long = 0, IdSanadCash As Long = 0, IdSanadHavaleh As Long = 0, IdSanadDiscount As Long = 0, IdSanadChk As Long = 0
            If Cash > 0 Then
                ' Cash posts a pair of rows: the box side with T=0 here, and the people side with
                ' T=1 through MoeinPeople.
                IdMoeinBox = CLng(Exec("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,0,@IdBox,@IdUser);SELECT @@IDENTITY",
                                       "@D_date", TxtDate.ThisText, "@disc", "دریافت بابت سند " & IdSanad & Desc(TxtDisc_Cash), "@mon", Cash, "@IdBox", IdBox, "@IdUser", IdUser))
                IdSanadCash = MoeinPeople(IdSanad, Cash, " دریافت نقدی بابت سند" & IdSanad & Desc(TxtDisc_Cash), 5)
            End If
            If Havaleh > 0 Then
                If Multi Then
                    For Each R As DataRow In DtHavaleh.Rows
                        ' Each transfer line gets its own bank row, and its id is stored back into
                        ' the DataTable for the havaleh_Id rows written after the header.
                        ' HavalehDesc is never NULL, because the query replaced NULL with ''.
                        R("IdMoeinBank") = CLng(Exec("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,0,@IDBank,@IdUser);SELECT @@IDENTITY",
                                                     "@D_date", TxtDate.ThisText, "@disc", "دریافت بابت سند " & IdSanad & If(R("HavalehDesc") = "", "", " - " & R("HavalehDesc")), "@mon", R("MonHavaleh"), "@IDBank", R("Idbank"), "@IdUser", IdUser))
                    Next
                Else
                    IdMoeinBank = CLng(Exec("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,0,@IDBank,@IdUser);SELECT @@IDENTITY",
                                            "@D_date", TxtDate.ThisText, "@disc", "دریافت بابت سند " & IdSanad & Desc(TxtDiscbank), "@mon", Havaleh, "@IDBank", CLng(Val(TxtIdBank.Text)), "@IdUser", IdUser))
                End If
                ' Only one people-ledger row is written for the whole transfer total, even when
                ' several bank lines were posted.
                IdSanadHavaleh = MoeinPeople(IdSanad, Havaleh, " مبلغ حواله بانکی بابت سند" & IdSanad & Desc(TxtDiscbank), 6)
            End If
            If Discount > 0 Then IdSanadDiscount = MoeinPeople(IdSanad, Discount, " تخفیف نقدی بابت سند" & IdSanad & Desc(TxtDisc_DisC), 4)
            If Chk > 0 Then
                ' Each mobile cheque becomes a received cheque held in the box (Kind 0, State 0,
                ' Type 12 of this receipt), with its Chk_Id and Chk_State rows.
                For Each R As DataRow In DtChk.Rows
                    ' The number_note subquery gives the highest numeric note number plus one when
                    ' AutoNumChek is set, otherwise 0. SCOPE_IDENTITY is kept in @IdChk so the
                    ' Chk_Id and Chk_State rows share the cheque id, which the batch returns.
                    Dim IdChk As Object = Exec("INSERT INTO Chk_Get_Pay ( GetDate ,PayDate ,MoneyChk ,NumChk ,Kind ,Current_Kind ,Shobeh ,N_Bank ,Number_N ,Disc ,Current_State ,STATE ,Activ ,Type ,Number_Type" &
                                               " ,Current_Type ,Current_Number_Type ,Number_Note ,Type_Chk ,Current_Type_Chk ,IdUser ,StEndAccounting ,KindEndAccounting ,CurrentKindEndAccounting,SayadiNumber )" &
                                               " VALUES ( @GetDate ,@PayDate ,@MoneyChk ,@NumChk ,0 ,0 ,@Shobeh ,@N_Bank ,@Number_N ,@Disc ,0 ,0 ,1 ,12 ,@IdSanad ,12 ,@IdSanad ," &
                                               If(AutoNumChek, " ( SELECT max(cast(number_note AS BIGINT)) + 1 FROM ( SELECT isnumeric(number_note) AS m ,number_note FROM chk_get_pay ) AS d WHERE d.m > 0 AND d.number_note <> '.' ) ", " 0 ") &
                                               " ,1 ,1 ,@IdUser ,-1 ,-1 ,-1 ,@SayadiNumber); DECLARE @IdChk BIGINT = 0 SET @IdChk = ( SELECT SCOPE_IDENTITY()) " &
                                               "INSERT INTO Chk_Id ( Id ,IdPeople ,Current_IdPeople ,IdBank ,IdAmval ,IdDaramad ,IdSarmayeh ,D_date ) VALUES ( @IdChk ,@IdPeople ,@IdPeople ,NULL ,NULL ,NULL ,NULL ,@PayDate ); " &
                                               "INSERT INTO Chk_State ( Id ,D_Date ,Current_State ,Disc ,TmpId ,IdUser ,Current_Number_Type,C_Kind,C_Type,C_Type_Chk,C_IdPeople ) VALUES ( @IdChk ,@PayDate ,0 ,@Disc ,NULL ,@IdUser ,@IdSanad ,0,12,1,@IdPeople); SELECT @IdChk",
                                               "@GetDate", R("sodorDate"), "@PayDate", R("Getdate"), "@MoneyChk", R("MoneyChk"), "@NumChk", R("NumChk"), "@Shobeh", R("Shobeh"), "@N_Bank", R("N_Bank"), "@Number_N", R("Number_N"),
                                               "@Disc", R("Sanad_Disc"), "@IdSanad", IdSanad, "@IdUser", IdUser, "@SayadiNumber", R("Sayadi"), "@IdPeople", CLng(TxtIdName.Text))
                    ' Each mobile cheque is marked confirmed and linked to its new system cheque
                    ' id.
                    Exec("UPDATE Mobile_Chk_Get_Pay SET IdSanadSystem=@IdSanadSystem,Confirm=1 WHERE idSanad=@idSanad AND IdMobileChk=@IdMobileChk", "@IdSanadSystem", IdChk, "@idSanad", IdMobile, "@IdMobileChk", R("IdMobileChk"))
                Next
                ' Like transfers, cheques get one people row for the total Chk, not one per
                ' cheque.
                IdSanadChk = MoeinPeople(IdSanad, Chk, " مبلغ چک بابت سند" & IdSanad & Desc(TxtDisc_Chk), 7)
            End If
            ' Ledger ids of 0 mean that part was not posted and are written as NULL. In per-line
            ' mode the bank id, bank ledger id and follow-up id stay NULL, because the havaleh_Id
            ' rows carry them. DiscSellChk reuses the cheque note.
            Exec("UPDATE Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=1,State=0,EditFlag=1,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh" &
                 ",MonPayChk=@MonPayChk,MonSellChk=0,IdSanadChk=@IdSanadChk,IdSanadHavaleh=@IdSanadHavaleh,DiscDiscount=@DiscDiscount,DiscChk=@DiscChk,DiscSellChk=@DiscChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,Sanad=NULL" &
                 ",type_Reciver=@type_Reciver,code_Reciver=@code_Reciver,FollowUpIdHavale=@FollowUpIdHavale WHERE Id=@Id",
                 "@D_date", TxtDate.ThisText, "@Idname", CLng(TxtIdName.Text), "@IdUser", IdUser, "@Discount", Discount, "@IdSanadDiscount", If(IdSanadDiscount = 0, CObj(DBNull.Value), IdSanadDiscount),
                 "@Cash", Cash, "@IdSanadCash", If(IdSanadCash = 0, CObj(DBNull.Value), IdSanadCash), "@MonHavaleh", Havaleh,
                 "@IdBankHavaleh", If(Multi Or Val(TxtIdBank.Text) = 0, CObj(DBNull.Value), CLng(Val(TxtIdBank.Text))), "@DiscHavaleh", TxtDiscbank.Text.Trim,
                 "@MonPayChk", Chk, "@IdSanadChk", If(IdSanadChk = 0, CObj(DBNull.Value), IdSanadChk), "@IdSanadHavaleh", If(IdSanadHavaleh = 0, CObj(DBNull.Value), IdSanadHavaleh),
                 "@DiscDiscount", TxtDisc_DisC.Text.Trim, "@DiscChk", TxtDisc_Chk.Text.Trim, "@IdBoxMoein", If(IdMoeinBox = 0, CObj(DBNull.Value), IdMoeinBox), "@IdBox", IdBox,
                 "@IdBankMoein", If(Multi Or IdMoeinBank = 0, CObj(DBNull.Value), IdMoeinBank), "@AllDisc", TxtName.Text & If(TxtDisc.Text.Trim = "", "", " - " & TxtDisc.Text.Trim), "@DiscCash", TxtDisc_Cash.Text.Trim,
                 "@type_Reciver", If(ChkReceiver.Checked, CObj(1), DBNull.Value), "@code_Reciver", If(ChkReceiver.Checked And Val(TxtIdReciver.Text) > 0, CObj(CLng(Val(TxtIdReciver.Text))), DBNull.Value),
                 "@FollowUpIdHavale", If(Multi Or Val(TxtFollowupIdHavaleh.Text) = 0, CObj(DBNull.Value), TxtFollowupIdHavaleh.Text.Trim), "@Id", IdSanad)
            If Multi Then
                For Each R As DataRow In DtHavaleh.Rows
                    ' Each transfer line is linked to its bank row, to the single transfer people
                    ' row and to the header, with Type_R 12.
                    Exec("INSERT INTO havaleh_Id (Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R) VALUES(@Idbank,@MonHavaleh,@FollowUpId,@HavalehDesc,@IdMoeinBank,@IdMoeinPeople,@IdsanadRelation,12)",
                         "@Idbank", R("Idbank"), "@MonHavaleh", R("MonHavaleh"), "@FollowUpId", R("FollowUpId"), "@HavalehDesc", R("HavalehDesc"), "@IdMoeinBank", R("IdMoeinBank"), "@IdMoeinPeople", If(IdSanadHavaleh = 0, CObj(DBNull.Value), IdSanadHavaleh), "@IdsanadRelation", IdSanad)
                Next
                ' The same State and Confirm filter as the read marks exactly the lines that were
                ' posted.
                Exec("UPDATE Mobile_Get_Pay_Havaleh SET Confirm=1 WHERE sanadId=@sanadId AND State=1 AND Confirm=0", "@sanadId", IdMobile)
            End If
            ' Marks the mobile receipt confirmed and records the chosen person and the system
            ' receipt id, which ties the two records together.
            Exec("UPDATE Mobile_Get_Pay_Sanad SET Idpeople=@Idpeople,IdSanadSystem=@IdSanadSystem,Confirm=1 WHERE Id=@Id", "@Idpeople", CLng(TxtIdName.Text), "@IdSanadSystem", IdSanad, "@Id", IdMobile)
            Tr.Commit()
            Committed = True
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' LIdFac receives the new receipt id only after the commit.
            LIdFac.Text = IdSanad
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب", "جدید", "ثبت سند :" & IdSanad & " طرف حساب:" & TxtName.Text & " جمع مبلغ:" & (Cash + Havaleh + Chk + Discount), "")
            Dim Recivers As String = GetIdReciverNotification(TxtIdName.Text, "ZarinOrderApp", "SwitchingGetpay")
            ' A notification is sent only when GetIdReciverNotification returns at least one
            ' recipient.
            If Recivers <> "" Then CheckAppNotification("SwitchingGetpay", "ZarinOrderApp", 0, Recivers)
            Me.Close()
        Catch ex As Exception
            If Not Committed Then
                ' Any failure before the commit undoes every row written through Exec, including
                ' the mobile confirmation flags.
                Tr.Rollback()
                Tr.Dispose()
            End If
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The button is re-enabled so the user can retry after the logged error.
            BtnSave.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetMoneyMobile", "BtnSave_Click")
        End Try
    End Sub

End Class
