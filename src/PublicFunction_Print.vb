''' <summary>
''' Values a form hands to the report it prints (FrmPrint), beside the Tmp_* and namAnbar ones.
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>Kardex of goods with batch: incoming discount amount, and its KOL and JOZ counts.</summary>
    Public tc1 As Double
    Public tc2 As String = ""
    Public tc3 As String = ""
End Module
