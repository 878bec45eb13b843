' Counts, for each numeric document type, the source records not yet listed in
' TransferListToTaxPeriod for the configured IP address and database name, and shows those counts
' as progress rows in the DGVTransfer grid. GetCountList rebuilds the shared TransferList from one
' grouped query and writes the grand total to LblCount_All. RemoveEmptyRows then drops grid rows
' whose type got no entry. UpdateTransferRow and RefreshTransferGrid copy each entry's counters
' and status into its row, and AddTransferRow creates a row in the initial state that those
' updates later overwrite. Grid rows and TransferList entries are matched only through the
' Cln_Type cell, so both must use the same type numbers, and a row must exist before an update for
' its type can show anything.
Imports System.Data.SqlClient

Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TransferList with one TransferInfo per type that still has untransferred records,
    ''' using a single SQL batch on ConectionBank. It then shows the summed count in LblCount_All.
    ''' Types with nothing pending get no entry at all, and RemoveEmptyRows relies on that. The
    ''' connection is closed again on both success and failure.
    ''' </summary>
    Private Sub GetCountList()
        Try
            ' Running total of CountAll across all returned types; it becomes the label text at
            ' the end.
            Dim AllCount As Integer = 0
            
            ' Cleared before the query runs, so a repeated call never duplicates entries. If the
            ' query throws, the list stays empty rather than holding stale counts.
            TransferList.Clear()

            ' Opens the connection only when it is not already open, because calling Open on an
            ' open SqlConnection throws InvalidOperationException.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Dim Dt As New DataTable
            ' The batch first loads @IpAddress and @DbNameNewPeriod from one TransferToTaxSetting
            ' row with StateEndAccounting = 1. If no such row exists, both stay NULL, every
            ' TRIM/equality test inside NOT EXISTS is unknown, and every source row counts as
            ' pending. Each UNION ALL branch tags its rows with a fixed Type and keeps a row only
            ' if no TransferListToTaxPeriod entry has the same id, type, IP and database. Types 0
            ' and 3 compare TypeSanad with the row's own Stat column instead. The INNER JOIN to
            ' Define_User drops rows whose user is missing.
            Using Cmd = New SqlCommand("DECLARE @IpAddress AS NVARCHAR(50);
                                        DECLARE @DbNameNewPeriod AS NVARCHAR(50);( SELECT TOP 1 @IpAddress = IpAddress ,@DbNameNewPeriod = DbName FROM TransferToTaxSetting WHERE StateEndAccounting = 1 );  
                                        SELECT 
                                        Type
                                        ,COUNT(*) AS CountAll
                                        FROM (
                                        SELECT Type, AutoId, D_date FROM ( SELECT Type =0, ListFactorBuy.IdFactor AS AutoId , ListFactorBuy.D_date FROM ListFactorBuy INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.Id WHERE ListFactorBuy.TypeFactor = 0 AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorBuy.IdFactor AND T.TypeSanad = ListFactorBuy.Stat AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) UNION ALL SELECT Type= 24 ,Sanad_PTP.Id AS AutoId , Sanad_PTP.D_date FROM Sanad_PTP INNER JOIN Define_User ON Sanad_PTP.IdUser = Define_User.Id WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_PTP.id AND T.TypeSanad = 24 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) UNION ALL SELECT Type= 3 ,ListFactorSell.IdFactor AS AutoId ,ListFactorSell.D_date FROM ListFactorSell INNER JOIN Define_User ON ListFactorSell.IdUser = Define_User.Id WHERE Stat <> 7 AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorSell.IdFactor AND T.TypeSanad = ListFactorSell.Stat AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) UNION ALL SELECT Type = 7 , listprefactorsell.IdFactor AS AutoId , listprefactorsell.D_date FROM listprefactorsell INNER JOIN Define_User ON listprefactorsell.IdUser = Define_User.Id WHERE IdFactorSell IS NULL AND ( ConfirmState IS NULL OR ConfirmState = 0 ) AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = listprefactorsell.IdFactor AND T.TypeSanad = 7 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) UNION ALL SELECT Type=1 ,ListFactorBackBuy.IdFactor AS AutoId ,ListFactorBackBuy.D_date FROM ListFactorBackBuy INNER JOIN Define_User ON ListFactorBackBuy.IdUser = Define_User.Id WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorBackBuy.IdFactor AND T.TypeSanad = 1 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) UNION ALL SELECT Type=4 ,ListFactorBackSell.IdFactor AS AutoId ,ListFactorBackSell.D_date FROM ListFactorBackSell INNER JOIN Define_User ON ListFactorBackSell.IdUser = Define_User.Id WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorBackSell.IdFactor AND T.TypeSanad = 4 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 6 ,ListFactorDamage.IdFactor AS AutoId ,ListFactorDamage.D_date 
                                        FROM ListFactorDamage 
                                        INNER JOIN Define_User ON ListFactorDamage.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS 
                                        ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorDamage.IdFactor AND T.TypeSanad = 6 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 8 ,ListFactorService.IdFactor AS AutoId ,ListFactorService.D_date 
                                        FROM ListFactorService 
                                        INNER JOIN Define_User ON ListFactorService.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS 
                                        ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorService.IdFactor AND T.TypeSanad = 8 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 27 ,ListPreFactorBuy.IdFactor AS AutoId ,ListPreFactorBuy.D_date 
                                        FROM ListPreFactorBuy 
                                        INNER JOIN Define_User ON ListPreFactorBuy.IdUser = Define_User.Id 
                                        WHERE IdFactorBuy IS NULL AND ( ConfirmState IS NULL OR ConfirmState = 0 ) 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListPreFactorBuy.IdFactor AND T.TypeSanad = 27 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 28 ,ListPreFactorBackSell.IdFactor AS AutoId ,ListPreFactorBackSell.D_date 
                                        FROM ListPreFactorBackSell 
                                        INNER JOIN Define_User ON ListPreFactorBackSell.IdUser = Define_User.Id 
                                        WHERE IdFacBackSell IS NULL AND ( ConfirmState IS NULL OR ConfirmState = 0 ) 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListPreFactorBackSell.IdFactor AND T.TypeSanad = 28 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 29 ,ListFactorBuy.IdFactor AS AutoId ,ListFactorBuy.D_date 
                                        FROM ListFactorBuy 
                                        INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.Id 
                                        WHERE ListFactorBuy.Stat = 0 AND ListFactorBuy.TypeFactor = 1 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorBuy.IdFactor AND T.TypeSanad = 29 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 11 ,Get_Pay_Sanad.Id AS AutoId ,Get_Pay_Sanad.D_date 
                                        FROM Get_Pay_Sanad 
                                        INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_User.Id 
                                        WHERE Get_Pay_Sanad.STATE = 0 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Get_Pay_Sanad.Id AND T.TypeSanad = 11 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 12 ,Get_Pay_Sanad.Id AS AutoId ,Get_Pay_Sanad.D_date 
                                        FROM Get_Pay_Sanad 
                                        INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_User.Id 
                                        WHERE Get_Pay_Sanad.STATE = 1 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Get_Pay_Sanad.Id AND T.TypeSanad = 12 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 13 ,Get_Pay_Sarmayeh.Id AS AutoId ,Get_Pay_Sarmayeh.D_date 
                                        FROM Get_Pay_Sarmayeh 
                                        INNER JOIN Define_User ON Get_Pay_Sarmayeh.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Get_Pay_Sarmayeh.Id AND T.TypeSanad = 13 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 14 ,Get_Pay_Amval.Id AS AutoId ,Get_Pay_Amval.D_date 
                                        FROM Get_Pay_Amval 
                                        INNER JOIN Define_User ON Get_Pay_Amval.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Get_Pay_Amval.Id AND T.TypeSanad = 14 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 9 ,ListFactorCharge.Id AS AutoId ,ListFactorCharge.D_date 
                                        FROM ListFactorCharge 
                                        INNER JOIN Define_User ON ListFactorCharge.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListFactorCharge.Id AND T.TypeSanad = 9 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type =16 ,Sanad_BOXTBOX.Id AS AutoId ,Sanad_BOXTBOX.D_date 
                                        FROM Sanad_BOXTBOX 
                                        INNER JOIN Define_User ON Sanad_BOXTBOX.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_BOXTBOX.Id AND T.TypeSanad = 16 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 20 ,Sanad_AddDecBox.Id AS AutoId ,Sanad_AddDecBox.D_date 
                                        FROM Sanad_AddDecBox 
                                        INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id 
                                        WHERE Sanad_AddDecBox.Flag = 0 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_AddDecBox.Id AND T.TypeSanad = 20 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 21 ,Sanad_AddDecBox.Id AS AutoId ,Sanad_AddDecBox.D_date 
                                        FROM Sanad_AddDecBox 
                                        INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id 
                                        WHERE Sanad_AddDecBox.Flag = 1 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_AddDecBox.Id AND T.TypeSanad = 21 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 22 ,Sanad_AddDecBank.Id AS AutoId ,Sanad_AddDecBank.D_date 
                                        FROM Sanad_AddDecBank 
                                        LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod AND TransferListToTaxPeriod.TypeSanad =22 AND TRIM(TransferListToTaxPeriod.IPAddress) = TRIM(@IpAddress) AND TransferListToTaxPeriod.DbNameNewPeriod = @DbNameNewPeriod 
                                        INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id 
                                        WHERE Sanad_AddDecBank.Flag = 0 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_AddDecBank.Id AND T.TypeSanad = 22 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 23 ,Sanad_AddDecBank.Id AS AutoId ,Sanad_AddDecBank.D_date 
                                        FROM Sanad_AddDecBank 
                                        INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id 
                                        WHERE Sanad_AddDecBank.Flag = 1 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_AddDecBank.Id AND T.TypeSanad = 23 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 25 ,ListEditMoein.Id AS AutoId ,ListEditMoein.D_date 
                                        FROM ListEditMoein 
                                        INNER JOIN Define_User ON ListEditMoein.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListEditMoein.Id AND T.TypeSanad = 25 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 15 ,Get_Daramad.Id AS AutoId ,Get_Daramad.D_date 
                                        FROM Get_Daramad 
                                        INNER JOIN Define_User ON Get_Daramad.IdUser = Define_User.Id 
                                         WHERE Get_Daramad.Id NOT IN ( SELECT isnull(idsdaramad,0) FROM listeditmoein ) 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Get_Daramad.Id AND T.TypeSanad = 15 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 10 ,ListOtherCharge.Id AS AutoId ,ListOtherCharge.D_date 
                                        FROM ListOtherCharge 
                                        INNER JOIN Define_User ON ListOtherCharge.IdUser = Define_User.Id 
                                        WHERE ListOtherCharge.id NOT IN (SELECT isnull(idscharge ,0) FROM listeditmoein) 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListOtherCharge.Id AND T.TypeSanad = 10 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 18 ,Sanad_Translate_BoxBank.Id AS AutoId ,Sanad_Translate_BoxBank.D_date 
                                        FROM Sanad_Translate_BoxBank 
                                        INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id 
                                        WHERE Sanad_Translate_BoxBank.Stat = 0 AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_Translate_BoxBank.Id AND T.TypeSanad = 18 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 19 ,Sanad_Translate_BoxBank.Id AS AutoId ,Sanad_Translate_BoxBank.D_date 
                                        FROM Sanad_Translate_BoxBank 
                                        LEFT JOIN TransferListToTaxPeriod ON Sanad_Translate_BoxBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod AND TransferListToTaxPeriod.TypeSanad = 19 AND TRIM(TransferListToTaxPeriod.IPAddress) = TRIM(@IpAddress) AND TransferListToTaxPeriod.DbNameNewPeriod = @DbNameNewPeriod 
                                        INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id 
                                        WHERE Sanad_Translate_BoxBank.Stat = 1 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_Translate_BoxBank.Id AND T.TypeSanad = 19 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 26 ,ListsanadDouble.IdManualSanad AS AutoId ,ListsanadDouble.D_date 
                                        FROM ListsanadDouble 
                                        INNER JOIN Define_User ON ListsanadDouble.IdUser = Define_User.Id 
                                        WHERE ListsanadDouble.IdManualSanad > 0 AND insert_type = 0 
                                        AND NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ListsanadDouble.IdManualSanad AND T.TypeSanad = 26 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 17 ,Sanad_BankTBank_Bes.Id AS AutoId ,Sanad_BankTBank_Bes.D_date 
                                        FROM Sanad_BankTBank_Bes 
                                        INNER JOIN Moein_Bank ON Sanad_BankTBank_Bes.IdSanadBes = Moein_Bank.Id 
                                        INNER JOIN Define_User ON Moein_Bank.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = Sanad_BankTBank_Bes.Id AND T.TypeSanad = 17 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        UNION ALL 
                                        SELECT Type = 30 ,ExitFactor.Id AS AutoId ,ExitFactor.D_date 
                                        FROM ExitFactor 
                                        INNER JOIN Define_User ON ExitFactor.IdUser = Define_User.Id 
                                        WHERE NOT EXISTS ( SELECT 1 FROM TransferListToTaxPeriod T WHERE T.IdInCurrentPeriod = ExitFactor.Id AND T.TypeSanad = 30 AND TRIM(T.IPAddress) = TRIM(@IpAddress) AND T.DbNameNewPeriod = @DbNameNewPeriod ) 
                                        ) AS d  WHERE AutoId IS NOT NULL ) AS List " & If(String.IsNullOrEmpty(StrDate), "", " WHERE D_date > @StrDate ") & " GROUP BY Type ORDER BY Type; ", ConectionBank)
                ' The parameter is added only when the date clause was put into the SQL text. An
                ' empty StrDate therefore means no date filter at all. The comparison is strictly
                ' greater, so records dated exactly StrDate are not counted.
                If Not String.IsNullOrEmpty(StrDate) Then Cmd.Parameters.AddWithValue("@StrDate", StrDate)
                ' The adapter runs the batch and fills Dt with one row per Type, ordered by Type.
                ' For example, five pending type 3 records and two pending type 11 records give
                ' two rows: (3, 5) and (11, 2).
                Using cc = New SqlDataAdapter(Cmd)
                    cc.Fill(Dt)
                End Using
            End Using


            ' Each result row becomes a fresh TransferInfo with zero done and error counters,
            ' ready for the transfer loop to increment.
            For Each dr As DataRow In Dt.Rows
                Dim t As New TransferInfo
                t.Type = CInt(dr("Type"))
                t.CountAll = CInt(dr("CountAll"))
                t.CountDone = 0
                t.CountError = 0
                ' This literal is the first status matched by the Select Case in
                ' UpdateTransferRow. The new row is drawn in the waiting style until the status
                ' changes.
                t.Status = "در انتظار"
                TransferList.Add(t)

                ' Adds the same count to the total, so with the example rows above AllCount ends
                ' at 7.
                AllCount += CInt(dr("CountAll"))
            Next dr
            
            ' The Integer is implicitly converted to its plain digit string, which has no
            ' separators yet.
            LblCount_All.Text = AllCount

            ' Counts are non-negative, so a text longer than three characters means a value of at
            ' least 1000. Only such values need grouping separators.
            If LblCount_All.Text.Length > 3 Then
                Dim MyBankCode = ""

                MyBankCode = LblCount_All.Text.Replace(",", "")
                ' Reformats with thousands separators: 12345 becomes "12,345" and 1000 becomes
                ' "1,000". Smaller values keep their plain text.
                LblCount_All.Text = Format(Val(MyBankCode), "###,###,###")
            End If

            ' Closes the connection on success so the shared connection is not left open between
            ' calls.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' Closes the connection even when the query or the row conversion fails. The exception
            ' is then rethrown unchanged for the caller to handle. A failure inside the row loop
            ' leaves TransferList partly filled.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Removes grid rows whose Cln_Type has no TransferList entry, so only types with pending
    ''' records stay visible. Type 31 is always kept. GetCountList must run first, or every row
    ''' except type 31 would be removed.
    ''' </summary>
    Private Sub RemoveEmptyRows()
        Dim i As Integer = DGVTransfer.Rows.Count - 1

        ' Walks from the last row to the first, because RemoveAt shifts the later rows down. A
        ' forward loop would skip the row after each removed one.
        For i = i To 0 Step -1
            ' CInt of an empty cell value gives 0, so such a row is treated as type 0.
            Dim csr = CInt(DGVTransfer.Rows(i).Cells("Cln_Type").Value)
            Dim t = TransferList.FirstOrDefault(Function(x) x.Type = csr)
            ' Keeps type 31 even though the count query never returns that type, so it would
            ' otherwise always be removed.
            If t Is Nothing And csr <> 31 Then
                DGVTransfer.Rows.RemoveAt(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Redraws every row that has a TransferList entry. Rows without an entry keep their current
    ''' cell values.
    ''' </summary>
    Private Sub RefreshTransferGrid()
        For Each t In TransferList
            Call UpdateTransferRow(t.Type)
        Next
    End Sub

    ''' <summary>
    ''' Appends one grid row for a type and sets it to the initial, not-started look. The caller
    ''' supplies the numeric type that later ties the row to its TransferList entry, plus the two
    ''' display texts.
    ''' </summary>
    Private Sub AddTransferRow(Type As Integer, TypeSanad As String, Category As String)
        Dim index As Integer = DGVTransfer.Rows.Add()

        With DGVTransfer.Rows(index)
            .Cells("Cln_Type").Value = Type
            .Cells("Cln_TypeSanad").Value = TypeSanad
            .Cells("Cln_Category").Value = Category
            ' Uses the same "done / total" layout that UpdateTransferRow writes later, so the
            ' column looks the same before and after the first update.
            .Cells("Cln_CountTotal").Value = "0 / 0"
            .Cells("Cln_ErrorCount").Value = "0"
            .Cells("Cln_Progress").Value = "0 %"
            ' The display text is the waiting status literal with an hourglass prefix, the same
            ' text that UpdateTransferRow's first case writes.
            .Cells("Cln_Statuse").Value = "⏳ در انتظار"

            .Cells("Cln_CountTotal").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Cells("Cln_Progress").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Cells("Cln_Statuse").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Cells("Cln_Statuse").Style.ForeColor = Color.Gray
        End With
    End Sub

    ''' <summary>
    ''' Copies one type's counters and status from TransferList into its grid row, picking text and
    ''' colours by status. Then it forces a repaint. A type with no entry, or with no matching row,
    ''' leaves the grid unchanged.
    ''' </summary>
    Private Sub UpdateTransferRow(Type As Integer)
        ' Local copy of the parameter, used both in the lookup lambda and in the row comparison
        ' below.
        Dim cst As Integer = Type
        Dim t = TransferList.FirstOrDefault(Function(x) x.Type = cst)

        If t Is Nothing Then Exit Sub
        Dim AllCount As Integer = t.CountAll
        Dim DoneCount As Integer = t.CountDone
        Dim ErrorCount As Integer = t.CountError
        Dim Status As String = t.Status
        ' Progress counts failed records as processed, so a type finishes at 100 % even when some
        ' records failed.
        Dim TotalProcessed As Integer = DoneCount + ErrorCount
        Dim Percent As Integer = 0

        ' With AllCount of zero, the floating division below would give NaN, and CInt would throw;
        ' so the percentage stays 0 in that case.
        If AllCount > 0 Then
            ' VB's "/" divides in floating point and CInt rounds to the nearest integer. For
            ' example, 2 done and 1 failed out of 7 gives 300 / 7 = 42.86, shown as 43.
            Percent = CInt((TotalProcessed * 100) / AllCount)
        End If

        ' Scans rows for the first one whose Cln_Type equals the type. Only that row is updated,
        ' because of the Exit For below.
        For Each row As DataGridViewRow In DGVTransfer.Rows
            If CInt(row.Cells("Cln_Type").Value) = cst Then
                With row
                    ' The count column shows only successful records over the total. Errors appear
                    ' in their own column, so "5 / 7" with 2 errors still reads 100 % in progress.
                    .Cells("Cln_CountTotal").Value = $"{DoneCount} / {AllCount}"
                    .Cells("Cln_ErrorCount").Value = ErrorCount
                    .Cells("Cln_Progress").Value = Percent.ToString & " %"

                    ' Dispatches on the exact status literal held in TransferInfo. A status
                    ' matching no case still updates the numbers, but the status text and colours
                    ' stay as they were.
                    Select Case Status
                        ' Waiting state: every cell turns dim grey, whatever the counters say.
                        Case "در انتظار"
                            .Cells("Cln_Statuse").Value = "⏳ در انتظار"
                            .Cells("Cln_Statuse").Style.ForeColor = Color.DimGray
                            .Cells("Cln_Progress").Style.ForeColor = Color.DimGray
                            .Cells("Cln_CountTotal").Style.ForeColor = Color.DimGray
                            .Cells("Cln_ErrorCount").Style.ForeColor = Color.DimGray
                            Exit Select

                        ' Running state: the row turns orange, and the error count turns dark red
                        ' as soon as one record has failed.
                        Case "در حال انجام"
                            .Cells("Cln_Statuse").Value = "🔄 در حال انجام"
                            .Cells("Cln_Statuse").Style.ForeColor = Color.DarkOrange
                            .Cells("Cln_Progress").Style.ForeColor = Color.DarkOrange
                            .Cells("Cln_CountTotal").Style.ForeColor = Color.DarkOrange

                            If ErrorCount > 0 Then
                                .Cells("Cln_ErrorCount").Style.ForeColor = Color.DarkRed
                            Else
                                .Cells("Cln_ErrorCount").Style.ForeColor = Color.DarkOrange
                            End If
                            Exit Select

                        ' Finished state: the status is green when nothing failed. Otherwise a
                        ' different finished-with-errors text appears in dark red, while progress
                        ' and count stay green.
                        Case "انجام شد"
                            If ErrorCount = 0 Then
                                .Cells("Cln_Statuse").Value = "✅ انجام شد"
                                .Cells("Cln_Statuse").Style.ForeColor = Color.DarkGreen
                                .Cells("Cln_Progress").Style.ForeColor = Color.DarkGreen
                                .Cells("Cln_CountTotal").Style.ForeColor = Color.DarkGreen
                            Else
                                ' Progress and count stay green here because the run did finish.
                                ' Only the status and error cells mark the failures.
                                .Cells("Cln_Statuse").Value = "✅ پایان (با خطا)"
                                .Cells("Cln_Statuse").Style.ForeColor = Color.DarkRed
                                .Cells("Cln_Progress").Style.ForeColor = Color.DarkGreen
                                .Cells("Cln_CountTotal").Style.ForeColor = Color.DarkGreen
                            End If

                            If ErrorCount > 0 Then
                                .Cells("Cln_ErrorCount").Style.ForeColor = Color.DarkRed
                            Else
                                .Cells("Cln_ErrorCount").Style.ForeColor = Color.DarkGreen
                            End If
                            Exit Select

                        ' Stopped state: the whole row turns dark red and the status reads as
                        ' halted, regardless of how far the counts got.
                        Case "خطا"
                            .Cells("Cln_Statuse").Value = "❌ توقف عملیات"
                            .Cells("Cln_Statuse").Style.ForeColor = Color.DarkRed
                            .Cells("Cln_Progress").Style.ForeColor = Color.DarkRed
                            .Cells("Cln_CountTotal").Style.ForeColor = Color.DarkRed
                            .Cells("Cln_ErrorCount").Style.ForeColor = Color.DarkRed
                            Exit Select
                    End Select
                End With


                ' Stops after the first matching row. A duplicate row for the same type would keep
                ' its old values.
                Exit For
            End If
        Next

        ' Forces an immediate repaint of the grid rather than waiting for a later paint message.
        DGVTransfer.Refresh()
        ' Processes pending window messages so the updated row becomes visible even while the
        ' caller keeps the UI thread busy. It also lets other queued UI events run inside this
        ' call.
        Application.DoEvents()
    End Sub


End Class
