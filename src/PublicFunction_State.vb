''' <summary>
''' The values the forms hand to each other through PublicFunction: what a list form picked, the
''' settings and module flags read for the logged-in user, and the shared arrays of rows.
''' </summary>
Partial Public Module PublicFunction
#Region "Types"
    ''' <summary>One goods row picked in a list (AllSelectKala, FrmStoreProducts, FrmStoreTotalSale).</summary>
    Public Structure KalaSelect
        Public IdKala As Long
        Public Namekala As String
        Public Id As Long
        Public IdAnbar As Long
        Public IdCodeOne As Object
        Public OneGroup As String
        Public TwoGroup As String
        Public Vahed As String
        Public Dk As Object
        Public DK_KOL As Double
        Public DK_JOZ As Double
        Public KolCount As Double
        Public JozCount As Double
        Public Darsad1 As Double
        Public Darsad2 As Double
        Public Batch As Object
        Public ShamsiExp As Object
        Public MiladiExp As Object
        Public CostL_4 As Object
        Public Costl_5 As Object
        Public CostSkala As Object
        Public Cost_Bazar As Object
        Public str1 As Object
    End Structure

    ''' <summary>
    ''' One row picked in the visit-path lists (PathVGroupP, Day_List). As a module member this name
    ''' hides System.IO.Path in every file, so the two System.IO.Path calls the files make without
    ''' qualification (Frm_MainTabs, FrmTTMSExport.BtnExportMdbFile) are passed on from here.
    ''' </summary>
    Public Structure path
        Public Id As Object
        Public Shared Function Combine(ByVal ParamArray Paths() As String) As String
            Return System.IO.Path.Combine(Paths)
        End Function
        Public Shared Function GetDirectoryName(ByVal FilePath As String) As String
            Return System.IO.Path.GetDirectoryName(FilePath)
        End Function
    End Structure

    ''' <summary>One article of an automatic document, filled by GetSanadInfo and saved by SaveManualsanad.</summary>
    Public Structure ItemSanad
        Public IdMoein As Object
        Public MoeinName As String
        Public IdTafsil As Object
        Public TafsilName As String
        Public Refrence As Object
        Public Bed As Double
        Public Bes As Double
        Public ArticleDesc As String
        Public State As Object
        Public idchk As Long
        Public FollowUpID As Object
        Public FollowUpDate As Object
        Public FloatMoeinRef As Object
        Public FloatMoeinName As Object
        Public FloatTafsilRef As Object
        Public FloatTafsilName As Object
    End Structure

    ''' <summary>A document whose print is put off (ListDelayPrintArray).</summary>
    Public Structure DelayPrint
        Public IdFactor As Long
        Public Kind As String
        Public D_Date As String
        Public EndDate As String
        Public Darsad As String
        Public Disc As String
    End Structure

    ''' <summary>One bank transfer of a multiple receipt (List_HavaleArray).</summary>
    Public Structure Havale
        Public Id As Object
        Public IdSanad As Object
        Public Idbank As Object
        Public IdMoeinBank As Object
        Public IdMoeinPeople As Object
        Public Idpos As Object
        Public Namepos As String
        Public Nam As Object
        Public MonHavaleh As Object
        Public HavalehDesc As Object
        Public FollowUpId As Object
        Public Type_R As Object
        Public Type_number As Object
    End Structure

    ''' <summary>A FIFO cost entry of a goods item (FifoCostKalaArray).</summary>
    Public Structure FifoCostKala
        Public idkala As Long
        Public IdAnbar As Long
        Public IdFactor As Long
        Public co As Double
        Public str As String
        Public dat As String
        Public type As Integer
        Public FSELL As Double
    End Structure

    ''' <summary>A line of a web-shop order (ListStoreOrderArray).</summary>
    Public Structure StoreOrder
        Public IdKala As Object
        Public IdManual As Object
        Public NamKala As Object
        Public NamVahed As Object
        Public GroupKala As Object
        Public DK As Object
        Public DK_KOL As Object
        Public DK_JOZ As Object
        Public KolCount As Double
        Public JozCount As Double
        Public OldKolCount As Double
        Public OldJozCount As Double
        Public price As Decimal
        Public Oldprice As Decimal
        Public KolBuy As Decimal
        Public Discount As Decimal
        Public Total As Decimal
    End Structure

    ''' <summary>The customer of a web-shop order (ListStoreCustomerArray).</summary>
    Public Structure StoreCustomer
        Public Id As Object
        Public Name As Object
        Public Address As Object
        Public IdCity As Object
        Public CityName As Object
        Public Visitorid As Object
        Public note As String
        Public payment_method As String
        Public shipping_total As Decimal
        Public total As Decimal
        Public total_discount As Decimal
    End Structure

    ''' <summary>A goods item given as an alternative in a discount basket (alternativeKalaArray).</summary>
    Public Structure AlternativeKala
        Public idKala As Object
        Public IdSabadDiscount As Object
        Public nameKalaR As Object
        Public MiladiExp As Object
    End Structure

    ''' <summary>Target sales of a visitor: goods, group shares (ListKala, ListDarsad, ListODarsad).</summary>
    Public Structure VisitKala
        Public Idkala As Long
        Public NamKala As String
        Public GroupKala As String
        Public Hajm As String
        Public Mon As String
    End Structure
    Public Structure VisitDarsad
        Public IdGroup As Long
        Public Group As String
        Public Darsad As String
        Public Frosh As String
        Public row As Integer
    End Structure

    ''' <summary>A weekday picked in Day_List.</summary>
    Public Structure WeekDayItem
        Public Id As String
        Public name As String
    End Structure

    ''' <summary>A licensed module and whether it is on (FeatureList, CreateObject.CheckFeature).</summary>
    Public Class Feature
        Public Property FeaturName As String
        Public Property FeaturStat As Boolean
    End Class
#End Region

#Region "Shared arrays"
    Public AllSelectKala() As KalaSelect = {}
    Public AllSelectpath() As path = {}
    Public ItemAutoSanad() As ItemSanad = {}
    Public ListDelayPrintArray() As DelayPrint = {}
    Public List_HavaleArray() As Havale = {}
    Public FifoCostKalaArray() As FifoCostKala = {}
    Public ListStoreOrderArray() As StoreOrder = {}
    Public ListStoreCustomerArray() As StoreCustomer = {}
    Public alternativeKalaArray() As AlternativeKala = {}
    Public ListKala() As VisitKala = {}
    Public ListDarsad() As VisitDarsad = {}
    Public ListODarsad() As VisitDarsad = {}
    Public WeekDaySelect() As WeekDayItem = {}
    Public FeatureList As New List(Of Feature)
    ''' <summary>Ids of the mobile documents picked in FrmGetPayMobile for FrmAlmasExitSanad.</summary>
    Public CNamKala As New List(Of String)
#End Region

#Region "Values picked in list forms"
    Public IdKala As Long
    Public Tmp_Namkala As String = ""
    Public Tmp_OneGroup As String = ""
    Public Tmp_TwoGroup As String = ""
    Public Tmp_String1 As String = ""
    Public Tmp_String2 As String = ""
    Public TmpAddress As String = ""
    Public TmpTell1 As String = ""
    Public TmpTell2 As String = ""
    Public TmpVahed As String = ""
    Public TmpTypeFactor As String = ""
    Public TmpShamsiEXP As String = ""
    Public TmpMiladiEXP As String = ""
    Public DK As Boolean
    Public DK_KOL As Double
    Public DK_JOZ As Double
    Public KolCount As Double
    Public JozCount As Double
    Public Idanbar As Long
    Public namAnbar As String = ""
    Public namAnbar2 As String = ""
    Public SelectAnbarId As Long
    Public batchnumber As String = ""
    Public IdBatchForKala As String = ""
    Public NamBatchForKala As String = ""
    Public secondaryIdBatchForKala As String = ""
    Public CountSecondaryBatch As String = ""
    Public Manualid As String = ""
    Public CurSanad As Long
    Public OldSanad As Long
    Public tempidPeople As Long
    Public tempidGroup As String = ""
    Public tempidkol As String = ""
    Public tempidMoein As String = ""
    Public tempNameMoein As String = ""
    Public tempidTafsil As String = ""
    Public tempNameTafsil As String = ""
    Public temprefrence As String = ""
    Public IdcodeOne_Kala As String = ""
    Public Idcodetwo_Kala As String = ""
    Public IdNosellreason As Long
    Public NosellReasonNam As String = ""
    Public IdShowWithoutRefrence As Long
    Public IdTwoShowWithoutRefrence As Long
    Public SelectedIdOneGroupFloating As Object
    Public SelectedIdTwoGroupFloating As Object
    Public SelectedNameOneGroupFloating As Object
    Public SelectedNameTwoGroupFloating As Object
    Public Descrition As String = ""
    Public Get_Date_Sodoor As String = ""
    Public show_taraf_hesab_in_daryaft_pardakht As String = ""
    Public TempReturnChkDesc As String = ""
    Public StrMobileGetPayReasonReject As String = ""
    Public HeaderTextTarazDouble As String = ""
    Public StringOptionToPrint As String = ""
    Public StrFeOrEndFeForMoneyKala As String = ""
    Public DiscFactor As String = ""
    Public Date_EndAccounting As String = ""
    Public DELAYTYPE As Long
    Public SalarySelectedTab As Integer
    Public maxProgressbar As Integer
    Public StateSelectConvertOrPreView As Integer
    Public FloatValueToExitConversanad As Integer
    Public valueToExitConversanad As Integer
    Public SOSExit As Integer
    Public InComFromFrmLock As Integer
    Public LockStateTruePass As Integer
    Public Fnew As Boolean
    Public MultiHavaleh As Boolean
    Public MultiHavaleh_savestate As Boolean
    Public saveReportForAllUser As Boolean
#End Region

#Region "Settings and module flags"
    ''' <summary>Modules: 1 when on. Filled from the licence flags by the code that loads the main form.</summary>
    Public ExpState As Integer
    Public PartNumber As Integer
    Public SecondaryBatchState As Integer
    Public Double_State As Integer
    Public Ver5Light_State As Integer
    Public StateGetPayMobile As Integer
    Public TTMSState As Integer
    Public ZOId As Integer
    Public Catalog_State As Boolean
    Public SMS As Boolean
    Public hasNewFloatingCoding As Boolean
    Public hasProductionLine As Boolean
    Public hasVahed3 As Boolean
    Public HasVahed3Show As Boolean
    Public HoldingState As Boolean
    Public HoldingIsCenter As Boolean
    Public HoldingIsCentralized As Boolean
    Public TransferSellToBuy_State As Boolean
    Public SampleTranslateState As Boolean
    ''' <summary>Program settings of the user (SettingProgram).</summary>
    Public STParallelForm As Boolean
    Public STSystemAccountingKala As Integer
    Public STMojodyKhalesSanad As Boolean
    Public AutoConvert As Boolean
    Public AutoNumChek As Boolean
    Public CurrentDateForMobileGet As Boolean
    Public EndFeWithAnbar As Boolean
    Public DoNotShowFeBuy As Boolean
    Public ShowFeInTranslateAnbar As Boolean
    Public AllowEditFeInTransferAnbar As Boolean
    Public AllowChangeCashDiscount As Boolean
    Public AllowSaveBeforeStartDate As Boolean
    Public MojodyKalaOnFactorCharge As Boolean
    Public ShowSpecialDarsadDiscount As Boolean
    Public Insert_UserEditeSanad As Boolean
    Public ImportExcelCostkala As Boolean
    Public UsingKalaCostLevel As Boolean
    Public VbackState As Boolean
    Public FiFo3 As Boolean
    Public MAnbar As Boolean
    Public StateShowTwoGroupFloating As Boolean
    Public UseCustomReport As Boolean
    Public ShowCustomReportSelector As Boolean
    Public StrLabelBatchNam As String = ""
    ''' <summary>Start date (yyyy/MM/dd) of the period.</summary>
    Public StartDate As String = ""
    ''' <summary>Days shown in FrmShowTodayChk, one digit per rule.</summary>
    Public S27 As String = ""
    ''' <summary>Card reader: 0 PcPosFactory, 1 Intek; "COM" or LAN; port, address and bank.</summary>
    Public PosType As Integer
    Public PosMediaType As String = ""
    Public POSPortName As String = ""
    Public POSIpAddress As String = ""
    Public POSIdBank As Long
    Public POSNameBank As String = ""
    ''' <summary>Web shop: address, protocol, WooCommerce keys and the sync options (StoreConfig).</summary>
    Public SiteName As String = ""
    Public SiteProtocol As String = ""
    Public WoUser As String = ""
    Public WoPass As String = ""
    Public StoreAutoUpdateAll As Boolean
    Public StoreAutoUpdatePeriod As Integer
    Public StoreJustSync As Boolean
    Public StoreDraftProduct As Boolean
    Public StoreUpdatingTime As Boolean
#End Region

End Module
