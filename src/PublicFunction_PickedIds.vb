''' <summary>
''' Ids a list form hands to the add/edit dialog it opens, next to the names in Tmp_OneGroup and
''' Tmp_TwoGroup: FrmDefineGroup_P_Anbar, FrmDefineSabadRCity, FrmDefineVisitorSharekala and
''' FrmTelegramManagement put the edited head row's id in TxtIdOstan; FrmStoreProducts puts the
''' price city's province and city ids in TxtIdOstan and TxtIdCity; DefineLevelCostKala puts the
''' price level id in TxtIdCity.
''' </summary>
Partial Public Module PublicFunction
    Public TxtIdOstan As Long
    Public TxtIdCity As Long
End Module
