Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Partial Public Class FrmProfileKala
    Inherits Form

#Region "GetEndCust_GetFactor"
    ''' <summary>
    ''' Fills DGV3 with the product's lots in one of three layouts chosen by the radio buttons: the
    ''' GetCostChargeFIFOTable listing for RdoFifo or RdoFifoWMA, the all-lots listing, or the
    ''' single-batch listing. It then spreads the on-hand stock over those lots and shows an average
    ''' cost in Tallmonw and an average sale price in Tallmonk. Element 0 of the shared
    ''' FifoCostKalaArray carries the inputs of the FIFO call. The latest sale invoice id is read
    ''' through ConectionBank first, before any grid query runs.
    ''' </summary>
    Private Sub GetEndCust_GetFactor()
        Try
            ' With no item id nothing runs, and the grid and labels keep their previous contents.
            If Lidkala.Text <> "" Then
                ' The DataSet is created new on every call, and its first table becomes DGV3's
                ' data source below. Each run therefore binds the grid to a new table and does not
                ' refill the old one.
                Dim tableKala As New DataSet
                Dim DaKala As New SqlDataAdapter
                ' SqlKala stays empty when none of the branch conditions below holds. That happens
                ' when a batch is typed, ExpState or PartNumber is nonzero, and none of RdoFifo,
                ' RdoFifoWMA, RdoMozon and RdoVizheh is checked. An adapter built from an empty
                ' command text then throws in Fill, and the call ends in the Catch.
                Dim SqlKala As String = ""
                ' Resize keeps element 0 if the array already had one. Fields not assigned below,
                ' such as FSELL, therefore keep their earlier value (or the default for a new
                ' element), and that value is what goes to @FSell.
                Array.Resize(FifoCostKalaArray, 1)
                ' The scalar query needs an open connection, so ConectionBank is opened only when
                ' its state is not Open. If it was already open, the Close after the query still
                ' closes it.
                If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                ' This is the highest sale invoice id that contains this item, or 0 if the item
                ' was never sold. It is passed on as @IdFactor.
                Using sqlc As New SqlCommand("SELECT ISNULL(Max(idfactor),0) from kalafactorsell where idkala = @IdKala", ConectionBank)
                    ' The id is taken from TxtKalaId's text as a string parameter, and SQL Server
                    ' converts it to the idkala column's type. Text that does not convert makes
                    ' ExecuteScalar throw and ends in the Catch. The guard at the top tests
                    ' Lidkala, not this box.
                    sqlc.Parameters.AddWithValue("@IdKala", TxtKalaId.Text)
                    ' ExecuteScalar returns an Object, which is converted to the IdFactor field on
                    ' assignment. ISNULL turns the no-sale case into 0 instead of DBNull. The
                    ' query reads every kalafactorsell row for the item with no Stat or Activ
                    ' test. Example: sale invoices 14 and 27 that contain the item give 27.
                    FifoCostKalaArray(0).IdFactor = sqlc.ExecuteScalar
                End Using
                ' The connection is closed again right after the scalar query. The grid query runs
                ' through its own adapter.
                If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
                ' On the FIFO path idkala is bound as @IdKala. The all-lots and single-batch texts
                ' take their item id from Lidkala instead, so the two paths read different boxes.
                FifoCostKalaArray(0).idkala = TxtKalaId.Text
                ' dat is bound below as @Dat, the first date argument of GetCostChargeFIFOTable.
                ' The function's second date argument is always the empty string written into the
                ' query text.
                FifoCostKalaArray(0).dat = GetDate(0)
                ' Dk_Kala picks the unit: "JOZ" with the Joz stock box, otherwise "KOL" with the
                ' Kol stock box. The SQL tests @Str = N'JOZ' and treats any other value as Kol.
                If Dk_Kala = True Then
                    ' In the FIFO listing this value chooses the divisor of EndCost. Example: a
                    ' row with Mon - DarsadMon of 600, JozCount 12 and KolCount 1 gives 50 per
                    ' part with JOZ and 600 per unit with KOL.
                    FifoCostKalaArray(0).str = "JOZ"
                    ' co is taken from the stock text box. Text that does not convert to a number
                    ' throws and ends in the Catch.
                    FifoCostKalaArray(0).co = TxtMandeJoz.Text
                Else
                    FifoCostKalaArray(0).str = "KOL"
                    ' co is also the quantity the stock loop below spreads over the lots, and it
                    ' is the divisor of both averages. Both labels therefore follow whichever
                    ' stock box is read here.
                    FifoCostKalaArray(0).co = TxtMandeKol.Text
                End If
                ' type 0 is what the function receives as @Type.
                FifoCostKalaArray(0).type = 0
                ' The FIFO and weighted-average options share the same function call and the same
                ' parameters.
                If RdoFifo.Checked = True Or RdoFifoWMA.Checked = True Then
                    ' This T-SQL text lists lots from active final purchases (Stat 0) and opening
                    ' stock in date order, and raises each purchase line by its share of the
                    ' invoice's active charges. It takes the quantity already sold on final sales
                    ' (Stat 3) off the oldest lots, then averages the cost of the first @co units
                    ' that remain, rounded to 4 places. Example: a 400 line on an invoice
                    ' totalling 1000 with 200 of charges counts as 480. With 5 sold against lots
                    ' of 3 and 4, the first lot is removed and the second keeps 2 units at its
                    ' unit price. A negative @co gives the newest purchase price, and zero gives
                    ' 0.
                    SqlKala = "DECLARE @Idkala BIGINT " _
                    & "DECLARE @co FLOAT " _
                    & "DECLARE @Str NVARCHAR(Max) " _
                    & "DECLARE @Dat1 NVARCHAR(Max) " _
                    & "DECLARE @Dat2 NVARCHAR(Max) " _
                    & "DECLARE @discount BIT " _
                    & "DECLARE @SELL BIGINT " _
                    & "DECLARE @IDFACTOR BIGINT " _
                    & "DECLARE @BACKSELL FLOAT " _
                    & "DECLARE @CHARGE FLOAT " _
                    & "DECLARE @FIRST FLOAT " _
                    & "SET @SELL = 0 " _
                    & "SET @Idkala = " & FifoCostKalaArray(0).idkala & " " _
                    & "SET @co = " & FifoCostKalaArray(0).co & " " _
                    & "SET @Str = N'" & FifoCostKalaArray(0).str & "' " _
                    & "SET @Dat1 = N'" & FifoCostKalaArray(0).dat & "' " _
                    & "SET @Dat2 = '' " _
                    & "SET @IDFACTOR = " & FifoCostKalaArray(0).IdFactor & " " _
                    & "SET @CHARGE = 1 " _
                    & "SET @FIRST = 0 " _
                    & "BEGIN " _
                    & "DECLARE @Result FLOAT " _
                    & "IF @co > 0 " _
                        & "BEGIN " _
                        & "DECLARE @count FLOAT " _
                        & "DECLARE @Row BIGINT " _
                        & "DECLARE @Mon FLOAT " _
                        & "DECLARE @DarsadMon FLOAT " _
                        & "DECLARE @TmpMon FLOAT " _
                        & "DECLARE @TmpDarsadMon FLOAT " _
                        & "DECLARE @Tmpcount FLOAT " _
                        & "DECLARE @TmpDiff FLOAT " _
                        & "DECLARE @tbl TABLE " _
                        & "( " _
                        & "row_num BIGINT " _
                        & ",cnt BIGINT " _
                        & ",JozCount FLOAT " _
                        & ",KolCount FLOAT " _
                        & ",Mon FLOAT " _
                        & ",DarsadMon FLOAT " _
                        & ",idfactor BIGINT " _
                        & ",idpeople BIGINT " _
                        & ",d_date NVARCHAR(max) " _
                        & ") " _
                        & "IF ( @Dat1 = '' AND @Dat2 = '' ) " _
                        & "BEGIN " _
                            & "INSERT INTO @tbl ( row_num ,cnt ,JozCount ,KolCount ,Mon ,DarsadMon ,idfactor ,idpeople ,d_date ) " _
                                 & "( SELECT row_number() OVER ( ORDER BY d_date, " _
                                              & "Id ) row_num " _
                                        & ",count(*) OVER () cnt " _
                                        & ",JozCount " _
                                        & ",KolCount " _
                                        & ",Mon " _
                                        & ",DarsadMon " _
                                        & ",id AS idfactor " _
                                        & ",IdName AS idpeople " _
                                        & ",D_date " _
                                & "FROM ( SELECT MAX(ID) AS ID " _
                                             & ",SUM(JOZCOUNT) AS JOZCOUNT " _
                                             & ",SUM(KolCount) AS KOLCOUNT " _
                                             & ",SUM(MON) AS MON " _
                                             & ",SUM(DarsadMon) AS DARSADMON " _
                                             & ",MAX(D_date) AS D_DATE " _
                                             & ",L.IdName " _
                                      & "FROM ( SELECT KalaFactorBuy.IdFactor AS Id " _
                                                    & ",KalaFactorBuy.JozCount " _
                                                    & ",KalaFactorBuy.KolCount " _
                                                    & ",KalaFactorBuy.Mon + CASE " _
                                                                              & "WHEN @charge = 1 " _
                                                                              & "THEN ( CAST(KalaFactorBuy.Mon AS FLOAT) " _
                                                                              & "* ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                              & "FROM ListFactorCharge " _
                                                                              & "INNER JOIN KalaFactorCharge " _
                                                                              & "ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " _
                                                                              & "WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor " _
                                                                              & "AND ListFactorCharge.Activ = 1 ) ) " _
                                                                              & "ELSE 0 " _
                                                                          & "END / ( ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                          & "FROM KalaFactorBuy " _
                                                                          & "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                                                          & "AND KalaFactorBuy.Activ = 1 ) ) AS Mon " _
                                                    & ",KalaFactorBuy.DarsadMon " _
                                                    & ",ListFactorBuy.D_date " _
                                                    & ",IDNAME " _
                                            & "FROM KalaFactorBuy " _
                                            & "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                            & "WHERE ( Stat = 0 " _
                                            & "AND ListFactorBuy.Activ = 1 " _
                                            & "AND IdKala = @Idkala " _
                                       & ") ) AS l " _
                                            & "GROUP BY ID, " _
                                                      & "IdName " _
                                            & "UNION ALL SELECT ID = '' " _
                                                            & ",Count_Joz AS JozCount " _
                                                            & ",Count_Kol AS KolCount " _
                                                            & ",Mon " _
                                                            & ",DarsadMon = 0 " _
                                                            & ",D_date " _
                                                            & ",IDNAME = 0 " _
                                            & "FROM Define_PrimaryKala " _
                                            & "WHERE IdKala = @Idkala ) AS listkala ) " _
                        & "END " _
                        & "ELSE IF ( @Dat1 <> '' AND @Dat2 = '' ) " _
                        & "BEGIN " _
                            & "INSERT INTO @tbl ( row_num ,cnt ,JozCount ,KolCount ,Mon ,DarsadMon ,idfactor ,idpeople ,d_date ) " _
                                & "( SELECT row_number() OVER ( ORDER BY d_date, " _
                                              & "Id ) row_num " _
                                        & ",count(*) OVER () cnt " _
                                        & ",JozCount " _
                                        & ",KolCount " _
                                        & ",Mon " _
                                        & ",DarsadMon " _
                                        & ",ID AS idfactor " _
                                        & ",idpeople " _
                                        & ",D_DATE " _
                                & "FROM ( SELECT MAX(ID) AS ID " _
                                             & ",SUM(JOZCOUNT) AS JOZCOUNT " _
                                             & ",SUM(KolCount) AS KOLCOUNT " _
                                             & ",SUM(MON) AS MON " _
                                             & ",SUM(DarsadMon) AS DARSADMON " _
                                             & ",MAX(D_date) AS D_DATE " _
                                             & ",IDNAME AS idpeople " _
                                      & "FROM ( SELECT KalaFactorBuy.IdFactor AS Id " _
                                                & ",KalaFactorBuy.JozCount " _
                                                & ",KalaFactorBuy.KolCount " _
                                                & ",KalaFactorBuy.Mon + CASE " _
                                                                          & "WHEN @charge = 1 " _
                                                                          & "THEN ( CAST(KalaFactorBuy.Mon AS FLOAT) " _
                                                                          & "* ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                          & "FROM ListFactorCharge " _
                                                                          & "INNER JOIN KalaFactorCharge " _
                                                                          & "ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " _
                                                                          & "WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor " _
                                                                          & "AND ListFactorCharge.Activ = 1 ) ) " _
                                                                          & "ELSE 0 " _
                                                                      & "END / ( ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                      & "FROM KalaFactorBuy " _
                                                                      & "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                                                      & "AND KalaFactorBuy.Activ = 1 ) ) AS Mon " _
                                                & ",KalaFactorBuy.DarsadMon " _
                                                & ",ListFactorBuy.D_date " _
                                                & ",IDNAME " _
                                            & "FROM KalaFactorBuy " _
                                            & "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                            & "WHERE ( Stat = 0 AND ListFactorBuy.Activ = 1 " _
                                            & "AND IdKala = @Idkala ) " _
                                            & "AND (D_date < @Dat1) " _
                                            & ") AS L " _
                                            & "GROUP BY Id, " _
                                                      & "IdName " _
                                            & "UNION ALL SELECT ID = '' " _
                                                            & ",Count_Joz AS JozCount " _
                                                            & ",Count_Kol AS KolCount " _
                                                            & ",Mon " _
                                                            & ",DarsadMon = 0 " _
                                                            & ",D_date " _
                                                            & ",IDNAME = 0 " _
                                            & "FROM Define_PrimaryKala " _
                                            & "WHERE IdKala = @Idkala AND (D_date < @Dat1)) AS listkala ) " _
                        & "END " _
                        & "ELSE IF ( @Dat1 = '' AND @Dat2 <> '' ) " _
                        & "BEGIN " _
                            & "INSERT INTO @tbl ( row_num ,cnt ,JozCount ,KolCount ,Mon ,DarsadMon ,idfactor ,idpeople ,d_date ) " _
                                & "( SELECT row_number() OVER ( ORDER BY d_date, " _
                                              & "Id ) row_num " _
                                        & ",count(*) OVER () cnt " _
                                        & ",JozCount " _
                                        & ",KolCount " _
                                        & ",Mon " _
                                        & ",DarsadMon " _
                                        & ",ID AS idfactor " _
                                        & ",idpeople " _
                                        & ",D_DATE " _
                                & "FROM ( SELECT MAX(ID) AS ID " _
                                             & ",SUM(JOZCOUNT) AS JOZCOUNT " _
                                             & ",SUM(KolCount) AS KOLCOUNT " _
                                             & ",SUM(MON) AS MON " _
                                             & ",SUM(DarsadMon) AS DARSADMON " _
                                             & ",MAX(D_date) AS D_DATE " _
                                             & ",IdName AS idpeople " _
                                      & "FROM ( SELECT KalaFactorBuy.IdFactor AS Id " _
                                                & ",KalaFactorBuy.JozCount " _
                                                & ",KalaFactorBuy.KolCount " _
                                                & ",KalaFactorBuy.Mon + CASE " _
                                                                          & "WHEN @charge = 1 " _
                                                                          & "THEN ( CAST(KalaFactorBuy.Mon AS FLOAT) " _
                                                                          & "* ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                          & "FROM ListFactorCharge " _
                                                                          & "INNER JOIN KalaFactorCharge " _
                                                                          & "ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " _
                                                                          & "WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor " _
                                                                          & "AND ListFactorCharge.Activ = 1 ) ) " _
                                                                          & "ELSE 0 " _
                                                                      & "END / ( ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                      & "FROM KalaFactorBuy " _
                                                                      & "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                                                      & "AND KalaFactorBuy.Activ = 1 ) ) AS Mon " _
                                                & ",KalaFactorBuy.DarsadMon " _
                                                & ",ListFactorBuy.D_date " _
                                                & ",IDNAME " _
                                            & "FROM KalaFactorBuy " _
                                            & "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                            & "WHERE ( Stat = 0 AND ListFactorBuy.Activ = 1 " _
                                            & "AND IdKala = @Idkala ) " _
                                            & "AND (D_date <= @Dat2) " _
                                            & ") AS l " _
                                            & "GROUP BY ID, " _
                                                      & "IdName " _
                                           & "UNION ALL SELECT ID = '' " _
                                                             & ",Count_Joz AS JozCount " _
                                                             & ",Count_Kol AS KolCount " _
                                                             & ",Mon " _
                                                             & ",DarsadMon = 0 " _
                                                             & ",D_date " _
                                                             & ",IDNAME = 0 " _
                                            & "FROM Define_PrimaryKala " _
                                            & "WHERE IdKala = @Idkala AND (D_date <= @Dat2 )) AS listkala ) " _
                        & "END " _
                        & "IF (@Dat2 <> '') " _
                            & "BEGIN " _
                            & "SET @SELL = ( SELECT ISNULL(SUM(CASE WHEN @Str = N'JOZ' " _
                                                            & "THEN JozCount " _
                                                            & "ELSE KolCount " _
                                                       & "END), 0) " _
                                 & "FROM KalaFactorSell " _
                                 & "INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor " _
                                 & "WHERE IdKala = @Idkala AND Stat=3 " _
                                        & "AND ( ( D_date = @dat2 " _
                                        & "AND ListFactorSell.IdFactor < @IDFACTOR ) " _
                                        & "OR (D_date < @dat2) ) ) " _
                            & "END " _
                            & "ELSE IF ( @Dat1 <> '' AND @FIRST = 0 ) " _
                            & "BEGIN " _
                            & "SET @SELL = ( SELECT ISNULL(SUM(CASE WHEN @Str = N'JOZ' " _
                                             & "THEN JozCount " _
                                             & "ELSE KolCount " _
                                        & "END), 0) " _
                                 & "FROM KalaFactorSell " _
                                 & "INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor " _
                                 & "WHERE IdKala = @Idkala AND Stat=3 " _
                                            & "AND ( ( D_date = @dat1 " _
                                                    & "AND ListFactorSell.IdFactor < " & IIf(FifoCostKalaArray(0).type = " 1 ", "", " = ") & " @IDFACTOR ) " _
                                        & "OR (D_date < @dat1) ) ) " _
                            & "END " _
                            & "ELSE IF ( @Dat1 <> '' AND @FIRST = 1 ) " _
                            & "BEGIN " _
                            & "SET @SELL = ( SELECT ISNULL(SUM(CASE WHEN @Str = N'JOZ' " _
                                             & "THEN JozCount " _
                                             & "ELSE KolCount " _
                                        & "END), 0) " _
                                 & "FROM KalaFactorSell " _
                                 & "INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor " _
                                 & "WHERE IdKala = @Idkala AND Stat=3  " _
                                            & "AND ((D_date < @dat1)) ) " _
                            & "END " _
                            & "ELSE IF ( @Dat1 = '' AND @Dat2 = '' ) " _
                            & "BEGIN " _
                            & "SET @SELL = ( SELECT ISNULL(SUM(CASE WHEN @Str = N'JOZ' " _
                                                       & "THEN JozCount " _
                                                       & "ELSE KolCount " _
                                                  & "END), 0) " _
                                 & "FROM KalaFactorSell " _
                                 & "INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor " _
                                & "WHERE IdKala = @Idkala AND Stat=3 ) " _
                            & "END " _
                            & "IF (@Dat2 <> '') " _
                            & "BEGIN " _
                            & "SET @BACKSELL = ( SELECT isnull(SUM(CASE WHEN @Str = N'JOZ' " _
                                            & "THEN JozCount " _
                                            & "ELSE KolCount " _
                                       & "END), " _
                                       & "0) " _
                                 & "FROM KalaFactorBACKSell " _
                                  & "INNER JOIN ListFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor " _
                                 & "WHERE IdKala = @Idkala " _
                                   & "AND D_date < " & IIf(FifoCostKalaArray(0).type = " 1 ", "", " = ") & " @Dat2 ) " _
                             & "END " _
                             & "ELSE IF (@Dat1 <> '') " _
                             & "BEGIN " _
                             & "SET @BACKSELL = ( SELECT isnull(SUM(CASE WHEN @Str = N'JOZ' " _
                                              & "THEN JozCount " _
                                              & "ELSE KolCount " _
                                       & "END), " _
                                       & "0) " _
                                & "FROM KalaFactorBACKSell " _
                                  & "INNER JOIN ListFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor " _
                                & "WHERE IdKala = @Idkala " _
                                & "AND D_date <= @Dat1) " _
                            & "END " _
                            & "ELSE IF ( @Dat1 = '' AND @Dat2 = '' ) " _
                            & "BEGIN " _
                                & "SET @BACKSELL = ( SELECT isnull(SUM(CASE WHEN @Str = N'JOZ' " _
                                              & "THEN JozCount " _
                                              & "ELSE KolCount " _
                                         & "END), " _
                                         & "0) " _
                                  & "FROM KalaFactorBACKSell " _
                                  & "INNER JOIN ListFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor " _
                                     & "WHERE IdKala = @Idkala) " _
                            & "END " _
                            & "SET @count = 0 " _
                            & "SET @Mon = 0 " _
                            & "SET @DarsadMon = 0 " _
                            & "SET @Row = ( SELECT MAX(cnt) FROM @tbl ) " _
                            & "DECLARE @DECROWNUM BIGINT " _
                            & "DECLARE @I BIGINT " _
                            & "SET @DECROWNUM = 1 " _
                            & "SET @I = ( SELECT COUNT(CNT) FROM @tbl ) " _
                            & "WHILE @SELL > 0 AND (@I > 0) " _
                                & "BEGIN " _
                                & "IF ( ( SELECT CASE WHEN @Str = N'JOZ' " _
                                                 & "THEN JozCount " _
                                                 & "ELSE KolCount " _
                                            & "END " _
                                     & "FROM @tbl " _
                                     & "WHERE row_num = @DECROWNUM " _
                                   & ") = @SELL ) " _
                                & "BEGIN " _
                                & "DELETE FROM @tbl " _
                                & "WHERE row_num = @DECROWNUM " _
                                & "SET @SELL = 0 " _
                                & "SET @I = ( SELECT COUNT(CNT) FROM @tbl ) " _
                                & "END " _
                                & "ELSE IF ( ( SELECT CASE " _
                                                     & "WHEN @Str = N'JOZ' " _
                                                     & "THEN JozCount " _
                                                     & "ELSE KolCount " _
                                                & "END " _
                                     & "FROM @tbl " _
                                     & "WHERE row_num = @DECROWNUM " _
                                  & ") < @SELL ) " _
                                & "BEGIN " _
                                & "SET @SELL = @SELL " _
                                               & "- ( SELECT CASE " _
                                                              & "WHEN @Str = N'JOZ' " _
                                                              & "THEN JozCount " _
                                                              & "ELSE KolCount " _
                                                         & "END " _
                                                 & "FROM @tbl " _
                                                 & "WHERE row_num = @DECROWNUM) " _
                                & "DELETE FROM @tbl " _
                                & "WHERE row_num = @DECROWNUM " _
                                & "SET @DECROWNUM = @DECROWNUM + 1 " _
                                & "SET @I = ( SELECT COUNT(CNT) FROM @tbl ) " _
                                & "END " _
                                & "ELSE IF ( ( SELECT CASE " _
                                                     & "WHEN @Str = N'JOZ' " _
                                                     & "THEN JozCount " _
                                                     & "ELSE KolCount " _
                                                & "END " _
                                     & "FROM @tbl " _
                                     & "WHERE row_num = @DECROWNUM " _
                                   & ") > @SELL ) " _
                                & "BEGIN " _
                                & "DECLARE @FE FLOAT " _
                                & "DECLARE @DISCOUNTFE FLOAT " _
                                & "SET @FE = ( SELECT MON / CASE WHEN @Str = N'JOZ' " _
                                                              & "THEN JozCount " _
                                                              & "ELSE KolCount " _
                                                         & "END " _
                                                & "FROM @tbl " _
                                                & "WHERE row_num = @DECROWNUM ) " _
                                & "SET @DISCOUNTFE = ( SELECT DarsadMon / CASE WHEN @Str = N'JOZ' " _
                                                                             & "THEN JozCount " _
                                                                             & "ELSE KolCount " _
                                                                        & "END " _
                                                        & "FROM @tbl " _
                                                        & "WHERE row_num = @DECROWNUM ) " _
                                & "DECLARE @ENDCOUNT FLOAT " _
                                & "IF (@STR = N'JOZ') " _
                                 & "BEGIN " _
                                 & "UPDATE @tbl " _
                                       & "SET KOLCOUNT = KOLCOUNT - (@SELL / (JozCount / KolCount)) " _
                                       & ",JozCount = JozCount - @SELL " _
                                       & "WHERE row_num = @DECROWNUM " _
                                 & "END " _
                                & "ELSE " _
                                   & "BEGIN " _
                                   & "UPDATE @tbl " _
                                   & "SET KolCount = KolCount - @SELL " _
                                   & "WHERE row_num = @DECROWNUM " _
                                   & "END " _
                              & "UPDATE @tbl " _
                               & "SET mON = CASE WHEN @Str = N'JOZ' " _
                                                      & "THEN JozCount " _
                                                      & "ELSE KolCount " _
                                                 & "END " _
                                        & "* @FE " _
                                     & ",DarsadMon = CASE WHEN @Str = N'JOZ' " _
                                                       & "THEN JozCount " _
                                                       & "ELSE KolCount " _
                                                  & "END " _
                                            & "* @DISCOUNTFE " _
                                & "WHERE row_num = @DECROWNUM " _
                                & "SET @SELL = 0 " _
                                & "SET @I = 0 " _
                                & "END " _
                              & "END " _
                                        & "UPDATE @tbl " _
                                        & "SET row_num = ( row_num - ( SELECT TOP (1) row_num - 1 " _
                                                                & "FROM @tbl " _
                                                              & ") ) " _
                                  & "SET @count = 0 " _
                                  & "SET @Mon = 0 " _
                                  & "SET @DarsadMon = 0 " _
                                  & "SET @Row = 0 " _
                                  & "IF ( ( SELECT cOUNT(*) FROM @tbl ) > 0 ) " _
                                    & "BEGIN " _
                                    & "SET @Row = 1 " _
                                    & "END " _
                                 & "SET @I = ( SELECT COUNT(CNT) FROM @tbl ) " _
                                 & "WHILE @count < @co  " _
                                       & "AND @Row > 0 " _
                                        & "BEGIN " _
                                        & "SET @Tmpcount = ( SELECT ISNULL(CASE " _
                                                                       & "WHEN @Str = N'JOZ' " _
                                                                       & "THEN JozCount " _
                                                                       & "ELSE KolCount " _
                                                                 & "END, " _
                                                        & "0) " _
                                       & "FROM @tbl " _
                                       & "WHERE row_num = @Row " _
                                     & ") " _
                                & "IF ((@Tmpcount + @count) <= @co) " _
                                 & "BEGIN " _
                                & "SET @count = @count + @Tmpcount " _
                                & "SET @Mon = @Mon + ( SELECT Mon " _
                                                & "FROM @tbl " _
                                                & "WHERE row_num = @Row " _
                                    & ") " _
                                & "SET @DarsadMon = @DarsadMon + ( SELECT DarsadMon " _
                                                          & "FROM @tbl " _
                                                          & "WHERE row_num = @Row " _
                                    & ") " _
                                & "SET @Row = @Row + 1 " _
                                & "IF (@Row = @I + 1) " _
                                 & "BEGIN " _
                                 & "SET @ROW = 0 " _
                                 & "END " _
                               & " END " _
                                & "ELSE IF ((@Tmpcount + @count) > @co) " _
                                  & "BEGIN " _
                                 & "SET @TmpDiff = (@co - @count) " _
                                 & "SET @count = @count + @TmpDiff " _
                                 & "SET @Mon = @Mon + ( ( @TmpDiff * ( SELECT Mon " _
                                                                & "FROM @tbl " _
                                                                & "WHERE row_num = @Row " _
                                     & " ) ) " _
                                     & "/ @Tmpcount) " _
                                 & "SET @DarsadMon = @DarsadMon " _
                                     & "+ CASE WHEN ( SELECT Mon " _
                                                   & "FROM @tbl " _
                                                   & "WHERE row_num = @Row ) = 0 " _
                                          & "THEN 0 " _
                                          & "ELSE ( ( ( @TmpDiff * ( SELECT Mon " _
                                              & "FROM @tbl " _
                                              & "WHERE row_num = @Row " _
                                      & ") ) / @Tmpcount) * ( SELECT DarsadMon " _
                                                                & "FROM @tbl " _
                                                                & "WHERE row_num = @Row " _
                                      & ") / ( SELECT Mon " _
                                                       & "FROM @tbl " _
                                                       & "WHERE row_num = @Row " _
                                              & ") ) " _
                                 & "END " _
                                & "SET @Row = @Row + 1 " _
                                & "END " _
                               & "END " _
                               & "SET @Result = ( CASE WHEN ( @count = 0 " _
                                                  & "OR @Mon = 0 " _
                                                & ") THEN 0 " _
                                                & "ELSE ISNULL(ROUND(( CASE WHEN @discount = 'False' " _
                                                                          & "THEN @Mon " _
                                                                          & "ELSE @Mon - @DarsadMon " _
                                                                     & "END ) " _
                                                                           & "/ @count, " _
                                                                           & "4 ), " _
                                                                & "0) " _
                                           & "END ) " _
                    & "END " _
                    & "ELSE IF @co < 0 " _
                    & "BEGIN " _
                    & "SET @Result = ( SELECT ISNULL(ROUND(( CASE WHEN @discount = 'False' " _
                                                               & "THEN Mon " _
                                                               & "ELSE Mon - DarsadMon " _
                                                          & "END ) " _
                                                              & "/ ( CASE WHEN @Str = N'JOZ' " _
                                                                        & "THEN ( CASE WHEN JozCount = 0 " _
                                                                                      & "THEN 1 " _
                                                                                      & "ELSE JozCount " _
                                                                                 & "END ) " _
                                                                        & "ELSE ( CASE WHEN KolCount = 0 " _
                                                                                      & "THEN 1 " _
                                                                                      & "ELSE KolCount " _
                                                                                 & "END ) " _
                                                                   & "END ), " _
                                                         & "4), " _
                                           & "0) AS EndCostKala " _
                                 & "FROM ( SELECT ISNULL(SUM(KolCount), 0) AS KolCount " _
                                             & ",ISNULL(SUM(JozCount), 0) AS JozCount " _
                                             & ",ISNULL(SUM(Mon), 0) AS Mon " _
                                             & ",ISNULL(SUM(DarsadMon), 0) AS DarsadMon " _
                                 & "FROM ( SELECT TOP 1 KolCount, " _
                                             & "JozCount, " _
                                             & "Mon, " _
                                             & "DarsadMon " _
                                 & "FROM ( SELECT KolCount " _
                                             & ",JozCount " _
                                             & ",DarsadMon " _
                                             & ",KalaFactorBuy.Mon + ( KalaFactorBuy.Mon " _
                                               & "* ( SELECT ISNULL(SUM(Mon), 0) " _
                                                      & "FROM ListFactorCharge " _
                                                      & "INNER JOIN KalaFactorCharge " _
                                                      & "ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " _
                                                      & "WHERE ListFactorCharge.IdFactor = ListFactorBuy.IdFactor " _
                                                            & "AND ListFactorCharge.Activ = 1 ) ) " _
                                                       & "/ ( ( SELECT ISNULL(SUM(Mon), 0) " _
                                                                & "FROM KalaFactorBuy " _
                                                                & "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                                                      & "AND KalaFactorBuy.Activ = 1 ) ) " _
                                                              & "AS Mon " _
                                                       & ",D_date " _
                                       & "FROM KalaFactorBuy " _
                                       & "INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " _
                                       & "WHERE ( Stat = 0 " _
                                                 & "AND ListFactorBuy.Activ = 1 " _
                                                 & "AND Mon > 0 " _
                                                 & "AND IdKala = @Idkala ) " _
                                    & "UNION ALL " _
                                    & "SELECT Count_Kol AS KolCount " _
                                          & ",Count_Joz AS JozCount " _
                                          & ",DarsadMon = 0 " _
                                          & ",Mon " _
                                          & ",D_date " _
                                    & "FROM Define_PrimaryKala " _
                                    & "WHERE ( Mon > 0 AND IdKala = @Idkala ) " _
                                & ") AS CostKala " _
                                & "ORDER BY D_date DESC ) AS Edata ) AS E2Data ) " _
                     & "END " _
                     & "ELSE IF @co = 0 " _
                     & "BEGIN " _
                     & "SET @Result = 0 " _
                 & "END " _
                & "SELECT NAM = CASE WHEN idpeople = 0 THEN N'موجودي اول دوره' ELSE ( SELECT nam FROM Define_People WHERE id = idpeople ) END, " _
                          & "d_date, " _
                          & "idfactor, " _
                          & "JozCount, " _
                          & "KolCount, " _
                          & "( (Mon - DarsadMon) / CASE WHEN @Str = N'JOZ' THEN JozCount " _
                                          & "ELSE KolCount END ) AS Fe1, " _
                          & "( (Mon - DarsadMon) / CASE WHEN @Str = N'JOZ' THEN JozCount " _
                                          & "ELSE KolCount END ) AS Fe2, " _
                          & "( (Mon - DarsadMon) / CASE WHEN @Str = N'JOZ' THEN JozCount " _
                                          & "ELSE KolCount END ) AS EndCost " _
                   & "FROM @tbl END"
                    ' The FIFO and weighted-average options both read their lots from
                    ' GetCostChargeFIFOTable, using the parameters bound below. EndCost is the net
                    ' amount (Mon - DarsadMon) per unit of the chosen unit, and NULLIF gives NULL
                    ' for a zero quantity. Rows with T = 1 are dropped. The T ordering is later
                    ' replaced by the grid sort.
                    SqlKala = "Select  " &
                        "NAM = CASE WHEN idpeople = 0 THEN N'موجودي اول دوره' ELSE ( SELECT nam FROM Define_People " & _
                                   "WHERE id = idpeople ) END " & _
                        ", d_date" & _
                        ", idfactor" & _
                        ", JozCount" & _
                        ", KolCount" & _
                        ",( (Mon - DarsadMon) / nullif(CASE WHEN @Str = N'JOZ' THEN JozCount ELSE KolCount " & _
                        "END,0) ) AS EndCost" & _
                        ",FE AS fe2,T FROM ( " & _
                        "SELECT * FROM [dbo].[GetCostChargeFIFOTable] ( @IdKala ,@Co ,@Str , @Dat " & _
                        ",'' " & _
                        ",1 " & _
                        ",  @IdFactor " & _
                        ",1 " & _
                        ",  @Type" & _
                        ",  @FSell   " & _
                        ",0) )" & _
                        "AS EndList where T<>1 order by T desc"

                    ' The FIFO listing does not show the batch column.
                    DGV3.Columns("Cln_Batch").Visible = False
                ElseIf RdoMozon.Checked = True Or (ExpState = 0 And PartNumber = 0) Or TxtBatch.Text = "" Then
                    ' Lists all lots: purchase lines, sales-return lines and opening stock
                    ' (IdFactor = 0 with a fixed name), limited to TOP TxtCount. The counts and
                    ' item id pass through CLng, so non-numeric text throws before any SQL runs
                    ' and ends in the Catch. The INNER JOINs to the invoice header and
                    ' Define_People drop lines that have no matching header or person. The Batch
                    ' column is added at every nesting level under the same condition. All levels
                    ' must agree, or an outer SELECT names a column the inner one lacks.
                    SqlKala = "SELECT TOP " & CLng(TxtCount.Text) & " Nam ,D_date ,IdFactor ,JozCount ,KolCount ,Fe1 ,Fe2 " & _
                    ",EndCost = CASE WHEN MonFac = 0 OR MonCharge = 0  " & _
                    "THEN Fe2 ELSE ROUND(( ( ( ( Fe1 * CASE WHEN JozCount <= 0 " & _
                    "THEN KolCount ELSE JozCount END ) * MonCharge ) / nullif(MonFac,0) ) ) / nullif((CASE WHEN JozCount <= 0 THEN KolCount ELSE JozCount END),0 " & _
                    ") + Fe2, 0) " & _
                    "END " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                    " FROM ( SELECT Nam" & _
                    ",D_date" & _
                    ",IdFactor" & _
                          ",JozCount" & _
                          ",KolCount" & _
                          ",Fe AS Fe1 " & _
                          ",ISNULL(( Fe - ( DarsadMon / nullif( CASE WHEN JozCount > 0 THEN JozCount " & _
                          "ELSE KolCount END,0) ) ), 0) AS Fe2" & _
                          ",( SELECT ISNULL(SUM(Mon), 0) " & _
                          "FROM ListFactorCharge " & _
                          "INNER JOIN KalaFactorCharge ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " & _
                          "WHERE ListFactorCharge.IdFactor = AllK.IdFactor " & _
                          "AND ListFactorCharge.Activ = 1 ) AS MonCharge " & _
                          ",( SELECT ISNULL(SUM(Mon), 0) " & _
                          "FROM KalaFactorBuy " & _
                          "WHERE KalaFactorBuy.IdFactor = AllK.IdFactor ) AS MonFac " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                    " FROM ( SELECT * " & _
                    "FROM ( SELECT KolCount" & _
                          ",JozCount" & _
                          ",Fe " & _
                          ",DarsadMon" & _
                          ",ListKala.IdFactor" & _
                          ",D_date" & _
                          ",Nam " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                    " FROM ( SELECT KalaFactorBuy.KolCount" & _
                                ",KalaFactorBuy.JozCount" & _
                                ",Fe " & _
                                ",DarsadMon" & _
                                ",KalaFactorBuy.IdFactor " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                          "FROM KalaFactorBuy " & _
                          "WHERE KalaFactorBuy.IdKala = " & CLng(Lidkala.Text) & " AND KalaFactorBuy.Activ = 1 ) AS ListKala " & _
                          "INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = ListKala.IdFactor " & _
                          "INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " & _
                    "UNION ALL " & _
                              "SELECT KolCount " & _
                              ",JozCount " & _
                              ",Fe " & _
                              ",DarsadMon " & _
                              ",ListKala2.IdFactor " & _
                              ",D_date " & _
                              ",Nam " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                        "FROM (SELECT KalaFactorBackSell.KolCount" & _
                          ",KalaFactorBackSell.JozCount" & _
                          ",Fe " & _
                          ",DarsadMon" & _
                          ",KalaFactorBackSell.IdFactor" & _
                      ",Batch" & _
                          " FROM KalaFactorBackSell " & _
                          "WHERE KalaFactorBackSell.IdKala = " & CLng(Lidkala.Text) & _
                          " AND KalaFactorBackSell.Activ = 1 ) AS ListKala2 " & _
                          "INNER JOIN ListFactorBackSell ON ListFactorBackSell.IdFactor = ListKala2.IdFactor " & _
                          "INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName " & _
                          "UNION ALL " & _
                              "SELECT Count_Kol AS KolCount " & _
                              ",Count_Joz AS JozCount " & _
                              ",Fe" & _
                              ",DarsadMon = 0" & _
                              ",IdFactor = 0 " & _
                              ",D_date " & _
                              ",Nam = N'موجودي اول دوره' " & IIf(ExpState = 1 Or PartNumber = 1, ",Batch ", "") & _
                        "FROM Define_PrimaryKala " & _
                        "WHERE IdKala = " & CLng(Lidkala.Text) & ") AS EndKala " & _
                    ") AS AllK ) AS AllK2 " & _
                    "ORDER BY D_date ASC"
                    ' The all-lots listing hides the batch column even when Batch is selected.
                    DGV3.Columns("Cln_Batch").Visible = False
                ElseIf RdoVizheh.Checked = True Then
                    ' This branch is reached only when neither FIFO option nor RdoMozon is
                    ' checked, a batch is typed, ExpState or PartNumber is nonzero, and RdoVizheh
                    ' is checked. The item id and TxtCount are pasted into the text after CLng,
                    ' and the batch arrives as @Batch. Fe1 and Fe2 are rounded to 2 places, and
                    ' when MonFac or MonCharge is 0, EndCost is simply Fe2. Example: a grouped Fe
                    ' of 530 with DarsadMon 30 over 5 units gives Fe2 = 500 / 5 = 100.
                    SqlKala = "SELECT Nam" & _
                    ",D_date" & _
                    ",IdFactor" & _
                    ",JozCount" & _
                    ",KolCount" & _
                    ",Fe1" & _
                    ",Fe2" & _
                    ",EndCost = CASE WHEN MonFac = 0  " & _
                    "OR MonCharge = 0 THEN Fe2 " & _
             "ELSE ROUND(( ( ( ( Fe1 * CASE WHEN JozCount <= 0 THEN KolCount ELSE JozCount END ) * MonCharge ) / nullif(MonFac,0) ) ) / nullif(( CASE WHEN JozCount <= 0 THEN KolCount " & _
             "ELSE JozCount END ) + Fe2,0), 0) END" & _
             ",Batch " & _
             "FROM (select top " & CLng(TxtCount.Text) & " * from " & _
        "(select KolCount,JozCount " & _
        ",round((fe)/nullif(case when JozCount>0 then JozCount else KolCount end,0),2) as Fe1 " & _
       ",round((fe-DarsadMon)/nullif(case when JozCount>0 then JozCount else KolCount end,0),2) as Fe2  ,DarsadMon, IdFactor ,D_date,Nam " & _
       ",Batch,MonCharge,MonFac from " & _
     "( SELECT sum(KolCount) as KolCount,sum(JozCount) as JozCount " & _
       ",sum(fe*(case when JozCount>0 then JozCount else KolCount end)) As Fe " & _
       ",sum(DarsadMon) as DarsadMon, IdFactor " & _
       ",D_date,Nam" & _
       ",( SELECT ISNULL(SUM(Mon), 0) " & _
         "FROM ListFactorCharge " & _
         "INNER JOIN KalaFactorCharge ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " & _
         "WHERE ListFactorCharge.IdFactor = EndKala.IdFactor " & _
         "AND ListFactorCharge.Activ = 1 ) AS MonCharge" & _
       ",( SELECT ISNULL(SUM(Mon), 0) " & _
         "FROM KalaFactorBuy " & _
         "WHERE KalaFactorBuy.IdFactor = EndKala.IdFactor ) AS MonFac" & _
       ",Batch " & _
     "FROM ( SELECT " & _
      "KolCount,JozCount,Fe,DarsadMon,ListKala.IdFactor,D_date,Nam,Batch  " & _
            "FROM ( " & _
                "SELECT KalaFactorBuy.KolCount" & _
                ",KalaFactorBuy.JozCount" & _
                ",Fe " & _
                ",DarsadMon" & _
                ",KalaFactorBuy.IdFactor,Batch " & _
                "FROM KalaFactorBuy where KalaFactorBuy.IdKala = " & CLng(Lidkala.Text) & " AND KalaFactorBuy.Batch = @Batch " & _
                             "AND KalaFactorBuy.Activ = 1 ) AS ListKala " & _
                             "INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = ListKala.IdFactor " & _
                             "INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " & _
                             "UNION ALL " & _
                             "SELECT KolCount " & _
                              ",JozCount " & _
                              ",Fe " & _
                              ",DarsadMon " & _
                              ",ListKala.IdFactor " & _
                              ",D_date " & _
                              ",Nam " & _
                              ",Batch " & _
                        "FROM ( " & _
                               " SELECT " & _
                                            "KalaFactorBackSell.KolCount" & _
                                            ",KalaFactorBackSell.JozCount" & _
                                            ",Fe " & _
                                            ",DarsadMon" & _
                                            ",KalaFactorBackSell.IdFactor" & _
                                            ",Batch" & _
                                   " FROM KalaFactorBackSell" & _
                                   " WHERE KalaFactorBackSell.IdKala = " & CLng(Lidkala.Text) & "  AND KalaFactorBackSell.Batch = @Batch " & _
                                       "AND KalaFactorBackSell.Activ = 1" & _
                          " ) AS ListKala " & _
                          " INNER JOIN ListFactorBackSell ON ListFactorBackSell.IdFactor = ListKala.IdFactor " & _
                          " INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName" & _
                          " UNION ALL" & _
                              " SELECT" & _
                                     " Count_Kol AS KolCount " & _
                                     ",Count_Joz AS JozCount " & _
                                     ",Fe" & _
                                     ",DarsadMon = 0" & _
                                     ",IdFactor = 0 " & _
                                     ",D_date " & _
                                     ",Nam = N'موجودي اول دوره' " & _
                                     ",Batch " & _
                        "FROM Define_PrimaryKala " & _
                        "WHERE IdKala = " & CLng(Lidkala.Text) & " AND Batch = @Batch " & _
                    ") AS EndKala " & _
                    "group by IdFactor ,D_date ,Nam ,Batch ) as List ) as List1 ) AS AllK2" & _
                    " ORDER BY D_date DESC"
                    ' Single-batch listing: purchase lines and opening stock for this item whose
                    ' Batch equals @Batch, without sales-return lines. Rows are grouped per
                    ' invoice, date, name and batch. Fe is multiplied by quantity before summing
                    ' and divided back afterwards, which gives a quantity-weighted unit price.
                    ' Example: 2 units at 100 and 3 at 110 in one invoice give Fe = 530 and Fe1 =
                    ' 530 / 5 = 106.
                    SqlKala = "SELECT Nam,D_date" & _
                                ",IdFactor,JozCount,KolCount,Fe1,Fe2" & _
                                ",EndCost = CASE WHEN MonFac = 0 OR MonCharge = 0 THEN Fe2 " & _
                                "ELSE ROUND(( ( ( ( Fe1 * CASE WHEN JozCount <= 0 THEN KolCount ELSE JozCount END ) * MonCharge ) / nullif(MonFac,0) ) ) /" & _
                                           " nullif(( CASE WHEN JozCount <= 0 THEN KolCount ELSE JozCount END ),0) + Fe2, 0) " & _
                                "END,Batch FROM (select top " & CLng(TxtCount.Text) & " * from " & _
                                "(select KolCount,JozCount ,round((fe)/nullif(case when JozCount>0 then JozCount else KolCount end,0),2) as Fe1 " & _
                                ",round((fe-DarsadMon)/nullif(case when JozCount>0 then JozCount else KolCount end,0),2) as Fe2,DarsadMon, IdFactor ,D_date ,Nam" & _
                                ",Batch,MonCharge,MonFac" & _
                                " from (" & _
                                " SELECT sum(KolCount) as KolCount" & _
                                ",sum(JozCount) as JozCount" & _
                                ",sum(fe*(case when JozCount>0 then JozCount else KolCount end)) As Fe" & _
                                ",sum(DarsadMon) as DarsadMon, IdFactor" & _
                                ",D_date,Nam" & _
                                ",( SELECT ISNULL(SUM(Mon), 0) " & _
                                  "FROM ListFactorCharge " & _
                                  "INNER JOIN KalaFactorCharge " & _
                                  "ON ListFactorCharge.Id = KalaFactorCharge.IdSanad " & _
                                  "WHERE ListFactorCharge.IdFactor = EndKala.IdFactor " & _
                                  "AND ListFactorCharge.Activ = 1 ) AS MonCharge" & _
                                ",( SELECT ISNULL(SUM(Mon), 0) " & _
                                  "FROM KalaFactorBuy " & _
                                  "WHERE KalaFactorBuy.IdFactor = EndKala.IdFactor ) AS MonFac" & _
                                ",Batch FROM ( SELECT  KolCount,JozCount,Fe,DarsadMon,ListKala.IdFactor,D_date,Nam,Batch  FROM ( SELECT KalaFactorBuy.KolCount,KalaFactorBuy.JozCount,Fe" & _
                " ,DarsadMon,KalaFactorBuy.IdFactor,Batch FROM KalaFactorBuy where KalaFactorBuy.IdKala = " & CLng(Lidkala.Text) _
                                & " AND KalaFactorBuy.Batch = @Batch AND KalaFactorBuy.Activ = 1 ) AS ListKala INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = ListKala.IdFactor " & _
                                " INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " & _
                                "UNION ALL SELECT Count_Kol AS KolCount ,Count_Joz AS JozCount" & _
                                " ,Fe,DarsadMon = 0" & _
                                " ,IdFactor = 0 ,D_date,Nam = N'موجودي اول دوره',Batch" & _
                                " FROM Define_PrimaryKala where IdKala = " & CLng(Lidkala.Text) & " AND Batch = @Batch ) AS EndKala" & _
                                " group by IdFactor ,D_date ,Nam ,Batch ) as List ) as List1 ) AS AllK2" & _
                                 " ORDER BY D_date Desc"

                    ' Batch is shown only for the single-batch listing.
                    DGV3.Columns("Cln_Batch").Visible = True
                End If


                ' Clear works on the DataSet created at the top of this call, so it finds nothing
                ' to remove. Fill below then adds the result as the DataSet's first table.
                tableKala.Clear()
                ' DaKala still holds the adapter created at the top, which has no command. It is
                ' disposed before the variable is set to the adapter built from SqlKala.
                If DaKala IsNot Nothing Then DaKala.Dispose()
                ' A new adapter is built on every call, so it carries only this call's parameters.
                ' On the FIFO path the function receives seven bound values and four constants, in
                ' the order @IdKala, @Co, @Str, @Dat, '', 1, @IdFactor, 1, @Type, @FSell, 0. An
                ' argument added to the function must therefore go into both the query text and
                ' this binding.
                DaKala = New SqlDataAdapter(SqlKala, DataSource)
                ' @Batch is added in every branch. Only the batch queries reference it; the other
                ' query texts carry it unused.
                DaKala.SelectCommand.Parameters.AddWithValue("@Batch", TxtBatch.Text)
                ' The FIFO parameters are bound only for the function call. The other queries put
                ' the item id directly into the text.
                If RdoFifo.Checked = True Or RdoFifoWMA.Checked = True Then
                    ' AddWithValue takes each SQL type from the .NET value it is given. The id and
                    ' the counts go as whatever type their fields hold, while str and dat pass
                    ' through CStr and always go as strings.
                    DaKala.SelectCommand.Parameters.AddWithValue("@IdKala", FifoCostKalaArray(0).idkala)
                    DaKala.SelectCommand.Parameters.AddWithValue("@Co", FifoCostKalaArray(0).co)
                    DaKala.SelectCommand.Parameters.AddWithValue("@Str", CStr(FifoCostKalaArray(0).str))
                    DaKala.SelectCommand.Parameters.AddWithValue("@Dat", CStr(FifoCostKalaArray(0).dat))
                    ' IdFactor is the latest sale invoice found above, or 0 when the item has no
                    ' sale. It goes to the function together with @Type, which is always 0 here.
                    DaKala.SelectCommand.Parameters.AddWithValue("@IdFactor", FifoCostKalaArray(0).IdFactor)
                    DaKala.SelectCommand.Parameters.AddWithValue("@Type", FifoCostKalaArray(0).type)
                    DaKala.SelectCommand.Parameters.AddWithValue("@FSell", FifoCostKalaArray(0).FSELL)
                End If
                ' If Fill fails, the call ends in the Catch after Cln_Batch's visibility has
                ' already been set for the new layout, while DGV3 still shows the previous rows. A
                ' common cause is a nested level that lacks a column an outer SELECT names.
                DaKala.Fill(tableKala)
                ' With AutoGenerateColumns off, only the grid's own columns appear. The loop below
                ' reads cells by those column names: Cln_Joz1, Cln_Kol1, Cln_EndFe1 and Cln_Sell1.
                DGV3.AutoGenerateColumns = False
                ' A bound column fills only when its DataPropertyName matches a column name in the
                ' result. A result column that no grid column binds stays out of view, and a grid
                ' column whose name is not in the result shows empty cells.
                DGV3.DataSource = tableKala.Tables(0)
                ' Sorting the grid by its first column replaces the query's ORDER BY. The stock
                ' loop below walks rows in this grid order, so changing the sort column changes
                ' which lots are used up first.
                DGV3.Sort(DGV3.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                ' With no rows, both averages show 0 and the method stops before the loop.
                If Not DGV3.RowCount > 0 Then
                    ' Setting Text to 0 relies on VB's implicit conversion of the integer to the
                    ' string "0". The grid stays bound to the empty table.
                    Tallmonw.Text = 0
                    Tallmonk.Text = 0
                    Exit Sub
                End If
                ' TotalFee sums quantity times Cln_EndFe1, and TotalSell sums quantity times
                ' Cln_Sell1, over the stock the loop covers. Both start at 0, so when the loop
                ' covers nothing both labels end at 0.
                Dim TotalFee As Double = 0
                Dim TotalSell As Double = 0
                Dim TotalMonET As Double = 0
                ' EndCount starts at co and goes down lot by lot. Each row is compared in its own
                ' unit, so when Joz rows and Kol rows are mixed, EndCount is reduced in different
                ' units for different rows.
                Dim EndCount As Double = FifoCostKalaArray(0).co
                Dim EFEE As Double = 0
                ' Spread the on-hand quantity over the lots in grid order. Each lot contributes
                ' the smaller of the remaining quantity and its own quantity, at its EndFe1 cost
                ' and Sell1 price. Example: with 5 on hand and lots of 3 at 100 and 4 at 120,
                ' TotalFee = 3*100 + 2*120 = 540, which is shown below as 540 / 5 = 108.
                For i As Integer = 0 To DGV3.RowCount - 1
                    ' Each lot is measured in Joz units when its Joz count is positive and in Kol
                    ' units otherwise. This choice is made per row, independent of Dk_Kala.
                    If DGV3.Item("Cln_Joz1", i).Value > 0 Then
                        ' Once EndCount reaches zero, the remaining rows add nothing. A zero or
                        ' negative on-hand quantity adds nothing at all.
                        If EndCount > 0 Then
                            ' When more stock remains than this lot holds, the whole lot is
                            ' counted at its price and the lot's size comes off EndCount. Example:
                            ' EndCount 7 and a lot of 3 at EndFe1 100 add 300 and leave 4.
                            If EndCount > DGV3.Item("Cln_Joz1", i).Value Then
                                TotalFee += DGV3.Item("Cln_Joz1", i).Value * DGV3.Item("Cln_EndFe1", i).Value
                                ' The sale price is added over the same quantity as the cost, so
                                ' Tallmonk averages Sell1 over exactly the lots that Tallmonw
                                ' averages EndFe1 over.
                                TotalSell += DGV3.Item("Cln_Joz1", i).Value * DGV3.Item("Cln_Sell1", i).Value
                                EndCount -= DGV3.Item("Cln_Joz1", i).Value
                            ElseIf EndCount = DGV3.Item("Cln_Joz1", i).Value Then
                                ' An exact match counts the full lot and brings EndCount to 0, so
                                ' the rows after it add nothing. Example: EndCount 4 and a lot of
                                ' 4 at 120 add 480.
                                TotalFee += EndCount * DGV3.Item("Cln_EndFe1", i).Value
                                TotalSell += EndCount * DGV3.Item("Cln_Sell1", i).Value
                                EndCount -= DGV3.Item("Cln_Joz1", i).Value
                            ElseIf EndCount < DGV3.Item("Cln_Joz1", i).Value Then
                                ' A lot larger than the remaining stock contributes only the
                                ' remaining part. Example: EndCount 2 against a lot of 4 at 120
                                ' adds 240 to TotalFee.
                                TotalFee += EndCount * DGV3.Item("Cln_EndFe1", i).Value
                                TotalSell += EndCount * DGV3.Item("Cln_Sell1", i).Value
                                ' Setting EndCount to 0, instead of subtracting the lot's size,
                                ' keeps it from going negative, so the EndCount > 0 test skips
                                ' every later row.
                                EndCount = 0
                            End If
                        End If
                    Else
                        ' The Kol branch repeats the three cases with Cln_Kol1 as the lot size. It
                        ' is also taken when Cln_Joz1 is 0 or negative. Example: a row with Joz 0
                        ' and Kol 2 at 500, with EndCount 5, adds 1000 and leaves 3.
                        If EndCount > 0 Then
                            If EndCount > DGV3.Item("Cln_Kol1", i).Value Then
                                TotalFee += DGV3.Item("Cln_Kol1", i).Value * DGV3.Item("Cln_EndFe1", i).Value
                                TotalSell += DGV3.Item("Cln_Kol1", i).Value * DGV3.Item("Cln_Sell1", i).Value
                                EndCount -= DGV3.Item("Cln_Kol1", i).Value

                            ElseIf EndCount = DGV3.Item("Cln_Kol1", i).Value Then
                                ' An exact Kol match uses the full lot and leaves EndCount at 0.
                                TotalFee += EndCount * DGV3.Item("Cln_EndFe1", i).Value
                                TotalSell += EndCount * DGV3.Item("Cln_Sell1", i).Value
                                EndCount -= DGV3.Item("Cln_Kol1", i).Value
                            ElseIf EndCount < DGV3.Item("Cln_Kol1", i).Value Then
                                ' Only the remaining Kol quantity is priced, and EndCount is set
                                ' to 0 so that later rows add nothing.
                                TotalFee += EndCount * DGV3.Item("Cln_EndFe1", i).Value
                                TotalSell += EndCount * DGV3.Item("Cln_Sell1", i).Value
                                EndCount = 0
                            End If
                        End If
                    End If
                Next
                ' TotalFee can only be positive when co was positive, so this division never sees
                ' a zero quantity. With a single row, that row's cost is shown directly. The
                ' "###,###" format rounds to a whole number with thousands separators.
                If TotalFee > 0 Then
                    ' The divisor is co itself, not the quantity the loop covered. Example: co 10
                    ' with lots of 3 at 100 and 4 at 120 gives TotalFee 780, and the label shows
                    ' 78.
                    If Not DGV3.Rows.Count = 1 Then
                        ' An average below 0.5 rounds to zero and, because the pattern has no 0
                        ' placeholder, shows as an empty label instead of 0.
                        Tallmonw.Text = Format(CDbl(TotalFee / FifoCostKalaArray(0).co), "###,###")
                    Else
                        ' Rows.Count gives the same number as RowCount here. With one row the
                        ' label shows that row's EndFe1 whatever co is. Example: co 10 and a
                        ' single lot of 4 at 120 show 120, where the division would give 48.
                        Tallmonw.Text = Format(CDbl(DGV3.Item("Cln_EndFe1", 0).Value), "###,###")
                    End If
                Else
                    ' Reached whenever TotalFee is not positive: co of zero or less, or lots whose
                    ' costs over the covered stock add up to zero or less.
                    Tallmonw.Text = 0
                End If
                ' Same rule as the cost average: TotalSell is positive only when co was positive,
                ' and a single row shows its own sale price.
                If TotalSell > 0 Then
                    If Not DGV3.Rows.Count = 1 Then
                        ' The sale average uses the same divisor co. Example: co 10 with 3 at
                        ' Sell1 150 and 4 at Sell1 160 gives 1090 / 10, shown as 109.
                        Tallmonk.Text = Format(CDbl(TotalSell / FifoCostKalaArray(0).co), "###,###")
                    Else
                        ' With one row the row's own Sell1 is shown, whatever part of it the stock
                        ' covers.
                        Tallmonk.Text = Format(CDbl(DGV3.Item("Cln_Sell1", 0).Value), "###,###")
                    End If
                Else
                    ' Reached when co is not positive or the covered Sell1 amounts add up to zero
                    ' or less, which is the same rule the cost label follows.
                    Tallmonk.Text = 0
                End If
            End If
        Catch ex As Exception
            ' Any failure is reported through GetError with its stack trace. The grid and labels
            ' stay as they were at the point of failure.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfileKala", "GetFactor")
        End Try
    End Sub
#End Region
End Class
