' Opens the record behind a row of the DGV grid when the user double-clicks it, and gives the form
' a few keyboard shortcuts. A double-click on a filled Cln_IdSanad cell opens that voucher in
' Frm_ShowSanad. Any other double-click reads Cln_IdTypeSanad and Cln_AutoId from the current row
' and routes to one of two forms. Type codes 0 to 8 go to ManageFactor and codes 9 to 25 go to
' FrmGetPay, and the target form's controls are filled in first so it opens already narrowed to
' that one record. Each branch builds and shows its form inside its own Try, so an exception there
' goes to GetError instead of escaping the handler. The KeyDown handler reuses btnSave_Click and
' btnShow_Click from elsewhere in the class.
Imports DevComponents.DotNetBar
Partial Public Class FrmConvertSanad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler reads from DGV.CurrentRow rather than e.RowIndex, so it relies on the
    ''' double-click having made the clicked row current. The clicked column picks the route. The
    ''' Cln_IdSanad column opens the linked voucher, and any other column opens the source document
    ''' by its type code.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' The voucher route needs both a click in Cln_IdSanad and a value there. vbNullString is
        ' Nothing, so the test rejects an unset cell as well as a database null. A double-click on
        ' an empty Cln_IdSanad cell therefore falls through to the Else and opens the source
        ' document, the same as a click on any other column. VB's And evaluates both sides of the
        ' condition.
        If e.ColumnIndex = DGV.CurrentRow.Cells("Cln_IdSanad").ColumnIndex And (DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value IsNot vbNullString AndAlso DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value IsNot DBNull.Value) Then
            If e.ColumnIndex = DGV.CurrentRow.Cells("Cln_IdSanad").ColumnIndex Then
                ' An exception in this branch is caught and logged, and the voucher form does
                ' not appear.
                Try
                    ' Using disposes the voucher form once ShowDialog returns, and ShowDialog
                    ' blocks this handler until the user closes it.
                    Using Frm As New Frm_ShowSanad
                        ' The cell's Object value reaches Text through VB's implicit conversion to
                        ' String, so an id of 105 arrives as the text 105.
                        Frm.TxtIdSanadEdit.Text = DGV.Item("Cln_IdSanad", DGV.CurrentRow.Index).Value
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try
            End If
        Else
            ' Cln_IdTypeSanad selects the target form. Codes 0 to 8 open ManageFactor with a
            ' matching CmbFac label, and 9 to 25 open FrmGetPay with a CmbSanad item chosen by
            ' index. Each ElseIf re-reads the cell and compares its Object value to an integer
            ' through late binding. A code with no branch, such as 26, matches nothing and the
            ' double-click does nothing.
            If Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 0 Then
                'فاکتور خرید
                Try
                    ' Fnew is set to False before each ManageFactor instance is created. Anything
                    ' the form reads from it during construction or loading therefore already sees
                    ' False.
                    Fnew = False
                    Dim m As New ManageFactor
                    ' fromConvert, ChkLimit, CmbFac and TxtIdFac are all assigned before the form
                    ' is shown, so its load sees them together. Every invoice branch repeats the
                    ' same four assignments, and only the CmbFac label differs.
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "خرید"
                    ' Cln_AutoId, not Cln_IdSanad, identifies the invoice. For example, a row with
                    ' type 0 and auto id 42 opens ManageFactor with CmbFac set to the type-0 label
                    ' and TxtIdFac holding 42.
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    ' Type 0 opens modally, so the handler waits until the user closes the
                    ' invoice, and the form is disposed right after. If ShowDialog throws, Dispose
                    ' is skipped and the Catch runs.
                    m.ShowDialog()
                    m.Dispose()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 1 Then
                'فاکتور برگشت ار خرید
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "برگشت از خرید"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    ' Types 1 to 6 use Show instead, which returns at once. The handler ends while
                    ' the invoice form stays open, and the user can keep working in this grid. No
                    ' Dispose follows, because disposing here would tear down the form that is
                    ' still on screen.
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 2 Then
                'فاکتور خرید امانی
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "خرید امانی"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 3 Then
                'فاکتور فروش
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "فروش"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 4 Then
                'فاکتور برگشت از فروش
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "برگشت از فروش"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 5 Then
                'فاکتور فروش امانی
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "فروش امانی"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 6 Then
                'فاکتور ضایعات
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "ضایعات"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    ' Type 6 follows the same modeless route as types 1 to 5, differing only in
                    ' the CmbFac label.
                    m.Show()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try


            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 7 Then
                'پیش فاکتور
                Try
                    Fnew = False
                    Dim m As New ManageFactor
                    m.fromConvert = True
                    m.ChkLimit.Checked = True
                    m.CmbFac.Text = "پیش فاکتور"
                    m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                    ' Type 7 returns to the modal pattern of type 0: ShowDialog first, then
                    ' Dispose.
                    m.ShowDialog()
                    m.Dispose()
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 8 Then
                ' فاکتور خدمات
                Try
                    Fnew = False
                    ' Type 8 reaches the same modal result through Using. Using also disposes the
                    ' form when ShowDialog throws, before the Catch logs the error.
                    Using m As New ManageFactor
                        m.fromConvert = True
                        m.ChkLimit.Checked = True
                        m.CmbFac.Text = "خدمات"
                        m.TxtIdFac.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        m.ShowDialog()
                    End Using

                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "DGV_CellDoubleClick()")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 9 Then
                'دریافت بابت
                Try
                    ' From type 9 on, every branch builds a FrmGetPay the same way, and the main
                    ' difference is the CmbSanad item index. The mapping is 9 to item 3, 10 to 4,
                    ' 11 to 0, 12 to 1, 13 to 7, 14 to 6, 15 to 5, 16 to 9, 17 to 11, 18 and 19 to
                    ' 12, 20 and 21 to 8, 22 and 23 to 10, 24 to 2, and 25 to 13.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        ' Items.Item(3) selects by position, so this branch depends on the order
                        ' of CmbSanad's items. Reordering or removing items changes which kind of
                        ' document each type code opens. An index past the end throws, and the
                        ' Catch below logs it.
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(3)
                        ' Type 9 checks ChkSanad, SanadAZ and SanadTA. Unlike branches 10 to 25,
                        ' it does not set SanadAZ and SanadTA Enabled, so they keep whatever
                        ' Enabled state FrmGetPay gives them.
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        ' TxtSanad and TxtSanad2 both receive the same Cln_AutoId. A row with auto
                        ' id 310 sets both boxes to 310, so a from-to pair read from them covers
                        ' that one number.
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        ' btnShow_Click is called directly, with Nothing as sender and event args,
                        ' after every control has been set. The form therefore runs its search
                        ' with these values before it appears. This only works if the button
                        ' handler tolerates null arguments. Moving this call above the assignments
                        ' would make it search with the form's defaults.
                        Frm.btnShow_Click(Nothing, Nothing)
                        ' ShowDialog then displays the already loaded result and blocks until the
                        ' dialog closes. Using disposes the form afterwards.
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    ' Errors from every FrmGetPay branch are logged under the labels FrmMain and
                    ' MNU_GetMoney_Click, not this form and handler. Look under those labels when
                    ' tracing a failure from this grid.
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 10 Then
                'پرداخت بابت
                Try
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(4)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        ' From type 10 on, SanadAZ and SanadTA are explicitly enabled as well as
                        ' checked, so the user can change them in the dialog.
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try

            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 11 Then
                'افتتاحیه دائم
                Try
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        ' Types 11 and 12 take the first two CmbSanad items, 0 and 1. The item
                        ' index does not follow the type code.
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(0)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 12 Then
                'افتتاحیه موقت
                Try
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(1)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 13 Then
                'سایر اسناد
                Try
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        ' Type 13 takes item 7 while type 14 takes item 6. Each index is paired
                        ' with its type code by hand, not computed, so every pairing must be kept
                        ' in step with CmbSanad's item list.
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(7)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 14 Then
                'حواله
                Try

                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(6)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 16 Then
                'هزینه اداری
                Try
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        ' Type 16 takes item 9, skipping over the items that types 20 and 21 and
                        ' types 22 and 23 use.
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(9)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 17 Then
                'بیعانه مشتریان
                Try

                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(11)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 18 Or Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 19 Then
                'هزینه خرید 
                Try

                    ' Codes 18 and 19 share item 12. The condition above uses Or, which evaluates
                    ' both comparisons.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(12)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 20 Or Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 21 Then
                'بیعانه خرید
                Try

                    ' Codes 20 and 21 both select item 8.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(8)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 22 Or Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 23 Then
                'بیعانه فروش
                Try

                    ' Codes 22 and 23 both select item 10.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(10)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 15 Then
                'تخفیفات
                Try

                    ' Type 15 is tested after 22 and 23, out of numeric order. The codes are
                    ' distinct, so the order of the ElseIf tests does not change which branch
                    ' runs.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(5)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 24 Then
                'تنخواه
                Try
                    ' Across the FrmGetPay branches, indexes 0 through 13 are each used exactly
                    ' once. Every CmbSanad item up to index 13 is therefore reachable from some
                    ' type code.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(2)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            ElseIf Me.DGV.CurrentRow.Cells("Cln_IdTypeSanad").Value = 25 Then
                'برگشت از هزینه مصرف 
                Try

                    ' Type 25 uses item 13, the highest index here, so CmbSanad must hold at least
                    ' 14 items for this branch. With fewer items, the Item call throws and the
                    ' Catch logs it.
                    Using Frm As New FrmGetPay
                        Frm.LCal.Text = "-11"
                        Frm.CmbSanad.Text = Frm.CmbSanad.Items.Item(13)
                        Frm.ChkSanad.Checked = True
                        Frm.SanadAZ.Checked = True
                        Frm.SanadTA.Checked = True
                        Frm.SanadAZ.Enabled = True
                        Frm.SanadTA.Enabled = True
                        Frm.TxtSanad.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.TxtSanad2.Text = Me.DGV.Item("Cln_AutoId", Me.DGV.CurrentRow.Index).Value
                        Frm.btnShow_Click(Nothing, Nothing)
                        Frm.ShowDialog()
                    End Using
                Catch ex As Exception
                    GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_GetMoney_Click")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, F2 runs the save handler and F5 runs the show handler. The three Ifs
    ''' are independent, but each KeyCode matches at most one of them. A form's own KeyDown fires
    ''' for keys pressed in a child control only when KeyPreview is on.
    ''' </summary>
    Private Sub FrmConvertSanad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F2 and F5 call the button handlers directly with Nothing arguments rather than clicking
        ' the buttons. They therefore bypass anything tied to the buttons themselves, such as
        ' whether a button is enabled.
        If e.KeyCode = Keys.F2 Then btnSave_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 Then btnShow_Click(Nothing, Nothing)
    End Sub
End Class
