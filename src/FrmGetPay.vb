Imports System.Data.SqlClient
Imports System.Transactions

''' <summary>
''' Receipts and payments. CmbSanad picks the kind of document (its items follow the menu's
''' FrmGetPay_0..15). A receipt from or a payment to a party is recorded in Get_Pay_Sanad with its
''' cash (Moein_Box), bank transfer (Moein_Bank), cheque (Chk_Get_Pay, through Recive_Check) and
''' discount, each also posted to the party's ledger (Moein_People, Type 12). The other kinds
''' (FrmGetPay.DocumentKindsAndSave.vb) are written to the tables the tax-period copier reads them from; kinds 14 and
''' 15 open FrmMultiGetMoney and FrmMultiGetMoneywithoutfactor. The lower part finds documents of
''' the chosen kind by number; callers fill it and call btnShow_Click.
''' </summary>
Public Class FrmGetPay

    ''' <summary>Set by callers that open a document only to look at it; saving is then off.</summary>
    Public temp_showSanad As Boolean = False

    ''' <summary>Get_Pay_Sanad.Id of the document in the upper part, 0 while it is new.</summary>
    Private IdSanad As Long = 0

    ''' <summary>
    ''' Table, party column, amount expression and description column searched for each CmbSanad
    ''' item. Kinds whose table the present queries do not show are Nothing.
    ''' </summary>
    Private Shared Function SanadTable(ByVal Kind As Integer) As String
        Select Case Kind
            Case 0, 14, 15
                Return "SELECT Id,D_date,Nam=(SELECT Nam FROM Define_People WHERE ID=Get_Pay_Sanad.Idname),Mon=isnull(Cash,0)+isnull(MonHavaleh,0)+isnull(MonPayChk,0)+isnull(MonSellChk,0)+isnull(Discount,0),Disc=AllDisc,FactorId FROM Get_Pay_Sanad WHERE Active=1 AND State=0"
            Case 1
                Return "SELECT Id,D_date,Nam=(SELECT Nam FROM Define_People WHERE ID=Get_Pay_Sanad.Idname),Mon=isnull(Cash,0)+isnull(MonHavaleh,0)+isnull(MonPayChk,0)+isnull(MonSellChk,0)+isnull(Discount,0),Disc=AllDisc,FactorId FROM Get_Pay_Sanad WHERE Active=1 AND State=1"
            Case 2 To 13
                Return DocList(Kind)
        End Select
        Return Nothing
    End Function

    ''' <summary>The CmbSanad item index, also when callers set only its Text.</summary>
    Private Function SanadKind() As Integer
        Return CmbSanad.Items.IndexOf(CmbSanad.Text)
    End Function

    ''' <summary>
    ''' Receipts (0) and payments (1) are recorded in Get_Pay_Sanad (State 0 or 1); kinds 2..13 in
    ''' their own tables (Doc); 14 and 15 are FrmMultiGetMoney's and FrmMultiGetMoneywithoutfactor's.
    ''' </summary>
    Public Shared Function CanSave(ByVal Kind As Integer) As Boolean
        Return Kind = 0 Or Kind = 1 Or Doc(Kind) IsNot Nothing
    End Function

    ''' <summary>Party ledger side: a receipt credits the party (T=1), a payment debits it (T=0).</summary>
    Public Shared Function PeopleT(ByVal Kind As Integer) As Integer
        Return If(Kind = 1, 0, 1)
    End Function

    Private Shared Function Mon(ByVal Value As String) As Decimal
        If String.IsNullOrEmpty(Value) Then Return 0
        Dim d As Decimal = 0
        Decimal.TryParse(Value.Replace(",", ""), d)
        Return d
    End Function

    Private Sub FrmGetPay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If SanadKind() < 0 Then CmbSanad.SelectedIndex = 0
            If HandOver(SanadKind()) Then
                Me.Close()
                Exit Sub
            End If
            If LCal.Text = "-11" Then
                ' Opened on one document by another form: the caller has set the search already.
                If DGV.Rows.Count = 0 And ChkSanad.Checked Then btnShow_Click(Nothing, Nothing)
                If DGV.Rows.Count > 0 Then ShowSanad(CLng(DGV.Item("Cln_Id", 0).Value))
                If temp_showSanad Then BtnSave.Enabled = False
            Else
                NewSanad()
                Using F As New FrmAskToNewOrEdit
                    F.ShowDialog()
                    If F.setClose Then
                        Me.Close()
                        Exit Sub
                    End If
                    ' Neither flag set means edit: the search part gets the focus.
                    If Not F.setNew Then
                        ChkSanad.Checked = True
                        SanadAZ.Checked = True
                        TxtSanad.Focus()
                    End If
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPay", "FrmGetPay_Load")
        End Try
    End Sub

    Private Sub CmbSanad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSanad.SelectedIndexChanged
        Dim Kind As Integer = SanadKind()
        LName.Text = If(Kind = 1, "پرداخت به", "دریافت از")
        ' Cheques paid out are written by the issued-cheque form, not by Recive_Check; the other
        ' kinds take no cheques here.
        TxtChk.Enabled = Kind = 0
        BtnSave.Enabled = CanSave(Kind) And Not temp_showSanad
        DGV.DataSource = Nothing
        ShowKind(Kind)
    End Sub

    Private Sub ChkSanad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSanad.CheckedChanged
        SanadAZ.Enabled = ChkSanad.Checked
        SanadTA.Enabled = ChkSanad.Checked
    End Sub

    Private Sub SanadAZ_CheckedChanged(sender As Object, e As EventArgs) Handles SanadAZ.CheckedChanged
        TxtSanad.Enabled = SanadAZ.Checked
    End Sub

    Private Sub SanadTA_CheckedChanged(sender As Object, e As EventArgs) Handles SanadTA.CheckedChanged
        TxtSanad2.Enabled = SanadTA.Checked
    End Sub

    ''' <summary>
    ''' Lists the documents of the chosen kind, limited to the number range when ChkSanad is on.
    ''' Callers run it before ShowDialog, so it needs nothing that Load sets up.
    ''' </summary>
    Public Sub btnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            Dim Sql As String = SanadTable(SanadKind())
            If Sql Is Nothing Then
                DGV.DataSource = Nothing
                Exit Sub
            End If
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                If ChkSanad.Checked And SanadAZ.Checked And TxtSanad.Text.Trim <> "" Then
                    Da.SelectCommand.CommandText &= " AND Id>=@Az"
                    Da.SelectCommand.Parameters.AddWithValue("@Az", CLng(TxtSanad.Text))
                End If
                If ChkSanad.Checked And SanadTA.Checked And TxtSanad2.Text.Trim <> "" Then
                    Da.SelectCommand.CommandText &= " AND Id<=@Ta"
                    Da.SelectCommand.Parameters.AddWithValue("@Ta", CLng(TxtSanad2.Text))
                End If
                Da.SelectCommand.CommandText &= " ORDER BY Id DESC"
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPay", "btnShow_Click")
        End Try
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ShowSanad(CLng(DGV.Item("Cln_Id", e.RowIndex).Value))
    End Sub

    Private Sub NewSanad()
        IdSanad = 0
        LIdSanad.Text = "شماره سند : جدید"
        TxtDate.ThisText = GetDate(0)
        TxtName.Text = "" : TxtIdName.Text = ""
        TxtCash.Text = "0" : TxtMonHavaleh.Text = "0" : TxtChk.Text = "0" : TxtDiscount.Text = "0"
        TxtBankHavaleh.Text = "" : TxtIdBankHavaleh.Text = "" : TxtFollowUpHavaleh.Text = ""
        TxtDisc.Text = "" : TxtIdFactor.Text = ""
        CalcSum()
    End Sub

    ''' <summary>Loads a Get_Pay_Sanad document (kinds 2..13: ShowDoc) into the upper part.</summary>
    Private Sub ShowSanad(ByVal Id As Long)
        Try
            ' Only the kinds recorded here are loaded into the upper part.
            If Not CanSave(SanadKind()) Then Exit Sub
            If Doc(SanadKind()) IsNot Nothing Then
                ShowDoc(Id)
                Exit Sub
            End If
            Dim R As DataRow = LoadSanad("SELECT Get_Pay_Sanad.*,NamPeople=(SELECT Nam FROM Define_People WHERE ID=Get_Pay_Sanad.Idname),NamBox=(SELECT Nam FROM Define_Box WHERE ID=Get_Pay_Sanad.IdBox),NamBank=(SELECT n_bank FROM Define_Bank WHERE ID=Get_Pay_Sanad.IdBankHavaleh) FROM Get_Pay_Sanad WHERE Id=@Id", Id)
            If R Is Nothing Then Exit Sub
            TxtIdName.Text = R("Idname").ToString
            TxtName.Text = R("NamPeople").ToString
            TxtIdBox.Text = R("IdBox").ToString
            TxtBox.Text = R("NamBox").ToString
            TxtCash.Text = Val(R("Cash").ToString)
            TxtMonHavaleh.Text = Val(R("MonHavaleh").ToString)
            TxtIdBankHavaleh.Text = R("IdBankHavaleh").ToString
            TxtBankHavaleh.Text = R("NamBank").ToString
            TxtFollowUpHavaleh.Text = R("FollowUpIdHavale").ToString
            TxtChk.Text = Val(R("MonPayChk").ToString) + Val(R("MonSellChk").ToString)
            TxtDiscount.Text = Val(R("Discount").ToString)
            TxtDisc.Text = R("AllDisc").ToString
            CalcSum()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPay", "ShowSanad")
        End Try
    End Sub

    ''' <summary>
    ''' Reads document Id with Sql (its @Id) and makes it the document of the upper part, with its
    ''' number and date (ShowSanad, ShowDoc); Nothing when there is no such document.
    ''' </summary>
    Private Function LoadSanad(ByVal Sql As String, ByVal Id As Long) As DataRow
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
            Da.Fill(Dt)
        End Using
        If Dt.Rows.Count = 0 Then Return Nothing
        IdSanad = Id
        LIdSanad.Text = "شماره سند : " & Id
        TxtDate.ThisText = Dt.Rows(0)("D_date").ToString
        Return Dt.Rows(0)
    End Function

    Private Sub CalcSum()
        LSum.Text = "جمع سند : " & FormatNumber(Mon(TxtCash.Text) + Mon(TxtMonHavaleh.Text) + Mon(TxtChk.Text) + Mon(TxtDiscount.Text), 0)
    End Sub

    Private Sub Amount_TextChanged(sender As Object, e As EventArgs) Handles TxtCash.TextChanged, TxtDiscount.TextChanged, TxtMonHavaleh.TextChanged, TxtChk.TextChanged
        CalcSum()
    End Sub

    Private Sub Amount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCash.KeyPress, TxtDiscount.KeyPress
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    Private Sub TxtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        If SanadKind() > 2 Then
            e.Handled = True
            Pick(NameList(SanadKind()), e.KeyChar, TxtName, TxtIdName)
            Exit Sub
        End If
        Using B As New People_List
            B.TxtSearch.Text = e.KeyChar
            B.BtnNewP.Enabled = True
            B.ShowDialog()
        End Using
        e.Handled = True
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
        End If
    End Sub

    Private Sub TxtBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Dim List As Form = BoxList(SanadKind())
        If List IsNot Nothing Then
            Pick(List, e.KeyChar, TxtBox, TxtIdBox)
            Exit Sub
        End If
        Using FrmG As New Box_List
            FrmG.ShowDialog()
        End Using
        If Tmp_Namkala <> "" Then
            TxtBox.Text = Tmp_Namkala
            TxtIdBox.Text = IdKala
        End If
    End Sub

    ''' <summary>The transfer's amount, bank and follow-up number come from FrmHavalehBank.</summary>
    Private Sub TxtMonHavaleh_Click(sender As Object, e As EventArgs) Handles TxtMonHavaleh.Click
        Using F As New FrmHavalehBank
            F.txtMon.Text = Mon(TxtMonHavaleh.Text)
            F.TxtBank.Text = TxtBankHavaleh.Text
            F.TxtIdBank.Text = TxtIdBankHavaleh.Text
            F.TxtFollowupId.Text = TxtFollowUpHavaleh.Text
            F.txtIdSanad.Text = IdSanad
            F.ShowDialog()
            If F.LAdd.Text <> "0" Then
                TxtMonHavaleh.Text = Mon(F.txtMon.Text)
                TxtBankHavaleh.Text = F.TxtBank.Text
                TxtIdBankHavaleh.Text = F.TxtIdBank.Text
                TxtFollowUpHavaleh.Text = F.TxtFollowupId.Text
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Received cheques are written by Recive_Check under this document's id (Type 12), so the
    ''' Get_Pay_Sanad row is created first when the document is still new.
    ''' </summary>
    Private Sub TxtChk_Click(sender As Object, e As EventArgs) Handles TxtChk.Click
        Try
            If TxtIdName.Text = "" Then
                MessageBox.Show("ابتدا طرف حساب را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If IdSanad = 0 Then
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Using Cmd As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(0,@State,0,0,0,0,0,0);SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@State", SanadKind())
                    IdSanad = CLng(Cmd.ExecuteScalar())
                End Using
                ConectionBank.Close()
                LIdSanad.Text = "شماره سند : " & IdSanad
            End If
            Get_Date_Sodoor = TxtDate.ThisText
            Using Getcheck As New Recive_Check
                Getcheck.LName.Text = TxtName.Text
                Getcheck.LIdname.Text = TxtIdName.Text
                Getcheck.LFac.Text = IdSanad
                Getcheck.LState.Text = 12
                Getcheck.ShowDialog()
                TxtChk.Text = Mon(Getcheck.TxtallmoneyPay.Text)
            End Using
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPay", "TxtChk_Click")
        End Try
    End Sub

    ''' <summary>Runs one INSERT ... SELECT @@IDENTITY with name/value parameter pairs.</summary>
    Private Function ExecId(ByVal Sql As String, ByVal ParamArray P() As Object) As Long
        Using Cmd As New SqlCommand(Sql, ConectionBank)
            For i As Integer = 0 To P.Length - 2 Step 2
                Cmd.Parameters.AddWithValue(CStr(P(i)), If(P(i + 1), DBNull.Value))
            Next
            Dim o As Object = Cmd.ExecuteScalar()
            Return If(o Is Nothing Or o Is DBNull.Value, 0, CLng(o))
        End Using
    End Function

    Private Function Ledger(ByVal Table As String, ByVal IdColumn As String, ByVal IdValue As Object, ByVal Disc As String, ByVal Amount As Decimal, ByVal T As Integer) As Long
        Return ExecId("INSERT " & Table & " (D_date,disc,mon,T," & IdColumn & ",IdUser) VALUES(@D_date,@disc,@mon,@T,@Id,@IdUser);SELECT @@IDENTITY",
                      "@D_date", TxtDate.ThisText, "@disc", Disc, "@mon", Amount, "@T", T, "@Id", IdValue, "@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)))
    End Function

    ''' <summary>A party ledger row of this document: Type 12 and TxtIdName's party unless given.</summary>
    Private Function PeopleLedger(ByVal Disc As String, ByVal Amount As Decimal, ByVal T As Integer, ByVal TypeSanad As Integer, Optional ByVal IdPeople As Object = Nothing, Optional ByVal Type As Integer = 12) As Long
        Return ExecId("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY",
                      "@D_date", TxtDate.ThisText, "@disc", Disc, "@mon", Amount, "@T", T, "@IdPeople", If(IdPeople, CObj(CLng(TxtIdName.Text))),
                      "@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)), "@Type", Type, "@Number_Type", IdSanad, "@Type_Sanad", TypeSanad)
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Kind As Integer = SanadKind()
        If Not CanSave(Kind) Or temp_showSanad Then Exit Sub
        Dim Cash As Decimal = Mon(TxtCash.Text), Havaleh As Decimal = Mon(TxtMonHavaleh.Text)
        Dim Chk As Decimal = Mon(TxtChk.Text), Discount As Decimal = Mon(TxtDiscount.Text)
        If NameCaption(Kind) IsNot Nothing And TxtIdName.Text = "" Then
            MessageBox.Show(NameCaption(Kind) & " را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Cash + Havaleh + Chk + Discount <= 0 Then
            MessageBox.Show("مبلغ سند وارد نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The box is needed for cash, and always where TxtBox is one side of a transfer.
        If BoxCaption(Kind) IsNot Nothing And TxtIdBox.Text = "" And (Cash > 0 Or Not PaidKind(Kind)) Then
            MessageBox.Show(BoxCaption(Kind) & " را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Havaleh > 0 And TxtIdBankHavaleh.Text = "" Then
            MessageBox.Show("بانک حواله را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Kind = 3 And TxtIdFactor.Text = "" Then
            MessageBox.Show("فاکتور خرید را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim TP As Integer = PeopleT(Kind)
        Dim TM As Integer = 1 - TP
        Dim Word As String = If(Kind = 1, "پرداخت", "دریافت")
        Dim Trans As New CommittableTransaction
        ' A save that fails is rolled back whole: a new document stays new, so saving again inserts it.
        Dim Before As Long = IdSanad
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Trans)
            If Kind > 1 Then
                SaveDoc(Kind, Cash, Havaleh)
            Else
                If IdSanad = 0 Then
                    IdSanad = ExecId("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(0,@State,0,0,0,0,0,0);SELECT @@IDENTITY", "@State", Kind)
                Else
                    ' An edit writes the ledger rows again; the cheque rows stay as Recive_Check left them.
                    ExecId("DELETE Moein_Box WHERE Id IN (SELECT IdBoxMoein FROM Get_Pay_Sanad WHERE Id=@Id);DELETE Moein_Bank WHERE Id IN (SELECT IdBankMoein FROM Get_Pay_Sanad WHERE Id=@Id);DELETE Moein_People WHERE Type=12 AND Number_Type=@Id", "@Id", IdSanad)
                End If
                Dim Desc As String = If(TxtDisc.Text.Trim = "", "", " - " & TxtDisc.Text.Trim)
                Dim IdBoxMoein As Long = 0, IdBankMoein As Long = 0
                Dim IdCash As Long = 0, IdHavaleh As Long = 0, IdChk As Long = 0, IdDiscount As Long = 0
                If Cash > 0 Then
                    IdBoxMoein = Ledger("Moein_Box", "IdBox", CLng(TxtIdBox.Text), Word & " بابت سند " & IdSanad & Desc, Cash, TM)
                    IdCash = PeopleLedger(" " & Word & " نقدی بابت سند" & IdSanad & Desc, Cash, TP, 5)
                End If
                If Havaleh > 0 Then
                    IdBankMoein = Ledger("Moein_Bank", "IDBank", CLng(TxtIdBankHavaleh.Text), Word & " بابت سند " & IdSanad & Desc, Havaleh, TM)
                    IdHavaleh = PeopleLedger(" مبلغ حواله بانکی بابت سند" & IdSanad & Desc, Havaleh, TP, 6)
                End If
                If Chk > 0 Then IdChk = PeopleLedger(" مبلغ چک بابت سند" & IdSanad & Desc, Chk, TP, 7)
                If Discount > 0 Then IdDiscount = PeopleLedger(" تخفیف نقدی بابت سند" & IdSanad & Desc, Discount, TP, 4)

                ExecId("UPDATE Get_Pay_Sanad SET D_date=@D_date,Idname=@Idname,IdUser=@IdUser,Active=1,State=@State,EditFlag=1,Discount=@Discount,IdSanadDiscount=@IdSanadDiscount,Cash=@Cash,IdSanadCash=@IdSanadCash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,IdSanadHavaleh=@IdSanadHavaleh,MonPayChk=@MonPayChk,MonSellChk=0,IdSanadChk=@IdSanadChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,FollowUpIdHavale=@FollowUpIdHavale WHERE Id=@Id",
                       "@D_date", TxtDate.ThisText, "@Idname", CLng(TxtIdName.Text), "@IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)), "@State", Kind,
                       "@Discount", Discount, "@IdSanadDiscount", NullIfZero(IdDiscount), "@Cash", Cash, "@IdSanadCash", NullIfZero(IdCash),
                       "@MonHavaleh", Havaleh, "@IdBankHavaleh", If(Havaleh > 0, CObj(CLng(TxtIdBankHavaleh.Text)), DBNull.Value), "@IdSanadHavaleh", NullIfZero(IdHavaleh),
                       "@MonPayChk", Chk, "@IdSanadChk", NullIfZero(IdChk), "@IdBoxMoein", NullIfZero(IdBoxMoein),
                       "@IdBox", If(TxtIdBox.Text = "", DBNull.Value, CObj(CLng(TxtIdBox.Text))), "@IdBankMoein", NullIfZero(IdBankMoein),
                       "@AllDisc", If(TxtDisc.Text.Trim = "", TxtName.Text, TxtName.Text & " - " & TxtDisc.Text.Trim),
                       "@FollowUpIdHavale", If(Havaleh > 0 And TxtFollowUpHavaleh.Text.Trim <> "", CObj(TxtFollowUpHavaleh.Text.Trim), DBNull.Value), "@Id", IdSanad)
            End If
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, CmbSanad.Text, "ثبت", "ثبت سند :" & IdSanad & " طرف حساب:" & TxtName.Text & " جمع مبلغ:" & (Cash + Havaleh + Chk + Discount), "")
            MessageBox.Show("سند شماره " & IdSanad & " ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            NewSanad()
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            IdSanad = Before
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPay", "BtnSave_Click")
        End Try
    End Sub

    Private Shared Function NullIfZero(ByVal Id As Long) As Object
        Return If(Id = 0, DBNull.Value, CObj(Id))
    End Function

    ''' <summary>
    ''' The receipts of the selected row's invoice give a discount percent (FrmShowGetPaySanadR),
    ''' which is applied to the amount of the document being entered.
    ''' </summary>
    Private Sub BtnFactorRel_Click(sender As Object, e As EventArgs) Handles BtnFactorRel.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim IdFactor As Object = DGV.Item("Cln_FactorId", DGV.CurrentRow.Index).Value
        If IdFactor Is Nothing OrElse IdFactor Is DBNull.Value OrElse IdFactor.ToString = "" Then
            MessageBox.Show("این سند به فاکتوری مربوط نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Using F As New FrmShowGetPaySanadR
            F.TxtIdFactor.Text = IdFactor.ToString
            F.ShowDialog()
            If F.DarsadGetpay > 0 And BtnSave.Enabled Then
                TxtDiscount.Text = Math.Round((Mon(TxtCash.Text) + Mon(TxtMonHavaleh.Text) + Mon(TxtChk.Text)) * F.DarsadGetpay / 100)
            End If
        End Using
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NewSanad()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmGetPay_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 And BtnSave.Enabled Then
            BtnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            NewSanad()
        End If
    End Sub
End Class
