''' <summary>
''' Flags the forms set around the pickers they open.
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>1 while a form has Kala_List open from its name box (FrmMojodyMoneyKalaExp), else 0.</summary>
    Public AccessToFormKalaList As Integer
End Module
