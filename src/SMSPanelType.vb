''' <summary>
''' SMS panel kinds; the number is stored in DefineSMSPanel.PanelType.
''' </summary>
Public Enum SMSPanelType
    Kavenegar
    Melipayamak
End Enum
