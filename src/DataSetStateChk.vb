Partial Class DataSetStateChk
End Class
