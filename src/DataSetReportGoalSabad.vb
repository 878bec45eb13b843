Partial Class DataSetReportGoalSabad
End Class
