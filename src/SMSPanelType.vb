''' <summary>
''' SMS panel kinds; the number is stored in DefineSMSPanel.PanelType; FrmKavenegar and FrmMeliPayamak save and read their rows with it.
''' </summary>
Public Enum SMSPanelType
    Kavenegar = 3
    Melipayamak = 2
End Enum
