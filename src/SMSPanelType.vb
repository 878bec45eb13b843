''' <summary>
''' SMS panel kinds; the number is stored in DefineSMSPanel.PanelType, as FrmKavenegar (3) and FrmMeliPayamak (2) save it.
''' </summary>
Public Enum SMSPanelType
    Kavenegar = 3
    Melipayamak = 2
End Enum
