Partial Class DefineLevelCostKala

    ''' <summary>
    ''' Goods tables of the form kept beside DtKala (the stock list and a second goods list). The
    ''' add, edit and delete handlers empty them with DtKala before the refresh.
    ''' </summary>
    Dim DtKalaMojody As New DataTable
    Dim DtKala2 As New DataTable

End Class
