Imports System.Data.SqlClient

''' <summary>
''' New attributes and their values are entered from the list itself: ثبت ویژگی saves a new
''' attribute (FrmStoreAddAttribute) and goes on to its values, ثبت مقادیر adds values to the
''' attribute of the current row (FrmStoreAddAttributeV). The list is read again afterwards.
''' </summary>
Partial Public Class FrmStoreAttributeList
    Private Sub BtnNewAttribute_Click(sender As Object, e As EventArgs) Handles BtnNewAttribute.Click
        Try
            ' The list shows only attributes that have values, so a new one goes straight on to its values.
            Dim LastId As Long = CLng(ReadAttribute("SELECT isnull(max(Id),0) FROM StoreDefineAttribute", 0))
            Using F As New FrmStoreAddAttribute
                F.ShowDialog()
            End Using
            Dim NewId As Object = ReadAttribute("SELECT TOP 1 Id FROM StoreDefineAttribute WHERE Id>@Id ORDER BY Id", LastId)
            If NewId IsNot Nothing AndAlso NewId IsNot DBNull.Value Then
                AddAttributeValues(CLng(NewId), CStr(ReadAttribute("SELECT [Name] FROM StoreDefineAttribute WHERE Id=@Id", CLng(NewId))))
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAttributeList", "BtnNewAttribute_Click")
        End Try
    End Sub

    Private Sub BtnAddValue_Click(sender As Object, e As EventArgs) Handles BtnAddValue.Click
        Try
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            Dim IdAttribute As Object = ReadAttribute("SELECT IdAttribute FROM StoreDefineAttributeV WHERE Id=@Id", CLng(DGV1.CurrentRow.Cells("ClnValueId").Value))
            If IdAttribute Is Nothing OrElse IdAttribute Is DBNull.Value Then Exit Sub
            AddAttributeValues(CLng(IdAttribute), CStr(DGV1.CurrentRow.Cells("ClnAttributeName").Value))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAttributeList", "BtnAddValue_Click")
        End Try
    End Sub

    Private Sub AddAttributeValues(ByVal Id As Long, ByVal NameAtt As String)
        Using F As New FrmStoreAddAttributeV
            F.Id = Id
            F.NameAtt = NameAtt
            F.ShowDialog()
        End Using
        Dt.Clear()
        GetAttribute()
    End Sub

    Private Function ReadAttribute(ByVal Sql As String, ByVal Id As Long) As Object
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", Id)
                Return Cmd.ExecuteScalar()
            End Using
        Finally
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Function
End Class
