''' <summary>
''' Names of the document kinds. The numbers are those of TransferListToTaxPeriod.TypeSanad, and the
''' tables and titles are the ones the transfer list reads for each kind
''' (FrmTransferSanadToTaxPeriod.RefreshBank.vb).
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>The table holding documents of kind TypeSanad, or "" for an unknown kind.</summary>
    Public Function GetTableNameSanad(ByVal TypeSanad As Integer) As String
        Select Case TypeSanad
            Case 0, 2, 29 : Return "ListFactorBuy"
            Case 1 : Return "ListFactorBackBuy"
            Case 3, 5 : Return "ListFactorSell"
            Case 4 : Return "ListFactorBackSell"
            Case 6 : Return "ListFactorDamage"
            Case 7 : Return "ListPreFactorSell"
            Case 8 : Return "ListFactorService"
            Case 9 : Return "ListFactorCharge"
            Case 10 : Return "ListOtherCharge"
            Case 11, 12 : Return "Get_Pay_Sanad"
            Case 13 : Return "Get_Pay_Sarmayeh"
            Case 14 : Return "Get_Pay_Amval"
            Case 15 : Return "Get_Daramad"
            Case 16 : Return "Sanad_BOXTBOX"
            Case 17 : Return "Sanad_BankTBank_Bes"
            Case 18, 19 : Return "Sanad_Translate_BoxBank"
            Case 20, 21 : Return "Sanad_AddDecBox"
            Case 22, 23 : Return "Sanad_AddDecBank"
            Case 24 : Return "Sanad_PTP"
            Case 25 : Return "ListEditMoein"
            Case 26 : Return "ListsanadDouble"
            Case 27 : Return "ListPreFactorBuy"
            Case 28 : Return "ListPreFactorBackSell"
            Case 30 : Return "ExitFactor"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>The Persian title of document kind TypeSanad, or "" for an unknown kind.</summary>
    Public Function GetNameSanad_Farsi(ByVal TypeSanad As Integer) As String
        Select Case TypeSanad
            Case 0 : Return "فاکتور خرید"
            Case 1 : Return "فاکتور برگشت از خرید"
            Case 2 : Return "فاکتور خرید امانی"
            Case 3 : Return "فاکتور فروش"
            Case 4 : Return "فاکتور برگشت از فروش"
            Case 5 : Return "فاکتور فروش امانی"
            Case 6 : Return "فاکتور ضایعات"
            Case 7 : Return "پیش فاکتور فروش"
            Case 8 : Return "فاکتور خدمات"
            Case 9 : Return "هزینه فاکتور خرید"
            Case 10 : Return "هزینه"
            Case 11 : Return "دریافت از طرف حساب"
            Case 12 : Return "پرداخت به طرف حساب"
            Case 13 : Return "سرمایه"
            Case 14 : Return "اموال"
            Case 15 : Return "درآمد"
            Case 16 : Return "صندوق به صندوق"
            Case 17 : Return "بانک به بانک"
            Case 18 : Return "صندوق به بانک"
            Case 19 : Return "بانک به صندوق"
            Case 20 : Return "اضافات صندوق"
            Case 21 : Return "کسورات صندوق"
            Case 22 : Return "اضافات بانک"
            Case 23 : Return "کسورات بانک"
            Case 24 : Return "طرف حساب به طرف حساب"
            Case 25 : Return "اصلاحیه طرف حساب"
            Case 26 : Return "سند حسابداری"
            Case 27 : Return "پیش فاکتور خرید"
            Case 28 : Return "پیش فاکتور برگشت از فروش"
            Case 29 : Return "رسید تامین کالا"
            Case 30 : Return "خروجی فاکتور"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' The list table of factor kind State. States 0 to 8 are the document kinds above; the receipt
    ''' and the purchase and return pre-factors come either as their document kinds 29, 27, 28 or
    ''' as the states 9, 10, 11 DeleteSanadEndAccounting gives them. Kind "LIST" is the only one
    ''' the callers ask for; any other kind, or an unknown state, gives "".
    ''' </summary>
    Public Function GetTableNameFactor(ByVal State As Integer, ByVal Kind As String) As String
        If UCase(Kind) <> "LIST" Then Return ""
        Select Case State
            Case 0, 2, 9, 29 : Return "ListFactorBuy"
            Case 1 : Return "ListFactorBackBuy"
            Case 3, 5 : Return "ListFactorSell"
            Case 4 : Return "ListFactorBackSell"
            Case 6 : Return "ListFactorDamage"
            Case 7 : Return "ListPreFactorSell"
            Case 8 : Return "ListFactorService"
            Case 10, 27 : Return "ListPreFactorBuy"
            Case 11, 28 : Return "ListPreFactorBackSell"
            Case Else : Return ""
        End Select
    End Function
End Module
