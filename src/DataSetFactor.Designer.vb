Partial Public Class DataSetFactor
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)
        
        Private columnKolCount As Global.System.Data.DataColumn
        
        Private columnJozCount As Global.System.Data.DataColumn
        
        Private columnFe As Global.System.Data.DataColumn
        
        Private columnDarsadDiscount As Global.System.Data.DataColumn
        
        Private columnDarsadMon As Global.System.Data.DataColumn
        
        Private columnMon As Global.System.Data.DataColumn
        
        Private columnKalaDisc As Global.System.Data.DataColumn
        
        Private columnNamKala As Global.System.Data.DataColumn
        
        Private columnNamAnbar As Global.System.Data.DataColumn
        
        Private columnGroupKala As Global.System.Data.DataColumn
        
        Private columnVahed As Global.System.Data.DataColumn
        
        Private columnStrKol As Global.System.Data.DataColumn
        
        Private columnStrJoz As Global.System.Data.DataColumn
        
        Private columnStrDarSad As Global.System.Data.DataColumn
        
        Private columnAllMoney As Global.System.Data.DataColumn
        
        Private columnd_date As Global.System.Data.DataColumn
        
        Private columnIdFactor As Global.System.Data.DataColumn
        
        Private columnPeople As Global.System.Data.DataColumn
        
        Private columnOstan As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnPart As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnTell As Global.System.Data.DataColumn
        
        Private columnVisit As Global.System.Data.DataColumn
        
        Private columnAcount As Global.System.Data.DataColumn
        
        Private columnCompanyAddress As Global.System.Data.DataColumn
        
        Private columnCompanyTell As Global.System.Data.DataColumn
        
        Private columnDisc As Global.System.Data.DataColumn
        
        Private columnTypeFac As Global.System.Data.DataColumn
        
        Private columncash As Global.System.Data.DataColumn
        
        Private columnDiscountC As Global.System.Data.DataColumn
        
        Private columnChk As Global.System.Data.DataColumn
        
        Private columnAdd As Global.System.Data.DataColumn
        
        Private columnDec As Global.System.Data.DataColumn
        
        Private columnHBank As Global.System.Data.DataColumn
        
        Private columnLend As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnHeader As Global.System.Data.DataColumn
        
        Private columnFooter As Global.System.Data.DataColumn
        
        Private columnImage As Global.System.Data.DataColumn
        
        Private columnOldMoein As Global.System.Data.DataColumn
        
        Private columnMoein As Global.System.Data.DataColumn
        
        Private columnStrMoein As Global.System.Data.DataColumn
        
        Private columnFeKol As Global.System.Data.DataColumn
        
        Private columnPayMon As Global.System.Data.DataColumn
        
        Private columnImageFactor As Global.System.Data.DataColumn
        
        Private columnCodeP As Global.System.Data.DataColumn
        
        Private columnCashDiscount As Global.System.Data.DataColumn
        
        Private columnPelDiscount As Global.System.Data.DataColumn
        
        Private columnEndMon As Global.System.Data.DataColumn
        
        Private columnKindFrosh As Global.System.Data.DataColumn
        
        Private columnPeopleMon As Global.System.Data.DataColumn
        
        Private columnIdKala As Global.System.Data.DataColumn
        
        Private columnIdManual As Global.System.Data.DataColumn
        
        Private columnDisc2 As Global.System.Data.DataColumn
        
        Private columnTchk1 As Global.System.Data.DataColumn
        
        Private columnTchk2 As Global.System.Data.DataColumn
        
        Private columnTchk3 As Global.System.Data.DataColumn
        
        Private columnMonChk1 As Global.System.Data.DataColumn
        
        Private columnMonChk2 As Global.System.Data.DataColumn
        
        Private columnMonChk3 As Global.System.Data.DataColumn
        
        Private columnEndChk1Mon As Global.System.Data.DataColumn
        
        Private columnEndChk2Mon As Global.System.Data.DataColumn
        
        Private columnEndChk3Mon As Global.System.Data.DataColumn
        
        Private columnCardDiscount As Global.System.Data.DataColumn
        
        Private columnIdExit As Global.System.Data.DataColumn
        
        Private columnDriverNam As Global.System.Data.DataColumn
        
        Private columnDarsadAddedValue As Global.System.Data.DataColumn
        
        Private columnMonAddedValue As Global.System.Data.DataColumn
        
        Private columnMelliCode As Global.System.Data.DataColumn
        
        Private columnPostalCode As Global.System.Data.DataColumn
        
        Private columnEconomicCode As Global.System.Data.DataColumn
        
        Private columnEndCashMon As Global.System.Data.DataColumn
        
        Private columnCardCash As Global.System.Data.DataColumn
        
        Private columnCompanyEconomicCode As Global.System.Data.DataColumn
        
        Private columnCompanyPostalCode As Global.System.Data.DataColumn
        
        Private columnBatch As Global.System.Data.DataColumn
        
        Private columnShamsiExp As Global.System.Data.DataColumn
        
        Private columnMiladiExp As Global.System.Data.DataColumn
        
        Private columnIdfactor2 As Global.System.Data.DataColumn
        
        Private columnWeightKol As Global.System.Data.DataColumn
        
        Private columnNamCo As Global.System.Data.DataColumn
        
        Private columnKolBounds As Global.System.Data.DataColumn
        
        Private columnJozBounds As Global.System.Data.DataColumn
        
        Private columnSpecialMonDiscount As Global.System.Data.DataColumn
        
        Private columnSpecialDarsadDiscount As Global.System.Data.DataColumn
        
        Private columnAwarez As Global.System.Data.DataColumn
        
        Private columnMaliat As Global.System.Data.DataColumn
        
        Private columnIDCompany As Global.System.Data.DataColumn
        
        Private columnAnbarName As Global.System.Data.DataColumn
        
        Private columnAcountNam As Global.System.Data.DataColumn
        
        Private columnBarCode As Global.System.Data.DataColumn
        
        Private columnReciverNam As Global.System.Data.DataColumn
        
        Private columnSanad As Global.System.Data.DataColumn
        
        Private columnSignature As Global.System.Data.DataColumn
        
        Private columnVahed3 As Global.System.Data.DataColumn
        
        Private columnNsod As Global.System.Data.DataColumn
        
        Private columnIdFacSell As Global.System.Data.DataColumn
        
        Private columnDarDiscCash As Global.System.Data.DataColumn
        
        Private columnGroupPName As Global.System.Data.DataColumn
        
        Private columnDescribKala As Global.System.Data.DataColumn
        
        Private columnRealMoein As Global.System.Data.DataColumn
        
        Private columnStrRealMoein As Global.System.Data.DataColumn
        
        Private columnDarsadCard As Global.System.Data.DataColumn
        
        Private columnExitDate As Global.System.Data.DataColumn
        
        Private columnMCode As Global.System.Data.DataColumn
        
        Private columnStrPayMon As Global.System.Data.DataColumn
        
        Private columnKalaCashDiscount As Global.System.Data.DataColumn
        
        Private columnDK_JOZ As Global.System.Data.DataColumn
        
        Private columnCashDiscountPercen As Global.System.Data.DataColumn
        
        Private columnShortDesc As Global.System.Data.DataColumn
        
        Private columnManagerName As Global.System.Data.DataColumn
        
        Private columnSupervisorName As Global.System.Data.DataColumn
        
        Private columnTTime As Global.System.Data.DataColumn
        
        Private columnPrintDate As Global.System.Data.DataColumn
        
        Private columnKalaRate As Global.System.Data.DataColumn
        
        Private columnImageFactorTow As Global.System.Data.DataColumn
        
        Private columnDarsadCashGroupP As Global.System.Data.DataColumn
        
        Private columnImageKala As Global.System.Data.DataColumn
        
        Private columnNamFac As Global.System.Data.DataColumn
        
        Private columnIdVisitor As Global.System.Data.DataColumn
        
        Private columnsignature2 As Global.System.Data.DataColumn
        
        Private columnVahedName As Global.System.Data.DataColumn
        
        Private columnDK_Kol As Global.System.Data.DataColumn
        
        Private columnDK_Vahed3 As Global.System.Data.DataColumn
        
        Private columnCostSmalKala As Global.System.Data.DataColumn
        
        Private columnCostBigKala As Global.System.Data.DataColumn
        
        Private columnCostLevel_4 As Global.System.Data.DataColumn
        
        Private columnCostLevel_5 As Global.System.Data.DataColumn
        
        Private columnDiscPeople As Global.System.Data.DataColumn
        
        Private columnVahedKol As Global.System.Data.DataColumn
        
        Private columnVahedJoz As Global.System.Data.DataColumn
        
        Private columnAnbarLevel As Global.System.Data.DataColumn
        
        Private columnTaxId As Global.System.Data.DataColumn
        
        Private columnIRC As Global.System.Data.DataColumn
        
        Private columnCashingKalaMon As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IRCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIRC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CashingKalaMonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashingKalaMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable1Row
            Get
                Return CType(Me.Rows(index),DataTable1Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowChanging As DataTable1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowChanged As DataTable1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowDeleting As DataTable1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowDeleted As DataTable1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDataTable1Row( _
                    ByVal KolCount As Double,  _
                    ByVal JozCount As Double,  _
                    ByVal Fe As Long,  _
                    ByVal DarsadDiscount As Double,  _
                    ByVal DarsadMon As Long,  _
                    ByVal Mon As Long,  _
                    ByVal KalaDisc As String,  _
                    ByVal NamKala As String,  _
                    ByVal NamAnbar As String,  _
                    ByVal GroupKala As String,  _
                    ByVal Vahed As String,  _
                    ByVal StrKol As Double,  _
                    ByVal StrJoz As Double,  _
                    ByVal StrDarSad As String,  _
                    ByVal AllMoney As Long,  _
                    ByVal d_date As String,  _
                    ByVal IdFactor As String,  _
                    ByVal People As String,  _
                    ByVal Ostan As String,  _
                    ByVal City As String,  _
                    ByVal Part As String,  _
                    ByVal Address As String,  _
                    ByVal Tell As String,  _
                    ByVal Visit As String,  _
                    ByVal Acount As String,  _
                    ByVal CompanyAddress As String,  _
                    ByVal CompanyTell As String,  _
                    ByVal Disc As String,  _
                    ByVal TypeFac As String,  _
                    ByVal cash As Long,  _
                    ByVal DiscountC As Long,  _
                    ByVal Chk As Long,  _
                    ByVal Add As Long,  _
                    ByVal Dec As Long,  _
                    ByVal HBank As Long,  _
                    ByVal Lend As Long,  _
                    ByVal CompanyName As String,  _
                    ByVal Header As String,  _
                    ByVal Footer As String,  _
                    ByVal Image() As Byte,  _
                    ByVal OldMoein As Long,  _
                    ByVal Moein As Long,  _
                    ByVal StrMoein As String,  _
                    ByVal FeKol As Long,  _
                    ByVal PayMon As Long,  _
                    ByVal ImageFactor() As Byte,  _
                    ByVal CodeP As String,  _
                    ByVal CashDiscount As Double,  _
                    ByVal PelDiscount As Double,  _
                    ByVal EndMon As Double,  _
                    ByVal KindFrosh As String,  _
                    ByVal PeopleMon As Double,  _
                    ByVal IdKala As String,  _
                    ByVal IdManual As String,  _
                    ByVal Disc2 As String,  _
                    ByVal Tchk1 As String,  _
                    ByVal Tchk2 As String,  _
                    ByVal Tchk3 As String,  _
                    ByVal MonChk1 As Double,  _
                    ByVal MonChk2 As Double,  _
                    ByVal MonChk3 As Double,  _
                    ByVal EndChk1Mon As Double,  _
                    ByVal EndChk2Mon As Double,  _
                    ByVal EndChk3Mon As Double,  _
                    ByVal CardDiscount As Double,  _
                    ByVal IdExit As String,  _
                    ByVal DriverNam As String,  _
                    ByVal DarsadAddedValue As Double,  _
                    ByVal MonAddedValue As Double,  _
                    ByVal MelliCode As String,  _
                    ByVal PostalCode As String,  _
                    ByVal EconomicCode As String,  _
                    ByVal EndCashMon As Double,  _
                    ByVal CardCash As Double,  _
                    ByVal CompanyEconomicCode As String,  _
                    ByVal CompanyPostalCode As String,  _
                    ByVal Batch As String,  _
                    ByVal ShamsiExp As String,  _
                    ByVal MiladiExp As String,  _
                    ByVal Idfactor2 As String,  _
                    ByVal WeightKol As Double,  _
                    ByVal NamCo As String,  _
                    ByVal KolBounds As Double,  _
                    ByVal JozBounds As Double,  _
                    ByVal SpecialMonDiscount As Double,  _
                    ByVal SpecialDarsadDiscount As Double,  _
                    ByVal Awarez As Double,  _
                    ByVal Maliat As Double,  _
                    ByVal IDCompany As String,  _
                    ByVal AnbarName As String,  _
                    ByVal AcountNam As String,  _
                    ByVal BarCode As String,  _
                    ByVal ReciverNam As String,  _
                    ByVal Sanad As String,  _
                    ByVal Signature As String,  _
                    ByVal Vahed3 As Double,  _
                    ByVal Nsod As Long,  _
                    ByVal IdFacSell As String,  _
                    ByVal DarDiscCash As Double,  _
                    ByVal GroupPName As String,  _
                    ByVal DescribKala As String,  _
                    ByVal RealMoein As Double,  _
                    ByVal StrRealMoein As String,  _
                    ByVal DarsadCard As Double,  _
                    ByVal ExitDate As String,  _
                    ByVal MCode As String,  _
                    ByVal StrPayMon As String,  _
                    ByVal KalaCashDiscount As Double,  _
                    ByVal DK_JOZ As Double,  _
                    ByVal CashDiscountPercen As Double,  _
                    ByVal ShortDesc As String,  _
                    ByVal ManagerName As String,  _
                    ByVal SupervisorName As String,  _
                    ByVal TTime As String,  _
                    ByVal PrintDate As String,  _
                    ByVal KalaRate As String,  _
                    ByVal ImageFactorTow() As Byte,  _
                    ByVal DarsadCashGroupP As Double,  _
                    ByVal ImageKala() As Byte,  _
                    ByVal NamFac As String,  _
                    ByVal IdVisitor As String,  _
                    ByVal signature2() As Byte,  _
                    ByVal VahedName As String,  _
                    ByVal DK_Kol As Double,  _
                    ByVal DK_Vahed3 As Double,  _
                    ByVal CostSmalKala As Double,  _
                    ByVal CostBigKala As Double,  _
                    ByVal CostLevel_4 As Double,  _
                    ByVal CostLevel_5 As Double,  _
                    ByVal DiscPeople As String,  _
                    ByVal VahedKol As String,  _
                    ByVal VahedJoz As String,  _
                    ByVal AnbarLevel As String,  _
                    ByVal TaxId As String,  _
                    ByVal IRC As String,  _
                    ByVal CashingKalaMon As Double) As DataTable1Row
            Dim rowDataTable1Row As DataTable1Row = CType(Me.NewRow,DataTable1Row)
            Dim columnValuesArray() As Object = New Object() {KolCount, JozCount, Fe, DarsadDiscount, DarsadMon, Mon, KalaDisc, NamKala, NamAnbar, GroupKala, Vahed, StrKol, StrJoz, StrDarSad, AllMoney, d_date, IdFactor, People, Ostan, City, Part, Address, Tell, Visit, Acount, CompanyAddress, CompanyTell, Disc, TypeFac, cash, DiscountC, Chk, Add, Dec, HBank, Lend, CompanyName, Header, Footer, Image, OldMoein, Moein, StrMoein, FeKol, PayMon, ImageFactor, CodeP, CashDiscount, PelDiscount, EndMon, KindFrosh, PeopleMon, IdKala, IdManual, Disc2, Tchk1, Tchk2, Tchk3, MonChk1, MonChk2, MonChk3, EndChk1Mon, EndChk2Mon, EndChk3Mon, CardDiscount, IdExit, DriverNam, DarsadAddedValue, MonAddedValue, MelliCode, PostalCode, EconomicCode, EndCashMon, CardCash, CompanyEconomicCode, CompanyPostalCode, Batch, ShamsiExp, MiladiExp, Idfactor2, WeightKol, NamCo, KolBounds, JozBounds, SpecialMonDiscount, SpecialDarsadDiscount, Awarez, Maliat, IDCompany, AnbarName, AcountNam, BarCode, ReciverNam, Sanad, Signature, Vahed3, Nsod, IdFacSell, DarDiscCash, GroupPName, DescribKala, RealMoein, StrRealMoein, DarsadCard, ExitDate, MCode, StrPayMon, KalaCashDiscount, DK_JOZ, CashDiscountPercen, ShortDesc, ManagerName, SupervisorName, TTime, PrintDate, KalaRate, ImageFactorTow, DarsadCashGroupP, ImageKala, NamFac, IdVisitor, signature2, VahedName, DK_Kol, DK_Vahed3, CostSmalKala, CostBigKala, CostLevel_4, CostLevel_5, DiscPeople, VahedKol, VahedJoz, AnbarLevel, TaxId, IRC, CashingKalaMon}
            rowDataTable1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTable1Row)
            Return rowDataTable1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTable1DataTable = CType(MyBase.Clone,DataTable1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKolCount = MyBase.Columns("KolCount")
            Me.columnJozCount = MyBase.Columns("JozCount")
            Me.columnFe = MyBase.Columns("Fe")
            Me.columnDarsadDiscount = MyBase.Columns("DarsadDiscount")
            Me.columnDarsadMon = MyBase.Columns("DarsadMon")
            Me.columnMon = MyBase.Columns("Mon")
            Me.columnKalaDisc = MyBase.Columns("KalaDisc")
            Me.columnNamKala = MyBase.Columns("NamKala")
            Me.columnNamAnbar = MyBase.Columns("NamAnbar")
            Me.columnGroupKala = MyBase.Columns("GroupKala")
            Me.columnVahed = MyBase.Columns("Vahed")
            Me.columnStrKol = MyBase.Columns("StrKol")
            Me.columnStrJoz = MyBase.Columns("StrJoz")
            Me.columnStrDarSad = MyBase.Columns("StrDarSad")
            Me.columnAllMoney = MyBase.Columns("AllMoney")
            Me.columnd_date = MyBase.Columns("d_date")
            Me.columnIdFactor = MyBase.Columns("IdFactor")
            Me.columnPeople = MyBase.Columns("People")
            Me.columnOstan = MyBase.Columns("Ostan")
            Me.columnCity = MyBase.Columns("City")
            Me.columnPart = MyBase.Columns("Part")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnTell = MyBase.Columns("Tell")
            Me.columnVisit = MyBase.Columns("Visit")
            Me.columnAcount = MyBase.Columns("Acount")
            Me.columnCompanyAddress = MyBase.Columns("CompanyAddress")
            Me.columnCompanyTell = MyBase.Columns("CompanyTell")
            Me.columnDisc = MyBase.Columns("Disc")
            Me.columnTypeFac = MyBase.Columns("TypeFac")
            Me.columncash = MyBase.Columns("cash")
            Me.columnDiscountC = MyBase.Columns("DiscountC")
            Me.columnChk = MyBase.Columns("Chk")
            Me.columnAdd = MyBase.Columns("Add")
            Me.columnDec = MyBase.Columns("Dec")
            Me.columnHBank = MyBase.Columns("HBank")
            Me.columnLend = MyBase.Columns("Lend")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnHeader = MyBase.Columns("Header")
            Me.columnFooter = MyBase.Columns("Footer")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnOldMoein = MyBase.Columns("OldMoein")
            Me.columnMoein = MyBase.Columns("Moein")
            Me.columnStrMoein = MyBase.Columns("StrMoein")
            Me.columnFeKol = MyBase.Columns("FeKol")
            Me.columnPayMon = MyBase.Columns("PayMon")
            Me.columnImageFactor = MyBase.Columns("ImageFactor")
            Me.columnCodeP = MyBase.Columns("CodeP")
            Me.columnCashDiscount = MyBase.Columns("CashDiscount")
            Me.columnPelDiscount = MyBase.Columns("PelDiscount")
            Me.columnEndMon = MyBase.Columns("EndMon")
            Me.columnKindFrosh = MyBase.Columns("KindFrosh")
            Me.columnPeopleMon = MyBase.Columns("PeopleMon")
            Me.columnIdKala = MyBase.Columns("IdKala")
            Me.columnIdManual = MyBase.Columns("IdManual")
            Me.columnDisc2 = MyBase.Columns("Disc2")
            Me.columnTchk1 = MyBase.Columns("Tchk1")
            Me.columnTchk2 = MyBase.Columns("Tchk2")
            Me.columnTchk3 = MyBase.Columns("Tchk3")
            Me.columnMonChk1 = MyBase.Columns("MonChk1")
            Me.columnMonChk2 = MyBase.Columns("MonChk2")
            Me.columnMonChk3 = MyBase.Columns("MonChk3")
            Me.columnEndChk1Mon = MyBase.Columns("EndChk1Mon")
            Me.columnEndChk2Mon = MyBase.Columns("EndChk2Mon")
            Me.columnEndChk3Mon = MyBase.Columns("EndChk3Mon")
            Me.columnCardDiscount = MyBase.Columns("CardDiscount")
            Me.columnIdExit = MyBase.Columns("IdExit")
            Me.columnDriverNam = MyBase.Columns("DriverNam")
            Me.columnDarsadAddedValue = MyBase.Columns("DarsadAddedValue")
            Me.columnMonAddedValue = MyBase.Columns("MonAddedValue")
            Me.columnMelliCode = MyBase.Columns("MelliCode")
            Me.columnPostalCode = MyBase.Columns("PostalCode")
            Me.columnEconomicCode = MyBase.Columns("EconomicCode")
            Me.columnEndCashMon = MyBase.Columns("EndCashMon")
            Me.columnCardCash = MyBase.Columns("CardCash")
            Me.columnCompanyEconomicCode = MyBase.Columns("CompanyEconomicCode")
            Me.columnCompanyPostalCode = MyBase.Columns("CompanyPostalCode")
            Me.columnBatch = MyBase.Columns("Batch")
            Me.columnShamsiExp = MyBase.Columns("ShamsiExp")
            Me.columnMiladiExp = MyBase.Columns("MiladiExp")
            Me.columnIdfactor2 = MyBase.Columns("Idfactor2")
            Me.columnWeightKol = MyBase.Columns("WeightKol")
            Me.columnNamCo = MyBase.Columns("NamCo")
            Me.columnKolBounds = MyBase.Columns("KolBounds")
            Me.columnJozBounds = MyBase.Columns("JozBounds")
            Me.columnSpecialMonDiscount = MyBase.Columns("SpecialMonDiscount")
            Me.columnSpecialDarsadDiscount = MyBase.Columns("SpecialDarsadDiscount")
            Me.columnAwarez = MyBase.Columns("Awarez")
            Me.columnMaliat = MyBase.Columns("Maliat")
            Me.columnIDCompany = MyBase.Columns("IDCompany")
            Me.columnAnbarName = MyBase.Columns("AnbarName")
            Me.columnAcountNam = MyBase.Columns("AcountNam")
            Me.columnBarCode = MyBase.Columns("BarCode")
            Me.columnReciverNam = MyBase.Columns("ReciverNam")
            Me.columnSanad = MyBase.Columns("Sanad")
            Me.columnSignature = MyBase.Columns("Signature")
            Me.columnVahed3 = MyBase.Columns("Vahed3")
            Me.columnNsod = MyBase.Columns("Nsod")
            Me.columnIdFacSell = MyBase.Columns("IdFacSell")
            Me.columnDarDiscCash = MyBase.Columns("DarDiscCash")
            Me.columnGroupPName = MyBase.Columns("GroupPName")
            Me.columnDescribKala = MyBase.Columns("DescribKala")
            Me.columnRealMoein = MyBase.Columns("RealMoein")
            Me.columnStrRealMoein = MyBase.Columns("StrRealMoein")
            Me.columnDarsadCard = MyBase.Columns("DarsadCard")
            Me.columnExitDate = MyBase.Columns("ExitDate")
            Me.columnMCode = MyBase.Columns("MCode")
            Me.columnStrPayMon = MyBase.Columns("StrPayMon")
            Me.columnKalaCashDiscount = MyBase.Columns("KalaCashDiscount")
            Me.columnDK_JOZ = MyBase.Columns("DK_JOZ")
            Me.columnCashDiscountPercen = MyBase.Columns("CashDiscountPercen")
            Me.columnShortDesc = MyBase.Columns("ShortDesc")
            Me.columnManagerName = MyBase.Columns("ManagerName")
            Me.columnSupervisorName = MyBase.Columns("SupervisorName")
            Me.columnTTime = MyBase.Columns("TTime")
            Me.columnPrintDate = MyBase.Columns("PrintDate")
            Me.columnKalaRate = MyBase.Columns("KalaRate")
            Me.columnImageFactorTow = MyBase.Columns("ImageFactorTow")
            Me.columnDarsadCashGroupP = MyBase.Columns("DarsadCashGroupP")
            Me.columnImageKala = MyBase.Columns("ImageKala")
            Me.columnNamFac = MyBase.Columns("NamFac")
            Me.columnIdVisitor = MyBase.Columns("IdVisitor")
            Me.columnsignature2 = MyBase.Columns("signature2")
            Me.columnVahedName = MyBase.Columns("VahedName")
            Me.columnDK_Kol = MyBase.Columns("DK_Kol")
            Me.columnDK_Vahed3 = MyBase.Columns("DK_Vahed3")
            Me.columnCostSmalKala = MyBase.Columns("CostSmalKala")
            Me.columnCostBigKala = MyBase.Columns("CostBigKala")
            Me.columnCostLevel_4 = MyBase.Columns("CostLevel_4")
            Me.columnCostLevel_5 = MyBase.Columns("CostLevel_5")
            Me.columnDiscPeople = MyBase.Columns("DiscPeople")
            Me.columnVahedKol = MyBase.Columns("VahedKol")
            Me.columnVahedJoz = MyBase.Columns("VahedJoz")
            Me.columnAnbarLevel = MyBase.Columns("AnbarLevel")
            Me.columnTaxId = MyBase.Columns("TaxId")
            Me.columnIRC = MyBase.Columns("IRC")
            Me.columnCashingKalaMon = MyBase.Columns("CashingKalaMon")
        End Sub
        
    End Class
    
End Class
