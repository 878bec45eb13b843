''' <summary>
''' One bank transfer of a receipt: bank, amount, follow-up number and card reader. The caller
''' reads the fields back when LAdd is not "0". With MultiHavaleh and
''' temporary_Active_Multihavaleh the transfer can be split over several banks; the lines then
''' go to List_HavaleArray under Type_number and MultiHavaleh_savestate is set.
''' PosDeviceList writes the card reader's answer into TxtPosResult, TxtFollowupId, TxtIdBank
''' and TxtBank.
''' </summary>
Public Class FrmHavalehBank

    ''' <summary>
    ''' Multi-bank mode needs both this flag and MultiHavaleh to be true when Load runs. It must be
    ''' set before the form is shown.
    ''' </summary>
    Public temporary_Active_Multihavaleh As Boolean = False
    ''' <summary>
    ''' Load matches this against each Havale's Type_number as strings, so a numeric 5 and the text
    ''' "5" count as the same invoice. BtnOk also stamps it on every line it saves.
    ''' </summary>
    Public Type_number As Object = 0

    ''' <summary>
    ''' Columns are added only in multi-bank mode. In single mode the table stays without columns,
    ''' and BtnOk reaches it only when the grid is visible.
    ''' </summary>
    Private Lines As New DataTable

    ''' <summary>
    ''' Commas are removed before parsing, so "1,250,000" gives 1250000. Null, empty or unparsable
    ''' text gives 0, which every caller here treats as no amount.
    ''' </summary>
    Public Shared Function ToMon(ByVal Value As String) As Decimal
        Dim d As Decimal = 0
        If Not String.IsNullOrEmpty(Value) Then Decimal.TryParse(Value.Replace(",", ""), d)
        Return d
    End Function

    Private Sub FrmHavalehBank_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Setting "0" first means closing the window any way other than OK reads as cancelled
            ' to the caller.
            LAdd.Text = "0"
            MultiHavaleh_savestate = False
            BtnPos.Enabled = PublicFunction.PosMediaType <> ""
            Dim Multi As Boolean = MultiHavaleh And temporary_Active_Multihavaleh
            BtnAddLine.Visible = Multi
            DGV.Visible = Multi
            If Multi Then
                Lines.Columns.Add("Idbank", GetType(Long))
                Lines.Columns.Add("Nam", GetType(String))
                Lines.Columns.Add("MonHavaleh", GetType(Decimal))
                Lines.Columns.Add("FollowUpId", GetType(String))
                Lines.Columns.Add("HavalehDesc", GetType(String))
                ' The lines already held for this invoice are shown again.
                For Each H As Havale In List_HavaleArray
                    ' The lines are copied into Lines, so edits here change List_HavaleArray only
                    ' when BtnOk replaces it.
                    If CStr(H.Type_number) = CStr(Type_number) Then Lines.Rows.Add(H.Idbank, H.Nam, H.MonHavaleh, H.FollowUpId, H.HavalehDesc)
                Next
                DGV.DataSource = Lines
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmHavalehBank", "FrmHavalehBank_Load")
        End Try
    End Sub

    Private Sub TxtBank_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBank.KeyPress
        ' Enter passes through. Any other key is swallowed and opens the bank list with that key
        ' as the search text, so TxtBank is filled only from the list.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Using F As New bank_List
            F.TxtSearch.Text = e.KeyChar
            F.LState.Text = ""
            F.BtnNewP.Enabled = True
            F.ShowDialog()
        End Using
        ' The list form reports its choice through Tmp_Namkala and IdKala. An empty name leaves
        ' the current bank as it was.
        If Tmp_Namkala <> "" Then
            TxtBank.Text = Tmp_Namkala
            TxtIdBank.Text = IdKala
        End If
    End Sub

    Private Sub txtMon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMon.KeyPress
        ' Only digits and backspace are accepted, so the amount is typed without separators.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    ''' <summary>Sends the amount to the card reader; its answer comes back through PosDeviceList.</summary>
    Private Sub BtnPos_Click(sender As Object, e As EventArgs) Handles BtnPos.Click
        ' A zero or unparsable amount sends nothing to the reader.
        If ToMon(txtMon.Text) <= 0 Then Exit Sub
        TxtPosResult.Text = ""
        ' The form registers itself before sending so the reply can be written back into this
        ' form's fields.
        PosDeviceList.FrmHavaleForPos = Me
        PosDeviceList.SendAmount(CStr(ToMon(txtMon.Text)))
    End Sub

    Private Sub BtnAddLine_Click(sender As Object, e As EventArgs) Handles BtnAddLine.Click
        If TxtIdBank.Text = "" Or ToMon(txtMon.Text) <= 0 Then
            MessageBox.Show("بانک و مبلغ حواله را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The values go in the column order Load created: Idbank, Nam, MonHavaleh, FollowUpId,
        ' HavalehDesc.
        Lines.Rows.Add(CLng(TxtIdBank.Text), TxtBank.Text, ToMon(txtMon.Text), TxtFollowupId.Text, TxtDesc.Text)
        ' The inputs are cleared for the next line, and the amount goes back to "0".
        TxtBank.Text = "" : TxtIdBank.Text = "" : txtMon.Text = "0" : TxtFollowupId.Text = "" : TxtDesc.Text = ""
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The multi path runs only when the grid is shown and holds at least one line. In multi
        ' mode with no lines, the single-transfer check applies instead.
        If DGV.Visible And Lines.Rows.Count > 0 Then
            ' Several transfers: their sum is the amount and the lines go to List_HavaleArray.
            Dim Sum As Decimal = 0
            Dim A(Lines.Rows.Count - 1) As Havale
            For i As Integer = 0 To Lines.Rows.Count - 1
                A(i).Id = 0
                A(i).IdSanad = If(txtIdSanad.Text = "", 0, txtIdSanad.Text)
                A(i).Idbank = Lines.Rows(i)("Idbank")
                A(i).Nam = Lines.Rows(i)("Nam")
                A(i).MonHavaleh = Lines.Rows(i)("MonHavaleh")
                A(i).FollowUpId = Lines.Rows(i)("FollowUpId")
                A(i).HavalehDesc = Lines.Rows(i)("HavalehDesc")
                A(i).IdMoeinBank = 0
                A(i).IdMoeinPeople = 0
                A(i).Type_R = 12
                A(i).Type_number = Type_number
                A(i).Idpos = If(txtIdpos.Text = "", 0, txtIdpos.Text)
                A(i).Namepos = txtNamePos.Text
                Sum += CDec(Lines.Rows(i)("MonHavaleh"))
            Next
            ' List_HavaleArray is replaced by exactly these lines.
            List_HavaleArray = A
            MultiHavaleh_savestate = True
            ' The total goes back into txtMon for the caller to read. For example, lines of 300000
            ' and 200000 give 500000.
            txtMon.Text = Sum
        Else
            If TxtIdBank.Text = "" Or ToMon(txtMon.Text) <= 0 Then
                MessageBox.Show("بانک و مبلغ حواله را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' "1" tells the caller to read the fields back.
        LAdd.Text = "1"
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        LAdd.Text = "0"
        Me.Close()
    End Sub

    Private Sub FrmHavalehBank_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape takes the same path as Cancel, leaving LAdd at "0".
        If e.KeyCode = Keys.Escape Then BtnCancel_Click(Nothing, Nothing)
    End Sub
End Class
