' Declares the module-wide state for factor printing: the selected custom report and its data, a
' data reader, a number-to-text converter, text and numeric totals, and printer settings. Because
' the module is Partial, its other parts can share these fields, and the values persist between
' calls.
Imports System.Data.SqlClient
Imports CYVOVO.CLS
Imports CYVOVO.ClsKala
Imports System.Media
Imports Microsoft.VisualBasic.Strings
Imports System.Transactions
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports CYVOVO.CheckPbl
Imports CYVOVO.FrmSearchFactor


Partial Public Module FactorPrint

#Region "Declare"

    Private CustomReportData As CustomReportData = Nothing
    Dim frmCustomReportSelector1 As frmCustomReportSelector = Nothing
    ''' <summary>
    ''' Stays the buy-factor custom type unless it is reassigned.
    ''' </summary>
    Private CustomReportType As CustomReportType = CustomReportType.CRP_Factor_Buy_Custom

    ''' <summary>
    ''' An open SqlDataReader ties up its connection, so close it before running another command on
    ''' that connection.
    ''' </summary>
    Private DtrInfo As SqlDataReader = Nothing

    Dim _NumberToString As NumberToString = New NumberToString


    Private DarDiscCash As String = ""
    Private TempListfactor As String = ""
    Private TempKalaFactor As String = ""
    Private Str_Awarez As String = ""
    Private Str_Maliat As String = ""
    Private PrintSQl As String = ""
    Private KindFactor As String = ""
    Private Tmpdate As String = ""
    Private AnbarLevel As String = ""
    Private Darsad_Arzeh_Afzode As Double = 0
    Private MonAdd_OnTasvie As Double = 0
    Private monDec_OnTasvie As Double = 0
    Private Discount_OnTasvie As Double = 0
    Private MonRes As Double = 0
    Private Discount As Double = 0
    Private Sum_Mon_ArzeshAfzode As Double = 0
    ''' <summary>
    ''' Unlike the Double totals, SumMonFactor and T hold only whole numbers.
    ''' </summary>
    Private SumMonFactor As Long = 0
    Private T As Long = 0
    Private dec As Double = 0
    Private MonBase As Double = 0
    Private DicountKalaCash As Double = 0
    Private AddedCalueKalaCash As Double = 0
    Private DiscountHajmiBase As Double = 0
    Private EndMonBase As Double = 0
    Private EpsonPrinter As Boolean = False
    Private EpsonFixPaper As String = ""

    Private CashingKalaMon As Double = 0
    ''' <summary>
    ''' Public and module-level, so one dictionary is shared app-wide; calling Add with an existing
    ''' key throws.
    ''' </summary>
    Public CountFactorPrint As New Dictionary(Of Integer, Integer)

#End Region


#Region "print factor"
#End Region

End Module
