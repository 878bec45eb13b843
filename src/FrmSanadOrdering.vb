' Renumbers active ListsanadDouble rows dated up to the chosen date and re-points their
' ItemSanadDouble rows to the new numbers, all in one transaction on the shared ConectionBank
' connection. The load handler checks access, logs entry and fills the date box. The button
' refuses to run while GetPishNevisCount reports any pending row. It then runs a fixed chain of
' commands: first it saves the old keys, then it clears and reassigns them, and finally it maps
' the items back through the saved keys. Any failure rolls the whole chain back.
Imports System.Data.SqlClient

Public Class FrmSanadOrdering

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Tran = New System.Transactions.CommittableTransaction()
        Try
            ' GetPishNevisCount also returns 1 when its own query fails, so a database error stops
            ' the run here instead of letting it go on.
            Dim S_State As Long = GetPishNevisCount()
            If S_State > 0 Then
                MessageBox.Show("کاربر گرامی وضعیت اسناد پیش نویس را مشخص نمایید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Tran.Dispose()
                Me.Close()
                Return
            End If
            Dim Whr As String = " and D_date<=@D_Date"
            ' GetPishNevisCount closes the connection before returning, so it must be reopened
            ' here before it can be enlisted.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' Enlisting before the first command puts every later command, the deletes included,
            ' under the commit or rollback below.
            ConectionBank.EnlistTransaction(Tran)

            ' ======================  DELETING TEMPS ==================================================
            Using Cmd = New SqlClient.SqlCommand("Delete ItemSanadDouble  where IdListSanad=0  Or IdListSanad is null Or IdListSanad not in (select idmanualsanad from ListsanadDouble where IdManualSanad is not null);Delete listsanaddouble where IdManualSanad is null;", ConectionBank)
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using

            ' ======================  SETTING TEMPS VALUES =============================================
            Using Cmd = New SqlCommand("UPDATE ItemSanadDouble SET ItemIdRelation = IdListSanad FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ListsanadDouble.Idmanualsanad = ItemSanadDouble.idlistsanad WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0 AND IdListSanad <> 0;UPDATE listsanaddouble SET IdBeforeOrdering = IdManualSanad WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0;", ConectionBank)
                Cmd.Parameters.AddWithValue("@D_Date", If(FarsiDate1.ThisText, ""))
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using
            ' Nulls the old numbers of the selected rows, so they hold no number while the new
            ' ones are written.
            Using Cmd = New SqlClient.SqlCommand("UPDATE listsanaddouble SET IdManualSanad = null WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0;", ConectionBank)
                Cmd.Parameters.AddWithValue("@D_Date", If(FarsiDate1.ThisText, ""))
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using
            ' Assigns 1..n by date, then insert_type descending, then id. Example: C (earlier
            ' date), B (later date, type 1, id 9) and A (same later date, type 0, id 5) get 1, 2
            ' and 3.
            Using Cmd = New SqlClient.SqlCommand("UPDATE ListsanadDouble SET idmanualsanad = row_num FROM ListsanadDouble INNER JOIN ( SELECT row_number() OVER (ORDER BY DateOrder ASC,insert_type desc,id asc ) row_num ,id ,DateOrder FROM ( SELECT DateOrder = D_Date ,* FROM ListsanadDouble WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0 ) AS d ) AS dd ON dd.id = ListsanadDouble.id WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0 ;", ConectionBank)
                Cmd.Parameters.AddWithValue("@D_Date", If(FarsiDate1.ThisText, ""))
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using
            ' Items find their header through the saved old key and take its new IdManualSanad.
            Using Cmd = New SqlClient.SqlCommand("UPDATE ItemSanadDouble SET IdListSanad = IdManualSanad FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ListsanadDouble.IdBeforeOrdering = ItemSanadDouble.ItemIdRelation WHERE Active = 1 " & Whr & " AND DayCounterSanad <> 0 AND IdListSanad <> 0;", ConectionBank)
                Cmd.Parameters.AddWithValue("@D_Date", If(FarsiDate1.ThisText, ""))
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using
            ' This step has no date filter and recounts DayCounterSanad over all rows, restarting
            ' at 1 on each d_date in IdManualSanad order. Example: numbers 4 and 7 on one date
            ' become 1 and 2.
            Using Cmd = New SqlClient.SqlCommand("UPDATE listsanaddouble SET daycountersanad=list.NewDayCounter from(Select idmanualsanad,daycountersanad,d_date,NewDayCounter= ROW_NUMBER() OVER(PARTITION BY d_date ORDER BY d_date,idmanualsanad ASC ) From listsanaddouble) As List inner join listsanaddouble on listsanaddouble.IdManualSanad=List.IdManualSanad", ConectionBank)
                Cmd.CommandTimeout = 0
                Cmd.ExecuteNonQuery()
            End Using
            Tran.Commit()
            Tran.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            ' The rollback also undoes the orphan deletes, because they ran inside the same
            ' transaction.
            Tran.Rollback()
            Tran.Dispose()
            If ConectionBank.State = ConnectionState.Open = True Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSanadOrdering", "Button1_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Counts active ListsanadDouble rows with SanadState 0, opening and closing the connection
    ''' itself.
    ''' </summary>
    Private Function GetPishNevisCount() As Long
        Try
            Dim Counter As Long = 0
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using Cmd = New SqlClient.SqlCommand("Select count(*) from ListsanadDouble where SanadState=0 And Active=1", ConectionBank)
                Counter = Cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return Counter
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' The form stays hidden during the access check. A result of "-1" skips the checks, an empty
    ''' result or a leading "0" closes the form, and any other result logs the entry before the form
    ''' is shown.
    ''' </summary>
    Private Sub FrmSanadOrdering_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Hide()
        Access_Form = Get_Access_Form("F186")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Return
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Return
                End If
                TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "مرتب سازی اسناد", "ورود", "", "")
            End If
        Else
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "مرتب سازی اسناد", "ورود", "", "")
        End If
        Me.Show()
        FarsiDate1.ThisText = GetDate(0)
    End Sub
End Class
