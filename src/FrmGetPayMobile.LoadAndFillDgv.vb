' Lists mobile payment documents from the database, filtered by the form's controls, and totals
' their cheque, transfer, discount and cash amounts into text boxes. Load checks access for the
' form code (F) that matches CmbSanad, sets up the filter controls, sets LoadStat and calls
' FillDgv. FillDgv builds its query from DGVFilter, binds the result to DGV through dv and then
' calls Calculate. F, Access_Form, dv, LoadStat and conRelationuser_City are shared between these
' methods, and FillDgv does nothing until Load has set LoadStat.
Imports System.Data.SqlClient

Partial Public Class FrmGetPayMobile
    Inherits System.Windows.Forms.Form

#Region "FIELDS"
#End Region

#Region "PROPERTIES"
#End Region

#Region "METHODS"
    ''' <summary>
    ''' Rebuilds the four totals from every grid row, then their sum, then adds thousands
    ''' separators. Each text box holds its running total as a plain number string that CDbl parses
    ''' again on every row.
    ''' </summary>
    Private Sub Calculate()
        Try
            Me.TxtChk.Text = "0"
            Me.TxtHavale.Text = "0"
            Me.TxtTakhfif.Text = "0"
            Me.TxtNaghd.Text = "0"
            ' Convert.ToString turns a null or DBNull cell into an empty string, so empty cells
            ' add zero instead of failing in CDbl.
            If Me.DGV.Rows.Count > 0 Then
                For i = 0 To DGV.Rows.Count - 1
                    Me.TxtChk.Text = CDbl(Me.TxtChk.Text) + If(Convert.ToString(Me.DGV.Item("Cln_MonChk", i).Value) = "", 0, CDbl(Me.DGV.Item("Cln_MonChk", i).Value.ToString))
                    Me.TxtHavale.Text = CDbl(Me.TxtHavale.Text) + If(Convert.ToString(Me.DGV.Item("Cln_MonHavale", i).Value) = "", 0, CDbl(Me.DGV.Item("Cln_MonHavale", i).Value.ToString))
                    Me.TxtTakhfif.Text = CDbl(Me.TxtTakhfif.Text) + If(Convert.ToString(Me.DGV.Item("Cln_Disc", i).Value) = "", 0, CDbl(Me.DGV.Item("Cln_Disc", i).Value.ToString))
                    Me.TxtNaghd.Text = CDbl(Me.TxtNaghd.Text) + If(Convert.ToString(Me.DGV.Item("Cln_Cash", i).Value) = "", 0, CDbl(Me.DGV.Item("Cln_Cash", i).Value.ToString))
                Next
            End If
            Me.TxtSum.Text = CDbl(Me.TxtChk.Text) + CDbl(Me.TxtHavale.Text) + CDbl(Me.TxtTakhfif.Text) + CDbl(Me.TxtNaghd.Text)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPayMobile", "Calculate")
        End Try
        ' The sum is computed again outside the Try, so TxtSum still matches whatever partial
        ' totals were written if a row threw part way through the loop.
        Me.TxtSum.Text = CDbl(Me.TxtChk.Text) + CDbl(Me.TxtHavale.Text) + CDbl(Me.TxtTakhfif.Text) + CDbl(Me.TxtNaghd.Text)

        ' Only values longer than three characters are grouped, so "0" and small amounts stay as
        ' they are. Commas are stripped first because Val stops reading at the first comma. For
        ' example, 1234567 becomes "1,234,567", and a fraction such as 1500.6 is rounded to
        ' "1,501" by the format.
        If Me.TxtTakhfif.Text.Length > 3 Then
            Dim A As String = Format(Me.TxtTakhfif.Text.Replace(",", ""), "")
            Me.TxtTakhfif.Text = Format(Val(A), "###,###,###")
        End If
        If Me.TxtChk.Text.Length > 3 Then
            Dim A As String = Format(Me.TxtChk.Text.Replace(",", ""), "")
            Me.TxtChk.Text = Format(Val(A), "###,###,###")
        End If
        If Me.TxtHavale.Text.Length > 3 Then
            Dim A As String = Format(Me.TxtHavale.Text.Replace(",", ""), "")
            Me.TxtHavale.Text = Format(Val(A), "###,###,###")
        End If
        If Me.TxtNaghd.Text.Length > 3 Then
            Dim A As String = Format(Me.TxtNaghd.Text.Replace(",", ""), "")
            Me.TxtNaghd.Text = Format(Val(A), "###,###,###")
        End If
        If Me.TxtSum.Text.Length > 3 Then
            Dim A As String = Format(Me.TxtSum.Text.Replace(",", ""), "")
            Me.TxtSum.Text = Format(Val(A), "###,###,###")
        End If

    End Sub

    ''' <summary>
    ''' Reloads the grid from the database with the current filters and refreshes the totals. On any
    ''' error it closes the connection, logs the error and closes the form.
    ''' </summary>
    Private Sub FillDgv()
        Try
            If LoadStat = False Then
                Exit Sub
            End If
            Dim dt As New DataTable
            conRelationuser_City = ""
            ' When the user has city links, rows are limited to people whose IdCity appears in
            ' Define_UserRCity for Id_User. Otherwise no city restriction is applied.
            conRelationuser_City = IIf(HascountUserRCity(Id_User) > 0, " and Idcity in ( select IdCity from Define_UserRCity where Define_UserRCity.iduser=" & Id_User & ")", "")
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The first half of the UNION covers payments by registered people (Define_People).
            ' The second half covers people added from mobile, whose Idpeople is stored negated
            ' and matched after multiplying by -1, limited to those with confirmp=0 and no
            ' IdPeopleP. Vaziat turns CONFIRM -1, 1 and any other value into a status label.
            ' traceNumber falls back to MFollowUpIdHavale, and rows with CONFIRM = 2 are always
            ' excluded.
            Using CMDSel As New SqlCommand("SELECT DISTINCT * FROM ( SELECT Mobile_Get_Pay_Sanad.id ,Isnull(Define_Reciver.nam, '') AS DistributeName,DistributeId ,IdUser ,Mobile_Get_Pay_Sanad.VisitorId AS VisitorId ,Isnull(Define_Visitor.Nam, '') AS VizitorNam ,DescCash,DescHavale,DescDiscount,DescSellChk,AllDisc ,D_date ,Define_People.Nam ,Idpeople ,Discount ,Cash ,MonSellChk ,MonHavaleh ,Mobile_Get_Pay_Sanad.STATE ,IdBankHavaleh ,NamBank = isnull(( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = Mobile_Get_Pay_Sanad.IdBankHavaleh ), '') ,CONFIRM ,Mobile_Get_Pay_Sanad.IdSanadSystem ,Vaziat = ( CASE WHEN CONFIRM = - 1 THEN N'رد شده' WHEN CONFIRM = 1 THEN N'تایید شده' ELSE N'درجریان' END ) ,RejectReason ,Define_People.IdCity,traceNumber= case when traceNumber is not null then traceNumber else  MFollowUpIdHavale end  FROM Mobile_Get_Pay_Sanad INNER JOIN Define_People ON Define_People.ID = Mobile_Get_Pay_Sanad.Idpeople LEFT JOIN Define_Visitor ON Define_Visitor.Id = VisitorId LEFT JOIN Define_Reciver ON Define_Reciver.Id = DistributeId UNION ALL SELECT Mobile_Get_Pay_Sanad.id ,Isnull(Define_Reciver.nam, '') AS DistributeName,DistributeId ,Mobile_Get_Pay_Sanad.IdUser ,Mobile_Get_Pay_Sanad.VisitorId AS VisitorId ,Isnull(Define_Visitor.Nam, '') AS VizitorNam,DescCash,DescHavale,DescDiscount,DescSellChk ,AllDisc ,Mobile_Get_Pay_Sanad.D_date ,Mobile_NewPeople.Nam ,Idpeople ,Discount ,Cash ,MonSellChk ,MonHavaleh ,Mobile_Get_Pay_Sanad.STATE ,IdBankHavaleh ,NamBank = isnull(( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = Mobile_Get_Pay_Sanad.IdBankHavaleh ), '') ,CONFIRM ,Mobile_Get_Pay_Sanad.IdSanadSystem ,Vaziat = ( CASE WHEN CONFIRM = - 1 THEN N'رد شده' WHEN CONFIRM = 1 THEN N'تایید شده' ELSE N'درجریان' END ) ,RejectReason ,Mobile_NewPeople.IdCity,traceNumber= case when traceNumber is not null then traceNumber else  MFollowUpIdHavale end FROM Mobile_Get_Pay_Sanad INNER JOIN Mobile_NewPeople ON Mobile_NewPeople.ID = (Mobile_Get_Pay_Sanad.Idpeople) * (- 1) LEFT JOIN Define_Visitor ON Define_Visitor.Id = VisitorId LEFT JOIN Define_Reciver ON Define_Reciver.Id = DistributeId  where confirmp=0 and Mobile_NewPeople.IdPeopleP is  null) AS M Where CONFIRM <> 2 " & conRelationuser_City & DGVFilter(), ConectionBank)
                ' All six parameters are always added, even when DGVFilter's fragment does not
                ' reference them.
                CMDSel.Parameters.AddWithValue("@FilterNam", Me.TxtName.Text)
                CMDSel.Parameters.AddWithValue("@FilterId", Me.TxtSanad.Text)
                CMDSel.Parameters.AddWithValue("@FilterVizitorNam", Me.TxtVisitorNam.Text)
                CMDSel.Parameters.AddWithValue("@FilterDistributeName", Me.TxtBoxDistibuter.Text)
                CMDSel.Parameters.AddWithValue("@FilterAzDate", Me.FarsiDate1.ThisText())
                CMDSel.Parameters.AddWithValue("@FilterTaDate", Me.FarsiDate2.ThisText())
                dt.Load(CMDSel.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The grid is detached before AutoGenerateColumns is switched off, so the new view
            ' binds only to the grid's existing columns.
            Me.DGV.DataSource = Nothing
            Me.DGV.AutoGenerateColumns = False
            dv = Nothing
            dv = dt.DefaultView
            Me.DGV.DataSource = dv
            ' Totals are recalculated after binding so they reflect the rows just loaded.
            Calculate()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPayMobile", "FillDgv")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SQL fragment that FillDgv appends after "Where CONFIRM &lt;&gt; 2", made from
    ''' the state combo box, the date mode and each enabled filter box. Any exception returns an
    ''' empty string, so the query then runs with only its base conditions.
    ''' </summary>
    Private Function DGVFilter() As String
        Dim Condition As String
        Try
            Dim condState As String = ""
            Dim ConBDate As String = ""
            Dim conName As String = ""
            Dim conSanadCode As String = ""
            Dim conVisitor As String = ""
            Dim condConfirm As String = ""
            Dim ConConfirm As String = ""
            Dim ConDistribute As String = ""
            ' Clears any client-side state filter set by Filter, so the grid shows exactly what
            ' the new query returns.
            dv.RowFilter = ""
            ' The first CmbSanad item selects state=1 and the second selects state=0. This is the
            ' only condition without its own leading AND, because it relies on the " And " placed
            ' at the front of the result.
            If Me.CmbSanad.Text = CmbSanad.Items(0) Then
                condState = " state=1"
            ElseIf Me.CmbSanad.Text = CmbSanad.Items(1) Then
                condState = " State=0 "
            End If
            ' RadioButton2 compares D_date with today's date from GetDate(0) as a literal. ChkTime
            ' uses the From and To date parameters, each included only when its check box is
            ' ticked.
            If Me.RadioButton2.Checked = True Then
                ConBDate = " AND D_date='" & GetDate(0) & "'"
            ElseIf Me.ChkTime.Checked = True Then
                If (Me.ChkAzDate.Checked = True) And (Me.ChkTaDate.Checked = True) Then
                    ConBDate = " AND D_date>=@FilterAzDate AND D_Date<=@FilterTaDate"
                ElseIf (Me.ChkAzDate.Checked = True) And (Me.ChkTaDate.Checked = False) Then
                    ConBDate = " AND D_date>=@FilterAzDate"
                ElseIf (Me.ChkAzDate.Checked = False) And (Me.ChkTaDate.Checked = True) Then
                    ConBDate = " AND D_date<=@FilterTaDate"
                Else
                    ConBDate = ""
                End If
            ElseIf Me.RdoAll.Checked = True Then
                ConBDate = ""
            End If
            ' Each text filter applies only when its check box is ticked and its text is not
            ' empty, and it passes the text as a parameter.
            If Me.ChkBPeople.Checked = True And Not String.IsNullOrEmpty(Me.TxtName.Text) Then
                conName = " AND Nam=@FilterNam"
            Else
                conName = ""
            End If
            If Me.ChkBSanad.Checked = True And Not String.IsNullOrEmpty(Me.TxtSanad.Text) Then
                ' id is cast to nvarchar so it can be compared directly with the document-number
                ' text box.
                conSanadCode = " AND CAST(id AS nvarchar(50))=@FilterId"
            Else
                conSanadCode = ""
            End If
            If Me.ChkBVisitor.Checked = True And Not String.IsNullOrEmpty(Me.TxtVisitorNam.Text) Then
                conVisitor = " AND VizitorNam=@FilterVizitorNam"
            Else
                conVisitor = ""
            End If
            If Me.ChkBState.Checked = True Then
                ' Items 0, 1 and 2 of CmbConfirm select CONFIRM 0, -1 and 1, the same values that
                ' the query maps to the three Vaziat labels.
                If Me.CmbConfirm.Text = CmbConfirm.Items(0) Then
                    condConfirm = " AND Confirm=0"
                ElseIf Me.CmbConfirm.Text = CmbConfirm.Items(1) Then
                    condConfirm = " AND Confirm=-1 "
                ElseIf Me.CmbConfirm.Text = CmbConfirm.Items(2) Then
                    condConfirm = " AND Confirm=1 "
                End If
            Else
                condConfirm = ""
            End If

            If Me.ChkBDistribute.Checked = True And Not String.IsNullOrEmpty(Me.TxtBoxDistibuter.Text) Then
                ConDistribute = " AND DistributeName=@FilterDistributeName"
            Else
                ConDistribute = ""
            End If
            Condition = " And " & condState & ConBDate & conName & conSanadCode & conVisitor & condConfirm & ConDistribute & conRelationuser_City
        Catch ex As Exception
            Condition = ""
        End Try
        Return Condition
    End Function

    ''' <summary>
    ''' Chooses form code F190 or F191 from CmbSanad, defaulting to the first item, and then checks
    ''' access. An Access_Form of "-1" skips the checks, an empty value closes the form with a
    ''' message, and a first digit of 0 closes it as blocked.
    ''' </summary>
    Private Sub FrmGetPayMobile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.CmbSanad.Text = CmbSanad.Items(0) Then
            Me.F = "F190"
        ElseIf Me.CmbSanad.Text = CmbSanad.Items(1) Then
            Me.F = "F191"
        Else
            Me.CmbSanad.Text = CmbSanad.Items(0)
            Me.F = "F190"
        End If
        If Me.F = "F190" Then
            Access_Form = Get_Access_Form("F190")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
        Else
            Access_Form = Get_Access_Form("F191")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Sets the initial filter state, with both date pickers set to today, the text filters
        ' disabled and RadioButton2 checked. LoadStat is set last, so the FillDgv call that
        ' follows is the first one that actually queries.
        SetButton()
        Me.ChkAzDate.Enabled = False
        Me.ChkTaDate.Enabled = False
        Me.FarsiDate1.Enabled = False
        Me.FarsiDate2.Enabled = False
        Me.FarsiDate1.ThisText = GetDate(0)
        Me.FarsiDate2.ThisText = GetDate(0)
        Me.TxtVisitorNam.Enabled = False
        Me.TxtName.Enabled = False
        Me.TxtBoxDistibuter.Enabled = False
        Me.RadioButton2.Checked = True
        Me.BtnShow.Enabled = False
        LoadStat = True
        FillDgv()
    End Sub

    ''' <summary>
    ''' Enables the three action buttons, then disables them according to the access string of the
    ''' current form code. "-1" leaves all three enabled and an empty string disables them all. If
    ''' reading the access digits throws, for example on a string shorter than four characters, the
    ''' error is logged and the form closes.
    ''' </summary>
    Private Sub SetButton()
        Try
            Me.BtnAccept.Enabled = True
            Me.BtnAutoSave.Enabled = True
            Me.BtnCancel.Enabled = True
            If Me.F = "F190" Then
                Access_Form = Get_Access_Form("F190")
                If Access_Form <> "-1" Then
                    If String.IsNullOrEmpty(Access_Form) Then
                        Me.BtnAccept.Enabled = False
                        Me.BtnAutoSave.Enabled = False
                        Me.BtnCancel.Enabled = False
                    Else
                        ' Buttons are enabled at the start and disabled here where access denies them.
                        If CDbl(Access_Form.Substring(1, 1)) = 0 Then
                            Me.BtnAccept.Enabled = False
                        End If
                        If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                            Me.BtnAutoSave.Enabled = False
                        End If
                        If CDbl(Access_Form.Substring(3, 1)) = 0 Then
                            Me.BtnCancel.Enabled = False
                        End If
                    End If
                End If
            Else
                Access_Form = Get_Access_Form("F191")
                If Access_Form <> "-1" Then
                    If String.IsNullOrEmpty(Access_Form) Then
                        Me.BtnAccept.Enabled = False
                        Me.BtnAutoSave.Enabled = False
                        Me.BtnCancel.Enabled = False
                    Else
                        If CDbl(Access_Form.Substring(1, 1)) = 0 Then
                            Me.BtnAccept.Enabled = False
                        End If
                        If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                            Me.BtnAutoSave.Enabled = False
                        End If
                        If CDbl(Access_Form.Substring(3, 1)) = 0 Then
                            Me.BtnCancel.Enabled = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGetPayMobile", "SetButton")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form when the key passed in is Escape.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Filters the bound view on the client side by State, without running a new query. DGVFilter
    ''' clears this filter on the next reload.
    ''' </summary>
    Private Sub Filter()
        dv.RowFilter = "state=" & State
    End Sub

    ''' <summary>
    ''' The query reads CmbSanad directly, so it can be reloaded before F is updated. F only affects
    ''' the button permissions reapplied afterwards.
    ''' </summary>
    Private Sub CmbSanad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSanad.SelectedIndexChanged
        FillDgv()
        If Me.CmbSanad.Text = CmbSanad.Items(0) Then
            Me.F = "F190"
        ElseIf Me.CmbSanad.Text = CmbSanad.Items(1) Then
            Me.F = "F191"
        End If
        SetButton()
    End Sub

#End Region

End Class
