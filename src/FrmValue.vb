Imports System.Data.SqlClient

''' <summary>
''' Customer inquiry (استعلام مشتری) for the party whose id the caller puts in LCode: its ledger
''' balance (ItemSanadDouble on the party's reference), the received cheques still in hand or in
''' collection (Chk_Get_Pay through Chk_Id) and its sales invoices (ListFactorSell).
''' </summary>
Public Class FrmValue

    ''' <summary>
    ''' The balance's side: بدهکار (debtor) above zero, بستانکار (creditor) below, بی حساب at zero.
    ''' </summary>
    Public Shared Function BalanceState(ByVal Mandeh As Decimal) As String
        ' Example: a balance of 1500 returns the debtor label, -1500 the creditor label, and
        ' exactly 0 fails both tests and reaches the last return.
        If Mandeh > 0 Then Return "بدهکار"
        If Mandeh < 0 Then Return "بستانکار"
        Return "بی حساب"
    End Function

    Private Sub FrmValue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Dt As New DataTable
            ' A single query builds the whole summary. Mandeh is total Bed minus total Bes over
            ' the party's ledger items, so more debit than credit gives a positive value. ISNULL
            ' turns a party with no entries, cheques or invoices into 0, or into an empty
            ' LastFactor, instead of NULL.
            Using Da As New SqlDataAdapter("SELECT Nam ,Tell1=ISNULL(Tell1,'') ,Tell2=ISNULL(Tell2,'') " &
                                           ",Mandeh=ISNULL((SELECT SUM(Bed)-SUM(Bes) FROM ListsanadDouble INNER JOIN ItemSanadDouble ON ItemSanadDouble.IdListSanad=ListsanadDouble.IdManualSanad WHERE ItemSanadDouble.Refrence=Define_People.refrence),0) " &
                                           ",CountChk=(SELECT COUNT(*) FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID=Chk_Id.Id WHERE Chk_Id.IdPeople=Define_People.ID AND Chk_Get_Pay.Activ=1 AND Chk_Get_Pay.Kind=0 AND Chk_Get_Pay.Current_Kind=0 AND Chk_Get_Pay.Current_State IN (0,4)) " &
                                           ",MonChk=ISNULL((SELECT SUM(MoneyChk) FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID=Chk_Id.Id WHERE Chk_Id.IdPeople=Define_People.ID AND Chk_Get_Pay.Activ=1 AND Chk_Get_Pay.Kind=0 AND Chk_Get_Pay.Current_Kind=0 AND Chk_Get_Pay.Current_State IN (0,4)),0) " &
                                           ",CountFactor=(SELECT COUNT(*) FROM ListFactorSell WHERE IdName=Define_People.ID AND Activ=1) " &
                                           ",LastFactor=ISNULL((SELECT MAX(D_date) FROM ListFactorSell WHERE IdName=Define_People.ID AND Activ=1),'') " &
                                           "FROM Define_People WHERE ID=@Id", DataSource)
                ' CLng throws when LCode holds no number, and the Catch below reports it.
                Da.SelectCommand.Parameters.AddWithValue("@Id", CLng(LCode.Text))
                Da.Fill(Dt)
            End Using
            ' When the party is missing, a message is shown and the grid stays empty.
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("طرف حساب یافت نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim R As DataRow = Dt.Rows(0)
            LName.Text = CStr(R("Nam"))
            Dim Mandeh As Decimal = CDec(R("Mandeh"))
            DGV.Rows.Add("تلفن", (CStr(R("Tell1")) & " " & CStr(R("Tell2"))).Trim)
            ' Only the size is shown, grouped by thousands; the sign goes into the next row.
            ' Example: -1250000 shows as 1,250,000 beside the creditor label.
            DGV.Rows.Add("مانده حساب", Format(Math.Abs(Mandeh), "###,##0"))
            DGV.Rows.Add("وضعیت حساب", BalanceState(Mandeh))
            DGV.Rows.Add("تعداد چک های دریافتی وصول نشده", CStr(R("CountChk")))
            DGV.Rows.Add("مبلغ چک های دریافتی وصول نشده", Format(CDec(R("MonChk")), "###,##0"))
            DGV.Rows.Add("تعداد فاکتورهای فروش", CStr(R("CountFactor")))
            DGV.Rows.Add("تاریخ آخرین فاکتور فروش", CStr(R("LastFactor")))
        Catch ex As Exception
            ' Any failure while reading or filling is passed to GetError with the form and method
            ' names.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmValue", "FrmValue_Load")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
