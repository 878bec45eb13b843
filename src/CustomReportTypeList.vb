''' <summary>
''' Builds a fixed table once, mapping each CustomReportType value to a base file name and a display
''' name, and answers lookups against it. CustomReportData.FillList calls GetFileName and
''' GetReportName to fill in each loaded report.
''' </summary>
Public Module CustomReportTypeList

    Private _list As DataTable
    ''' <summary>
    ''' A module's Sub New acts as its shared constructor: it runs once, before the module is first
    ''' used, so the table is filled before any lookup.
    ''' </summary>
    Sub New()
        _list = New DataTable()
        ' Columns added without a type hold strings, so the enum values are stored as text.
        _list.Columns.Add("ReportType")
        _list.Columns.Add("FileName")
        _list.Columns.Add("ReportName")

        _list.Rows.Add(CustomReportType.CRP_Factor_Buy_Custom, "CRP_Factor_Buy_Custom", "فاکتور خرید سفارشی")


        _list.Rows.Add(CustomReportType.CRP_Factor_Sell_Custom, "CRP_Factor_Sell_Custom", "فاکتور فروش سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Pish_Factor_Custom, "CRP_Pish_Factor_Custom", "پیش فاکتور سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Factor_Damage_Custom, "CRP_Factor_Damage_Custom", "فاکتور ضایعات سفارشی")

        _list.Rows.Add(CustomReportType.CRP_fish_Sell_Custom, "CRP_fish_Sell_Custom", "فیش فروش سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Factor_BarCode_Custom, "CRP_Factor_BarCode_Custom", "فاکتور بارکد طرف حساب سفارشی")

        _list.Rows.Add(CustomReportType.CRP_ChkPrint_Custom, "CRP_ChkPrint_Custom", "برگه چک سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Kala_BarCode_Custom, "CRP_Kala_BarCode_Custom", "بارکد کالا فیش پرینتر سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Factor_Service_Custom, "CRP_Factor_Service_Custom", "فاکتور خدمات سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Resid_Anbar_Custom, "CRP_Resid_Anbar_Custom", "رسید انبار سفارشی")

        _list.Rows.Add(CustomReportType.CRP_Pish_Factor_Buy_Custom, "CRP_Pish_Factor_Buy_Custom", "پیش فاکتور خرید سفارشی")

    End Sub
    ''' <summary>
    ''' Exposes the table itself, typed as Object because no type is declared, and callers can
    ''' change its rows.
    ''' </summary>
    Public ReadOnly Property List()
        Get
            Return _list
        End Get
    End Property
    ''' <summary>
    ''' Scans the rows in order, comparing each row's ReportType text with the enum's ToString. It
    ''' returns the first match as Object, or Nothing when a type has no row.
    ''' </summary>
    Public Function GetFileName(ByVal ReportType As CustomReportType)
        For Each row As DataRow In _list.Rows
            If row("ReportType").ToString() = ReportType.ToString() Then Return row("FileName")
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Runs the same scan but returns the display-name column.
    ''' </summary>
    Public Function GetReportName(ByVal ReportType As CustomReportType)
        For Each row As DataRow In _list.Rows
            If row("ReportType").ToString() = ReportType.ToString() Then Return row("ReportName")
        Next
        Return Nothing
    End Function
End Module
