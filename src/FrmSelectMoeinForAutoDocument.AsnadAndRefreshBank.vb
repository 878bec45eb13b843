Imports System.Data.SqlClient
Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits System.Windows.Forms.Form

#Region "ADD ITEM ASNAD"
    ''' <summary>
    ''' Builds the voucher query for one cheque state change. IdChk is a Chk_State AutoId, not a
    ''' cheque Id, and every subquery looks the cheque Id up from it.
    ''' </summary>
    Private Sub Asnad(ByVal IdChk As Long)
        ' strQuery is built as a UNION ALL of nine SELECTs, one per account source: the box and
        ' bank accounts named in Sanad_ChangeChk, the Define_Coding rows for RefrenceOSUL,
        ' RefrenceMeaZar, RefrenceKarZar, RefrenceBabat and RefrenceMOALLAGH, and two people
        ' accounts from Chk_Id. Each SELECT gives the same nine columns, which is what lets
        ' laststatusPre be spliced between two of them. Every branch is emitted for every status.
        ' The outer WHERE keeps only rows with a MoeinName and a positive MonBed or MonBes, dated
        ' on or after the period start, ordered by MonBes then MonBed, so lines with no credit
        ' come first.
        Dim MonBank As Long = 0
        ' The amounts are SQL variables set at the top of the text. @MON is the cheque's MoneyChk,
        ' and @MONBank and @MONBox are the mon of the Moein_Bank or Moein_Box row that
        ' Sanad_ChangeChk names for the cheque. When that row or column is missing, the variable
        ' is NULL, the CASE yields NULL, and the line fails the MonBed > 0 OR MonBes > 0 test, so
        ' it disappears instead of showing 0. Example: status 2 with MoneyChk 8,000,000 debits the
        ' RefrenceOSUL line and credits the Current_IdPeople branch by 8,000,000 each; every other
        ' branch yields zeros and is dropped.
        Dim MonBox As Long = 0

        ' These values are matched against Define_Coding.refrence in the query. A value with no
        ' Define_Coding row gives a NULL MoeinName, and its line is filtered out.
        Dim RefrenceBabat As Long = 103001
        ' RefrenceBabat above and RefrenceOSUL are fixed and do not use GetDefaultRefrence. The
        ' RefrenceOSUL branch debits @MON for statuses 2, 11, 14, 17, 20, 24 and 25. It credits
        ' @MON for 0, 3, 4, 15, 16 and 23, and for 18 only when laststate is not 4. Example:
        ' status 3 (a state-2 row of type 1/1 whose previous row is not state 1 or 4 of type 1/1)
        ' with MoneyChk 5,000,000 gives two lines. The IdPeople branch debits 5,000,000 and this
        ' branch credits 5,000,000. STATE here is 1 for status 12 too, but 12 has no amount on
        ' this branch, so that row is filtered out.
        Dim RefrenceOSUL As Long = 103002
        ' GetDefaultRefrence returns 0 when no default is set for this StateSanad, and then the
        ' fixed reference is used. Example: 0 gives 1001001, while 5003 gives 5003. The function
        ' is called twice per reference.
        Dim RefrenceMeaZar As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 0) = 0, 1001001,
                                         PublicFunction.GetDefaultRefrence(StateSanad, 0))
        ' Same rule with index 1 and the fallback 1002001.
        Dim RefrenceKarZar As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 1) = 0, 1002001,
                                         PublicFunction.GetDefaultRefrence(StateSanad, 1))
        ' Like RefrenceBabat and RefrenceOSUL, this reference is fixed. Its branch debits @MON for
        ' statuses 7, 8 and 19 and credits it for 21 and 23. The RefrenceBabat branch debits for 4
        ' and 16, and for 18 when laststate is not 4, and credits for 5, 12, 13, 20, 24 and 25.
        ' RefrenceMeaZar only debits, for 6, and RefrenceKarZar only credits, for 9. The
        ' RefrenceKarZar branch's STATE is 1 for every status but 9, yet those rows carry no
        ' amount and the outer filter drops them.
        Dim RefrenceMOALLAGH As Long = 302

        ' Every amount and every line choice in strQuery is keyed on this code through @Stat.
        Dim status As Long
        ' The connection is opened only when it is not already open and is closed after each
        ' query, so it ends up closed even if a caller had it open.
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        ' The b subquery takes the two newest Chk_State rows of the same cheque with AutoId up to
        ' IdChk, newest first, and keeps row number 2, the row just before IdChk. PrSt reads the
        ' Current_State of that same previous row, with NULL made 0. Example: rows 40, 52 and 61
        ' with IdChk 61 give b and PrSt from row 52. IdChk is a Long, so it is written into the
        ' SQL as a plain integer. The period start is the D_date of the active ListsanadDouble row
        ' with StatusOnBalanceSheet 0, or SettingProgram.startdate when that date is NULL.
        Try
            ' The CASE returns the first WHEN that matches, so the order settles overlaps. A state-0
            ' cheque of type 10/10 whose PrSt is 0 gets 0 before the later test on the b columns that
            ' gives 19 is reached. State 2 of type 1/1 after a state-4 row gets 12 before the plain
            ' state-2 test gives 3. Moving a WHEN changes which voucher lines are built.
            ' A cheque's first state row has no row before it (no b row), so its NULL PrSt counts as 0.
            Using cmdState As New SqlCommand("SELECT St = CASE 
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 0
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	AND ISNULL(PrSt, 0) = 0
	THEN 0
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	AND PrSt = 1
	THEN 23
WHEN chk_state.Current_State = 3
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 6
WHEN chk_state.Current_State = 2
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	THEN 7
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	THEN 8
WHEN chk_state.Current_State = 3
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	THEN 9
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 10
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 11
	AND Chk_Get_Pay.Type_Chk = 11
	THEN 8
WHEN chk_state.Current_State = 2
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 11
WHEN Chk_State.Current_State = 2
	AND Current_Type_Chk = 1
	AND Type_Chk = 1
	AND b.preCurrent_State = 4
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 12
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 4
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 13
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 2
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 15
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 2
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 14
WHEN chk_state.Current_State = 4
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 2
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 16
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND ISNULL(PrSt, 0) = 0
	THEN 2
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND PrSt = 1
	THEN 24
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND PrSt = 4
	THEN 25
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 1
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 17
WHEN chk_state.Current_State = 2
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 1
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 18
WHEN chk_state.Current_State = 4
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 4
WHEN chk_state.Current_State = 2
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 3
WHEN chk_state.Current_State = 1
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	THEN 5
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	AND b.preCurrent_State = 1
	AND b.preCurrent_Type_Chk = 10
	AND b.preType_Chk = 10
	THEN 19
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 1
	AND Chk_Get_Pay.Type_Chk = 1
	AND b.preCurrent_State = 4
	AND b.preCurrent_Type_Chk = 1
	AND b.preType_Chk = 1
	THEN 20
WHEN chk_state.Current_State = 0
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	AND b.preCurrent_State = 1
	AND b.preCurrent_Type_Chk = 10
	AND b.preType_Chk = 10
	THEN 21
WHEN chk_state.Current_State = 2
	AND Chk_Get_Pay.Current_Type_Chk = 10
	AND Chk_Get_Pay.Type_Chk = 10
	AND b.preCurrent_State = 1
	AND b.preCurrent_Type_Chk = 10
	AND b.preType_Chk = 10
	THEN 22
END
FROM chk_state
INNER JOIN Chk_Get_Pay ON Chk_Get_Pay.ID = chk_state.Id
LEFT JOIN (
	SELECT Current_State AS preCurrent_State
		,Current_Type_Chk AS preCurrent_Type_Chk
		,Id AS preId
		,Type_Chk AS preType_Chk
        ,( SELECT isnull(current_state,0) FROM chk_state
WHERE autoid = (SELECT max(autoid) FROM Chk_State WHERE id=(SELECT Id FROM chk_state WHERE AutoId=" & IdChk & ") AND AutoId<" & IdChk & ") ) AS PrSt
	FROM (
		SELECT TOP 2 Type_Chk
			,chk_state.Id
            ,Chk_State.Current_State
			,Current_Type_Chk
			,Row_Number() OVER (
				ORDER BY autoid DESC
				) AS rownum
		FROM Chk_State
		INNER JOIN Chk_Get_Pay ON Chk_Get_Pay.ID = Chk_State.Id
		WHERE chk_state.id = (
				SELECT id
				FROM chk_state
				WHERE autoid = " & IdChk & "
				)
			AND Chk_State.AutoId <= " & IdChk & "
		ORDER BY Chk_State.AutoId DESC
		) AS tbl
	WHERE rownum = 2
	) b ON b.preId = chk_state.Id
WHERE autoid = " & IdChk & "
AND chk_state.d_date >= (select m=CASE when (select D_date from ListsanadDouble where  StatusOnBalanceSheet=0 and active=1) is null then (select top 1 startdate from SettingProgram )  ELSE (select D_date from ListsanadDouble where  StatusOnBalanceSheet=0 and active=1) END)", ConectionBank)
                ' No row at all, as when IdChk does not exist or its date falls before the period
                ' start, gives Nothing, and status becomes 0, the same code as transition 0. A row
                ' that matches no WHEN gives DBNull, which the conversion to Long rejects, so the
                ' exception reaches the Catch in RefreshBank when called from there.
                status = cmdState.ExecuteScalar
            End Using
        Finally
            ' Closed here before the status-18 lookup below, which opens it again.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try

        ' A single space keeps the concatenation valid when no extra UNION branch is needed.
        Dim laststatusPre As String = " "
        ' -1 means the value was not looked up. It is only read together with status = 18, so the
        ' IIf tests in the query stay false for every other status.
        Dim laststate As Integer = -1
        ' Only transition 18 needs the earlier history. laststate gets the state two rows before
        ' IdChk, and laststatusPre pulls in the lines of the voucher posted for the previous row.
        If status = 18 Then
            ' Status 18 comes only from a state-2 row of type 1/1 whose previous row is state 1 of
            ' type 1/1. For it, the box and bank branches credit @MONBox and @MONBank, the
            ' IdPeople branch debits @MON with STATE 1, and laststatusPre credits back the earlier
            ' voucher's debits. When laststate is not 4, the IIf texts add a credit of @MON on
            ' RefrenceOSUL and a debit of @MON on RefrenceBabat. When it is 4, both stay 0 and
            ' drop out. The Finally above closed the connection, so it is opened again here.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The innermost part finds the row before IdChk, the highest AutoId below it for the
            ' same Id. The outer part reads the newest row of that cheque below that one. Example:
            ' rows with AutoId 40, 52 and 61 and IdChk 61 give the previous row 52, and
            ' current_state is read from 40.
            Using cmdLast As New SqlCommand("select current_state from Chk_State where AutoId=" &
                                        "(select max(autoid) from Chk_State where Id=" &
                                        "(select id from Chk_State where AutoId=" &
                                        "(select max(autoid) from Chk_State where Id=" &
                                        "(select id from Chk_State where AutoId=" & IdChk & ")" &
                                        " and AutoId<" & IdChk & "))" &
                                        " and AutoId<(select max(autoid) from Chk_State where Id=" &
                                        "(select id from Chk_State where AutoId=" & IdChk & ")" &
                                        " and AutoId<" & IdChk & "))", ConectionBank)
                ' When no row exists two steps back, Nothing converts to 0, which counts as not 4
                ' and so adds the @stat = 18 branches.
                laststate = cmdLast.ExecuteScalar
            End Using
            ' Closing straight after the lookup means Asnad leaves the connection closed on the
            ' status-18 path as well as on the other path. The Turning test in laststatusPre uses
            ' the same previous-row AutoId that cmdLast steps back from.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Copies every debit line (Bed > 0) of the type-26 voucher whose Turning is the
            ' previous state row. It moves Bed into the credit column with a debit of 0, so that
            ' voucher's debits are credited back here. The leading Union All lets the text sit
            ' between two complete SELECTs inside the union.
            laststatusPre = " Union All select Refrence ,moeinName ,Idmoein ,IdTafsil ,tafsilname ,0 AS monbed ,Bed AS monbes ,ArticleDesc as disc ,0 AS [STATE] from ListsanadDouble inner join itemsanaddouble on itemsanaddouble.IdListSanad=ListsanadDouble.IdManualSanad where SanadType=26 and ListsanadDouble.Turning=" &
                            "(select max(autoid) from Chk_State where Id=" &
                                        "(select id from Chk_State where AutoId=" & IdChk & ")" &
                                        " and AutoId<" & IdChk & ") and Bed>0 "
        End If


        ' Asnad only builds the text into strQuery and nothing here runs it. IdChk, status and the
        ' reference numbers are written into the text as literals.
        strQuery =
        "DECLARE @Stat AS INT " &
        "DECLARE @MON AS BIGINT " &
        "DECLARE @MONBank AS BIGINT " &
        "DECLARE @MONBox AS BIGINT " &
        "DECLARE @Date AS NVARCHAR(max) " &
        "DECLARE @IDCHK AS BIGINT " &
        "SET @stat = " & status &
        " SET @MON = (" &
        "SELECT MoneyChk " &
        "FROM Chk_Get_Pay " &
                                "WHERE id = (" &
                                       "SELECT id " &
                                       "FROM Chk_State " &
                                       "WHERE Chk_State.AutoId = " & IdChk &
                                       ")" &
                                ")" &
         "SET @MONBank = (" &
        "SELECT mon " &
        "FROM moein_bank " &
        "WHERE id = (" &
                "SELECT bankmoein " &
                "FROM Sanad_ChangeChk " &
                "WHERE idchk = (" &
                        "SELECT id " &
                        "FROM Chk_State " &
                        "WHERE Chk_State.AutoId = " & IdChk &
                        ")" &
                " AND bankmoein IS NOT NULL" &
                ")" &
        ")" &
         "SET @MONBox = (" &
        "SELECT mon " &
        "FROM moein_box " &
        "WHERE id = (" &
                "SELECT boxmoein " &
                "FROM Sanad_ChangeChk " &
                "WHERE idchk = (" &
                        "SELECT id " &
                        "FROM Chk_State " &
                        "WHERE Chk_State.AutoId = " & IdChk &
                        ")" &
                " AND boxmoein IS NOT NULL" &
                ")" &
        ")" &
         "SET @Date = (" &
        "SELECT D_Date " &
        "FROM Chk_State " &
                                "WHERE Chk_State.AutoId = " & IdChk &
                                ")" &
         "SET @IDCHK = (" &
        "SELECT Id " &
        "FROM Chk_State " &
                                "WHERE Chk_State.AutoId = " & IdChk &
                                ")" &
         "SELECT *,(select disc from chk_state where autoid=" & IdChk & ") AS alldisc FROM (SELECT * " &
        " ,@Date AS FollowUpDate " &
        " ,@IDCHK AS FollowUpID " &
        "FROM (" &
        "SELECT * " &
        "FROM (" &
        "SELECT Refrence ,MoeinName ,IdMoein ,IdTafsil ,TafsilName ,MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 5 " &
                                "THEN @MONbox " &
                        "WHEN @stat = 15 " &
                                "THEN @MONbox " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 17 " &
                                "THEN @MONbox " &
                        "WHEN @stat = 18 " &
                                "THEN @MONbox " &
                        "WHEN @stat = 24 " &
                                "THEN @MONbox " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        ",'' AS disc " &
                ",STATE = ( " &
                        " CASE " &
                        " WHEN @stat = 5 " &
                                " THEN 1 " &
                                " ELSE 0 " &
                        " END " &
                        ") " &
        "FROM ( " &
        "SELECT * " &
        " ,MoeinName = ( " &
                                "SELECT nam " &
                                "FROM Define_Coding " &
                                "WHERE List.IdGroup = Define_Coding.Idgroup " &
                                "AND list.IdKol = Define_Coding.IdKol " &
                                "AND List.IdMoein = Define_Coding.Idmoein " &
                                "AND Define_Coding.IdTafsil = 0 " &
                                ") " &
        ",TafsilName = ( " &
                                "SELECT nam " &
                                "FROM Define_Coding " &
                                "WHERE List.IdGroup = Define_Coding.Idgroup " &
                                "AND list.IdKol = Define_Coding.IdKol " &
                                "AND List.IdMoein = Define_Coding.Idmoein " &
                                "AND Define_Coding.IdTafsil = List.IdTafsil " &
                                ") " &
        "FROM ( " &
                        "SELECT Refrence " &
                                ",( " &
                                "SELECT idgroup " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdGroup " &
                                ",( " &
                                "SELECT idKol " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdKol " &
                                ",( " &
                                "SELECT IdMoein " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdMoein " &
                                ",( " &
                                "SELECT IdTafsil " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdTafsil " &
                        "FROM ( " &
                                "SELECT Refrence = ( " &
                                                        "SELECT refrence " &
                                                        "FROM Moein_Box " &
                                                        "INNER JOIN Define_Box ON Define_Box.ID = Moein_Box.IDBox " &
                                                        "WHERE Moein_Box.id = dd.BoxMoein " &
                                                        ") " &
                                "FROM ( " &
                                                "SELECT BoxMoein " &
                                                        ",BankMoein " &
                                                        ",PeopleMoein " &
                                                "FROM Sanad_ChangeChk " &
                                                "WHERE IdChk = (" &
                                                        "SELECT id " &
                                                        "FROM Chk_State  " &
                                                        "WHERE AutoId = " & IdChk &
                                                        ")" &
                                                ") AS dd " &
                                ") AS d " &
                        ") AS List " &
                ") AS EndList  " & vbCrLf &
"UNION ALL " &
                "SELECT Refrence " &
 ",MoeinName " &
 ",IdMoein " &
 ",IdTafsil " &
 ",TafsilName " &
               " ,MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 5 " &
                                "THEN @MONbank " &
                        "WHEN @stat = 13 " &
                                "THEN @MONbank " &
                        "WHEN @stat = 15 " &
                                "THEN @MONbank " &
                             "WHEN @stat = 21 " &
                                "THEN @MONbank " &
                                "WHEN @stat = 23 " &
                                "THEN @MONbank " &
                                "WHEN @stat = 22 " &
                                "THEN @MONbank " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 8 " &
                                "THEN @MONbank " &
                         "WHEN @stat = 24 " &
                                "THEN @MONbank " &
                        "WHEN @stat = 17 " &
                                "THEN @MONbank " &
                        "WHEN @stat = 18 " &
                                "THEN @MONbank " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        ",'' AS disc " &
        ",STATE = ( " &
                        " CASE " &
                        " WHEN @stat = 5 " &
                                "THEN 1 " &
                        "WHEN @stat = 13 " &
                                "THEN 1 " &
                        "WHEN @stat = 15 " &
                                "THEN 1 " &
                                " ELSE 0 " &
                        " END " &
                        ") " &
        "FROM ( " &
        "SELECT * " &
        " ,MoeinName = ( " &
                                "SELECT nam " &
                                "FROM Define_Coding " &
                                "WHERE List.IdGroup = Define_Coding.Idgroup " &
                                "AND list.IdKol = Define_Coding.IdKol " &
                                "AND List.IdMoein = Define_Coding.Idmoein " &
                                "AND Define_Coding.IdTafsil = 0 " &
                                ") " &
        ",TafsilName = ( " &
                                "SELECT nam " &
                                "FROM Define_Coding " &
                                "WHERE List.IdGroup = Define_Coding.Idgroup " &
                                "AND list.IdKol = Define_Coding.IdKol " &
                                "AND List.IdMoein = Define_Coding.Idmoein " &
                                "AND Define_Coding.IdTafsil = List.IdTafsil " &
                                ") " &
        "FROM ( " &
                        "SELECT Refrence " &
                                ",( " &
                                "SELECT idgroup " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdGroup " &
                                ",( " &
                                "SELECT idKol " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdKol " &
                                ",( " &
                                "SELECT IdMoein " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdMoein " &
                                ",( " &
                                "SELECT IdTafsil " &
                                "FROM Define_Coding " &
                                "WHERE refrence = d.Refrence " &
                                ") AS IdTafsil " &
                        "FROM ( " &
                                "SELECT Refrence = ( " &
                                                        "SELECT refrence " &
                                                        "FROM Moein_Bank " &
                                                        "INNER JOIN Define_Bank ON Define_Bank.ID = Moein_Bank.IDBank " &
                                                        "WHERE Moein_Bank.id = dd.BankMoein " &
                                                        ") " &
                                "FROM ( " &
                                                "SELECT BoxMoein " &
                                                        ",BankMoein " &
                                                        ",PeopleMoein " &
                                                "FROM Sanad_ChangeChk " &
                                                "WHERE IdChk = (" &
                                                        "SELECT id " &
                                                        "FROM Chk_State " &
                                                        "WHERE AutoId = " & IdChk &
                                                        ")" &
                                                ") AS dd " &
                                ") AS d " &
                        ") AS List " &
                ") AS EndList " &
"UNION ALL " &
 "SELECT Refrence " &
                ",Nam AS MoeinName " &
                ",IdMoein " &
                ",IdTafsil " &
                ",'' AS TafsilName " &
                ",MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 11 " &
                                "THEN @MON " &
                        "WHEN @stat = 14 " &
                                "THEN @MON " &
                        "WHEN @stat = 17 " &
                                "THEN @MON " &
                        "WHEN @stat = 20 " &
                                "THEN @MON " &
                        "WHEN @stat = 2 or @stat=24 or @stat=25 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 0 " &
                                "THEN @MON " &
                        "WHEN @stat = 4 " &
                                "THEN @MON " &
                                "WHEN @stat = 23 " &
                                "THEN @MON " &
                        IIf(laststate <> 4 And status = 18, " WHEN @stat = 18 " & " THEN @MON ", " ") & " " &
                        "WHEN @stat = 3 " &
                                "THEN @MON " &
                        "WHEN @stat = 15 " &
                                "THEN @MON " &
                        "WHEN @stat = 16 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",'' AS disc " &
                ",STATE = ( " &
                        " CASE " &
                        "WHEN @stat = 12 " &
                                "THEN 1 " &
                        "WHEN @stat = 11 " &
                                "THEN 1 " &
                        "WHEN @stat = 14 " &
                                "THEN 1 " &
                        "WHEN @stat = 17 " &
                                "THEN 1 " &
                        "WHEN @stat = 20 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        "FROM Define_Coding " &
        "WHERE refrence = " & RefrenceOSUL &
        " UNION ALL " &
        "SELECT Refrence " &
                ",Nam AS MoeinName " &
                ",IdMoein " &
                ",IdTafsil " &
                ",'' AS TafsilName " &
                ",MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 6 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",MonBes = ( 0 " &
                        ") " &
                ",'' AS disc " &
            ",STATE = ( " &
                        " CASE " &
                        "WHEN @stat = 6 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        "FROM Define_Coding " &
        "WHERE refrence = " & RefrenceMeaZar &
        "   " & laststatusPre & "  UNION ALL " &
        "SELECT Refrence " &
                ",Nam AS MoeinName " &
                ",IdMoein " &
                ",IdTafsil " &
                ",'' AS TafsilName " &
                ",MonBed = ( 0 " &
                        ") " &
                ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 9 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",'' AS disc " &
                ",STATE = ( " &
                        " CASE " &
                        "WHEN @stat = 9 " &
                                "THEN 0 " &
                        "ELSE 1 " &
                        "END " &
                        ") " &
        "FROM Define_Coding " &
        "WHERE refrence = " & RefrenceKarZar &
        "  UNION ALL " &
        "SELECT Refrence " &
                ",Nam AS MoeinName " &
                ",IdMoein " &
                ",IdTafsil " &
                ",'' AS TafsilName " &
                ",MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 4 " &
                                "THEN @MON " &
                            "WHEN @stat = 16 " &
                                "THEN @MON " &
                                IIf(laststate <> 4 And status = 18, " WHEN @stat = 18 " & " THEN @MON ", " ") & " " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 5 " &
                                "THEN @MON " &
                        "WHEN @stat = 12 " &
                                "THEN @MON " &
                        "WHEN @stat = 13 " &
                                "THEN @MON " &
                                "WHEN @stat = 20 or @stat=25 " &
                                "THEN @MON " &
                        "WHEN @stat = 24 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",'' AS disc " &
                ",STATE = ( " &
                        " CASE " &
                        "WHEN @stat = 4 " &
                                "THEN 1 " &
                        "WHEN @stat = 16 " &
                                "THEN 1 " &
                        "WHEN @stat = 18 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        "FROM Define_Coding " &
        "WHERE refrence = " & RefrenceBabat &
        " UNION ALL " &
 "SELECT Refrence " &
                ",Nam AS MoeinName " &
                ",IdMoein " &
                ",IdTafsil " &
                ",'' AS TafsilName " &
                ",MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 8 " &
                                "THEN @MON " &
                                "WHEN @stat = 7 " &
                                "THEN @MON " &
                                "WHEN @stat = 19 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 5 " &
                                "THEN 0 " &
                                "WHEN @stat = 23 " &
                                "THEN @MON " &
                                "WHEN @stat = 21 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",'' AS disc " &
                ",STATE = ( " &
                        " CASE " &
                        "WHEN @stat = 8 " &
                                "THEN 1 " &
                                "WHEN @stat = 7 " &
                                        "THEN 1 " &
                                        "WHEN @stat = 19 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        "FROM Define_Coding " &
        "WHERE refrence = " & RefrenceMOALLAGH &
        " UNION ALL " &
 "SELECT RefrencePeople AS Refrence " &
                ",MoeinName = ( " &
                        "SELECT nam " &
                        "FROM define_coding " &
                        "WHERE Idgroup = List.IdGroupPeople " &
                        "AND idkol = list.idkolpeople " &
                        "AND Idmoein = list.IdMoeinPeople " &
                        "AND IdTafsil = 0 " &
                        ") " &
                ",IdMoeinPeople AS IdMoein " &
                ",IdTafsilPeople AS IdTafsil " &
                ",TafsilName = ( " &
                        "SELECT nam " &
                        "FROM define_coding " &
                        "WHERE Idgroup = List.IdGroupPeople " &
                        "AND idkol = list.idkolpeople " &
                        "AND Idmoein = list.IdMoeinPeople " &
                        "AND IdTafsil = List.IdTafsilPeople " &
                        ") " &
                ",MonBed = ( " &
                        "CASE " &
                        "WHEN @stat = 3 " &
                                "THEN @MON " &
                        "WHEN @stat = 18 " &
                                "THEN @MON " &
                                "WHEN @stat = 9 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",MonBes = ( " &
                        "CASE " &
                        "WHEN @stat = 7 " &
                                "THEN @MON " &
                        "WHEN @stat = 14 " &
                                "THEN @MON " &
                        "WHEN @stat = 19 " &
                                "THEN @MON " &
                                " WHEN @stat = 22 " &
                                "THEN @MON " &
                                "WHEN @stat = 6 " &
                                "THEN @MON " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                ",disc " &
            ",STATE = ( " &
                        " CASE " &
                            "WHEN @stat = 18 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
        "FROM ( " &
                "SELECT RefrencePeople = ( " &
                        "SELECT refrence " &
                        "FROM Define_People " &
                        "WHERE id = Chk_Id.IdPeople " &
                        ") " &
                ",IdGroupPeople = ( " &
                        "SELECT Define_Coding.idgroup " &
                        "FROM Define_People " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE Define_People.id = Chk_Id.IdPeople " &
                        ") " &
                ",IdkolPeople = (" &
                        "SELECT Define_Coding.idkol " &
                        "FROM Define_People " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE Define_People.id = Chk_Id.IdPeople " &
                        ") " &
                ",IdMoeinPeople = ( " &
                        "SELECT Define_Coding.Idmoein " &
                        "FROM Define_People " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE Define_People.id = Chk_Id.IdPeople " &
                        ") " &
                ",IdTafsilPeople = ( " &
                        "SELECT Define_Coding.IdTafsil " &
                        "FROM Define_People " &
                        "INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence " &
                        "WHERE Define_People.id = Chk_Id.IdPeople " &
                        ") " &
                ",MoneyChk " &
                ",Chk_State.Current_State " &
            ",chk_state.Disc " &
                "FROM chk_id " &
                "INNER JOIN Chk_State ON chk_state.Id = Chk_Id.Id " &
                "INNER JOIN chk_get_pay ON Chk_Get_Pay.ID = Chk_Id.Id " &
                "WHERE Chk_State.AutoId = " & IdChk &
                ") AS List " &
            " UNION ALL " &
            "SELECT RefrenceCurrentPeople AS Refrence " &
                ",MoeinName = (" &
                    "SELECT nam " &
                    "FROM define_coding " &
                    "WHERE Idgroup = List.IdGroupCurrentPeople" &
                    " AND idkol = list.idkolCurrentpeople" &
                    " AND Idmoein = list.IdMoeinCurrentPeople" &
                    " AND IdTafsil = 0" &
                    ")" &
                ",IdMoeinCurrentPeople AS Idmoein" &
                ",IdTafsilCurrentPeople AS IdTafsil" &
                ",TafsilName = (" &
                    "SELECT nam" &
                    " FROM define_coding" &
                    " WHERE Idgroup = List.IdGroupCurrentPeople" &
                    " AND idkol = list.idkolCurrentpeople" &
                    " AND Idmoein = list.IdMoeinCurrentPeople" &
                    " AND IdTafsil = list.IdTafsilCurrentPeople)" &
                ",MonBed = (" &
                    "CASE " &
                        "WHEN @stat = 0 " &
                            "OR @stat = 23 " &
                                 " OR @stat = 24 " &
                            "THEN @MON " &
                        " WHEN @stat = 12" &
                        " THEN @MON" &
                    " ELSE 0" &
                    " END " &
                ")" &
                ",MonBes = (" &
                    "CASE " &
                        "WHEN @stat = 11" &
                        " THEN @MON " &
                            "WHEN @stat=2" &
                            " THEN @MON" &
                        " ELSE 0 " &
                       " END " &
                ")" &
               "  ,disc " &
          ",STATE = ( " &
                        " CASE " &
                            "WHEN @stat = 0 " &
                                "OR @stat = 23 " &
                                "THEN 1 " &
                        "ELSE 0 " &
                        "END " &
                        ") " &
                "FROM (" &
                "SELECT IdGroupCurrentPeople =" &
                    "(" &
                    "SELECT Define_Coding.idgroup" &
                    " FROM Define_People" &
                    " INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence" &
                    " WHERE Define_People.id = Chk_Id.IdPeople" &
                    ")" &
                ",IdkolCurrentPeople = (" &
                    "SELECT Define_Coding.idkol" &
                    " FROM Define_People" &
                    " INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence" &
                    " WHERE Define_People.id = Chk_Id.IdPeople" &
                    ")" &
                ",IdMoeinCurrentPeople = (" &
                    "SELECT Define_Coding.Idmoein" &
                    " FROM Define_People" &
                    " INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence" &
                    " WHERE Define_People.id = Chk_Id.IdPeople" &
                    ")" &
                ",IdTafsilCurrentPeople = (" &
                    "SELECT Define_Coding.IdTafsil" &
                    " FROM Define_People" &
                    " INNER JOIN Define_Coding ON Define_Coding.refrence = Define_People.refrence" &
                    " WHERE Define_People.id = Chk_Id.IdPeople)" &
                ",Current_IdPeople" &
                ",RefrenceCurrentPeople = (" &
                    "SELECT refrence" &
                    " FROM Define_People" &
                    " WHERE id = Chk_Id.Current_IdPeople" &
                    ")" &
                ",MoneyChk" &
                ",Chk_State.Current_State" &
                ",chk_state.Disc" &
                " FROM chk_id" &
                " INNER JOIN Chk_State ON chk_state.Id = Chk_Id.Id" &
                " INNER JOIN chk_get_pay ON Chk_Get_Pay.ID = Chk_Id.Id" &
                " WHERE Chk_State.AutoId = " & IdChk &
                ") AS List" &
                ") AS EndLList" &
        " WHERE moeinName IS NOT NULL" &
        " AND ( MonBed > 0" &
                " OR MonBes>0)) AS CLList) AS ENDLISTCHK " &
                "WHERE ENDLISTCHK.followupdate >= (select m=CASE when (select D_date from ListsanadDouble where StatusOnBalanceSheet=0 and active=1) is null then (select top 1 startdate from SettingProgram )  ELSE (select D_date from ListsanadDouble where StatusOnBalanceSheet=0 and active=1) END) " &
                "ORDER BY MonBes,MonBed"
    End Sub
#End Region

    ''' <summary>
    ''' Dispatches on StateSanad to one query builder and passes it AutoId. Every test is an
    ''' equality or the 0 to 8 range, so a value matches at most one branch and the order of the
    ''' ElseIf chain does not change the result. Example: StateSanad 26 with AutoId 61 calls
    ''' Asnad(61), which treats 61 as a Chk_State AutoId. Factor is the only branch that receives
    ''' AutoId through CInt.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            ' Cleared first so a StateSanad that matches no branch, such as 27 or -1, leaves an
            ' empty query rather than the one built before.
            strQuery = ""
            If StateSanad = 13 Then
                Sarmayeh(AutoId)
            ElseIf StateSanad = 14 Then
                Amval(AutoId)
            ElseIf StateSanad = 15 Then
                Daramad(AutoId)
            ElseIf StateSanad = 16 Then
                BoxToBox(AutoId)
            ElseIf StateSanad = 17 Then
                BankToBank(AutoId)
            ElseIf StateSanad = 18 Or StateSanad = 19 Then
                ' 18 and 19 share one builder.
                BoxToBank(AutoId)
            ElseIf StateSanad = 20 Then
                AddBox(AutoId)
            ElseIf StateSanad = 21 Then
                DecBox(AutoId)
            ElseIf StateSanad = 22 Then
                AddBank(AutoId)
            ElseIf StateSanad = 23 Then
                DecBank(AutoId)
            ElseIf StateSanad = 24 Then
                PTP(AutoId)
            ElseIf StateSanad = 9 Then
                FactorCharge(AutoId)
            ElseIf StateSanad = 10 Then
                OtherCharge(AutoId)
            ElseIf StateSanad = 11 Then
                GetQuery(AutoId)
            ElseIf StateSanad = 12 Then
                PayQuery(AutoId)
            ElseIf StateSanad >= 0 And StateSanad <= 8 Then
                ' Values 0 through 8 all go to Factor. CInt throws OverflowException for an AutoId
                ' outside the Integer range, and the Catch below reports it.
                Factor(CInt(AutoId))
            ElseIf StateSanad = 26 Then
                ' Asnad calls GetDefaultRefrence with StateSanad, which is 26 on this path, so
                ' RefrenceMeaZar and RefrenceKarZar take the defaults stored for 26.
                Asnad(AutoId)
            ElseIf StateSanad = 25 Then
                EditPeople(AutoId)
            End If

        Catch ex As Exception
            ' Errors are reported with message and stack trace instead of being rethrown, so the
            ' form still opens. strQuery stays empty when the builder threw before assigning it.
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmConvertSanad", "RefreshBank")
        End Try
    End Sub

    ''' <summary>
    ''' StateSanad and AutoId have to be set before the form is shown, because Load is where they
    ''' are read.
    ''' </summary>
    Private Sub FrmSelectMoeinForAutoDocument_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The query is built once when the form loads. Changing StateSanad or AutoId afterwards
        ' has no effect until RefreshBank runs again.
        RefreshBank()
    End Sub
End Class
