''' <summary>
''' Declares a non-generic FormBase with private state fields, and an empty abstract generic
''' counterpart.
''' </summary>
Public Class FormBase

    Private _DT_Value As DataTable
    Private _SearchObject As Object
    Private _TempValueCombo As TempValue_Combo
    Private _TempValueForm As TempValue_Form
    Private _TempValue_Searchs As TempValue_Search()

End Class
''' <summary>
''' Each of the three type arguments must be a reference type.
''' </summary>
Public MustInherit Class FormBase(Of value_Form As Class, Value_Search As Class, Value_FilterControl As Class)


End Class
