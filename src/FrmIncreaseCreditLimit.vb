' Lists, adds, edits and deletes rows of DisableCreditLimit, each of which ties a visitor to a
' start date, an end date and a six-digit code, and stamps the row with the current user. Fill_Dgv
' loads a joined query into a DataSet bound to the grid, and GetCurrentRowInfo copies one grid row
' into the edit controls. BtnNew and BtnEdit set StateSave and unlock the inputs. BtnSave_Click
' validates the inputs, calls Save or Edit, and then reloads the grid. Every write opens the
' shared ConectionBank, enlists it in a new CommittableTransaction, commits, closes the
' connection, and calls TraceUser after the commit.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Transactions


Public Class FrmIncreaseCreditLimit
    ''' <summary>
    ''' Mode flag for BtnSave_Click: 0 (set by BtnNew) makes it insert, and 1 (set by BtnEdit) makes
    ''' it update the row whose key is in TxtId.
    ''' </summary>
    Dim StateSave As Integer
    Dim ds As New DataSet
    ''' <summary>
    ''' Inner joins drop any DisableCreditLimit row whose IdVisitor or IdUser has no match in
    ''' Define_Visitor or Define_User, so such rows never reach the grid.
    ''' </summary>
    Dim str As String = "select isnull(DisableCreditLimit.Id,'') as Id, IdVisitor, StartDate, EndDate, DisableCode ,Define_Visitor.Nam as VisitorName,Define_User.Nam as UserName " _
                & "from DisableCreditLimit " _
                & "inner join Define_Visitor on define_visitor.id=DisableCreditLimit.IdVisitor " _
                & "inner join define_User on define_User.id=DisableCreditLimit.IdUser "

    Dim dta As New SqlClient.SqlDataAdapter
    Dim bs As New BindingSource

    Dim dsK As New DataSet
    Dim strK As String = ""
    Dim dtaK As New SqlClient.SqlDataAdapter
    Dim bsK As New BindingSource

    ''' <summary>
    ''' Holds the last code built by GetRandomText, which also returns it.
    ''' </summary>
    Dim code As String


    Private Sub FrmIncreaseCreditLimit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Fill_Dgv()
        ' A count above one is taken to mean the grid has a data row. Fill_Dgv uses the same test
        ' to reset the dates when the list is empty.
        If DGV.Rows.Count > 1 Then
            GetCurrentRowInfo(0)
        End If
    End Sub
    Private Sub Fill_Dgv()
        Try
            ' Clearing first makes a reload replace the rows instead of appending them; the
            ' adapter is rebuilt on each call.
            ds.Clear()
            If Not dta Is Nothing Then dta.Dispose()
            dta = New SqlClient.SqlDataAdapter(str, PublicFunction.DataSource)
            dta.Fill(ds, "Define_UserR")

            ' With generation off, only the grid's predefined columns (Cln_*) are shown.
            ' GetCurrentRowInfo reads cells by those names.
            DGV.AutoGenerateColumns = False
            bs.DataSource = ds
            bs.DataMember = "Define_UserR"
            DGV.DataSource = bs
            ' With no data rows, both date controls are set to GetDate(0), so a new entry starts
            ' from that date for both bounds.
            If DGV.Rows.Count <= 1 Then
                FarsiDateAz.ThisText = GetDate(0)
                FarsiDateTa.ThisText = GetDate(0)
            End If
        Catch ex As Exception
            ' A load failure closes the shared connection, logs the error under
            ' "DefinePTF"/"fill_dgv" and closes the form.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePTF", "fill_dgv")
            Me.Close()
        End Try
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        StateSave = 0
        BtnDelete.Enabled = False
        BtnEdit.Enabled = False
        BtnCancel.Enabled = True
        BtnSave.Enabled = True
        BtnNew.Enabled = False
        FarsiDateAz.Enabled = True
        FarsiDateTa.Enabled = True
        TxtVisitorName.Enabled = True
        TxtCode.Enabled = True
        BtnCreateCode.Enabled = True
    End Sub
    ''' <summary>
    ''' The insert runs on the shared connection, enlisted in its own transaction. TraceUser runs
    ''' only after a commit and outside the transaction. If the insert fails it is rolled back,
    ''' nothing is logged, the error is shown to the user and the caller is not told.
    ''' </summary>
    Private Sub Save()
        Dim CommitTran As New System.Transactions.CommittableTransaction
        Try


            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommitTran)
            Using Cmd As New SqlCommand("INSERT INTO DisableCreditLimit(IdVisitor ,StartDate ,EndDate ,DisableCode ,IdUser) VALUES(@IdVisitor ,@StartDate ,@EndDate ,@DisableCode ,@IdUser)", ConectionBank)
                ' The second argument of AddWithValue is a value, not a type, and it is replaced
                ' at once by the control text. If the server cannot convert a text to its column,
                ' ExecuteNonQuery throws and the Catch rolls back.
                Cmd.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = TxtIdVisitor.Text
                Cmd.Parameters.AddWithValue("@StartDate", SqlDbType.BigInt).Value = FarsiDateAz.ThisText
                Cmd.Parameters.AddWithValue("@EndDate", SqlDbType.BigInt).Value = FarsiDateTa.ThisText
                Cmd.Parameters.AddWithValue("@DisableCode", SqlDbType.BigInt).Value = TxtCode.Text
                Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = PublicFunction.Id_User
                Cmd.ExecuteNonQuery()
            End Using
            ' Commit comes before the connection is closed, so the insert is durable before
            ' TraceUser writes its log entry.
            CommitTran.Commit()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "کد عدم اعمال اعتبار مشتری", "جدید", " ", "")
        Catch ex As Exception
            CommitTran.Rollback()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            MessageBox.Show(ex.Message, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Removes the row whose key GetCurrentRowInfo last put in TxtId. It uses the same enlist,
    ''' commit or roll back, close and log sequence as Save.
    ''' </summary>
    Private Sub Delete()
        Dim CommitTran As New System.Transactions.CommittableTransaction
        Try


            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommitTran)
            Using Cmd As New SqlCommand("Delete DisableCreditLimit  where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = TxtId.Text
                Cmd.ExecuteNonQuery()
            End Using
            CommitTran.Commit()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "کد عدم اعمال اعتبار مشتری", "حذف", " ", "")
        Catch ex As Exception
            CommitTran.Rollback()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            MessageBox.Show(ex.Message, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Rewrites every field of the row keyed by TxtId, and sets IdUser to the current user, so the
    ''' row records its last editor rather than its creator.
    ''' </summary>
    Private Sub Edit()
        Dim CommitTran As New System.Transactions.CommittableTransaction
        Try


            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommitTran)
            Using Cmd As New SqlCommand("Update DisableCreditLimit Set IdVisitor=@IdVisitor,StartDate=@StartDate,EndDate=@EndDate,DisableCode=@DisableCode,IdUser=@IdUser where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = TxtIdVisitor.Text
                Cmd.Parameters.AddWithValue("@StartDate", SqlDbType.BigInt).Value = FarsiDateAz.ThisText
                Cmd.Parameters.AddWithValue("@EndDate", SqlDbType.BigInt).Value = FarsiDateTa.ThisText
                Cmd.Parameters.AddWithValue("@DisableCode", SqlDbType.BigInt).Value = TxtCode.Text
                Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = PublicFunction.Id_User
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = TxtId.Text
                Cmd.ExecuteNonQuery()
            End Using
            CommitTran.Commit()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "کد عدم اعمال اعتبار مشتری", "ویرایش", " ", "")
        Catch ex As Exception
            CommitTran.Rollback()
            CommitTran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            MessageBox.Show(ex.Message, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Validation checks the visitor name, not TxtIdVisitor. The id is filled only by
        ' TxtVisitorName_KeyPress or GetCurrentRowInfo.
        If TxtVisitorName.Text = "" Then
            MessageBox.Show("ویزیتور انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf TxtCode.Text = "" Then
            MessageBox.Show("کد عدم اعمال اعتبار وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else


            ' Buttons and inputs are reset before the write and whatever its outcome, because Save
            ' and Edit report failure only by a message box.
            BtnDelete.Enabled = True
            BtnCancel.Enabled = False
            BtnEdit.Enabled = True
            BtnNew.Enabled = True
            BtnSave.Enabled = False
            If StateSave = 0 Then
                Save()
            Else
                Edit()
            End If
            FarsiDateAz.Enabled = False
            FarsiDateTa.Enabled = False
            TxtVisitorName.Enabled = False
            TxtCode.Enabled = False
            BtnCreateCode.Enabled = False
            ' After the reload the first row is shown, not the row just saved.
            Fill_Dgv()
            GetCurrentRowInfo(0)
        End If
    End Sub

    ''' <summary>
    ''' Only the buttons and inputs are reset. Values typed since New or Edit stay in the controls
    ''' until another row is loaded.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        BtnDelete.Enabled = True
        BtnEdit.Enabled = True
        BtnNew.Enabled = True
        BtnCancel.Enabled = False
        BtnSave.Enabled = False
        FarsiDateAz.Enabled = False
        FarsiDateTa.Enabled = False
        TxtVisitorName.Enabled = False
        TxtCode.Enabled = False
        BtnCreateCode.Enabled = False
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        StateSave = 1
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnSave.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        FarsiDateAz.Enabled = True
        FarsiDateTa.Enabled = True
        TxtVisitorName.Enabled = True
        TxtCode.Enabled = True
        BtnCreateCode.Enabled = True
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        ' The default button is No (Button2), so pressing Enter cancels the delete.
        If MessageBox.Show("آیا برای حذف کد اعتباری مورد نظر مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Delete()
        Fill_Dgv()
        If DGV.Rows.Count > 1 Then
            GetCurrentRowInfo(0)
        End If
    End Sub


    ''' <summary>
    ''' Builds six digits. Bytes 250 to 255 are redrawn, so the 250 accepted values map evenly onto
    ''' the 10 characters, 25 each. For example, byte 137 gives 137 mod 10 = 7, which is '8' in the
    ''' string, and byte 253 is discarded and drawn again. Index 9 is '0', so a code can start with
    ''' 0.
    ''' </summary>
    Private Function GetRandomText() As String
        Dim builder As New StringBuilder
        Dim RandomString As String = "1234567890"
        Using Random As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Dim buffer(0) As Byte
            For i As Integer = 0 To 5
                Do
                    Random.GetBytes(buffer)
                Loop While buffer(0) >= 250
                builder.Append(RandomString(buffer(0) Mod RandomString.Length))
            Next i
        End Using
        code = builder.ToString()
        Return code
    End Function
    Private Sub BtnCreateCode_Click(sender As Object, e As EventArgs) Handles BtnCreateCode.Click
        TxtCode.Text = GetRandomText()
    End Sub

    ''' <summary>
    ''' Any key except Enter opens Visitor_List, with that key as the initial search text. e.Handled
    ''' keeps the key out of the box.
    ''' </summary>
    Private Sub TxtVisitorName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitorName.KeyPress
        If e.KeyChar = Chr(13) Then Exit Sub
        Dim frm As New Visitor_List
        frm.TxtSearch.Text = e.KeyChar
        frm.BtnNewP.Enabled = True
        frm.ShowDialog()
        e.Handled = True
        TxtVisitorName.Focus()
        ' The picked visitor comes back through the shared PublicFunction.Tmp_Namkala and IdKala.
        ' An empty name clears both the name and the id.
        If PublicFunction.Tmp_Namkala <> "" Then
            TxtVisitorName.Text = PublicFunction.Tmp_Namkala
            TxtIdVisitor.Text = PublicFunction.IdKala
        Else
            TxtVisitorName.Text = ""
            TxtIdVisitor.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies cells by column name into the controls. Any exception is swallowed, so a failure part
    ''' way leaves earlier controls updated and later ones unchanged.
    ''' </summary>
    Private Sub GetCurrentRowInfo(ByVal i As Integer)
        Try
            TxtIdVisitor.Text = CStr(DGV.Item("Cln_IdVisitor", i).Value)
            TxtVisitorName.Text = CType(DGV.Item("Cln_VisitorName", i).Value, String)
            TxtCode.Text = CType(DGV.Item("Cln_Code", i).Value, String)
            FarsiDateAz.ThisText = CType(DGV.Item("Cln_AzDate", i).Value, String)
            FarsiDateTa.ThisText = CType(DGV.Item("Cln_Ta", i).Value, String)
            TxtId.Text = CStr(DGV.Item("Cln_Id", i).Value)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Refreshes the controls from whichever row the click made current.
    ''' </summary>
    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        GetCurrentRowInfo(DGV.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' The handler runs before the grid moves its current row, so it loads the row the arrow is
    ''' about to select. At the last or first row it reloads that same row.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Try


            If e.KeyCode = Keys.Down Then
                If DGV.Rows.Count > 0 Then
                    If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                        GetCurrentRowInfo(DGV.Rows.Count - 1)
                    Else
                        GetCurrentRowInfo(DGV.CurrentRow.Index + 1)
                    End If

                End If
            ElseIf e.KeyCode = Keys.Up Then
                If DGV.Rows.Count > 0 Then
                    If DGV.CurrentRow.Index = 0 Then
                        GetCurrentRowInfo(0)
                    Else

                        GetCurrentRowInfo(DGV.CurrentRow.Index - 1)
                    End If

                End If

            End If
        Catch ex As Exception

        End Try


    End Sub

End Class
