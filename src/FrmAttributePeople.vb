Imports System.Data.SqlClient

''' <summary>
''' Defines the customer-profile attributes (Define_AttributePeople: Manualcode, NamA, Active and an
''' optional Date1..Date2 validity range) with their values (Define_AttributeValuePeople: NamV).
''' AttributePeople_list opens it from its New button and reloads afterwards.
''' </summary>
Public Class FrmAttributePeople
    ''' <summary>Id of the attribute being edited; 0 for a new one.</summary>
    Dim IdA As Long = 0

    Private Sub FrmAttributePeople_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With AutoGenerateColumns off the grid shows only its designed columns. The double-click
        ' handler reads Date1 and Date2 through the bound DataRowView rather than through cells.
        DGV.AutoGenerateColumns = False
        FillDgv()
        ClearForm()
    End Sub

    Private Sub FillDgv()
        Try
            Dim Dt As New DataTable
            ' ISNULL turns null codes and flags into 0 and null dates into '' so the CStr and
            ' CBool conversions in DGV_CellDoubleClick never meet DBNull. Rows are sorted by the
            ' manual code.
            Using Da As New SqlDataAdapter("SELECT Id ,Manualcode=ISNULL(Manualcode,0) ,NamA ,Active=ISNULL(Active,0) ,Date1=ISNULL(Date1,'') ,Date2=ISNULL(Date2,'') FROM Define_AttributePeople ORDER BY Manualcode", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
        Catch ex As Exception
            ' If the query fails, the grid keeps its previous data source, because the assignment
            ' above is skipped.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "FillDgv")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to new-attribute mode. IdA at 0 is what makes the next save run the INSERT
    ''' branch.
    ''' </summary>
    Private Sub ClearForm()
        IdA = 0
        TxtNamA.Text = ""
        TxtDate1.Text = ""
        TxtDate2.Text = ""
        ChkActive.Checked = True
        DGVValue.Rows.Clear()
        Try
            ' The shared ConectionBank is opened only when it is not already open, and it is
            ' closed again right after the query. Save and delete follow the same pattern.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The proposed code is the highest existing code plus one. With codes 3 and 7 the box
            ' shows 8. On an empty table ISNULL yields 0, so the first code is 1.
            Using Cmd As New SqlCommand("SELECT ISNULL(MAX(Manualcode),0)+1 FROM Define_AttributePeople", ConectionBank)
                TxtManualcode.Text = CStr(Cmd.ExecuteScalar)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' If the query fails, the code still defaults to 1 so the form stays usable. The
            ' failure is not reported.
            TxtManualcode.Text = "1"
        End Try
        TxtNamA.Focus()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim R As DataGridViewRow = DGV.Rows(e.RowIndex)
            ' Setting IdA to the row's id switches the form to edit mode, so the next save updates
            ' this row instead of inserting.
            IdA = CLng(R.Cells("Cln_Id").Value)
            TxtManualcode.Text = CStr(R.Cells("Cln_Manualcode").Value)
            TxtNamA.Text = CStr(R.Cells("Cln_NamA").Value)
            ChkActive.Checked = CBool(R.Cells("Cln_Active").Value)
            ' FillDgv's ISNULL made null dates into empty strings, so an attribute without a range
            ' shows empty boxes here.
            TxtDate1.Text = CStr(CType(R.DataBoundItem, DataRowView)("Date1"))
            TxtDate2.Text = CStr(CType(R.DataBoundItem, DataRowView)("Date2"))
            ' Value lines are reloaded as (id, name) pairs. BtnSave_Click treats a line with a
            ' non-empty Cln_IdV as an existing value to update.
            DGVValue.Rows.Clear()
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,NamV FROM Define_AttributeValuePeople WHERE IdAttribute=@IdAttribute ORDER BY Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdAttribute", IdA)
                Da.Fill(Dt)
            End Using
            For Each Rv As DataRow In Dt.Rows
                DGVValue.Rows.Add(Rv("Id"), Rv("NamV"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "DGV_CellDoubleClick")
        End Try
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        ClearForm()
    End Sub

    ''' <summary>
    ''' A title is required, each date is empty or a valid date, and Date1 may not be after Date2.
    ''' </summary>
    Private Function CheckInput() As Boolean
        ' The checks run in order and stop at the first failure, putting the focus on the box that
        ' failed.
        If TxtNamA.Text.Trim = "" Then
            MessageBox.Show("عنوان را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtNamA.Focus()
            Return False
        End If
        ' The user may overwrite the proposed code, so it is checked before BtnSave_Click converts
        ' it with CLng.
        If Not IsNumeric(TxtManualcode.Text) Then
            MessageBox.Show("کد معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtManualcode.Focus()
            Return False
        End If
        ' Empty dates pass this check; they are saved as NULL.
        For Each T As TextBox In {TxtDate1, TxtDate2}
            If T.Text.Trim <> "" AndAlso Not CheckDate(T.Text.Trim) Then
                MessageBox.Show("تاریخ معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                T.Focus()
                Return False
            End If
        Next
        ' The dates are compared as text with ordinal order, which matches date order for
        ' fixed-width year/month/day strings. For example, "1402/03/01" against "1402/02/30"
        ' compares greater and is rejected.
        If TxtDate1.Text.Trim <> "" AndAlso TxtDate2.Text.Trim <> "" AndAlso String.CompareOrdinal(TxtDate1.Text.Trim, TxtDate2.Text.Trim) > 0 Then
            MessageBox.Show("تاریخ شروع از تاریخ پایان بزرگتر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtDate1.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' EndEdit commits a value cell that is still being typed, so the loop below sees its text.
        DGVValue.EndEdit()
        If Not CheckInput() Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The attribute row, the value inserts and updates, and the removal of dropped values
            ' share one transaction. If anything throws, the transaction is disposed uncommitted
            ' and nothing is kept.
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                ' Either branch returns one bigint: the new identity for an insert, or the echoed
                ' @Id for an update. That lets ExecuteScalar set IdA in both cases.
                Dim Sql As String = If(IdA = 0,
                    "INSERT INTO Define_AttributePeople (Manualcode,NamA,Active,Date1,Date2) VALUES (@Manualcode,@NamA,@Active,@Date1,@Date2) SELECT CAST(SCOPE_IDENTITY() AS BIGINT)",
                    "UPDATE Define_AttributePeople SET Manualcode=@Manualcode,NamA=@NamA,Active=@Active,Date1=@Date1,Date2=@Date2 WHERE Id=@Id SELECT CAST(@Id AS BIGINT)")
                Using Cmd As New SqlCommand(Sql, ConectionBank, Tr)
                    Cmd.Parameters.AddWithValue("@Manualcode", CLng(TxtManualcode.Text))
                    Cmd.Parameters.AddWithValue("@NamA", TxtNamA.Text.Trim)
                    Cmd.Parameters.AddWithValue("@Active", ChkActive.Checked)
                    ' Empty dates go to the database as NULL. CObj gives both branches of If the
                    ' type Object.
                    Cmd.Parameters.AddWithValue("@Date1", If(TxtDate1.Text.Trim = "", DBNull.Value, CObj(TxtDate1.Text.Trim)))
                    Cmd.Parameters.AddWithValue("@Date2", If(TxtDate2.Text.Trim = "", DBNull.Value, CObj(TxtDate2.Text.Trim)))
                    ' @Id is added for both statements even though only the UPDATE text uses it.
                    Cmd.Parameters.AddWithValue("@Id", IdA)
                    ' From here on IdA is the saved attribute's id, and every value line below is
                    ' attached to it.
                    IdA = CLng(Cmd.ExecuteScalar)
                End Using
                ' Values keep their ids; removed lines are deleted and new lines inserted.
                Dim Kept As New List(Of String)
                For Each R As DataGridViewRow In DGVValue.Rows
                    ' The grid's blank entry row is skipped, and so is any line whose name is
                    ' empty after trimming. Those lines never reach Kept, so an existing value
                    ' that was blanked out is deleted below.
                    If R.IsNewRow Then Continue For
                    Dim NamV As String = If(R.Cells("Cln_NamV").Value Is Nothing, "", CStr(R.Cells("Cln_NamV").Value).Trim)
                    If NamV = "" Then Continue For
                    ' A line without an id is a new value. Its new identity is written back into
                    ' the cell, so Kept receives an id for new lines as well as old ones.
                    If R.Cells("Cln_IdV").Value Is Nothing OrElse CStr(R.Cells("Cln_IdV").Value) = "" Then
                        Using Cmd As New SqlCommand("INSERT INTO Define_AttributeValuePeople (IdAttribute,NamV) VALUES (@IdAttribute,@NamV) SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", ConectionBank, Tr)
                            Cmd.Parameters.AddWithValue("@IdAttribute", IdA)
                            Cmd.Parameters.AddWithValue("@NamV", NamV)
                            R.Cells("Cln_IdV").Value = CStr(Cmd.ExecuteScalar)
                        End Using
                    Else
                        Using Cmd As New SqlCommand("UPDATE Define_AttributeValuePeople SET NamV=@NamV WHERE Id=@Id", ConectionBank, Tr)
                            Cmd.Parameters.AddWithValue("@NamV", NamV)
                            Cmd.Parameters.AddWithValue("@Id", CLng(R.Cells("Cln_IdV").Value))
                            Cmd.ExecuteNonQuery()
                        End Using
                    End If
                    ' Each id is passed through CLng before being turned into text. The resulting
                    ' form, such as "12", is compared with CAST(Id AS NVARCHAR) in the delete
                    ' below.
                    Kept.Add(CStr(CLng(R.Cells("Cln_IdV").Value)))
                Next
                ' Deletes this attribute's values whose id is not in the comma-joined Kept list,
                ' split by dbo.SplitStringList. With Kept "12,15", a value with id 13 is removed.
                Using Cmd As New SqlCommand("DELETE FROM Define_AttributeValuePeople WHERE IdAttribute=@IdAttribute AND CAST(Id AS NVARCHAR(50)) NOT IN (SELECT value FROM dbo.SplitStringList(@Kept))", ConectionBank, Tr)
                    Cmd.Parameters.AddWithValue("@IdAttribute", IdA)
                    Cmd.Parameters.AddWithValue("@Kept", String.Join(",", Kept))
                    Cmd.ExecuteNonQuery()
                End Using
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The action is logged only after the commit. The grid is then reloaded and the form
            ' returns to new-attribute mode.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف پروفایل مشتریان", "ثبت", TxtNamA.Text.Trim, "")
            FillDgv()
            ClearForm()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' Deletion needs a row loaded by double-click, which is what makes IdA non-zero.
        If IdA = 0 Then
            MessageBox.Show("ابتدا یک مورد را از لیست انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("آیا مایل به حذف این مورد هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The value lines are deleted before the attribute row, in one batch that shares @Id.
            Using Cmd As New SqlCommand("DELETE FROM Define_AttributeValuePeople WHERE IdAttribute=@Id DELETE FROM Define_AttributePeople WHERE Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", IdA)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The log takes the title from TxtNamA, which still shows the deleted attribute
            ' because ClearForm runs only afterwards.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف پروفایل مشتریان", "حذف", TxtNamA.Text.Trim, "")
            FillDgv()
            ClearForm()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
