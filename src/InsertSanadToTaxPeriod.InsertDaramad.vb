' Copies one income document (a Get_Daramad row) from the current period into the tax-period
' database named by DBNameNewPeriod, and reports the outcome in a TransferResult. The source row
' is read over ConectionBank. Everything written goes through one transaction on
' NewConectionBankToTax: a placeholder header first, then the cash, bank and people ledger rows,
' then an update that fills in the header and links those ledger ids. After that come cheque
' activation, a commit, and the transfer-list and trace entries. Any failure rolls back the
' transaction and returns Success = False with the message from listErorr.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod



#Region "درآمد "
    Public Function InsertDaramad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim Result As New TransferResult
        Dim IdSanadInsert As Long = 0
        ' Comparison binds before "= False", so this reads "(State = Open) = False": the source
        ' connection is opened only when it is not already open.
        If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()


#Region "اطلاعات سمت قدیم کپی شود"
        Dim rd As SqlDataReader = Nothing
        '=======================================Get_Daramad Old
        Using GMC As New SqlCommand("Select  idname,d_date,IdDaramad,(select nam from Define_Daramad where id=IdDaramad) As DaramadName,IdUser,Cash,MonHavaleh,IdBankHavaleh,DiscHavaleh,MonPayChk,DiscChk,IdBox,AllDisc,DiscCash,DiscLend,Lend  from Get_Daramad where id=" & PrimIdSanad, ConectionBank)
            GMC.CommandTimeout = 0
            rd = GMC.ExecuteReader()
        End Using
        Dim IdDaramad As Long = 0
        Dim IdUser As Long = 0
        Dim Cash As Long = 0
        Dim MonHavaleh As Long = 0
        Dim IdBankHavaleh As Long = 0
        Dim MonPayChk As Long = 0
        Dim IdBox As Long = 0
        Dim Lend As Long = 0
        Dim DiscHavaleh As String = ""
        Dim DiscChk As String = ""
        Dim DiscLend As String = ""
        Dim AllDisc As String = ""
        Dim DiscCash As String = ""
        Dim Daramad_Name As String = ""
        Dim DaramadKolName As String = ""
        Dim D_date As String = ""
        ' When no row matches, every value keeps its default (0 or ""). No ledger rows are then
        ' written, and the header is copied with zero amounts and IdDaramad 0.
        If rd.HasRows = True Then
            rd.Read()
            IdDaramad = If(rd("IdDaramad") Is DBNull.Value, 0, rd("IdDaramad"))
            Daramad_Name = If(rd("DaramadName") Is DBNull.Value, "", rd("DaramadName"))
            DaramadKolName = If(rd("IdName") Is DBNull.Value, "", rd("IdName"))
            IdUser = If(rd("IdUser") Is DBNull.Value, 0, rd("IdUser"))
            Cash = If(rd("Cash") Is DBNull.Value, 0, rd("Cash"))
            MonHavaleh = If(rd("MonHavaleh") Is DBNull.Value, 0, rd("MonHavaleh"))
            IdBankHavaleh = If(rd("IdBankHavaleh") Is DBNull.Value, 0, rd("IdBankHavaleh"))
            MonPayChk = If(rd("MonPayChk") Is DBNull.Value, 0, rd("MonPayChk"))
            IdBox = If(rd("IdBox") Is DBNull.Value, 0, rd("IdBox"))
            Lend = If(rd("Lend") Is DBNull.Value, 0, rd("Lend"))
            DiscHavaleh = If(rd("DiscHavaleh") Is DBNull.Value, "", rd("DiscHavaleh"))
            DiscChk = If(rd("DiscChk") Is DBNull.Value, "", rd("DiscChk"))
            DiscCash = If(rd("DiscCash") Is DBNull.Value, "", rd("DiscCash"))
            AllDisc = If(rd("AllDisc") Is DBNull.Value, "", rd("AllDisc"))
            DiscLend = If(rd("DiscLend") Is DBNull.Value, "", rd("DiscLend"))
            D_date = If(rd("d_date") Is DBNull.Value, "", rd("d_date"))
        End If
        ' Closing the source connection also ends the open reader, so all reads must happen above
        ' this point.
        If ConectionBank.State <> ConnectionState.Closed Then
            ConectionBank.Close()
        End If
#End Region

#Region "اطلاعات سمت جدید درج شود"
        Dim IdSanadLendNew As Long = 0
        ' The target connection is closed and reopened so that BeginTransaction always starts on a
        ' freshly opened connection.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        ' Every command that follows on NewConectionBankToTax joins this one transaction, and
        ' nothing is committed until the final step. A failure in either Try block therefore also
        ' removes the header inserted first.
        Dim Trans As SqlTransaction = NewConectionBankToTax.BeginTransaction()
        Dim IDOldBoxMoein As Long = 0
        Dim IDSanadBoxMoein As Long = 0
        Dim IDOldBankMoein As Long = 0
        Dim IDSanadBankMoein As Long = 0
        Dim IDSanadPeopleMoein As Long = 0

        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()

#Region "Get_Daramad NEW "
            ' InsertType 1 keeps the source Id in the new period. For example, PrimIdSanad 1042
            ' becomes header Id 1042. Any other value lets the target table assign a new identity.
            If InsertType = 1 Then
                ' IDENTITY_INSERT is switched on and off in the same batch, which lets the
                ' explicit @Id value be accepted for this single insert.
                Using cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Get_Daramad ON;INSERT " + DBNameNewPeriod + ".dbo.Get_Daramad (Id,Active,EditFlag,Lend,Cash,MonHavaleh,MonPayChk,IdDaramad,IdSourcePeriod) VALUES(@Id,@Active,@EditFlag,@Lend,@Cash,@MonHavaleh,@MonPayChk,@IdDaramad,@IdSourcePeriod);SET IDENTITY_INSERT " + DBNameNewPeriod + ".dbo.Get_Daramad OFF;", NewConectionBankToTax)
                    ' AddWithValue takes a value, not a type. The SqlDbType argument is only an
                    ' initial value that .Value then overwrites, so the parameter type is inferred
                    ' from the final value.
                    cmd.Parameters.AddWithValue("@Id", SqlDbType.Int).Value = PrimIdSanad
                    ' The header starts inactive with zero amounts. Its real values are written by
                    ' the update further down, once the ledger rows and their ids exist.
                    cmd.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    cmd.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                    cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    cmd.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = IdDaramad

                    ' IdSourcePeriod records the source document id in both branches, even when
                    ' the new Id differs.
                    cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    cmd.Transaction = Trans
                    cmd.ExecuteNonQuery()
                End Using
                IdSanadInsert = PrimIdSanad
            Else
                Using GMC As New SqlCommand("INSERT " + DBNameNewPeriod + ".dbo.Get_Daramad (Active,EditFlag,Lend,Cash,MonHavaleh,MonPayChk,IdDaramad,IdSourcePeriod) VALUES(@Active,@EditFlag,@Lend,@Cash,@MonHavaleh,@MonPayChk,@IdDaramad,@IdSourcePeriod);SELECT @@IDENTITY;", NewConectionBankToTax)
                    GMC.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    GMC.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    GMC.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                    GMC.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    GMC.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    GMC.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    GMC.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = IdDaramad

                    GMC.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    GMC.Transaction = Trans
                    ' SELECT @@IDENTITY returns the new header Id. This Id is used in the ledger
                    ' descriptions, as Number_Type, and as the key of the later update and cheque
                    ' queries.
                    IdSanadInsert = GMC.ExecuteScalar()
                End Using
            End If
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
        Catch ex As Exception
            Result.Success = False
            Result.ErrorMessage = listErorr(ex.ToString, "Daramad")
            ' Without the header there is nothing for the ledger rows to point at, so the copy
            ' stops here.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            Return Result
        End Try
#End Region

#Region "Insert Moein"
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
#Region "Moein_Box"
            ' Each ledger row is written only for a positive amount. For example, Cash 500000,
            ' MonHavaleh 0 and Lend 200000 produce a box row and a people row, and IdBankMoein
            ' stays NULL.
            If Cash > 0 Then
                Using com As New SqlClient.SqlCommand("INSERT " + DBNameNewPeriod + ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                    ' The description is a fixed Persian prefix, the new header Id, and the
                    ' trimmed note when there is one. For example, Id 57 with DiscCash " rent "
                    ' gives the prefix followed by "57 - rent".
                    com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت درآمد بابت سند " & IdSanadInsert & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim)
                    com.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = Cash
                    com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    com.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IdBox
                    com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    com.Transaction = Trans
                    ' The new box ledger id is kept so the header update can store it in
                    ' IdBoxMoein.
                    IDOldBoxMoein = com.ExecuteScalar()
                End Using
            End If


#End Region

#Region "Moein_Bank"
            If MonHavaleh > 0 Then
                Using Com7 As New SqlClient.SqlCommand("INSERT " + DBNameNewPeriod + ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    Com7.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                    Com7.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت درآمد بابت سند " & IdSanadInsert & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim)
                    Com7.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = MonHavaleh
                    Com7.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    Com7.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = IdBankHavaleh
                    ' The user column here is filled from Id_User, whereas the box and people rows
                    ' use IdUser read from the source document.
                    Com7.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Com7.Transaction = Trans
                    ' The new bank ledger id goes into the header's IdBankMoein.
                    IDOldBankMoein = Com7.ExecuteScalar()
                End Using
            End If
#End Region


            If Lend > 0 Then
                Using Com7 As New SqlClient.SqlCommand("INSERT " + DBNameNewPeriod + ".dbo.Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    Com7.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                    ' This description also carries the income name looked up from Define_Daramad.
                    Com7.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " درآمد " & Daramad_Name & " بابت سند" & IdSanadInsert & If(String.IsNullOrEmpty(DiscLend), "", " - " & DiscLend.Trim)
                    Com7.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = Lend
                    Com7.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    ' The people id comes from the source idname column. If that column was NULL,
                    ' the string is "" and CLng throws, which rolls back the whole copy; this only
                    ' matters when Lend > 0.
                    Com7.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = CLng(DaramadKolName)
                    Com7.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    ' Type 15 is the same code used below to find this document's cheques, and the
                    ' same code passed to RESEED_ListSanad.
                    Com7.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 15
                    Com7.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanadInsert
                    Com7.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8
                    Com7.Transaction = Trans
                    ' The people ledger id is held in IDSanadBoxMoein and written to the header as
                    ' IdSanadLend.
                    IDSanadBoxMoein = Com7.ExecuteScalar()
                End Using
            End If

            ' This update turns the placeholder into the full document. It copies all source
            ' fields, sets Active and EditFlag to 1, and links the ledger ids created above.
            Using GMC As New SqlCommand("Update " + DBNameNewPeriod + ".dbo.Get_Daramad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=@Active,EditFlag=@EditFlag,Lend=@Lend,Cash=@Cash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,DiscChk=@DiscChk,IdSanadLend=@IdSanadLend,DiscLend=@DiscLend,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,IdDaramad=@IdDaramad WHERE Id=@Id", NewConectionBankToTax)
                GMC.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                GMC.Parameters.AddWithValue("@Idname", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(DaramadKolName), DBNull.Value, DaramadKolName)
                GMC.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                GMC.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 1
                GMC.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                GMC.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = Cash
                GMC.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = Lend
                GMC.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = MonHavaleh
                ' IdBankHavaleh is a Long, so its string form is never empty and only a value of 0
                ' maps to NULL.
                GMC.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(IdBankHavaleh) Or IdBankHavaleh = 0, DBNull.Value, IdBankHavaleh)
                GMC.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = IIf(IDSanadBoxMoein = 0, DBNull.Value, IDSanadBoxMoein)
                GMC.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DiscHavaleh.Trim
                GMC.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = MonPayChk
                GMC.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DiscChk.Trim
                GMC.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = DiscLend.Trim
                GMC.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = AllDisc.Trim
                GMC.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DiscCash.Trim
                ' IdBox is a Long, so IsNullOrEmpty on its string form is always False, and a zero
                ' box id is stored as 0 rather than NULL.
                GMC.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(IdBox), DBNull.Value, IdBox)
                GMC.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(IDOldBoxMoein = 0, DBNull.Value, IDOldBoxMoein)
                GMC.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = IIf(IDOldBankMoein = 0, DBNull.Value, IDOldBankMoein)
                GMC.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = IdDaramad

                GMC.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdSanadInsert
                GMC.Transaction = Trans
                GMC.ExecuteNonQuery()
            End Using

            If MonPayChk > 0 Then
                ' Cheque rows are matched by Type 15 and Number_Type equal to the new header Id.
                ' When a new identity was assigned, only rows already carrying that new Id are
                ' activated.
                Using com As New SqlClient.SqlCommand("UPDATE " + DBNameNewPeriod + ".dbo.Chk_Get_Pay SET Activ=@Active WHERE ([Type] =15 ) AND (Number_Type = " & IdSanadInsert & ")", NewConectionBankToTax)
                    com.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                    com.Transaction = Trans
                    com.ExecuteNonQuery()
                End Using

                '####################Update چک های دریافتی هاا
                Using GMC As New SqlCommand("UPDATE  " + DBNameNewPeriod + ".dbo.Chk_id SET IdDaramad =@IdDaramad WHERE Id In(SELECT ID From Chk_Get_Pay WHERE ([Type] =15 ) AND (Number_Type = " & IdSanadInsert & " ))", NewConectionBankToTax)
                    GMC.Parameters.AddWithValue("@IdDaramad", SqlDbType.BigInt).Value = IdDaramad
                    GMC.Transaction = Trans
                    GMC.ExecuteNonQuery()
                End Using
            End If
            ' The commit comes before the transfer-list and trace calls, so those two run outside
            ' the transaction.
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()

            ' Records the pairing of the source id PrimIdSanad with the new IdSanadInsert under
            ' TypeSanad.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdSanadInsert, DBNameNewPeriod)
#End Region

            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "درآمد", " جدید", "انتقال به دوره مالیاتی :" & IdSanadInsert & " نام درآمد:" & IdDaramad, "")

            Result.Success = True
            Return Result
        Catch ex As Exception
            Result.Success = False
            Result.ErrorMessage = listErorr(ex.ToString, "Daramad")
            ' Rollback runs only while the transaction is still pending. After Commit, Connection
            ' is Nothing, so an error from the transfer-list or trace calls leaves the committed
            ' rows in place while Result reports failure.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            Trans.Dispose()
            ' RESEED_ListSanad is called only when InsertType is 2, and the user is notified when
            ' it returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(15, "Get_Daramad") Then
                    MessageBox.Show("شماره سند درآمد به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            Return Result
        End Try
#End Region

    End Function

#End Region

End Class
