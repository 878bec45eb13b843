''' <summary>
''' Kinds of user-designed reports; the number is stored in tblCustomReportList.ReportType.
''' </summary>
Public Enum CustomReportType
    CRP_Factor_Sell_Custom
    CRP_Factor_Buy_Custom
    CRP_fish_Sell_Custom
    CRP_Resid_Anbar_Custom
    CRP_Pish_Factor_Custom
    CRP_Pish_Factor_Buy_Custom
    CRP_Kala_BarCode_Custom
    CRP_Factor_Service_Custom
    CRP_Factor_Damage_Custom
    CRP_Factor_BarCode_Custom
    CRP_ChkPrint_Custom
End Enum
