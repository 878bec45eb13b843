' Prepares the tax-period transfer form when it loads, and builds the condition text used to
' select documents for transfer. The Load handler first checks form access and may open the
' transfer settings dialog. It then fixes the transfer mode from a stored setting and fills the
' account and period lists. It also warns when earlier transfers mixed the insert and copy
' methods, and makes sure the destination database has the IdSourcePeriod columns. SetFilter
' returns conditions that are appended to an existing WHERE clause, and EscapeSqlText doubles
' quotes in user text placed inside those literals.
Imports System.Data.SqlClient

Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads TransferListToTaxPeriod on ConectionBank and warns only when both methods appear in
    ''' it. Rows whose IdInCurrentPeriod differs from IdInNewperiod count as inserts, and equal ones
    ''' count as copies. For example, 5 rows with 3 equal and 2 different report 2 inserts and 3
    ''' copies. Rows where either id is NULL match neither comparison and fall into neither count.
    ''' Errors are swallowed after closing the connection.
    ''' </summary>
    Private Sub GetCountList()
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()

            Dim count As Integer = 0
            Using Cmd_Check As New SqlCommand("select count(*) from TransferListToTaxPeriod   ", ConectionBank)
                count = Cmd_Check.ExecuteScalar()
            End Using

            ' The two split queries run only when the table has rows; an empty table gives no
            ' message.
            If count > 0 Then
                Dim CountInsert As Long = 0
                Using Cmd_Check As New SqlCommand("Select count(*) from TransferListToTaxPeriod where IdInCurrentPeriod<>IdInNewperiod ", ConectionBank)
                    CountInsert = Cmd_Check.ExecuteScalar()
                End Using

                Dim CountCopy As Long = 0
                Using Cmd_Check As New SqlCommand("Select count(*) from TransferListToTaxPeriod where IdInCurrentPeriod=IdInNewperiod ", ConectionBank)
                    CountCopy = Cmd_Check.ExecuteScalar()
                End Using

                If (CountCopy > 0) And (CountInsert > 0) Then
                    MessageBox.Show("در این دوره انتقال به هر دو روش درج (تعداد " & CountInsert & ") و کپی (تعداد " & CountCopy & " ) انجام گرفته", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Exit Sub skips the closing step below, so the connection is closed here
                    ' first.
                    If ConectionBank.State = ConnectionState.Closed = False Then ConectionBank.Close()
                    Exit Sub
                End If
            End If
            If ConectionBank.State = ConnectionState.Closed = False Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then ConectionBank.Close()
        End Try
    End Sub

    Private Sub FrmTransferSanadToTaxPeriod_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' F256 gates the whole form. A code of "-1" skips these checks, an empty or Nothing code
        ' closes the form, and a code whose first character is 0 also closes it; any other first
        ' digit lets loading continue.
        Access_Form = Get_Access_Form("F256")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If CDbl(Access_Form.Substring(0, 1)) = 0.0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If

        CheckSettingToTaxPeriod()

        ' ExistsRowInsetting and CountTransferSanad are read right after CheckSettingToTaxPeriod.
        ' When either is zero, the settings dialog opens modally with StateEndAccounting 0, and
        ' loading resumes once it closes. A failure there is logged and does not stop the load.
        If (ExistsRowInsetting = 0) Or (CountTransferSanad = 0) Then
            Try
                Using Rpt_SettingTaxFrom As New FrmSettingTransferToTaxPeriod
                    Rpt_SettingTaxFrom.StateEndAccounting = 0
                    Rpt_SettingTaxFrom.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "FrmSettingTransferToTaxPeriod")
            End Try
        End If

        GetPrimInfo()
        GetNewConnection()
        ' The radio buttons are enabled only while their checked state is set from StCheckPic,
        ' then disabled again. "True" selects copy and any other value selects insert, so the mode
        ' shown follows the stored setting and cannot be changed on this form.
        GrpTransferType.Enabled = True
        RdBtnCopy.Enabled = True
        RdBtnInsert.Enabled = True

        If StCheckPic = "True" Then
            RdBtnCopy.Checked = True
            RdBtnInsert.Checked = False
        Else
            RdBtnInsert.Checked = True
            RdBtnCopy.Checked = False
        End If

        RdBtnCopy.Enabled = False
        RdBtnInsert.Enabled = False

        ' With EditState 0 the transfer, rollback and send-definition buttons stay disabled;
        ' SetButton, called at the end, never re-enables them.
        If EditState = 0 Then
            BtnTransfer.Enabled = False
            BtnRoolBack.Enabled = False
            BtnSendDefine.Enabled = False
        End If


        Dim strDescDB = ConectionBank.ConnectionString.ToString
        Dim char1() As Char = {";"c}
        Dim split() As String = strDescDB.Split(char1)

        ' Both date pickers start at GetDate(0) and all three date checkboxes are ticked. As a
        ' result, SetFilter's default date condition is a range from that date to the same date.
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)

        ChkDate.Checked = True
        ChkAzDate.Checked = True
        ChkTaDate.Checked = True

        Get_Address = Me.IpAddress
        ' Order matters here: GetListPeriod reads CmbAccount.SelectedValue, so the account list
        ' must be filled first. GetCountList and the schema update each open and close their own
        ' connection.
        GetListAccounting()
        GetListPeriod(CmbAccount.SelectedValue)
        RefreshBank()
        GetUserSettingValue()
        GetCountList()
        TxtPeople.Enabled = False
        Alter_IdSourcePeriod_IN_Distination()

        ' ChkSellToBuy is only made visible here, when TransferSellToBuy_State is True; this code
        ' never hides it.
        If TransferSellToBuy_State = True Then ChkSellToBuy.Visible = True

        SetButton()

    End Sub

    ''' <summary>
    ''' Applies access code F330 to the action buttons. A code of "-1" leaves them unchanged, and an
    ''' empty or Nothing code disables all six. Any other code is stored in Allow_click. An
    ''' exception is logged and closes the form.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F330")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    BtnSetting.Enabled = False
                    BtnSendDefine.Enabled = False
                    BtnSendChk.Enabled = False
                    BtnRefresh.Enabled = False
                    BtnTransfer.Enabled = False
                    BtnRoolBack.Enabled = False

                Else
                    Allow_click = Access_Form
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAnbarLevel", "SetButton")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a nullable bigint IdSourcePeriod column to each listed table, plus a DateEndAccounting
    ''' nvarchar(10) column to DB_Info, in the database behind NewConectionBankToTax. COL_LENGTH
    ''' returns NULL only when the column is missing, so each ALTER runs once and repeating the
    ''' script on later loads changes nothing. Errors are swallowed after closing the connection.
    ''' </summary>
    Private Sub Alter_IdSourcePeriod_IN_Distination()
        Try
            If NewConectionBankToTax.State = ConnectionState.Open = False Then NewConectionBankToTax.Open()

            Dim Sqlstr As String = "
                                        IF COL_LENGTH('ListFactorBuy','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorBuy Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorBackBuy','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorBackBuy Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorSell','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorSell Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorBackSell','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorBackSell Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorDamage','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorDamage Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorService','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorService Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListOtherCharge','IdSourcePeriod') IS NULL Begin ALTER TABLE ListOtherCharge Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListFactorCharge','IdSourcePeriod') IS NULL Begin ALTER TABLE ListFactorCharge Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Get_Pay_Sanad','IdSourcePeriod') IS NULL Begin ALTER TABLE Get_Pay_Sanad Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Chk_Get_Pay','IdSourcePeriod') IS NULL Begin ALTER TABLE Chk_Get_Pay Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Get_Pay_Sarmayeh','IdSourcePeriod') IS NULL Begin ALTER TABLE Get_Pay_Sarmayeh Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Get_Pay_Amval','IdSourcePeriod') IS NULL Begin ALTER TABLE Get_Pay_Amval Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Get_Daramad','IdSourcePeriod') IS NULL Begin ALTER TABLE Get_Daramad Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_BOXTBOX','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_BOXTBOX Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_BankTBank_Bed','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_BankTBank_Bed Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_BankTBank_Bes','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_BankTBank_Bes Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_Translate_BoxBank','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_Translate_BoxBank Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_AddDecBox','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_AddDecBox Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_AddDecBank','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_AddDecBank Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('Sanad_PTP','IdSourcePeriod') IS NULL Begin ALTER TABLE Sanad_PTP Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListEditMoein','IdSourcePeriod') IS NULL Begin ALTER TABLE ListEditMoein Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListsanadDouble','IdSourcePeriod') IS NULL Begin ALTER TABLE ListsanadDouble Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListPreFactorBuy','IdSourcePeriod') IS NULL Begin ALTER TABLE ListPreFactorBuy Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListPreFactorsell','IdSourcePeriod') IS NULL Begin ALTER TABLE ListPreFactorsell Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ListPreFactorBackSell','IdSourcePeriod') IS NULL Begin ALTER TABLE ListPreFactorBackSell Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('ExitFactor','IdSourcePeriod') IS NULL Begin ALTER TABLE ExitFactor Add IdSourcePeriod [bigint] NULL End;
                                        IF COL_LENGTH('DB_Info','DateEndAccounting') IS NULL BEGIN ALTER TABLE DB_Info ADD DateEndAccounting [nvarchar](10) NULL  end;
                                         "

            ' The whole script goes to the server as one batch in a single ExecuteNonQuery call.
            Using Cmd_ As New SqlCommand(Sqlstr, NewConectionBankToTax)
                Cmd_.ExecuteNonQuery()
            End Using

            If NewConectionBankToTax.State = ConnectionState.Closed = False Then NewConectionBankToTax.Close()

        Catch ex As Exception
            If NewConectionBankToTax.State = ConnectionState.Closed = False Then NewConectionBankToTax.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the period list for the newly selected account; any error is ignored.
    ''' </summary>
    Private Sub CmbAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccount.SelectedIndexChanged
        Try
            GetListPeriod(CmbAccount.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns conditions that each start with And, so the caller must place them after an existing
    ''' WHERE condition. An empty result means no extra filter, which is also what any exception
    ''' yields. The other conditions come first and the date condition last. For example, with
    ''' official-only checked and both bounds ticked at A and B, the result is " And OficialFactor=1
    ''' and (D_date &gt;= 'A' and D_date &lt;= 'B')".
    ''' </summary>
    Private Function SetFilter(ByVal TypeSelect As Integer) As String
        Dim q_txt_sanad As String = ""
        Dim q_txt As String = ""
        Dim q_txt_Date As String = ""
        Try
            ' Date bounds apply only while ChkDate is ticked. A from-only bound uses >=, both
            ' bounds give a closed range, and a to-only bound uses <=. With neither bound ticked,
            ' no date condition is added.
            If ChkDate.Checked = True Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    q_txt_Date = "  and D_date >= N'" & EscapeSqlText(FarsiDate1.ThisText.ToString) & "'"
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    q_txt_Date = " and (D_date >= '" & EscapeSqlText(FarsiDate1.ThisText.ToString) & "' and D_date <= '" & EscapeSqlText(FarsiDate2.ThisText.ToString) & "')"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    q_txt_Date = " and D_date <= '" & EscapeSqlText(FarsiDate2.ThisText.ToString) & "'"
                End If
            End If

            If ChkOficialFactor.Checked = True Then q_txt += " And OficialFactor=1 "
            ' The person filter needs the name box TxtPeople filled, but compares IdName with the
            ' id box TxtIdPeople.
            If ChkPeople.Checked = True And TxtPeople.Text <> "" Then q_txt += " And IdName=N'" & EscapeSqlText(TxtIdPeople.Text) & "'"
            ' strTypeSanad is inserted as it stands inside IN(...), so it must already be a
            ' comma-separated list.
            If ChkSanad.Checked = True And strTypeSanad <> "" Then q_txt += " And IdTypeSanad in(" & strTypeSanad & ")"

            ' The box or bank filter applies only when TypeSelect is 0. A box matches documents
            ' whose IdSanadCash or IdSanadCash2 is a Moein_Box id for that box. A bank matches
            ' IdSanadHavaleh against the Moein_Bank ids for that bank. With neither radio button
            ' checked, nothing is added.
            If TypeSelect = 0 Then
                If ChkBankBox.Checked = True And Txt_Bnk_Box.Text <> "" Then
                    If RdBtnBox.Checked Then
                        q_txt += " And ( (IdSanadCash in (select id from Moein_Box where IDBox=N'" & EscapeSqlText(Txt_Id_Bnk_Box.Text) & "')) or (IdSanadCash2 in (select id from Moein_Box where IDBox=N'" & EscapeSqlText(Txt_Id_Bnk_Box.Text) & "'))) "
                    ElseIf RdBtnBank.Checked Then
                        q_txt += " And ( IdSanadHavaleh in (select id from Moein_Bank where IdBanK=N'" & EscapeSqlText(Txt_Id_Bnk_Box.Text) & "')) "
                    End If
                End If
            End If

            q_txt_sanad = q_txt & q_txt_Date
            Return q_txt_sanad
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text fits inside a quoted SQL literal; for example, a'b
    ''' becomes a''b, and Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
