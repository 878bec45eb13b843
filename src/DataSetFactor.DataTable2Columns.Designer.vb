Option Strict Off
Option Explicit On

Partial Public Class DataSetFactor
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class DataTable2DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable2Row)
        
        Private columnKolCount As Global.System.Data.DataColumn
        
        Private columnJozCount As Global.System.Data.DataColumn
        
        Private columnFe As Global.System.Data.DataColumn
        
        Private columnMon As Global.System.Data.DataColumn
        
        Private columnNamKala As Global.System.Data.DataColumn
        
        Private columnGroupKala As Global.System.Data.DataColumn
        
        Private columnNamAnbar As Global.System.Data.DataColumn
        
        Private columnIdFactor As Global.System.Data.DataColumn
        
        Private columnVahed As Global.System.Data.DataColumn
        
        Private columnKalaDisc As Global.System.Data.DataColumn
        
        Private columnDarsadMon As Global.System.Data.DataColumn
        
        Private columnDarsadDiscount As Global.System.Data.DataColumn
        
        Private columnDisc As Global.System.Data.DataColumn
        
        Private columnTypeFac As Global.System.Data.DataColumn
        
        Private columnIdkala As Global.System.Data.DataColumn
        
        Private columnIdManual As Global.System.Data.DataColumn
        
        Private columnStrKol As Global.System.Data.DataColumn
        
        Private columnStrJoz As Global.System.Data.DataColumn
        
        Private columnFeKol As Global.System.Data.DataColumn
        
        Private columnAllMoney As Global.System.Data.DataColumn
        
        Private columnD_date As Global.System.Data.DataColumn
        
        Private columnStrDarSad As Global.System.Data.DataColumn
        
        Private columnIdfactor_D As Global.System.Data.DataColumn
        
        Private columnD_date_D As Global.System.Data.DataColumn
        
        Private columnExitDate_D As Global.System.Data.DataColumn
        
        Private columnKindFrosh_D As Global.System.Data.DataColumn
        
        Private columnEndDate_D As Global.System.Data.DataColumn
        
        Private columnMonFactor_D As Global.System.Data.DataColumn
        
        Private columnPay_D As Global.System.Data.DataColumn
        
        Private columnRemain_D As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTable2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property KolCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKolCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property JozCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJozCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property FeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property MonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property NamKalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNamKala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property GroupKalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupKala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property NamAnbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNamAnbar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property IdFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property VahedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVahed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property KalaDiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKalaDisc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DarsadMonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DarsadDiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadDiscount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property TypeFacColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeFac
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property IdkalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdkala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property IdManualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdManual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property StrKolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrKol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property StrJozColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrJoz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property FeKolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeKol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property AllMoneyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllMoney
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property D_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property StrDarSadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrDarSad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Idfactor_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdfactor_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property D_date_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_date_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ExitDate_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExitDate_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property KindFrosh_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKindFrosh_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property EndDate_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property MonFactor_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMonFactor_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Pay_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPay_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Remain_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemain_D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable2Row
            Get
                Return CType(Me.Rows(index),DataTable2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event DataTable2RowChanging As DataTable2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event DataTable2RowChanged As DataTable2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event DataTable2RowDeleting As DataTable2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event DataTable2RowDeleted As DataTable2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddDataTable2Row(ByVal row As DataTable2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddDataTable2Row(ByVal KolCount As Double, ByVal JozCount As Double, ByVal Fe As Double, ByVal Mon As Double, ByVal NamKala As String, ByVal GroupKala As String, ByVal NamAnbar As String, ByVal IdFactor As String, ByVal Vahed As String, ByVal KalaDisc As String, ByVal DarsadMon As Double, ByVal DarsadDiscount As Double, ByVal Disc As String, ByVal TypeFac As String, ByVal Idkala As String, ByVal IdManual As String, ByVal StrKol As Double, ByVal StrJoz As Double, ByVal FeKol As Double, ByVal AllMoney As Double, ByVal D_date As String, ByVal StrDarSad As String, ByVal Idfactor_D As String, ByVal D_date_D As String, ByVal ExitDate_D As String, ByVal KindFrosh_D As String, ByVal EndDate_D As String, ByVal MonFactor_D As String, ByVal Pay_D As String, ByVal Remain_D As String) As DataTable2Row
            Dim rowDataTable2Row As DataTable2Row = CType(Me.NewRow,DataTable2Row)
            Dim columnValuesArray() As Object = New Object() {KolCount, JozCount, Fe, Mon, NamKala, GroupKala, NamAnbar, IdFactor, Vahed, KalaDisc, DarsadMon, DarsadDiscount, Disc, TypeFac, Idkala, IdManual, StrKol, StrJoz, FeKol, AllMoney, D_date, StrDarSad, Idfactor_D, D_date_D, ExitDate_D, KindFrosh_D, EndDate_D, MonFactor_D, Pay_D, Remain_D}
            rowDataTable2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTable2Row)
            Return rowDataTable2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTable2DataTable = CType(MyBase.Clone,DataTable2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnKolCount = MyBase.Columns("KolCount")
            Me.columnJozCount = MyBase.Columns("JozCount")
            Me.columnFe = MyBase.Columns("Fe")
            Me.columnMon = MyBase.Columns("Mon")
            Me.columnNamKala = MyBase.Columns("NamKala")
            Me.columnGroupKala = MyBase.Columns("GroupKala")
            Me.columnNamAnbar = MyBase.Columns("NamAnbar")
            Me.columnIdFactor = MyBase.Columns("IdFactor")
            Me.columnVahed = MyBase.Columns("Vahed")
            Me.columnKalaDisc = MyBase.Columns("KalaDisc")
            Me.columnDarsadMon = MyBase.Columns("DarsadMon")
            Me.columnDarsadDiscount = MyBase.Columns("DarsadDiscount")
            Me.columnDisc = MyBase.Columns("Disc")
            Me.columnTypeFac = MyBase.Columns("TypeFac")
            Me.columnIdkala = MyBase.Columns("Idkala")
            Me.columnIdManual = MyBase.Columns("IdManual")
            Me.columnStrKol = MyBase.Columns("StrKol")
            Me.columnStrJoz = MyBase.Columns("StrJoz")
            Me.columnFeKol = MyBase.Columns("FeKol")
            Me.columnAllMoney = MyBase.Columns("AllMoney")
            Me.columnD_date = MyBase.Columns("D_date")
            Me.columnStrDarSad = MyBase.Columns("StrDarSad")
            Me.columnIdfactor_D = MyBase.Columns("Idfactor_D")
            Me.columnD_date_D = MyBase.Columns("D_date_D")
            Me.columnExitDate_D = MyBase.Columns("ExitDate_D")
            Me.columnKindFrosh_D = MyBase.Columns("KindFrosh_D")
            Me.columnEndDate_D = MyBase.Columns("EndDate_D")
            Me.columnMonFactor_D = MyBase.Columns("MonFactor_D")
            Me.columnPay_D = MyBase.Columns("Pay_D")
            Me.columnRemain_D = MyBase.Columns("Remain_D")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columnKolCount = New Global.System.Data.DataColumn("KolCount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKolCount)
            Me.columnJozCount = New Global.System.Data.DataColumn("JozCount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJozCount)
            Me.columnFe = New Global.System.Data.DataColumn("Fe", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFe)
            Me.columnMon = New Global.System.Data.DataColumn("Mon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMon)
            Me.columnNamKala = New Global.System.Data.DataColumn("NamKala", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNamKala)
            Me.columnGroupKala = New Global.System.Data.DataColumn("GroupKala", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupKala)
            Me.columnNamAnbar = New Global.System.Data.DataColumn("NamAnbar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNamAnbar)
            Me.columnIdFactor = New Global.System.Data.DataColumn("IdFactor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFactor)
            Me.columnVahed = New Global.System.Data.DataColumn("Vahed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVahed)
            Me.columnKalaDisc = New Global.System.Data.DataColumn("KalaDisc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKalaDisc)
            Me.columnDarsadMon = New Global.System.Data.DataColumn("DarsadMon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadMon)
            Me.columnDarsadDiscount = New Global.System.Data.DataColumn("DarsadDiscount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadDiscount)
            Me.columnDisc = New Global.System.Data.DataColumn("Disc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisc)
            Me.columnTypeFac = New Global.System.Data.DataColumn("TypeFac", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeFac)
            Me.columnIdkala = New Global.System.Data.DataColumn("Idkala", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdkala)
            Me.columnIdManual = New Global.System.Data.DataColumn("IdManual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdManual)
            Me.columnStrKol = New Global.System.Data.DataColumn("StrKol", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrKol)
            Me.columnStrJoz = New Global.System.Data.DataColumn("StrJoz", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrJoz)
            Me.columnFeKol = New Global.System.Data.DataColumn("FeKol", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeKol)
            Me.columnAllMoney = New Global.System.Data.DataColumn("AllMoney", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllMoney)
            Me.columnD_date = New Global.System.Data.DataColumn("D_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_date)
            Me.columnStrDarSad = New Global.System.Data.DataColumn("StrDarSad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrDarSad)
            Me.columnIdfactor_D = New Global.System.Data.DataColumn("Idfactor_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdfactor_D)
            Me.columnD_date_D = New Global.System.Data.DataColumn("D_date_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_date_D)
            Me.columnExitDate_D = New Global.System.Data.DataColumn("ExitDate_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExitDate_D)
            Me.columnKindFrosh_D = New Global.System.Data.DataColumn("KindFrosh_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKindFrosh_D)
            Me.columnEndDate_D = New Global.System.Data.DataColumn("EndDate_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate_D)
            Me.columnMonFactor_D = New Global.System.Data.DataColumn("MonFactor_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonFactor_D)
            Me.columnPay_D = New Global.System.Data.DataColumn("Pay_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPay_D)
            Me.columnRemain_D = New Global.System.Data.DataColumn("Remain_D", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemain_D)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewDataTable2Row() As DataTable2Row
            Return CType(Me.NewRow,DataTable2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable2Row)
        End Function
        
    End Class
    
End Class
