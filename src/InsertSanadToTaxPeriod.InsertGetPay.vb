' Copies one receipt or payment document, the Get_Pay_Sanad row whose id is PrimIdSanad, into the
' new period database together with its cash box, person ledger, bank transfer and cheque records.
' The source row is read first on ConectionBank. The writes up to the commit then share one
' transaction on NewConectionBankToTax: a zero-amount header row is inserted to obtain the new
' document id, ledger rows are inserted that point at that id, cheques are copied from OldDbname,
' and a final UPDATE fills the header with the amounts and the new ledger ids. After the commit,
' follow-up routines for the transfer list, cheque states and any linked charge document run
' outside that transaction. Exceptions thrown inside the Try roll back any pending transaction and
' are reported through the returned TransferResult.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' StateGetPay chooses the document direction and the cheque link column: 0 uses Number_Type,
    ''' any other value uses Current_Number_Type. InsertType 1 keeps the source id through
    ''' IDENTITY_INSERT, while other values take new identity values. InsertType 2 also triggers the
    ''' extra cheque state updates and the reseed on failure. The result carries Success and, on
    ''' failure, ErrorMessage.
    ''' </summary>
    Public Function InsertGetPay(PrimIdSanad As Long, StateGetPay As Integer, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, InsertType As Integer) As TransferResult
        ' Declared outside the Try so the Catch can reach it; it stays Nothing until
        ' BeginTransaction, so a failure before that point skips the rollback.
        Dim tran As SqlTransaction = Nothing
        Dim tr As New TransferResult()
        ' Closing and then reopening makes the method start from a freshly opened source
        ' connection instead of one left open by an earlier call.
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        ' Ids of the rows created in the new period; 0 means the row was not created, and the
        ' final UPDATE turns each 0 into DBNull.
        Dim IdRecivedNew As Long = 0
        Dim Id_BoxMoeinNew As Long = 0
        Dim IdCashMoeinNew As Long = 0
        Dim Id_BankMoeinNew As Long = 0
        Dim IdSanadHavaleh As Long = 0
        Dim SanadChkNew As Long = 0
        Dim IdSanadNewRecived As Long = 0

        Try
            Dim where_type As String = ""
            ' where_type is spliced into the cheque SQL below as a column name, so it may only
            ' hold one of these two literal column names.
            If StateGetPay = 0 Then
                where_type = "Number_Type"
            Else
                'StateGetPay=1
                where_type = "Current_Number_Type"
            End If

            ' Besides being copied, these amounts act as switches: each positive value creates its
            ' own ledger entry, and zero or negative values create none.
            Dim Discount As Long = 0
            Dim Cash As Long = 0
            Dim MonHavaleh As Long = 0
            Dim MonPayChk As Long = 0
            Dim MonSellChk As Long = 0
            Dim d_date As String = ""
            Dim idname As Long = 0
            Dim idUser As Long = 0
            Dim Active As Long = 0
            Dim state As Long = 0
            Dim Editflag As Long = 0
            Dim DiscHavaleh As String = ""
            Dim DiscDiscount As String = ""
            Dim DiscChk As String = ""
            Dim DiscSellChk As String = ""
            Dim DiscCash As String = ""
            Dim AllDisc As String = ""
            Dim sanad As String = ""
            Dim FollowUpIdHavale As String = ""
            Dim type_Reciver As String = ""
            Dim code_Reciver As String = ""
            Dim IdBankHavaleh As Long = 0
            Dim IdBox As Long = 0
            Dim IdSanadCharge As Long = 0
            Dim IdPos As Long = 0
            ' Prefix for the box and bank descriptions; the new document id is appended directly
            ' after it.
            Dim Title_Sanad As String = If(StateGetPay = 0, "دریافت بابت سند ", "پرداخت بابت سند ")
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            Dim MyReader2 As SqlDataReader = Nothing
            ' Reads the single header row by id. Idpos is looked up through the row's IdBankMoein
            ' in Moein_Bank and falls back to 0 when there is no bank entry. PrimIdSanad is a
            ' Long, so only digits reach the SQL text.
            Using Cmd As New SqlCommand("Select d_date,idname,IdBankHavaleh,IdBox,iduser,active,[state],Editflag,Discount,Cash,MonHavaleh,MonPayChk " _
                  & " ,MonSellChk,DiscHavaleh,DiscDiscount,DiscChk,DiscSellChk,AllDisc,DiscCash,sanad,FollowUpIdHavale,type_Reciver,code_Reciver,isnull(IdSanadCharge,0) as IdSanadCharge " _
                  & " ,Idpos =isnull( CASE WHEN IdBankMoein IS NOT NULL THEN ( SELECT Idpos FROM Moein_Bank WHERE Moein_Bank.ID = IdBankMoein ) ELSE 0 END,0) From Get_Pay_Sanad where id =" & PrimIdSanad, ConectionBank)
                ' A CommandTimeout of 0 lets the read run without a time limit.
                Cmd.CommandTimeout = 0
                ' The reader is consumed after the command's Using block ends; it stays tied to
                ' ConectionBank until that connection is closed further down.
                MyReader2 = Cmd.ExecuteReader
            End Using
            ' When the id has no row, every value keeps its default of 0 or "", so only an empty
            ' header is inserted and updated, with no ledger or cheque rows.
            If MyReader2.HasRows Then
                MyReader2.Read()
                ' Each column maps DBNull to 0 for numbers or "" for text, so later comparisons
                ' such as Cash > 0 never see DBNull.
                Discount = If(MyReader2("Discount") Is DBNull.Value, 0, CLng(MyReader2("Discount")))
                Cash = If(MyReader2("Cash") Is DBNull.Value, 0, CLng(MyReader2("Cash")))
                MonHavaleh = If(MyReader2("MonHavaleh") Is DBNull.Value, 0, CLng(MyReader2("MonHavaleh")))
                MonPayChk = If(MyReader2("MonPayChk") Is DBNull.Value, 0, CLng(MyReader2("MonPayChk")))
                MonSellChk = If(MyReader2("MonSellChk") Is DBNull.Value, 0, CLng(MyReader2("MonSellChk")))
                d_date = If(MyReader2("d_date") Is DBNull.Value, 0, CStr(MyReader2("d_date")))
                idname = If(MyReader2("idname") Is DBNull.Value, 0, CLng(MyReader2("idname")))
                idUser = If(MyReader2("idUser") Is DBNull.Value, 0, CLng(MyReader2("idUser")))
                Active = If(MyReader2("Active") Is DBNull.Value, 0, CLng(MyReader2("Active")))
                state = If(MyReader2("state") Is DBNull.Value, 0, CLng(MyReader2("state")))
                Editflag = If(MyReader2("Editflag") Is DBNull.Value, 0, CLng(MyReader2("Editflag")))
                DiscHavaleh = If(MyReader2("DiscHavaleh") Is DBNull.Value, "", CStr(MyReader2("DiscHavaleh")))
                DiscDiscount = If(MyReader2("DiscDiscount") Is DBNull.Value, "", CStr(MyReader2("DiscDiscount")))
                DiscChk = If(MyReader2("DiscChk") Is DBNull.Value, "", CStr(MyReader2("DiscChk")))
                DiscSellChk = If(MyReader2("DiscSellChk") Is DBNull.Value, "", CStr(MyReader2("DiscSellChk")))
                AllDisc = If(MyReader2("AllDisc") Is DBNull.Value, "", CStr(MyReader2("AllDisc")))
                DiscCash = If(MyReader2("DiscCash") Is DBNull.Value, "", CStr(MyReader2("DiscCash")))
                sanad = If(MyReader2("sanad") Is DBNull.Value, "", CStr(MyReader2("sanad")))
                ' For FollowUpIdHavale, type_Reciver and code_Reciver a null becomes the text "0";
                ' the last two are later sent as BigInt parameters.
                FollowUpIdHavale = If(MyReader2("FollowUpIdHavale") Is DBNull.Value, 0, CStr(MyReader2("FollowUpIdHavale")))
                type_Reciver = If(MyReader2("type_Reciver") Is DBNull.Value, 0, CStr(MyReader2("type_Reciver")))
                code_Reciver = If(MyReader2("code_Reciver") Is DBNull.Value, 0, CStr(MyReader2("code_Reciver")))
                IdBankHavaleh = If(MyReader2("IdBankHavaleh") Is DBNull.Value, 0, CLng(MyReader2("IdBankHavaleh")))
                IdBox = If(MyReader2("IdBox") Is DBNull.Value, 0, CLng(MyReader2("IdBox")))
                ' The SQL isnull already turns a missing charge link into 0, and a value above 0
                ' makes the method copy that charge document after the commit.
                IdSanadCharge = If(MyReader2("IdSanadCharge") Is DBNull.Value, 0, CLng(MyReader2("IdSanadCharge")))
                IdPos = If(MyReader2("IdPos") Is DBNull.Value, 0, CLng(MyReader2("IdPos")))
            End If
            ' The source connection is closed before the transaction begins. The target connection
            ' is closed and reopened so the transaction starts on a fresh connection.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            ' From here until the commit, every command on NewConectionBankToTax must set
            ' Transaction = tran, because SqlClient rejects commands without it while a local
            ' transaction is pending on the connection.
            tran = NewConectionBankToTax.BeginTransaction()
            ' The header is inserted with zero amounts only to reserve its id; the real values are
            ' written by the UPDATE at the end. IDENTITY_INSERT is switched on and off inside the
            ' same batch. The unqualified table name resolves in the connection's current
            ' database, so NewConectionBankToTax is expected to point at DBNameNewPeriod.
            If InsertType = 1 Then
                Using Cmd3 As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad ON;" _
                         & "INSERT Get_Pay_Sanad (Id,Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk,IdSourcePeriod) VALUES(@Id,@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk,@IdSourcePeriod);" _
                         & "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad OFF;", NewConectionBankToTax)
                    Cmd3.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    ' Id and IdSourcePeriod both take the source id, so in this mode the new
                    ' header has the same number as the old one.
                    Cmd3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd3.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd3.Transaction = tran
                    Cmd3.ExecuteNonQuery()
                End Using
                ' The new id equals the old id in this mode, so the description rewriting at the
                ' end leaves the texts unchanged.
                IdSanadNewRecived = PrimIdSanad
            Else
                ' Without an explicit Id the table assigns the next identity value, and the batch
                ' returns it as the new document id.
                Using Cmd3 As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk,IdSourcePeriod) VALUES(@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk,@IdSourcePeriod);" _
                         & "SELECT @@IDENTITY;", NewConectionBankToTax)
                    Cmd3.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    Cmd3.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    Cmd3.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd3.Transaction = tran
                    ' ExecuteScalar returns the identity as an Object, and it is converted
                    ' implicitly to Long.
                    IdSanadNewRecived = Cmd3.ExecuteScalar()
                End Using
            End If
            ' A positive cash amount produces a cash box row. T is StateGetPay, so the box entry
            ' follows the document's own direction.
            If Cash > 0 Then
                Using Cmd3 As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    Cmd3.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                    ' For example, with new id 1520 and DiscCash " rent ", the description becomes
                    ' Title_Sanad followed by "1520 - rent"; an empty DiscCash adds nothing after
                    ' the id.
                    Cmd3.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = Title_Sanad & IdSanadNewRecived & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim())
                    Cmd3.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(Cash)
                    Cmd3.Parameters.AddWithValue("@T", SqlDbType.Int).Value = StateGetPay
                    Cmd3.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IdBox
                    ' A user id of 0 is stored as NULL instead of 0; both IIf branches are plain
                    ' values, so evaluating both causes no side effect.
                    Cmd3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(idUser = 0, DBNull.Value, idUser)
                    Cmd3.Transaction = tran
                    Id_BoxMoeinNew = Cmd3.ExecuteScalar()
                End Using
            End If

            ' The discount becomes a person ledger row of Type 12 and Type_Sanad 4, numbered by
            ' the new document id. T is the inverse of StateGetPay: 0 gives 1 and 1 gives 0.
            If Discount > 0 Then
                Using cmd12 As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    cmd12.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                    ' The text is a label, then the new id, then the ledger document number when
                    ' sanad is not blank, then the trimmed discount description. sanad is never
                    ' Nothing here, because nulls were mapped to "".
                    cmd12.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " تخفیف نقدی بابت سند" & IdSanadNewRecived & If(String.IsNullOrEmpty(sanad.Trim), "", " سند دفتری " & sanad) & If(String.IsNullOrEmpty(DiscDiscount), "", " - " & DiscDiscount.Trim())
                    cmd12.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(Discount)
                    cmd12.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(StateGetPay = 0, 1, 0) '////برای اینکه وقتی دریافت است تخفیف نقدی از اشخاص کم میشود
                    cmd12.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = idname
                    cmd12.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(idUser = 0, DBNull.Value, idUser)
                    cmd12.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    cmd12.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanadNewRecived
                    cmd12.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 4
                    cmd12.Transaction = tran
                    ' Saved later into the header's IdSanadDiscount column.
                    IdRecivedNew = cmd12.ExecuteScalar()
                End Using
            End If
            ' Cash therefore writes two rows: the box row above and this person ledger row with
            ' Type_Sanad 5, whose id goes to IdSanadCash.
            If Cash > 0 Then
                Using Cmd3 As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    Cmd3.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                    Cmd3.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = If(StateGetPay = 0, " دریافت نقدی بابت سند", " پرداخت نقدی بابت سند") & IdSanadNewRecived & If(String.IsNullOrEmpty(sanad.Trim), "", " سند دفتری " & sanad) & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim())
                    Cmd3.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(Cash)
                    Cmd3.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(StateGetPay = 0, 1, 0) '//////////////////////اينجا تغيير کرده که برعکس ثبت شود
                    Cmd3.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = idname
                    Cmd3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(idUser = 0, DBNull.Value, idUser)
                    Cmd3.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    Cmd3.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanadNewRecived
                    Cmd3.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 5
                    Cmd3.Transaction = tran
                    IdCashMoeinNew = Cmd3.ExecuteScalar()
                End Using
            End If
            ' Set to True only when itemized transfers from havaleh_id are copied; the final
            ' UPDATE then clears the single-bank columns.
            Dim add As Boolean = False
            ' The person ledger side of the bank transfer uses Type_Sanad 6. Its id fills
            ' IdSanadHavaleh in the header and IdMoeinPeople in each copied havaleh_Id row, so
            ' this insert must come before the bank rows.
            If MonHavaleh > 0 Then
                Using cmd11 As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    cmd11.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                    cmd11.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی بابت سند" & IdSanadNewRecived & If(String.IsNullOrEmpty(sanad.Trim), "", " سند دفتری " & sanad) & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim())
                    cmd11.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(MonHavaleh)
                    cmd11.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(StateGetPay = 0, 1, 0) '////////////////////////////برای اینکه وقتی هواله بانک است از اشخاص کم نمیشود
                    cmd11.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = idname
                    cmd11.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    cmd11.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    cmd11.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanadNewRecived
                    cmd11.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 6
                    cmd11.Transaction = tran
                    IdSanadHavaleh = cmd11.ExecuteScalar()
                End Using
            End If
            ' An IdBankHavaleh of 0 means the transfer is itemized in havaleh_id rows, possibly
            ' across several banks; a non-zero value means the whole MonHavaleh went to that
            ' single bank.
            If MonHavaleh > 0 Then
                If IdBankHavaleh = 0 And MonHavaleh > 0 Then
                    Dim DtHavaleh = New DataTable
                    'حواله های مربوط به سند
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    ' Type_R=12 limits the rows to this kind of document, and IdsanadRelation ties
                    ' them to the source id.
                    Using cmd4 As New SqlCommand("select Idbank,MonHavaleh,FollowUpId ,HavalehDesc,IdMoeinBank,IdsanadRelation,Type_R,isnull(IdPos,0) as IdPos from havaleh_id where Type_R=12 and IdsanadRelation=" & PrimIdSanad, ConectionBank)
                        cmd4.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                        DtHavaleh.Load(cmd4.ExecuteReader)
                    End Using
                    ' With no itemized rows, no bank ledger row is written and add stays False, so
                    ' the header keeps its single-bank columns.
                    If DtHavaleh.Rows.Count > 0 Then
                        ' For each transfer a Moein_Bank row is inserted first, and then a
                        ' havaleh_Id row that stores that bank row's id as IdMoeinBank. Reversing
                        ' the two inserts would link each havaleh row to the previous iteration's
                        ' bank row.
                        For i As Integer = 0 To DtHavaleh.Rows.Count - 1
                            Using cmd4 As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", NewConectionBankToTax)
                                cmd4.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                                ' The row's own HavalehDesc is appended only when it is neither
                                ' DBNull nor empty.
                                cmd4.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = Title_Sanad & IdSanadNewRecived & If(IsDBNull(DtHavaleh.Rows(i)("HavalehDesc")) OrElse String.IsNullOrEmpty(DtHavaleh.Rows(i)("HavalehDesc")), "", " - " & DtHavaleh.Rows(i)("HavalehDesc"))
                                cmd4.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(DtHavaleh.Rows(i)("MonHavaleh"))
                                cmd4.Parameters.AddWithValue("@T", SqlDbType.Int).Value = StateGetPay
                                cmd4.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(DtHavaleh.Rows(i)("Idbank"))
                                cmd4.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                                ' IdPos comes through isnull in the query, so a value of 0 is what
                                ' marks the absence of a POS device and is stored as NULL.
                                cmd4.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(DtHavaleh.Rows(i)("Idpos")) Or DtHavaleh.Rows(i)("Idpos") = 0, DBNull.Value, CLng(DtHavaleh.Rows(i)("Idpos")))
                                cmd4.Transaction = tran
                                Id_BankMoeinNew = cmd4.ExecuteScalar()
                                cmd4.Parameters.Clear()
                            End Using
                            Using cmd5 As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.havaleh_Id (Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R,Idpos) VALUES(@Idbank,@MonHavaleh,@FollowUpId,@HavalehDesc,@IdMoeinBank,@IdMoeinPeople,@IdsanadRelation,@Type_R,@Idpos)", NewConectionBankToTax)
                                cmd5.Parameters.AddWithValue("@Idbank", SqlDbType.BigInt).Value = CLng(DtHavaleh.Rows(i)("Idbank"))
                                cmd5.Parameters.AddWithValue("@MonHavaleh", SqlDbType.Float).Value = CDbl(DtHavaleh.Rows(i)("MonHavaleh"))
                                cmd5.Parameters.AddWithValue("@FollowUpId", SqlDbType.NVarChar).Value = If(IsDBNull(DtHavaleh.Rows(i)("FollowUpId")) OrElse String.IsNullOrEmpty(DtHavaleh.Rows(i)("FollowUpId")), "", DtHavaleh.Rows(i)("FollowUpId"))
                                cmd5.Parameters.AddWithValue("@HavalehDesc", SqlDbType.NVarChar).Value = If(IsDBNull(DtHavaleh.Rows(i)("HavalehDesc")) OrElse String.IsNullOrEmpty(DtHavaleh.Rows(i)("HavalehDesc")), "", DtHavaleh.Rows(i)("HavalehDesc"))
                                cmd5.Parameters.AddWithValue("@IdMoeinBank", SqlDbType.BigInt).Value = IIf(Id_BankMoeinNew = 0, DBNull.Value, Id_BankMoeinNew)
                                cmd5.Parameters.AddWithValue("@IdMoeinPeople", SqlDbType.BigInt).Value = IIf(IdSanadHavaleh = 0, DBNull.Value, IdSanadHavaleh)
                                ' The copied transfer points at the new document id, not the
                                ' source id, so it joins the new period header.
                                cmd5.Parameters.AddWithValue("@IdsanadRelation", SqlDbType.BigInt).Value = IdSanadNewRecived
                                cmd5.Parameters.AddWithValue("@Type_R", SqlDbType.Int).Value = DtHavaleh.Rows(i)("Type_R")
                                cmd5.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(DtHavaleh.Rows(i)("IdPos")) Or DtHavaleh.Rows(i)("IdPos") = 0, DBNull.Value, CLng(DtHavaleh.Rows(i)("IdPos")))
                                cmd5.Transaction = tran
                                cmd5.ExecuteNonQuery()
                                cmd5.Parameters.Clear()
                            End Using
                        Next
                        add = True
                    End If
                Else

                    ' In the single-bank case one Moein_Bank row carries the full MonHavaleh, and
                    ' its Idpos comes from the header query, with 0 stored as NULL.
                    Using Cmd3 As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", NewConectionBankToTax)
                        Cmd3.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                        Cmd3.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = Title_Sanad & IdSanadNewRecived & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim())
                        Cmd3.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(MonHavaleh)
                        Cmd3.Parameters.AddWithValue("@T", SqlDbType.Int).Value = StateGetPay
                        Cmd3.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = IdBankHavaleh
                        Cmd3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(idUser = 0, DBNull.Value, idUser)
                        Cmd3.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = IIf(IdPos = 0, DBNull.Value, IdPos)
                        Cmd3.Transaction = tran
                        Id_BankMoeinNew = Cmd3.ExecuteScalar()
                    End Using
                End If
            End If
            ' Paid and sold cheques share one person ledger row with Type_Sanad 7 for their
            ' combined total; for example, 3,000,000 plus 2,000,000 gives one row of 5,000,000.
            If MonPayChk > 0 Or MonSellChk > 0 Then
                Using cmd3 As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    cmd3.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = d_date
                    cmd3.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک بابت سند" & IdSanadNewRecived & If(String.IsNullOrEmpty(sanad.Trim), "", " سند دفتری " & sanad) & If(String.IsNullOrEmpty(DiscChk), "", " - " & DiscChk.Trim())
                    cmd3.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(MonPayChk + MonSellChk)
                    cmd3.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(StateGetPay = 0, 1, 0)
                    cmd3.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = idname
                    cmd3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(idUser = 0, DBNull.Value, idUser)
                    cmd3.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    cmd3.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanadNewRecived
                    cmd3.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 7
                    cmd3.Transaction = tran
                    SanadChkNew = cmd3.ExecuteScalar()
                End Using
            End If
            'Insert Cheques
            Dim dttt = New DataTable
            ' The cheque list is read on the target connection inside the transaction; OldDbname
            ' and DBNameNewPeriod are spliced into the SQL. The first part (st=0) selects cheques
            ' whose Type or Current_Type is 12 and whose where_type column equals the source id.
            ' The second part (st=1) is added only for payments: received cheques (kind 0) whose
            ' chk_state history points at this document with Current_State 2 while their own link
            ' column is 0. Both parts drop any cheque whose id already appears as IdSourcePeriod
            ' in the new period, so a second run does not copy it again.
            If MonPayChk > 0 Or MonSellChk > 0 Then
                Using cmd12 As New SqlCommand("SELECT st=0 , Id FROM " & OldDbname & ".dbo.Chk_Get_Pay Where  (Type = 12 or Current_Type=12) and  " & where_type & "=@PrimIdSanad " _
                                              & " and Chk_Get_Pay.id not in (select isnull(IdSourcePeriod,0) from  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where IdSourcePeriod  is not null) " & If(StateGetPay = 1, " AND NOT(Kind=0 AND Current_Kind=1 and [Type]=12 and Number_Type<>0)", "") _
                                              & If(StateGetPay = 1, " union all SELECT st=1,chk.Id FROM " & OldDbname & ".dbo.Chk_Get_Pay chk INNER JOIN " & OldDbname & ".dbo.Chk_State Chk_S ON chk.ID = Chk_S.Id WHERE ( Chk_S." & where_type & "=@PrimIdSanad AND Chk_S.Current_State = 2  and chk." & where_type & "=0)" _
                                              & " AND chk.kind = 0 and chk.id not in (select isnull(IdSourcePeriod,0) from  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where IdSourcePeriod  is not null)" _
                                              & " AND NOT(chk.Kind=0 AND chk.Current_Kind=1)", ""), NewConectionBankToTax)
                    cmd12.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                    cmd12.Transaction = tran
                    dttt.Load(cmd12.ExecuteReader)
                    If dttt.Rows.Count > 0 Then
                        ' NewId records the id each cheque receives in the new period, for the
                        ' calls that follow the commit; the table was built inside the If, so it
                        ' is empty when there are no cheques.
                        If Not dttt.Columns.Contains("NewId") Then dttt.Columns.Add("NewId", System.Type.GetType("System.Double"))
                        For i As Integer = 0 To dttt.Rows.Count - 1
                            ' It starts as the source id, which is already right for InsertType 1,
                            ' where the id is preserved.
                            Dim NewIdChk As Long = dttt.Rows(i)("Id")
                            ' Only the InsertType 1 branch can set this to False; in the other
                            ' branch it stays True.
                            Dim ChkInserted As Boolean = True
                            If InsertType = 1 Then

                                ' The cheque is copied with its original id, and IdSourcePeriod
                                ' set to that same id. For st=0 rows the link column is checked
                                ' again. The row is skipped when a cheque with the same NumChk,
                                ' GetDate and PayDate already exists in the new period; the forced
                                ' collation lets those columns compare across the two databases.
                                ' The trailing COUNT returns 0 when the row was skipped.
                                Using cmd12ins As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ON;" _
                                   & "INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ( [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ," _
                                   & "[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id" _
                                   & " ,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod) SELECT  [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind]" _
                                   & " ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser]" _
                                   & " ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting]," & dttt.Rows(i)("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old WHERE  old.Id = " & dttt.Rows(i)("Id") & If(dttt.Rows(i)("st") = 0, " and " & where_type & " = @PrimIdSanad ", " ") _
                                   & " AND NumChk COLLATE SQL_Latin1_General_CP1_CI_AS NOT IN ( SELECT NumChk FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where [GetDate] COLLATE SQL_Latin1_General_CP1_CI_AS" _
                                   & " =Old.[GetDate] and [PayDate] COLLATE SQL_Latin1_General_CP1_CI_AS =Old.[PayDate]  ) ;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay OFF;" _
                                   & "SELECT COUNT(*) FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay WHERE id = @IdChk AND IdSourcePeriod = @IdChk;", NewConectionBankToTax)
                                    cmd12ins.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                    cmd12ins.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dttt.Rows(i)("Id")
                                    cmd12ins.Transaction = tran
                                    ' A count of 0 means the INSERT found nothing to copy, and the
                                    ' Chk_Id and chk_state copies below are then skipped for this
                                    ' cheque.
                                    ChkInserted = CInt(cmd12ins.ExecuteScalar()) > 0
                                End Using
                            Else

                                ' Here the cheque takes a new identity, read back with
                                ' SCOPE_IDENTITY cast to BIGINT, and IdSourcePeriod keeps the
                                ' source id; this branch has no NumChk duplicate check.
                                Using cmd12ins As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ([GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ," _
                                   & "[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser]" _
                                   & " ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod) SELECT  [GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind]" _
                                   & " ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser]" _
                                   & " ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting] ," & dttt.Rows(i)("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old  WHERE  old.Id = " & dttt.Rows(i)("Id") & If(dttt.Rows(i)("st") = 0, " and " & where_type & " = @PrimIdSanad ", " ") _
                                   & ";SELECT CAST(SCOPE_IDENTITY() AS BIGINT);", NewConectionBankToTax)
                                    cmd12ins.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                    cmd12ins.Transaction = tran
                                    NewIdChk = cmd12ins.ExecuteScalar()
                                End Using
                            End If
                            ' Stored in the table so InsertSanad_ChangeChk and
                            ' Update_Chk_StateWithId can map old ids to new ones after the commit.
                            dttt.Rows(i)("NewId") = NewIdChk

                            ' The test uses the document's total sold-cheque amount, so when
                            ' MonSellChk is positive every st=0 cheque of the document is updated.
                            ' Current_Number_Type receives PrimIdSanad, the source id.
                            If MonSellChk > 0 And dttt.Rows(i)("st") = 0 Then
                                Using cmd12Change As New SqlCommand("Update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay set Current_Number_Type=@PrimIdSanad,Current_Kind=1,Current_Type_Chk=10 where id=" & NewIdChk, NewConectionBankToTax)
                                    cmd12Change.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                    cmd12Change.Transaction = tran
                                    cmd12Change.ExecuteNonQuery()
                                End Using

                            End If

                            ' The two copies below re-key the source rows to NewIdChk, so cheques
                            ' whose ids changed keep their owner and state history in the new
                            ' period.
                            If ChkInserted Then
                            Using cmd13 As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Id ( [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] )" _
                                           & " SELECT " & NewIdChk & " As Id,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] FROM " _
                                           & OldDbname & ".dbo.Chk_Id WHERE  id= " & dttt.Rows(i)("Id"), NewConectionBankToTax)
                                cmd13.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                cmd13.Transaction = tran
                                cmd13.ExecuteNonQuery()
                            End Using
                            ' Copies every chk_state row of the source cheque, so the cheque's
                            ' whole state history moves to the new period under its new id.
                            Using cmd13 As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] )" _
                                           & " SELECT " & NewIdChk & " As Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " _
                                           & OldDbname & ".dbo.chk_state WHERE  id= " & dttt.Rows(i)("Id"), NewConectionBankToTax)
                                cmd13.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                cmd13.Transaction = tran
                                cmd13.ExecuteNonQuery()
                            End Using
                            End If
                        Next
                    End If
                End Using
            End If
            'END Insert Cheques

            Using Cmd3 As New SqlCommand("UPDATE NewDbList SET NewDbList.D_date=@D_date,NewDbList.Idname=@Idname,NewDbList.IdUser=@IdUser
    ,NewDbList.Active=@Active,NewDbList.State=@State,NewDbList.EditFlag=@EditFlag
    ,NewDbList.Discount=@Discount,NewDbList.IdSanadDiscount=@IdDisC,NewDbList.Cash=@Cash,NewDbList.IdSanadCash=@IdCashMoein
    ,NewDbList.MonHavaleh=@MonHavaleh,NewDbList.IdBankHavaleh=@IdBankHavaleh,NewDbList.DiscHavaleh=@DiscHavaleh
    ,NewDbList.MonPayChk=@MonPayChk,NewDbList.MonSellChk=@MonSellChk,NewDbList.IdSanadChk=@IdSanadChk
    ,NewDbList.IdSanadHavaleh=@IdSanadHavaleh,NewDbList.DiscDiscount=@DiscDiscount,NewDbList.DiscChk=@DiscChk,NewDbList.DiscSellChk=@DiscSellChk,NewDbList.IdBoxMoein=@IdBoxMoein
    ,NewDbList.IdBox=@IdBox,NewDbList.IdBankMoein=@IdBank,NewDbList.AllDisc=@AllDisc,NewDbList.DiscCash=@DiscCash,NewDbList.Sanad=@Sanad,NewDbList.FollowUpIdHavale=@FollowUpIdHavale
    ,NewDbList.type_Reciver=@type_Reciver,NewDbList.code_Reciver=@code_Reciver FROM  " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad AS NewDbList WHERE NewDbList.Id=@Id", NewConectionBankToTax)
                ' This UPDATE turns the placeholder header into the full document: it writes the
                ' source amounts and texts, plus the ids of the ledger rows created above, with
                ' each 0 id sent as DBNull.
                Cmd3.Transaction = tran
                Cmd3.Parameters.AddWithValue("@IdDisC", SqlDbType.BigInt).Value = IIf(IdRecivedNew = 0, DBNull.Value, IdRecivedNew)
                Cmd3.Parameters.AddWithValue("@IdCashMoein", SqlDbType.BigInt).Value = IIf(IdCashMoeinNew = 0, DBNull.Value, IdCashMoeinNew)
                Cmd3.Parameters.AddWithValue("@IdSanadChk", SqlDbType.BigInt).Value = IIf(SanadChkNew = 0, DBNull.Value, SanadChkNew)
                Cmd3.Parameters.AddWithValue("@IdSanadHavaleh", SqlDbType.BigInt).Value = IIf(IdSanadHavaleh = 0, DBNull.Value, IdSanadHavaleh)
                Cmd3.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(Id_BoxMoeinNew = 0, DBNull.Value, Id_BoxMoeinNew)

                ' The WHERE uses the new header id, which equals PrimIdSanad only when InsertType
                ' is 1.
                Cmd3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdSanadNewRecived
                Cmd3.Parameters.AddWithValue("@d_date", SqlDbType.NVarChar).Value = d_date
                Cmd3.Parameters.AddWithValue("@idname", SqlDbType.BigInt).Value = idname
                ' Unlike the ledger rows, the header stores idUser as it is, so a 0 stays 0 here.
                Cmd3.Parameters.AddWithValue("@idUser", SqlDbType.BigInt).Value = idUser
                Cmd3.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = Active
                Cmd3.Parameters.AddWithValue("@state", SqlDbType.BigInt).Value = state
                Cmd3.Parameters.AddWithValue("@Editflag", SqlDbType.BigInt).Value = Editflag
                ' The source id is replaced only where it stands as a whole number, because the
                ' look-behind and look-ahead reject neighbouring digits. For example, with old id
                ' 45 and new id 1203, "sanad 45" becomes "sanad 1203" while "1450" is left
                ' unchanged.
                Dim OldIdPattern As String = "(?<!\d)" & PrimIdSanad & "(?!\d)"
                Dim NewIdText As String = CStr(IdSanadNewRecived)
                Cmd3.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = Regex.Replace(DiscHavaleh, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@DiscDiscount", SqlDbType.NVarChar).Value = Regex.Replace(DiscDiscount, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = Regex.Replace(DiscChk, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = Regex.Replace(DiscSellChk, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = Regex.Replace(AllDisc, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = Regex.Replace(DiscCash, OldIdPattern, NewIdText)
                Cmd3.Parameters.AddWithValue("@sanad", SqlDbType.NVarChar).Value = sanad
                ' With itemized transfers the tracking ids live in each havaleh_Id row, so the
                ' header's single value is cleared.
                Cmd3.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.NVarChar).Value = If(add, DBNull.Value, FollowUpIdHavale)
                ' These hold text read from the source, "0" when null, and are sent as BigInt
                ' parameters.
                Cmd3.Parameters.AddWithValue("@type_Reciver", SqlDbType.BigInt).Value = type_Reciver
                Cmd3.Parameters.AddWithValue("@code_Reciver", SqlDbType.BigInt).Value = code_Reciver
                Cmd3.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = Discount
                Cmd3.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = Cash
                Cmd3.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = MonHavaleh
                ' NULL when the transfer was itemized or when no single bank was set; otherwise
                ' the bank id is kept.
                Cmd3.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = If(add, DBNull.Value, IIf(IdBankHavaleh = 0, DBNull.Value, IdBankHavaleh))
                Cmd3.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = MonPayChk
                Cmd3.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = MonSellChk
                Cmd3.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IIf(IdBox = 0, DBNull.Value, IdBox)
                ' After the itemized loop, Id_BankMoeinNew holds only the last bank row's id, so
                ' when add is True it is stored as DBNull.
                Cmd3.Parameters.AddWithValue("@IdBank", SqlDbType.BigInt).Value = If(add, DBNull.Value, IIf(Id_BankMoeinNew = 0, DBNull.Value, Id_BankMoeinNew)) 'col jadid
                Cmd3.Transaction = tran
                Cmd3.ExecuteNonQuery()
            End Using

            ' The transaction is disposed and set to Nothing right after the commit, so an
            ' exception from the follow-up calls below reaches the Catch without attempting a
            ' rollback of committed work.
            tran.Commit()
            tran.Dispose()
            tran = Nothing
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            ' Called after the commit and outside the transaction, with both the source and the
            ' new id; the header copy stays committed even if this call or a later one fails.
            Call NewInsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdSanadNewRecived, DBNameNewPeriod, -1)
            ' These cheque follow-ups depend on the NewId values filled in during the loop, so
            ' they can only run after the copy has finished.
            If MonPayChk > 0 Or MonSellChk > 0 Then
                If dttt.Rows.Count > 0 Then
                    For i As Integer = 0 To dttt.Rows.Count - 1
                        ' Runs for each copied row, including rows that InsertType 1 skipped as
                        ' duplicates, whose NewId still holds the source id.
                        InsertSanad_ChangeChk(dttt.Rows(i)("Id"), dttt.Rows(i)("NewId"), DBNameNewPeriod, OldDbname)
                        ' Only InsertType 2 gets this per-cheque call, with False and document
                        ' type 12.
                        If InsertType = 2 Then
                            Update_Chk_StateWithId(dttt.Rows(i)("Id"), dttt.Rows(i)("NewId"), PrimIdSanad, IdSanadNewRecived, DBNameNewPeriod, OldDbname, False, 12)
                        End If
                    Next
                End If
                ' Only for payments, matching the st=1 rows that the cheque query adds for payment
                ' documents.
                If StateGetPay = 1 Then
                    InsertChk_stateForCopy(PrimIdSanad, IdSanadNewRecived, DBNameNewPeriod, OldDbname, 12)
                End If
                ' A second InsertType 2 call, with zero cheque ids and True, covering the document
                ' as a whole rather than a single cheque.
                If InsertType = 2 Then
                    Update_Chk_StateWithId(0, 0, PrimIdSanad, IdSanadNewRecived, DBNameNewPeriod, OldDbname, True, 12)
                End If
            End If

            ' A linked charge document is copied with document type 10 and the same InsertType,
            ' after this document has been committed.
            If IdSanadCharge > 0 Then
                Call InsertCharge(IdSanadCharge, DBNameNewPeriod, OldDbname, 10, InsertType)
            End If
            tr.Success = True
            Return tr
        Catch ex As Exception
            ' Returning a failed result instead of rethrowing leaves the caller to decide what to
            ' do; listErorr builds the message from the full exception text under the "GetSanad"
            ' label.
            tr.Success = False
            tr.ErrorMessage = listErorr(ex.ToString, "GetSanad")
            ' tran is Nothing once committed or before it was begun, so the rollback only runs for
            ' a transaction that is still pending.
            If tran IsNot Nothing Then
                tran.Rollback()
                tran.Dispose()
            End If
            ' For InsertType 2 the document numbering is re-seeded through RESEED_ListSanad with
            ' type 12 on Get_Pay_Sanad, and the user is told by a message box when that returns
            ' True.
            If InsertType = 2 Then
                If RESEED_ListSanad(12, "Get_Pay_Sanad") Then
                    MessageBox.Show("شماره سند دریافت و پرداخت یه روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Only the target connection is closed here; the source connection is handled on its
            ' own earlier in the method.
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return tr
        End Try

    End Function
End Class
