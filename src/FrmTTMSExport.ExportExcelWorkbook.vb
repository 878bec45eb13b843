' Writes four DataTables to one Excel workbook through COM interop, one worksheet per table, then
' saves it to the path chosen in SaveFileD and opens the saved file. The click handler checks the
' purchase and sale checkboxes and the row counts of their grids. It disables the three export
' buttons while ExportExcel_SetDatatableKala runs and re-enables them on success or failure.
' releaseObject frees each COM reference once Excel has quit.
Imports System.IO
Imports System.Globalization
Imports System.Threading
Imports BCS.Business.Classes
Imports Microsoft.Office.Interop

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

#Region "ExportExcel"
    ''' <summary>
    ''' On every sheet, row 1 holds the column captions in the shared header style and the data rows
    ''' start at row 2. The four sheets keep the order of the parameters (DtBuy, DtBackBuy, DtSell,
    ''' DtBackSell).
    ''' </summary>
    Private Sub ExportExcel(ByVal DtBuy As DataTable, ByVal DtBackBuy As DataTable, ByVal DtSell As DataTable, ByVal DtBackSell As DataTable)
        Dim app As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            app = New Microsoft.Office.Interop.Excel.Application()
            Dim ws1 As Microsoft.Office.Interop.Excel.Worksheet
            Dim ws2 As Microsoft.Office.Interop.Excel.Worksheet
            Dim ws3 As Microsoft.Office.Interop.Excel.Worksheet
            Dim ws4 As Microsoft.Office.Interop.Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim i As Integer
            Dim m As Integer
            ' The culture change is made on the calling thread and is not restored, so it stays in
            ' effect after the method returns.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ' Stops on Cancel or when the dialog returns no file name, so no Excel work is done.
            If SaveFileD.ShowDialog = Windows.Forms.DialogResult.Cancel OrElse SaveFileD.FileName = "" Then
                ' Excel is already running by this point, so the cancel path must quit and release
                ' it before leaving.
                app.Quit()
                releaseObject(app)
                Exit Sub
            End If

            wb = app.Workbooks.Add(misValue)
            ' Each Add passes the current last sheet as the After argument, so ws1 to ws4 are
            ' appended in order behind the workbook's default sheet.
            ws1 = wb.Sheets.Add(Type.Missing, wb.Sheets(wb.Sheets.Count), Type.Missing, Type.Missing)
            ws2 = wb.Sheets.Add(Type.Missing, wb.Sheets(wb.Sheets.Count), Type.Missing, Type.Missing)
            ws3 = wb.Sheets.Add(Type.Missing, wb.Sheets(wb.Sheets.Count), Type.Missing, Type.Missing)
            ws4 = wb.Sheets.Add(Type.Missing, wb.Sheets(wb.Sheets.Count), Type.Missing, Type.Missing)
            ' The style is registered on the active workbook, which is the new wb, and cells take
            ' it by its name. Cells outside row 1 keep the default style.
            Dim str As Microsoft.Office.Interop.Excel.Style = ws1.Application.ActiveWorkbook.Styles.Add("MyStyle")
            str.Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            str.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(155, 194, 230))
            str.Font.Bold = True
            str.Font.Size = 12

            ws1.Name = "خرید"
            ' m keeps the last column index from whichever loop ran last with columns. For
            ' example, if DtBackSell has 5 columns, m ends as 4.
            For i = 0 To DtBuy.Columns.Count - 1
                ws1.Cells(1, i + 1) = DtBuy.Columns(i).Caption
                ws1.Cells(1, i + 1).Style = "MyStyle"
                m = i
            Next
            ws2.Name = "برگشت از خرید"
            For i = 0 To DtBackBuy.Columns.Count - 1
                ws2.Cells(1, i + 1) = DtBackBuy.Columns(i).Caption
                ws2.Cells(1, i + 1).Style = "MyStyle"
                m = i
            Next
            ws3.Name = "فروش"
            For i = 0 To DtSell.Columns.Count - 1
                ws3.Cells(1, i + 1) = DtSell.Columns(i).Caption
                ws3.Cells(1, i + 1).Style = "MyStyle"
                m = i
            Next
            ws4.Name = "برگشت از فروش"
            For i = 0 To DtBackSell.Columns.Count - 1
                ws4.Cells(1, i + 1) = DtBackSell.Columns(i).Caption
                ws4.Cells(1, i + 1).Style = "MyStyle"
                m = i
            Next

            Dim AddressCellPhoto As String = ws1.Cells(m, Type.Missing).Address(RowAbsolute:=False, ColumnAbsolute:=False)
            Dim AddressCol As New List(Of Char)
            Dim AddressRows As New List(Of Char)
            Dim Address As String = ""
            For Each Chr As Char In AddressCellPhoto
                If Char.IsNumber(Chr) Then
                    AddressRows.Add(Chr)
                ElseIf Char.IsLetter(Chr) Then
                    Address += Convert.ToString(Chr)
                End If
                Application.DoEvents()
            Next
            AddressCellPhoto = Address

            Dim AddressRowPhoto As String = ws1.Cells(m, 1).Address(RowAbsolute:=False, ColumnAbsolute:=False)


            ' rec is the sheet row offset and col is the zero-based DataTable row index. For the
            ' third DataRow, rec is 3, so it is written to sheet row 4, and col is 2.
            Dim rec As Integer = 0
            Dim col As Integer = 0

            'buy
            For Each r As DataRow In DtBuy.Rows
                rec += 1
                For Columns As Integer = 1 To DtBuy.Columns.Count
                    ' Excel columns are 1-based and DataTable columns are 0-based, hence Columns -
                    ' 1. Each cell costs one COM call, so 100 rows by 14 columns is 1400 calls.
                    ws1.Cells(rec + 1, Columns) = DtBuy.Rows(col)(Columns - 1)
                Next
                col += 1
            Next

            rec = 0
            col = 0
            'backbuy
            For Each r As DataRow In DtBackBuy.Rows
                rec += 1
                For Columns As Integer = 1 To DtBackBuy.Columns.Count
                    ws2.Cells(rec + 1, Columns) = DtBackBuy.Rows(col)(Columns - 1)
                Next
                col += 1
            Next

            rec = 0
            col = 0
            'sell
            For Each r As DataRow In DtSell.Rows
                rec += 1
                For Columns As Integer = 1 To DtSell.Columns.Count
                    ws3.Cells(rec + 1, Columns) = DtSell.Rows(col)(Columns - 1)
                Next
                col += 1
            Next

            rec = 0
            col = 0
            'backsell
            For Each r As DataRow In DtBackSell.Rows
                rec += 1
                For Columns As Integer = 1 To DtBackSell.Columns.Count
                    ws4.Cells(rec + 1, Columns) = DtBackSell.Rows(col)(Columns - 1)
                Next
                col += 1
            Next

            ' Only columns A to N on the first sheet and A to Q on the others are auto-fitted. Any
            ' columns beyond those keep their default width.
            ws1.Range("A1:N1").EntireColumn.AutoFit()
            ws2.Range("A1:Q1").EntireColumn.AutoFit()
            ws3.Range("A1:Q1").EntireColumn.AutoFit()
            ws4.Range("A1:Q1").EntireColumn.AutoFit()
            ' The sheet is looked up by the literal name "Sheet1". If no sheet has that name, the
            ' lookup throws and control passes to the Catch block.
            wb.Sheets("Sheet1").Delete()

            ' Calling SaveAs on a worksheet saves the whole workbook to the dialog path, with no
            ' explicit file format argument.
            ws1.SaveAs(SaveFileD.FileName)
            wb.Close()
            app.Quit()
            releaseObject(app)
            releaseObject(wb)
            releaseObject(ws1)
            ' The file is opened through its shell association only when a file exists at the
            ' chosen name with ".xlsx" appended.
            Dim Address11 As String = SaveFileD.FileName.ToString + ".xlsx"
            If File.Exists(Address11) = True Then
                Process.Start(Address11)
            End If
        Catch ex As Exception
            ' On failure the workbook is closed without saving. Each cleanup call sits in its own
            ' Try, so one failing COM call does not stop the releases that follow. The error is
            ' then logged.
            If wb IsNot Nothing Then
                Try
                    wb.Close(False)
                Catch
                End Try
                releaseObject(wb)
            End If
            If app IsNot Nothing Then
                Try
                    app.Quit()
                Catch
                End Try
                releaseObject(app)
            End If
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmTTMSExport", "ExportExcel")
        End Try
    End Sub
    ''' <summary>
    ''' ReleaseComObject decrements the runtime wrapper's reference count. GC.Collect runs in
    ''' Finally, so a collection is forced even when the release throws.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End Region
    Private Sub BtnExcelExportKala_Click(sender As Object, e As EventArgs) Handles BtnExcelExportKala.Click
        Try

            ' At least one of the purchase or sale modes must be selected before anything is
            ' exported.
            If ChkBuy.Checked = False And ChkSel.Checked = False Then
                MessageBox.Show("هیچ یک از حالت های خرید و فروش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            If ChkBuy.Checked = True Then
                ' Blocks the export only when both the grid and its returns grid are empty; rows
                ' in either one are enough to continue.
                If DGVBuy.RowCount = 0 And DGVBackBuy.RowCount = 0 Then
                    MessageBox.Show("هیچ فاکتوری در وضعیت های خرید و برگشت از خرید جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If

            If ChkSel.Checked = True Then
                If DGVSel.RowCount = 0 And DGVBackSel.RowCount = 0 Then
                    MessageBox.Show("هیچ فاکتوری در وضعیت های فروش و برگشت از فروش جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If

            ' The buttons stay disabled only for the duration of the export call, so repeated
            ' clicks cannot start a second export while one is running.
            BtnExport.Enabled = False
            BtnExcelExport.Enabled = False
            BtnExcelExportKala.Enabled = False


            ExportExcel_SetDatatableKala()

            BtnExport.Enabled = True
            BtnExcelExport.Enabled = True
            BtnExcelExportKala.Enabled = True

        Catch ex As Exception
            ' Re-enables the same three buttons on the error path, so a failed export does not
            ' leave them disabled.
            BtnExcelExport.Enabled = True
            BtnExport.Enabled = True
            BtnExcelExportKala.Enabled = True
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmTTMSExport", "BtnExcelExportKala_Click")
        End Try
    End Sub
End Class
