Partial Class DataSetDaftarKol

    Partial Class DataTable1DataTable

    End Class

End Class
