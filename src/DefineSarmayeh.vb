''' <summary>
''' Main groups (Define_OneSarmayeh, TabPage2) and items (Define_Sarmayeh, TabPage3) of the capital (سرمایه), each with its account code.
''' FrmShowItemWithoutRefrence opens it on one tab to give a row its code.
''' </summary>
Public Class DefineSarmayeh
    Inherits DefineGroupedItems

    Public Sub New()
        MyBase.New("Sarmayeh", "F30", "F31", "F32", "سرمایه گذار", "تعریف سرمایه")
        Me.Name = "DefineSarmayeh"
    End Sub
End Class
