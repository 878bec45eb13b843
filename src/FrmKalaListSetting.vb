' Keeps one user's column-visibility choices for the Kala_List grid in the KalaListSetting table,
' one row per checkbox. On load, the form makes sure the table exists, reads that user's rows
' through GetData and applies them to the checkboxes in SetData. Saving turns the six checkbox
' states into insert tuples, and SaveData then deletes the user's old rows and inserts the new
' ones in a single transaction. GetData and SaveData both use the shared
' PublicFunction.ConectionBank, opening it only when it isn't already open and closing it again
' when they finish.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmKalaListSetting
    Private Sub FrmKalaListSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The table has to exist before GetData queries it on the next line.
            PublicFunction.Creat_Table_KalaListSetting()
            Dim dv = GetData(PublicFunction.Id_User)
            ' GetData returns Nothing after it has already reported an error, so the checkboxes
            ' keep their designer values in that case.
            If dv IsNot Nothing Then
                SetData(dv)
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaListSetting", "FrmKalaListSetting_Load")
        End Try
    End Sub
    Private Sub SetData(ByVal Dv As DataView)
        Try
            ' This count is taken before any RowFilter is set, so it counts all of the user's
            ' saved rows. Zero rows means the user has never saved, and the defaults further down
            ' are used instead.
            If Dv.Count > 0 Then
                ' Each RowFilter replaces the one before it rather than narrowing it further. A
                ' checkbox with no matching row keeps its current value. ObjValue holds the text
                ' 'True' or 'False', written by BtnSave_Click, and it is converted to Boolean when
                ' assigned.
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='CkhNam'"
                If Dv.Count > 0 Then
                    CkhNam.Checked = Dv.Item(0)("ObjValue")
                End If
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='ChkIdKala'"
                If Dv.Count > 0 Then
                    ChkIdKala.Checked = Dv.Item(0)("ObjValue")
                End If
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='ChkIdManual'"
                If Dv.Count > 0 Then
                    ChkIdManual.Checked = Dv.Item(0)("ObjValue")
                End If
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='ChkOneGroup'"
                If Dv.Count > 0 Then
                    ChkOneGroup.Checked = Dv.Item(0)("ObjValue")
                End If
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='ChkTwoGroup'"
                If Dv.Count > 0 Then
                    ChkTwoGroup.Checked = Dv.Item(0)("ObjValue")
                End If
                Dv.RowFilter = "FrmName='Kala_List' And ObjType='DataGridColumn' And ObjName='ChkCashing'"
                If Dv.Count > 0 Then
                    ChkCashing.Checked = Dv.Item(0)("ObjValue")
                End If

            Else
                ' ChkCashing is not set among these defaults, so it keeps its designer value.
                CkhNam.Checked = True
                ChkIdKala.Checked = True
                ChkIdManual.Checked = True
                ChkOneGroup.Checked = True
                ChkTwoGroup.Checked = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Function GetData(ByVal IdUser As Int64) As DataView
        Dim Dt As New DataTable
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' The WHERE clause takes only this user's Kala_List rows, which is the same set that
            ' SaveData deletes and then rewrites.
            Using Com As New SqlClient.SqlCommand("Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From KalaListSetting Where FrmName=N'Kala_List' And IdUser=" & IdUser, PublicFunction.ConectionBank)
                Dt.Load(Com.ExecuteReader)
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                PublicFunction.ConectionBank.Close()
            End If
            ' The caller gets a view of an in-memory table, so the connection can be closed before
            ' the view is filtered.
            Return Dt.DefaultView
        Catch ex As Exception
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                PublicFunction.ConectionBank.Close()
            End If
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaListSetting", "GetData")
            Return Nothing
        End Try
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            Dim InsertQuery As String = ""
            ' Each line adds one VALUES tuple, and only the last one has no trailing comma. For
            ' example, Id_User 5 with CkhNam checked gives
            ' (5,'Kala_List','DataGridColumn','CkhNam','True'),. The ObjName keys must match the
            ' filters in SetData exactly.
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','CkhNam','" & CkhNam.Checked.ToString & "'),"
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','ChkIdKala','" & ChkIdKala.Checked.ToString & "'),"
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','ChkIdManual','" & ChkIdManual.Checked.ToString & "'),"
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','ChkOneGroup','" & ChkOneGroup.Checked.ToString & "'),"
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','ChkTwoGroup','" & ChkTwoGroup.Checked.ToString & "'),"
            InsertQuery = InsertQuery & "(" & PublicFunction.Id_User & ",'Kala_List','DataGridColumn','ChkCashing','" & ChkCashing.Checked.ToString & "')"
            If SaveData(InsertQuery, PublicFunction.Id_User) Then
                Me.Close()
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaListSetting", "BtnSave_Click")
        End Try
    End Sub
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Int64) As Boolean
        ' The delete and the insert are enlisted in this transaction so that a failed insert rolls
        ' back the delete and leaves the old settings in place.
        Dim Trans As New CommittableTransaction
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' EnlistTransaction needs an open connection, which is why the open check comes before
            ' it.
            PublicFunction.ConectionBank.EnlistTransaction(Trans)
            ' Removing all of the user's Kala_List rows first means that saving again replaces
            ' them rather than adding duplicates.
            Using Com As New SqlClient.SqlCommand("Delete From KalaListSetting Where IdUser=" & IdUser & " and FrmName=N'Kala_List'", PublicFunction.ConectionBank)
                Com.ExecuteNonQuery()
                Com.Parameters.Clear()
            End Using
            Using Com As New SqlClient.SqlCommand("INSERT INTO KalaListSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, PublicFunction.ConectionBank)
                Com.ExecuteNonQuery()
                Com.Parameters.Clear()
            End Using
            Trans.Commit()
            Trans.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                PublicFunction.ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                PublicFunction.ConectionBank.Close()
            End If
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaListSetting", "SaveData")
            ' Failure is reported here, and BtnSave_Click then keeps the form open.
            Return False
        End Try
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Closes without writing anything, so the stored settings stay as they were.
        Me.Close()
    End Sub
End Class
