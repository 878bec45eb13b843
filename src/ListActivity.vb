''' <summary>
''' What a list form is doing at the moment (frmReportDataList).
''' </summary>
Public Enum ListActivity
    ViewList
    AddItem
    EditItem
    RemoveItem
End Enum
