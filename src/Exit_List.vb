''' <summary>
''' Picks an exit document (ExitFactor): IdKala gets its number, and Tmp_Namkala the same number as text. See TableItemList.
''' </summary>
Public Class Exit_List
    Inherits TableItemList

    Public Sub New()
        MyBase.New("Id", "Id", "", "Convert(Id, 'System.String')", "D_date", "Reciver", "Driver")
        InitializeComponent()
    End Sub

    Protected Overrides Function ListSql() As String
        Return "SELECT ExitFactor.Id, ExitFactor.D_date, isnull(Define_Reciver.Nam, '') AS Reciver, isnull(Define_Driver.Nam, '') AS Driver, isnull(ExitFactor.Disc, '') AS Disc FROM ExitFactor LEFT JOIN Define_Reciver ON Define_Reciver.Id = ExitFactor.IdRecive LEFT JOIN Define_Driver ON Define_Driver.Id = ExitFactor.IdDriver ORDER BY ExitFactor.Id DESC"
    End Function
End Class
