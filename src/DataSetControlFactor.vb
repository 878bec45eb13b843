Partial Class DataSetControlFactor
End Class
