' The form runs a SQL query that returns one row of profit, discount and list totals, and keeps
' those values in form fields. It combines them into an operating profit and then a capital
' figure. The capital figure goes into TxtSarmayeh, whose TextChanged handler formats it and
' colors the box by its sign. Sod must run before Calculate, because Calculate reads the fields
' that Sod fills. The date check boxes turn the date pickers on and off, and the print button
' copies the grid rows and the chosen dates into FrmPrint.
Imports System.Data.SqlClient

Partial Public Class FrmDarsadSarmaye
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sod receives the full SQL text and reads only the first row. Any NULL column becomes 0, and
    ''' a query with no rows leaves every field at its previous value.
    ''' </summary>
    Private Sub Sod(ByVal Sod As String)
        Dim Read As SqlDataReader = Nothing
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Com = New SqlCommand(Sod, ConectionBank)
                ' A timeout of 0 lets the query run without a time limit.
                Com.CommandTimeout = 0
                Read = Com.ExecuteReader
            End Using
            If Read.HasRows Then
                Read.Read()
                TxtNsod = If(Read.Item("SodKala") Is DBNull.Value, 0, Read.Item("SodKala"))
                Txtdramad = If(Read.Item("Daramad") Is DBNull.Value, 0, Read.Item("Daramad"))
                TxtHDaramad = If(Read.Item("DiscountKharid") Is DBNull.Value, 0, Read.Item("DiscountKharid"))
                TxtHFac = If(Read.Item("DiscountFrosh") Is DBNull.Value, 0, Read.Item("DiscountFrosh"))
                Txtadd = If(Read.Item("ListAA") Is DBNull.Value, 0, Read.Item("ListAA"))
                Txtdec = If(Read.Item("ListBB") Is DBNull.Value, 0, Read.Item("ListBB"))
                TxtH = If(Read.Item("ListCharge") Is DBNull.Value, 0, Read.Item("ListCharge"))
                TxtDiscountFroshCharge = If(Read.Item("DiscountFroshCharge") Is DBNull.Value, 0, Read.Item("DiscountFroshCharge"))
                TxtDiscountFroshPeople = If(Read.Item("DiscountFroshPeople") Is DBNull.Value, 0, Read.Item("DiscountFroshPeople"))
                TxtDiscountKharidPeople = If(Read.Item("DiscountKharidPeople") Is DBNull.Value, 0, Read.Item("DiscountKharidPeople"))
                txtMonSellAddValue = If(Read.Item("MonSellAddValue") Is DBNull.Value, 0, Read.Item("MonSellAddValue"))
                TxtMonBuyAddValue = If(Read.Item("MonBuyAddValue") Is DBNull.Value, 0, Read.Item("MonBuyAddValue"))
            End If
        Catch ex As Exception
            ' Errors are logged through GetError and not rethrown, so fields assigned before the
            ' failure keep their new values.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "ReportsodKha", "Sod")
        Finally
            ' The reader and the shared connection are closed even after a failure, so each call
            ' reopens ConectionBank from a closed state.
            If Read IsNot Nothing Then Read.Close()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    Private Sub Calculate()
        Try
            ' For example, with SodKala 1000, DiscountKharid 50, MonSellAddValue 20,
            ' DiscountFroshCharge 10, DiscountFrosh 30 and MonBuyAddValue 15, and the people
            ' discounts at 0, the operating profit is 1080 - 45 = 1035.
            SodAmaliaty = (CDbl(TxtNsod) + TxtHDaramad + TxtDiscountKharidPeople + txtMonSellAddValue + TxtDiscountFroshCharge) - (CDbl(TxtHFac) + TxtDiscountFroshPeople + TxtMonBuyAddValue)
            ' Continuing the example, with Daramad 200, ListAA 100, ListCharge 300 and ListBB 35,
            ' the capital is 1335 - 335 = 1000.
            Sarmaye = (CDbl(SodAmaliaty) + Txtdramad + Txtadd) - (CDbl(TxtH) + Txtdec)
            ' Setting Text raises TxtSarmayeh_TextChanged, which formats the figure. An exception
            ' anywhere in Calculate is swallowed and leaves the text unchanged.
            TxtSarmayeh.Text = Sarmaye
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The row number is drawn 40 pixels in from the grid's right edge, and the header label is
    ''' drawn at y = 6 on every row paint.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b,
            DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b,
            (e.RowBounds.Location.X +
            DGV.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub TxtSarmayeh_TextChanged(sender As Object, e As EventArgs) Handles TxtSarmayeh.TextChanged
        ' Text longer than 3 characters has its commas removed, is parsed with Val and is
        ' regrouped in thousands, so "1234567" becomes "1,234,567". Setting Text raises this
        ' handler again, but the second pass gives the same string.
        If TxtSarmayeh.Text.Length > 3 Then
            Dim RTxt As String = ""
            RTxt = Format(TxtSarmayeh.Text.Replace(",", ""), "")
            TxtSarmayeh.Text = Format(Val(RTxt), "###,###,###")
        End If
        ' The text is converted to a number for each comparison: zero shows yellow, a positive
        ' value white and a negative value pink.
        If TxtSarmayeh.Text.Trim = 0 Then
            TxtSarmayeh.BackColor = Color.Yellow
        ElseIf TxtSarmayeh.Text.Trim > 0 Then
            TxtSarmayeh.BackColor = Color.White
        ElseIf TxtSarmayeh.Text.Trim < 0 Then
            TxtSarmayeh.BackColor = Color.Pink
        End If
    End Sub

    Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            Me.FarsiDate1.Enabled = True
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = True
            Me.FarsiDate2.ThisText = GetDate(0)
            ' Setting Checked also raises the ChkAzDate and ChkTaDate handlers, which reset the
            ' pickers again and enable them or give them focus.
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
        Else
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
            Me.FarsiDate1.Enabled = False
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = False
            Me.FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each bound check box controls only its own picker, and both the on and off branches reset
    ''' that picker to GetDate(0).
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            Me.FarsiDate1.ThisText = GetDate(0)
            Me.FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            Me.FarsiDate1.Enabled = False
            Me.FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub
    Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            Me.FarsiDate2.ThisText = GetDate(0)
            Me.FarsiDate2.Enabled = True
            FarsiDate2.Focus()
        Else
            Me.FarsiDate2.Enabled = False
            Me.FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        If DGV.RowCount = 0 Then
            MessageBox.Show("اطلاعاتی برای چاپ وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Using frm As New FrmPrint
            ' Columns are added only when missing. Rows are then filled by position: name, amount,
            ' percent and result map to NamCharge, BedMon, BesMon and Mandeh.
            If Not frm.DtTraz.Columns.Contains("NamCharge") Then
                frm.DtTraz.Columns.Add("NamCharge", GetType(String))
            End If
            If Not frm.DtTraz.Columns.Contains("BedMon") Then
                frm.DtTraz.Columns.Add("BedMon", GetType(Double))
            End If
            If Not frm.DtTraz.Columns.Contains("BesMon") Then
                frm.DtTraz.Columns.Add("BesMon", GetType(Double))
            End If
            If Not frm.DtTraz.Columns.Contains("Mandeh") Then
                frm.DtTraz.Columns.Add("Mandeh", GetType(Double))
            End If
            For Each ro As DataGridViewRow In DGV.Rows
                frm.DtTraz.Rows.Add(ro.Cells("ClnName").Value, ro.Cells("ClnMon").Value, ro.Cells("ClnDarsad").Value, ro.Cells("ClnResult").Value)
            Next
            ' An unchecked date bound is passed to the print form as "--".
            frm.Str1 = If(ChkAzDate.Checked, FarsiDate1.ThisText, "--")
            frm.Str2 = If(ChkTaDate.Checked, FarsiDate2.ThisText, "--")
            frm.Str3 = TxtSarmayeh.Text.ToString
            frm.CHoose = "DARSADSARMAYE"
            frm.ShowDialog()
        End Using
    End Sub
End Class
