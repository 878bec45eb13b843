Imports System.Data.SqlClient
Partial Public Class FrmConvertSanad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The source record of each document kind (FrmTypeSanad_List's ids 0-25, GetSanadInfo's
    ''' SanadType): its name and a query giving AutoId (the record, ListsanadDouble.Turning),
    ''' IdName (the party, 0 where the record has none), D_date, IdUser and AllDesc. The conditions
    ''' are FrmTransferSanadToTaxPeriod's: a purchase is not a supply receipt (TypeFactor 1), and a
    ''' charge or income made by a party correction (ListEditMoein) goes with that correction's document.
    ''' </summary>
    Private Shared ReadOnly KindSource As New Dictionary(Of Integer, String()) From {
        {0, {"خرید", Src("ListFactorBuy", "IdFactor", "IdName", "Disc", "Stat = 0 AND TypeFactor = 0")}},
        {1, {"برگشت از خرید", Src("ListFactorBackBuy", "IdFactor", "IdName", "Disc")}},
        {2, {"خرید امانی", Src("ListFactorBuy", "IdFactor", "IdName", "Disc", "Stat = 2")}},
        {3, {"فروش", Src("ListFactorSell", "IdFactor", "IdName", "Disc", "Stat = 3")}},
        {4, {"برگشت از فروش", Src("ListFactorBackSell", "IdFactor", "IdName", "Disc")}},
        {5, {"فروش امانی", Src("ListFactorSell", "IdFactor", "IdName", "Disc", "Stat = 5")}},
        {6, {"ضایعات", Src("ListFactorDamage", "IdFactor", "0", "Disc")}},
        {7, {"پیش فاکتور فروش", Src("ListPreFactorSell", "IdFactor", "IdName", "Disc")}},
        {8, {"خدمات", Src("ListFactorService", "IdFactor", "IdName", "Disc")}},
        {9, {"هزینه فاکتور خرید", Src("ListFactorCharge", "Id", "ISNULL(IdName, 0)", "Disc")}},
        {10, {"سایر هزینه ها", Src("ListOtherCharge", "Id", "0", "Disc", "Id NOT IN (SELECT ISNULL(IdsCharge, 0) FROM ListEditMoein)")}},
        {11, {"دریافت از طرف حساب", Src("Get_Pay_Sanad", "Id", "IdName", "AllDisc", "State = 0")}},
        {12, {"پرداخت به طرف حساب", Src("Get_Pay_Sanad", "Id", "IdName", "AllDisc", "State = 1")}},
        {13, {"سرمایه", Src("Get_Pay_Sarmayeh", "Id", "lendp", "AllDisc")}},
        {14, {"اموال", Src("Get_Pay_Amval", "Id", "lendp", "AllDisc")}},
        {15, {"درآمد", Src("Get_Daramad", "Id", "IdName", "AllDisc", "Id NOT IN (SELECT ISNULL(IdsDaramad, 0) FROM ListEditMoein)")}},
        {16, {"صندوق به صندوق", Src("Sanad_BOXTBOX", "Id", "0", "Disc")}},
        {17, {"بانک به بانک", Src("Sanad_BankTBank_Bes INNER JOIN Moein_Bank ON Sanad_BankTBank_Bes.IdSanadBes = Moein_Bank.Id", "Sanad_BankTBank_Bes.Id", "0", "Sanad_BankTBank_Bes.Disc", "", "Moein_Bank.")}},
        {18, {"صندوق به بانک", Src("Sanad_Translate_BoxBank", "Id", "0", "Disc", "Stat = 0")}},
        {19, {"بانک به صندوق", Src("Sanad_Translate_BoxBank", "Id", "0", "Disc", "Stat = 1")}},
        {20, {"اضافات صندوق", Src("Sanad_AddDecBox", "Id", "0", "Disc", "Flag = 0")}},
        {21, {"کسورات صندوق", Src("Sanad_AddDecBox", "Id", "0", "Disc", "Flag = 1")}},
        {22, {"اضافات بانک", Src("Sanad_AddDecBank", "Id", "0", "Disc", "Flag = 0")}},
        {23, {"کسورات بانک", Src("Sanad_AddDecBank", "Id", "0", "Disc", "Flag = 1")}},
        {24, {"طرف حساب به طرف حساب", Src("Sanad_PTP", "Id", "IdNameBed", "Disc")}},
        {25, {"اصلاحیه طرف حساب", Src("ListEditMoein", "Id", "0", "Disc")}}}

    ''' <summary>
    ''' The GetSanadInfo routine that issues each kind's automatic document, as the sub-systems call
    ''' it: the floating-coding one when hasNewFloatingCoding is set, else the Define_Coding one
    ''' (capital, amval and income have only the latter). Kinds 2, 5 and 7 have none: GetSanadInfo
    ''' gives them only a caption.
    ''' </summary>
    Private Shared ReadOnly KindRoutine As New Dictionary(Of Integer, Action(Of GetSanadInfo, Long, Integer)) From {
        {0, AddressOf IssueFactor}, {1, AddressOf IssueFactor}, {3, AddressOf IssueFactor},
        {4, AddressOf IssueFactor}, {6, AddressOf IssueFactor}, {8, AddressOf IssueFactor},
        {9, Sub(S, Id, K) If hasNewFloatingCoding Then S.FactorCharge(Id, K) Else S.getFactorCharge(Id, K)},
        {10, Sub(S, Id, K) If hasNewFloatingCoding Then S.OtherCharge(Id, K) Else S.getOtherCharge(Id, K)},
        {11, Sub(S, Id, K) If hasNewFloatingCoding Then S.GetQuery(Id, K) Else S.getGetMoney(Id, K)},
        {12, Sub(S, Id, K) If hasNewFloatingCoding Then S.PayQuery(Id, K) Else S.getPayMoney(Id, K)},
        {13, Sub(S, Id, K) S.getSarmayeh(Id, K)},
        {14, Sub(S, Id, K) S.getAmval(Id, K)},
        {15, Sub(S, Id, K) S.getDaramad(Id, K)},
        {16, Sub(S, Id, K) If hasNewFloatingCoding Then S.BoxToBox(Id, K) Else S.getBoxToBox(Id, K)},
        {17, Sub(S, Id, K) If hasNewFloatingCoding Then S.BankToBank(Id, K) Else S.getBankToBank(Id, K)},
        {18, AddressOf IssueBoxToBank}, {19, AddressOf IssueBoxToBank},
        {20, Sub(S, Id, K) If hasNewFloatingCoding Then S.AddBox(Id, K) Else S.getAddBox(Id, K)},
        {21, Sub(S, Id, K) If hasNewFloatingCoding Then S.DecBox(Id, K) Else S.getDecBox(Id, K)},
        {22, Sub(S, Id, K) If hasNewFloatingCoding Then S.AddBank(Id, K) Else S.getAddBank(Id, K)},
        {23, Sub(S, Id, K) If hasNewFloatingCoding Then S.DecBank(Id, K) Else S.getDecBank(Id, K)},
        {24, Sub(S, Id, K) If hasNewFloatingCoding Then S.PTP(Id, K) Else S.getPTP(Id, K)},
        {25, Sub(S, Id, K) If hasNewFloatingCoding Then S.EditP(Id, K) Else S.EditPeople(Id, K)}}

    Private Shared Function Src(ByVal Table As String, ByVal Key As String, ByVal Party As String, ByVal Desc As String,
                                Optional ByVal Condition As String = "", Optional ByVal DateUserOf As String = "") As String
        ' The query text is built from its pieces. For example,
        ' Src("ListFactorSell","IdFactor","IdName","Disc","Stat = 3") gives "SELECT IdFactor AS
        ' AutoId,IdName AS IdName,D_date,IdUser,Disc AS AllDesc FROM ListFactorSell WHERE Stat =
        ' 3". DateUserOf prefixes D_date and IdUser; kind 17 passes "Moein_Bank." because its join
        ' would otherwise leave those names ambiguous.
        Return "SELECT " & Key & " AS AutoId," & Party & " AS IdName," & DateUserOf & "D_date," & DateUserOf & "IdUser," & Desc & " AS AllDesc FROM " & Table &
               If(Condition = "", "", " WHERE " & Condition)
    End Function

    Private Shared Sub IssueFactor(ByVal S As GetSanadInfo, ByVal Id As Long, ByVal Kind As Integer)
        ' Sale, purchase and the other invoice kinds share one routine pair; the kind number
        ' passed along tells GetSanadInfo which invoice table to use.
        If hasNewFloatingCoding Then S.Factor(Id, Kind) Else S.GetFactor(Id, Kind)
    End Sub

    Private Shared Sub IssueBoxToBank(ByVal S As GetSanadInfo, ByVal Id As Long, ByVal Kind As Integer)
        ' Kinds 18 and 19 both read Sanad_Translate_BoxBank. The kind number passed on is what
        ' distinguishes box-to-bank from bank-to-box.
        If hasNewFloatingCoding Then S.BoxToBank(Id, Kind) Else S.getBoxToBank(Id, Kind)
    End Sub

    ''' <summary>
    ''' The listing query: every source record of the kinds above with its automatic document
    ''' (IdSanad, NULL while not converted), narrowed by the chosen filters, each a parameter.
    ''' </summary>
    Private Function ListCommand() As SqlCommand
        ' The command gets its own connection. SqlDataAdapter.Fill opens and closes that
        ' connection itself when it is closed, so nothing here opens it.
        Dim Cmd As New SqlCommand("", New SqlConnection(DataSource))
        Dim Conds As New List(Of String)
        ' Each filter adds its condition text together with the matching parameter, keeping typed
        ' values out of the SQL text.
        Dim AddCond = Sub(Condition As String, Name As String, Value As Object)
                      Conds.Add(Condition)
                      Cmd.Parameters.AddWithValue(Name, Value)
                  End Sub
        ' The kind filter applies only when kinds were actually picked. The ids go in through
        ' InParams under the @Kind prefix rather than as literal text.
        If ChkSanad.Checked And listIdType.Count > 0 Then Conds.Add("IdTypeSanad IN (" & InParams(Cmd, "@Kind", listIdType.Select(Function(K) CInt(K))) & ")")
        If ChkDate.Checked Then
            If ChkAzDate.Checked Then AddCond("D_date >= @AzDate", "@AzDate", FarsiDate1.ThisText)
            If ChkTaDate.Checked Then AddCond("D_date <= @TaDate", "@TaDate", FarsiDate2.ThisText)
            ' Characters 6 and 7 of D_date are compared with the chosen month padded to two
            ' digits. For example, SelectedIndex 2 gives "03".
            If CmboListMon.SelectedIndex >= 0 Then AddCond("SUBSTRING(D_date, 6, 2) = @Mon", "@Mon", (CmboListMon.SelectedIndex + 1).ToString("00"))
        End If
        ' IdName 0 means no party was picked (see TxtIdName_KeyPress), so the filter is skipped
        ' even when its box is ticked.
        If ChkIdName.Checked And IdName <> 0 Then AddCond("IdName = @IdName", "@IdName", IdName)
        If txtSearch.Text.Trim <> "" Then
            ' The search box is read according to the chosen radio button. For the two id
            ' searches, Val turns non-numeric text into 0, which matches no record.
            If RdoConvertId.Checked Then AddCond("IdSanad = @Search", "@Search", CLng(Val(txtSearch.Text)))
            If RdoAutoId.Checked Then AddCond("AutoId = @Search", "@Search", CLng(Val(txtSearch.Text)))
            If RdoUser.Checked Then AddCond("NameUser LIKE @Search", "@Search", "%" & txtSearch.Text.Trim & "%")
        End If
        ' Index 0 keeps converted records only and index 1 keeps unconverted ones; with the box
        ' unticked, both are listed.
        If ChkConvert.Checked And CmbConvert.SelectedIndex = 0 Then Conds.Add("IdSanad IS NOT NULL")
        If ChkConvert.Checked And CmbConvert.SelectedIndex = 1 Then Conds.Add("IdSanad IS NULL")
        ' Each kind's source query is wrapped as S and tagged with its kind number and name. It
        ' also gets the user's name and the manual number of its automatic document, found in
        ' ListsanadDouble by Insert_type 1, SanadType = kind and Turning = AutoId. All kinds are
        ' joined with UNION ALL under alias d, so the WHERE can use the computed columns NameUser
        ' and IdSanad.
        Cmd.CommandText = "SELECT * FROM (" & String.Join(" UNION ALL ", KindSource.Select(Function(K) "SELECT S.*," & K.Key & " AS IdTypeSanad,N'" & K.Value(0) & "' AS TypeSanad," &
                              "(SELECT Nam FROM Define_User WHERE Id = S.IdUser) AS NameUser,(SELECT TOP 1 IdManualSanad FROM ListsanadDouble WHERE Insert_type = 1 AND SanadType = " & K.Key &
                              " AND Turning = S.AutoId) AS IdSanad FROM (" & K.Value(1) & ") AS S")) & ") AS d" &
                          If(Conds.Count = 0, "", " WHERE " & String.Join(" AND ", Conds)) & " ORDER BY IdTypeSanad, AutoId"
        Return Cmd
    End Function

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Try
            ' The old rows and the old adapter are discarded before the new query runs, so
            ' ListSanad holds only this listing.
            ds.Clear()
            If dta IsNot Nothing Then dta.Dispose()
            dta = New SqlDataAdapter(ListCommand())
            dta.Fill(ds, "ListSanad")
            ' Turning off auto-generation stops the grid from adding a column for every result
            ' column, so it keeps only its own columns.
            DGV.AutoGenerateColumns = False
            dv = ds.Tables("ListSanad").DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "btnShow_Click")
        End Try
    End Sub

    Private Sub ChkAllSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAllSanad.CheckedChanged
        For Each R As DataGridViewRow In DGV.Rows
            ' Every grid row is ticked or cleared, including rows already converted; IssueTicked
            ' skips those later.
            R.Cells("Cln_Select").Value = ChkAllSanad.Checked
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The listing is reloaded only when something was issued, so newly converted rows show
        ' their IdSanad.
        If IssueTicked(False) Then btnShow_Click(Nothing, Nothing)
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        IssueTicked(True)
    End Sub

    ''' <summary>
    ''' Issues (or, in preview, builds and shows in FrmSelectMoeinForAutoDocument) the automatic
    ''' document of each ticked row not yet converted, through its kind's GetSanadInfo routine;
    ''' kinds without one are named and left. False when nothing was issued.
    ''' </summary>
    Private Function IssueTicked(ByVal Preview As Boolean) As Boolean
        Try
            ' A row is taken when it is ticked and has no document. A NULL IdSanad arrives as
            ' DBNull, whose ToString is "", and the If covers a cell with no value at all.
            Dim Rows = DGV.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.Cells("Cln_Select").Value = True AndAlso
                                                                    If(R.Cells("Cln_IdSanad").Value, "").ToString = "").ToList
            If Rows.Count = 0 Then
                MessageBox.Show("سند تبدیل نشده ای انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            ' These are the kinds with no entry in KindRoutine (2, 5 and 7). Their names are
            ' reported once each, and those rows are left out.
            Dim Refused = Rows.Where(Function(R) Not KindRoutine.ContainsKey(CInt(R.Cells("Cln_IdTypeSanad").Value))).ToList
            If Refused.Count > 0 Then
                MessageBox.Show("برای این نوع سند، سند اتوماتیک صادر نمی شود: " & String.Join("، ", Refused.Select(Function(R) R.Cells("Cln_typeSanad").Value.ToString).Distinct),
                                "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            For Each R In Rows.Except(Refused)
                Dim Kind As Integer = CInt(R.Cells("Cln_IdTypeSanad").Value)
                ' ItemAutoSanad is emptied before each routine call. The preview table below reads
                ' what that call left in it, so without this reset one row's articles would carry
                ' into the next row's preview.
                ItemAutoSanad = {}
                KindRoutine(Kind).Invoke(New GetSanadInfo With {.isPreview = Preview}, CLng(R.Cells("Cln_AutoId").Value), Kind)
                If Preview Then
                    Dim T As New DataTable
                    T.Columns.AddRange({New DataColumn("MoeinRef"), New DataColumn("MoeinName"), New DataColumn("IdTafsil"), New DataColumn("TafsilName"),
                                        New DataColumn("ArticleDesc"), New DataColumn("Bed", GetType(Double)), New DataColumn("Bes", GetType(Double))})
                    For Each it In ItemAutoSanad
                        ' Floating-coding values are used when present, otherwise the
                        ' Define_Coding ones. If(a, b) returns b only when a is Nothing.
                        T.Rows.Add(If(it.FloatMoeinRef, it.IdMoein), If(it.FloatMoeinName, it.MoeinName), If(it.FloatTafsilRef, it.IdTafsil), If(it.FloatTafsilName, it.TafsilName), it.ArticleDesc, it.Bed, it.Bes)
                    Next
                    Using F As New FrmSelectMoeinForAutoDocument
                        F.StateSanad = Kind : F.AutoId = CLng(R.Cells("Cln_AutoId").Value) : F.isPreview = True
                        F.TextBox1.Text = R.Cells("Cln_typeSanad").Value.ToString
                        F.Dgv1.DataSource = T
                        F.ShowDialog()
                    End Using
                End If
            Next
            ' True when at least one row went to a routine. For example, 3 ticked rows with 1
            ' refused gives 3 > 1, so True.
            Return Rows.Count > Refused.Count
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "IssueTicked")
            Return False
        End Try
    End Function

    Private Sub Filter_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged, ChkAzDate.CheckedChanged, ChkTaDate.CheckedChanged, ChkSanad.CheckedChanged, ChkIdName.CheckedChanged
        ' The date range and month boxes are usable only under ChkDate. Each date picker also
        ' needs its own From or To box ticked.
        ChkAzDate.Enabled = ChkDate.Checked : ChkTaDate.Enabled = ChkDate.Checked : CmboListMon.Enabled = ChkDate.Checked
        FarsiDate1.Enabled = ChkDate.Checked And ChkAzDate.Checked
        FarsiDate2.Enabled = ChkDate.Checked And ChkTaDate.Checked
        txtTypeSanad.Enabled = ChkSanad.Checked
        TxtIdName.Enabled = ChkIdName.Checked
    End Sub

    ''' <summary>The kinds are picked in FrmTypeSanad_List, as FrmTransferSanadToTaxPeriod does.</summary>
    Private Sub txtTypeSanad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTypeSanad.KeyPress
        ' The pressed key seeds the picker's search. The current lists go in and are read back, so
        ' earlier picks are kept or changed rather than restarted.
        Using f As New FrmTypeSanad_List
            f.TxtSearch.Text = CStr(e.KeyChar)
            f.listIdType = listIdType
            f.listNamType = listNamType
            f.ShowDialog()
            listIdType = f.listIdType
            listNamType = f.listNamType
        End Using
        txtTypeSanad.Text = String.Join(",", listNamType.ToArray())
        ' Marking the key handled keeps the character out of the box; its text is only the joined
        ' kind names.
        e.Handled = True
    End Sub

    ''' <summary>The party is picked in People_List, which hands it back in Tmp_Namkala and IdKala.</summary>
    Private Sub TxtIdName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIdName.KeyPress
        ' Enter is left unhandled and opens no picker.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        PickerShow(New People_List, e.KeyChar)
        e.Handled = True
        TxtIdName.Text = Tmp_Namkala
        ' An empty name sets IdName to 0, which turns the party filter in ListCommand off;
        ' otherwise the id is read from IdKala.
        IdName = If(Tmp_Namkala = "", 0, CInt(IdKala))
    End Sub
End Class
