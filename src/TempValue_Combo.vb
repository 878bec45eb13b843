''' <summary>
''' Holder type of FormBase (FormBase.vb); FormBase declares a field of it and uses no members.
''' </summary>
Public Class TempValue_Combo
End Class
