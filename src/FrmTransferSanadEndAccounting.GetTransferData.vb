Imports System.Data.SqlClient

Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every list the year-end screen works from, using the shared connection. DTTransfer
    ''' gets the records not yet carried into the target database. DTDone gets the records already
    ''' carried over, or an empty copy on first entry. DtDelete_ChkState gets the cheques whose
    ''' state changed after the cut-off StrDate. DTError, DTError_deletion and
    ''' DTError_deletionChkState are prepared as empty error tables.
    ''' </summary>
    Private Sub GetTransferData()

        ' The steps run in an order that later steps depend on. DTTransfer is filled first because
        ' the first-entry branch clones DTDone from it and DTError is cloned from it. DTDone must
        ' be settled before DTError_deletion is cloned from it. The cheque list comes last and
        ' uses none of the others. The pending query tags each source row with a numeric
        ' IdTypeSanad and matches TransferListToTaxPeriod on that code plus the source Id, so
        ' AutoId alone can repeat across types. When StrDate is Nothing or empty, neither record
        ' list is filtered by date.
        Try

            ' Each step opens the shared connection only when it is not already open, and closes
            ' it right after its own Fill.
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' If no TransferToTaxSetting row has StateEndAccounting = 1, @DbNameNewPeriod stays
            ' NULL. Every T.DbNameNewPeriod = @DbNameNewPeriod test is then unknown, every NOT
            ' EXISTS is true, and every source record is listed as pending.
            Dim QStr As String = "
DECLARE @DbNameNewPeriod AS NVARCHAR(50);
( SELECT TOP 1  @DbNameNewPeriod = DbName  FROM    TransferToTaxSetting WHERE StateEndAccounting = 1 );

SELECT *,isnull((SELECT nam FROM define_people WHERE id = list.idname), '') AS Pname  
FROM 
( 
SELECT IdName
	,AutoId
	,IdSanadHavaleh
	,IdSanadCash
	,IdSanadCash2
	,TypeSanad
	,NameUser
	,D_date
	,IdSanad
	,IpAddress
	,DbNameNewPeriod
	,IdUser
	,IdTypeSanad
	,AllDesc
	,OficialFactor
	,IdInNewperiod
FROM (
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,CASE 
			WHEN stat = 0
				THEN N'فاکتور خرید'
			WHEN stat = 2
				THEN N'فاکتور خرید امانی'
			END AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBuy.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorBuy.IdUser
		,Stat AS IdTypeSanad
		,ListFactorBuy.Disc AS AllDesc
		,ListFactorBuy.OficialFactor
	FROM ListFactorBuy
	INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.Id
	WHERE ListFactorBuy.TypeFactor = 0
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorBuy.IdFactor
				AND T.TypeSanad = ListFactorBuy.Stat
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdNameBed AS IdName
		,IdInNewperiod = NULL
		,Sanad_PTP.Id AS AutoId
		,0 AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'طرف حساب به طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_PTP.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_PTP.IdUser
		,24 AS IdTypeSanad
		,Sanad_PTP.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_PTP
	INNER JOIN Define_User ON Sanad_PTP.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_PTP.id
				AND T.TypeSanad = 24
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,CASE 
			WHEN stat = 3
				THEN N'فاکتور فروش'
			WHEN stat = 5
				THEN N'فاکتور فروش امانی'
			END AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorSell.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorSell.IdUser
		,Stat AS IdTypeSanad
		,ListFactorSell.Disc AS AllDesc
		,ListFactorSell.OficialFactor
	FROM ListFactorSell
	INNER JOIN Define_User ON ListFactorSell.IdUser = Define_User.Id
	WHERE Stat <> 7
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorSell.IdFactor
				AND T.TypeSanad = ListFactorSell.Stat
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'پیش فاکتور فروش' AS TypeSanad
		,Define_User.Nam AS NameUser
		,listprefactorsell.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,listprefactorsell.IdUser
		,Stat AS IdTypeSanad
		,listprefactorsell.Disc AS AllDesc
		,OficialFactor = 0
	FROM listprefactorsell
	INNER JOIN Define_User ON listprefactorsell.IdUser = Define_User.Id
	WHERE IdFactorSell IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = listprefactorsell.IdFactor
				AND T.TypeSanad = 7
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 IdSanadCash2
		,N'فاکتور برگشت از خرید' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBackBuy.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorBackBuy.IdUser
		,1 AS IdTypeSanad
		,ListFactorBackBuy.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorBackBuy
	INNER JOIN Define_User ON ListFactorBackBuy.IdUser = Define_User.id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorBackBuy.IdFactor
				AND T.TypeSanad = 1
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'فاکتور برگشت از فروش' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBackSell.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorBackSell.IdUser
		,4 AS IdTypeSanad
		,ListFactorBackSell.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorBackSell
	INNER JOIN Define_User ON ListFactorBackSell.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorBackSell.IdFactor
				AND T.TypeSanad = 4
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,0 AS IdBanK
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'فاکتور ضایعات' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorDamage.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorDamage.IdUser
		,6 AS IdTypeSanad
		,ListFactorDamage.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorDamage
	INNER JOIN Define_User ON ListFactorDamage.IdUser = Define_User.id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorDamage.IdFactor
				AND T.TypeSanad = 6
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'فاکتور خدمات' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorService.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorService.IdUser
		,8 AS IdTypeSanad
		,ListFactorService.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorService
	INNER JOIN Define_User ON ListFactorService.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorService.IdFactor
				AND T.TypeSanad = 8
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'پیش فاکتور خرید' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListPreFactorBuy.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListPreFactorBuy.IdUser
		,27 AS IdTypeSanad
		,ListPreFactorBuy.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListPreFactorBuy
	INNER JOIN Define_User ON ListPreFactorBuy.IdUser = Define_User.Id
	WHERE IdFactorBuy IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListPreFactorBuy.IdFactor
				AND T.TypeSanad = 27
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'پیش فاکتور برگشت از فروش' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListPreFactorBackSell.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListPreFactorBackSell.IdUser
		,28 AS IdTypeSanad
		,ListPreFactorBackSell.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListPreFactorBackSell
	INNER JOIN Define_User ON ListPreFactorBackSell.IdUser = Define_User.id
	WHERE IdFacBackSell IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListPreFactorBackSell.IdFactor
				AND T.TypeSanad = 28
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,IdFactor AS AutoId
		,isnull(IdBanK, 0) AS IdSanadHavaleh
		,isnull(IdBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'رسید تامین کالا' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBuy.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorBuy.IdUser
		,29 AS IdTypeSanad
		,ListFactorBuy.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorBuy
	INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.id
	WHERE ListFactorBuy.Stat = 0
		AND ListFactorBuy.TypeFactor = 1
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorBuy.IdFactor
				AND T.TypeSanad = 29
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,Get_Pay_Sanad.Id AS AutoId
		,isnull(IdBankMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'دریافت از طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sanad.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Get_Pay_Sanad.IdUser
		,11 AS IdTypeSanad
		,Get_Pay_Sanad.AllDisc AS AllDesc
		,OficialFactor = 0
	FROM Get_Pay_Sanad
	INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_User.Id
	WHERE Get_Pay_Sanad.STATE = 0
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Get_Pay_Sanad.Id
				AND T.TypeSanad = 11
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,Get_Pay_Sanad.Id AS AutoId
		,isnull(IdBankMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'پرداخت به طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sanad.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Get_Pay_Sanad.IdUser
		,12 AS IdTypeSanad
		,Get_Pay_Sanad.AllDisc AS AllDesc
		,OficialFactor = 0
	FROM Get_Pay_Sanad
	INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_user.Id
	WHERE Get_Pay_Sanad.STATE = 1
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Get_Pay_Sanad.Id
				AND T.TypeSanad = 12
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT lendp AS IdName
		,IdInNewperiod = NULL
		,Get_Pay_Sarmayeh.Id AS AutoId
		,isnull(IdBanKMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'سرمایه' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sarmayeh.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Get_Pay_Sarmayeh.IdUser
		,13 AS IdTypeSanad
		,Get_Pay_Sarmayeh.AllDisc AS AllDesc
		,OficialFactor = 0
	FROM Get_Pay_Sarmayeh
	INNER JOIN Define_User ON Get_Pay_Sarmayeh.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Get_Pay_Sarmayeh.Id
				AND T.TypeSanad = 13
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT lendp AS IdName
		,IdInNewperiod = NULL
		,Get_Pay_Amval.Id AS AutoId
		,isnull(IdBanKMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'اموال' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Amval.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Get_Pay_Amval.IdUser
		,14 AS IdTypeSanad
		,Get_Pay_Amval.AllDisc AS AllDesc
		,OficialFactor = 0
	FROM Get_Pay_Amval
	INNER JOIN Define_User ON Get_Pay_Amval.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Get_Pay_Amval.Id
				AND T.TypeSanad = 14
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
		   
	SELECT Isnull(IdName, '') AS IdName
		,IdInNewperiod = NULL
		,ListFactorCharge.Id AS AutoId
		,isnull(IdBanKMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'هزینه فاکتور خرید' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorCharge.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListFactorCharge.IdUser
		,9 AS IdTypeSanad
		,ListFactorCharge.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListFactorCharge
	INNER JOIN Define_User ON ListFactorCharge.IdUser = Define_User.id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListFactorCharge.Id
				AND T.TypeSanad = 9
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_BOXTBOX.Id AS AutoId
		,0 AS IdSanadHavaleh
		,isnull(IdSanadBed, 0) AS IdSanadCash
		,isnull(IdSanadBes, 0) AS IdSanadCash2
		,N'صندوق به صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_BOXTBOX.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_BOXTBOX.IdUser
		,16 AS IdTypeSanad
		,Sanad_BOXTBOX.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_BOXTBOX
	INNER JOIN Define_User ON Sanad_BOXTBOX.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_BOXTBOX.Id
				AND T.TypeSanad = 16
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_AddDecBox.Id AS AutoId
		,0 AS IdSanadHavaleh
		,isnull(IDsanadBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'اضافات صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBox.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_AddDecBox.IdUser
		,20 AS IdTypeSanad
		,Sanad_AddDecBox.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_AddDecBox
	INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id
	WHERE Sanad_AddDecBox.Flag = 0
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_AddDecBox.Id
				AND T.TypeSanad = 20
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_AddDecBox.Id AS AutoId
		,0 AS IdSanadHavaleh
		,isnull(IDsanadBox, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'کسورات صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBox.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_AddDecBox.IdUser
		,21 AS IdTypeSanad
		,Sanad_AddDecBox.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_AddDecBox
	INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id
	WHERE Sanad_AddDecBox.Flag = 1
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_AddDecBox.Id
				AND T.TypeSanad = 21
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_AddDecBank.Id AS AutoId
		,isnull(IDsanadBank, 0) AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'اضافات بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBank.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_AddDecBank.IdUser
		,22 AS IdTypeSanad
		,Sanad_AddDecBank.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_AddDecBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 22
		AND TransferListToTaxPeriod.DbNameNewPeriod = @DbNameNewPeriod
	INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id
	WHERE Sanad_AddDecBank.Flag = 0
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_AddDecBank.Id
				AND T.TypeSanad = 22
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_AddDecBank.Id AS AutoId
		,isnull(IDsanadBank, 0) AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'کسورات بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBank.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_AddDecBank.IdUser
		,23 AS IdTypeSanad
		,Sanad_AddDecBank.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_AddDecBank
	INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id
	WHERE Sanad_AddDecBank.Flag = 1
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_AddDecBank.Id
				AND T.TypeSanad = 23
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,ListEditMoein.Id AS AutoId
		,0 AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'اصلاحیه طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListEditMoein.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListEditMoein.IdUser
		,25 AS IdTypeSanad
		,ListEditMoein.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListEditMoein
	INNER JOIN Define_User ON ListEditMoein.IdUser = Define_User.id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListEditMoein.Id
				AND T.TypeSanad = 25
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT IdName
		,IdInNewperiod = NULL
		,Get_Daramad.Id AS AutoId
		,isnull(IdBanKMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'درآمد' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Daramad.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Get_Daramad.IdUser
		,15 AS IdTypeSanad
		,Get_Daramad.AllDisc AS AllDesc
		,OficialFactor = 0
	FROM Get_Daramad
	INNER JOIN Define_User ON Get_Daramad.IdUser = Define_User.id
	WHERE Get_Daramad.Id NOT IN (
			SELECT isnull(idsdaramad, 0)
			FROM listeditmoein
			)
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Get_Daramad.Id
				AND T.TypeSanad = 15
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,ListOtherCharge.Id AS AutoId
		,isnull(IdBanKMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'هزینه' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListOtherCharge.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListOtherCharge.IdUser
		,10 AS IdTypeSanad
		,ListOtherCharge.Disc AS AllDesc
		,OficialFactor = 0
	FROM ListOtherCharge
	INNER JOIN Define_User ON ListOtherCharge.IdUser = Define_User.id
	WHERE ListOtherCharge.id NOT IN (
			SELECT isnull(idscharge, 0)
			FROM listeditmoein
			)
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListOtherCharge.Id
				AND T.TypeSanad = 10
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_Translate_BoxBank.Id AS AutoId
		,isnull(IdBankMoein, 0) AS IdSanadHavaleh
		,isnull(IdBoxMoein, 0) AS IdSanadCash
		,0 AS IdSanadCash2
		,N'صندوق به بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_Translate_BoxBank.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_Translate_BoxBank.IdUser
		,18 AS IdTypeSanad
		,Sanad_Translate_BoxBank.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_Translate_BoxBank
	INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id
	WHERE Sanad_Translate_BoxBank.Stat = 0
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_Translate_BoxBank.Id
				AND T.TypeSanad = 18
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_Translate_BoxBank.Id AS AutoId
		,isnull(IdBankMoein, 0) AS IdSanadHavaleh
		,IdBoxMoein AS IdSanadCash
		,0 AS IdSanadCash2
		,N'بانک به صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_Translate_BoxBank.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Sanad_Translate_BoxBank.IdUser
		,19 AS IdTypeSanad
		,Sanad_Translate_BoxBank.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_Translate_BoxBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_Translate_BoxBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 19
		AND TransferListToTaxPeriod.DbNameNewPeriod = @DbNameNewPeriod
	INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id
	WHERE Sanad_Translate_BoxBank.Stat = 1
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_Translate_BoxBank.Id
				AND T.TypeSanad = 19
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,ListsanadDouble.IdManualSanad AS AutoId
		,0 AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'سند حسابداری' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListsanadDouble.D_Date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ListsanadDouble.IdUser
		,26 AS IdTypeSanad
		,ListsanadDouble.SanadDesc AS AllDesc
		,OficialFactor = 0
	FROM ListsanadDouble
	INNER JOIN Define_User ON ListsanadDouble.IdUser = Define_User.Id
	WHERE ListsanadDouble.IdManualSanad > 0
		AND insert_type = 0  and SanadTypeName<>N'بستن حساب'
		AND NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ListsanadDouble.IdManualSanad
				AND T.TypeSanad = 26
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)
	
	UNION ALL
	
	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,Sanad_BankTBank_Bes.Id AS AutoId
		,isnull(IdSanadBes, 0) AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'بانک به بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Moein_Bank.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,Moein_Bank.IdUser
		,17 AS IdTypeSanad
		,Sanad_BankTBank_Bes.Disc AS AllDesc
		,OficialFactor = 0
	FROM Sanad_BankTBank_Bes
	INNER JOIN Moein_Bank ON Sanad_BankTBank_Bes.IdSanadBes = Moein_Bank.Id
	INNER JOIN Define_User ON Moein_Bank.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = Sanad_BankTBank_Bes.Id
				AND T.TypeSanad = 17
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)

	UNION ALL	

	SELECT 0 AS IdName
		,IdInNewperiod = NULL
		,ExitFactor.Id AS AutoId
		,0 AS IdSanadHavaleh
		,0 AS IdSanadCash
		,0 AS IdSanadCash2
		,N'خروجی فاکتور' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ExitFactor.D_date
		,IdSanad = NULL
		,IpAddress = NULL
		,DbNameNewPeriod = NULL
		,ExitFactor.IdUser
		,30 AS IdTypeSanad
		,ExitFactor.Disc AS AllDesc
		,OficialFactor = 0
	FROM ExitFactor
	INNER JOIN Define_User ON ExitFactor.IdUser = Define_User.Id
	WHERE NOT EXISTS (
			SELECT 1
			FROM TransferListToTaxPeriod T
			WHERE T.IdInCurrentPeriod = ExitFactor.Id
				AND T.TypeSanad = 30
				AND T.DbNameNewPeriod = @DbNameNewPeriod
			)	
	) AS d WHERE AutoId IS NOT NULL )  AS List
            	" & If(String.IsNullOrEmpty(StrDate) = False, " where D_date>@StrDate", "") & " ORDER BY D_date,IdTypeSanad,AutoId"

            ' Fill appends to the rows already in a table that has no primary key, so rows from an
            ' earlier call are removed first. The columns stay.
            DTTransfer.Clear()
            ' Fill leaves an already open connection open, which is why the connection is closed
            ' explicitly after it.
            Using ad As New SqlDataAdapter(QStr, PublicFunction.ConectionBank)
                ' @StrDate is added even when the query text does not use it; SQL Server accepts
                ' an unused declared parameter. Nothing is sent as an empty string, because a
                ' parameter whose Value is Nothing is not sent at all, and a query that references
                ' it then fails.
                ad.SelectCommand.Parameters.AddWithValue("@StrDate", If(StrDate, ""))
                ' When DTTransfer has no columns yet, Fill creates them from the result: the
                ' sixteen columns of List plus Pname, seventeen in all. IdSanad, IpAddress,
                ' DbNameNewPeriod and IdInNewperiod are NULL in every pending row and exist so the
                ' layout matches the carried-over list. Matching is per type code. A ListFactorBuy
                ' row with IdFactor 15, Stat 0 and TypeFactor 0 stays listed until a
                ' TransferListToTaxPeriod row holds IdInCurrentPeriod 15, TypeSanad 0 and the
                ' current target name. One with TypeSanad 29 does not hide it, because 29 is
                ' tested only for TypeFactor 1 rows.
                ad.Fill(DTTransfer)
            End Using
            ' The test is against Closed rather than against Open, so any state other than Closed
            ' leads to Close. Each later step opens the connection again behind the same guard
            ' before its own query.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()


            ' On first entry nothing has been carried over yet, so the list of carried-over
            ' records is not queried.
            If First_Entry = False Then

                ' The connection is reopened here because the pending step closed it. This open
                ' runs only when First_Entry is False, so on first entry no connection is made
                ' between the pending step and the cheque step.
                If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
                ' Lists only records that already have a TransferListToTaxPeriod row for the
                ' current target database. The LEFT JOINs keep every source record, but the outer
                ' d.IdSanad IS NOT NULL test keeps only the matched ones. When @DbNameNewPeriod is
                ' NULL, the DbNameNewPeriod test never holds and the list is empty.
                Dim QStr2 As String = " DECLARE @DbNameNewPeriod AS Nvarchar (50);
 (SELECT top 1   @DbNameNewPeriod = DbName  FROM TransferToTaxSetting WHERE StateEndAccounting = 1); 

 SELECT IdName
	,AutoId
	,IdSanadHavaleh=0
	,IdSanadCash=0
	,IdSanadCash2=0
	,TypeSanad
	,NameUser
	,D_date
	,IdSanad
	,IpAddress
	,DbNameNewPeriod
	,IdUser
	,IdTypeSanad
	,AllDesc
	,OficialFactor
	,IdInNewperiod
	,Pname=N''
FROM (
SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId 
,CASE 
             WHEN stat = 0
                 THEN N'فاکتور خرید'
             WHEN stat = 2
                 THEN N'فاکتور خرید امانی'
             END AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBuy.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorBuy.IdUser
		,Stat AS IdTypeSanad
		,ListFactorBuy.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
        ,isnull(ListFactorBuy.OficialFactor,0) As OficialFactor
		,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorBuy
	INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorBuy.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = ListFactorBuy.Stat 
            UNION All SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId 
,CASE 
             WHEN stat = 3
                 THEN (case when TypeDestination is not null and TypeDestination=0 then   N'فاکتور فروش به خرید'
     else  N'فاکتور فروش' end) 
             WHEN stat = 5
                 THEN N'فاکتور فروش امانی'
			 WHEN stat = 7
                 THEN N'پیش فاکتور فروش'
             END AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorSell.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorSell.IdUser
		,Stat AS IdTypeSanad
		,ListFactorSell.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,isnull(ListFactorSell.OficialFactor,0) As OficialFactor
	 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorSell
	INNER JOIN Define_User ON ListFactorSell.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorSell.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = ListFactorSell.Stat WHERE stat <> 7
            UNION All SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId 
,N'پیش فاکتور فروش' 
		,Define_User.Nam AS NameUser
		,listprefactorsell.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,listprefactorsell.IdUser
		,Stat AS IdTypeSanad
		,listprefactorsell.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM listprefactorsell
	INNER JOIN Define_User ON listprefactorsell.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON listprefactorsell.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = listprefactorsell.Stat 
		 where  IdFactorSell IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)

            UNION All SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId 
,N'فاکتور برگشت از خرید' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBackBuy.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorBackBuy.IdUser
		,1 AS IdTypeSanad
		,ListFactorBackBuy.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorBackBuy
	INNER JOIN Define_User ON ListFactorBackBuy.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorBackBuy.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 1 
            UNION All SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId 
,N'فاکتور برگشت از فروش' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorBackSell.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorBackSell.IdUser
		,4 AS IdTypeSanad
		,ListFactorBackSell.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorBackSell
	INNER JOIN Define_User ON ListFactorBackSell.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorBackSell.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 4 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,IdFactor AS AutoId 
,N'فاکتور ضایعات' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorDamage.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorDamage.IdUser
		,6 AS IdTypeSanad
		,ListFactorDamage.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorDamage
	INNER JOIN Define_User ON ListFactorDamage.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorDamage.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 6 
            UNION All SELECT StDel_SourceEndAccounting, IdName,IdFactor AS AutoId ,N'فاکتور خدمات' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorService.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorService.IdUser
		,8 AS IdTypeSanad
		,ListFactorService.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorService
	INNER JOIN Define_User ON ListFactorService.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorService.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 8 
            UNION All SELECT StDel_SourceEndAccounting, IdName
	,IdFactor AS AutoId
	,N'پیش فاکتور خرید'
		,Define_User.Nam AS NameUser
		,ListPreFactorBuy.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListPreFactorBuy.IdUser
		,27 AS IdTypeSanad
		,ListPreFactorBuy.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
		,OficialFactor = 0
		,isnull(TypeDestination, - 1) AS TypeDestination
	FROM ListPreFactorBuy
	INNER JOIN Define_User ON ListPreFactorBuy.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListPreFactorBuy.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 27 where IdFactorBuy IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)
            UNION All SELECT StDel_SourceEndAccounting, IdName
	,IdFactor AS AutoId
	,N'پیش فاکتور برگشت از فروش'
		,Define_User.Nam AS NameUser
		,ListPreFactorBackSell.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListPreFactorBackSell.IdUser
		,28 AS IdTypeSanad
		,ListPreFactorBackSell.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
		,OficialFactor = 0
		,isnull(TypeDestination, - 1) AS TypeDestination
	FROM ListPreFactorBackSell
	INNER JOIN Define_User ON ListPreFactorBackSell.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListPreFactorBackSell.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 28 where IdFacBackSell IS NULL
		AND (
			ConfirmState IS NULL
			OR ConfirmState = 0
			)
            UNION All SELECT StDel_SourceEndAccounting, IdName
	,IdFactor AS AutoId
	,N'رسید تامین کالا'
		,Define_User.Nam AS NameUser
		,ListFactorBuy.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorBuy.IdUser
		,29 AS IdTypeSanad
		,ListFactorBuy.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
		,OficialFactor = 0
		,isnull(TypeDestination, - 1) AS TypeDestination
	FROM ListFactorBuy
	INNER JOIN Define_User ON ListFactorBuy.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorBuy.IdFactor = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 29
	WHERE ListFactorBuy.Activ = 1
		AND ListFactorBuy.Stat = 0
		AND ListFactorBuy.TypeFactor = 1
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,ListFactorCharge.Id AS AutoId 
,N'هزینه فاکتور خرید' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListFactorCharge.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListFactorCharge.IdUser
		,9 AS IdTypeSanad
		,ListFactorCharge.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListFactorCharge
	INNER JOIN Define_User ON ListFactorCharge.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListFactorCharge.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 9 
            UNION All SELECT StDel_SourceEndAccounting, IdName,ListOtherCharge.Id AS AutoId 
,N'هزینه' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListOtherCharge.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListOtherCharge.IdUser
		,10 AS IdTypeSanad
		,ListOtherCharge.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListOtherCharge
	INNER JOIN Define_User ON ListOtherCharge.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListOtherCharge.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 10
	WHERE ListOtherCharge.id NOT IN (
			SELECT isnull(idscharge,0)
			FROM listeditmoein
			) 
            UNION All SELECT StDel_SourceEndAccounting, IdName,Get_Pay_Sanad.Id AS AutoId 
,N'دریافت از طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sanad.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Get_Pay_Sanad.IdUser
		,11 AS IdTypeSanad
		,Get_Pay_Sanad.AllDisc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination 
	FROM Get_Pay_Sanad
	INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Get_Pay_Sanad.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 11
	WHERE Get_Pay_Sanad.STATE = 0 
            UNION All SELECT StDel_SourceEndAccounting, IdName,Get_Pay_Sanad.Id AS AutoId 
,N'پرداخت به طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sanad.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Get_Pay_Sanad.IdUser
		,12 AS IdTypeSanad
		,Get_Pay_Sanad.AllDisc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM Get_Pay_Sanad
	INNER JOIN Define_User ON Get_Pay_Sanad.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Get_Pay_Sanad.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 12
	WHERE Get_Pay_Sanad.STATE = 1 
            UNION All SELECT StDel_SourceEndAccounting, lendp as IdName,Get_Pay_Sarmayeh.Id AS AutoId 
,N'سرمایه' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Sarmayeh.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Get_Pay_Sarmayeh.IdUser
		,13 AS IdTypeSanad
		,Get_Pay_Sarmayeh.AllDisc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Get_Pay_Sarmayeh
	INNER JOIN Define_User ON Get_Pay_Sarmayeh.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Get_Pay_Sarmayeh.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 13 
            UNION All SELECT StDel_SourceEndAccounting, lendp as IdName,Get_Pay_Amval.Id AS AutoId 
,N'اموال' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Pay_Amval.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Get_Pay_Amval.IdUser
		,14 AS IdTypeSanad
		,Get_Pay_Amval.AllDisc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Get_Pay_Amval
	INNER JOIN Define_User ON Get_Pay_Amval.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Get_Pay_Amval.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 14 
            UNION All SELECT StDel_SourceEndAccounting, IdName,Get_Daramad.Id AS AutoId 
,N'درآمد' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Get_Daramad.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Get_Daramad.IdUser
		,15 AS IdTypeSanad
		,Get_Daramad.AllDisc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0 ,isnull(TypeDestination, -1) AS TypeDestination
	FROM Get_Daramad
	INNER JOIN Define_User ON Get_Daramad.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Get_Daramad.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 15
	WHERE Get_Daramad.Id NOT IN (
			SELECT isnull(idsdaramad, 0)
			FROM listeditmoein
			) 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_BOXTBOX.Id AS AutoId 
,N'صندوق به صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_BOXTBOX.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_BOXTBOX.IdUser
		,16 AS IdTypeSanad
		,Sanad_BOXTBOX.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_BOXTBOX
	INNER JOIN Define_User ON Sanad_BOXTBOX.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON Sanad_BOXTBOX.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 16 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_BankTBank_Bes.Id AS AutoId 
,N'بانک به بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Moein_Bank.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Moein_Bank.IdUser
		,17 AS IdTypeSanad
		,Sanad_BankTBank_Bes.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_BankTBank_Bes
	LEFT JOIN TransferListToTaxPeriod ON Sanad_BankTBank_Bes.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 17
	INNER JOIN Moein_Bank ON Sanad_BankTBank_Bes.IdSanadBes = Moein_Bank.Id
	INNER JOIN Define_User ON Moein_Bank.IdUser = Define_User.Id 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_Translate_BoxBank.Id AS AutoId 
,N'صندوق به بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_Translate_BoxBank.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_Translate_BoxBank.IdUser
		,18 AS IdTypeSanad
		,Sanad_Translate_BoxBank.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_Translate_BoxBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_Translate_BoxBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 18
	INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id
	WHERE Sanad_Translate_BoxBank.Stat = 0
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_Translate_BoxBank.Id AS AutoId 
,N'بانک به صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_Translate_BoxBank.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_Translate_BoxBank.IdUser
		,19 AS IdTypeSanad
		,Sanad_Translate_BoxBank.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_Translate_BoxBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_Translate_BoxBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 19
	INNER JOIN Define_User ON Sanad_Translate_BoxBank.IdUser = Define_User.Id
	WHERE Sanad_Translate_BoxBank.Stat = 1 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_AddDecBox.Id AS AutoId 
,N'اضافات صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBox.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_AddDecBox.IdUser
		,20 AS IdTypeSanad
		,Sanad_AddDecBox.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_AddDecBox
	LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBox.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 20
	INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id
	WHERE Sanad_AddDecBox.Flag = 0
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_AddDecBox.Id AS AutoId 
,N'کسورات صندوق' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBox.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_AddDecBox.IdUser
		,21 AS IdTypeSanad
		,Sanad_AddDecBox.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_AddDecBox
	LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBox.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 21
	INNER JOIN Define_User ON Sanad_AddDecBox.IdUser = Define_User.Id
	WHERE Sanad_AddDecBox.Flag = 1 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_AddDecBank.Id AS AutoId 
,N'اضافات بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBank.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_AddDecBank.IdUser
		,22 AS IdTypeSanad
		,Sanad_AddDecBank.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_AddDecBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 22
	INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id
	WHERE Sanad_AddDecBank.Flag = 0 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,Sanad_AddDecBank.Id AS AutoId 
,N'کسورات بانک' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_AddDecBank.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_AddDecBank.IdUser
		,23 AS IdTypeSanad
		,Sanad_AddDecBank.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_AddDecBank
	LEFT JOIN TransferListToTaxPeriod ON Sanad_AddDecBank.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 23
	INNER JOIN Define_User ON Sanad_AddDecBank.IdUser = Define_User.Id
	WHERE Sanad_AddDecBank.Flag = 1 
            UNION All SELECT StDel_SourceEndAccounting, IdNameBed as IdName,Sanad_PTP.Id AS AutoId 
,N'طرف حساب به طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,Sanad_PTP.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,Sanad_PTP.IdUser
		,24 AS IdTypeSanad
		,Sanad_PTP.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM Sanad_PTP
	LEFT JOIN TransferListToTaxPeriod ON Sanad_PTP.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 24
	INNER JOIN Define_User ON Sanad_PTP.IdUser = Define_User.Id
 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,ListEditMoein.Id AS AutoId 
,N'اصلاحیه طرف حساب' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListEditMoein.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListEditMoein.IdUser
		,25 AS IdTypeSanad
		,ListEditMoein.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListEditMoein
	INNER JOIN Define_User ON ListEditMoein.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListEditMoein.Id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 25 
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName,ListsanadDouble.IdManualSanad AS AutoId 
,N'سند حسابداری' AS TypeSanad
		,Define_User.Nam AS NameUser
		,ListsanadDouble.D_Date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ListsanadDouble.IdUser
		,26 AS IdTypeSanad
		,ListsanadDouble.SanadDesc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
     ,OficialFactor=0,isnull(TypeDestination, -1) AS TypeDestination
	FROM ListsanadDouble
	INNER JOIN Define_User ON ListsanadDouble.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ListsanadDouble.IdManualSanad = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 26
	AND ListsanadDouble.IdManualSanad > 0
		AND insert_type = 0 and SanadTypeName<>N'بستن حساب'
            UNION All SELECT StDel_SourceEndAccounting, 0 as IdName
	,ExitFactor.Id AS AutoId
	,N'خروجی فاکتور'
		,Define_User.Nam AS NameUser
		,ExitFactor.D_date
		,TransferListToTaxPeriod.AutoIdTax AS IdSanad
		,TransferListToTaxPeriod.IpAddress
		,TransferListToTaxPeriod.DbNameNewPeriod
		,ExitFactor.IdUser
		,30 AS IdTypeSanad
		,ExitFactor.Disc AS AllDesc
		,IdInCurrentPeriod
		,IdInNewperiod
		,OficialFactor = 0
		,isnull(TypeDestination, - 1) AS TypeDestination
	FROM ExitFactor
	INNER JOIN Define_User ON ExitFactor.IdUser = Define_User.Id
	LEFT JOIN TransferListToTaxPeriod ON ExitFactor.id = TransferListToTaxPeriod.IdInCurrentPeriod
		AND TransferListToTaxPeriod.TypeSanad = 30
            ) AS d WHERE d.IdSanad IS NOT NULL " & " " &
"  AND DbNameNewPeriod = @DbNameNewPeriod " &
" " &
"  and StDel_SourceEndAccounting=0 " & If(String.IsNullOrEmpty(StrDate) = False, " and D_date>@StrDate", "") & "  ORDER BY IdTypeSanad ,AutoId"


                ' On a later call this table may be the clone made on an earlier first entry,
                ' which already holds DoneText, DeletePriority and IsDelete. Clear drops its rows
                ' and keeps those columns, so Fill maps the query's columns onto them by name and
                ' the extra three get no value from the query.
                DTDone.Clear()
                ' The carried-over query returns the same seventeen column names as the pending
                ' one, so both tables line up by name. Its LEFT JOINs to TransferListToTaxPeriod
                ' match on source Id and type code only, and the target database is tested in the
                ' outer WHERE. A record carried to two databases therefore yields two joined rows,
                ' and only the one for the current target survives. Rows whose
                ' StDel_SourceEndAccounting is not 0, NULL included, are dropped as well. In every
                ' row Pname is empty and the three IdSanad columns are 0. The rows are ordered by
                ' type and Id, not by date.
                Using ad As New SqlDataAdapter(QStr2, PublicFunction.ConectionBank)
                    ' The same StrDate value as the pending query is sent, so both lists cover the
                    ' same date window. Here the date test is appended to the existing WHERE with
                    ' AND, where the pending query adds a WHERE of its own.
                    ad.SelectCommand.Parameters.AddWithValue("@StrDate", If(StrDate, ""))
                    ' For journal entries of type 26, the IdManualSanad, insert_type and
                    ' SanadTypeName conditions sit in the join's ON clause, not in a WHERE. A row
                    ' that fails them is still produced, but with no matched transfer row, so its
                    ' IdSanad is NULL and the outer IdSanad test removes it. The result is the
                    ' same as a WHERE filter. Sale invoices with Stat 3 get a different label when
                    ' the matched transfer row has TypeDestination 0.
                    ad.Fill(DTDone)
                End Using
                ' The connection is closed as soon as the carried-over rows are in and before the
                ' column adds below, which change only the in-memory table and need no connection.
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()

                ' DoneText, DeletePriority and IsDelete are not returned by the query. They are
                ' added after Fill when missing and start as DBNull in every row, so the query must
                ' not return columns with these names.
                If Not DTDone.Columns.Contains("DoneText") Then DTDone.Columns.Add("DoneText", GetType(String))
                ' Columns.Add throws on a name that already exists. The Contains checks let this
                ' run again on a table that kept these columns from an earlier call or from the
                ' first-entry clone.
                If Not DTDone.Columns.Contains("DeletePriority") Then DTDone.Columns.Add("DeletePriority", GetType(Integer))
                ' With all three checks, a repeated call on the same table never adds any of the
                ' three names twice.
                If Not DTDone.Columns.Contains("IsDelete") Then DTDone.Columns.Add("IsDelete", GetType(Integer))
            Else
                ' On first entry, DTDone becomes a new, empty table with DTTransfer's columns,
                ' replacing the earlier table object. Later code can then treat both lists alike.
                DTDone = DTTransfer.Clone
                ' Unlike the other branch, these adds are unconditional. The pending query returns
                ' none of these names, so a DTTransfer built from it has none to clash with, and
                ' DataColumnCollection.Add would throw on a duplicate.
                DTDone.Columns.Add("DoneText", GetType(String))
                ' The table has no rows yet at this point, so these adds only set the layout that
                ' later code fills.
                DTDone.Columns.Add("DeletePriority", GetType(Integer))
                ' After this branch DTDone has the pending list's seventeen column names plus
                ' these three. These are the same twenty names the other branch gets from its
                ' query and its three adds, so DTError_deletion below gets one layout whichever
                ' branch ran.
                DTDone.Columns.Add("IsDelete", GetType(Integer))
            End If
            ' DTError is rebuilt only when something is pending. Otherwise it keeps what it held
            ' before, which may be Nothing.
            If DTTransfer.Rows.Count > 0 Then
                ' Clone copies the columns only; ErrorText is the one extra column, for the
                ' failure message.
                DTError = DTTransfer.Clone()
                ' DTError takes only the pending layout, so it has no DoneText, DeletePriority or
                ' IsDelete. A failure row copied from DTTransfer fits it column for column, with
                ' ErrorText left for the message.
                DTError.Columns.Add("ErrorText", GetType(String))
            End If

            ' Built on every call from DTDone's layout, even when DTDone is empty. It therefore
            ' carries DoneText, DeletePriority and IsDelete as well as ErrorText.
            DTError_deletion = DTDone.Clone()
            ' Because this runs on every call, a new clone replaces the previous DTError_deletion
            ' and any rows it held are gone. The Add relies on DTDone having no ErrorText column,
            ' and neither branch above adds one. A duplicate name would make Add throw and send
            ' control to the Catch.
            DTError_deletion.Columns.Add("ErrorText", GetType(String))



            ' محاسبه و انتقال عملیات حذف ،یک روز بعد از تاریخ ورود به عملیات سال مالی جدید

            ' تعیین وضعیت پاس شده ای که به تاریخ  یک روز قبل از شروع عملیات سال مالی جدید شال شده
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' Clear keeps the columns from an earlier Fill, so on later calls the query's Id,
            ' IsDelete and ErrorText map onto them by name.
            DtDelete_ChkState.Clear()
            ' Picks cheques received on or before the cut-off whose Chk_State row is dated after
            ' it. With cut-off X, a cheque received on X and changed the next day is listed. A
            ' cheque received after X, or changed on X itself, is not.
            Using da_5 As New SqlDataAdapter("select distinct Chk_Get_Pay.Id,IsDelete=0 ,ErrorText=N'' from Chk_Get_Pay inner join Chk_State on Chk_State.Id=Chk_Get_Pay.ID where Chk_Get_Pay.GetDate<=@StrDate  and  Chk_State.D_Date>@StrDate", PublicFunction.ConectionBank)
                ' Unlike the two queries above, this date condition is always part of the query,
                ' even when StrDate is empty. Nothing is sent as an empty string.
                da_5.SelectCommand.Parameters.AddWithValue("@StrDate", If(StrDate, ""))
                ' DISTINCT collapses a cheque that has several later Chk_State rows into one row.
                ' Cheque Id 40 with three state rows dated after the cut-off yields one row. Each
                ' row arrives with IsDelete 0 and an empty ErrorText from the query itself,
                ' whereas in DTDone those added columns start as DBNull.
                da_5.Fill(DtDelete_ChkState)
            End Using
            ' An empty table with the same columns, IsDelete and ErrorText included, to collect
            ' the cheque rows that fail.
            DTError_deletionChkState = DtDelete_ChkState.Clone()
            ' This close is placed after the clone, which needs no connection. It is the last
            ' close on the success path, so a normal return leaves the shared connection closed.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()


        Catch ex As Exception
            ' Closing here keeps a failed step from leaving the shared connection open for the
            ' next caller.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            ' The exception is reported and not rethrown, so the method returns normally. Tables
            ' reached before the failure may hold new or half-filled rows, and the rest keep what
            ' they had.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "GetTransferData")
        End Try


    End Sub

End Class
