Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' The classic main window, opened by LoginForm after login (LoadMainForm does the start-up work).
''' Its menu is built from MenuTable: the menus, tabs and items of the new design's menu data
''' (DatabaseAction.Create_NewDesign_Tables) plus the forms nothing else opens. Every item opens its
''' form through Frm_MainTabs.ShowFormByName, and is enabled by the same encrypted item/tab flags and
''' licence features (CreateObject.CheckFeature) as the new design's tiles.
''' </summary>
Public Class FrmMain

    ''' <summary>ZarinTab.TabName and its caption (the submenu).</summary>
    Private Shared ReadOnly TabCaptions(,) As String = {
        {"Tab_PeopleAndPart", "طرف حساب و مناطق"},
        {"Tab_DefineUser", "کاربران"},
        {"Tab_Financial", "مالی"},
        {"Tab_DefineKalaAndAnbar", "کالا و انبار"},
        {"Tab_OneTime", "اول دوره"},
        {"Tab_ReportPeople", "گزارشات طرف حساب"},
        {"Tab_RelationUsers", "کاربر"},
        {"Tab_RelationVisitor", "ویزیتور"},
        {"Tab_Relationdistribution", "موزع و مامور توزیع"},
        {"Tab_RelationKalaAndAnbar", "کالا و انبار"},
        {"Tab_RelationDiscounts", "تخفیفات و جوایز"},
        {"Tab_RelationSales", "روابط فروش"},
        {"Tab_GeneralSettingsApp", "تنظیمات عمومی"},
        {"Tab_AppVisitor", "اپلیکیشن بازاریاب"},
        {"Tab_AppOrder", "اپلیکیشن مشتریان"},
        {"Tab_AppWarehousing", "اپلیکیشن انبارداری"},
        {"Tab_AppManageBoard", "اپلیکیشن منیج بورد"},
        {"Tab_Factor", "صدور فاکتور"},
        {"Tab_FinancialProcesses", "امور مالی"},
        {"Tab_Queries", "استعلامات"},
        {"Tab_FinancialAccounting", "حسابداری مالی"},
        {"Tab_SMSpanel", "پنل پیامکی"},
        {"Tab_StoreMaker", "فروشگاه ساز"},
        {"Tab_Taxsystem", "سامانه های مالیاتی"},
        {"Tab_TTAC", "سامانه غذا و داور"},
        {"Tab_GeneralSettings", "تنظیمات عمومی"},
        {"Tab_SystemSettings", "تنظیمات سیستمی"},
        {"Tab_ReportAnbar", "گزارشات انبار"},
        {"Tab_ReportKala", "گزارشات کالا"},
        {"Tab_OperationsAnbar", "عملیات"},
        {"Tab_ReportFinancial", "گزاراشات مالی"},
        {"Tab_ReportsodKhales", "گزارشات سود و زیان"},
        {"Tab_SalesManagementReports", "گزارشات مدیریت فروش"},
        {"Tab_ManagementReports", "گزارشات مدیریتی"},
        {"Tab_GraphicalReports", "گزارشات نموداری"},
        {"Tab_CRM", "CRM"},
        {"Tab_Salary", "حقوق و دستمزد"},
        {"Tab_ManageDashboard", "داشبورد مدیریتی"},
        {"Tab_ExpirationDate", "تاریخ انقضا"},
        {"Tab_DevicePos", "ارتباط با کارتخوان"},
        {"Tab_Holding", "هلدینگ"},
        {"Tab_CatalogMaker", "کاتالوگ ساز"},
        {"Tab_ProductionLine", "خط تولید"},
        {"Tab_Almass", "الماس"}
    }

    ''' <summary>One line per menu entry: menu caption, tab (ZarinTab.TabName, "" = directly under the menu), caption, FormName.</summary>
    Private Shared ReadOnly MenuTable(,) As String = {
        {"داشبورد", "", "داشبورد", "FrmDashBoard"},
        {"داشبورد", "", "منوی جدید", "NewFrmMain"},
        {"داشبورد", "", "قفل سیستم", "FrmLock"},
        {"تعاریف", "Tab_PeopleAndPart", "مناطق", "DefineCity"},
        {"تعاریف", "Tab_PeopleAndPart", "گروه ویژه", "DefineGroupP"},
        {"تعاریف", "Tab_PeopleAndPart", "طرف حساب", "DefinePeople"},
        {"تعاریف", "Tab_PeopleAndPart", "طرف حساب موقت", "Mobile_ListPeople"},
        {"تعاریف", "Tab_PeopleAndPart", "طرف حساب ارزش افزوده", "Frm_People_AddedValue"},
        {"تعاریف", "Tab_PeopleAndPart", "پارت", "DefinePart"},
        {"تعاریف", "Tab_DefineUser", "کاربر", "FrmUserAccount"},
        {"تعاریف", "Tab_DefineUser", "ویزیتور", "DefineVisitor"},
        {"تعاریف", "Tab_DefineUser", "مامور توزیع و راننده", "Define_Driver"},
        {"تعاریف", "Tab_DefineUser", "تغییر رمز کاربر", "FrmUserPass"},
        {"تعاریف", "Tab_DefineUser", "تنظیمات دستگاه موبایل", "Frm_Mobile_Imei"},
        {"تعاریف", "Tab_Financial", "سرمایه گذار", "DefineSarmayeh"},
        {"تعاریف", "Tab_Financial", "تعریف اموال", "DefineAmval"},
        {"تعاریف", "Tab_Financial", "تعریف هزینه", "DefineCharge"},
        {"تعاریف", "Tab_Financial", "تعریف درآمد", "DefineDaramad"},
        {"تعاریف", "Tab_Financial", "خدمات", "DefineService"},
        {"تعاریف", "Tab_Financial", "صندوق", "DefineBox"},
        {"تعاریف", "Tab_Financial", "بانک", "DefineBank"},
        {"تعاریف", "Tab_Financial", "لیست بانک ها", "DefineOtherBank"},
        {"تعاریف", "Tab_Financial", "دسته چک ها", "Manage_Chk_Bank"},
        {"تعاریف", "Tab_Financial", "بدهی مشکوک الوصول", "FrmReportDebt"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "قرعه کشی", "DefineLottery"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "انبار", "DefineAnbar"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "کالا", "DefineKala"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "گروه کالا", "DefineGroup"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "واحد کالا", "DefineDefine_Vahed"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "سبد کالا", "FrmDefineSabad"},
        {"تعاریف", "Tab_DefineKalaAndAnbar", "کالای دارای ارزش افزوده", "Frm_Define_AddedValue"},
        {"تعاریف", "Tab_OneTime", "موجودی اولیه کالا", "Kala_OneTime"},
        {"تعاریف", "Tab_OneTime", "موجودی اولیه اسناد", "Check_Ontime"},
        {"تعاریف", "Tab_OneTime", "تراز اول دوره", "TrazOne"},
        {"تعاریف", "Tab_OneTime", "وعده اول دوره", "FrmDelayFactor_0"},
        {"روابط", "Tab_RelationUsers", "کاربر و سطوح انبار", "DefineUserRLevelAnbar"},
        {"روابط", "Tab_RelationUsers", "اولویت ویزیت طرف حساب", "FrmPeoplePerority"},
        {"روابط", "Tab_RelationUsers", "کاربر و طرف حساب", "DefinePTF"},
        {"روابط", "Tab_RelationUsers", " کاربر و طرف حساب ممنوعه", "DefineUserNotRP"},
        {"روابط", "Tab_RelationUsers", "کاربر و  صندوق", "DefineUTB"},
        {"روابط", "Tab_RelationUsers", "کاربر و بانک", "FrmDefine_UserAndBank"},
        {"روابط", "Tab_RelationUsers", "کاربر و  انبار", "DefineUTA"},
        {"روابط", "Tab_RelationUsers", "کابر و ویزیتور", "FrmDefineUserRVisitor"},
        {"روابط", "Tab_RelationUsers", "کاربر  و سبد", "FrmDefineUserRSabad"},
        {"روابط", "Tab_RelationUsers", "کاربر و شهرستان", "FrmDefineUserRCity"},
        {"روابط", "Tab_RelationUsers", "کاربر و سرمایه ممنوعه", "FrmDefineUserRSarmayeh"},
        {"روابط", "Tab_RelationUsers", "کاربر  و هزینه ممنوعه", "FrmDefineUserRCharge"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و طرف حساب", "DefineDirectVTP"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و طرف حساب ممنوعه", "DefineVTP"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و مسیر", "DefineVPR"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و انبار", "DefineVTA"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و مسیر روز", "DefinePDR"},
        {"روابط", "Tab_RelationVisitor", "ویزیتورو مسیر و گروه ویژه", "PathVGroupP"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و سیکل ویزیت", "FrmDefineCycleVisit"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و گروه ویژه", "DefineVisitorNotRGroup"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و بانک", "FrmVisitorBank"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و صندوق", "FrmVisitorRBox"},
        {"روابط", "Tab_RelationVisitor", "ویزیتور و سبد", "FrmSabadRVisitor"},
        {"روابط", "Tab_RelationVisitor", "تغییر گروهی گروه ویژه مشتریان", "FrmTransferGroupP"},
        {"روابط", "Tab_RelationVisitor", "تغییر گروهی مسیر مشتریان", "FrmTransferPath"},
        {"روابط", "Tab_RelationVisitor", "تعریف سیکل", "FrmAddVisitCycle"},
        {"روابط", "Tab_RelationVisitor", "روزهای کاری", "FrmWorkDay"},
        {"روابط", "Tab_Relationdistribution", "مامور توزیع و بانک", "FrmDistributerBank"},
        {"روابط", "Tab_RelationKalaAndAnbar", "کالا و قیمت در شهرستان", "DefineCostKala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "کالا و قیمت ویژه", "FrmListPromotion"},
        {"روابط", "Tab_RelationKalaAndAnbar", "گروه کالا و قیمت ویژه", "Frm_GroupKalaPromotion"},
        {"روابط", "Tab_RelationKalaAndAnbar", "سبد کالا و گروه ویژه", "FrmSabadRPeople"},
        {"روابط", "Tab_RelationKalaAndAnbar", "کالا و سبد", "FrmDefineSabadKala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "کالا و وعده تسویه", "DefineKalaRate"},
        {"روابط", "Tab_RelationKalaAndAnbar", "قیمت گذاری کالا", "DefineCostKalaDarsad"},
        {"روابط", "Tab_RelationKalaAndAnbar", "قیمت گذاری کالا(تاریخ انقضا)", "FrmManageKalaPrice"},
        {"روابط", "Tab_RelationKalaAndAnbar", "گروه وِیژه مشتری و انبار", "FrmDefineGroup_P_Anbar"},
        {"روابط", "Tab_RelationKalaAndAnbar", "هدف سبد کالا", "FrmDefineGoalSabadKala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "سهمیه بندی ویزیتور _ کالا", "FrmDefineVisitorSharekala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "رابطه کالا و سطوح قیمت", "DefineLevelCostKala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "قیمت گذاری کالا (جدید)", "FrmDarsadCostKala"},
        {"روابط", "Tab_RelationKalaAndAnbar", "تاریخچه کالا و قیمت در شهرستان", "FrmCostKala_LOG"},
        {"روابط", "Tab_RelationDiscounts", "سبدکالا و تخفیف حجمی-ریالی", "FrmSabadRDiscount"},
        {"روابط", "Tab_RelationDiscounts", "سبدکالا و تخفیف حجمی-عددی", "FrmSabadRDiscount1"},
        {"روابط", "Tab_RelationDiscounts", "کالا و تخفیف نقدی-اعلامی", "FrmKalaRDiscount"},
        {"روابط", "Tab_RelationDiscounts", "سبد و تخفیف نقدی-اعلامی", "FrmSabadRDiscount3"},
        {"روابط", "Tab_RelationDiscounts", "سطر کالا ی فاکتورو جایزه", "FrmSabadRowRAward"},
        {"روابط", "Tab_RelationDiscounts", "سطر کالای فاکتور و تخفیف", "FrmFactorRowRDiscount"},
        {"روابط", "Tab_RelationDiscounts", "کالا و جایزه", "DefineKalaDiscount"},
        {"روابط", "Tab_RelationDiscounts", "سبد کالا و جایزه", "DefineSabadDiscount"},
        {"روابط", "Tab_RelationDiscounts", "کالا دارای تخفیف ویژه", "Frm_DefineSpecialKalaDisc"},
        {"روابط", "Tab_RelationDiscounts", "تخفیف سبد کالا", "FrmDiscountSabad"},
        {"روابط", "Tab_RelationDiscounts", "تعریف رابطه سبد و جایزه", "FrmAddEditSabadRowRAward"},
        {"روابط", "Tab_RelationDiscounts", "رابطه سبد کالا و شهرستان ممنوعه", "FrmDefineSabadRCity"},
        {"روابط", "Tab_RelationSales", "تعریف روابط فروش", "FrmSalesRelations"},
        {"روابط", "Tab_RelationSales", "فروش هدف ویزیتور  بر حسب گروه اصلی", "RelationListVisitorFrosh_One"},
        {"روابط", "Tab_RelationSales", "فروش هدف ویزیتور  برحسب گروه فرعی", "RelationListVisitorFrosh_Two"},
        {"روابط", "Tab_RelationSales", "فروش هدف ویزیتور بر حسب کالا", "RelationListVisitorFrosh"},
        {"روابط", "Tab_RelationSales", "پورسانت بر حسب قیمت ویزیتور", "FrmDefine_SellPowerCraft"},
        {"روابط", "Tab_RelationSales", "فروش هدف کاربر بر حسب گروه اصلی", "RelationListUserFrosh_One"},
        {"روابط", "Tab_RelationSales", "فروش هدف کاربر بر حسب گروه فرعی", "RelationListUserFrosh_Two"},
        {"روابط", "Tab_RelationSales", "فروش هدف کاربر برحسب کالا", "RelationListUserFrosh"},
        {"روابط", "Tab_RelationSales", "رابطه ویزیتور و فروش هدف-گروه فرعی", "RelationVisitorFrosh_Two"},
        {"عملیات حسابداری", "Tab_Factor", "فاکتور خرید", "FrmFactor_0"},
        {"عملیات حسابداری", "Tab_Factor", "برگشت از خرید", "FrmFactor_1"},
        {"عملیات حسابداری", "Tab_Factor", "پیش فاکتور خرید", "FrmFactor_10"},
        {"عملیات حسابداری", "Tab_Factor", "فاکتور فروش", "FrmFactor_3"},
        {"عملیات حسابداری", "Tab_Factor", "برگشت از فروش", "FrmFactor_4"},
        {"عملیات حسابداری", "Tab_Factor", "ضایعات", "FrmFactor_6"},
        {"عملیات حسابداری", "Tab_Factor", "پیش فاکتور فروش", "FrmFactor_7"},
        {"عملیات حسابداری", "Tab_Factor", "فاکتور خدمات", "FrmFactor_8"},
        {"عملیات حسابداری", "Tab_Factor", "مدیریت فاکتور های سیستم", "ManageFactor"},
        {"عملیات حسابداری", "Tab_Factor", "شماره شروع فاکتور", "FormSetstartId"},
        {"عملیات حسابداری", "Tab_Factor", "شماره شروع فاکتور از", "SetStartIdFactorFrom"},
        {"عملیات حسابداری", "Tab_Factor", "لیست فاکتورهای سفارشی", "frmReportDataList"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت از طرف حساب", "FrmGetPay_0"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "پرداخت به طرف حساب", "FrmGetPay_1"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "طرف حساب به طرف حساب", "FrmGetPay_2"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "اصلاحیه طرف حساب", "FrmGetPay_13"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت موبایل", "FrmGetPayMobile"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت بر حسب خروجی", "FrmGetPay_14"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت تجمیعی", "FrmGetPay_15"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "ثبت سند هزینه", "FrmGetPay_4"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "هزینه فاکتور خرید", "FrmGetPay_3"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "ثبت سند درآمد", "FrmGetPay_5"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "ثبت سند اموال", "FrmGetPay_6"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "ثبت سند سرمایه", "FrmGetPay_7"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "اضافات و کسورات صندوق", "FrmGetPay_8"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "صندوق به صندوق", "FrmGetPay_9"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "اضافات و کسورات بانک", "FrmGetPay_10"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "بانک به بانک", "FrmGetPay_11"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "انتقالات بانک و صندوق", "FrmGetPay_12"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "مدیریت چک", "Manage_Get_Pay_Chk"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "چاپ برگ چک", "FrmPrintChk"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "رابطه فاکتور و دریافت از طرف حساب", "FrmShowGetPaySanadR"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت گروهی بر حسب خروجی", "FrmMultiGetMoney"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "دریافت گروهی", "FrmMultiGetMoneywithoutfactor"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "چک های روز", "FrmShowTodayChk"},
        {"عملیات حسابداری", "Tab_FinancialProcesses", "پروفایل و سوابق چک", "FrmChequeTimeline"},
        {"عملیات حسابداری", "Tab_Queries", "استعلام  نام کالا", "FrmProfileKala"},
        {"عملیات حسابداری", "Tab_Queries", "استعلام با بارکد کالا", "FrmProfileKala_Barcode"},
        {"عملیات حسابداری", "Tab_Queries", "استعلام مشتری", "FrmCustomerFinancialStatus"},
        {"عملیات حسابداری", "Tab_Queries", "استعلام شماره پیگیری", "FrmSerchFollowUpIdHavale"},
        {"عملیات حسابداری", "Tab_Queries", "محاسبه سود اقساط بانکی", "FrmSodBanki"},
        {"عملیات حسابداری", "Tab_Queries", "راس گیری چک", "FrmRasChk"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "لیست اسناد", "Frm_SanadHesabdary"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "کدینگ حساب", "Frm_SarFasl"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "کدینگ های پیش فرض", "FrmChangeReference"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "کاربر و حساب های ممنوعه", "DefineUserNotRCode"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گزارشات معین جامع", "FrmComprehensiveMoein"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گزارشات معین تجمیعی", "FrmMultiComperMoein"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "تراز آزمایشی", "FrmPilotTaraz"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "ترازنامه", "FrmTraz_dobl"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "سند افتتاحیه/اختتامیه", "FrmSodorPrimaryAndEnd"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "اسناد حسابداری", "Frm_add_sanad"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "اسناد ادغامی", "FrmManageMergeSanad"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "بروز رسانی بها تمام شده", "FrmUpdateFe"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "صدور اسناد زیر سیستم", "FrmConvertSanad"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "مرور حساب", "frmReviewAccount"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گزارش دفاتر", "FrmNewDaftarKol"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گزارش دفتر روزنامه", "FrmDaftarRozname"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "سود و زیان ناویژه", "FrmNewSodKhales"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "تبدیل وضعیت  پیش نویس به موقت", "FrmConvertpishSanadToTemp"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "تبدیل وضعیت موقت به دائم", "FrmConvertTemSanadToPermanent"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "مرتب سازی", "FrmSanadOrdering"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "حساب شناور", "FrmFloatingCoding"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", " انواع دریافت و پرداخت", "FrmMoeinRelSubSystem"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گروه های شناور", "FrmFloatingGroup"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "انتقال به دوره مالیاتی", "FrmTransferSanadToTaxPeriod"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "لیست آرتیکل اسناد", "FrmAccountingListOne"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "لیست اسناد اول دوره", "FrmPrimarysanadList"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "معین های سند اتوماتیک", "FrmSelectMoeinForAutoDocument"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "گزارش دفاتر شناور", "FrmFloatingDaftarKol"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "مرور حساب جدید", "frmNewReviewAccount"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "سرفصل جدید", "DefineOtherSarFasl"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "اعمال سرفصل", "FrmSetRefrence"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "لیست بخش های فاقد کدینگ", "FrmShowItemWithoutRefrence"},
        {"عملیات حسابداری", "Tab_FinancialAccounting", "تاریخ شروع", "FrmSetStartDate"},
        {"مدیریت انبار", "Tab_ReportAnbar", "صدور رسید تامین", "FrmFactor_9"},
        {"مدیریت انبار", "Tab_ReportAnbar", "مدیریت رسید تامین", "ManageResidTamin"},
        {"مدیریت انبار", "Tab_ReportAnbar", "انبار گردانی", "FrmAnbarHandling"},
        {"مدیریت انبار", "Tab_ReportAnbar", "کاردکس انبار", "Kardex_Anbar"},
        {"مدیریت انبار", "Tab_ReportAnbar", "موجودی انبار", "FrmMojodyAnbar"},
        {"مدیریت انبار", "Tab_ReportAnbar", "موجودی ریالی انبار", "FrmMojodyMoneyAnbar"},
        {"مدیریت انبار", "Tab_ReportAnbar", "سهمیه بندی انبار", "FrmStockQuota"},
        {"مدیریت انبار", "Tab_ReportAnbar", "خروجی فاکتور", "FrmExitFactor"},
        {"مدیریت انبار", "Tab_ReportAnbar", "موجودی منفی انبار", "FrmShowNegativeStock"},
        {"مدیریت انبار", "Tab_ReportAnbar", "گزارش کاردکس", "CRRpt_Tarakom"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات خرید کالا", "ReportBuy"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات خرید خالص", "ReportBuyKhales"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات برگشت از خرید", "ReportBackBuy"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات فروش کالا", "ReportSell"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش پیش فاکتور کالا", "FrmReportPreSell"},
        {"مدیریت انبار", "Tab_ReportKala", "جمع فروش", "ReportSumSell"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش برگشت از فروش", "ReportBackSell"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات ضایعات", "ReportDamage"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارشات خدمات", "ReportService"},
        {"مدیریت انبار", "Tab_ReportKala", "کاردکس کالا", "Kardex_Kala"},
        {"مدیریت انبار", "Tab_ReportKala", "موجودی کالا", "FrmMojodyKala"},
        {"مدیریت انبار", "Tab_ReportKala", "موجودی ریالی کالا", "FrmMojodyMoneyKala"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش حداقل نقطه سفارش", "FrmLowMojodyKala"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش حداکثر نقطه سفارش", "FrmHightMojodyKala"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش تردد کالا", "FrmBalanceKala"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش پیش بینی فروش و سفارش خرید", "Frm_Pishbini_Foroush"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش گردش کالا", "FrmGardeshKala"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش انقضا کالا", "FrmReportExpair"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش فروش خالص", "FrmFroshKhales"},
        {"مدیریت انبار", "Tab_ReportKala", "گزارش فروش ناخالص", "ReportSell2"},
        {"مدیریت انبار", "Tab_ReportKala", "مقایسه فروش", "ReportCompareSell"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "انتقالات انبار 1", "FrmAnbarToAnbar"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "انتقالات انبار2", "FrmAnbar2AnbarTwo"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "تولید بارکد", "Report_Kala_BarCode"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "انبار گردانی", "FrmNewAnbarHandling"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "انتقال کالا از انبار به انبار", "FrmNewAnbar2AnbarTow"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "نمایش انتقال کالا از انبار به انبار", "FrmNewAnbarToAnbarShow"},
        {"مدیریت انبار", "Tab_OperationsAnbar", "ویرایش دسته جمعی کالا", "FrmEditAllkala"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "معین طرف حساب", "Moein_People"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "معین مالی کالایی", "Moein_KalaPeople"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "معین صندوق", "Moein_BOX"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "موجودی صندوق", "FrmMojodyBox"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "معین بانک", "Moein_Bank"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "موجودی بانک", "FrmMojodyBank"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "دفتر کل", "FrmDaftarKol"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "درصد ریسک", "FrmRisk"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "دفتر روزانه", "FrmDaftarDay"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "گزارش هزینه", "FrmReport_Charge"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "گزارش درآمد", "FrmReport_Daramad"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "گزارش اموال", "FrmReport_Amval"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "گزارش سرمایه", "FrmReport_Sarmaeh"},
        {"مدیریت طرف حساب", "Tab_ReportPeople", "سود سرمایه گذاران", "FrmDarsadSarmaye"},
        {"مدیریت مالی", "Tab_ReportFinancial", "گزارش اسناد دریافتی", "FrmReportGetChk"},
        {"مدیریت مالی", "Tab_ReportFinancial", "گزارش اسناد پرداختی", "FrmReportPayChk"},
        {"مدیریت مالی", "Tab_ReportFinancial", "گزارش اسناد براتی", "FrmReportBratChk"},
        {"مدیریت مالی", "Tab_ReportFinancial", "اطلاع رسانی مالی", "FrmInfoStateMoney"},
        {"مدیریت مالی", "Tab_ReportFinancial", "گزارش بدهی ها", "FrmReportDebt"},
        {"مدیریت مالی", "Tab_ReportFinancial", "سابقه چک", "FrmPathChk"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "گزارش سود بچ کالا", "FrmSodPart"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "سود فاکتور", "SodFactor"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "سود کالا", "AllKalaSod"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "سود طرف حساب", "SodFactor2"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "سود و زیان خالص", "ReportsodKha"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "سود و زیان ناخالص", "FrmSodNKhales"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "تخفیفات", "FrmDiscount"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "تخفیفات کالا", "FrmKalaDiscount"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "ترازنامهT", "TrazTwo"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "ترازنامه دو ستونی", "Traz2Column"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "ترازنامه چهار ستونی", "Traz4Column"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "شیوه محاسبه سود و زیان ناویژه", "FrmInfoFrmNewSodKhales"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "صورت سود و زیان", "S_SodoZian"},
        {"مدیریت مالی", "Tab_ReportsodKhales", "گزارش هیبریدی", "FrmShowReportHybrid"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "فروش کاربر", "FrmReportFroshUser"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "جمع فروش کاربر", "ReportFroshAllUser"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "عملکرد کاربر", "ReportFroshStateUser"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "فروش ویزیتور", "FrmReportFroshVisitor"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "جمع فروش ویزیتور", "ReportFroshAllVisitor"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "عملکرد ویزیتور", "ReportStateAllVisitor"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "پورسانت ویزیتور", "FrmGoalPorsant"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "عملکرد موزع", "FrmReportReciver"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "عملکرد روزانه سیکل", "FrmNoSellCycle"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "فروش هدف", "FrmGoalVisitor"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "مسیر مشتریان", "FrmPathPeople"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "مدیریت بازار", "FrmManageFrosh"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "پوشش مشتری", "FrmPosheshM"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "گزارش هیبریدی", "FrmReportHybrid"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "پورسانت ردیفی کالا", "FrmReport_LinePorsant"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "اختلاف قیمت", "FrmPriceDifference"},
        {"مدیریت فروش", "Tab_SalesManagementReports", "فروش سهمیه بندی", "FrmReportVisitorSharekala"},
        {"مدیریت اپلیکیشن ها", "Tab_GeneralSettingsApp", "بروزرسانی اپلیکیشن ها", "FrmAppUpdate"},
        {"مدیریت اپلیکیشن ها", "Tab_GeneralSettingsApp", "ارسال نوتیفیکیشن", "FrmAppNotificatSetting"},
        {"مدیریت اپلیکیشن ها", "Tab_GeneralSettingsApp", "چاپ سفارشی موبایل", "Frmmobile_HeaderAndFooter"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "تعریف دستگاه موبایل", "Frm_Mobile_Imei"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "مدیریت فاکتور های بازاریاب", "Mobile_ManageFactor"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "دریافت و پرداخت موبایل", "FrmGetPayMobile"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "انتقالات انبار ویزیتور", "ManageTranslatAnbar"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "انبارگردانی موبایل", "FrmMobileAnbarHandling"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "تعریف نظرسنجی", "FrmPollSetting"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "کد تخفیفی عبوری از اعتبار", "FrmIncreaseCreditLimit"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "ثبت شناسه IMEI", "Frm_Mobile_setting_IMEI"},
        {"مدیریت اپلیکیشن ها", "Tab_AppVisitor", "فاکتورهای تایید نشده", "FrmMobileFactorAutoSaveError"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "تنظیمات سفارشگیر ورژن 3", "FrmWebSetting"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "تنظیمات سفارشگیر ورژن 4", "FrmWebSetting_4"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "مدیریت فاکتورهای مشتریان", "Mobile_ManageFactor_1"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "مدیریت کنترل موجودی", "FrmControlCount"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "تعریف روش های ارسال", "FrmShippingMethod"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "جشنواره مشتریان", "FrmCustomerFestival"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "مدیریت کامنت ها", "frmkalaComment"},
        {"مدیریت اپلیکیشن ها", "Tab_AppOrder", "اطلاعیه", "FrmNotificationCenter"},
        {"مدیریت اپلیکیشن ها", "Tab_AppWarehousing", "تعریف نقش", "frmDefineRoleUser"},
        {"مدیریت اپلیکیشن ها", "Tab_AppWarehousing", "تعریف سطوح انبار", "FrmAnbarLevel"},
        {"مدیریت اپلیکیشن ها", "Tab_AppWarehousing", "رابطه کاربر و نقش", "frmUserRrole"},
        {"مدیریت اپلیکیشن ها", "Tab_AppManageBoard", "رابطه کابر و ویزیتور", "FrmDefineUserRVisitor"},
        {"مدیریت اپلیکیشن ها", "Tab_CatalogMaker", "کاتالوگ ساز زرین", "FrmCatalogMaker"},
        {"مدیریت اپلیکیشن ها", "Tab_CatalogMaker", "ثبت دسته بندی کاتالوگ ساز", "FrmCatalogCategory"},
        {"مدیریت اپلیکیشن ها", "Tab_CatalogMaker", "کالاهای پیشنهادی کاتالوگ ساز", "FrmCatalogSuggestKala"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "مشتریان فروشگاه", "FrmStoreCustomer"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "فروشگاه ساز", "ZarinStoreMaker"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "تنظیمات", "FrmStoreConfig"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "ویژگی ها", "FrmStoreAttribute"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "مدیریت فروشگاه", "FrmStoreProducts"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "سفارشات", "FrmStoreOrder"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "مدیریت دسته بندی", "FrmStoreCategory"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "لیست بانک های متصل به فروشگاه", "FrmStoreBank"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "سایر تنظیمات فروشگاه", "FrmStoreMoreConfig"},
        {"مدیریت اپلیکیشن ها", "Tab_StoreMaker", "اتصال محصولات وب سایت", "FrmStoreWebProduct"},
        {"گزارشات", "Tab_ManagementReports", "گزارش خدمات", "FrmServiceDateReport"},
        {"گزارشات", "Tab_ManagementReports", "تیم پخش", "FrmControMali"},
        {"گزارشات", "Tab_ManagementReports", "جمع کالای فاکتور", "FrmSumKalaFactor"},
        {"گزارشات", "Tab_ManagementReports", "پیگیری وعده", "FrmDelayFactor_1"},
        {"گزارشات", "Tab_ManagementReports", "وعده تسویه کالا", "FrmTraceRate"},
        {"گزارشات", "Tab_ManagementReports", "پیگیری فروش", "FrmLastSell"},
        {"گزارشات", "Tab_ManagementReports", "پیگیری خروجی", "FrmReportInfoExit"},
        {"گزارشات", "Tab_ManagementReports", "تاخیر مشتری", "FrmDelayPeople"},
        {"گزارشات", "Tab_ManagementReports", "تابلوی قیمت", "FrmListCostKala"},
        {"گزارشات", "Tab_ManagementReports", "روند ویزیت", "FrmListFactor"},
        {"گزارشات", "Tab_ManagementReports", "عملکرد پخش گرم", "FrmHotSaleTurnover"},
        {"گزارشات", "Tab_ManagementReports", "گزارش تحصیل دار", "FrmCashCollector"},
        {"گزارشات", "Tab_ManagementReports", "مدیریت توزیع", "FrmMobileExitFactor"},
        {"گزارشات", "Tab_ManagementReports", "راس گیری چک", "FrmRasChk"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار فروش بر حسب استان", "FrmChartFroshOstan"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار فروش بر حسب شهرستان", "FrmChartFroshCity"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار فروش بر حسب مسیر", "FrmChartFroshPart"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار چک اسناد دریافتی", "FrmChartGetChk"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار چک اسناد پرداختی", "FrmChartPayChk"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار هزینه", "FrmChart_Charge"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار درآمد", "FrmChart_Daramad"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار اموال", "FrmChart_Amval"},
        {"گزارشات", "Tab_GraphicalReports", "نمودار سرمایه", "FrmChart_Sarmayeh"},
        {"زیر سیستم ها", "Tab_SMSpanel", "دستگاه جی اس ام", "ActiveSMS"},
        {"زیر سیستم ها", "Tab_SMSpanel", "تنظیمات پنل زرین", "FrmMeliPayamak"},
        {"زیر سیستم ها", "Tab_SMSpanel", "وب سرویس خدماتی پنل زرین", "FrmMeliPayamakSetSMSText"},
        {"زیر سیستم ها", "Tab_SMSpanel", "پنل کاوه نگار", "FrmKavenegar"},
        {"زیر سیستم ها", "Tab_SMSpanel", "تنظیمات پنل فراز sms", "FrmFarazSMS"},
        {"زیر سیستم ها", "Tab_SMSpanel", "وب سرویس خدمات فراز sms", "FrmFarazSetSMSText"},
        {"زیر سیستم ها", "Tab_SMSpanel", "مدیریت پیام ها", "FrmManageSms"},
        {"زیر سیستم ها", "Tab_SMSpanel", "ارسال عمومی", "SendGlobalSMS"},
        {"زیر سیستم ها", "Tab_SMSpanel", "ارسال اختصاصی", "SeneSMS"},
        {"زیر سیستم ها", "Tab_SMSpanel", "متن اختصاصی", "SetSMSText"},
        {"زیر سیستم ها", "Tab_SMSpanel", "اطلاعیه", "FrmNotificationCenter"},
        {"زیر سیستم ها", "Tab_SMSpanel", "مدیریت پیام تلگرام", "FrmTelegramManagement"},
        {"زیر سیستم ها", "Tab_SMSpanel", "تنظیمات واتساپ", "FrmWhatsappSetting"},
        {"زیر سیستم ها", "Tab_Taxsystem", "سامانه مودیان", "FrmTaxsystem"},
        {"زیر سیستم ها", "Tab_Taxsystem", "تنظیمات TTMS", "FrmTTMSSetting"},
        {"زیر سیستم ها", "Tab_Taxsystem", "دریافت فایل خرید و فروش", "FrmTTMSExport"},
        {"زیر سیستم ها", "Tab_ProductionLine", "حواله انبار تولید", "FrmTranslateProduction"},
        {"زیر سیستم ها", "Tab_ProductionLine", "فرمول ساخت", "ManageFormulSakht2"},
        {"زیر سیستم ها", "Tab_ProductionLine", "فرمول ساخت (جدید)", "FrmNewFormulProduction"},
        {"زیر سیستم ها", "Tab_ProductionLine", "انتقال تولید", "FrmNewTranslateProduction"},
        {"زیر سیستم ها", "Tab_ProductionLine", "تولید", "FrmNewSanadTawlid"},
        {"زیر سیستم ها", "Tab_TTAC", "تنظیمات پایه شرکت", "Frm_SettingTTAC"},
        {"زیر سیستم ها", "Tab_TTAC", "ثبت اطلاعات پایه کالا", "Frm_DefinekalaTTAC"},
        {"زیر سیستم ها", "Tab_TTAC", "ثبت اطلاعات پایه مشتریان", "Frm_DefinePeopleTTAC"},
        {"زیر سیستم ها", "Tab_TTAC", "ثبت موجودی اول دوره", "FrmPrimaryKala_TTAC"},
        {"زیر سیستم ها", "Tab_TTAC", "تبادل اطلاعات", "FrmExchangeTTAC"},
        {"زیر سیستم ها", "Tab_CRM", "تعریف پروفایل مشتریان", "FrmAttributePeople"},
        {"زیر سیستم ها", "Tab_CRM", "پروفایل مشتریان", "FrmProfilePeople"},
        {"زیر سیستم ها", "Tab_CRM", "مشتریان جذب شده", "FrmReportNewPeopleVisit"},
        {"زیر سیستم ها", "Tab_CRM", "تاریخچه ویزیت", "FrmReportVisitPeople"},
        {"زیر سیستم ها", "Tab_CRM", "دلیل عدم فروش", "Frm_NoSell_Reason"},
        {"زیر سیستم ها", "Tab_CRM", "عدم فروش ویزیتور", "Frm_MobileNoSell"},
        {"زیر سیستم ها", "Tab_CRM", "گزارش عدم فروش", "FrmNotSell"},
        {"زیر سیستم ها", "Tab_CRM", "پوشش مشتری", "FrmPosheshM"},
        {"زیر سیستم ها", "Tab_CRM", "مدیریت پیگیری", "FrmManageFollowing_CRM"},
        {"زیر سیستم ها", "Tab_CRM", "نحوه پیگیری", "FrmShivePeygiri"},
        {"زیر سیستم ها", "Tab_CRM", "تعریف اولویت", "FrmDefine_OlaviatCrm"},
        {"زیر سیستم ها", "Tab_CRM", "عدم فروش", "FrmNewNoSell"},
        {"زیر سیستم ها", "Tab_CRM", "لیست ویژگی و مقدار", "AttributePeople_list"},
        {"زیر سیستم ها", "Tab_Salary", "ساختار حقوق و دستمزد", "FrmSalaryFlow"},
        {"زیر سیستم ها", "Tab_Salary", "عنوان حقوق", "FrmDefineSalaryParameter_1"},
        {"زیر سیستم ها", "Tab_Salary", "گروه شغلی", "FrmDefineSalaryParameter_2"},
        {"زیر سیستم ها", "Tab_Salary", "گروه شغلی و عنوان حقوق", "FrmDefineSalaryParameter_3"},
        {"زیر سیستم ها", "Tab_Salary", "گروه شغلی و پرسنل", "FrmDefineSalaryParameter_4"},
        {"زیر سیستم ها", "Tab_Salary", "ثبت حقوق و دستمزد", "FrmPaySalaries"},
        {"زیر سیستم ها", "Tab_Salary", "مدیریت حقوق و دستمزد", "FrmSalaryManagement"},
        {"زیر سیستم ها", "Tab_Salary", "گزارشات نموداری", "SalaryChart"},
        {"زیر سیستم ها", "Tab_Salary", "اطلاعات پایه بیمه", "FrmBasicInformationTamin"},
        {"زیر سیستم ها", "Tab_Salary", "بیمه تامین اجتماعی", "FrmBimehManagement"},
        {"زیر سیستم ها", "Tab_Salary", "جدول مالیاتی", "ListMaliat"},
        {"زیر سیستم ها", "Tab_Salary", "عملیات بیمه پرسنل", "FrmAdd_EditeBimehManagement"},
        {"زیر سیستم ها", "Tab_Salary", "تهیه دیسکت", "FrmBackupBimeh"},
        {"زیر سیستم ها", "Tab_Salary", "رفع مغایرت اسناد هزینه حقوق و دستمزد", "FrmFixConflict_ChrgeSalaryItem"},
        {"زیر سیستم ها", "Tab_ManageDashboard", "رابطه کاربر و دوره مالی", "FrmDashboardUserR"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "سری ساخت", "FrmDefineBatchLabel"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "سود بچ", "FrmSodPart"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "کاردکس کالا  تاریخ انقضا", "Kardex_Kala_Exp"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "موجودی کالا تاریخ انقضا", "FrmMojodyKala_Exp"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "موجودی ریالی کالا تاریخ انقضا", "FrmMojodyMoneyKalaExp"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "موجودی ریالی انبار تاریخ انقضا", "FrmMojodyMoneyAnbarExp"},
        {"زیر سیستم ها", "Tab_ExpirationDate", "گزارش انقضا کالا", "FrmReportExpair"},
        {"زیر سیستم ها", "Tab_DevicePos", "تعریف دستگاه کارتخوان", "FrmDefinePosDevice"},
        {"زیر سیستم ها", "Tab_Holding", "تعریف نقش هلدینگ", "DefineRole"},
        {"زیر سیستم ها", "Tab_Holding", "حق دسترسی هلدینگ", "Role_Access"},
        {"زیر سیستم ها", "Tab_Holding", "رابطه نقش و شعب", "FrmDefine_Role_Branch"},
        {"زیر سیستم ها", "Tab_Holding", "ارسال به شعب", "SendToBranch"},
        {"زیر سیستم ها", "Tab_Holding", "ذخیره سازی تصاویر در مسیر شعب", "FrmSaveImageInPathHolding"},
        {"تنظیمات", "Tab_GeneralSettings", "مشخصات شرکت", "FrmInfoCompony"},
        {"تنظیمات", "Tab_GeneralSettings", "نسخه پشتیبان", "FrmBackUp"},
        {"تنظیمات", "Tab_GeneralSettings", "مرکز پیام", "FrmMessageCenter"},
        {"تنظیمات", "Tab_GeneralSettings", "تنظیمات عمومی", "FrmSetting"},
        {"تنظیمات", "Tab_GeneralSettings", "ارسال نسخه پشتیبان", "FrmSendBackUpSetting"},
        {"تنظیمات", "Tab_GeneralSettings", "قوانین و شرایط حریم خصوصی", "FrmZarinPrivacy"},
        {"تنظیمات", "Tab_GeneralSettings", "خصوصی سازی", "FrmBackGround"},
        {"تنظیمات", "Tab_GeneralSettings", "تنظیم زبان محلی", "FrmLanguageSetting"},
        {"تنظیمات", "Tab_GeneralSettings", "به روز رسانی سیستم", "FrmUpdateVersion"},
        {"تنظیمات", "Tab_SystemSettings", "حق دسترسی هلدینگ", "Role_Access"},
        {"تنظیمات", "Tab_SystemSettings", "بازسازی اسناد", "RepairSanad"},
        {"تنظیمات", "Tab_SystemSettings", "حق دسترسی", "User_Access"},
        {"تنظیمات", "Tab_SystemSettings", "ردیابی کاربر", "FrmTraceUser"},
        {"تنظیمات", "Tab_SystemSettings", "بستن دوره مالی", "FrmEndAccounting"},
        {"تنظیمات", "Tab_SystemSettings", "انتقال اطلاعات دوره مالی", "FrmTransferData"},
        {"تنظیمات", "Tab_SystemSettings", "گروه کاربری و حق دسترسی", "Frm_DefineUserGroup"},
        {"تنظیمات", "Tab_SystemSettings", "حق دسترسی کاربران", "Frm_User_Access3_New"},
        {"تنظیمات", "Tab_SystemSettings", "بهینه سازی پایگاه داده", "FrmDatabaseOptimization"},
        {"تنظیمات", "Tab_SystemSettings", "گزارش لاگ‌های سیستم", "FrmShowDatabaseLog"},
        {"تنظیمات", "Tab_SystemSettings", "انتقال اسناد ( بستن دوره با تاریخ)", "FrmTransferSanadEndAccounting"},
        {"زیر سیستم ها", "Tab_Almass", "انجام بروزرسانی ها", "FrmAlmasSync"},
        {"زیر سیستم ها", "Tab_Almass", "خروجی فایل دریافت", "FrmAlmasExitSanad"}
    }

    ''' <summary>The entries of MenuTable that the menu data does not list (forms nothing else opens); only their tab's flag applies.</summary>
    Private Shared ReadOnly FormsOutsideMenuData As String() = {
        "FrmAccountingListOne", "FrmPrimarysanadList", "FrmSelectMoeinForAutoDocument", "FrmFloatingDaftarKol", "frmNewReviewAccount", "DefineOtherSarFasl", "FrmSetRefrence",
        "FrmShowItemWithoutRefrence", "FrmSetStartDate", "FormSetstartId", "SetStartIdFactorFrom", "frmReportDataList", "FrmShowGetPaySanadR", "FrmMultiGetMoney",
        "FrmMultiGetMoneywithoutfactor", "FrmShowTodayChk", "FrmChequeTimeline", "FrmNewAnbarHandling", "FrmNewAnbar2AnbarTow", "FrmNewAnbarToAnbarShow", "FrmEditAllkala", "FrmShowNegativeStock",
        "CRRpt_Tarakom", "DefineLevelCostKala", "FrmDarsadCostKala", "FrmCostKala_LOG", "Frm_DefineSpecialKalaDisc", "FrmDiscountSabad", "FrmAddEditSabadRowRAward", "FrmDefineSabadRCity",
        "FrmTransferGroupP", "FrmTransferPath", "FrmAddVisitCycle", "FrmWorkDay", "RelationVisitorFrosh_Two", "FrmInfoFrmNewSodKhales", "S_SodoZian",
        "FrmShowReportHybrid", "FrmStoreCategory", "FrmStoreBank", "FrmStoreMoreConfig", "FrmStoreWebProduct", "FrmCatalogCategory", "FrmCatalogSuggestKala", "Frmmobile_HeaderAndFooter", "Frm_Mobile_setting_IMEI",
        "FrmMobileFactorAutoSaveError", "FrmTelegramManagement", "FrmWhatsappSetting", "FrmManageFollowing_CRM", "FrmShivePeygiri", "FrmDefine_OlaviatCrm", "FrmNewNoSell",
        "AttributePeople_list", "ListMaliat", "FrmAdd_EditeBimehManagement", "FrmBackupBimeh", "FrmFixConflict_ChrgeSalaryItem", "FrmNewFormulProduction", "FrmNewTranslateProduction", "FrmNewSanadTawlid",
        "Frm_DefineUserGroup", "Frm_User_Access3_New", "FrmDatabaseOptimization", "FrmShowDatabaseLog", "FrmTransferSanadEndAccounting", "FrmAlmasSync", "FrmAlmasExitSanad", "FrmDashBoard",
        "NewFrmMain", "FrmLock"}

    ''' <summary>
    ''' Builds the classic main window and its menu. The menu is complete as soon as the form
    ''' exists, but every entry stays enabled until LoadMainForm runs ApplyMenuAccess. So a caller
    ''' that shows the form without calling LoadMainForm gets an unrestricted menu.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' BuildMenu must follow InitializeComponent, because it adds items to MainMenu, and
        ' MainMenu only exists once the designer code has run. Building the menu here lets
        ' MenuEntries and ApplyMenuAccess find the items later.
        BuildMenu()
    End Sub

    ''' <summary>
    ''' Turns each row of MenuTable into one clickable item. It uses up to two levels of parents: a
    ''' top-level menu named by column 0, and, when column 1 is not empty, a tab submenu below it.
    ''' Parents are found or made by GetSubMenu, so rows sharing a menu or tab share one parent.
    ''' Menus and tabs appear in the order their first row appears. Rows are never merged, so a form
    ''' listed under two tabs gets two items.
    ''' </summary>
    Private Sub BuildMenu()
        ' GetLength(0) is the number of rows, so every row of the table becomes exactly one leaf
        ' item. A new menu entry only needs a new row here, plus a tab caption if its tab is new.
        For i As Integer = 0 To MenuTable.GetLength(0) - 1
            ' Top-level menus carry Tag "". For example, the row {"تعاریف", "Tab_PeopleAndPart",
            ' "مناطق", "DefineCity"} first finds or creates the top-level menu "تعاریف". The row
            ' {"زیر سیستم ها", "Tab_Almass", ...} near the end of the table reuses the "زیر سیستم
            ' ها" menu made by earlier rows instead of adding a second one.
            Dim Parent As ToolStripMenuItem = GetSubMenu(MainMenu.Items, MenuTable(i, 0), "")
            ' The tab submenu is looked up by both caption and tab name. So two tabs with the same
            ' caption under one parent would stay separate. For the DefineCity row this yields the
            ' submenu "طرف حساب و مناطق" with Tag "Tab_PeopleAndPart". Rows with an empty tab,
            ' such as the dashboard rows, go straight under the top-level menu.
            If MenuTable(i, 1) <> "" Then Parent = GetSubMenu(Parent.DropDownItems, TabCaption(MenuTable(i, 1)), MenuTable(i, 1))
            ' The visible text of the leaf is the caption column. Captions may repeat across tabs,
            ' since nothing here depends on captions being unique.
            Dim Item As New ToolStripMenuItem(MenuTable(i, 2))
            ' Item.Name holds the form name. MenuItem_Click later passes it to the dispatcher, and
            ' ApplyMenuAccess uses it to build the "tab|form" key and to check
            ' FormsOutsideMenuData. Renaming a form therefore means changing the table, the menu
            ' data and the exclusion list together.
            Item.Name = MenuTable(i, 3)
            ' The leaf's Tag holds its tab name, not its caption. ApplyMenuAccess reads it to find
            ' the tab flag, and an empty Tag means the entry is never restricted.
            Item.Tag = MenuTable(i, 1)
            ' Each item gets exactly one Click handler. The listed forms get named handlers that
            ' set some global state before opening, or open the form themselves. All other forms
            ' go through MenuItem_Click, which opens the form named in Item.Name.
            Select Case MenuTable(i, 3)
                Case "FrmUserAccount" : AddHandler Item.Click, AddressOf MNU_User_Click
                Case "FrmGetPay_0" : AddHandler Item.Click, AddressOf MNU_GetMoney_Click
                Case "DefinePeople" : AddHandler Item.Click, AddressOf MNU_TPepole_P_Click
                Case "FrmDefineSalaryParameter_1" : AddHandler Item.Click, AddressOf BtnDefineParameterSalary_Activate
                Case "FrmPaySalaries" : AddHandler Item.Click, AddressOf BtnInsertSalary_Activate
                Case "FrmSalaryManagement" : AddHandler Item.Click, AddressOf BtnSalaryManagement_Activate
                Case "Frm_add_sanad" : AddHandler Item.Click, AddressOf BtnNewSanad_Activate
                Case "FrmCatalogMaker" : AddHandler Item.Click, AddressOf BtnNewCatalog_Activate
                Case "FrmNewNoSell" : AddHandler Item.Click, AddressOf MNU_NoSell_Click
                Case "FrmLock" : AddHandler Item.Click, AddressOf MNU_Lock_Click
                Case Else : AddHandler Item.Click, AddressOf MenuItem_Click
            End Select
            ' The leaf is added only after its handler is attached. Every tab or menu submenu
            ' therefore has at least one child, which is what MenuEntries relies on to tell leaves
            ' from parents.
            Parent.DropDownItems.Add(Item)
        Next
    End Sub

    ''' <summary>
    ''' Returns the ToolStripMenuItem in Items that has the given caption and Tag, or appends a new
    ''' one. Repeated calls with the same arguments on the same collection always return the same
    ''' item. The search is linear, so building the whole menu costs roughly rows times siblings
    ''' comparisons, which is small for these sizes.
    ''' </summary>
    Private Function GetSubMenu(ByVal Items As ToolStripItemCollection, ByVal Text As String, ByVal Tag As String) As ToolStripMenuItem
        For Each Itm As ToolStripItem In Items
            ' All three tests must pass. Caption alone is not enough, because captions repeat
            ' across tabs. An item whose Tag was never set compares equal to "" under VB string
            ' comparison, so a designer-made top-level item with the same caption would be reused.
            ' The TypeOf test keeps separators and other non-menu items from being returned.
            If Itm.Text = Text AndAlso CStr(Itm.Tag) = Tag AndAlso TypeOf Itm Is ToolStripMenuItem Then Return Itm
        Next
        ' Nothing matched, so a new parent is created. Its Tag is the tab name, or "" for a
        ' top-level menu, so later lookups and MenuEntries treat it consistently.
        Dim NewItem As New ToolStripMenuItem(Text)
        NewItem.Tag = Tag
        ' Appending puts new menus and tabs after the existing ones, so the order on screen
        ' follows MenuTable.
        Items.Add(NewItem)
        Return NewItem
    End Function

    ''' <summary>
    ''' Looks up the submenu caption for a tab name in TabCaptions by linear search. It returns the
    ''' first match, so a repeated tab name would always show its first caption.
    ''' </summary>
    Private Function TabCaption(ByVal TabName As String) As String
        For i As Integer = 0 To TabCaptions.GetLength(0) - 1
            If TabCaptions(i, 0) = TabName Then Return TabCaptions(i, 1)
        Next
        ' If a tab is missing from TabCaptions, its submenu still appears, captioned with the raw
        ' tab name (for example "Tab_X"), rather than failing. Matching in GetSubMenu still works,
        ' because the tab name is also the Tag.
        Return TabName
    End Function

    ''' <summary>The leaf items of the menu (the entries of MenuTable).</summary>
    Public Function MenuEntries(Optional ByVal Items As ToolStripItemCollection = Nothing) As List(Of ToolStripMenuItem)
        ' Collects leaves depth-first, in menu order. With no argument it starts from
        ' MainMenu.Items; each recursive call passes a submenu's DropDownItems. An item with
        ' children counts as a parent only. An item with none counts as a leaf, including any
        ' top-level item that has no children.
        Dim Result As New List(Of ToolStripMenuItem)
        For Each Itm As ToolStripItem In If(Items, MainMenu.Items)
            Dim Mnu As ToolStripMenuItem = TryCast(Itm, ToolStripMenuItem)
            ' Separators and other non-menu items are skipped. They have no Name or Enabled state
            ' that ApplyMenuAccess needs.
            If Mnu Is Nothing Then Continue For
            ' Recursion goes one level per submenu. For "تعاریف" → "طرف حساب و مناطق" → "مناطق",
            ' the result holds "مناطق" but neither parent.
            If Mnu.DropDownItems.Count > 0 Then Result.AddRange(MenuEntries(Mnu.DropDownItems)) Else Result.Add(Mnu)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Start-up work for the window, called after login. It sets the title, runs the database
    ''' updates in order, seeds the menu data when needed, then loads licence flags before applying
    ''' menu access and filling the info bar. The last three steps depend on that order:
    ''' ApplyMenuAccess needs FeatureList from LoadFeatures, and both need the tables the updates
    ''' create.
    ''' </summary>
    Public Sub LoadMainForm()
        Try
            ' The title is built from the account, period and user globals at this moment. It is
            ' not refreshed later, unlike the info bar.
            Me.Text = "سیستم حسابداری" & " - " & Nam_Account & " - " & Nam_Period & " - " & NamUser
        Catch ex As Exception
            ' A title failure is reported but does not stop the rest of start-up.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "LoadMainForm")
        End Try
        ' The tables and columns the forms use: functions first, then tables, then the columns and
        ' rows that depend on them, then the User_Access permission columns in number order.
        Dim Updates As New List(Of KeyValuePair(Of String, Action)) From {
            New KeyValuePair(Of String, Action)("Create_Function_MiladiToShamsi", AddressOf Create_Function_MiladiToShamsi),
            New KeyValuePair(Of String, Action)("create_NeededTableToHolding", AddressOf create_NeededTableToHolding),
            New KeyValuePair(Of String, Action)("create_Table_tbl_Define_Permission", AddressOf create_Table_tbl_Define_Permission),
            New KeyValuePair(Of String, Action)("create_Table_Define_UserGroup", AddressOf create_Table_Define_UserGroup),
            New KeyValuePair(Of String, Action)("create_Table_UserGroupPermissionR", AddressOf create_Table_UserGroupPermissionR),
            New KeyValuePair(Of String, Action)("create_Table_UserAndUserGroupR", AddressOf create_Table_UserAndUserGroupR),
            New KeyValuePair(Of String, Action)("create_Table_Anbar_Handling_Sanad", AddressOf create_Table_Anbar_Handling_Sanad),
            New KeyValuePair(Of String, Action)("create_Table_Translat_Anbar_Sanad", AddressOf create_Table_Translat_Anbar_Sanad),
            New KeyValuePair(Of String, Action)("create_table_MobileFactorDamage", AddressOf create_table_MobileFactorDamage),
            New KeyValuePair(Of String, Action)("Alter_table_ListFactorDamage", AddressOf Alter_table_ListFactorDamage),
            New KeyValuePair(Of String, Action)("Alter_table_KalaFactor", AddressOf Alter_table_KalaFactor),
            New KeyValuePair(Of String, Action)("Alter_table_chk_state", AddressOf Alter_table_chk_state),
            New KeyValuePair(Of String, Action)("insert_data_into_tbl_Define_Permission", AddressOf insert_data_into_tbl_Define_Permission),
            New KeyValuePair(Of String, Action)("insert_new_permission_2_tbl_Define_Permission", AddressOf insert_new_permission_2_tbl_Define_Permission),
            New KeyValuePair(Of String, Action)("UpdateDB_45", AddressOf UpdateDB_45),
            New KeyValuePair(Of String, Action)("UpdateDB_46", AddressOf UpdateDB_46),
            New KeyValuePair(Of String, Action)("UpdateDb_CreateTblCustomReportList", AddressOf UpdateDb_CreateTblCustomReportList),
            New KeyValuePair(Of String, Action)("UpdateDb_CustomReportSetting", AddressOf UpdateDb_CustomReportSetting),
            New KeyValuePair(Of String, Action)("UpdateDb_AddCreditLimitColumnToSettingProgram", AddressOf UpdateDb_AddCreditLimitColumnToSettingProgram),
            New KeyValuePair(Of String, Action)("UpdateDb_AddNotShowLendInFactorColumnToSettingProgram", AddressOf UpdateDb_AddNotShowLendInFactorColumnToSettingProgram),
            New KeyValuePair(Of String, Action)("UpdateDb_AddS33ColumnToSettingProgram", AddressOf UpdateDb_AddS33ColumnToSettingProgram),
            New KeyValuePair(Of String, Action)("UpdateDb_AddFoctorAskQuestionsToSettingProgram", AddressOf UpdateDb_AddFoctorAskQuestionsToSettingProgram),
            New KeyValuePair(Of String, Action)("UpdateDb_AddOpenFactorLimitAndDayLimitInOpenFactorLimitColumnToSettingProgram", AddressOf UpdateDb_AddOpenFactorLimitAndDayLimitInOpenFactorLimitColumnToSettingProgram),
            New KeyValuePair(Of String, Action)("UpdateDb_AddScaleLog", AddressOf UpdateDb_AddScaleLog),
            New KeyValuePair(Of String, Action)("update_add_NameVizitor_to_Mobile_Setting", AddressOf update_add_NameVizitor_to_Mobile_Setting),
            New KeyValuePair(Of String, Action)("update_add_Comment_to_Mobile_NoSeals", AddressOf update_add_Comment_to_Mobile_NoSeals),
            New KeyValuePair(Of String, Action)("ADD_DirectVisitorRP", AddressOf ADD_DirectVisitorRP),
            New KeyValuePair(Of String, Action)("update_add_Tabel_NosellReason", AddressOf update_add_Tabel_NosellReason),
            New KeyValuePair(Of String, Action)("update_add_Tabel_VisitorRPAnbar", AddressOf update_add_Tabel_VisitorRPAnbar),
            New KeyValuePair(Of String, Action)("Add_Mobile_NoSell_Reason", AddressOf Add_Mobile_NoSell_Reason),
            New KeyValuePair(Of String, Action)("UpdateDB_F154T0F172ToUser_Access", AddressOf UpdateDB_F154T0F172ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F173T0F187ToUser_Access", AddressOf UpdateDB_F173T0F187ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F188T0F225ToUser_Access", AddressOf UpdateDB_F188T0F225ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F227T0F244ToUser_Access", AddressOf UpdateDB_F227T0F244ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F245T0F252ToUser_Access", AddressOf UpdateDB_F245T0F252ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F254User_Access", AddressOf UpdateDB_F254User_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F255T0F284ToUser_Access", AddressOf UpdateDB_F255T0F284ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F285User_Access", AddressOf UpdateDB_F285User_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F287User_Access", AddressOf UpdateDB_F287User_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F288User_Access", AddressOf UpdateDB_F288User_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F289T0F291ToUser_Access", AddressOf UpdateDB_F289T0F291ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F292T0F299ToUser_Access", AddressOf UpdateDB_F292T0F299ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F300T0F2306ToUser_Access", AddressOf UpdateDB_F300T0F2306ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F307T0F312ToUser_Access", AddressOf UpdateDB_F307T0F312ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F313T0F329ToUser_Access", AddressOf UpdateDB_F313T0F329ToUser_Access),
            New KeyValuePair(Of String, Action)("UpdateDB_F330T0F330ToUser_Access", AddressOf UpdateDB_F330T0F330ToUser_Access)}
        ' Each update runs in list order inside its own Try. One failing update does not stop the
        ' others, and later updates still run even if they depend on a failed one.
        For Each Upd As KeyValuePair(Of String, Action) In Updates
            Try
                ' Invoke runs the update on this thread, so start-up waits until each update
                ' finishes.
                Upd.Value.Invoke()
            Catch ex As Exception
                ' After a failure the shared connection may be left open, so it is closed here.
                ' The next update, LoadFeatures and the rest then start from a closed connection
                ' and can open it themselves.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                ' The error is reported with the update's name after "LoadMainForm ", so the log
                ' shows which step failed, for example "LoadMainForm UpdateDB_45".
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "LoadMainForm " & Upd.Key)
            End Try
        Next
        ' The classic menu reads the same menu data as the new design; LoginForm reseeds it only for
        ' the new design, so the classic path does it here.
        If Not NewDesign Then
            Try
                ' Seeds the menu data that ApplyMenuAccess reads through GetItemlist.
                DatabaseAction.Create_NewDesign_Tables()
            Catch ex As Exception
                ' A failure here is reported and start-up goes on. ApplyMenuAccess may then find
                ' no rows, which leaves every tab-restricted entry disabled.
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "LoadMainForm Create_NewDesign_Tables")
            End Try
        End If
        ' Must run before ApplyMenuAccess, because CheckFeature reads FeatureList, which
        ' LoadFeatures rebuilds.
        LoadFeatures()
        ' Enables or disables every leaf from the current flags. It is Public, so it can be called
        ' again later to reapply the same rules.
        ApplyMenuAccess()
        ' Fills the information bar once at start; BtnRefresh and other callers refresh it later.
        RunInfoSysytem()
    End Sub

    ''' <summary>
    ''' The module flags (licence states kept encrypted in DB_Info) and FeatureList, which
    ''' CreateObject.CheckFeature reads. A module whose licence state the database does not hold is off.
    ''' </summary>
    Private Sub LoadFeatures()
        ' CRM stays False unless DB_Info is read and its CRM flag parses to 1. Any read failure or
        ' missing row leaves the CRM feature off.
        Dim CRM As Boolean = False
        Try
            ' The DES IV and key come from Security. The same pair decrypts DB_Info flags here and
            ' item flags in ApplyMenuAccess.
            Dim descryss As New DESCryptoServiceProvider()
            Dim sec1 As New Security()
            descryss.IV = sec1.Kiv
            descryss.Key = sec1.Kkey
            Dim dt As New DataTable
            ' The shared connection is opened only when it is not already open. This avoids an
            ' exception from opening twice.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Reads the whole DB_Info table into dt. The reader is consumed by Load before the
            ' Using block disposes the command.
            Using cmd As New SqlCommand("select * from DB_Info", ConectionBank)
                dt.Load(cmd.ExecuteReader)
            End Using
            ' State 0 is ConnectionState.Closed, so this closes the connection once the data is in
            ' memory. The rest of the method works only on dt.
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            ' Only the first row of DB_Info is used. With no rows, the globals below keep whatever
            ' values they had before, and only CRM is reset.
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' Flag gives a string for any column. A missing column or a NULL gives "0", which
                ' turns the module off. A byte array is decrypted with the DES key. Any other
                ' value is used as plain text.
                Dim Flag = Function(Col As String) As String
                               If Not dt.Columns.Contains(Col) OrElse r.Item(Col) Is DBNull.Value Then Return "0"
                               ' Each call creates a fresh decryptor, so flags are decrypted
                               ' independently of one another.
                               If TypeOf r.Item(Col) Is Byte() Then Return sec1.StringDecrypt(r.Item(Col), descryss.CreateDecryptor)
                               Return CStr(r.Item(Col))
                           End Function
                ' Val reads the leading number and returns 0 for text with none, so malformed
                ' values become 0 instead of throwing. For example, a decrypted "1" gives ExpState
                ' 1, while "x" or a missing column gives 0. CInt then rounds the Double to an
                ' Integer.
                ExpState = CInt(Val(Flag("Exp_State")))
                Double_State = CInt(Val(Flag("Double_State")))
                PartNumber = CInt(Val(Flag("PartNumber")))
                Ver5Light_State = CInt(Val(Flag("Ver5Light")))
                StateGetPayMobile = CInt(Val(Flag("GetPayMobile")))
                ' Boolean flags are on only when the value is exactly 1. A value of 2 or "1abc" →
                ' Val 1 → on; "0", "" and NULL → off.
                CRM = Val(Flag("CRM")) = 1
                HoldingState = Val(Flag("IsHolding")) = 1
                HoldingIsCenter = Val(Flag("IsCenter")) = 1
                HoldingIsCentralized = Val(Flag("isCentralized")) = 1
            End If
        Catch ex As Exception
            ' The connection may still be open if the query or a decrypt failed, so it is closed
            ' before the error is reported.
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "LoadFeatures")
        End Try
        ' The list is cleared and rebuilt outside the Try, so it is rebuilt even when reading
        ' DB_Info failed. In that case it reflects the globals' previous values and CRM False.
        FeatureList.Clear()
        ' Each feature name maps to a Boolean. Several come from globals this method does not set
        ' (Catalog_State, TTMSState, SMS, hasProductionLine), so their values are whatever those
        ' hold now. The eight fixed False entries are always off. The keys must stay distinct, or
        ' the dictionary initializer throws.
        For Each f As KeyValuePair(Of String, Boolean) In New Dictionary(Of String, Boolean) From {
                {"CRM", CRM}, {"Exp_state", ExpState = 1}, {"Double_State", Double_State = 1}, {"IsHolding", HoldingState},
                {"Catalog_State", Catalog_State}, {"TTMSState", TTMSState = 1}, {"SMS", SMS}, {"ProductionLine", hasProductionLine},
                {"Almas", False}, {"ZoState", False}, {"StoreState", False}, {"SalaryState", False}, {"PosState", False},
                {"TTAC", False}, {"AppAnbar", False}, {"Tax", False}}
            ' One Feature per dictionary entry, in initializer order. CheckFeature sees exactly
            ' these sixteen names after each load.
            FeatureList.Add(New Feature With {.FeaturName = f.Key, .FeaturStat = f.Value})
        Next
    End Sub

    ''' <summary>
    ''' Enables each entry as the new design enables its tile: its item flag (ZarinItem.Item_Active,
    ''' for the entries the menu data lists) and its tab's flag and licence (CheckFeature).
    ''' </summary>
    Public Sub ApplyMenuAccess()
        ' Holds each tab's flag as the raw bytes from the menu data; it is passed to CheckFeature
        ' undecrypted. When a tab has several rows, the last row read wins.
        Dim TabActive As New Dictionary(Of String, Byte())
        ' Keyed "tab|form". An entry is True only when its decrypted Item_Active matches that
        ' form, as checked below.
        Dim ItemActive As New Dictionary(Of String, Boolean)
        Try
            Dim key As New DESCryptoServiceProvider()
            Dim sec1 As New Security()
            key.IV = sec1.Kiv
            key.Key = sec1.Kkey
            ' The same IV and key are set on CreateObject.key before CheckFeature is called with
            ' the encrypted tab flags.
            CreateObject.key.IV = sec1.Kiv
            CreateObject.key.Key = sec1.Kkey
            ' One row per item in the menu data, with Tabname, Tab_Active, FormName and
            ' Item_Active columns.
            Dim dt As DataTable = DatabaseAction.GetItemlist()
            For Each dr As DataRow In dt.Rows
                TabActive(CStr(dr.Item("Tabname"))) = dr.Item("Tab_Active")
                ' Each Item_Active is decrypted with a fresh decryptor from the shared DES key.
                Dim Value As String = sec1.StringDecrypt(dr.Item("Item_Active"), key.CreateDecryptor)
                ' An item is active only when its plaintext is "1" followed by its own form name.
                ' For DefineCity, "1DefineCity" enables it. "0DefineCity", or a value copied from
                ' another row such as "1DefinePart", does not.
                ItemActive(dr.Item("Tabname") & "|" & dr.Item("FormName")) = (Value = "1" & dr.Item("FormName"))
            Next
        Catch ex As Exception
            ' If reading stops partway, the dictionaries keep the rows read so far. Entries from
            ' unread rows then count as inactive below, because a missing key disables an entry.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "ApplyMenuAccess")
        End Try
        ' Caches the tab decision so CheckFeature runs once per tab rather than once per entry.
        ' With about fifty entries in Tab_FinancialAccounting, that is one call instead of fifty.
        Dim TabOk As New Dictionary(Of String, Boolean)
        ' Walks the leaves built by BuildMenu. Every leaf's Name is a form name and its Tag is a
        ' tab name.
        For Each Mnu As ToolStripMenuItem In MenuEntries()
            Dim Tab As String = CStr(Mnu.Tag)
            ' Entries with no tab, such as the dashboard, new menu and lock entries, are never
            ' touched. They keep their current Enabled state, which is True for freshly built
            ' items.
            If Tab = "" Then Continue For
            ' A tab with no row in the menu data is off without calling CheckFeature. AndAlso
            ' guarantees TabActive(Tab) is only read when the key exists.
            If Not TabOk.ContainsKey(Tab) Then TabOk(Tab) = TabActive.ContainsKey(Tab) AndAlso CreateObject.CheckFeature(Tab, TabActive(Tab))
            ' Same "tab|form" format as ItemActive. A form listed under two tabs, such as
            ' FrmReportDebt under Tab_Financial and Tab_ReportFinancial, gets a separate decision
            ' for each copy.
            Dim Key As String = Tab & "|" & Mnu.Name
            ' FormsOutsideMenuData.Contains is a case-sensitive linear search over the array. A
            ' name there must match Item.Name exactly, or the entry falls back to needing an item
            ' flag it does not have, which disables it.
            If FormsOutsideMenuData.Contains(Mnu.Name) Then
                ' These forms have no item row in the menu data, so only their tab's flag and
                ' licence apply.
                Mnu.Enabled = TabOk(Tab)
            Else
                ' All three conditions must hold: tab allowed, item row present, and item flag
                ' decrypted to "1" plus the form name. For example, tab ok with no row → disabled;
                ' row present with "0…" → disabled.
                Mnu.Enabled = TabOk(Tab) AndAlso ItemActive.ContainsKey(Key) AndAlso ItemActive(Key)
            End If
        Next
    End Sub

    ''' <summary>Opens the entry's form through the program's dispatcher.</summary>
    ''' <summary>Opens a form through the program's dispatcher; an error is reported under the handler's name.</summary>
    Private Sub OpenByName(ByVal FormName As String, ByVal Method As String)
        ' Every menu entry ends here, except MNU_NoSell_Click. Opening, reuse and placement of the
        ' form are left to the dispatcher.
        Try
            Frm_MainTabs.ShowFormByName(FormName)
        Catch ex As Exception
            ' Method is the name shown in the error report. The log therefore names the handler
            ' that was clicked, not this helper.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", Method)
        End Try
    End Sub

    ''' <summary>
    ''' Generic handler for every entry without a named handler in BuildMenu.
    ''' </summary>
    Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is the clicked ToolStripMenuItem. Its Name is the form name set in BuildMenu, so
        ' for "مناطق" this opens "DefineCity".
        OpenByName(CStr(sender.Name), "MenuItem_Click")
    End Sub

    ''' <summary>A new no-sell entry: FrmNewNoSell opens in its new state (TxtState 0).</summary>
    Private Sub MNU_NoSell_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The only entry that bypasses the dispatcher. It creates its own FrmNewNoSell instance
        ' each time.
        Try
            Dim F As New FrmNewNoSell
            ' TxtState is set before ShowDialog, so the value is already in place when the form
            ' loads.
            F.TxtState.Text = "0"
            ' ShowDialog is modal and blocks until the form closes. The main window cannot be used
            ' meanwhile.
            F.ShowDialog()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "MNU_NoSell_Click")
        End Try
    End Sub

    ''' <summary>Each lock starts unanswered, so FrmLock asks for the password again.</summary>
    Private Sub MNU_Lock_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The reset comes before opening, so the form always sees 0, even if an earlier unlock
        ' left a different value.
        LockStateTruePass = 0
        OpenByName("FrmLock", "MNU_Lock_Click")
    End Sub

    ''' <summary>
    ''' Named handler for FrmUserAccount; it opens the form with errors reported under its own name.
    ''' </summary>
    Public Sub MNU_User_Click(ByVal sender As Object, ByVal e As EventArgs)
        OpenByName("FrmUserAccount", "MNU_User_Click")
    End Sub

    ''' <summary>
    ''' Named handler for FrmGetPay_0; it opens the form with errors reported under its own name.
    ''' </summary>
    Public Sub MNU_GetMoney_Click(ByVal sender As Object, ByVal e As EventArgs)
        OpenByName("FrmGetPay_0", "MNU_GetMoney_Click")
    End Sub

    Public Sub MNU_TPepole_P_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Fnew is set to False before DefinePeople opens, so the value is in place whenever the
        ' dispatcher creates or shows the form.
        Fnew = False
        OpenByName("DefinePeople", "MNU_TPepole_P_Click")
    End Sub

    ''' <summary>
    ''' Named handler for FrmDefineSalaryParameter_1. Only this salary parameter entry has one; the
    ''' other three go through MenuItem_Click.
    ''' </summary>
    Public Sub BtnDefineParameterSalary_Activate(ByVal sender As Object, ByVal e As EventArgs)
        OpenByName("FrmDefineSalaryParameter_1", "BtnDefineParameterSalary_Activate")
    End Sub

    Public Sub BtnInsertSalary_Activate(ByVal sender As Object, ByVal e As EventArgs)
        ' SalarySelectedTab is reset to -1 before the form opens, so a value left by an earlier
        ' salary screen does not carry over.
        PublicFunction.SalarySelectedTab = -1
        OpenByName("FrmPaySalaries", "BtnInsertSalary_Activate")
    End Sub

    Public Sub BtnSalaryManagement_Activate(ByVal sender As Object, ByVal e As EventArgs)
        ' Same reset as for FrmPaySalaries, so both salary screens start from SalarySelectedTab
        ' -1.
        PublicFunction.SalarySelectedTab = -1
        OpenByName("FrmSalaryManagement", "BtnSalaryManagement_Activate")
    End Sub

    ''' <summary>
    ''' Named handler for Frm_add_sanad; it opens the form with errors reported under its own name.
    ''' </summary>
    Public Sub BtnNewSanad_Activate(ByVal sender As Object, ByVal e As EventArgs)
        OpenByName("Frm_add_sanad", "BtnNewSanad_Activate")
    End Sub

    ''' <summary>The catalog maker (FormSetstartId calls this after saving when Catalog_State is on).</summary>
    Public Sub BtnNewCatalog_Activate(ByVal sender As Object, ByVal e As EventArgs)
        ' Public, so other forms can open the catalog maker through this window with the same
        ' error reporting.
        OpenByName("FrmCatalogMaker", "BtnNewCatalog_Activate")
    End Sub

    ''' <summary>The information bar: user, company, period and date (refreshed after FrmDelayFactor closes).</summary>
    Public Sub RunInfoSysytem()
        ' Rebuilds the bar text from the current globals and today's date on every call. Any
        ' change to user, company or period appears on the next refresh.
        Try
            LblInfo.Text = "کاربر: " & NamUser & "    شرکت: " & Nam_Account & "    دوره: " & Nam_Period & "    تاریخ: " & GetDate(0)
        Catch ex As Exception
            ' A failure leaves the previous bar text in place and is reported under this method's
            ' name.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "RunInfoSysytem")
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmShowDatabaseLog directly through the dispatcher, without going through the menu or
    ''' its enabled state.
    ''' </summary>
    Private Sub BtnDBOptimization_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDBOptimization.Click
        Try
            Frm_MainTabs.ShowFormByName("FrmShowDatabaseLog")
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "BtnDBOptimization_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Manual refresh of the information bar only. The title and menu access are not recomputed.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRefresh.Click
        RunInfoSysytem()
    End Sub

    ''' <summary>
    ''' Stands in for user32's ShowWindow (not on Mono): restores (nCmdShow 9) or shows and activates the
    ''' open form whose window handle is hWnd. Returns 1 when it found one, as ShowWindow returns nonzero.
    ''' </summary>
    Public Function ShowWindow(ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Integer
        ' Application.OpenForms holds only open forms of this process. Windows that belong to
        ' other processes are never found.
        For Each f As Form In Application.OpenForms
            ' IsHandleCreated is tested first, because reading Handle on a form without one would
            ' create it. ToInt32 compares the handle as a 32-bit integer, matching the Integer
            ' parameter.
            If f.IsHandleCreated AndAlso f.Handle.ToInt32() = hWnd Then
                ' Only command 9 changes the window state, and only from Minimized to Normal. Any
                ' other command, or a form that is not minimized, is just shown and activated. For
                ' example, a minimized form with command 9 becomes Normal.
                If nCmdShow = 9 And f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
                f.Show()
                f.Activate()
                ' Stops at the first form whose handle matches; handles are unique among open
                ' forms.
                Return 1
            End If
        Next
        ' No open form has that handle, so 0 is returned, like ShowWindow returning zero.
        Return 0
    End Function

    ''' <summary>
    ''' Closing the main window ends the program.
    ''' </summary>
    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Application.Exit closes every open form and ends the message loop, so hidden windows
        ' such as LoginForm cannot keep the process alive.
        Application.Exit()
    End Sub
End Class
