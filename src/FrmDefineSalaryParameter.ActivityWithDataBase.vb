Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    ''' <summary>0 makes the next parameter save an insert and 1 an update (BtnNew, BtnEdit).</summary>
    Dim ParameterTypeInsert As Integer
    ''' <summary>The parameter's name when editing began; AreYouEditP lets a row keep it.</summary>
    Dim str_name As String = ""

    ''' <summary>The statement type the callers pass with its quotes, for example "'Insert'".</summary>
    Private Function StatementOf(ByVal StateMentType As String) As String
        ' Removing every single quote, trimming and upper-casing turns "'Insert'", "Insert" or "
        ' insert " into "INSERT", the form the Select Case branches below compare against.
        Return StateMentType.Replace("'", "").Trim.ToUpper
    End Function

    ''' <summary>
    ''' Select loads SalaryParameter into DGVParameter, with the name of its charge (additions,
    ''' SubSystemType 1) or income (deductions, 0) and of its kind. Insert and Update write the
    ''' parameter in the input boxes; Delete removes the current grid row.
    ''' </summary>
    Private Sub ParameterActivityWithDataBase(ByVal StateMentType As String)
        Try
            Dim St As String = StatementOf(StateMentType)
            If St = "SELECT" Then
                ' The name column comes from Define_Charge when SubSystemType is 1 and from
                ' Define_Daramad otherwise. Rows are ordered by Priority, and rows with equal
                ' priority by ParameterId.
                Dim StrSql = "SELECT SalaryParameter.* ,SubSyetemName = CASE WHEN SubSystemType = 1 THEN ( SELECT Nam FROM Define_Charge WHERE ID = SalaryParameter.SubSystemId ) ELSE ( SELECT Nam FROM Define_Daramad WHERE ID = SalaryParameter.SubSystemId ) END" &
                             " ,SubSystemTypeName = CASE WHEN SubSystemType = 1 THEN N'اضافات' ELSE N'کسورات' END FROM SalaryParameter ORDER BY Priority ,ParameterId"
                ' Clearing first stops a reload from appending a second copy of every row to the
                ' bound table.
                ds.Clear()
                If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                Using Cmd As New SqlCommand(StrSql, ConectionBank)
                    Cmd.CommandTimeout = 0
                    ds.Load(Cmd.ExecuteReader())
                End Using
                If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
                ' With generation off, the grid shows only its designed columns and takes each
                ' value from the loaded column they name.
                DGVParameter.AutoGenerateColumns = False
                dv = ds.DefaultView
                DGVParameter.DataSource = dv
                ' Select returns here with the connection already closed, so it never reaches the
                ' write code or the user trace below.
                Exit Sub
            End If

            Dim Sql As String
            Select Case St
                Case "INSERT"
                    ' Priority is worked out in SQL as the highest existing priority plus one. For
                    ' example, priorities 1 to 4 give 5, and an empty table gives 1. Update leaves
                    ' Priority unchanged.
                    Sql = "INSERT INTO SalaryParameter (ParameterName ,SubSystemId ,SubSystemType ,Covered_Bimeh ,Covered_maliat ,Priority ,MainParametr ,Formula ,FormulaTxt ,[Type] ,ActiveParametr ,ActiveDate ,Date1 ,Date2) " &
                          "VALUES (@ParameterName ,@SubSystemId ,@SubSystemType ,@Covered_Bimeh ,@Covered_maliat ,( SELECT ISNULL(MAX(Priority), 0) + 1 FROM SalaryParameter ) ,@MainParametr ,@Formula ,@FormulaTxt ,@Type ,@ActiveParametr ,@ActiveDate ,@Date1 ,@Date2)"
                Case "UPDATE"
                    Sql = "UPDATE SalaryParameter SET ParameterName = @ParameterName ,SubSystemId = @SubSystemId ,SubSystemType = @SubSystemType ,Covered_Bimeh = @Covered_Bimeh ,Covered_maliat = @Covered_maliat ,MainParametr = @MainParametr" &
                          " ,Formula = @Formula ,FormulaTxt = @FormulaTxt ,[Type] = @Type ,ActiveParametr = @ActiveParametr ,ActiveDate = @ActiveDate ,Date1 = @Date1 ,Date2 = @Date2 WHERE ParameterId = @ParameterId"
                Case "DELETE"
                    Sql = "DELETE FROM SalaryParameter WHERE ParameterId = @ParameterId"
                Case Else
                    ' Any other statement type leaves without touching the database or the trace.
                    Exit Sub
            End Select
            ' Delete takes the id from the grid's current row; Insert and Update read
            ' TxtIdParameter, where text Val cannot read gives 0. The insert text has no
            ' @ParameterId, so the value is ignored there.
            Dim Id As Long = If(St = "DELETE", CLng(DGVParameter.Item("Cln_Id", DGVParameter.CurrentRow.Index).Value), CLng(Val(TxtIdParameter.Text)))
            ' A parameter that is not main is saved with SubSystemId 0 and both coverage flags
            ' False, whatever those boxes show.
            Dim Main As Boolean = ChkMainParametr.Checked
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                ' Every statement gets the full parameter set, and each SQL text uses only the
                ' names it contains.
                Cmd.Parameters.AddWithValue("@ParameterId", Id)
                Cmd.Parameters.AddWithValue("@ParameterName", TxtPameter.Text.Trim)
                Cmd.Parameters.AddWithValue("@SubSystemId", If(Main, CLng(Val(TxtIdSubSystem.Text)), 0))
                ' Ezafat ticked saves 1 (an addition); otherwise 0 (a deduction), matching the
                ' CASE in the select.
                Cmd.Parameters.AddWithValue("@SubSystemType", If(RdBtnEzafat.Checked, 1, 0))
                Cmd.Parameters.AddWithValue("@Covered_Bimeh", Main And ChkCovered_Bimeh.Checked)
                Cmd.Parameters.AddWithValue("@Covered_maliat", Main And ChkCovered_maliat.Checked)
                Cmd.Parameters.AddWithValue("@MainParametr", Main)
                ' Without ChkFormula the formula code is saved as 0 and its text as empty.
                Cmd.Parameters.AddWithValue("@Formula", If(ChkFormula.Checked, CLng(Val(TxtCodeFormula.Text)), 0))
                Cmd.Parameters.AddWithValue("@FormulaTxt", If(ChkFormula.Checked, TxtFormula.Text, ""))
                ' No selection (index -1) is saved as 0, the same value as the first entry.
                Cmd.Parameters.AddWithValue("@Type", If(CmbType.SelectedIndex < 0, 0, CmbType.SelectedIndex))
                Cmd.Parameters.AddWithValue("@ActiveParametr", chkActiveParametr.Checked)
                Cmd.Parameters.AddWithValue("@ActiveDate", ChkTime.Checked)
                ' Dates are stored only when ChkTime is ticked, and a Nothing ThisText becomes an
                ' empty string.
                Cmd.Parameters.AddWithValue("@Date1", If(ChkTime.Checked, If(FarsiDate1.ThisText, ""), ""))
                Cmd.Parameters.AddWithValue("@Date2", If(ChkTime.Checked, If(FarsiDate2.ThisText, ""), ""))
                Cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            ' The trace action is chosen from St, and anything other than INSERT or UPDATE is
            ' logged as a delete. The name written is the text box's current contents.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "پارامترهای حقوقی", If(St = "INSERT", "جدید", If(St = "UPDATE", "ویرایش", "حذف")), "پارامتر حقوقی: " & TxtPameter.Text.Trim, "")
        Catch ex As Exception
            ' The shared connection is closed on failure too, so the next call opens it from a
            ' closed state.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "ParameterActivityWithDataBase")
        End Try
    End Sub

    ''' <summary>
    ''' Select loads the occupational groups (DefineOccupationalGroup) into DGVGroup; Insert and
    ''' Update write TxtGroup, Delete removes the current group.
    ''' </summary>
    Private Sub OccupationalGroupActivityWithDataBase(ByVal StateMentType As String)
        Try
            Dim St As String = StatementOf(StateMentType)
            If St = "SELECT" Then
                dsGroup.Clear()
                If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
                Using Cmd As New SqlCommand("SELECT Id ,GroupName FROM DefineOccupationalGroup ORDER BY Id", ConectionBank)
                    Cmd.CommandTimeout = 0
                    dsGroup.Load(Cmd.ExecuteReader())
                End Using
                If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
                DGVGroup.AutoGenerateColumns = False
                dvgroup = dsGroup.DefaultView
                DGVGroup.DataSource = dvgroup
                Exit Sub
            End If
            Dim Sql As String
            Select Case St
                Case "INSERT" : Sql = "INSERT INTO DefineOccupationalGroup (GroupName) VALUES (@GroupName)"
                Case "UPDATE" : Sql = "UPDATE DefineOccupationalGroup SET GroupName = @GroupName WHERE Id = @Id"
                Case "DELETE" : Sql = "DELETE FROM DefineOccupationalGroup WHERE Id = @Id"
                Case Else : Exit Sub
            End Select
            ' Insert and Update need a group name and stop with a message before opening the
            ' connection. Delete skips this check.
            If St <> "DELETE" AndAlso TxtGroup.Text.Trim = "" Then
                MessageBox.Show("نام گروه شغلی را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Delete uses the current grid row's id; Insert and Update use TxtIdGroup, where text
            ' Val cannot read gives 0.
            Dim Id As Long = If(St = "DELETE", CLng(DGVGroup("Cln_GroupId", DGVGroup.CurrentRow.Index).Value), CLng(Val(TxtIdGroup.Text)))
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                ' Both parameters are always added; the insert text uses only @GroupName.
                Cmd.Parameters.AddWithValue("@Id", Id)
                Cmd.Parameters.AddWithValue("@GroupName", TxtGroup.Text.Trim)
                Cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "OccupationalGroupActivityWithDataBase")
        End Try
    End Sub

    ''' <summary>The parameters linked to occupational group GroupId, with their default amounts, in DGVParameterRGroup.</summary>
    Private Sub ParameterrelatedToGroup(ByVal GroupId As Int64)
        Try
            dsParameterR.Clear()
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' The inner join leaves out links whose parameter has no SalaryParameter row.
            Using Cmd As New SqlCommand("SELECT SalaryGroupRParameter.GroupId ,SalaryGroupRParameter.Id ,SalaryParameter.ParameterName ,SalaryGroupRParameter.DefaultMon ,SalaryGroupRParameter.ParameterId FROM SalaryGroupRParameter" &
                                        " INNER JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryGroupRParameter.ParameterId WHERE SalaryGroupRParameter.GroupId = @GroupId", ConectionBank)
                Cmd.Parameters.AddWithValue("@GroupId", GroupId)
                Cmd.CommandTimeout = 0
                dsParameterR.Load(Cmd.ExecuteReader())
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            DGVParameterRGroup.AutoGenerateColumns = False
            dvParameterR = dsParameterR.DefaultView
            DGVParameterRGroup.DataSource = dvParameterR
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "ParameterrelatedToGroup")
        End Try
    End Sub

    ''' <summary>
    ''' Puts one parameter of each kind CmbType offers into an empty SalaryParameter: the base
    ''' salary (an addition under insurance and tax), and the advance, tax and loan deductions.
    ''' Their charge and income are left for the user to set, as the message after it asks.
    ''' </summary>
    Private Function Insert_DefaultDataToTables_Salary() As Boolean
        ' IF NOT EXISTS makes the statement insert nothing once SalaryParameter has any row, and
        ' it still returns True then because no error occurs. All four rows go in one statement,
        ' with priorities 1 to 4 and Type 0 to 3.
        Return InsertDefaults("IF NOT EXISTS ( SELECT ParameterId FROM SalaryParameter ) INSERT INTO SalaryParameter (ParameterName ,SubSystemId ,SubSystemType ,Covered_Bimeh ,Covered_maliat ,Priority ,MainParametr ,Formula ,FormulaTxt ,[Type] ,ActiveParametr ,ActiveDate ,Date1 ,Date2) VALUES " &
                                        "(N'حقوق پایه' ,0 ,1 ,1 ,1 ,1 ,1 ,0 ,'' ,0 ,1 ,0 ,'' ,'') ,(N'مساعده' ,0 ,0 ,0 ,0 ,2 ,1 ,0 ,'' ,1 ,1 ,0 ,'' ,'') ,(N'مالیات' ,0 ,0 ,0 ,0 ,3 ,1 ,0 ,'' ,2 ,1 ,0 ,'' ,'') ,(N'وام' ,0 ,0 ,0 ,0 ,4 ,1 ,0 ,'' ,3 ,1 ,0 ,'' ,'')", "Insert_DefaultDataToTables_Salary")
    End Function

    ''' <summary>Runs one default-insert statement in a transaction; a failure goes to GetError under Routine.</summary>
    Private Function InsertDefaults(ByVal Sql As String, ByVal Routine As String) As Boolean
        ' A System.Transactions transaction is enlisted on the shared connection, so the command
        ' runs inside it.
        Dim SqlTr As New CommittableTransaction
        Try
            ' EnlistTransaction needs an open connection, so the open must come first.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(SqlTr)
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            ' Commit comes before the close, so the inserted rows are kept once the connection is
            ' released.
            SqlTr.Commit()
            SqlTr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rollback undoes anything the statement wrote before failing. Because the rows come
            ' from one INSERT, either all of them are kept or none.
            SqlTr.Rollback()
            SqlTr.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", Routine)
            ' False leaves BtnInsertDefault visible and enabled, so the user can try again.
            Return False
        End Try
    End Function
End Class
