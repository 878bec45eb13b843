''' <summary>
''' Card readers PosDeviceList can drive; the number is PublicFunction.PosType (0 PcPosFactory, 1 Intek PCPOS).
''' </summary>
Public Enum PosDeviceType
    Saman_pardakht_kish = 0
    Tejarat_Electronic_Parsian = 1
End Enum
