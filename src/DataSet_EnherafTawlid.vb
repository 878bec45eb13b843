Partial Public Class DataSet_EnherafTawlid
    Partial Class DataTable1DataTable
    End Class

    Partial Class DataTable2DataTable
    End Class

End Class
