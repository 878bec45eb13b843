Partial Class DataSetAnbarHandling
End Class
