Option Strict Off
Option Explicit On

Partial Public Class DataSetReportBuySell
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DtCompareSellDataTable
        Inherits Global.System.Data.TypedTableBase(Of DtCompareSellRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KalaNamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKalaNam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sellmonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsellmon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SellKolCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellKolCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SellJozCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSellJozCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property countfactorsellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncountfactorsell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DarsadSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadSell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property backsellmonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbacksellmon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BacksellKolCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBacksellKolCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BacksellJozCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBacksellJozCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property countfactorbacksellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncountfactorbacksell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DarsadBackSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadBackSell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DarsadMonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDarsadMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResultMonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property backsellDarsadMonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbacksellDarsadMon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResultkolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultkol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResultJozColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultJoz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property monaddedValuesellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonaddedValuesell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property monaddedValueBackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonaddedValueBack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sellPorsantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsellPorsant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BacksellPorsantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBacksellPorsant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResualtMonPorsantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResualtMonPorsant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdkalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdkala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiscountSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountSell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiscountBackSellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscountBackSell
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DtCompareSellRow
            Get
                Return CType(Me.Rows(index),DtCompareSellRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DtCompareSellRowChanging As DtCompareSellRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DtCompareSellRowChanged As DtCompareSellRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DtCompareSellRowDeleting As DtCompareSellRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DtCompareSellRowDeleted As DtCompareSellRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDtCompareSellRow(ByVal row As DtCompareSellRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDtCompareSellRow( _
                    ByVal KalaNam As String,  _
                    ByVal Nam As String,  _
                    ByVal sellmon As Double,  _
                    ByVal SellKolCount As String,  _
                    ByVal SellJozCount As String,  _
                    ByVal countfactorsell As Double,  _
                    ByVal DarsadSell As String,  _
                    ByVal backsellmon As Double,  _
                    ByVal BacksellKolCount As String,  _
                    ByVal BacksellJozCount As String,  _
                    ByVal countfactorbacksell As Double,  _
                    ByVal DarsadBackSell As String,  _
                    ByVal DarsadMon As Double,  _
                    ByVal ResultMon As Double,  _
                    ByVal backsellDarsadMon As Double,  _
                    ByVal Resultkol As String,  _
                    ByVal ResultJoz As String,  _
                    ByVal monaddedValuesell As Double,  _
                    ByVal monaddedValueBack As Double,  _
                    ByVal GroupName As String,  _
                    ByVal sellPorsant As Double,  _
                    ByVal BacksellPorsant As Double,  _
                    ByVal ResualtMonPorsant As Double,  _
                    ByVal Idkala As Double,  _
                    ByVal DiscountSell As Double,  _
                    ByVal DiscountBackSell As Double) As DtCompareSellRow
            Dim rowDtCompareSellRow As DtCompareSellRow = CType(Me.NewRow,DtCompareSellRow)
            Dim columnValuesArray() As Object = New Object() {KalaNam, Nam, sellmon, SellKolCount, SellJozCount, countfactorsell, DarsadSell, backsellmon, BacksellKolCount, BacksellJozCount, countfactorbacksell, DarsadBackSell, DarsadMon, ResultMon, backsellDarsadMon, Resultkol, ResultJoz, monaddedValuesell, monaddedValueBack, GroupName, sellPorsant, BacksellPorsant, ResualtMonPorsant, Idkala, DiscountSell, DiscountBackSell}
            rowDtCompareSellRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDtCompareSellRow)
            Return rowDtCompareSellRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DtCompareSellDataTable = CType(MyBase.Clone,DtCompareSellDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DtCompareSellDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKalaNam = MyBase.Columns("KalaNam")
            Me.columnNam = MyBase.Columns("Nam")
            Me.columnsellmon = MyBase.Columns("sellmon")
            Me.columnSellKolCount = MyBase.Columns("SellKolCount")
            Me.columnSellJozCount = MyBase.Columns("SellJozCount")
            Me.columncountfactorsell = MyBase.Columns("countfactorsell")
            Me.columnDarsadSell = MyBase.Columns("DarsadSell")
            Me.columnbacksellmon = MyBase.Columns("backsellmon")
            Me.columnBacksellKolCount = MyBase.Columns("BacksellKolCount")
            Me.columnBacksellJozCount = MyBase.Columns("BacksellJozCount")
            Me.columncountfactorbacksell = MyBase.Columns("countfactorbacksell")
            Me.columnDarsadBackSell = MyBase.Columns("DarsadBackSell")
            Me.columnDarsadMon = MyBase.Columns("DarsadMon")
            Me.columnResultMon = MyBase.Columns("ResultMon")
            Me.columnbacksellDarsadMon = MyBase.Columns("backsellDarsadMon")
            Me.columnResultkol = MyBase.Columns("Resultkol")
            Me.columnResultJoz = MyBase.Columns("ResultJoz")
            Me.columnmonaddedValuesell = MyBase.Columns("monaddedValueSell")
            Me.columnmonaddedValueBack = MyBase.Columns("monaddedValueBack")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnsellPorsant = MyBase.Columns("sellPorsant")
            Me.columnBacksellPorsant = MyBase.Columns("BacksellPorsant")
            Me.columnResualtMonPorsant = MyBase.Columns("ResualtMonPorsant")
            Me.columnIdkala = MyBase.Columns("Idkala")
            Me.columnDiscountSell = MyBase.Columns("DiscountSell")
            Me.columnDiscountBackSell = MyBase.Columns("DiscountBackSell")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnKalaNam = New Global.System.Data.DataColumn("KalaNam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKalaNam)
            Me.columnNam = New Global.System.Data.DataColumn("Nam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNam)
            Me.columnsellmon = New Global.System.Data.DataColumn("sellmon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsellmon)
            Me.columnSellKolCount = New Global.System.Data.DataColumn("SellKolCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellKolCount)
            Me.columnSellJozCount = New Global.System.Data.DataColumn("SellJozCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSellJozCount)
            Me.columncountfactorsell = New Global.System.Data.DataColumn("countfactorsell", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncountfactorsell)
            Me.columnDarsadSell = New Global.System.Data.DataColumn("DarsadSell", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadSell)
            Me.columnbacksellmon = New Global.System.Data.DataColumn("backsellmon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbacksellmon)
            Me.columnBacksellKolCount = New Global.System.Data.DataColumn("BacksellKolCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBacksellKolCount)
            Me.columnBacksellJozCount = New Global.System.Data.DataColumn("BacksellJozCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBacksellJozCount)
            Me.columncountfactorbacksell = New Global.System.Data.DataColumn("countfactorbacksell", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncountfactorbacksell)
            Me.columnDarsadBackSell = New Global.System.Data.DataColumn("DarsadBackSell", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadBackSell)
            Me.columnDarsadMon = New Global.System.Data.DataColumn("DarsadMon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDarsadMon)
            Me.columnResultMon = New Global.System.Data.DataColumn("ResultMon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultMon)
            Me.columnbacksellDarsadMon = New Global.System.Data.DataColumn("backsellDarsadMon", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbacksellDarsadMon)
            Me.columnResultkol = New Global.System.Data.DataColumn("Resultkol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultkol)
            Me.columnResultJoz = New Global.System.Data.DataColumn("ResultJoz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultJoz)
            Me.columnmonaddedValuesell = New Global.System.Data.DataColumn("monaddedValueSell", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.columnmonaddedValuesell.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "monaddedValuesell")
            Me.columnmonaddedValuesell.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "monaddedValuesellColumn")
            Me.columnmonaddedValuesell.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnmonaddedValuesell")
            Me.columnmonaddedValuesell.ExtendedProperties.Add("Generator_UserColumnName", "monaddedValueSell")
            MyBase.Columns.Add(Me.columnmonaddedValuesell)
            Me.columnmonaddedValueBack = New Global.System.Data.DataColumn("monaddedValueBack", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonaddedValueBack)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnsellPorsant = New Global.System.Data.DataColumn("sellPorsant", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsellPorsant)
            Me.columnBacksellPorsant = New Global.System.Data.DataColumn("BacksellPorsant", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBacksellPorsant)
            Me.columnResualtMonPorsant = New Global.System.Data.DataColumn("ResualtMonPorsant", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResualtMonPorsant)
            Me.columnIdkala = New Global.System.Data.DataColumn("Idkala", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdkala)
            Me.columnDiscountSell = New Global.System.Data.DataColumn("DiscountSell", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountSell)
            Me.columnDiscountBackSell = New Global.System.Data.DataColumn("DiscountBackSell", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountBackSell)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDtCompareSellRow() As DtCompareSellRow
            Return CType(Me.NewRow,DtCompareSellRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DtCompareSellRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DtCompareSellRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DtCompareSellRowChanged(Me, New DtCompareSellRowChangeEvent(CType(e.Row,DtCompareSellRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DtCompareSellRowChanging(Me, New DtCompareSellRowChangeEvent(CType(e.Row,DtCompareSellRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DtCompareSellRowDeleted(Me, New DtCompareSellRowChangeEvent(CType(e.Row,DtCompareSellRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DtCompareSellRowDeleting(Me, New DtCompareSellRowChangeEvent(CType(e.Row,DtCompareSellRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDtCompareSellRow(ByVal row As DtCompareSellRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
