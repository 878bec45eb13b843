Imports System.Data.SqlClient
Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decrypts the store's connection settings from the given view into shared
    ''' BOL.StoreObjectProperties fields and returns True only when every one of them is found.
    ''' FrmStoreOrder_Shown loads nothing when this returns False. The view needs ObjName and
    ''' ObjValue columns and a writable DESCryptObjName column.
    ''' </summary>
    Private Function SetData(ByVal Dv As DataView) As Boolean
        Try
#Region "   Select Store Setting"

            ' An empty view returns False without touching the shared settings.
            If Dv.Count > 0 Then
                Dim StrDESCryptObjName As String = ""
                ' One provider holds the key and IV from Security, and a fresh decryptor is
                ' created for each StringDecrypt call below.
                Dim dtDESCryptObjName As New System.Security.Cryptography.DESCryptoServiceProvider()
                Dim str As New Security
                dtDESCryptObjName.IV = str.Kiv
                dtDESCryptObjName.Key = str.Kkey

                ' The names are decrypted into DESCryptObjName first, so the RowFilter calls below
                ' can match plain setting names.
                For Each row As DataRowView In Dv
                    row("DESCryptObjName") = str.StringDecrypt(row("ObjName"), dtDESCryptObjName.CreateDecryptor())
                Next

                ' Each filter leaves its match at Dv(0). A missing setting makes Dv(0) throw, and
                ' the catch then returns False, but the settings assigned before it keep their
                ' values. The last filter stays on the view.
                Dv.RowFilter = "DESCryptObjName='WebSiteAddress'"
                BOL.StoreObjectProperties.SiteName = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())
                Dv.RowFilter = "DESCryptObjName='WebSiteProtocol'"
                BOL.StoreObjectProperties.SiteProtocol = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Dv.RowFilter = "DESCryptObjName='WoocommerceUser'"
                BOL.StoreObjectProperties.WoUser = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Dv.RowFilter = "DESCryptObjName='WoocommercePass'"
                BOL.StoreObjectProperties.WoPass = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Dv.RowFilter = "DESCryptObjName='WoocommerceVer'"
                BOL.StoreObjectProperties.WoVer = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Dv.RowFilter = "DESCryptObjName='WordpressUser'"
                BOL.StoreObjectProperties.WpUser = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Dv.RowFilter = "DESCryptObjName='WordpressPass'"
                BOL.StoreObjectProperties.WpPass = str.StringDecrypt(Dv(0)("ObjValue"), dtDESCryptObjName.CreateDecryptor())

                Return True
            Else
                Return False
            End If
#End Region

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "SetData")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the PriceUnit flag, which is False when the table has no row or the query fails.
    ''' SetDataview multiplies amounts by 10 when the flag is set, and the flag is also passed to
    ''' FrmStoreShowOrder.
    ''' </summary>
    Private Sub GetStoreSetting()
        Try
            Dim dt As New DataTable
            ' isnull turns a NULL column into 0, so that case also reads as False.
            Using data As New SqlDataAdapter("Select TOP 1 isnull(PriceUnit,0) as PriceUnit FROM StoreSetting", DataSource)
                data.Fill(dt)
            End Using
            If dt.Rows.Count > 0 Then
                PriceUnit = dt.Rows(0)("PriceUnit")
            Else
                PriceUnit = False
            End If

            dt.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "GetStoreSetting")
            PriceUnit = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the filtered orders. The values are added by position, so their order
    ''' must match the grid's column order. Each row looks the customer up in DtCustomerSync, so
    ''' GetCustomerSync must have filled it first.
    ''' </summary>
    Private Sub SetDataview(ByVal OrderList As IEnumerable(Of BOL.StoreObjectProperties.OrderProperties))
        Try
            DGV.Rows.Clear()
            For Each Order As BOL.StoreObjectProperties.OrderProperties In OrderList
                ' Amounts are scaled by PriceUnit: a total of "1500" shows as 15000 when the flag
                ' is set and 1500 otherwise. The 14th value is the status code from
                ' GetIdCustomerLordabex. A null date_created throws here, and the catch logs it,
                ' leaving the rows added so far.
                DGV.Rows.Add(Order.id,
                             MiladiToShamsi(Order.date_created.Value.ToShortDateString),
                             GetNameCustomerLordabex(Order.customer_id, Order.billing.phone),
                             Order.billing.first_name & " - " & Order.billing.last_name,
                             CDbl(Order.total) * (If(PriceUnit, 10, 1)),
                             CDbl(Order.discount_total) * (If(PriceUnit, 10, 1)),
                             Order.payment_method_title,
                             Order.billing.phone,
                             Order.billing.city & If(String.IsNullOrEmpty(Order.billing.address_1), "", "_" & Order.billing.address_1) & If(String.IsNullOrEmpty(Order.billing.address_2), "", "_" & Order.billing.address_2),
                             Order.customer_note,
                             GetStatus(Order.status),
                             Order.status,
                             Order.customer_id,
                             GetIdCustomerLordabex(Order.customer_id, Order.billing.phone),
                             Order.payment_method_title)

            Next
            ' Totals are recomputed from the rows just added, so they reflect only what the grid
            ' shows.
            GetSumOrderMon()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "SetDataview")
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the amount and discount columns of every grid row and writes the two sums into the
    ''' total boxes.
    ''' </summary>
    Private Sub GetSumOrderMon()
        Try
            Dim Mon As Decimal = 0
            Dim MonDiscount As Decimal = 0
            For Each row As DataGridViewRow In DGV.Rows
                Mon += CDec(row.Cells("ClmAmount").Value)
                MonDiscount += CDec(row.Cells("ClnDiscount").Value)
            Next
            ' The "###,###" format prints nothing for zero: 1234567 gives "1,234,567", but 0 gives
            ' "", which the next two lines replace with 0.
            TxtMonOrder.Text = Format(Mon, "###,###")
            TxtDiscountOrder.Text = Format(MonDiscount, "###,###")

            If String.IsNullOrEmpty(TxtMonOrder.Text) Then TxtMonOrder.Text = 0
            If String.IsNullOrEmpty(TxtDiscountOrder.Text) Then TxtDiscountOrder.Text = 0

        Catch ex As Exception
            ' A cell that cannot convert to Decimal resets both totals to 0 instead of showing a
            ' partial sum.
            TxtMonOrder.Text = 0
            TxtDiscountOrder.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Turns a raw order status into display text. The bslm codes share the labels of processing,
    ''' completed and cancelled, and unknown codes are shown unchanged.
    ''' </summary>
    Private Function GetStatus(ByVal _status As String) As String
        Select Case _status
            Case "pending"
                Return "در انتظار پرداخت"
            Case "processing"
                Return "در حال انجام"
            Case "on-hold"
                Return "در انتظار بررسی"
            Case "completed"
                Return "تکمیل شده"
            Case "cancelled"
                Return "لغو شده"
            Case "refunded"
                Return "مسترد شده"
            Case "failed"
                Return "ناموفق"
            Case "bslm-wait-vendor"
                Return "در حال انجام"
            Case "bslm-preparation"
                Return "در حال انجام"
            Case "bslm-shipping"
                Return "در حال انجام"
            Case "bslm-completed"
                Return "تکمیل شده"
            Case "bslm-rejected"
                Return "لغو شده"
            Case Else
                Return _status
        End Select
    End Function

    ''' <summary>
    ''' Folds raw statuses onto the Id values of FillCmbStat, so BtnShow_Click can filter by combo
    ''' value. The three bslm in-progress stages count as processing and bslm-completed as
    ''' completed, while bslm-rejected and unknown codes pass through unchanged.
    ''' </summary>
    Private Function ChangeToStandardStatus(ByVal _status As String) As String
        Select Case _status
            Case "pending"
                Return "pending"
            Case "processing"
                Return "processing"
            Case "on-hold"
                Return "on-hold"
            Case "completed"
                Return "completed"
            Case "cancelled"
                Return "cancelled"
            Case "refunded"
                Return "refunded"
            Case "failed"
                Return "failed"
            Case "bslm-wait-vendor"
                Return "processing"
            Case "bslm-preparation"
                Return "processing"
            Case "bslm-shipping"
                Return "processing"
            Case "bslm-completed"
                Return "completed"
            Case "bslm-rejected"
                Return "bslm-rejected"
            Case Else
                Return _status
        End Select
    End Function

    ''' <summary>
    ''' Builds the status combo from a fixed table. Its Id column is the value BtnShow_Click
    ''' compares with ChangeToStandardStatus. FrmStoreOrder_Shown calls this before setting
    ''' SelectedIndex 1, which selects the second row.
    ''' </summary>
    Private Sub FillCmbStat()
        Try
            Dim dt As New DataTable
            dt.Columns.Add("Id", GetType(String))
            dt.Columns.Add("Nam", GetType(String))

            dt.Rows.Add("pending", "در انتظار پرداخت")
            dt.Rows.Add("processing", "در حال انجام")
            dt.Rows.Add("On-hold", "در انتظار بررسی")
            dt.Rows.Add("completed", "تکمیل شده")
            dt.Rows.Add("cancelled", "لغو شده")
            dt.Rows.Add("refunded", "مسترد شده")
            dt.Rows.Add("failed", "ناموفق")
            CmbStat.DataSource = dt
            CmbStat.ValueMember = "Id"
            CmbStat.DisplayMember = "Nam"

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "FillCmbStat")
        End Try
    End Sub


    ''' <summary>
    ''' Checking resets both dates to GetDate(0) and records them as LastDate1 and LastDate2, so the
    ''' next BtnShow_Click filters the cached list instead of fetching. Unchecking blanks both
    ''' texts. They then differ from the recorded dates, so the next BtnShow_Click fetches again
    ''' with ChkDate off.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked Then
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate1.Focus()

            LastDate1 = FarsiDate1.ThisText
            LastDate2 = FarsiDate2.ThisText
        Else
            FarsiDate1.ThisText = ""
            FarsiDate2.ThisText = ""
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the combo text, which turns off the status condition in BtnShow_Click. In
    ''' either case the list is filtered again.
    ''' </summary>
    Private Sub ChkStat_CheckedChanged(sender As Object, e As EventArgs) Handles ChkStat.CheckedChanged
        If ChkStat.Checked Then
            GrbStat.Enabled = True
            CmbStat.Enabled = True
        Else
            GrbStat.Enabled = False
            CmbStat.Enabled = False
            CmbStat.ResetText()
        End If
        BtnShow_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the radio being cleared, so the refresh runs only when this
    ''' one becomes selected.
    ''' </summary>
    Private Sub RdoAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAll.CheckedChanged
        If RdoAll.Checked Then
            BtnShow_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The box is cleared on every switch, so the order-number condition stays off until a number
    ''' is typed.
    ''' </summary>
    Private Sub RdoOrderNumber_CheckedChanged(sender As Object, e As EventArgs) Handles RdoOrderNumber.CheckedChanged
        TxtOrderNumber.Visible = RdoOrderNumber.Checked
        LblOrderNumber.Visible = RdoOrderNumber.Checked

        TxtOrderNumber.Text = ""

        If RdoOrderNumber.Checked Then TxtOrderNumber.Focus()
    End Sub

    ''' <summary>
    ''' Both the name and the id are cleared, and BtnShow_Click skips the customer condition while
    ''' TxtIdPeople is empty.
    ''' </summary>
    Private Sub RdoPeople_CheckedChanged(sender As Object, e As EventArgs) Handles RdoPeople.CheckedChanged
        TxtPeople.Visible = RdoPeople.Checked
        LblPeople.Visible = RdoPeople.Checked

        TxtPeople.Text = ""
        TxtIdPeople.Text = ""

        If RdoPeople.Checked Then TxtPeople.Focus()
    End Sub

    Private Sub RdoClearing_CheckedChanged(sender As Object, e As EventArgs) Handles RdoClearing.CheckedChanged
        CmbClearing.Visible = RdoClearing.Checked
        LblClearing.Visible = RdoClearing.Checked
    End Sub

    Private Sub TxtOrderNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtOrderNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnShow_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only characters that Char.IsNumber accepts, plus backspace and tab, reach the box.
    ''' </summary>
    Private Sub TxtOrderNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOrderNumber.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then e.Handled = True
        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
    End Sub

    ''' <summary>
    ''' Loads DtCustomerSync, which the three lookups below share. The first part of the query gives
    ''' one row per linked customer with empty phones. The second part gives every person with
    ''' IdCustomerWp 0 and their phones, so a linked person appears twice. A failure here closes the
    ''' form.
    ''' </summary>
    Private Sub GetCustomerSync()
        Try
            DtCustomerSync.Clear()
            Using data As New SqlDataAdapter("Select IdCustomerWp,IdCustomerLordabex,Nam ,Tell1='',Tell2='' FROM StoreCustomerSync INNER JOIN Define_People ON Define_People.ID = IdCustomerLordabex union All SELECT 0 ,Id ,Nam ,Tell1 ,Tell2 FROM Define_People", DataSource)
                data.Fill(DtCustomerSync)
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "GetCustomerSync")
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the local person id for an order's customer, or a code: 0 when a customer with a
    ''' non-zero id has no link, -2 when a guest's phone matches nobody, and -1 on any error. These
    ''' are the values the row colours and the confirm handler test.
    ''' </summary>
    Private Function GetIdCustomerLordabex(ByVal IdCustomerWp As Integer, ByVal Tell As String) As Integer
        Try
            If IdCustomerWp = 0 Then
                ' Guests are matched by phone against Tell1 or Tell2. Quotes are doubled so that a
                ' phone value cannot break the filter expression.
                DtCustomerSync.DefaultView.RowFilter = "Tell1='" & Replace(Tell, "'", "''") & "' Or Tell2='" & Replace(Tell, "'", "''") & "'"
                If DtCustomerSync.DefaultView.Count <> 0 Then
                    ' Sorting by IdCustomerWp descending puts a linked row first when several rows
                    ' match. This Sort stays on the shared view for later lookups.
                    DtCustomerSync.DefaultView.Sort = "IdCustomerWp Desc"
                    Return DtCustomerSync.DefaultView(0)("IdCustomerLordabex")
                Else
                    Return -2
                End If
            Else
                ' Customers with a non-zero id are matched only through their link rows, because
                ' every other row has IdCustomerWp 0.
                DtCustomerSync.DefaultView.RowFilter = "IdCustomerWp=" & IdCustomerWp
                If DtCustomerSync.DefaultView.Count <> 0 Then
                    Return DtCustomerSync.DefaultView(0)("IdCustomerLordabex")
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Runs the same lookup as GetIdCustomerLordabex but returns the person's name, or an empty
    ''' string for every no-match or error case.
    ''' </summary>
    Private Function GetNameCustomerLordabex(ByVal IdCustomerWp As Integer, ByVal Tell As String) As String
        Try
            If IdCustomerWp = 0 Then
                DtCustomerSync.DefaultView.RowFilter = "Tell1='" & Replace(Tell, "'", "''") & "' Or Tell2='" & Replace(Tell, "'", "''") & "'"
                If DtCustomerSync.DefaultView.Count <> 0 Then
                    DtCustomerSync.DefaultView.Sort = "IdCustomerWp Desc"
                    Return DtCustomerSync.DefaultView(0)("Nam")
                Else
                    Return ""
                End If
            Else
                DtCustomerSync.DefaultView.RowFilter = "IdCustomerWp=" & IdCustomerWp
                If DtCustomerSync.DefaultView.Count <> 0 Then
                    Return DtCustomerSync.DefaultView(0)("Nam")
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Looks up the store customer id for a local person id, returning -1 when there is none. A
    ''' linked person has a link row and a row with 0, and which comes first follows the view's
    ''' current Sort, which the phone lookups leave at IdCustomerWp descending. With -1, the
    ''' customer filter in BtnShow_Click keeps only orders whose customer_id is -1.
    ''' </summary>
    Private Function GetIdCustomerWp(ByVal IdCustomerCyvovo As Integer) As Integer
        Try
            DtCustomerSync.DefaultView.RowFilter = "IdCustomerLordabex=" & IdCustomerCyvovo

            If DtCustomerSync.DefaultView.Count <> 0 Then
                Return DtCustomerSync.DefaultView(0)("IdCustomerWp")
            Else
                Return -1
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' After each row is painted, draws its row number at the right edge and colours cells by
    ''' status.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' At 1000 rows or more, the number is drawn 15 pixels further left so wider numbers fit.
        If DGV.RowCount < 1000 Then
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("ردیف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6.0!)
                e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, (e.RowBounds.Location.X + DGV.Size.Width) - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("ردیف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6.0!)
                e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, (e.RowBounds.Location.X + DGV.Size.Width) - 55, e.RowBounds.Location.Y)
            End Using
        End If
        Try
            ' ClnId is coloured by status code: -2 for a guest with no phone match, 0 for an
            ' unlinked customer, -1 for a lookup error. Linked rows keep the default colour.
            If DGV.Rows(e.RowIndex).Cells("ClnCustomerStat").Value = -2 Then
                DGV.Rows(e.RowIndex).Cells("ClnId").Style.BackColor = Color.Chocolate
            ElseIf DGV.Rows(e.RowIndex).Cells("ClnCustomerStat").Value = 0 Then
                DGV.Rows(e.RowIndex).Cells("ClnId").Style.BackColor = Color.CadetBlue
            ElseIf DGV.Rows(e.RowIndex).Cells("ClnCustomerStat").Value = -1 Then
                DGV.Rows(e.RowIndex).Cells("ClnId").Style.BackColor = Color.Olive
            End If

            ' The raw status column decides the green mark, so both completed codes get it.
            If DGV.Rows(e.RowIndex).Cells("ClnState1").Value = "completed" Or DGV.Rows(e.RowIndex).Cells("ClnState1").Value = "bslm-completed" Then
                DGV.Rows(e.RowIndex).Cells("ClnState").Style.BackColor = Color.Green
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtPeople_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPeople.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnShow_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Any typed character opens the people list seeded with that character and is then swallowed.
    ''' The choice is read from Tmp_Namkala and IdKala after the dialog closes, and an empty choice
    ''' clears both filter fields.
    ''' </summary>
    Private Sub TxtPeople_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeople.KeyPress
        Try
            ' Enter is left to TxtPeople_KeyDown, which refreshes the list.
            If e.KeyChar = ChrW(Keys.Return) Then
                Exit Sub
            End If
            Using frm As New People_List()
                frm.TxtSearch.Text = e.KeyChar
                frm.BtnNewP.Enabled = True
                frm.ShowDialog()
                frm.Dispose()
            End Using
            e.Handled = True
            TxtPeople.Focus()
            If Tmp_Namkala <> "" Then
                TxtPeople.Text = Tmp_Namkala
                TxtIdPeople.Text = IdKala
                BtnShow_Click(Nothing, Nothing)
            Else
                TxtPeople.Text = ""
                TxtIdPeople.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "TxtPeople_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the line items of the selected order from the cached OrderList, together with the
    ''' current PriceUnit. ElementAt(0) throws if the row's id is no longer in the list, and the
    ''' catch logs it.
    ''' </summary>
    Private Sub Btn_Showfactor_Click(sender As Object, e As EventArgs) Handles BtnShowOrder.Click
        Try
            If DGV.CurrentRow Is Nothing Then
                System.Windows.Forms.MessageBox.Show("سطری برای نمایش ریز سفارش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If
            Using Frm As New FrmStoreShowOrder()
                Dim frmorder As BOL.StoreObjectProperties.OrderProperties = OrderList.Where(Function(x) x.id = DGV.CurrentRow.Cells("ClnId").Value).ElementAt(0)
                Frm.Order = frmorder.line_items
                Frm.PriceUnit = PriceUnit
                Frm.ShowDialog()
                Frm.Dispose()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreOrder", "Btn_Showfactor_Click")
        End Try
    End Sub
End Class
