' Copies one ListEditMoein voucher, picked by PrimIdSanad, from the database behind ConectionBank
' into the database on NewConectionBankToTax, together with its linked ListOtherCharge and
' KalaOtherCharge rows, its Get_Daramad row and its per-person lines in Moein_People and
' ListEditPMoein. Every source row is first read into DataTables, and the source connection is
' then closed. All writes then run inside one SqlTransaction on the target connection. InsertType
' 2 lets the target tables generate new identity values. Any other value writes the source ids
' explicitly through IDENTITY_INSERT. After a commit the transfer mapping and a user trace are
' recorded; on an exception the transaction is rolled back and, in new-id mode, RESEED_ListSanad
' is called.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class InsertSanadToTaxPeriod

   ''' <summary>
   ''' Returns a TransferResult whose Success is True only after the commit and both follow-up calls
   ''' finish. In that case ErrorMessage is empty; otherwise it holds the exception text.
   ''' DBNameNewPeriod is used only to qualify the tables named in SET IDENTITY_INSERT and to pass
   ''' to InsertIntoTransferListToTaxPeriod. TypeSanad is only passed on to that call.
   ''' </summary>
   Public Function InsertEditPeople(PrimIdSanad As Long, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, InsertType As Integer) As TransferResult
        Dim fResultS As New TransferResult
        Dim LastIdInserted As Long = 0
        ' Closing and then reopening makes the transaction always start on a freshly opened
        ' connection, whatever state an earlier caller left it in. BeginTransaction needs an open
        ' connection.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        ' While this local transaction is pending, SqlClient rejects any command on
        ' NewConectionBankToTax that does not carry it, so every write below sets Transaction =
        ' oTran before it executes.
        Dim oTran As SqlClient.SqlTransaction = NewConectionBankToTax.BeginTransaction
        ' IdEditSanad is the target ListEditMoein id that the per-person lines are numbered and
        ' linked by. IdEditCharge and IdEditDaramad are the target ids of the copied charge and
        ' income rows. IdEditPeople holds the Moein_People identity from the current loop pass
        ' only.
        Dim IdEditSanad As Int64 = 0
        Dim IdEditPeople As Int64 = 0
        Dim IdEditCharge As Int64 = 0
        Dim IdEditDaramad As Int64 = 0
        Try
            ' The reads run on ConectionBank outside the transaction; only the target side is
            ' transactional.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim dt As New DataTable, dtEditPeople As New DataTable, dtCharge As New DataTable, dtKalaOtherCharge As New DataTable, dtDaramad As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' dt.Rows(0) is read below with no row-count check. If PrimIdSanad matches no row, the
            ' first access throws, and the Catch turns that into Success = False before anything
            ' is committed.
            Using cmd As New SqlClient.SqlCommand("Select * from ListEditMoein where id=" & PrimIdSanad, ConectionBank)
                cmd.CommandTimeout = 0
                dt.Load(cmd.ExecuteReader())
            End Using
            ' These are the per-person detail lines of the voucher. With zero rows, neither loop
            ' below writes any Moein_People or ListEditPMoein rows.
            Using cmd As New SqlClient.SqlCommand("Select * from ListEditPMoein where idlink=" & PrimIdSanad, ConectionBank)
                cmd.CommandTimeout = 0
                dtEditPeople.Load(cmd.ExecuteReader())
            End Using
            ' When IdSCharge is NULL the subquery yields NULL, so no row comes back. This table is
            ' read only inside the IdSCharge branch, so an empty result does no harm there.
            Using cmd As New SqlClient.SqlCommand("Select * from ListOtherCharge  where id=(select IdSCharge  from ListEditMoein where id=" & PrimIdSanad & ")", ConectionBank)
                cmd.CommandTimeout = 0
                dtCharge.Load(cmd.ExecuteReader())
            End Using
            ' Only Rows(0) of this result is copied below. Any further KalaOtherCharge rows of the
            ' same charge are not carried over.
            Using cmd As New SqlClient.SqlCommand("Select * from KalaOtherCharge   where IdSanad =(select IdSCharge  from ListEditMoein where id=" & PrimIdSanad & ")", ConectionBank)
                cmd.CommandTimeout = 0
                dtKalaOtherCharge.Load(cmd.ExecuteReader())
            End Using
            ' The same subquery pattern as the charge read, keyed by IdsDaramad. It is read only
            ' inside the IdSDaramad branch.
            Using cmd As New SqlClient.SqlCommand("Select * from Get_Daramad where id=(select IdsDaramad   from ListEditMoein where id=" & PrimIdSanad & ")", ConectionBank)
                cmd.CommandTimeout = 0
                dtDaramad.Load(cmd.ExecuteReader())
            End Using
            ' The source connection is closed before any write, so from here on only the
            ' transactional target connection is used.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Both branches check their own link, so a voucher with both IdSCharge and IdSDaramad
            ' set goes through both. Each branch then writes its own ledger lines. In new-id mode
            ' each branch inserts its own ListEditMoein row. In keep-id mode the income branch
            ' updates the row the charge branch inserted. IdEditSanad ends up holding the id
            ' written by the income branch.
            If dt.Rows(0).Item("IdSCharge") IsNot DBNull.Value Then
                ' In new-id mode, the trailing SELECT @@IDENTITY makes ExecuteScalar return the
                ' identity the target generated. That value is converted into the Int64
                ' IdEditCharge.
                If InsertType = 2 Then
                    Using cmdInsertEditCharge As New SqlClient.SqlCommand("INSERT INTO  ListOtherCharge (D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,IdSourcePeriod) VALUES(@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                        ' The second AddWithValue argument is overwritten at once by .Value. Each
                        ' parameter's SQL type is therefore inferred from the assigned DataRow
                        ' value, not from the SqlDbType named here.
                        cmdInsertEditCharge.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtCharge.Rows(0).Item("D_date")
                        cmdInsertEditCharge.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("IdUser")
                        ' The description is a fixed prefix, plus "-" and the trimmed source Disc
                        ' when that is non-empty. A source Disc of " rent " gives the prefix
                        ' followed by "-rent". A DBNull Disc turns into "" via ToString, so only
                        ' the prefix is stored.
                        cmdInsertEditCharge.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "اصلاحیه" & If(String.IsNullOrEmpty(dt.Rows(0).Item("Disc").ToString), "", "-" & dt.Rows(0).Item("Disc").ToString.Trim)
                        cmdInsertEditCharge.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                        ' Discount and every payment amount are zeroed. Only Lend is carried over
                        ' from the source charge, and EditFlag is set to 1.
                        cmdInsertEditCharge.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("Lend")
                        cmdInsertEditCharge.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        cmdInsertEditCharge.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = ""
                        ' IdSourcePeriod stores the source charge Id, so the copy can be traced
                        ' back to the row it came from.
                        cmdInsertEditCharge.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("Id")
                        cmdInsertEditCharge.Transaction = oTran
                        IdEditCharge = cmdInsertEditCharge.ExecuteScalar
                    End Using
                Else
                    ' SET IDENTITY_INSERT names the table through DBNameNewPeriod.dbo, while the
                    ' INSERT names it without a prefix. These must resolve to the same table for
                    ' the explicit Id to be accepted. The OFF at the end is needed because a
                    ' session may have IDENTITY_INSERT ON for only one table at a time, and later
                    ' statements switch it on for ListEditMoein and Get_Daramad.
                    Using cmdInsertEditCharge As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge ON;INSERT INTO  ListOtherCharge (Id,D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,IdSourcePeriod) VALUES(@Id,@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge OFF;", NewConectionBankToTax)
                        cmdInsertEditCharge.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = dtCharge.Rows(0).Item("Id")
                        cmdInsertEditCharge.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtCharge.Rows(0).Item("D_date")
                        cmdInsertEditCharge.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("IdUser")
                        cmdInsertEditCharge.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "اصلاحیه" & If(String.IsNullOrEmpty(dt.Rows(0).Item("Disc").ToString), "", "-" & dt.Rows(0).Item("Disc").ToString.Trim)
                        cmdInsertEditCharge.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                        cmdInsertEditCharge.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditCharge.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("Lend")
                        cmdInsertEditCharge.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        cmdInsertEditCharge.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditCharge.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dtCharge.Rows(0).Item("Id")
                        cmdInsertEditCharge.Transaction = oTran
                        cmdInsertEditCharge.ExecuteNonQuery()
                    End Using
                    ' No identity is returned in keep-id mode, so the id used for the linked rows
                    ' is the source charge Id that was just inserted explicitly.
                    IdEditCharge = dtCharge.Rows(0).Item("Id")
                End If
                ' The charge detail row is linked to IdEditCharge in both modes. It needs at least
                ' one KalaOtherCharge source row, or Rows(0) throws and the whole transaction
                ' rolls back.
                Using cmdInsertEditKalaCharge As New SqlClient.SqlCommand("INSERT INTO KalaOtherCharge (IdSanad,IdCharge,Mon,CDisc) VALUES(@IdSanad,@IdCharge,@Mon,@CDisc)", NewConectionBankToTax)
                    cmdInsertEditKalaCharge.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdEditCharge
                    cmdInsertEditKalaCharge.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = dtKalaOtherCharge.Rows(0).Item("IdCharge")
                    cmdInsertEditKalaCharge.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = dtKalaOtherCharge.Rows(0).Item("Mon")
                    cmdInsertEditKalaCharge.Parameters.AddWithValue("@CDisc", SqlDbType.NVarChar).Value = dtKalaOtherCharge.Rows(0).Item("CDisc")
                    cmdInsertEditKalaCharge.Transaction = oTran
                    cmdInsertEditKalaCharge.ExecuteNonQuery()
                End Using
                ' The header row written here leaves IdDaramad and IdSDaramad NULL. The income
                ' branch below fills in or adds the income link when the source also has one.
                If InsertType = 2 Then
                    Using cmdInsertEditSanad As New SqlClient.SqlCommand("INSERT INTO  ListEditMoein (D_date,IdUser,IdCharge,IdDaramad,Disc,mon,IdSCharge,IdSDaramad,EditFlag,IdSourcePeriod) VALUES(@D_date,@IdUser,@IdCharge,@IdDaramad,@Disc,@mon,@IdSCharge,@IdSDaramad,@EditFlag,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                        cmdInsertEditSanad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdCharge")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Disc")
                        cmdInsertEditSanad.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dt.Rows(0).Item("mon")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSCharge", SqlDbType.BigInt).Value = IdEditCharge
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSDaramad", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Transaction = oTran
                        ' In new-id mode this generated id replaces PrimIdSanad in the line
                        ' descriptions, Number_Type and IdLink written by the loop below.
                        IdEditSanad = cmdInsertEditSanad.ExecuteScalar
                    End Using
                Else
                    ' This is the keep-id form of the header insert. It reuses the source Id and
                    ' links IdSCharge to the charge copy inserted with that same source charge Id.
                    Using cmdInsertEditSanad As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListEditMoein ON;INSERT INTO  ListEditMoein (ID,D_date,IdUser,IdCharge,IdDaramad,Disc,mon,IdSCharge,IdSDaramad,EditFlag,IdSourcePeriod) VALUES(@ID,@D_date,@IdUser,@IdCharge,@IdDaramad,@Disc,@mon,@IdSCharge,@IdSDaramad,@EditFlag,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListEditMoein OFF;", NewConectionBankToTax)
                        cmdInsertEditSanad.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdCharge")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Disc")
                        cmdInsertEditSanad.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dt.Rows(0).Item("mon")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSCharge", SqlDbType.BigInt).Value = IdEditCharge
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSDaramad", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Transaction = oTran
                        cmdInsertEditSanad.ExecuteNonQuery()
                    End Using
                    ' dt was fetched by id = PrimIdSanad, so this equals the explicit Id just
                    ' inserted.
                    IdEditSanad = PrimIdSanad
                End If
                ' Each detail line costs two inserts in a fixed order. First the Moein_People row,
                ' whose identity lands in IdEditPeople, then the ListEditPMoein row that stores
                ' that identity as IdMoein. With three detail lines, the loop runs six inserts.
                For index As Integer = 0 To dtEditPeople.Rows.Count - 1

                    Using cmdInsertEditpmoein As New SqlClient.SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax) 'and number_type field
                        cmdInsertEditpmoein.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        ' The line description is a fixed prefix followed by the header id. With
                        ' IdEditSanad = 120, the stored text ends in "120".
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "اصلاحیه شماره  " & IdEditSanad
                        cmdInsertEditpmoein.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("Emon")
                        ' This charge branch writes T = 1 and Type = 16. The income branch writes
                        ' T = 0 and Type = 15, with the same Type_Sanad of 8.
                        cmdInsertEditpmoein.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                        cmdInsertEditpmoein.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("IdP")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 16
                        ' Number_Type, like IdLink below, ties each ledger line to the target
                        ' header row.
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdEditSanad
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8
                        cmdInsertEditpmoein.Transaction = oTran
                        IdEditPeople = cmdInsertEditpmoein.ExecuteScalar
                    End Using

                    Using cmdInsertDEditpmoein As New SqlClient.SqlCommand("INSERT INTO ListEditPMoein (IdP,EMon,IdMoein,IdLink) VALUES(@IdP,@EMon,@IdMoein,@IdLink)", NewConectionBankToTax)
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdP", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("IdP")
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@EMon", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("Emon")
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdMoein", SqlDbType.BigInt).Value = IdEditPeople
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdLink", SqlDbType.BigInt).Value = IdEditSanad
                        cmdInsertDEditpmoein.Transaction = oTran
                        cmdInsertDEditpmoein.ExecuteNonQuery()
                    End Using

                Next
            End If
            ' This check is independent of the charge branch, so it runs whether or not a charge
            ' was copied.
            If dt.Rows(0).Item("IdSDaramad") IsNot DBNull.Value Then
                If InsertType = 2 Then
                    Using cmdInsertEditDaramad As New SqlClient.SqlCommand("INSERT Get_Daramad (D_date,Idname,IdUser,Active,EditFlag,Cash,MonHavaleh,IdBankHavaleh,DiscHavaleh,MonPayChk,DiscChk,Lend,IdSanadLend,DiscLend,IdBoxMoein,IdBox,IdBankMoein,AllDisc,DiscCash,IdDaramad) VALUES(@D_date,@Idname,@IdUser,@Active,@EditFlag,@Cash,@MonHavaleh,@IdBankHavaleh,@DiscHavaleh,@MonPayChk,@DiscChk,@Lend,@IdSanadLend,@DiscLend,@IdBoxMoein,@IdBox,@IdBankMoein,@AllDisc,@DiscCash,@IdDaramad);SELECT @@IDENTITY", NewConectionBankToTax)
                        ' Only D_date, IdUser, Lend and IdDaramad come from the source income row.
                        ' Every bank, box and lend link is written as NULL, and the cash and
                        ' payment amounts are written as zero.
                        cmdInsertEditDaramad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtDaramad.Rows(0).Item("D_date")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Idname", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("IdUser")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        cmdInsertEditDaramad.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("Lend")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = DBNull.Value
                        ' Lend is appended straight after the prefix with no separator. A Lend of
                        ' 5000 stores the prefix followed by "5000".
                        cmdInsertEditDaramad.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = "اصلاحیه" & dtDaramad.Rows(0).Item("Lend")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("IdDaramad")
                        cmdInsertEditDaramad.Transaction = oTran
                        ' The @@IDENTITY of the new Get_Daramad row becomes IdEditDaramad, and
                        ' that value is stored in IdSDaramad on the header below.
                        IdEditDaramad = cmdInsertEditDaramad.ExecuteScalar
                    End Using
                Else
                    ' This is the keep-id form. The explicit Id is accepted only while
                    ' IDENTITY_INSERT is ON for Get_Daramad. It is switched OFF again so that the
                    ' ListEditMoein statement that follows can turn it on for its own table.
                    Using cmdInsertEditDaramad As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Daramad ON;INSERT Get_Daramad (Id,D_date,Idname,IdUser,Active,EditFlag,Cash,MonHavaleh,IdBankHavaleh,DiscHavaleh,MonPayChk,DiscChk,Lend,IdSanadLend,DiscLend,IdBoxMoein,IdBox,IdBankMoein,AllDisc,DiscCash,IdDaramad) VALUES(@Id,@D_date,@Idname,@IdUser,@Active,@EditFlag,@Cash,@MonHavaleh,@IdBankHavaleh,@DiscHavaleh,@MonPayChk,@DiscChk,@Lend,@IdSanadLend,@DiscLend,@IdBoxMoein,@IdBox,@IdBankMoein,@AllDisc,@DiscCash,@IdDaramad);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Daramad OFF;", NewConectionBankToTax)
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = dtDaramad.Rows(0).Item("Id")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtDaramad.Rows(0).Item("D_date")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Idname", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("IdUser")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        cmdInsertEditDaramad.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("Lend")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditDaramad.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = "اصلاحیه" & dtDaramad.Rows(0).Item("Lend")
                        cmdInsertEditDaramad.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = ""
                        cmdInsertEditDaramad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = dtDaramad.Rows(0).Item("IdDaramad")
                        cmdInsertEditDaramad.Transaction = oTran
                        cmdInsertEditDaramad.ExecuteNonQuery()
                    End Using
                    ' There is no generated identity here, so the link value is the source income
                    ' Id inserted above.
                    IdEditDaramad = dtDaramad.Rows(0).Item("Id")
                End If

                ' In new-id mode, a voucher with both links gets a second header row here.
                ' IdCharge is NULL on it, but IdSCharge still points at IdEditCharge, and
                ' IdEditSanad is overwritten with this row's id.
                If InsertType = 2 Then
                    Using cmdInsertEditSanad As New SqlClient.SqlCommand("INSERT INTO  ListEditMoein (D_date,IdUser,IdCharge,IdDaramad,Disc,mon,IdSCharge,IdSDaramad,EditFlag,IdSourcePeriod) VALUES(@D_date,@IdUser,@IdCharge,@IdDaramad,@Disc,@mon,@IdSCharge,@IdSDaramad,@EditFlag,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                        cmdInsertEditSanad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdDaramad")
                        cmdInsertEditSanad.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Disc")
                        cmdInsertEditSanad.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dt.Rows(0).Item("mon")
                        ' Each link is NULL when the source field is NULL. Otherwise it takes the
                        ' id that the matching branch above produced.
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSCharge", SqlDbType.BigInt).Value = If(dt.Rows(0).Item("IdSCharge") Is DBNull.Value, DBNull.Value, IdEditCharge)
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSDaramad", SqlDbType.BigInt).Value = If(dt.Rows(0).Item("IdSDaramad") Is DBNull.Value, DBNull.Value, IdEditDaramad)
                        cmdInsertEditSanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Transaction = oTran
                        IdEditSanad = cmdInsertEditSanad.ExecuteScalar
                    End Using
                Else
                    ' In keep-id mode, a source with a charge link already has its header row,
                    ' inserted with this Id by the charge branch. That row only gets IdDaramad and
                    ' IdSDaramad set by UPDATE. Otherwise the full row is inserted with the
                    ' explicit Id. Parameters that the UPDATE text does not reference are ignored.
                    Using cmdInsertEditSanad As New SqlClient.SqlCommand(If(dt.Rows(0).Item("IdSCharge") IsNot DBNull.Value, "UPDATE ListEditMoein SET IdDaramad=@IdDaramad,IdSDaramad=@IdSDaramad WHERE Id=@Id;", "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListEditMoein ON;INSERT INTO  ListEditMoein (Id,D_date,IdUser,IdCharge,IdDaramad,Disc,mon,IdSCharge,IdSDaramad,EditFlag,IdSourcePeriod) VALUES(@Id,@D_date,@IdUser,@IdCharge,@IdDaramad,@Disc,@mon,@IdSCharge,@IdSDaramad,@EditFlag,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListEditMoein OFF;"), NewConectionBankToTax)
                        cmdInsertEditSanad.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = DBNull.Value
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdDaramad")
                        cmdInsertEditSanad.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Disc")
                        cmdInsertEditSanad.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dt.Rows(0).Item("mon")
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSCharge", SqlDbType.BigInt).Value = If(dt.Rows(0).Item("IdSCharge") Is DBNull.Value, DBNull.Value, IdEditCharge)
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSDaramad", SqlDbType.BigInt).Value = If(dt.Rows(0).Item("IdSDaramad") Is DBNull.Value, DBNull.Value, IdEditDaramad)
                        cmdInsertEditSanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                        cmdInsertEditSanad.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0).Item("Id")
                        cmdInsertEditSanad.Transaction = oTran
                        cmdInsertEditSanad.ExecuteNonQuery()
                    End Using
                    ' In both keep-id forms, the header id in the target stays PrimIdSanad.
                    IdEditSanad = PrimIdSanad
                End If

                ' This is the same two-insert sequence as in the charge branch. When both links
                ' are set, each detail line ends up with two Moein_People rows and two
                ' ListEditPMoein rows.
                For index As Integer = 0 To dtEditPeople.Rows.Count - 1

                    Using cmdInsertEditpmoein As New SqlClient.SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax) 'and number_type field
                        cmdInsertEditpmoein.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "اصلاحیه شماره  " & IdEditSanad
                        cmdInsertEditpmoein.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("Emon")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                        cmdInsertEditpmoein.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("IdP")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdUser")
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 15
                        ' In new-id mode with both links, these lines number themselves by the
                        ' header inserted in this branch, not by the one used in the charge loop.
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdEditSanad
                        cmdInsertEditpmoein.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8
                        cmdInsertEditpmoein.Transaction = oTran
                        IdEditPeople = cmdInsertEditpmoein.ExecuteScalar
                    End Using

                    Using cmdInsertDEditpmoein As New SqlClient.SqlCommand("INSERT INTO ListEditPMoein (IdP,EMon,IdMoein,IdLink) VALUES(@IdP,@EMon,@IdMoein,@IdLink)", NewConectionBankToTax)
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdP", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("IdP")
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@EMon", SqlDbType.BigInt).Value = dtEditPeople.Rows(index).Item("Emon")
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdMoein", SqlDbType.BigInt).Value = IdEditPeople
                        cmdInsertDEditpmoein.Parameters.AddWithValue("@IdLink", SqlDbType.BigInt).Value = IdEditSanad
                        cmdInsertDEditpmoein.Transaction = oTran
                        cmdInsertDEditpmoein.ExecuteNonQuery()
                    End Using
                Next
            End If
            ' All target writes become permanent here as one unit. The calls below run after the
            ' commit and outside the transaction.
            oTran.Commit()
            oTran.Dispose()
            ' Both connections are closed before the follow-up calls, so every exit path leaves
            ' them closed.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' This records the mapping from the source id PrimIdSanad to the target IdEditSanad,
            ' under TypeSanad. If it or TraceUser throws, the Catch finds oTran.Connection already
            ' Nothing after the commit and skips Rollback. The copied rows then stay in place
            ' while Success is False.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdEditSanad, DBNameNewPeriod)
            ' The trace text includes IdEditSanad, so it names the header id that exists in the
            ' target database.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اصلاحیه طرف حساب", "ثبت", "ثبت اصلاحیه :" & IdEditSanad, "")
            fResultS.Success = True
            fResultS.ErrorMessage = ""
            Return fResultS

        Catch ex As Exception
            fResultS.Success = False
            ' ex.ToString carries the exception type, message and stack trace, not just the
            ' message.
            fResultS.ErrorMessage = ex.ToString
            ' SqlTransaction.Connection is Nothing once the transaction has been committed or
            ' already rolled back by the server. The guard keeps Rollback from throwing a second
            ' exception inside the Catch.
            If oTran.Connection IsNot Nothing Then oTran.Rollback()
            oTran.Dispose()
            ' A rollback does not give back identity values already drawn by rolled-back inserts,
            ' so new-id mode calls RESEED_ListSanad for ListEditMoein. The information message is
            ' shown only when that call returns True. Keep-id mode draws no identities and skips
            ' this step.
            If InsertType = 2 Then
                If RESEED_ListSanad(25, "ListEditMoein") Then
                    MessageBox.Show("شماره سند اصلاحیه طرف حساب به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' The same closing is done on the failure path, so the next call starts from closed
            ' connections either way.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' No exception escapes the method; every failure is reported only through the returned
            ' TransferResult.
            Return fResultS
        End Try


    End Function

End Class
