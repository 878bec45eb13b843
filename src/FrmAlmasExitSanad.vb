' Builds an Excel workbook from confirmed mobile receipts and translates local ids into the codes
' stored in the IdAlmas column of SoftwareInterfaces. On load, a working Almas connection string
' must be resolved before the id-mapping table is filled. The button collects the chosen receipt
' ids through a picker dialog. ExiteSanad queries each receipt and adds one grid row for each
' nonzero payment kind (cash, cheque, deposit), tagging it with Typ 1, 2 or 3. ExportDTToExcel
' then sends each grid row to the sheet for its Typ and saves the workbook. The grid, the per-type
' counters and ExportFailed are shared across these steps, and ExportFailed picks the final status
' message.
Imports System.Globalization
Imports System.Threading
Imports System.Data.SqlClient

Public Class FrmAlmasExitSanad
    ''' <summary>
    ''' Holds the connection string last confirmed by TestConnectionAndDatabase, with its timeout
    ''' changed there, or the one returned by FrmAlmasSetConnection.
    ''' </summary>
    Public AlmasConnection As String = ""
    ''' <summary>
    ''' Holds the mapping rows of Type 0, 5 and 6 that GetIdAlmas searches. It is filled once on
    ''' load and cleared before each refill.
    ''' </summary>
    Dim DtSoftwareInterfaces As New DataTable
    ''' <summary>
    ''' The counters and the DGV rows are reset at the start of each export, so every export
    ''' writes only the receipts picked for it, with RowID numbering from 1 per type.
    ''' </summary>
    Dim Count1 As Integer = 1
    Dim Count2 As Integer = 1
    Dim Count3 As Integer = 1
    ''' <summary>
    ''' Set only in the catch blocks of ExiteSanad and ExportDTToExcel. The button handler resets it
    ''' before each export and reads it afterwards to choose the message.
    ''' </summary>
    Dim ExportFailed As Boolean = False
    ''' <summary>
    ''' The button stays disabled while the export runs, and every path re-enables it. The early
    ''' Exit Sub also re-enables it before leaving.
    ''' </summary>
    Private Sub BtnExiteGetSanad_Click(sender As Object, e As EventArgs) Handles BtnExiteGetSanad.Click
        ' CNamKala is emptied before the picker opens, so the count checked after the dialog only
        ' reflects ids added while it was open.
        CNamKala.Clear()
        Using Frm As New FrmGetPayMobile
            Frm.WindowState = FormWindowState.Maximized
            Frm.BtnExiteSanad.Visible = True
            Frm.ShowDialog()
        End Using
        BtnExiteGetSanad.Enabled = False
        TxtNot.Text = "در حال ساخت فایل فروجی دریافت"
        ' With no ids, neither ExiteSanad nor the Excel step runs, and no workbook is created.
        If CNamKala.Count > 0 Then
            ExportFailed = False
            ExiteSanad()
        Else
            TxtNot.Text = "هیچ دریافت تایید شده ایی انتخاب نشده است"
            BtnExiteGetSanad.Enabled = True
            Exit Sub
        End If
        ' ExiteSanad also runs the Excel export, so this one flag covers failures in both the
        ' query phase and the workbook phase.
        If ExportFailed Then
            TxtNot.Text = "خطا در ساخت فایل خروجی"
        Else
            TxtNot.Text = "عملیات ساخت فایل خروجی به پایان رسید"
        End If
        BtnExiteGetSanad.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads people (Type 0), boxes (Type 5) and transfer banks (Type 6). These are exactly the
    ''' type codes that the Insert functions pass to GetIdAlmas.
    ''' </summary>
    Private Sub FillDtSoftwareInterfaces()
        Try
            DtSoftwareInterfaces.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Com As New SqlCommand("select * from SoftwareInterfaces Where Type=0 Or Type=5 Or Type=6", ConectionBank)
                DtSoftwareInterfaces.Load(Com.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmAlmasExitSanad", "FillDtSoftwareInterfaces")
            ' The mapping table is required by every export, so a load failure closes the form
            ' instead of leaving it half ready.
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' For each selected receipt id, this reads the receipt with its person and cheque data and
    ''' appends grid rows. After the loop it calls ExportDTToExcel. An exception anywhere, including
    ''' an unmatched id in GetIdAlmas, lands in the catch and marks the export as failed.
    ''' </summary>
    Private Sub ExiteSanad()
        Try
            Using ConAlmas As New SqlClient.SqlConnection(AlmasConnection)
                ' Old rows are dropped so a second export from the same form does not repeat
                ' earlier receipts.
                DGV.Rows.Clear()
                Count1 = 1
                Count2 = 1
                Count3 = 1
                ' Columns are added only when missing, so later exports reuse them. The Insert
                ' functions write cells by position, so cell 0 maps to RowID and cell 16 to Typ
                ' only while the columns stay in this order.
                If Not DGV.Columns.Contains(DGV.Columns("RowID")) Then DGV.Columns.Add("RowID", "RowID")
                If Not DGV.Columns.Contains(DGV.Columns("CashCode")) Then DGV.Columns.Add("CashCode", "CashCode")
                If Not DGV.Columns.Contains(DGV.Columns("AccBankCode")) Then DGV.Columns.Add("AccBankCode", "AccBankCode")
                If Not DGV.Columns.Contains(DGV.Columns("Price")) Then DGV.Columns.Add("Price", "Price")
                If Not DGV.Columns.Contains(DGV.Columns("id")) Then DGV.Columns.Add("id", "id")
                If Not DGV.Columns.Contains(DGV.Columns("FinalDateF")) Then DGV.Columns.Add("FinalDateF", "FinalDateF")
                If Not DGV.Columns.Contains(DGV.Columns("AccountCode")) Then DGV.Columns.Add("AccountCode", "AccountCode")
                If Not DGV.Columns.Contains(DGV.Columns("CenterCode1D")) Then DGV.Columns.Add("CenterCode1D", "CenterCode1D")
                If Not DGV.Columns.Contains(DGV.Columns("RowDesc")) Then DGV.Columns.Add("RowDesc", "RowDesc")
                If Not DGV.Columns.Contains(DGV.Columns("BillAccNo")) Then DGV.Columns.Add("BillAccNo", "BillAccNo")
                If Not DGV.Columns.Contains(DGV.Columns("BillBankName")) Then DGV.Columns.Add("BillBankName", "BillBankName")
                If Not DGV.Columns.Contains(DGV.Columns("BillBranchName")) Then DGV.Columns.Add("BillBranchName", "BillBranchName")
                If Not DGV.Columns.Contains(DGV.Columns("FirstPerson")) Then DGV.Columns.Add("FirstPerson", "FirstPerson")
                If Not DGV.Columns.Contains(DGV.Columns("PaymentDesc")) Then DGV.Columns.Add("PaymentDesc", "PaymentDesc")
                If Not DGV.Columns.Contains(DGV.Columns("custcode")) Then DGV.Columns.Add("custcode", "custcode")
                If Not DGV.Columns.Contains(DGV.Columns("BillBookNo")) Then DGV.Columns.Add("BillBookNo", "BillBookNo")
                '-------------------------نوع ردیف در فایل اکسل
                If Not DGV.Columns.Contains(DGV.Columns("Typ")) Then DGV.Columns.Add("Typ", "Typ")
                ' One table is reused for every receipt and is cleared at the top of each pass.
                Dim Dt As New DataTable
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                If ConAlmas.State <> ConnectionState.Open Then ConAlmas.Open()
                ' Each receipt can add up to three rows. For example, cash 500, cheque 0 and
                ' transfer 200 add a Typ 1 row and a Typ 3 row, and Count1 and Count3 each advance
                ' by one.
                For Each IdMobileSanad In CNamKala
                    Dt.Clear()
                    ' The cheque tables are left-joined, so a receipt without a cheque still
                    ' returns a row with null cheque fields. Only Rows(0) is read afterwards.
                    Using Com As New SqlCommand("SELECT Get_Pay_Sanad.IdBox ,Mobile_Get_Pay_Sanad.Id AS IdMobile ,Mobile_Get_Pay_Sanad.D_date AS MobileDate ,Get_Pay_Sanad.Cash AS SanadCash ,Get_Pay_Sanad.Idname AS IdNameSanad ,Get_Pay_Sanad.AllDisc AS AllDiscSanad ,Define_People.Nam AS PeopleName ,Get_Pay_Sanad.MonPayChk AS SanadChek ,Mobile_Chk_Get_Pay.Getdate AS MobileChkDate ,Get_Pay_Sanad.MonPayChk AS SanadChkCash ,Chk_Get_Pay.Shobeh ,Chk_Get_Pay.Number_N ,Chk_Get_Pay.NumChk ,Chk_Get_Pay.N_Bank ,Get_Pay_Sanad.MonHavaleh AS SanadHavaleh ,Get_Pay_Sanad.IdBankHavaleh ,Get_Pay_Sanad.MonHavaleh ,bankHavale = isnull(( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = Get_Pay_Sanad.IdBankHavaleh ), '') ,isnull(Get_Pay_Sanad.DiscCash, '') AS DiscCash ,isnull(Get_Pay_Sanad.DiscChk, '') AS DiscChk ,isnull(Get_Pay_Sanad.DiscHavaleh, '') AS DiscHavaleh FROM Mobile_Get_Pay_Sanad INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad.id = Mobile_Get_Pay_Sanad.IdSanadSystem INNER JOIN Define_People ON Get_Pay_Sanad.Idname = Define_People.ID LEFT JOIN Mobile_Chk_Get_Pay ON Mobile_Chk_Get_Pay.idSanad = Mobile_Get_Pay_Sanad.id LEFT JOIN Chk_Get_Pay ON Chk_Get_Pay.Id = Mobile_Chk_Get_Pay.IdSanadSystem where Mobile_Get_Pay_Sanad.Id = @IdMobileSanad", ConectionBank)
                        Com.Parameters.AddWithValue("@IdMobileSanad", IdMobileSanad)
                        Dt.Load(Com.ExecuteReader)
                    End Using
                    ' An id whose inner joins match nothing produces no grid rows and is skipped
                    ' silently.
                    If Dt.Rows.Count = 0 Then
                        Continue For
                    End If
                    'ولیو گرید 
                    '-----------------------------------------ایجاد سند دریافت از طریق نقد
                    If Dt.Rows(0)("SanadCash") <> 0 Then InsertExiteSanadCash(Dt)
                    '-----------------------------------------ایجاد سند دریافت از طریق چک
                    If Dt.Rows(0)("SanadChek") <> 0 Then InsertExiteSanadChek(Dt)
                    '-----------------------------------------ایجاد سند دریافت از طریق واریزی
                    If Dt.Rows(0)("SanadHavaleh") <> 0 Then InsertExiteSanadHavaleh(Dt)
                    ' The bar advances once per receipt and stops at its maximum instead of
                    ' overflowing.
                    If Pb.Value < Pb.Maximum Then Pb.Value += 1
                Next
                ' The connections are closed before the Excel step, so none stays open while the
                ' save dialog waits for the user.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                If ConAlmas.State <> ConnectionState.Closed Then ConAlmas.Close()
            End Using
            ExportDTToExcel()
        Catch ex As Exception
            ' ConAlmas is disposed by its Using block. Only the shared ConectionBank needs an
            ' explicit close here.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ExportFailed = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmAlmasExitSanad", "ExiteSanad")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a Typ 1 (cash) row. CashCode comes from the box mapping (type 5), the account code
    ''' from the person mapping (type 0), and the row is numbered with Count1.
    ''' </summary>
    Private Function InsertExiteSanadCash(dt As DataTable) As Boolean
        Dim DgvRow As New DataGridViewRow
        DgvRow.CreateCells(DGV)
        DgvRow.Cells(0).Value = Count1
        ' If the box id has no Type 5 mapping row, this call throws and the export stops through
        ' the catch in ExiteSanad.
        DgvRow.Cells(1).Value = GetIdAlmas(5, dt.Rows(0)("IdBox"))
        DgvRow.Cells(2).Value = ""
        DgvRow.Cells(3).Value = dt.Rows(0)("SanadCash")
        DgvRow.Cells(4).Value = dt.Rows(0)("IdMobile")
        DgvRow.Cells(5).Value = dt.Rows(0)("MobileDate")
        DgvRow.Cells(6).Value = "1100100"
        DgvRow.Cells(7).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(8).Value = dt.Rows(0)("DiscCash")
        DgvRow.Cells(9).Value = ""
        DgvRow.Cells(10).Value = ""
        DgvRow.Cells(11).Value = ""
        DgvRow.Cells(12).Value = dt.Rows(0)("PeopleName")
        DgvRow.Cells(13).Value = dt.Rows(0)("AllDiscSanad")
        DgvRow.Cells(14).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(15).Value = ""
        DgvRow.Cells(16).Value = 1
        ' Inserting at RowCount - 1 keeps the grid's last row, which is the new-row line when the
        ' grid allows adding rows, at the bottom.
        DGV.Rows.Insert(DGV.RowCount - 1, DgvRow)
        DGV.Refresh()
        Count1 += 1
        Return True

    End Function

    ''' <summary>
    ''' Builds a Typ 2 (cheque) row numbered with Count2. The cheque number fills the id cell, and
    ''' the cheque's own date fills the date cell instead of the receipt date.
    ''' </summary>
    Private Function InsertExiteSanadChek(dt As DataTable) As Boolean
        Dim DgvRow As New DataGridViewRow
        DgvRow.CreateCells(DGV)
        DgvRow.Cells(0).Value = Count2
        DgvRow.Cells(1).Value = ""
        DgvRow.Cells(2).Value = ""
        DgvRow.Cells(3).Value = dt.Rows(0)("SanadChkCash")  '//////////////////////////////مبلغ چک
        ' These cheque fields come from the left join, so they hold DBNull when the receipt has no
        ' linked cheque record.
        DgvRow.Cells(4).Value = dt.Rows(0)("NumChk")
        DgvRow.Cells(5).Value = dt.Rows(0)("MobileChkDate")
        DgvRow.Cells(6).Value = "1100100"
        DgvRow.Cells(7).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(8).Value = dt.Rows(0)("DiscChk")
        DgvRow.Cells(9).Value = dt.Rows(0)("Number_N")
        DgvRow.Cells(10).Value = dt.Rows(0)("N_Bank")
        DgvRow.Cells(11).Value = dt.Rows(0)("Shobeh")
        DgvRow.Cells(12).Value = dt.Rows(0)("PeopleName")
        DgvRow.Cells(13).Value = dt.Rows(0)("PeopleName")
        DgvRow.Cells(14).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(15).Value = ""
        DgvRow.Cells(16).Value = 2
        DGV.Rows.Insert(DGV.RowCount - 1, DgvRow)
        DGV.Refresh()
        Count2 += 1
        Return True
    End Function

    ''' <summary>
    ''' Builds a Typ 3 (deposit) row numbered with Count3. The bank code is mapped through type 6,
    ''' and the bank name comes from the query's subselect, which gives an empty string when no bank
    ''' matches.
    ''' </summary>
    Private Function InsertExiteSanadHavaleh(dt As DataTable) As Boolean
        Dim DgvRow As New DataGridViewRow
        DgvRow.CreateCells(DGV)
        DgvRow.Cells(0).Value = Count3
        ' DBNull, rather than an empty string, is stored here; the variz branch of ExportDTToExcel
        ' checks for DBNull first and writes DBNull for cells that hold it.
        DgvRow.Cells(1).Value = DBNull.Value
        DgvRow.Cells(2).Value = GetIdAlmas(6, dt.Rows(0)("IdBankHavaleh"))
        DgvRow.Cells(3).Value = dt.Rows(0)("MonHavaleh")
        DgvRow.Cells(4).Value = dt.Rows(0)("IdMobile")
        DgvRow.Cells(5).Value = dt.Rows(0)("MobileDate")
        DgvRow.Cells(6).Value = "1100100"
        DgvRow.Cells(7).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(8).Value = dt.Rows(0)("DiscHavaleh")
        DgvRow.Cells(9).Value = ""
        DgvRow.Cells(10).Value = dt.Rows(0)("bankHavale")
        DgvRow.Cells(11).Value = ""
        DgvRow.Cells(12).Value = dt.Rows(0)("PeopleName")
        DgvRow.Cells(13).Value = dt.Rows(0)("AllDiscSanad")
        DgvRow.Cells(14).Value = GetIdAlmas(0, dt.Rows(0)("IdNameSanad"))
        DgvRow.Cells(15).Value = ""
        DgvRow.Cells(16).Value = 3
        DGV.Rows.Insert(DGV.RowCount - 1, DgvRow)
        DGV.Refresh()
        Count3 += 1
        Return True
    End Function
    ''' <summary>
    ''' Releases the runtime wrapper of an Excel COM object. Errors from the release are swallowed,
    ''' and a full collection is forced in every case.
    ''' </summary>
    Private Sub releaseObject(obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one header row to each of three sheets, then copies every grid row to the sheet for
    ''' its Typ. It saves to the path from SaveFileD and opens the result. Any failure quits Excel
    ''' and sets ExportFailed.
    ''' </summary>
    Public Sub ExportDTToExcel()
        Dim OldCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim MinaXlObj As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim MinaXlWb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            Pb.Value = 0
            Application.DoEvents()
            Dim misValue As Object = System.Reflection.Missing.Value

            ' Excel automation runs under en-US. The Finally restores the caller's culture on
            ' success, on error and on the early Exit Sub below.
            Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ' A cancelled dialog or an empty name ends this export without writing a file.
            If SaveFileD.ShowDialog() <> DialogResult.OK OrElse SaveFileD.FileName = "" Then
                Exit Sub
            End If
            ' Excel is started only after a path is chosen, so cancelling never launches it.
            MinaXlObj = New Microsoft.Office.Interop.Excel.Application
            MinaXlWb = MinaXlObj.Workbooks.Add(misValue)
            ' The three sheets are appended after the workbook's default sheets, which are deleted
            ' by name just before saving.
            Dim CheckSheet As Microsoft.Office.Interop.Excel.Worksheet = MinaXlWb.Sheets.Add(After:=MinaXlWb.Sheets(MinaXlWb.Sheets.Count))

            Dim MoneySheet As Microsoft.Office.Interop.Excel.Worksheet = MinaXlWb.Sheets.Add(After:=MinaXlWb.Sheets(MinaXlWb.Sheets.Count))
            Dim VarizSheet As Microsoft.Office.Interop.Excel.Worksheet = MinaXlWb.Sheets.Add(After:=MinaXlWb.Sheets(MinaXlWb.Sheets.Count))
            Dim XlCellStyle As Microsoft.Office.Interop.Excel.Style = CheckSheet.Application.ActiveWorkbook.Styles.Add("textStyle")
            XlCellStyle.Font.Bold = True
            XlCellStyle.Interior.Color = ColorTranslator.ToOle(Color.White)
            XlCellStyle.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            Dim TitleStyle As Microsoft.Office.Interop.Excel.Style = CheckSheet.Application.ActiveWorkbook.Styles.Add("TitleStyle")
            TitleStyle.Font.Bold = True
            TitleStyle.Interior.Color = ColorTranslator.ToOle(Color.Green)
            TitleStyle.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            TitleStyle.Font.Size = 13
            Dim MyStyle As Microsoft.Office.Interop.Excel.Style = CheckSheet.Application.ActiveWorkbook.Styles.Add("MyStyle")
            ' A to P spans 16 columns, which matches the 16 headers written below.
            CheckSheet("A1: P1").NumberFormat = "@"
            MoneySheet("A1: P1").NumberFormat = "@"
            VarizSheet("A1: P1").NumberFormat = "@"
            MyStyle.Font.Color = ColorTranslator.ToOle(Color.Teal)
            CheckSheet.Cells.ColumnWidth = 20
            MoneySheet.Cells.ColumnWidth = 20
            VarizSheet.Cells.ColumnWidth = 20
            CheckSheet.Name = "check"
            MoneySheet.Name = "naghd"
            VarizSheet.Name = "variz"

            Dim j As Integer
            Dim k As Integer
            ' Count - 2 stops before the last column, so with the 17 columns made in ExiteSanad,
            ' the headers are RowID through BillBookNo and Typ is left out.
            For ColumnHeader As Integer = 0 To DGV.Rows(0).Cells.Count - 2
                CheckSheet.Cells(1, ColumnHeader + 1) = DGV.Columns(ColumnHeader).HeaderText
                CheckSheet.Cells(1, ColumnHeader + 1).Style = "MyStyle"
                j = ColumnHeader
            Next
            For ColumnHeader As Integer = 0 To DGV.Rows(0).Cells.Count - 2
                MoneySheet.Cells(1, ColumnHeader + 1) = DGV.Columns(ColumnHeader).HeaderText
                MoneySheet.Cells(1, ColumnHeader + 1).Style = "MyStyle"
                j = ColumnHeader
            Next
            For ColumnHeader As Integer = 0 To DGV.Rows(0).Cells.Count - 2
                VarizSheet.Cells(1, ColumnHeader + 1) = DGV.Columns(ColumnHeader).HeaderText
                VarizSheet.Cells(1, ColumnHeader + 1).Style = "MyStyle"
                j = ColumnHeader
            Next

            Dim xlEnd As String = CheckSheet.Cells(j, ).Address(RowAbsolute:=False, ColumnAbsolute:=False)
            Dim MyChar As Char
            Dim LstNumb As New List(Of Char)

            Dim Letr As String = ""

            ' Splits the address text into letters and digits. For example, "B15" gives Letr "B"
            ' and the digits '1' and '5'.
            For Each MyChar In xlEnd
                If Char.IsNumber(MyChar) Then
                    LstNumb.Add(MyChar)
                ElseIf Char.IsLetter(MyChar) Then
                    Letr += Convert.ToString(MyChar)
                End If
                Application.DoEvents()
            Next
            xlEnd = Letr

            Dim xlEnd1 As String = CheckSheet.Cells(j, 1).Address(RowAbsolute:=False, ColumnAbsolute:=False)
            Dim Rtiir As Integer = 0
            Dim Ck As Integer = 0
            Dim V As Integer = 0
            Dim T As Integer = 0
            ' Rtiir tracks the grid row being read, while Ck, V and T count the rows already
            ' written to each sheet. Each sheet row is one more than its counter, because row 1
            ' holds the headers.
            For Each Rowe As DataGridViewRow In DGV.Rows
                Rtiir += 1
                ' The grid's trailing new-row line has no Typ value, so it matches none of the
                ' branches and writes nothing.
                If Rowe.Cells("Typ").Value = 1 Then
                    Ck += 1
                    For i As Integer = 1 To DGV.Rows(0).Cells.Count - 1
                        ' Cells 0 to 15 are copied, so Typ is not written. For example, if the
                        ' first cash row is grid row 3, Ck = 1 and it goes to row 2 of the naghd
                        ' sheet.
                        MoneySheet.Cells(Ck + 1, i) = If(String.IsNullOrEmpty(DGV(i - 1, Rtiir - 1).Value), "", DGV(i - 1, Rtiir - 1).Value.ToString())
                        MoneySheet.Cells.NumberFormat = "@"
                        MoneySheet.Cells(Ck + 1, i).ToString()
                        k = i
                    Next
                ElseIf Rowe.Cells("Typ").Value = 2 Then
                    V += 1
                    For i As Integer = 1 To DGV.Rows(0).Cells.Count - 1
                        CheckSheet.Cells(V + 1, i) = If(String.IsNullOrEmpty(DGV(i - 1, Rtiir - 1).Value), "", DGV(i - 1, Rtiir - 1).Value.ToString())
                        CheckSheet.Cells.NumberFormat = "@"
                        CheckSheet.Cells(V + 1, i).ToString()
                        k = i
                    Next
                ElseIf Rowe.Cells("Typ").Value = 3 Then
                    T += 1
                    For i As Integer = 1 To DGV.Rows(0).Cells.Count - 1
                        ' DBNull is passed through unchanged, while other values become text or an
                        ' empty string.
                        VarizSheet.Cells(T + 1, i) = If(DGV(i - 1, Rtiir - 1).Value IsNot DBNull.Value, If(Not String.IsNullOrEmpty(DGV(i - 1, Rtiir - 1).Value), DGV(i - 1, Rtiir - 1).Value.ToString(), ""), DBNull.Value)
                        VarizSheet.Cells.NumberFormat = "@"
                        VarizSheet.Cells(T + 1, i).ToString()
                        k = i
                    Next
                End If
                If Pb.Value < Pb.Maximum Then Pb.Value += 1
            Next

            ' Deletion errors are ignored, so a workbook that lacks any of these default sheet
            ' names is still saved.
            Try
                MinaXlWb.Sheets("Sheet1").Delete()
                MinaXlWb.Sheets("Sheet2").Delete()
                MinaXlWb.Sheets("Sheet3").Delete()
            Catch ex As Exception

            End Try

            ' Excel then closes and its objects are released before the file is opened by the
            ' shell.
            CheckSheet.SaveAs(SaveFileD.FileName)
            MinaXlWb.Close()
            MinaXlObj.Quit()
            releaseObject(MinaXlObj)
            releaseObject(MinaXlWb)
            releaseObject(CheckSheet)

            ' Opens the file only when the chosen name plus ".xlsx" exists. For example, a chosen
            ' "out" saved as "out.xlsx" opens, but a name already ending in .xlsx becomes
            ' "out.xlsx.xlsx", which is not found, so nothing opens.
            Dim NewFile As String = String.Concat(SaveFileD.FileName.ToString(), ".xlsx")
            If IO.File.Exists(NewFile) Then
                Process.Start(NewFile)
            End If
            Application.DoEvents()
            Pb.Value = Pb.Maximum
        Catch ex As Exception
            Try
                ' Cleanup runs inside its own Try, so a failing Close or Quit does not hide the
                ' original error reported below.
                If MinaXlWb IsNot Nothing Then MinaXlWb.Close()
                If MinaXlObj IsNot Nothing Then MinaXlObj.Quit()
            Catch
            End Try
            If MinaXlObj IsNot Nothing Then releaseObject(MinaXlObj)
            ExportFailed = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = OldCulture
        End Try
    End Sub
    ''' <summary>
    ''' The mapping table is loaded only after a usable Almas connection string is set, and the form
    ''' closes without loading it otherwise.
    ''' </summary>
    Private Sub FrmAlmasExitSanad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not SelectAlmasConnection() Then
            Me.Close()
        Else
            FillDtSoftwareInterfaces()
        End If
    End Sub
    ''' <summary>
    ''' Returns True once AlmasConnection holds a string that opened successfully, either built from
    ''' the stored settings or taken from FrmAlmasSetConnection. Any exception returns False.
    ''' </summary>
    Private Function SelectAlmasConnection() As Boolean
        Try
            Dim Dt As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Ordering by Type puts type 7 in row 0 (server in IdZarin, database in IdAlmas) and
            ' type 8 in row 1 (user in IdZarin, password in IdAlmas).
            Using Com As New SqlCommand("Select * From SoftwareInterfaces where type=7 or type=8 order by Type", ConectionBank)
                Dt.Load(Com.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Exactly two settings rows are required. Fewer or more rows skip the stored settings
            ' and go straight to the connection form.
            If Dt.Rows.Count = 2 Then
                If Not TestConnectionAndDatabase("Data Source=" & Dt.Rows(0)("IdZarin").ToString() & ";Initial Catalog=" & Dt.Rows(0)("IdAlmas").ToString() & ";User ID=" & Dt.Rows(1)("IdZarin").ToString() & ";Password=" & Dt.Rows(1)("IdAlmas").ToString() & ";Connection Timeout=30") Then
                    MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد , ابتدا تنظیمات مربوط به اتصال را انجام دهید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The string returned by the form is tested once. If it fails, the method
                    ' returns False and the load closes the form.
                    Using Frm As New FrmAlmasSetConnection
                        Frm.ShowDialog()
                        AlmasConnection = Frm.AlmasConnection
                    End Using
                    If Not TestConnectionAndDatabase(AlmasConnection) Then
                        MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                End If
                Return True
            Else
                MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد , ابتدا تنظیمات مربوط به اتصال را انجام دهید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Using Frm As New FrmAlmasSetConnection
                    Frm.ShowDialog()
                    AlmasConnection = Frm.AlmasConnection
                End Using
                If Not TestConnectionAndDatabase(AlmasConnection) Then
                    MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
                Return True
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Tests a connection string by opening and closing it. On success it stores the string in
    ''' AlmasConnection as a side effect, so callers do not assign it themselves.
    ''' </summary>
    Private Function TestConnectionAndDatabase(ConString As String) As Boolean
        Try
            Dim Con As New SqlConnection(ConString)
            If Con.State <> ConnectionState.Open Then Con.Open()
            If Con.State <> ConnectionState.Closed Then Con.Close()
            ' A string built from the stored settings ends in "Connection Timeout=30", which
            ' becomes "Connection Timeout=0" here. Strings without that text are stored unchanged.
            ConString = ConString.Replace("Timeout=30", "Timeout=0")
            AlmasConnection = ConString
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the IdAlmas code for a local id of the given mapping type. For example, type 5 with
    ''' IdBox 3 filters on Type '5' and IdZarin '3'.
    ''' </summary>
    Private Function GetIdAlmas(type As String, IdZarin As String) As String
        Dim result() As DataRow
        ' Both values are embedded as quoted text in the filter expression, and the integer type
        ' codes passed by callers are converted to strings first.
        result = DtSoftwareInterfaces.Select("Type ='" & type & "' and IdZarin = '" & IdZarin & "' ")
        ' With no matching row, result is empty and indexing it throws. The exception reaches the
        ' catch in ExiteSanad.
        Return (result(0)("IdAlmas"))
    End Function

End Class
