Partial Public Class TransferSanadToTaxPeriod

    ''' <summary>
    ''' Invoice kinds as RoolBackFactor receives them; the values are the IdTypeSanad codes of
    ''' FrmTransferSanadToTaxPeriod's list (0 to 8, 27, 28, 29).
    ''' </summary>
    Public Enum FactorSanadType
        sabtFactorKharid = 0
        FactorBackBuy = 1
        takmil_Kharid = 2
        FactorSell = 3
        FactorBackSell = 4
        factorNaghd_Foroosh = 5
        factorDamage = 6
        preFactorSell = 7
        FactorService = 8
        preFactorBuy = 27
        preFactorBackSell = 28
        preFactorBuyToFactor = 29
    End Enum
End Class
