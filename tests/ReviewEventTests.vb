' Handlers joined to frmNewReviewAccount's and Kardex_Kala_Exp's unhandled events, one test per form.
Public Class ReviewEventTests
    ' frmNewReviewAccount: "تهیه گزارش" prints the page on show as its grid holds it; the kol page
    ' goes to FrmPrint's four-column ledger with the from date as Str1 (the user trace after the
    ' preview fails without a server and ends in the error box).
    <Fact>
    Public Sub NewReviewAccount_Print_ShowsThePageRows()
        Using F As New CYVOVO.frmNewReviewAccount
            Dim T As New DataTable
            For Each C In {"refrence", "nam2"} : T.Columns.Add(C) : Next
            For Each C In {"BedMon", "BesMon", "MandehBed", "MandehBes"} : T.Columns.Add(C, GetType(Double)) : Next
            T.Rows.Add("101", "صندوق", 5000, 1000, 4000, 0)
            T.Rows.Add("201", "حساب های پرداختنی", 0, 700, 0, 700)
            F.Dgvkol.AutoGenerateColumns = False
            F.Dgvkol.DataSource = T
            F.Chkdate.Checked = True
            F.ChkAzDate.Checked = True
            F.FarsiDateaz.ThisText = "1403/01/01"
            Dim Report As Object = Nothing, Shown As List(Of String) = Nothing
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "btnPrint_Click", F.btnPrint, EventArgs.Empty),
                Sub(W)
                    Dim P As CYVOVO.FrmPrint = TryCast(W, CYVOVO.FrmPrint)
                    If P Is Nothing Then Exit Sub
                    Report = P.CRV.ReportSource : Shown = Modal.Shown(P.CRV)
                End Sub)
            Assert.Equal("FrmPrint:" & New CYVOVO.FrmPrint().Text, Seen(0))
            Assert.StartsWith("MessageBoxForm:خطا", Seen(1))
            Assert.IsType(Of CYVOVO.CRP_Report_rokesh_sanad)(Report)
            Assert.Equal({"101|صندوق|5000|1000|4000|0", "201|حساب های پرداختنی|0|700|0|700", "Str1=1403/01/01"}, Shown)
            Assert.Equal("مرور حساب   کل", CYVOVO.HeaderTextTarazDouble)
        End Using
    End Sub

    ' Kardex_Kala_Exp: the second hidden time range follows ChkTime's rule (a ticked bound starts
    ' at today; turning the limit off unticks both bounds and empties both dates), and Delete in
    ' its goods box TextBox18 clears the name and its id.
    <Fact>
    Public Sub KardexKalaExp_SecondTimeRangeAndGoodsBox()
        Using K As New CYVOVO.Kardex_Kala_Exp
            K.CheckBox5.Checked = True
            Assert.Equal({True, True}, {K.CheckBox6.Enabled, K.CheckBox7.Enabled})
            K.CheckBox6.Checked = True
            Assert.Equal(CYVOVO.GetDate(0), K.FarsiDate5.ThisText)
            K.CheckBox7.Checked = True
            K.CheckBox5.Checked = False
            Assert.Equal({False, False, False, False}, {K.CheckBox6.Checked, K.CheckBox7.Checked, K.CheckBox6.Enabled, K.FarsiDate6.Enabled})
            Assert.Equal({"", ""}, {K.FarsiDate5.ThisText, K.FarsiDate6.ThisText})
            K.TextBox18.Text = "چای" : K.TextBox19.Text = "12"
            Modal.Invoke(K, "TextBox18_KeyDown", K.TextBox18, New KeyEventArgs(Keys.Delete))
            Assert.Equal({"", ""}, {K.TextBox18.Text, K.TextBox19.Text})
        End Using
    End Sub
End Class
