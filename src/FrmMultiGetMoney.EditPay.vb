Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Imports System.Runtime.InteropServices
Imports System.Transactions
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Newtonsoft
Imports Kavenegar
Imports Kavenegar.Core.Models
Imports Kavenegar.Core.Utils
Imports Kavenegar.Core.Enums
Imports pec.Server
Imports Bytescout.BarCode
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel
Imports System.Net.Http
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports WordPressPCL.Models
Imports CYVOVO.ActionOnAutomaticSanad
Imports System.Data.Sql

Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits one receipt row. RowNumber indexes both the DGV grid and dsK "ListExitFactor", so the
    ''' two must list the same receipts in the same order. Ledger writes, the receipt record,
    ''' cheques and the payment allocation all run in one transaction. Voucher regeneration, the
    ''' havaleh table update and the user trace run after commit, so their failure cannot undo the
    ''' save. Returns True on success and False after a rollback.
    ''' </summary>
    Private Function Editpay(ByVal RowNumber As Integer) As Boolean

        ' Editpay doubles as the return variable, so it reads False until a Return runs. Each path
        ' below ends in an explicit Return.
        Editpay = False
        ' Each of these ledger ids stays 0 unless its amount is positive and the matching row is
        ' inserted or updated. The receipt update turns a 0 id into NULL, so these starting zeros
        ' are what clear a receipt's links when an amount has dropped to zero.
        Dim IdSanadDiscount As Long = 0
        ' Box ledger id for the cash part. It is written back into dsK only when cash is positive.
        Dim IdBoxMoein As Long = 0
        Dim IdSanadCash As Long = 0
        ' Holds the bank entry id on the single path. On the multi path it ends up holding the id
        ' of the last transfer's entry, which the receipt update does not use in that mode.
        Dim IdBankMoeienHavaleh As Long = 0
        Dim IdSanadHavaleh As Long = 0
        Dim IdSanadChk As Long = 0
        ' Reused for each of the six ledger links. It holds the old id from dsK as text, with ""
        ' meaning no ledger row exists yet. That choice selects INSERT or UPDATE, or tells the
        ' removal branch whether there is anything to delete.
        Dim IdExitsanad As String = ""
        ' Set True only when the transfer list has at least one row for this receipt's factor.
        ' Each later branch tests it together with the form-level MultiHavaleh, so both must hold
        ' for the multi path.
        Dim IsMultiHavaleh As Boolean = False
        ' Tr is created here but is only enlisted inside the second Try. The transfer-list
        ' gathering above does not touch the database.
        Dim Tr As New CommittableTransaction
        ' Separates failures before commit, which roll back and restore dsK, from failures after
        ' commit. Those leave the saved data in place, and the method still returns True.
        Dim Committed As Boolean = False
        ' Snapshot of the six dsK id columns. It is taken after enlisting and before any
        ' write-back, so the catch block can put the old values back after a rollback.
        Dim OldIds As New Dictionary(Of String, Object)
        '-----------------------------حواله های چندگانه------------------------------
        Try
            ' Clearing first ensures that a filter left by earlier code does not narrow the view,
            ' even when the multi path is skipped.
            Dt_List_Havale.DefaultView.RowFilter = ""
            ' The transfer list is read only when both the mode flag and the saved-state flag are
            ' on. The closing handler resets MultiHavaleh_savestate to False.
            If MultiHavaleh And MultiHavaleh_savestate Then
                ' Transfers are matched by Type_number equal to this row's factor id; an empty
                ' factor cell filters on 0. The filter is cleared before and after, so other
                ' readers of the DefaultView see the whole table.
                Dt_List_Havale.DefaultView.RowFilter = "Type_number=" & If(String.IsNullOrEmpty(DGV.Item("Cln_IdFactor", RowNumber).Value), 0, Trim(DGV.Item("Cln_IdFactor", RowNumber).Value))
                ' When no transfers match, IsMultiHavaleh stays False, and this row takes the
                ' single-transfer path even in multi mode.
                If Dt_List_Havale.DefaultView.Count > 0 Then
                    IsMultiHavaleh = True
                    ' The array is shrunk to zero before it is grown. Array.Resize keeps existing
                    ' elements when it grows, so without this step fields from an earlier row's
                    ' transfers could survive in a slot this row does not fully set.
                    Array.Resize(List_HavaleArray, 0)
                    ' One element per filtered transfer, in DefaultView order. The insert loop
                    ' below writes the bank entries in this same order.
                    Array.Resize(List_HavaleArray, Dt_List_Havale.DefaultView.Count)
                    For i As Integer = 0 To Dt_List_Havale.DefaultView.Count - 1
                        ' Id, Idbank, Nam, MonHavaleh and Type_number are copied as stored,
                        ' without the DBNull substitution applied to the fields further down.
                        List_HavaleArray(i).Id = Dt_List_Havale.DefaultView(i).Item("Id")
                        List_HavaleArray(i).Idbank = Dt_List_Havale.DefaultView(i).Item("Idbank")
                        List_HavaleArray(i).Nam = Dt_List_Havale.DefaultView(i).Item("Nam")
                        ' Each element's MonHavaleh becomes the amount of its own bank entry. The
                        ' grid's Cln_MonHavaleh still drives the single people-ledger transfer
                        ' row.
                        List_HavaleArray(i).MonHavaleh = Dt_List_Havale.DefaultView(i).Item("MonHavaleh")
                        ' DBNull text columns become "" and DBNull numeric columns become 0. The
                        ' later code tests these values with IsNullOrEmpty and = 0.
                        List_HavaleArray(i).FollowUpId = If(Dt_List_Havale.DefaultView(i).Item("FollowUpId") Is DBNull.Value, "", Dt_List_Havale.DefaultView(i).Item("FollowUpId"))
                        List_HavaleArray(i).HavalehDesc = If(Dt_List_Havale.DefaultView(i).Item("HavalehDesc") Is DBNull.Value, "", Dt_List_Havale.DefaultView(i).Item("HavalehDesc"))
                        ' This stored bank entry id is replaced in the multi insert loop by the id
                        ' of the entry that loop creates.
                        List_HavaleArray(i).IdMoeinBank = If(Dt_List_Havale.DefaultView(i).Item("IdMoeinBank") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i).Item("IdMoeinBank"))
                        List_HavaleArray(i).IdMoeinPeople = If(Dt_List_Havale.DefaultView(i).Item("IdMoeinPeople") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i).Item("IdMoeinPeople"))
                        List_HavaleArray(i).IdSanad = If(Dt_List_Havale.DefaultView(i).Item("IdSanad") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i).Item("IdSanad"))
                        List_HavaleArray(i).Type_R = If(Dt_List_Havale.DefaultView(i).Item("Type_R") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i).Item("Type_R"))
                        ' Type_number equals this row's factor id, because that is what the view
                        ' is filtered on.
                        List_HavaleArray(i).Type_number = Dt_List_Havale.DefaultView(i).Item("Type_number")
                        ' An Idpos of 0 here is later sent to the bank entry as NULL.
                        List_HavaleArray(i).Idpos = If(Dt_List_Havale.DefaultView(i).Item("Idpos") Is DBNull.Value, 0, Dt_List_Havale.DefaultView(i).Item("Idpos"))
                    Next
                End If
                ' Reset after the copy so the DefaultView again shows every transfer to later
                ' readers.
                Dt_List_Havale.DefaultView.RowFilter = ""
            End If
        Catch ex As Exception
            ' Any failure while reading the transfer list falls back to the single-transfer path,
            ' which takes bank, amount and description from the grid cells.
            IsMultiHavaleh = False
        End Try
        '----------------------------------------------- 
        Try
            ' The connection must be open before EnlistTransaction. Every command on ConectionBank
            ' after this line joins Tr.
            If ConectionBank.State <> System.Data.ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Tr)
            ' These six columns are the only dsK values this method writes back, so they are the
            ' ones saved for a restore.
            For Each IdCol As String In {"IdBoxMoein", "IdBankMoein", "IdSanadDiscount", "IdSanadCash", "IdSanadHavaleh", "IdSanadChk"}
                ' Values are saved as read, DBNull included, so a restore puts back exactly what
                ' the row held before.
                OldIds(IdCol) = dsK.Tables("ListExitFactor").Rows(RowNumber).Item(IdCol)
            Next

            '*************
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBoxMoein") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBoxMoein"))
            ' An empty cash cell counts as 0, so no box entry is kept.
            If (IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonCash", RowNumber).Value), 0, DGV.Item("Cln_MonCash", RowNumber).Value) > 0) Then
                ' Holds the SQL text. Whether a box entry already exists for this receipt decides
                ' between the two statements.
                Dim state As String = ""
                If String.IsNullOrEmpty(IdExitsanad) Then
                    ' The batch returns the new identity value through SELECT @@IDENTITY, which
                    ' ExecuteScalar reads as the first column of the first row.
                    state = "INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY"
                Else
                    ' The update keeps the existing Id, so the receipt's link stays valid and dsK
                    ' gets the same value back.
                    state = "UPDATE Moein_Box SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IdBox=@IdBox,IdUser=@IdUser WHERE Id=@Id"
                End If
                Using Cmd As New SqlCommand(state, ConectionBank)
                    ' Every ledger row and the receipt take their date from the FarsiDate1 text,
                    ' so all rows written in this call share one date.
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    ' The description is the fixed prefix, then the receipt id, then " - " and the
                    ' trimmed cash description when there is one. For example, receipt 57 with
                    ' description "abc" ends in "57 - abc".
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_DescCash", RowNumber).Value), "", " - " & DGV.Item("Cln_DescCash", RowNumber).Value.Trim)
                    ' This branch is entered only with a positive amount, so the DBNull fallback
                    ' is never used here.
                    Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonCash", RowNumber).Value), DBNull.Value, DGV.Item("Cln_MonCash", RowNumber).Value)
                    ' T is 0 for box and bank entries and 1 for the people-ledger rows written
                    ' further down.
                    Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    ' The box is taken from the grid's Cln_IdBox cell for this row.
                    Cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DGV.Item("Cln_IdBox", RowNumber).Value
                    ' A user id of 0 is stored as NULL. Every IdUser parameter in this method
                    ' follows the same rule.
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        ' ExecuteScalar returns the identity value, and VB converts it to Long on
                        ' assignment.
                        IdBoxMoein = Cmd.ExecuteScalar
                    Else
                        ' Only the UPDATE text contains @Id, so the parameter is added only in
                        ' this branch.
                        Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmd.ExecuteNonQuery()
                        ' The stored text id converts back to Long, so IdBoxMoein is non-zero and
                        ' the receipt keeps its box link.
                        IdBoxMoein = IdExitsanad
                    End If
                End Using
                ' The id is written back into dsK, so a later edit of the same row updates this
                ' entry instead of inserting another one.
                dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBoxMoein") = IdBoxMoein
            Else
                ' When the receipt never had a box entry there is nothing to unlink or delete.
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' When the cash amount is no longer positive, the receipt's link is cleared
                    ' first and the ledger row is deleted in the same batch. The receipt then
                    ' never points at a deleted row.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdBoxMoein=@IdBoxMoein,IdBox=@IdBox WHERE Id=@Id1;DELETE FROM  Moein_Box WHERE Id=@ID", ConectionBank)
                        ' NULL is written for both the ledger link and the box, so the receipt no
                        ' longer names a box for cash.
                        Cmdn.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                        Cmdn.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DBNull.Value
                        ' @Id targets the ledger row and @Id1 targets the receipt. Two names keep
                        ' the UPDATE and DELETE targets of the batch apart.
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
            End If
            '-----------------------------------------------
            '************************************************************
            IdExitsanad = ""
            ' Same pattern for the single bank entry, using the IdBankMoein column of dsK.
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBankMoein") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBankMoein"))
            ' The grid's transfer amount decides both the bank-side entries here and the
            ' people-ledger transfer row further down.
            If (DGV.Item("Cln_MonHavaleh", RowNumber).Value > 0) Then
                ' Removes every bank entry that havaleh_Id links to this receipt with Type_R=12,
                ' before any bank entry is written. Without this, editing a multi-transfer receipt
                ' would keep adding rows on each save. It runs in both the multi and the single
                ' path.
                Using CmdRemove As New SqlCommand("delete from Moein_Bank  where id in (select IdMoeinBank from havaleh_Id  WHERE IdsanadRelation=" & CLng(DGV.Item("Cln_IdSanad", RowNumber).Value) & " and Type_R=12)", ConectionBank)
                    ' This runs inside Tr, so a later failure before commit brings the deleted
                    ' bank entries back.
                    CmdRemove.ExecuteNonQuery()
                End Using
                ' Multi path: one bank entry per listed transfer, each with its own bank, amount,
                ' description and Idpos.
                If MultiHavaleh And IsMultiHavaleh Then
                    ' One insert per transfer in the list, all through a single command.
                    ' Parameters are cleared after each row, because AddWithValue would otherwise
                    ' add a second set of names and the command would fail.
                    Using Cmd As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", ConectionBank)
                        ' The array holds only this row's transfers, because it was rebuilt from
                        ' the filtered view at the start of the call.
                        For i As Integer = 0 To List_HavaleArray.Length - 1
                            Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                            ' Each entry's description uses that transfer's own HavalehDesc rather
                            ' than the grid's transfer description.
                            Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(List_HavaleArray(i).HavalehDesc), "", " - " & List_HavaleArray(i).HavalehDesc)
                            Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = List_HavaleArray(i).MonHavaleh
                            Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                            Cmd.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = List_HavaleArray(i).Idbank
                            Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                            ' An Idpos whose text is empty, or whose value is 0, is stored as
                            ' NULL.
                            Cmd.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(List_HavaleArray(i).Idpos) Or List_HavaleArray(i).Idpos = 0, DBNull.Value, List_HavaleArray(i).Idpos)
                            ' After the loop this variable holds the id of the last transfer's
                            ' entry. Every id is also kept in its array element.
                            IdBankMoeienHavaleh = Cmd.ExecuteScalar
                            Cmd.Parameters.Clear()
                            ' The new bank entry id is kept only in the array element. The receipt
                            ' record gets NULL for IdBankMoein in this mode, and dsK is not
                            ' updated.
                            List_HavaleArray(i).IdMoeinBank = IdBankMoeienHavaleh
                        Next
                    End Using
                Else
                    ' Single path: one bank entry built from the grid cells, inserted or updated
                    ' like the box entry.
                    Dim state As String = ""
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        state = "INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY"
                    Else
                        state = "UPDATE Moein_Bank  SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IDBank=@IDBank,IdUser=@IdUser,Idpos=@Idpos WHERE Id=@Id"
                    End If
                    Using Cmd As New SqlCommand(state, ConectionBank)
                        Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                        ' The description uses the grid's trimmed transfer description after " - "
                        ' when it is not empty.
                        Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت بابت سند " & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_DescHavaleh", RowNumber).Value), "", " - " & DGV.Item("Cln_DescHavaleh", RowNumber).Value.Trim)
                        Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DGV.Item("Cln_MonHavaleh", RowNumber).Value
                        Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                        ' The bank comes from Cln_IdBank, which F4 sets to DBNull when it clears
                        ' the row's transfer fields.
                        Cmd.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = DGV.Item("Cln_IdBank", RowNumber).Value
                        Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                        ' DBNull in Cln_Idpos passes through as NULL. Any other value is sent
                        ' unchanged.
                        Cmd.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(DGV.Item("Cln_Idpos", RowNumber).Value Is DBNull.Value, DBNull.Value, DGV.Item("Cln_Idpos", RowNumber).Value)
                        If String.IsNullOrEmpty(IdExitsanad) Then
                            IdBankMoeienHavaleh = Cmd.ExecuteScalar
                        Else
                            Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                            Cmd.ExecuteNonQuery()
                            ' The existing id is kept, so the receipt's IdBankMoein link stays the
                            ' same after the update.
                            IdBankMoeienHavaleh = IdExitsanad
                        End If
                    End Using
                    ' Written back so the next edit of this row updates this entry instead of
                    ' inserting another one.
                    dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdBankMoein") = IdBankMoeienHavaleh
                End If
            Else
                ' Runs only when the receipt had a single-path bank entry recorded in dsK.
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' Same removal for the single bank entry when the transfer amount is no longer
                    ' positive. The multi-transfer entries are removed just below.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdBankMoein=@IdBankMoein,IdBankHavaleh=@IdBankHavaleh WHERE Id=@Id1;DELETE FROM  Moein_Bank WHERE Id=@ID", ConectionBank)
                        ' Both the bank-entry link and the receipt's transfer bank are set to NULL
                        ' before the entry is deleted.
                        Cmdn.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = DBNull.Value
                        Cmdn.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = DBNull.Value
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
                ' This runs after the single entry is unlinked, and also when no single entry
                ' existed. Any transfer-list entries linked with Type_R=12 are therefore removed
                ' whenever the transfer amount is not positive.
                Using CmdRemove As New SqlCommand("delete from Moein_Bank  where id in (select IdMoeinBank from havaleh_Id  WHERE IdsanadRelation=" & CLng(DGV.Item("Cln_IdSanad", RowNumber).Value) & " and Type_R=12)", ConectionBank)
                    CmdRemove.ExecuteNonQuery()
                End Using
            End If
            '-----------------------------------------------
            IdExitsanad = ""
            ' Discount is the first of four people-ledger rows. Each follows the same insert,
            ' update or remove pattern with its own dsK column.
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadDiscount") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadDiscount"))
            ' The discount cell is converted with CDbl. A positive value keeps or creates the
            ' ledger row, and anything else removes an existing one.
            If CDbl(DGV.Item("Cln_MonDiscount", RowNumber).Value) > 0 Then
                Dim state As String = ""
                If String.IsNullOrEmpty(IdExitsanad) Then
                    ' Discount, cash, transfer and cheque all go to Moein_People with T=1, Type=12
                    ' and Number_Type set to the receipt id. Only Type_Sanad (4, 5, 6, 7) and the
                    ' id kept on the receipt tell these four rows apart. The box and bank entries
                    ' use T=0.
                    state = "INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY"
                Else
                    state = "UPDATE Moein_People SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IdPeople=@IdPeople,IdUser=@IdUser,Type=@Type,Number_Type=@Number_Type,Type_Sanad=@Type_Sanad WHERE Id=@Id"
                End If
                Using Cmd As New SqlCommand(state, ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    ' The description joins the prefix, the receipt id, the manual voucher number
                    ' from Cln_ManualSanad when present, and the trimmed discount description.
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " تخفیف نقدی بابت سند" & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_ManualSanad", RowNumber).Value), "", " سند دفتری " & DGV.Item("Cln_ManualSanad", RowNumber).Value) & If(String.IsNullOrEmpty(DGV.Item("Cln_DescDiscount", RowNumber).Value), "", " - " & DGV.Item("Cln_DescDiscount", RowNumber).Value.Trim)
                    Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = DGV.Item("Cln_MonDiscount", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    ' The person comes from Cln_IdPeople, so changing the person in the grid moves
                    ' an existing ledger row to that person on update.
                    Cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    ' Type 12 with Number_Type set to the receipt id is the same pair that marks
                    ' this receipt's cheques in Chk_Get_Pay.
                    Cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    Cmd.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                    ' 4 marks the discount row among this receipt's people-ledger rows.
                    Cmd.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 4
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        IdSanadDiscount = Cmd.ExecuteScalar
                    Else
                        Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmd.ExecuteNonQuery()
                        IdSanadDiscount = IdExitsanad
                    End If
                End Using
                dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadDiscount") = IdSanadDiscount
            Else
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' Clears only IdSanadDiscount on the receipt, then deletes the people-ledger
                    ' row it pointed at, in one batch.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdSanadDiscount=@IdSanadDiscount WHERE Id=@Id1;DELETE FROM  Moein_People WHERE Id=@ID", ConectionBank)
                        Cmdn.Parameters.AddWithValue("@IdSanadDiscount", SqlDbType.BigInt).Value = DBNull.Value 'MoeinPeople 
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
            End If
            '-----------------------------------------------
            IdExitsanad = ""
            ' Cash people-ledger row. It uses the same Cln_MonCash test as the box entry, so the
            ' box entry and this row are created and removed together.
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadCash") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadCash"))
            If (IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonCash", RowNumber).Value), 0, DGV.Item("Cln_MonCash", RowNumber).Value) > 0) Then
                Dim state As String = ""
                If String.IsNullOrEmpty(IdExitsanad) Then
                    state = "INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY"
                Else
                    state = "UPDATE Moein_People SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IdPeople=@IdPeople,IdUser=@IdUser,Type=@Type,Number_Type=@Number_Type,Type_Sanad=@Type_Sanad WHERE Id=@Id"
                End If
                Using Cmd As New SqlCommand(state, ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    ' Same description layout as the discount row, with the cash description at
                    ' the end.
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " دریافت نقدی بابت سند" & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_ManualSanad", RowNumber).Value), "", " سند دفتری " & DGV.Item("Cln_ManualSanad", RowNumber).Value) & If(String.IsNullOrEmpty(DGV.Item("Cln_DescCash", RowNumber).Value), "", " - " & DGV.Item("Cln_DescCash", RowNumber).Value.Trim)
                    ' The branch is entered only with a positive amount, so the DBNull fallback is
                    ' not reached.
                    Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonCash", RowNumber).Value), DBNull.Value, DGV.Item("Cln_MonCash", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    Cmd.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                    ' 5 marks the cash row.
                    Cmd.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 5
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        IdSanadCash = Cmd.ExecuteScalar
                    Else
                        Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmd.ExecuteNonQuery()
                        IdSanadCash = IdExitsanad
                    End If
                End Using
                dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadCash") = IdSanadCash
            Else
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' Removal mirrors the discount case, but clears IdSanadCash.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdSanadCash=@IdSanadCash WHERE Id=@Id1;DELETE FROM  Moein_People WHERE Id=@ID", ConectionBank)
                        Cmdn.Parameters.AddWithValue("@IdSanadCash", SqlDbType.BigInt).Value = DBNull.Value 'MoeinPeople 
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
            End If
            '-----------------------------------------------
            IdExitsanad = ""
            ' Transfer people-ledger row. A single row carries the whole Cln_MonHavaleh even in
            ' multi mode, where the bank side is split across several entries.
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadHavaleh") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadHavaleh"))
            If (IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonHavaleh", RowNumber).Value), 0, DGV.Item("Cln_MonHavaleh", RowNumber).Value) > 0) Then
                Dim state As String = ""
                If String.IsNullOrEmpty(IdExitsanad) Then
                    state = "INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY"
                Else
                    state = "UPDATE Moein_People SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IdPeople=@IdPeople,IdUser=@IdUser,Type=@Type,Number_Type=@Number_Type,Type_Sanad=@Type_Sanad WHERE Id=@Id"
                End If
                Using Cmd As New SqlCommand(state, ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی بابت سند" & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_ManualSanad", RowNumber).Value), "", " سند دفتری " & DGV.Item("Cln_ManualSanad", RowNumber).Value) & If(String.IsNullOrEmpty(DGV.Item("Cln_DescHavaleh", RowNumber).Value), "", " - " & DGV.Item("Cln_DescHavaleh", RowNumber).Value.Trim)
                    ' An empty cell would give 0 here, but the branch is entered only with a
                    ' positive amount.
                    Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonHavaleh", RowNumber).Value), 0, DGV.Item("Cln_MonHavaleh", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    Cmd.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                    ' 6 marks the transfer row.
                    Cmd.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 6
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        IdSanadHavaleh = Cmd.ExecuteScalar
                    Else
                        Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmd.ExecuteNonQuery()
                        IdSanadHavaleh = IdExitsanad
                    End If
                End Using
                dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadHavaleh") = IdSanadHavaleh
            Else
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' Removal mirrors the other people-ledger cases, but clears IdSanadHavaleh.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdSanadHavaleh=@IdSanadHavaleh WHERE Id=@Id1;DELETE FROM  Moein_People WHERE Id=@ID", ConectionBank)
                        Cmdn.Parameters.AddWithValue("@IdSanadHavaleh", SqlDbType.BigInt).Value = DBNull.Value 'MoeinPeople 
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
            End If
            '-----------------------------------------------
            IdExitsanad = ""
            ' The cheque ledger row follows Cln_MonChk. When the amount drops to zero, the row and
            ' the receipt's IdSanadChk are removed below.
            IdExitsanad = If(dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadChk") Is DBNull.Value, "", dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadChk"))
            ' The cheque amount is converted with CDbl, as for the discount.
            If CDbl(DGV.Item("Cln_MonChk", RowNumber).Value) > 0 Then
                Dim state As String = ""
                If String.IsNullOrEmpty(IdExitsanad) Then
                    state = "INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY"
                Else
                    state = "UPDATE Moein_People SET D_date=@D_date,disc=@disc,mon=@mon,T=@T,IdPeople=@IdPeople,IdUser=@IdUser,Type=@Type,Number_Type=@Number_Type,Type_Sanad=@Type_Sanad WHERE Id=@Id"
                End If
                Using Cmd As New SqlCommand(state, ConectionBank)
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    ' Same description layout, ending with the trimmed cheque description.
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک بابت سند" & DGV.Item("Cln_IdSanad", RowNumber).Value & If(String.IsNullOrEmpty(DGV.Item("Cln_ManualSanad", RowNumber).Value), "", " سند دفتری " & DGV.Item("Cln_ManualSanad", RowNumber).Value) & If(String.IsNullOrEmpty(DGV.Item("Cln_DescChk", RowNumber).Value), "", " - " & DGV.Item("Cln_DescChk", RowNumber).Value.Trim)
                    Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(DGV.Item("Cln_MonChk", RowNumber).Value), DBNull.Value, DGV.Item("Cln_MonChk", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 12
                    Cmd.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                    ' 7 marks the cheque row.
                    Cmd.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 7
                    If String.IsNullOrEmpty(IdExitsanad) Then
                        IdSanadChk = Cmd.ExecuteScalar
                    Else
                        Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmd.ExecuteNonQuery()
                        IdSanadChk = IdExitsanad
                    End If
                End Using
                dsK.Tables("ListExitFactor").Rows(RowNumber).Item("IdSanadChk") = IdSanadChk
            Else
                If Not String.IsNullOrEmpty(IdExitsanad) Then
                    ' Removal mirrors the other people-ledger cases, but clears IdSanadChk.
                    Using Cmdn As New SqlCommand("UPDATE Get_Pay_Sanad SET IdSanadChk=@IdSanadChk WHERE Id=@Id1;DELETE FROM  Moein_People WHERE Id=@ID", ConectionBank)
                        Cmdn.Parameters.AddWithValue("@IdSanadChk", SqlDbType.BigInt).Value = DBNull.Value 'MoeinPeople 
                        Cmdn.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdExitsanad
                        Cmdn.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmdn.ExecuteNonQuery()
                    End Using
                End If
            End If
                ' Rewrites the receipt record from the grid and the ids gathered above. Any id
                ' still 0, because that amount was zero and its ledger row was deleted or never
                ' made, is stored as NULL. In multi-transfer mode IdBankHavaleh, IdBankMoein and
                ' FollowUpIdHavale are NULL, because the bank entries then belong to the transfer
                ' list.
                Using Cmd As New SqlCommand("Update Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=@Active,State=@State,EditFlag=@EditFlag,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,MonSellChk=@MonSellChk,IdSanadChk=@IdSanadChk,IdSanadHavaleh=@IdSanadHavaleh,DiscDiscount=@DiscDiscount,DiscChk=@DiscChk,DiscSellChk=@DiscSellChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,Sanad=@Sanad,FactorId=@FactorId,FollowUpIdHavale=@FollowUpIdHavale,IdExitFactor=@IdExitFactor WHERE Id=@Id", ConectionBank)
                ' Every column of the receipt is rewritten on each edit, not only the ones that
                ' changed.
                Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = FarsiDate1.ThisText
                    ' Idname stores the person from Cln_IdPeople, the same person used for the
                    ' people-ledger rows.
                    Cmd.Parameters.AddWithValue("@Idname", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    ' Active 1, State 0 and EditFlag 1 are written on every edit, whatever values
                    ' the receipt had before.
                    Cmd.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 1
                    Cmd.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
                    Cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                    ' A DBNull or Nothing discount cell is stored as 0.
                    Cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = IIf(DGV.Item("Cln_MonDiscount", RowNumber).Value Is DBNull.Value Or DGV.Item("Cln_MonDiscount", RowNumber).Value Is Nothing, 0, DGV.Item("Cln_MonDiscount", RowNumber).Value)
                    ' IdSanadDiscount is still 0 when the discount is not positive, because only
                    ' the positive branch assigns it, so the stored link becomes NULL.
                    Cmd.Parameters.AddWithValue("@IdSanadDiscount", SqlDbType.BigInt).Value = IIf(IdSanadDiscount = 0, DBNull.Value, IdSanadDiscount)
                    ' DBNull, empty text or Nothing in the cash cell all give 0.
                    Cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = IIf(DGV.Item("Cln_MonCash", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_MonCash", RowNumber).Value) Or DGV.Item("Cln_MonCash", RowNumber).Value Is Nothing, 0, DGV.Item("Cln_MonCash", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@IdSanadCash", SqlDbType.BigInt).Value = IIf(IdSanadCash = 0, DBNull.Value, IdSanadCash)
                    ' The transfer total is stored in both modes. In multi mode it is the sum the
                    ' grid shows, not one bank's amount.
                    Cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = IIf(DGV.Item("Cln_MonHavaleh", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_MonHavaleh", RowNumber).Value) Or DGV.Item("Cln_MonHavaleh", RowNumber).Value Is Nothing, 0, DGV.Item("Cln_MonHavaleh", RowNumber).Value)
                ' In multi mode the bank is NULL, because each transfer carries its own bank.
                Cmd.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = If(MultiHavaleh And IsMultiHavaleh, DBNull.Value, IIf(DGV.Item("Cln_IdBank", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_IdBank", RowNumber).Value), DBNull.Value, DGV.Item("Cln_IdBank", RowNumber).Value))
                    ' NULL when the transfer amount was not positive, matching the removed
                    ' people-ledger row.
                    Cmd.Parameters.AddWithValue("@IdSanadHavaleh", SqlDbType.BigInt).Value = IIf(IdSanadHavaleh = 0, DBNull.Value, IdSanadHavaleh)
                    ' Missing descriptions are stored as "" rather than NULL. The discount and
                    ' cheque descriptions follow the same rule.
                    Cmd.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = IIf(DGV.Item("Cln_DescHavaleh", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_DescHavaleh", RowNumber).Value) Or DGV.Item("Cln_DescHavaleh", RowNumber).Value Is Nothing, "", DGV.Item("Cln_DescHavaleh", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = IIf(DGV.Item("Cln_MonChk", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_MonChk", RowNumber).Value) Or DGV.Item("Cln_MonChk", RowNumber).Value Is Nothing, 0, DGV.Item("Cln_MonChk", RowNumber).Value)
                    ' The sold-cheque fields are fixed: the amount is 0 and the description is
                    ' NULL.
                    Cmd.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    Cmd.Parameters.AddWithValue("@IdSanadChk", SqlDbType.BigInt).Value = IIf(IdSanadChk = 0, DBNull.Value, IdSanadChk)
                    Cmd.Parameters.AddWithValue("@DiscDiscount", SqlDbType.NVarChar).Value = IIf(DGV.Item("Cln_DescDiscount", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_DescDiscount", RowNumber).Value) Or DGV.Item("Cln_DescDiscount", RowNumber).Value Is Nothing, "", DGV.Item("Cln_DescDiscount", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = IIf(DGV.Item("Cln_DescChk", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_DescChk", RowNumber).Value) Or DGV.Item("Cln_DescChk", RowNumber).Value Is Nothing, "", DGV.Item("Cln_DescChk", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DBNull.Value
                    ' Cln_AllDesc is stored as "" when it is DBNull or Nothing.
                    Cmd.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = IIf(DGV.Item("Cln_AllDesc", RowNumber).Value Is DBNull.Value Or DGV.Item("Cln_AllDesc", RowNumber).Value Is Nothing, "", DGV.Item("Cln_AllDesc", RowNumber).Value)
                    Cmd.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = If(DGV.Item("Cln_DescCash", RowNumber).Value Is DBNull.Value Or DGV.Item("Cln_DescCash", RowNumber).Value Is Nothing, "", DGV.Item("Cln_DescCash", RowNumber).Value)
                    ' The nested checks send NULL for DBNull, Nothing or empty text, and the cell
                    ' value otherwise.
                    Cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = If(DGV.Item("Cln_IdBox", RowNumber).Value IsNot DBNull.Value, If(DGV.Item("Cln_IdBox", RowNumber).Value IsNot Nothing, If(String.IsNullOrEmpty(DGV.Item("Cln_IdBox", RowNumber).Value), DBNull.Value, DGV.Item("Cln_IdBox", RowNumber).Value), DBNull.Value), DBNull.Value)
                    ' Still 0, and so NULL, when cash was not positive.
                    Cmd.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(IdBoxMoein = 0, DBNull.Value, IdBoxMoein)
                Cmd.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = If(MultiHavaleh And IsMultiHavaleh, DBNull.Value, IIf(IdBankMoeienHavaleh = 0, DBNull.Value, IdBankMoeienHavaleh))
                ' The manual voucher number is stored as "" when missing.
                Cmd.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = If(DGV.Item("Cln_ManualSanad", RowNumber).Value Is DBNull.Value Or DGV.Item("Cln_ManualSanad", RowNumber).Value Is Nothing, "", DGV.Item("Cln_ManualSanad", RowNumber).Value)
                ' The receipt id is converted with CLng. It is the only key of this update.
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DGV.Item("Cln_IdSanad", RowNumber).Value)
                    ' DBNull or Nothing in Cln_IdFactor stores NULL.
                    Cmd.Parameters.AddWithValue("@FactorId", SqlDbType.BigInt).Value = If(DGV.Item("Cln_IdFactor", RowNumber).Value Is DBNull.Value Or DGV.Item("Cln_IdFactor", RowNumber).Value Is Nothing, DBNull.Value, DGV.Item("Cln_IdFactor", RowNumber).Value)
                ' Outside multi mode Cln_FollowUpNumber gets the same nested NULL rules as IdBox.
                ' In multi mode it is NULL.
                Cmd.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = If(Not (MultiHavaleh And IsMultiHavaleh), If(DGV.Item("Cln_FollowUpNumber", RowNumber).Value IsNot DBNull.Value, If(DGV.Item("Cln_FollowUpNumber", RowNumber).Value IsNot Nothing, If(String.IsNullOrEmpty(DGV.Item("Cln_FollowUpNumber", RowNumber).Value), DBNull.Value, DGV.Item("Cln_FollowUpNumber", RowNumber).Value), DBNull.Value), DBNull.Value), DBNull.Value)
                ' An empty exit-factor text box stores NULL.
                Cmd.Parameters.AddWithValue("@IdExitFactor", SqlDbType.BigInt).Value = If(Not String.IsNullOrEmpty(TxtExitFactor.Text), TxtExitFactor.Text, DBNull.Value)
                    Cmd.ExecuteNonQuery()
                End Using
                ' Cheque owner changes run only when the receipt has a positive cheque amount.
                If DGV.Item("Cln_MonChk", RowNumber).Value > 0 Then
                    ' The three statements must stay in this order. The first moves the current
                    ' holder only for cheques not in a bank and still held by their original
                    ' person, which it checks by comparing Current_IdPeople with the old IdPeople.
                    ' The second then overwrites IdPeople, so running it first would make that
                    ' check compare against the new person. The third moves the T=0 people-ledger
                    ' rows that Sanad_ChangeChk links to these cheques.
                    Using cmd As New SqlCommand("UPDATE Chk_Id SET Current_IdPeople  =@IdPeople WHERE (IdBank Is Null) AND Current_IdPeople=IdPeople AND Id IN (SELECT ID FROM  Chk_Get_Pay  WHERE ([Type] =12 ) AND (Number_Type = @IdSanad));UPDATE Chk_Id SET IdPeople =@IdPeople WHERE Id IN (SELECT ID FROM  Chk_Get_Pay  WHERE ([Type] =12 ) AND (Number_Type = @IdSanad));UPDATE Moein_People SET IDPeople =@IdPeople WHERE T=0 AND ID IN (SELECT PeopleMoein FROM Sanad_ChangeChk  WHERE IdChk IN (SELECT ID FROM  Chk_Get_Pay  WHERE ([Type] =12 ) AND (Number_Type =@IdSanad)))", ConectionBank)
                        ' The new person is applied to the cheques, their current holder when the
                        ' holder rule allows, and the linked ledger rows.
                        cmd.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = DGV.Item("Cln_IdPeople", RowNumber).Value
                        ' The receipt id selects the cheques by Type 12 and Number_Type.
                        cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        cmd.ExecuteNonQuery()
                    End Using
                    ' Marks every cheque of this receipt (Type 12) active again.
                    Using Cmd As New SqlCommand("UPDATE Chk_Get_Pay SET Activ=@Active WHERE ([Type] =12 ) AND (Number_Type = @IdSanad)", ConectionBank)
                        ' Activ is set to 1 for all of them.
                        Cmd.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        Cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                        Cmd.ExecuteNonQuery()
                    End Using
                End If

            ' The allocation table depends on the factor id: a value above zero selects
            ' PayLimitFrosh, otherwise PayFirstWantedFrosh. The delete and the insert below both
            ' use this choice, because the delete-then-insert pair replaces this receipt's
            ' allocation row.
            Dim IdFactorValue As Object = DGV.Item("Cln_IdFactor", RowNumber).Value
            ' DBNull or empty text becomes DBNull. Any other value is kept as the factor id.
            Dim IdFactorParam As Object = If(IdFactorValue Is DBNull.Value OrElse String.IsNullOrEmpty(IdFactorValue), DBNull.Value, IdFactorValue)
            ' For example, factor 120 selects PayLimitFrosh, while an empty factor becomes 0 and
            ' selects PayFirstWantedFrosh. The table name can only be one of these two literals.
            Dim PayTable As String = IIf(If(IdFactorParam Is DBNull.Value, 0, IdFactorParam) > 0, "PayLimitFrosh", "PayFirstWantedFrosh")
            ' The IS NULL test is needed because IDFACTOR=@IdFactor is never true when both are
            ' NULL. Without it, a receipt with no factor would keep its old allocation row.
            Using Cmd1 As New SqlCommand("Delete FROM  " & PayTable & "  WHERE IdSanad=@IdSanad  AND (IDFACTOR=@IdFactor OR (@IdFactor IS NULL AND IDFACTOR IS NULL))", ConectionBank)
                Cmd1.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                Cmd1.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = IdFactorParam
                Cmd1.ExecuteNonQuery()
            End Using
            ' Pay excludes the discount, which is stored on its own. For example, a sum of
            ' 1,000,000 with a discount of 50,000 gives Pay 950,000 and Discount 50,000. An empty
            ' sum gives 0 without subtracting.
            Dim IntPay As Long = If(String.IsNullOrEmpty(DGV.Item("Cln_SumMonGet", RowNumber).Value), 0, DGV.Item("Cln_SumMonGet", RowNumber).Value - DGV.Item("Cln_MonDiscount", RowNumber).Value)
            ' An empty discount cell gives 0.
            Dim IntDiscount As Long = If(String.IsNullOrEmpty(DGV.Item("Cln_MonDiscount", RowNumber).Value), 0, DGV.Item("Cln_MonDiscount", RowNumber).Value)
            ' The new allocation row goes into the same table the delete used.
            Using Cmd As New SqlCommand("INSERT INTO  " & PayTable & " (IdSanad,IdFactor,Pay,Discount) VALUES(@IdSanad,@IdFactor,@Pay,@Discount)", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = DGV.Item("Cln_IdSanad", RowNumber).Value
                Cmd.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = IdFactorParam
                Cmd.Parameters.AddWithValue("@Pay", SqlDbType.BigInt).Value = IntPay
                Cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = IntDiscount
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            ' After commit the connection is closed. Everything below runs outside the transaction
            ' and cannot be rolled back with the ledger changes.
            Tr.Commit()
            ' Set right after Commit, so any later exception is treated as a failure after commit.
            Committed = True
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Try
                ' The old automatic voucher for this receipt (type 11) is always deleted. It is
                ' rebuilt only when AutoConvert is on and Double_State is 1 or
                ' hasNewFloatingCoding is set; hasNewFloatingCoding takes precedence. Errors are
                ' swallowed so that a voucher failure does not turn a committed save into a
                ' reported failure.
                DelAutomaticSanad(DGV.Item("Cln_IdSanad", RowNumber).Value, 11)
                ' With AutoConvert off, the voucher deleted above is not rebuilt.
                If PublicFunction.AutoConvert Then
                    ' Double_State must equal 1, or hasNewFloatingCoding must be set, for a new
                    ' voucher to be built.
                    If Double_State = 1 Or hasNewFloatingCoding Then
                        Dim sanadinfo As New GetSanadInfo()
                        If hasNewFloatingCoding Then
                            ' The receipt id and type 11 go to the method chosen by
                            ' hasNewFloatingCoding.
                            sanadinfo.Factor(CLng(DGV.Item("Cln_IdSanad", RowNumber).Value), 11)
                        Else
                            sanadinfo.getGetMoney(CLng(DGV.Item("Cln_IdSanad", RowNumber).Value), 11)
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            ' The multi path passes False as the last argument and the single path passes True. On
            ' success the list and the flag are cleared, so the next edited row starts without
            ' this row's transfers.
            If MultiHavaleh And IsMultiHavaleh And (IIf(DGV.Item("Cln_MonHavaleh", RowNumber).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV.Item("Cln_MonHavaleh", RowNumber).Value), "0", DGV.Item("Cln_MonHavaleh", RowNumber).Value) > 0) Then
                ' Multi path with a positive transfer amount. The guard uses "0" for DBNull or
                ' empty text, so those cases skip this call. The call receives the receipt id, 12,
                ' IdSanadHavaleh, True and False.
                If InsertORupdateTable_Havaleh_Id(DGV.Item("Cln_IdSanad", RowNumber).Value, 12, IdSanadHavaleh, True, False) Then
                    ' The flag and the array are cleared only when the call returns True.
                    ' Otherwise this row's transfers stay in the array.
                    IsMultiHavaleh = False
                    Array.Resize(List_HavaleArray, 0)
                End If
            Else
                ' Every other case, including multi mode with a zero transfer amount, takes this
                ' call with True as the last argument.
                If InsertORupdateTable_Havaleh_Id(DGV.Item("Cln_IdSanad", RowNumber).Value, 12, IdSanadHavaleh, True, True) Then
                    IsMultiHavaleh = False
                    Array.Resize(List_HavaleArray, 0)
                End If
            End If
            ' Each amount appears in the trace only when it is above zero.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب - خروجی", "ویرایش", "ویرایش سند :" & DGV.Item("Cln_IdSanad", RowNumber).Value & " طرف حساب:" & DGV.Item("Cln_PeopleName", RowNumber).Value & " جمع مبلغ:" & CDbl(DGV.Item("Cln_SumMonGet", RowNumber).Value) & If(CDbl(DGV.Item("Cln_MonDiscount", RowNumber).Value) > 0, " تخفیف:" & CDbl(DGV.Item("Cln_MonDiscount", RowNumber).Value), "") & If(CDbl(DGV.Item("Cln_MonCash", RowNumber).Value) > 0, " نقد:" & CDbl(DGV.Item("Cln_MonCash", RowNumber).Value), "") & If(CDbl(DGV.Item("Cln_MonChk", RowNumber).Value) > 0, " چک:" & CDbl(DGV.Item("Cln_MonChk", RowNumber).Value), "") & If(CDbl(DGV.Item("Cln_MonHavaleh", RowNumber).Value) > 0, " حواله:" & CDbl(DGV.Item("Cln_MonHavaleh", RowNumber).Value), ""), "")
            ' Set True on success and False on failure.
            ErrorInSaveOredit = True
            Return True
        Catch ex As Exception
            ' Rollback covers only the database, so ids already written back into dsK earlier in
            ' this call are restored here. After commit nothing is rolled back or restored.
            If Not Committed Then
                ' Undoes every insert, update and delete made on ConectionBank since it was
                ' enlisted.
                Tr.Rollback()
                ' Each of the six columns gets its saved value back, DBNull included.
                For Each kv As KeyValuePair(Of String, Object) In OldIds
                    dsK.Tables("ListExitFactor").Rows(RowNumber).Item(kv.Key) = kv.Value
                Next
            End If
            ' Tr is disposed on both paths, whether or not it committed.
            Tr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The message and stack trace are reported with the form and method names.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMultiGetMoney", "Editpay")
            ' True when the failure came after commit, so the saved data is still reported as
            ' saved.
            ErrorInSaveOredit = Committed
            ' The form is re-enabled only on failure; the success path leaves Me.Enabled
            ' unchanged.
            Me.Enabled = True
            ' Returns True after a failure that happened after commit, so callers see the save as
            ' done.
            Return Committed
        End Try
    End Function

End Class
