Partial Public Class DataSetFroshAllUser
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnNam As Global.System.Data.DataColumn
        
        Private columnFrosh As Global.System.Data.DataColumn
        
        Private columnBackFrosh As Global.System.Data.DataColumn
        
        Private columnDiscount As Global.System.Data.DataColumn
        
        Private columnEndFrosh As Global.System.Data.DataColumn
        
        Private columnCountFactor As Global.System.Data.DataColumn
        
        Private columnDelayFactor As Global.System.Data.DataColumn
        
        Private columnKind As Global.System.Data.DataColumn
        
        Private columnPrintDat As Global.System.Data.DataColumn
        
        Private columnDat1 As Global.System.Data.DataColumn
        
        Private columnDat2 As Global.System.Data.DataColumn
        
        Private columnCountKala As Global.System.Data.DataColumn
        
        Private columnMandehFactor As Global.System.Data.DataColumn
        
        Private columnDarsadMandeh As Global.System.Data.DataColumn
        
        Private columnDarsadDelay As Global.System.Data.DataColumn
        
        Private columnDarsadBack As Global.System.Data.DataColumn
        
        Private columnDarsadDiscount As Global.System.Data.DataColumn
        
        Private columnSumDarsadDiscount As Global.System.Data.DataColumn
        
        Private columnSumDarsadBack As Global.System.Data.DataColumn
        
        Private columnSumDarsadDelay As Global.System.Data.DataColumn
        
        Private columnSumDarsadMandeh As Global.System.Data.DataColumn
        
        Private columnRow As Global.System.Data.DataColumn
        
        Private columnAVGRow As Global.System.Data.DataColumn
        
        Private columnSumRow As Global.System.Data.DataColumn
        
        Private columnAllSumRow As Global.System.Data.DataColumn
        
        Private columnDarsadEndFrosh As Global.System.Data.DataColumn
        
        Private columnSumDarsadEndFrosh As Global.System.Data.DataColumn
        
        Private columnAllmon As Global.System.Data.DataColumn
        
        Private columnPay As Global.System.Data.DataColumn
        
        Private columnDiscountF As Global.System.Data.DataColumn
        
        Private columnSD_Discount As Global.System.Data.DataColumn
        
        Private columnCash As Global.System.Data.DataColumn
        
        Private columnSD_Cash As Global.System.Data.DataColumn
        
        Private columnChk As Global.System.Data.DataColumn
        
        Private columnSD_Chk As Global.System.Data.DataColumn
        
        Private columnLend As Global.System.Data.DataColumn
        
        Private columnSD_Lend As Global.System.Data.DataColumn
        
        Private columnGetChk As Global.System.Data.DataColumn
        
        Private columnPvisit As Global.System.Data.DataColumn
        
        Private columnCvisit As Global.System.Data.DataColumn
        
        Private columnAllVisit As Global.System.Data.DataColumn
        
        Private columnDarsadVisit As Global.System.Data.DataColumn
        
        Private columnCountBack As Global.System.Data.DataColumn
        
        Private columnCountNKhalesFactor As Global.System.Data.DataColumn
        
        Private columnJozBack As Global.System.Data.DataColumn
        
        Private columnKolBack As Global.System.Data.DataColumn
        
        Private columnBackDiscount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SD_LendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSD_Lend
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GetChkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGetChk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AllVisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllVisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DarsadVisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadVisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CountBackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountBack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CountNKhalesFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountNKhalesFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JozBackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJozBack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KolBackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKolBack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BackDiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBackDiscount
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
                    ByVal Id As Integer,  _
                    ByVal Nam As String,  _
                    ByVal Frosh As Double,  _
                    ByVal BackFrosh As Double,  _
                    ByVal Discount As Double,  _
                    ByVal EndFrosh As Double,  _
                    ByVal CountFactor As Integer,  _
                    ByVal DelayFactor As Double,  _
                    ByVal Kind As String,  _
                    ByVal PrintDat As String,  _
                    ByVal Dat1 As String,  _
                    ByVal Dat2 As String,  _
                    ByVal CountKala As Long,  _
                    ByVal MandehFactor As Double,  _
                    ByVal DarsadMandeh As String,  _
                    ByVal DarsadDelay As String,  _
                    ByVal DarsadBack As String,  _
                    ByVal DarsadDiscount As String,  _
                    ByVal SumDarsadDiscount As String,  _
                    ByVal SumDarsadBack As String,  _
                    ByVal SumDarsadDelay As String,  _
                    ByVal SumDarsadMandeh As String,  _
                    ByVal Row As String,  _
                    ByVal AVGRow As String,  _
                    ByVal SumRow As String,  _
                    ByVal AllSumRow As String,  _
                    ByVal DarsadEndFrosh As String,  _
                    ByVal SumDarsadEndFrosh As String,  _
                    ByVal Allmon As Double,  _
                    ByVal Pay As Double,  _
                    ByVal DiscountF As Double,  _
                    ByVal SD_Discount As String,  _
                    ByVal Cash As Double,  _
                    ByVal SD_Cash As String,  _
                    ByVal Chk As Double,  _
                    ByVal SD_Chk As String,  _
                    ByVal Lend As Double,  _
                    ByVal SD_Lend As String,  _
                    ByVal GetChk As Double,  _
                    ByVal Pvisit As Long,  _
                    ByVal Cvisit As Long,  _
                    ByVal AllVisit As Long,  _
                    ByVal DarsadVisit As String,  _
                    ByVal CountBack As Double,  _
                    ByVal CountNKhalesFactor As Short,  _
                    ByVal JozBack As Short,  _
                    ByVal KolBack As Short,  _
                    ByVal BackDiscount As Double) As DataTable1Row
            Dim rowDataTable1Row As DataTable1Row = CType(Me.NewRow,DataTable1Row)
            Dim columnValuesArray() As Object = New Object() {Id, Nam, Frosh, BackFrosh, Discount, EndFrosh, CountFactor, DelayFactor, Kind, PrintDat, Dat1, Dat2, CountKala, MandehFactor, DarsadMandeh, DarsadDelay, DarsadBack, DarsadDiscount, SumDarsadDiscount, SumDarsadBack, SumDarsadDelay, SumDarsadMandeh, Row, AVGRow, SumRow, AllSumRow, DarsadEndFrosh, SumDarsadEndFrosh, Allmon, Pay, DiscountF, SD_Discount, Cash, SD_Cash, Chk, SD_Chk, Lend, SD_Lend, GetChk, Pvisit, Cvisit, AllVisit, DarsadVisit, CountBack, CountNKhalesFactor, JozBack, KolBack, BackDiscount}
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
            Me.columnId = MyBase.Columns("Id")
            Me.columnNam = MyBase.Columns("Nam")
            Me.columnFrosh = MyBase.Columns("Frosh")
            Me.columnBackFrosh = MyBase.Columns("BackFrosh")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnEndFrosh = MyBase.Columns("EndFrosh")
            Me.columnCountFactor = MyBase.Columns("CountFactor")
            Me.columnDelayFactor = MyBase.Columns("DelayFactor")
            Me.columnKind = MyBase.Columns("Kind")
            Me.columnPrintDat = MyBase.Columns("PrintDat")
            Me.columnDat1 = MyBase.Columns("Dat1")
            Me.columnDat2 = MyBase.Columns("Dat2")
            Me.columnCountKala = MyBase.Columns("CountKala")
            Me.columnMandehFactor = MyBase.Columns("MandehFactor")
            Me.columnDarsadMandeh = MyBase.Columns("DarsadMandeh")
            Me.columnDarsadDelay = MyBase.Columns("DarsadDelay")
            Me.columnDarsadBack = MyBase.Columns("DarsadBack")
            Me.columnDarsadDiscount = MyBase.Columns("DarsadDiscount")
            Me.columnSumDarsadDiscount = MyBase.Columns("SumDarsadDiscount")
            Me.columnSumDarsadBack = MyBase.Columns("SumDarsadBack")
            Me.columnSumDarsadDelay = MyBase.Columns("SumDarsadDelay")
            Me.columnSumDarsadMandeh = MyBase.Columns("SumDarsadMandeh")
            Me.columnRow = MyBase.Columns("Row")
            Me.columnAVGRow = MyBase.Columns("AVGRow")
            Me.columnSumRow = MyBase.Columns("SumRow")
            Me.columnAllSumRow = MyBase.Columns("AllSumRow")
            Me.columnDarsadEndFrosh = MyBase.Columns("DarsadEndFrosh")
            Me.columnSumDarsadEndFrosh = MyBase.Columns("SumDarsadEndFrosh")
            Me.columnAllmon = MyBase.Columns("Allmon")
            Me.columnPay = MyBase.Columns("Pay")
            Me.columnDiscountF = MyBase.Columns("DiscountF")
            Me.columnSD_Discount = MyBase.Columns("SD_Discount")
            Me.columnCash = MyBase.Columns("Cash")
            Me.columnSD_Cash = MyBase.Columns("SD_Cash")
            Me.columnChk = MyBase.Columns("Chk")
            Me.columnSD_Chk = MyBase.Columns("SD_Chk")
            Me.columnLend = MyBase.Columns("Lend")
            Me.columnSD_Lend = MyBase.Columns("SD_Lend")
            Me.columnGetChk = MyBase.Columns("GetChk")
            Me.columnPvisit = MyBase.Columns("Pvisit")
            Me.columnCvisit = MyBase.Columns("Cvisit")
            Me.columnAllVisit = MyBase.Columns("AllVisit")
            Me.columnDarsadVisit = MyBase.Columns("DarsadVisit")
            Me.columnCountBack = MyBase.Columns("CountBack")
            Me.columnCountNKhalesFactor = MyBase.Columns("CountNKhalesFactor")
            Me.columnJozBack = MyBase.Columns("JozBack")
            Me.columnKolBack = MyBase.Columns("KolBack")
            Me.columnBackDiscount = MyBase.Columns("BackDiscount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnNam = New Global.System.Data.DataColumn("Nam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNam)
            Me.columnFrosh = New Global.System.Data.DataColumn("Frosh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrosh)
            Me.columnBackFrosh = New Global.System.Data.DataColumn("BackFrosh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackFrosh)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnEndFrosh = New Global.System.Data.DataColumn("EndFrosh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndFrosh)
            Me.columnCountFactor = New Global.System.Data.DataColumn("CountFactor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountFactor)
            Me.columnDelayFactor = New Global.System.Data.DataColumn("DelayFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelayFactor)
            Me.columnKind = New Global.System.Data.DataColumn("Kind", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKind)
            Me.columnPrintDat = New Global.System.Data.DataColumn("PrintDat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintDat)
            Me.columnDat1 = New Global.System.Data.DataColumn("Dat1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDat1)
            Me.columnDat2 = New Global.System.Data.DataColumn("Dat2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDat2)
            Me.columnCountKala = New Global.System.Data.DataColumn("CountKala", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountKala)
            Me.columnMandehFactor = New Global.System.Data.DataColumn("MandehFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMandehFactor)
            Me.columnDarsadMandeh = New Global.System.Data.DataColumn("DarsadMandeh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadMandeh)
            Me.columnDarsadDelay = New Global.System.Data.DataColumn("DarsadDelay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadDelay)
            Me.columnDarsadBack = New Global.System.Data.DataColumn("DarsadBack", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadBack)
            Me.columnDarsadDiscount = New Global.System.Data.DataColumn("DarsadDiscount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadDiscount)
            Me.columnSumDarsadDiscount = New Global.System.Data.DataColumn("SumDarsadDiscount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumDarsadDiscount)
            Me.columnSumDarsadBack = New Global.System.Data.DataColumn("SumDarsadBack", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumDarsadBack)
            Me.columnSumDarsadDelay = New Global.System.Data.DataColumn("SumDarsadDelay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumDarsadDelay)
            Me.columnSumDarsadMandeh = New Global.System.Data.DataColumn("SumDarsadMandeh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumDarsadMandeh)
            Me.columnRow = New Global.System.Data.DataColumn("Row", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRow)
            Me.columnAVGRow = New Global.System.Data.DataColumn("AVGRow", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAVGRow)
            Me.columnSumRow = New Global.System.Data.DataColumn("SumRow", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumRow)
            Me.columnAllSumRow = New Global.System.Data.DataColumn("AllSumRow", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllSumRow)
            Me.columnDarsadEndFrosh = New Global.System.Data.DataColumn("DarsadEndFrosh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadEndFrosh)
            Me.columnSumDarsadEndFrosh = New Global.System.Data.DataColumn("SumDarsadEndFrosh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSumDarsadEndFrosh)
            Me.columnAllmon = New Global.System.Data.DataColumn("Allmon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllmon)
            Me.columnPay = New Global.System.Data.DataColumn("Pay", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPay)
            Me.columnDiscountF = New Global.System.Data.DataColumn("DiscountF", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountF)
            Me.columnSD_Discount = New Global.System.Data.DataColumn("SD_Discount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_Discount)
            Me.columnCash = New Global.System.Data.DataColumn("Cash", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCash)
            Me.columnSD_Cash = New Global.System.Data.DataColumn("SD_Cash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_Cash)
            Me.columnChk = New Global.System.Data.DataColumn("Chk", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChk)
            Me.columnSD_Chk = New Global.System.Data.DataColumn("SD_Chk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_Chk)
            Me.columnLend = New Global.System.Data.DataColumn("Lend", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLend)
            Me.columnSD_Lend = New Global.System.Data.DataColumn("SD_Lend", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD_Lend)
            Me.columnGetChk = New Global.System.Data.DataColumn("GetChk", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGetChk)
            Me.columnPvisit = New Global.System.Data.DataColumn("Pvisit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPvisit)
            Me.columnCvisit = New Global.System.Data.DataColumn("Cvisit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCvisit)
            Me.columnAllVisit = New Global.System.Data.DataColumn("AllVisit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllVisit)
            Me.columnDarsadVisit = New Global.System.Data.DataColumn("DarsadVisit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadVisit)
            Me.columnCountBack = New Global.System.Data.DataColumn("CountBack", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountBack)
            Me.columnCountNKhalesFactor = New Global.System.Data.DataColumn("CountNKhalesFactor", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountNKhalesFactor)
            Me.columnJozBack = New Global.System.Data.DataColumn("JozBack", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJozBack)
            Me.columnKolBack = New Global.System.Data.DataColumn("KolBack", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKolBack)
            Me.columnBackDiscount = New Global.System.Data.DataColumn("BackDiscount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackDiscount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDataTable1Row() As DataTable1Row
            Return CType(Me.NewRow,DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DataTable1RowChangedEvent) Is Nothing) Then
                RaiseEvent DataTable1RowChanged(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DataTable1RowChangingEvent) Is Nothing) Then
                RaiseEvent DataTable1RowChanging(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DataTable1RowDeletedEvent) Is Nothing) Then
                RaiseEvent DataTable1RowDeleted(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DataTable1RowDeletingEvent) Is Nothing) Then
                RaiseEvent DataTable1RowDeleting(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
