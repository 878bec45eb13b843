Partial Class DataSetRookeshSanad
End Class
