Partial Class DatasetSalaryChart
    Partial Class SalaryMonthChartDataTable

    End Class
End Class
