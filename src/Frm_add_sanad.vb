Imports System.Data.SqlClient
Imports System.Transactions

''' <summary>
''' Manual accounting documents: the header in ListSanadDouble (Insert_type 0, draft or temporary)
''' and its articles in ItemSanadDouble, saved only when debit and credit balance. The second tab
''' finds documents by number and date; Frm_ShowSanad fills it and calls BtnShow_Click.
''' </summary>
Public Class Frm_add_sanad

    ''' <summary>Set by Frm_ShowSanad; the form then closes after a save so that the viewer reloads.</summary>
    Public IncomeFromShowSanad As Boolean = False

    ''' <summary>
    ''' 0 means the editor holds a new document; ShowSanad sets it to the loaded number and NewSanad
    ''' sets it back to 0, and BtnSave inserts when it is 0 and updates otherwise.
    ''' </summary>
    Protected IdManualSanad As Long = 0
    ''' <summary>
    ''' The articles being edited, bound to DgvItems; the order of its columns is the order the Load
    ''' headers are matched to.
    ''' </summary>
    Protected Items As New DataTable

    ''' <summary>Frm_New_add_sanad shows the floating account columns as well.</summary>
    Protected Overridable ReadOnly Property Floating As Boolean
        Get
            ' With False the floating columns stay hidden and double-clicking them does nothing.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' "" when the articles make a balanced document: at least two articles, each either debit or
    ''' credit (not both, not neither), and the debit total equal to the credit total.
    ''' </summary>
    Public Shared Function CheckBalance(ByVal Bed As IList(Of Decimal), ByVal Bes As IList(Of Decimal)) As String
        ' Bes is read at the same indexes as Bed, so both lists must have one entry per article.
        If Bed.Count < 2 Then Return "سند باید حداقل دو آرتیکل داشته باشد"
        For i As Integer = 0 To Bed.Count - 1
            ' For each article a negative amount fails, and the equality of the two "greater than
            ' zero" tests is true when both sides are positive or both are zero; only one positive
            ' side, such as debit 100 with credit 0, passes.
            If Bed(i) < 0 Or Bes(i) < 0 Or (Bed(i) > 0) = (Bes(i) > 0) Then Return "آرتیکل " & (i + 1) & " باید فقط بدهکار یا فقط بستانکار باشد"
        Next
        ' For example, debits of 100 and 50 against one credit of 150 pass, while against a credit
        ' of 140 they return this message.
        If Bed.Sum() <> Bes.Sum() Then Return "جمع بدهکار و بستانکار برابر نیست"
        Return ""
    End Function

    Private Sub Frm_add_sanad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Items.Columns.Add("Refrence", GetType(String))
            Items.Columns.Add("Idmoein", GetType(String))
            Items.Columns.Add("MoeinName", GetType(String))
            Items.Columns.Add("FloatMoeinRef", GetType(String))
            Items.Columns.Add("FloatMoeinName", GetType(String))
            Items.Columns.Add("FloatTafsilRef", GetType(String))
            Items.Columns.Add("FloatTafsilName", GetType(String))
            ' Bed and Bes default to 0, so a new article starts with zeros rather than DBNull.
            Items.Columns.Add("Bed", GetType(Decimal)).DefaultValue = 0D
            Items.Columns.Add("Bes", GetType(Decimal)).DefaultValue = 0D
            Items.Columns.Add("ArticleDesc", GetType(String))
            DgvItems.DataSource = Items
            ' Headers go by position onto the columns added above; the blank one is for the hidden
            ' Idmoein.
            Dim Heads() As String = {"کد حساب", "", "نام حساب", "کد شناور", "شناور", "کد شناور دو", "شناور دو", "بدهکار", "بستانکار", "شرح آرتیکل"}
            For i As Integer = 0 To Heads.Length - 1
                DgvItems.Columns(i).HeaderText = Heads(i)
            Next
            DgvItems.Columns("Refrence").ReadOnly = True
            DgvItems.Columns("MoeinName").ReadOnly = True
            DgvItems.Columns("Idmoein").Visible = False
            For Each c As String In {"FloatMoeinRef", "FloatMoeinName", "FloatTafsilRef", "FloatTafsilName"}
                DgvItems.Columns(c).Visible = Floating
                DgvItems.Columns(c).ReadOnly = True
            Next
            ' The code columns of the floating accounts stay hidden even when Floating is on; only
            ' their names show.
            DgvItems.Columns("FloatTafsilRef").Visible = False
            DgvItems.Columns("FloatMoeinRef").Visible = False
            DgvItems.Columns("ArticleDesc").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DgvItems.Columns("Bed").DefaultCellStyle.Format = "N0"
            DgvItems.Columns("Bes").DefaultCellStyle.Format = "N0"
            ' Only when no document is loaded does the date field get today's date.
            If IdManualSanad = 0 Then TxtDate.ThisText = GetDate(0)
            ' A date range already turned on, as when Frm_ShowSanad fills the search before the
            ' form loads, is kept rather than reset to today.
            If Not ChkTime.Checked Then
                FarsiDate1.ThisText = GetDate(0)
                FarsiDate2.ThisText = GetDate(0)
            End If
            ' Frm_ShowSanad opens this form on one document: it is put in the editor at once.
            If IncomeFromShowSanad And DGV.Rows.Count = 1 Then ShowSanad(CLng(DGV.Item("IdManualSanad", 0).Value))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "Frm_add_sanad_Load")
        End Try
    End Sub

    Private Sub ChkNumbersanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkNumbersanad.CheckedChanged
        ' The from and to checks only take effect under ChkNumbersanad, which BtnShow also
        ' requires.
        ChkAzSanad.Enabled = ChkNumbersanad.Checked
        ChkTaSanad.Enabled = ChkNumbersanad.Checked
    End Sub

    Private Sub ChkAzSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzSanad.CheckedChanged
        TxtAzSanad.Enabled = ChkAzSanad.Checked
    End Sub

    Private Sub ChkTaSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaSanad.CheckedChanged
        TxtTaSanad.Enabled = ChkTaSanad.Checked
    End Sub

    Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
        FarsiDate1.Enabled = ChkTime.Checked
        FarsiDate2.Enabled = ChkTime.Checked
    End Sub

    ''' <summary>Lists the documents in the number and date range; callable before Load.</summary>
    Public Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            Dim Dt As New DataTable
            ' Mon is the document's debit total, which for a balanced document equals its credit
            ' total; each filter below appends its own condition and parameter to this text.
            Using Da As New SqlDataAdapter("SELECT IdManualSanad,D_Date,SanadDesc,SanadState,Insert_type,Mon=(SELECT sum(Bed) FROM ItemSanadDouble WHERE IdListSanad=ListSanadDouble.IdManualSanad) FROM ListSanadDouble WHERE Active=1", DataSource)
                Dim Cmd As SqlCommand = Da.SelectCommand
                ' A from-number applies only with both checks ticked and a non-blank text; CLng
                ' throws on text that is not a number, and the catch below reports it.
                If ChkNumbersanad.Checked And ChkAzSanad.Checked And TxtAzSanad.Text.Trim <> "" Then
                    Cmd.CommandText &= " AND IdManualSanad>=@Az"
                    Cmd.Parameters.AddWithValue("@Az", CLng(TxtAzSanad.Text))
                End If
                If ChkNumbersanad.Checked And ChkTaSanad.Checked And TxtTaSanad.Text.Trim <> "" Then
                    Cmd.CommandText &= " AND IdManualSanad<=@Ta"
                    Cmd.Parameters.AddWithValue("@Ta", CLng(TxtTaSanad.Text))
                End If
                If ChkTime.Checked Then
                    Cmd.CommandText &= " AND D_Date BETWEEN @D1 AND @D2"
                    Cmd.Parameters.AddWithValue("@D1", FarsiDate1.ThisText)
                    Cmd.Parameters.AddWithValue("@D2", FarsiDate2.ThisText)
                End If
                ' Newest numbers come first.
                Cmd.CommandText &= " ORDER BY IdManualSanad DESC"
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            Dim Heads() As String = {"شماره سند", "تاریخ", "شرح", "وضعیت", "نوع ثبت", "مبلغ"}
            For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
                DGV.Columns(i).HeaderText = Heads(i)
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnShow_Click")
        End Try
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ShowSanad(CLng(DGV.Item("IdManualSanad", e.RowIndex).Value))
    End Sub

    ''' <summary>Loads a document; only manual drafts and temporary documents can be changed.</summary>
    Protected Sub ShowSanad(ByVal Id As Long)
        Try
            Dim H As New DataTable
            ' An inactive or missing number returns no row, and the editor is left untouched.
            Using Da As New SqlDataAdapter("SELECT TOP 1 D_Date,SanadDesc,SanadState,Insert_type FROM ListSanadDouble WHERE IdManualSanad=@Id AND Active=1", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                Da.Fill(H)
            End Using
            If H.Rows.Count = 0 Then Exit Sub
            ' The old articles are cleared before Fill, which appends the loaded ones in Article
            ' order.
            Items.Rows.Clear()
            Using Da As New SqlDataAdapter("SELECT Refrence,Idmoein,MoeinName,FloatMoeinRef,FloatMoeinName,FloatTafsilRef,FloatTafsilName,Bed,Bes,ArticleDesc FROM ItemSanadDouble WHERE IdListSanad=@Id ORDER BY Article", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                Da.Fill(Items)
            End Using
            IdManualSanad = Id
            LIdSanad.Text = "شماره سند : " & Id
            TxtDate.ThisText = H.Rows(0)("D_Date").ToString
            TxtSanadDesc.Text = H.Rows(0)("SanadDesc").ToString
            ' SanadState 1 or more ticks the temporary option; 0 ticks the draft option.
            RdBtnMoaghat.Checked = Val(H.Rows(0)("SanadState").ToString) >= 1
            RdBtnPishNevis.Checked = Not RdBtnMoaghat.Checked
            ' Only manual documents (Insert_type 0) below state 2 stay editable; for example state
            ' 2, or Insert_type 1 in any state, makes the grid read-only and disables save and
            ' delete.
            Dim Editable As Boolean = Val(H.Rows(0)("Insert_type").ToString) = 0 And Val(H.Rows(0)("SanadState").ToString) < 2
            BtnSave.Enabled = Editable
            BtnDelete.Enabled = Editable
            DgvItems.ReadOnly = Not Editable
            DgvItems.AllowUserToAddRows = Editable
            CalcSum()
            TabControl1.SelectedIndex = 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "ShowSanad")
        End Try
    End Sub

    Private Sub NewSanad()
        IdManualSanad = 0
        LIdSanad.Text = "شماره سند : جدید"
        TxtDate.ThisText = GetDate(0)
        TxtSanadDesc.Text = ""
        RdBtnPishNevis.Checked = True
        ' Clearing removes rows outright, so none are left in the Deleted state.
        Items.Rows.Clear()
        BtnSave.Enabled = True
        BtnDelete.Enabled = True
        DgvItems.ReadOnly = False
        DgvItems.AllowUserToAddRows = True
        CalcSum()
    End Sub

    Private Function Rows() As List(Of DataRow)
        ' Rows the user deleted from a loaded document stay in the table as Deleted, and reading
        ' their fields throws; skipping them also keeps this list in step with the grid rows,
        ' which hide them.
        Return Items.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
    End Function

    Private Sub CalcSum()
        ' Blank amounts count as 0; for example, debits of 500 and credits of 300 show a
        ' difference of 200.
        Dim Bed As Decimal = Rows().Sum(Function(r) If(r("Bed") Is DBNull.Value, 0D, CDec(r("Bed"))))
        Dim Bes As Decimal = Rows().Sum(Function(r) If(r("Bes") Is DBNull.Value, 0D, CDec(r("Bes"))))
        LSum.Text = "جمع بدهکار : " & FormatNumber(Bed, 0) & "   جمع بستانکار : " & FormatNumber(Bes, 0) & "   اختلاف : " & FormatNumber(Bed - Bes, 0)
    End Sub

    Private Sub DgvItems_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItems.CellEndEdit
        CalcSum()
    End Sub

    Private Sub DgvItems_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvItems.DataError
        ' Raised when typed text cannot be stored in the cell's column type, which among these
        ' columns means the Decimal columns Bed and Bes.
        MessageBox.Show("مبلغ وارد شده معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Double-click on the account cell picks the account (Moein_List).</summary>
    Private Sub DgvItems_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItems.CellDoubleClick
        ' Nothing is picked on header rows or while the loaded document is read-only.
        If e.RowIndex < 0 Or DgvItems.ReadOnly Then Exit Sub
        Dim Col As String = DgvItems.Columns(e.ColumnIndex).Name
        If Col = "Refrence" Or Col = "MoeinName" Then
            ' Cleared before the dialog, so an empty value afterwards means nothing was picked.
            temprefrence = ""
            Using F As New Moein_List
                F.ShowDialog()
            End Using
            ' The account code, its Idmoein and its name are read from the values left after
            ' Moein_List closes, and all three are written together.
            If temprefrence <> "" Then SetCells(e.RowIndex, {"Refrence", "Idmoein", "MoeinName"}, {temprefrence, tempidMoein, tempNameMoein})
        ElseIf Floating And Col.StartsWith("Float") Then
            PickFloating(e.RowIndex)
        End If
    End Sub

    ''' <summary>Writes values into a grid row, adding the row when it is the new-row line.</summary>
    Protected Sub SetCells(ByVal RowIndex As Integer, ByVal Cols() As String, ByVal Values() As Object)
        Dim R As DataRow
        ' An index at or past the live rows is the grid's new-row line, so a DataRow is added; for
        ' example, with 3 articles, index 3 creates the fourth.
        If RowIndex >= Rows().Count Then
            R = Items.NewRow()
            Items.Rows.Add(R)
        Else
            R = CType(DgvItems.Rows(RowIndex).DataBoundItem, DataRowView).Row
        End If
        For i As Integer = 0 To Cols.Length - 1
            ' Nothing is stored as DBNull.
            R(Cols(i)) = If(Values(i), DBNull.Value)
        Next
    End Sub

    ''' <summary>Frm_New_add_sanad picks the article's floating accounts.</summary>
    Protected Overridable Sub PickFloating(ByVal RowIndex As Integer)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' EndEdit pushes the cell being typed into Items before the amounts are read.
        DgvItems.EndEdit()
        Dim R As List(Of DataRow) = Rows()
        ' Blank amounts become 0; these lists are used both for the check and for the inserted
        ' values, so what is saved is what was checked.
        Dim Bed As List(Of Decimal) = R.Select(Function(x) If(x("Bed") Is DBNull.Value, 0D, CDec(x("Bed")))).ToList()
        Dim Bes As List(Of Decimal) = R.Select(Function(x) If(x("Bes") Is DBNull.Value, 0D, CDec(x("Bes")))).ToList()
        Dim Msg As String = CheckBalance(Bed, Bes)
        ' The checks run in order (balance, then accounts, then date), and only the first failure
        ' is shown.
        If Msg = "" And R.Any(Function(x) x("Refrence").ToString = "") Then Msg = "حساب همه آرتیکل ها را انتخاب کنید"
        If Msg = "" And Not CheckDate(TxtDate.ThisText) Then Msg = "تاریخ سند معتبر نیست"
        If Msg <> "" Then
            MessageBox.Show(Msg, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Trans As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Trans)
            If IdManualSanad = 0 Then
                ' The new number is max plus one, read under UPDLOCK and HOLDLOCK so the lock is
                ' held until the transaction ends and two concurrent saves cannot take the same
                ' number; DayCounterSanad is one more than the documents already on that date.
                Using Cmd As New SqlCommand("DECLARE @Id BIGINT = (SELECT isnull(max(IdManualSanad),0)+1 FROM ListSanadDouble WITH (UPDLOCK, HOLDLOCK)); " &
                                            "INSERT INTO ListSanadDouble (IdManualSanad,Turning,IdUser,SanadDesc,D_Date,SanadState,Insert_type,DayCounterSanad,Active,SanadType,StatusOnBalanceSheet) " &
                                            "VALUES (@Id,0,@IdUser,@SanadDesc,@D_Date,@SanadState,0,(SELECT count(*)+1 FROM ListSanadDouble WHERE D_Date=@D_Date),1,0,0); SELECT @Id", ConectionBank)
                    ' An Id_User of 0 is stored as NULL.
                    Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
                    Cmd.Parameters.AddWithValue("@SanadDesc", TxtSanadDesc.Text)
                    Cmd.Parameters.AddWithValue("@D_Date", TxtDate.ThisText)
                    Cmd.Parameters.AddWithValue("@SanadState", If(RdBtnMoaghat.Checked, 1, 0))
                    IdManualSanad = CLng(Cmd.ExecuteScalar())
                End Using
            Else
                ' Only an Insert_type 0 header is updated, and all its articles are deleted, to be
                ' written again below within the same transaction.
                Using Cmd As New SqlCommand("UPDATE ListSanadDouble SET SanadDesc=@SanadDesc,D_Date=@D_Date,SanadState=@SanadState,IdUser=@IdUser WHERE IdManualSanad=@Id AND Insert_type=0; DELETE ItemSanadDouble WHERE IdListSanad=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
                    Cmd.Parameters.AddWithValue("@SanadDesc", TxtSanadDesc.Text)
                    Cmd.Parameters.AddWithValue("@D_Date", TxtDate.ThisText)
                    Cmd.Parameters.AddWithValue("@SanadState", If(RdBtnMoaghat.Checked, 1, 0))
                    Cmd.Parameters.AddWithValue("@Id", IdManualSanad)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            For i As Integer = 0 To R.Count - 1
                Using Cmd As New SqlCommand("INSERT INTO ItemSanadDouble (Article,Idmoein,Turning,moeinName,Refrence,State,Bed,Bes,ArticleDesc,IdListSanad,FloatMoeinName,FloatMoeinRef,FloatTafsilName,FloatTafsilRef) " &
                                            "VALUES (@Article,@Idmoein,0,@moeinName,@Refrence,0,@Bed,@Bes,@ArticleDesc,@IdListSanad,@FloatMoeinName,@FloatMoeinRef,@FloatTafsilName,@FloatTafsilRef)", ConectionBank)
                    ' Articles are renumbered 1 to n in grid order, the order ShowSanad loads them
                    ' back in.
                    Cmd.Parameters.AddWithValue("@Article", i + 1)
                    Cmd.Parameters.AddWithValue("@Idmoein", R(i)("Idmoein"))
                    Cmd.Parameters.AddWithValue("@moeinName", R(i)("MoeinName"))
                    Cmd.Parameters.AddWithValue("@Refrence", R(i)("Refrence"))
                    Cmd.Parameters.AddWithValue("@Bed", Bed(i))
                    Cmd.Parameters.AddWithValue("@Bes", Bes(i))
                    ' An article without its own description takes the document's description.
                    Cmd.Parameters.AddWithValue("@ArticleDesc", If(R(i)("ArticleDesc") Is DBNull.Value, TxtSanadDesc.Text, R(i)("ArticleDesc")))
                    Cmd.Parameters.AddWithValue("@IdListSanad", IdManualSanad)
                    Cmd.Parameters.AddWithValue("@FloatMoeinName", R(i)("FloatMoeinName"))
                    Cmd.Parameters.AddWithValue("@FloatMoeinRef", R(i)("FloatMoeinRef"))
                    Cmd.Parameters.AddWithValue("@FloatTafsilName", R(i)("FloatTafsilName"))
                    Cmd.Parameters.AddWithValue("@FloatTafsilRef", R(i)("FloatTafsilRef"))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اسناد حسابداری", "ثبت", "ثبت سند :" & IdManualSanad & " مبلغ:" & Bed.Sum(), "")
            MessageBox.Show("سند شماره " & IdManualSanad & " ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' When opened from Frm_ShowSanad, the form closes so the viewer reloads; otherwise the
            ' editor is cleared for the next document.
            If IncomeFromShowSanad Then
                Me.Close()
            Else
                NewSanad()
            End If
        Catch ex As Exception
            ' Rolling back undoes the header and every article written in this save.
            Trans.Rollback()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>Removes a manual document as DeleteSanadEndAccounting does (Insert_type 0 only).</summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If IdManualSanad = 0 Then Exit Sub
        If MessageBox.Show("سند شماره " & IdManualSanad & " حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Articles go first, then the header, and both statements repeat Insert_type 0 and
            ' SanadState below 2, so a document that ShowSanad would lock is left in place.
            Using Cmd As New SqlCommand("DELETE I FROM ItemSanadDouble I INNER JOIN ListSanadDouble L ON I.IdListSanad = L.IdManualSanad WHERE L.IdManualSanad=@Id AND Insert_type=0 AND SanadState<2; DELETE ListSanadDouble WHERE IdManualSanad=@Id AND Insert_type=0 AND SanadState<2", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", IdManualSanad)
                Cmd.ExecuteNonQuery()
            End Using
            ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اسناد حسابداری", "حذف", "حذف سند :" & IdManualSanad, "")
            NewSanad()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NewSanad()
    End Sub

    Private Sub Frm_add_sanad_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 And BtnSave.Enabled Then
            ' F2 saves only while the save button is enabled, so read-only documents cannot be
            ' saved by key.
            BtnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 starts a new document, as the New button does.
            NewSanad()
        End If
    End Sub
End Class
