' Posts payment documents received from the mobile app into the accounting tables. For each
' unconfirmed row selected in the DGV grid, it reads the mobile header, that header's checks and,
' optionally, its separate transfer lines. For each header it then writes a Get_Pay_Sanad header
' plus Moein_Box, Moein_Bank, Moein_People, Chk_Get_Pay and havaleh_Id rows. All reads run first,
' through SqlDataAdapter objects built from DataSource rather than on ConectionBank; after that,
' ConectionBank is enlisted in one CommittableTransaction, so the batch's writes commit or roll
' back together. The form-level MultiHavaleh_savestate field carries the single-or-multiple
' transfer choice from the bank posting step to the header update and havaleh_Id steps of the same
' document.
Imports System.Data.SqlClient
Partial Public Class FrmGetPayMobile
   Inherits Form

   ''' <summary>
   ''' Takes no arguments and returns nothing. Its input is the DGV grid, the form-level settings
   ''' Id_User, CurrentDateForMobileGet, AutoNumChek and MultiHavaleh, and the mobile tables.
   ''' Problems are reported by message box or through PublicFunction.GetError.
   ''' </summary>
   Private Sub AutoSaveGetPayMobile()

      Dim Idsanad As Long = 0
      ' These Id variables hold identity values returned by the ledger inserts for the document
      ' being posted. A value of zero means no row of that kind was written, and the header update
      ' turns each zero into NULL.
      Dim Idmoeinbox As Long = 0
      Dim IdsanadDiscount As Long = 0
      Dim IdsanadCash As Long = 0
      Dim IdsanadHavale As Long = 0
      Dim Idmoeinbank As Long = 0
      Dim IdsanadChk As Long = 0
      ' Collects the Idpeople of each posted document as a comma-separated list with a trailing
      ' comma. It is handed to the notification step only after the commit.
      Dim notificatiodetail_people As String = ""

      ' Created up front, but ConectionBank joins it only just before the first write. The adapter
      ' reads that come earlier are therefore outside it.
      Dim tsSavePay As New Transactions.CommittableTransaction
      ' Set right after Commit so the Catch block does not roll back or dispose an already
      ' committed transaction when a later step, such as notification, throws.
      Dim payCommitted As Boolean = False
      Dim filter As String = ""
      Dim CountSelect As Long = 0

      '------------------------------------
      '---------- ایجاد فیلتر
      '-------------------------------------

      filter = " and ( "

      ' Grid rows whose Cln_Confirm is 0 become id=... terms joined by OR. For example, ids 5 and
      ' 9 give " and ( id=5 OR id=9 OR ", and the trailing OR is trimmed after the loop.
      For i As Integer = 0 To DGV.RowCount - 1
         If DGV.Item("Cln_Confirm", i).Value = 0 Then
            filter &= "id=" & DGV.Item("Cln_Id", i).Value & " OR "
            CountSelect += 1
         End If
      Next

      ' With no candidate rows, nothing is queried. The form is re-enabled and the method returns
      ' before the Try block is entered.
      If CountSelect <= 0 Then
         MessageBox.Show("سند انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
         Me.Enabled = True
         Exit Sub
      End If

      ' Drops the last four characters, the trailing " OR ", and closes the parenthesis. The
      ' example becomes " and ( id=5 OR id=9)", which is appended to the header query's WHERE
      ' clause.
      filter = filter.Substring(0, filter.Length() - 4)
      filter &= ")"

      '------------------------------------------------------
      '----------------- گرفتن سندهای جبران کسر کار
      '------------------------------------------------------

      Try

         ' Opened here so it can be enlisted later; the three adapter reads below do not go
         ' through it.
         If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
         End If

         Dim DtsFactor As New DataSet

        ' D_date is replaced by today's date from PublicFunction.GetDate(0) when
        ' CurrentDateForMobileGet is set. MFollowUpIdHavale prefers traceNumber whenever that is
        ' not NULL. IDBOX falls back in order: the visitor's first Define_VisitorRBox box, then
        ' the current user's Define_UserRPBox box, then the first define_box row. A row qualifies
        ' only if it is unconfirmed, has Idpeople above zero, and has a FactorId that is 0, NULL
        ' or a factor whose Confirm is 2; the grid filter then narrows this further.
        Dim insertsanad As String = "Select id," & IIf(CurrentDateForMobileGet, "N'" & PublicFunction.GetDate(0) & "' as D_date", "D_date") & _
                        ",Idpeople,(select nam from Define_People where id = Mobile_Get_Pay_Sanad.Idpeople ) as namPeople,IdUser" & _
                        ",VisitorId,DistributeId,FactorId,State,Discount,DescDiscount,Cash,DescCash,MonHavaleh,IdBankHavaleh,DescHavale,MonSellChk,DescSellChk,DaftarDisc,AllDisc " & _
                        ",MFollowUpIdHavale = CASE WHEN traceNumber IS NOT NULL " & _
                        " THEN traceNumber ELSE MFollowUpIdHavale END " & _
                        ",IDBOX=isnull(((select isnull((select top 1 IdBox from Define_VisitorRBox where IdVisitor=Mobile_Get_Pay_Sanad.VisitorId),(select top 1 idb from Define_UserRPBox where iduser=" & Id_User & ")))),(select top 1 id from define_box)) From Mobile_Get_Pay_Sanad" &
                        " Where (FactorId = 0 or FactorId is null or FactorId in (select IdFactor from Mobile_ListFactorSell where Confirm=2)) And Confirm = 0 and Idpeople>0 " & filter

        Dim Sql_TFactor As New SqlDataAdapter(insertsanad, DataSource)
         ' A CommandTimeout of 0 means no time limit, so large batches are not cut off; the same
         ' setting recurs on most commands below.
         Sql_TFactor.SelectCommand.CommandTimeout = 0
         Sql_TFactor.Fill(DtsFactor, "TFactor")

         Dim filterTFactor As String = ""

         ' Collects the ids that passed the server-side conditions. Grid rows rejected by those
         ' conditions drop out here without any message.
         For Each rowFactor As DataRow In DtsFactor.Tables("TFactor").Rows
            filterTFactor &= rowFactor("id").ToString() & ","
         Next

         ' An empty list means the query rejected every selected row. The method then warns,
         ' disposes the unused transaction, closes the connection and exits. Otherwise, ids 5 and
         ' 9 give " WHERE IdSanad IN (5,9)", which is reused by the next two queries.
         If filterTFactor <> "" Then
            filterTFactor = " WHERE IdSanad IN (" & filterTFactor.Substring(0, filterTFactor.Length() - 1) & ")"
         Else
            MessageBox.Show("فاکتور سندهای موجود، تایید نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tsSavePay.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
               ConectionBank.Close()
            End If
            Me.Enabled = True
            Exit Sub
         End If

        Dim DtsFactorcheck As New DataSet
        ' Loads all mobile checks of the accepted documents in one query. IdPeople is looked up
        ' from the parent mobile header, and a NULL SayadiNumber comes back as 0. Each document's
        ' checks are later picked out through DefaultView.RowFilter.
        Dim qry_check = "select idSanad,IdUser,idvisitor,DistributeId,Getdate,sodorDate,N_Bank,Shobeh,Number_N,NumChk,MoneyChk,Sanad_Disc,Chk_Disc,Confirm,Owner_ChkNam,IdMobileChk,IdPeople=(select Idpeople  from Mobile_Get_Pay_Sanad where id=idSanad),isnull(SayadiNumber,0) as SayadiNumber " &
                        " from Mobile_Chk_Get_Pay " & filterTFactor
        Dim Sql_Check As New SqlDataAdapter(qry_check, DataSource)
         Sql_Check.SelectCommand.CommandTimeout = 0
         Sql_Check.Fill(DtsFactorcheck, "TCheck")

            Dim dtshavaleh As New DataSet
            ' IdMoeinBank and IdMoeinPeople start as 0 placeholders. Only lines with State=1 and
            ' Confirm=0 under a still unconfirmed header are read. The Replace call rewrites the
            ' filter from IdSanad to Mobile_Get_Pay_Sanad.Id, because the joined query needs a
            ' qualified column.
            Dim qry_havaleh = "SELECT Mobile_Get_Pay_Havaleh.Id ," &
                                                "Mobile_Get_Pay_Havaleh.IdBankHavaleh as Idbank ," &
                                                "( SELECT n_bank FROM Define_Bank WHERE ID = Mobile_Get_Pay_Havaleh.IdBankHavaleh ) AS NameBank ," &
                                                "Mobile_Get_Pay_Havaleh.MonHavaleh ," &
                                                "isnull(Mobile_Get_Pay_Havaleh.traceNumber, '') AS FollowUpId ," &
                                                "isnull(Mobile_Get_Pay_Havaleh.DescHavale, '') AS HavalehDesc ," &
                                                "IdMoeinBank=0 ," &
                                                "IdMoeinPeople=0 ," &
                                                "Mobile_Get_Pay_Havaleh.sanadId as IdSanad ," &
                                                "Type_R=12 " &
                                        "FROM Mobile_Get_Pay_Havaleh " &
                                        "INNER JOIN Mobile_Get_Pay_Sanad ON Mobile_Get_Pay_Sanad.Id  = Mobile_Get_Pay_Havaleh.sanadId    " & filterTFactor.Replace("IdSanad", "Mobile_Get_Pay_Sanad.Id") & "  and Mobile_Get_Pay_Havaleh.Confirm=0 and Mobile_Get_Pay_Sanad.Confirm=0 and Mobile_Get_Pay_Havaleh.State=1"

            ' When this option is off, the Multihavaleh table is never created, which is why the
            ' transfer step checks it for Nothing before using it.
            If PublicFunction.MultiHavaleh Then
                Dim sqlMultihavaleh = New SqlDataAdapter(qry_havaleh, PublicFunction.Datasource)
                sqlMultihavaleh.SelectCommand.CommandTimeout = 0
                sqlMultihavaleh.Fill(dtshavaleh, "Multihavaleh")
            End If

            If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
         End If

         ' From here on, every command run on ConectionBank belongs to tsSavePay until Commit or
         ' Rollback.
         ConectionBank.EnlistTransaction(tsSavePay)

        ' One pass per accepted mobile document. Each completed pass creates one Get_Pay_Sanad
        ' header and its ledger rows, then marks the mobile row confirmed.
        For i As Integer = 0 To DtsFactor.Tables("TFactor").Rows.Count - 1

            ' The bank names on the document's checks are validated before anything is written for
            ' it. ThisBankIsInBankListWithoutConnection returns -1 for an unknown name; the first
            ' such check shows a warning and stops the scan. If the document has no check rows,
            ' idBankCheck stays 0 and posting continues.
            If DtsFactor.Tables("TFactor").Rows(i)("MonSellChk") > 0 Then
               DtsFactorcheck.Tables("TCheck").DefaultView.RowFilter = "IdSanad=" & DtsFactor.Tables("TFactor").Rows(i)("id")
               Dim idBankCheck As Long = 0
               For j As Integer = 0 To DtsFactorcheck.Tables("TCheck").DefaultView.Count - 1
                  idBankCheck = ThisBankIsInBankListWithoutConnection(CType(DtsFactorcheck.Tables("TCheck").DefaultView(j)("N_Bank"), String))
                  If idBankCheck = -1 Then
                     MessageBox.Show(" نام بانک  در چک دریافتی سند شماره  " & DtsFactor.Tables("TFactor").Rows(i)("id") & "  .در لیست بانکهای سیستم ثبت نشده است  ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                     Exit For
                  End If
               Next

               ' A document with an unknown check bank is skipped whole: nothing has been written
               ' for it yet, and it keeps Confirm=0, so it comes back on the next run. The other
               ' documents in the batch still post.
               If idBankCheck = -1 Then
                  Continue For
               End If
            End If

            ' Reset for each document so an id written for the previous document cannot end up in
            ' this document's header update.
            Idmoeinbox = 0
            IdsanadDiscount = 0
            IdsanadCash = 0
            IdsanadHavale = 0
            Idmoeinbank = 0
            IdsanadChk = 0

            ' A Broken connection is closed so that the following Open can re-establish it.
            If ConectionBank.State = ConnectionState.Broken Then
               ConectionBank.Close()
            End If

            If ConectionBank.State <> ConnectionState.Open Then
               ConectionBank.Open()
            End If

            ' A header with zero amounts is inserted first only to obtain its identity. id_Sanad
            ' appears in the ledger descriptions and in Number_Type below, and the real values are
            ' written by the header UPDATE at the end of this pass.
            Dim id_Sanad As Long = 0
            Using Cmd_insert_sanad As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk)" & _
                                                     " VALUES(@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk);SELECT @@IDENTITY", ConectionBank)

               Cmd_insert_sanad.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
               Cmd_insert_sanad.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
               Cmd_insert_sanad.CommandTimeout = 0
               id_Sanad = Cmd_insert_sanad.ExecuteScalar()
            End Using

            ' Cash goes to the box ledger with T=0, against the IDBOX chosen by the query. Its id
            ' is kept for the header's IdBoxMoein.
            If DtsFactor.Tables("TFactor").Rows(i)("Cash") > 0 Then
               Using cmdinsertmoein As New SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", ConectionBank)
                  cmdinsertmoein.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                  ' The description is a fixed prefix plus id_Sanad. " - " and DescCash are
                  ' appended only when DescCash is not empty; the other ledger descriptions follow
                  ' the same pattern with their own text.
                  cmdinsertmoein.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescCash")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescCash"))
                  cmdinsertmoein.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Cash")
                  cmdinsertmoein.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                  cmdinsertmoein.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("IDBOX")
                  ' An Id_User of 0 is stored as NULL. The same mapping recurs on the ledger
                  ' inserts and the header update.
                  cmdinsertmoein.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                  cmdinsertmoein.CommandTimeout = 0
                  Idmoeinbox = cmdinsertmoein.ExecuteScalar()
                  cmdinsertmoein.Parameters.Clear()
               End Using
            End If

            ' Transfers post to Moein_Bank in one of two ways. Either there is one row for each
            ' Multihavaleh line of this document, or, when there are no such lines, a single row
            ' carries the whole MonHavaleh against the header's IdBankHavaleh.
            If DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh") > 0 Then
               ' MultiHavaleh_savestate is not a local variable. The choice recorded here is read
               ' again by the header update and the havaleh_Id step of the same pass, and is
               ' cleared afterwards.
               If MultiHavaleh And dtshavaleh.Tables("Multihavaleh") IsNot Nothing Then
                  ' This RowFilter stays on the current document until it is cleared after the
                  ' havaleh_Id inserts. The later loop therefore walks the same lines in the same
                  ' order.
                  dtshavaleh.Tables("Multihavaleh").DefaultView.RowFilter = "IdSanad=" & DtsFactor.Tables("TFactor").Rows(i)("id")
                  If dtshavaleh.Tables("Multihavaleh").DefaultView.Count > 0 Then
                     MultiHavaleh_savestate = True
                  Else
                     MultiHavaleh_savestate = False
                  End If
               Else
                  MultiHavaleh_savestate = False
               End If
               If MultiHavaleh_savestate Then
                  For p As Integer = 0 To dtshavaleh.Tables("Multihavaleh").DefaultView.Count - 1
                     Dim multihavaleh_IdmoeinBank As Long = 0
                     Using cmdinsertmoeinbank As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", ConectionBank)
                        cmdinsertmoeinbank.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                        cmdinsertmoeinbank.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & id_Sanad & "" & If(String.IsNullOrEmpty(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("HavalehDesc")), "", " - " & dtshavaleh.Tables("Multihavaleh").DefaultView(p)("HavalehDesc"))
                        cmdinsertmoeinbank.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("MonHavaleh"))
                        cmdinsertmoeinbank.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                        cmdinsertmoeinbank.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("Idbank"))
                        cmdinsertmoeinbank.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                        Idmoeinbank = CLng(cmdinsertmoeinbank.ExecuteScalar())
                        cmdinsertmoeinbank.Parameters.Clear()
                        ' The new Moein_Bank id is written back into the in-memory view row,
                        ' replacing the 0 placeholder, so the havaleh_Id insert for the same line
                        ' can reference it.
                        dtshavaleh.Tables("Multihavaleh").DefaultView(p)("IdMoeinBank") = Idmoeinbank
                     End Using
                  Next
               Else
                  ' Single-transfer path: the amount and bank come from the header row itself. The
                  ' one resulting id is kept in Idmoeinbank for the header's IdBankMoein.
                  MultiHavaleh_savestate = False
                  Using cmdinsertmoeinbank As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", ConectionBank)
                     cmdinsertmoeinbank.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                     cmdinsertmoeinbank.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescHavale")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescHavale"))
                     cmdinsertmoeinbank.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh")
                     cmdinsertmoeinbank.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                     cmdinsertmoeinbank.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("IdBankHavaleh")
                     cmdinsertmoeinbank.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                     cmdinsertmoeinbank.CommandTimeout = 0
                     Idmoeinbank = cmdinsertmoeinbank.ExecuteScalar()
                  End Using
               End If

            End If

            ' The people-ledger rows share one shape: T=1, Type 12 and Number_Type = id_Sanad.
            ' Type_Sanad tells the four kinds apart: 4 for discount, 5 for cash, 6 for transfer
            ' and 7 for check. Each returned id is stored on the header.
            If DtsFactor.Tables("TFactor").Rows(i)("Discount") > 0 Then
               Using cmdInsert_Sanad_Discount As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " تخفیف نقدی بابت سند" & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescDiscount")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescDiscount"))
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Discount")
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = id_Sanad
                  cmdInsert_Sanad_Discount.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 4 'تخفیف نقدی
                  cmdInsert_Sanad_Discount.CommandTimeout = 0

                  IdsanadDiscount = cmdInsert_Sanad_Discount.ExecuteScalar()
                  cmdInsert_Sanad_Discount.Parameters.Clear()
               End Using
            End If

            ' The cash amount is posted a second time here, on the person's ledger. Cash therefore
            ' yields a box row with T=0 and a people row with T=1 for the same amount.
            If DtsFactor.Tables("TFactor").Rows(i)("Cash") > 0 Then
               Using cmdInsert_Sanad_Cash As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " دریافت نقدی بابت سند" & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescCash")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescCash"))
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Cash")
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = id_Sanad
                  cmdInsert_Sanad_Cash.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 5 ' دریافت نقدی
                  cmdInsert_Sanad_Cash.CommandTimeout = 0

                  IdsanadCash = cmdInsert_Sanad_Cash.ExecuteScalar()
                  cmdInsert_Sanad_Cash.Parameters.Clear()
               End Using
            End If

            ' Even in multi-transfer mode, only one people row is written, for the document's
            ' total MonHavaleh. Its id is reused as IdMoeinPeople on each havaleh_Id line.
            If DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh") > 0 Then
               Using cmdInsert_Sanad_Havale As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی بابت سند" & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescHavale")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescHavale"))
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh")
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = id_Sanad
                  cmdInsert_Sanad_Havale.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 6 ' حواله بانکی 
                  cmdInsert_Sanad_Havale.CommandTimeout = 0

                  IdsanadHavale = cmdInsert_Sanad_Havale.ExecuteScalar()
                  cmdInsert_Sanad_Havale.Parameters.Clear()
               End Using
            End If

            If DtsFactor.Tables("TFactor").Rows(i)("MonSellChk") > 0 Then
               ' Re-applies the per-document filter on the check view. The bank validation last
               ' set it for this same document.
               DtsFactorcheck.Tables("TCheck").DefaultView.RowFilter = "IdSanad=" & DtsFactor.Tables("TFactor").Rows(i)("id")
               For j As Integer = 0 To DtsFactorcheck.Tables("TCheck").DefaultView.Count - 1
                  Dim idchkgetpay As Long = 0
                  ' One batch per check. It inserts Chk_Get_Pay, keeps SCOPE_IDENTITY in @IdChk,
                  ' inserts matching Chk_Id and Chk_State rows under that id, and returns it. With
                  ' AutoNumChek, Number_Note is computed in SQL as one more than the largest
                  ' numeric number_note already in chk_get_pay; otherwise the @Number_Note
                  ' parameter is used.
                  Using cmdInsert_check As New SqlCommand("INSERT INTO Chk_Get_Pay ( GetDate ,PayDate ,MoneyChk ,NumChk ,Kind ,Current_Kind ,Shobeh ,N_Bank ,Number_N ,Disc ,Current_State ,STATE ,Activ ,Type ,Number_Type" & _
                                                            " ,Current_Type ,Current_Number_Type ,Number_Note ,Type_Chk ,Current_Type_Chk ,IdUser ,StEndAccounting ,KindEndAccounting ,CurrentKindEndAccounting,SayadiNumber )" & _
                                                            " VALUES ( @GetDate ,@PayDate ,@MoneyChk ,@NumChk ,@Kind ,@Current_Kind ,@Shobeh ,@N_Bank ,@Number_N ,@Disc ,@Current_State ,@State ,@Activ ,@Type ,@Number_Type" & _
                                                            " ,@Current_Type ,@Current_Number_Type ," & If(AutoNumChek, " ( SELECT max(cast(number_note AS BIGINT)) + 1 FROM" & _
                                                                                                                                                " ( SELECT isnumeric(number_note) AS m ,number_note" & _
                                                                                                                                                " FROM chk_get_pay ) AS d WHERE d.m > 0 AND d.number_note <> '.' " & _
                                                                                                                                                ") ", " @Number_Note ") & " ,@Type_Chk ,@Current_Type_Chk ,@IdUser ,@StEndAccounting" & _
                                                            " ,@KindEndAccounting ,@CurrentKindEndAccounting ,@SayadiNumber); DECLARE @IdChk BIGINT = 0 " & _
                                                                "SET @IdChk = ( SELECT SCOPE_IDENTITY()) " & _
                                                                "INSERT INTO Chk_Id ( Id ,IdPeople ,Current_IdPeople ,IdBank ,IdAmval" & _
                                                                                  " ,IdDaramad ,IdSarmayeh ,D_date ) VALUES ( @IdChk" & _
                                                                                  " ,@IdPeople ,@Current_IdPeople ,@IdBank ,@IdAmval" & _
                                                                                  " ,@IdDaramad ,@IdSarmayeh ,@D_date ); INSERT INTO Chk_State (" & _
                                                                                  " Id ,D_Date ,Current_State ,Disc ,TmpId" & _
                                                                                  " ,IdUser ,Current_Number_Type,C_Kind,C_Type,C_Type_Chk,C_IdPeople ) VALUES ( @IdChk" & _
                                                                                  " ,@D_Date ,@Current_State ,@Disc ,@TmpId" & _
                                                                                  " ,@IdUser ,@Current_Number_Type ,@C_Kind,@C_Type,@C_Type_Chk,@C_IdPeople); SELECT @IdChk", ConectionBank)
                     ' GetDate is filled from the mobile sodorDate and PayDate from the mobile
                     ' Getdate; Getdate also feeds @D_Date for the Chk_Id and Chk_State rows.
                     cmdInsert_check.Parameters.AddWithValue("@GetDate", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("sodorDate") '  PersianDate
                     cmdInsert_check.Parameters.AddWithValue("@PayDate", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("Getdate") '  PersianDate
                     cmdInsert_check.Parameters.AddWithValue("@MoneyChk", SqlDbType.BigInt).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("MoneyChk")
                     cmdInsert_check.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("NumChk")
                     cmdInsert_check.Parameters.AddWithValue("@Kind", SqlDbType.Int).Value = 0  ' عادی 
                     cmdInsert_check.Parameters.AddWithValue("@Current_Kind", SqlDbType.Int).Value = 0  ' عادی 
                     cmdInsert_check.Parameters.AddWithValue("@Shobeh", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("Shobeh")
                     cmdInsert_check.Parameters.AddWithValue("@N_Bank", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("N_Bank")
                     cmdInsert_check.Parameters.AddWithValue("@Number_N", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("Number_N")
                     cmdInsert_check.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("Sanad_Disc")
                     cmdInsert_check.Parameters.AddWithValue("@Current_State", SqlDbType.Int).Value = 0 ' پرداخت
                     cmdInsert_check.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0  ' نزد صندوق
                     cmdInsert_check.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1   ' فعال
                     cmdInsert_check.Parameters.AddWithValue("@Type", SqlDbType.Int).Value = 12
                     cmdInsert_check.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = id_Sanad
                     cmdInsert_check.Parameters.AddWithValue("@Current_Type", SqlDbType.Int).Value = 12
                     cmdInsert_check.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = id_Sanad
                     ' Added even when AutoNumChek leaves @Number_Note out of the SQL text.
                     ' SqlClient accepts a parameter that the statement does not reference.
                     cmdInsert_check.Parameters.AddWithValue("@Number_Note", SqlDbType.NVarChar).Value = 0
                     cmdInsert_check.Parameters.AddWithValue("@Type_Chk", SqlDbType.BigInt).Value = 1 ' پرداخت یا دریافت
                     cmdInsert_check.Parameters.AddWithValue("@Current_Type_Chk", SqlDbType.BigInt).Value = 1 ' پرداخت یا دریافت
                     ' An IdPeople of 0 becomes NULL here, and the same test is repeated for
                     ' Current_IdPeople and C_IdPeople.
                     cmdInsert_check.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = IIf(DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople") = 0, DBNull.Value, DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople"))
                     cmdInsert_check.Parameters.AddWithValue("@Current_IdPeople", SqlDbType.BigInt).Value = IIf(DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople") = 0, DBNull.Value, DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople"))
                     cmdInsert_check.Parameters.AddWithValue("@IdBank", SqlDbType.BigInt).Value = DBNull.Value
                     cmdInsert_check.Parameters.AddWithValue("@IdAmval", SqlDbType.BigInt).Value = DBNull.Value
                     cmdInsert_check.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = DBNull.Value
                     cmdInsert_check.Parameters.AddWithValue("@IdSarmayeh", SqlDbType.BigInt).Value = DBNull.Value
                     cmdInsert_check.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("Getdate")
                     cmdInsert_check.Parameters.AddWithValue("@TmpId", SqlDbType.BigInt).Value = DBNull.Value
                     ' Unlike the other inserts, NULL is chosen when the check row's own IdUser is
                     ' 0; a non-zero value stores the current Id_User, not the row's.
                     cmdInsert_check.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdUser") = 0, DBNull.Value, Id_User)
                     cmdInsert_check.Parameters.AddWithValue("@StEndAccounting", SqlDbType.BigInt).Value = -1
                     cmdInsert_check.Parameters.AddWithValue("@KindEndAccounting", SqlDbType.BigInt).Value = -1
                     cmdInsert_check.Parameters.AddWithValue("@CurrentKindEndAccounting", SqlDbType.BigInt).Value = -1
                     cmdInsert_check.Parameters.AddWithValue("@SayadiNumber", SqlDbType.Decimal).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("SayadiNumber")
                     cmdInsert_check.Parameters.AddWithValue("@C_Kind", SqlDbType.Int).Value = 0
                     cmdInsert_check.Parameters.AddWithValue("@C_Type", SqlDbType.Int).Value = 12
                     cmdInsert_check.Parameters.AddWithValue("@C_Type_Chk", SqlDbType.BigInt).Value = 1
                     cmdInsert_check.Parameters.AddWithValue("@C_IdPeople", SqlDbType.BigInt).Value = IIf(DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople") = 0, DBNull.Value, DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdPeople"))
                     cmdInsert_check.CommandTimeout = 0

                     idchkgetpay = cmdInsert_check.ExecuteScalar


                     cmdInsert_check.Parameters.Clear()
                  End Using

                  ' Links the mobile check to the new system check and sets Confirm=1. The pair of
                  ' idSanad and IdMobileChk identifies the mobile row.
                  Using cmdUpdateSanadMobile As New SqlCommand("update Mobile_Chk_Get_Pay set IdSanadSystem=@IdSanadSystem,Confirm=1 where idSanad=@idSanad and IdMobileChk=@IdMobileChk", ConectionBank)
                     cmdUpdateSanadMobile.Parameters.AddWithValue("@IdSanadSystem", SqlDbType.BigInt).Value = idchkgetpay
                     cmdUpdateSanadMobile.Parameters.AddWithValue("@idSanad", SqlDbType.BigInt).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("idSanad")
                     cmdUpdateSanadMobile.Parameters.AddWithValue("@IdMobileChk", SqlDbType.BigInt).Value = DtsFactorcheck.Tables("TCheck").DefaultView(j)("IdMobileChk")
                     cmdUpdateSanadMobile.CommandTimeout = 0
                     cmdUpdateSanadMobile.ExecuteNonQuery()
                  End Using
               Next

               ' After all the checks, one people row carries the document's MonSellChk total.
               Using cmdInsert_Sanad_Chk As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", ConectionBank)
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک بابت سند" & id_Sanad & "" & If(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("DescSellChk")), "", " - " & DtsFactor.Tables("TFactor").Rows(i)("DescSellChk"))
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MonSellChk")
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = id_Sanad
                  cmdInsert_Sanad_Chk.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 7 ' چک
                  cmdInsert_Sanad_Chk.CommandTimeout = 0

                  IdsanadChk = cmdInsert_Sanad_Chk.ExecuteScalar()
                  cmdInsert_Sanad_Chk.Parameters.Clear()

               End Using
            End If

            ' Fills in the placeholder header. Each ledger id that is still 0 is stored as NULL.
            ' The check total goes into MonPayChk while MonSellChk is set to 0, and DiscChk and
            ' DiscSellChk both take DescSellChk.
            Using Cmd_Update_Sanad = New SqlCommand("Update Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=@Active,State=@State,EditFlag=@EditFlag,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,MonSellChk=@MonSellChk,IdSanadChk=@IdSanadChk,IdSanadHavaleh=@IdSanadHavaleh,DiscDiscount=@DiscDiscount,DiscChk=@DiscChk,DiscSellChk=@DiscSellChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,Sanad=@Sanad,type_Reciver=@type_Reciver,code_Reciver=@code_Reciver,FollowUpIdHavale=@FollowUpIdHavale WHERE Id=@Id", ConectionBank)

               Cmd_Update_Sanad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("D_Date")
               Cmd_Update_Sanad.Parameters.AddWithValue("@Idname", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
               Cmd_Update_Sanad.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 1
               Cmd_Update_Sanad.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
               Cmd_Update_Sanad.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
               Cmd_Update_Sanad.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Discount")
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdSanadDiscount", SqlDbType.BigInt).Value = IIf(IdsanadDiscount = 0, DBNull.Value, IdsanadDiscount)
               Cmd_Update_Sanad.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Cash")
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdSanadCash", SqlDbType.BigInt).Value = IIf(IdsanadCash = 0, DBNull.Value, IdsanadCash)
               Cmd_Update_Sanad.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh")
               ' In multi-transfer mode, the header stores no single bank, bank ledger id or
               ' follow-up id; those values sit on the havaleh_Id lines instead. Otherwise, an
               ' empty or zero IdBankHavaleh becomes NULL.
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = If(MultiHavaleh And MultiHavaleh_savestate, DBNull.Value, IIf(String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("IdBankHavaleh")) Or DtsFactor.Tables("TFactor").Rows(i)("IdBankHavaleh") = 0, DBNull.Value, DtsFactor.Tables("TFactor").Rows(i)("IdBankHavaleh")))
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdSanadHavaleh", SqlDbType.BigInt).Value = IIf(IdsanadHavale = 0, DBNull.Value, IdsanadHavale)
               Cmd_Update_Sanad.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("DescHavale")
               Cmd_Update_Sanad.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MonSellChk")
               Cmd_Update_Sanad.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdSanadChk", SqlDbType.BigInt).Value = IIf(IdsanadChk = 0, DBNull.Value, IdsanadChk)
               Cmd_Update_Sanad.Parameters.AddWithValue("@DiscDiscount", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("DescDiscount")
               Cmd_Update_Sanad.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("DescSellChk")
               Cmd_Update_Sanad.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("DescSellChk")
               ' AllDisc is prefixed with the person's name. For example, namPeople "X" with
               ' AllDisc "Y" gives "X - Y", and an empty AllDisc gives just "X".
               Cmd_Update_Sanad.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = If(DtsFactor.Tables("TFactor").Rows(i)("AllDisc") <> "", DtsFactor.Tables("TFactor").Rows(i)("namPeople") & " - " & DtsFactor.Tables("TFactor").Rows(i)("AllDisc"), DtsFactor.Tables("TFactor").Rows(i)("namPeople"))
               Cmd_Update_Sanad.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DtsFactor.Tables("TFactor").Rows(i)("DescCash")
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("IDBOX")
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(Idmoeinbox = 0, DBNull.Value, Idmoeinbox)
               Cmd_Update_Sanad.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = If(MultiHavaleh And MultiHavaleh_savestate, DBNull.Value, IIf(Idmoeinbank = 0, DBNull.Value, Idmoeinbank))
               Cmd_Update_Sanad.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = DBNull.Value
               Cmd_Update_Sanad.Parameters.AddWithValue("@type_Reciver", SqlDbType.BigInt).Value = 1
               ' code_Reciver takes the mobile DistributeId, with type_Reciver fixed at 1.
               Cmd_Update_Sanad.Parameters.AddWithValue("@code_Reciver", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("DistributeId")
               If MultiHavaleh And MultiHavaleh_savestate Then
                  Cmd_Update_Sanad.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = DBNull.Value
               Else
                  ' MFollowUpIdHavale is checked for DBNull before the empty-string test. An empty
                  ' value is also stored as NULL.
                  If DtsFactor.Tables("TFactor").Rows(i)("MFollowUpIdHavale") Is DBNull.Value Then
                     Cmd_Update_Sanad.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = DBNull.Value
                  Else
                     If String.IsNullOrEmpty(DtsFactor.Tables("TFactor").Rows(i)("MFollowUpIdHavale")) Then
                        Cmd_Update_Sanad.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = DBNull.Value
                     Else
                        Cmd_Update_Sanad.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("MFollowUpIdHavale")
                     End If
                  End If

               End If
               Cmd_Update_Sanad.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = id_Sanad
               Cmd_Update_Sanad.CommandTimeout = 0
               Cmd_Update_Sanad.ExecuteNonQuery()

            End Using

            ' Confirm=1 keeps this mobile document out of the next run's query, and IdSanadSystem
            ' records which header it became. Because this runs inside the transaction, a failed
            ' batch also undoes this mark.
            Using cmdupdateworksession As New SqlCommand("UPDATE Mobile_Get_Pay_Sanad SET Idpeople =@Idpeople,IdSanadSystem=@IdSanadSystem,Confirm =1 WHERE Id=@Id", ConectionBank)
               cmdupdateworksession.Parameters.AddWithValue("@Idpeople", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("Idpeople")
               cmdupdateworksession.Parameters.AddWithValue("@IdSanadSystem", SqlDbType.BigInt).Value = id_Sanad
               cmdupdateworksession.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = DtsFactor.Tables("TFactor").Rows(i)("id")
               cmdupdateworksession.CommandTimeout = 0
               cmdupdateworksession.ExecuteNonQuery()
            End Using


            ' Only in multi-transfer mode: writes one havaleh_Id row per line. Each row ties that
            ' line's bank ledger id, the single people row id and id_Sanad together under Type_R
            ' 12.
            If DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh") > 0 Then
               If MultiHavaleh And MultiHavaleh_savestate Then
                  For p As Integer = 0 To dtshavaleh.Tables("Multihavaleh").DefaultView.Count - 1
                     Using cmdinsert_Havale_Id As New SqlCommand("INSERT INTO havaleh_Id (Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R) VALUES(@Idbank,@MonHavaleh,@FollowUpId,@HavalehDesc,@IdMoeinBank,@IdMoeinPeople,@IdsanadRelation,@Type_R)", ConectionBank)
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@Idbank", SqlDbType.BigInt).Value = CLng(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("Idbank"))
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@MonHavaleh", SqlDbType.Float).Value = CLng(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("MonHavaleh"))
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@FollowUpId", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("FollowUpId")), "", dtshavaleh.Tables("Multihavaleh").DefaultView(p)("FollowUpId"))
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@HavalehDesc", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("HavalehDesc")), "", dtshavaleh.Tables("Multihavaleh").DefaultView(p)("HavalehDesc"))
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@IdMoeinBank", SqlDbType.BigInt).Value = CLng(dtshavaleh.Tables("Multihavaleh").DefaultView(p)("IdMoeinBank"))
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@IdMoeinPeople", SqlDbType.BigInt).Value = IIf(IdsanadHavale = 0, DBNull.Value, IdsanadHavale)
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@IdsanadRelation", SqlDbType.BigInt).Value = id_Sanad
                        cmdinsert_Havale_Id.Parameters.AddWithValue("@Type_R", SqlDbType.Int).Value = 12
                        cmdinsert_Havale_Id.ExecuteNonQuery()
                        cmdinsert_Havale_Id.Parameters.Clear()
                     End Using
                  Next
                  ' Confirms all still-pending State=1 lines of this document in one statement.
                  ' The sanadId is read from the first filtered row, which exists because multi
                  ' mode is chosen only when the view has rows.
                  Using cmdConfirmMultiHavaleh As New SqlCommand("update Mobile_Get_Pay_Havaleh" & vbTab & "set Confirm=1 where Mobile_Get_Pay_Havaleh.sanadId = @sanadId AND Mobile_Get_Pay_Havaleh.STATE = 1 AND Mobile_Get_Pay_Havaleh.Confirm = 0", ConectionBank)
                     cmdConfirmMultiHavaleh.Parameters.AddWithValue("@sanadId", SqlDbType.BigInt).Value = CLng(dtshavaleh.Tables("Multihavaleh").DefaultView(0)("idSanad"))
                     cmdConfirmMultiHavaleh.ExecuteNonQuery()
                     cmdConfirmMultiHavaleh.Parameters.Clear()
                  End Using
                  ' Cleared, and the RowFilter removed, so the next document starts without a
                  ' carried-over mode or filter.
                  MultiHavaleh_savestate = False
                  If MultiHavaleh And dtshavaleh.Tables("Multihavaleh") IsNot Nothing Then
                     dtshavaleh.Tables("Multihavaleh").DefaultView.RowFilter = ""
                  End If
               End If
            End If

            Dim MonSanad As Double = 0

            ' Sums the four amounts for the log text only. For example, Discount 1000, Cash 5000,
            ' MonHavaleh 0 and MonSellChk 20000 give 26000, and the text lists only the non-zero
            ' parts.
            MonSanad = DtsFactor.Tables("TFactor").Rows(i)("Discount") + DtsFactor.Tables("TFactor").Rows(i)("Cash") + DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh") + DtsFactor.Tables("TFactor").Rows(i)("MonSellChk")

            ' Records the posting with the current date and time, the header id, the person's name
            ' and the amounts.
            TraceUserOpenConnection(Id_User, PublicFunction.GetDate(0), DateTime.Now.ToLongTimeString, "دریافت از طرف حساب", "جدید", "ثبت سند :" & id_Sanad & " طرف حساب:" & DtsFactor.Tables("TFactor").Rows(i)("namPeople") & " جمع مبلغ:" & MonSanad & If(DtsFactor.Tables("TFactor").Rows(i)("Discount") > 0, " تخفیف:" & DtsFactor.Tables("TFactor").Rows(i)("Discount"), "") & If(DtsFactor.Tables("TFactor").Rows(i)("Cash") > 0, " نقد:" & DtsFactor.Tables("TFactor").Rows(i)("Cash"), "") & If(DtsFactor.Tables("TFactor").Rows(i)("MonSellChk") > 0, " چک:" & DtsFactor.Tables("TFactor").Rows(i)("MonSellChk"), "") & If(DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh") > 0, " حواله:" & DtsFactor.Tables("TFactor").Rows(i)("MonHavaleh"), ""), "")
            ' A person with several documents in the batch appears more than once in this list.
            notificatiodetail_people &= DtsFactor.Tables("TFactor").Rows(i)("Idpeople") & ","
         Next

         ' Commit happens once, after the loop. Documents posted earlier in the batch are kept or
         ' lost together with later ones, and skipped documents wrote nothing.
         tsSavePay.Commit()
         payCommitted = True
         tsSavePay.Dispose()

         ' The connection is closed before the notification helpers run, so they work outside the
         ' committed transaction.
         If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
         End If


         If notificatiodetail_people <> "" Then

            ' The trailing comma is removed before the ids are passed on with the app and feature
            ' names. The helper's result replaces the list, and an empty result means
            ' CheckAppNotification is not called.
            notificatiodetail_people = GetIdReciverNotification(notificatiodetail_people.Remove(notificatiodetail_people.Length - 1, 1), "ZarinOrderApp", "SwitchingGetpay")

            If notificatiodetail_people <> "" Then
               CheckAppNotification("SwitchingGetpay", "ZarinOrderApp", 0, notificatiodetail_people)
            End If

         End If

      Catch ex As Exception
         ' Clears the shared flag so a failure partway through a multi-transfer document does not
         ' leave it set for the next call.
         MultiHavaleh_savestate = False
         ' Rollback undoes every enlisted write of the batch, including the Confirm marks, so all
         ' selected documents stay pending. After a successful commit the transaction is already
         ' disposed, so only the error is logged.
         If Not payCommitted Then
            tsSavePay.Rollback()
            tsSavePay.Dispose()
         End If

         If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
         End If
         ' The message and stack trace are logged under the form name and "Savepay".
         PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPayMobile", "Savepay")
      End Try


   End Sub


End Class
