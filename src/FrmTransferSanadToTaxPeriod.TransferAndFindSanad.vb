' Transfers selected documents from the current period's database into a destination tax-period
' database, and runs the form's grids and date filters. The transfer button walks the selected
' rows of DGVCurrent and uses CntSanad to reject documents already recorded in
' TransferListToTaxPeriod for this destination and IP. In copy mode it then uses FindSanad_Maghsad
' to detect the same or a linked document already in the destination, runs type-specific
' dependency checks, and hands each row to an insert method chosen by its numeric document type.
' Failures are collected in DTError_Transfer and do not stop the loop. The lookups share
' connections held in PublicFunction, opening them when needed and closing them after each query.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports pcpos
Imports Janus.Windows.GridEX
Imports System.Net
Imports FarsiLibrary.Utils
Imports System.Runtime.InteropServices
Imports System.Data.Common
Imports CrystalDecisions.Shared
Imports System.Math
Imports SadrLabelScale
Imports Newtonsoft.Json
Imports System.Net.Http
Imports CrystalDecisions.CrystalReports.Engine
Imports Kavenegar
Imports SSP1126.PcPos
Imports BCSApi
Imports WordPressPCL
Imports ConvertWindowsPersianToDos
Imports System.Web.Services.Protocols
Imports TtacLib
Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints a 1-based row number at the right edge of each DGVCurrent row, so RowIndex 0 shows
    ''' "1", and redraws the header label at y 6. From 1000 rows on, the number starts 55 pixels
    ''' from the right edge instead of 40, which moves it 15 pixels further left.
    ''' </summary>
    Private Sub DGVCurrent_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVCurrent.RowPostPaint
        If DGVCurrent.RowCount < 1000 Then
            ' A brush is created and disposed for every painted row, and the header label is
            ' redrawn on each row paint at the same fixed position.
            Using TextColourBursh = New SolidBrush(DGVCurrent.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVCurrent.DefaultCellStyle.Font, TextColourBursh, DGVCurrent.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVCurrent.DefaultCellStyle.Font, TextColourBursh, e.RowBounds.Location.X + DGVCurrent.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using TextColourBursh = New SolidBrush(DGVCurrent.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVCurrent.DefaultCellStyle.Font, TextColourBursh, DGVCurrent.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVCurrent.DefaultCellStyle.Font, TextColourBursh, e.RowBounds.Location.X + DGVCurrent.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Gives DGVTransfer the same numbering as DGVCurrent, with DGVTransfer's own row count
    ''' deciding between the 40 and 55 pixel offsets.
    ''' </summary>
    Private Sub DGVTransfer_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVTransfer.RowPostPaint
        If DGVTransfer.RowCount < 1000 Then
            Using TextColourBursh = New SolidBrush(DGVTransfer.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVTransfer.DefaultCellStyle.Font, TextColourBursh, DGVTransfer.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVTransfer.DefaultCellStyle.Font, TextColourBursh, e.RowBounds.Location.X + DGVTransfer.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using TextColourBursh = New SolidBrush(DGVTransfer.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVTransfer.DefaultCellStyle.Font, TextColourBursh, DGVTransfer.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVTransfer.DefaultCellStyle.Font, TextColourBursh, e.RowBounds.Location.X + DGVTransfer.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Switches the whole date filter on or off. Unchecking also clears ChkAzDate and ChkTaDate,
    ''' which raises their CheckedChanged handlers and can therefore call RefreshBank.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        CmboListMon.Enabled = ChkDate.Checked
        ChkAzDate.Enabled = ChkDate.Checked
        ChkTaDate.Enabled = ChkDate.Checked
        ' The pickers are only disabled here. Enabling them is left to the from/to checkboxes or
        ' the month combo, so checking ChkDate alone leaves them disabled.
        If Not ChkDate.Checked Then
            FarsiDate1.Enabled = ChkDate.Checked
            FarsiDate2.Enabled = ChkDate.Checked
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the range with the first and last day of the chosen month, passing the combo's
    ''' SelectedIndex to PublicFunction.GetStartDateMonth and GetEndDateMonth.
    ''' </summary>
    Private Sub CmboListMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmboListMon.SelectedIndexChanged
        Try
            ' When the boxes change, their handlers run at once and may call RefreshBank before
            ' the two dates below are assigned.
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True
            FarsiDate1.Enabled = True
            FarsiDate2.Enabled = True
            ' Any exception in this handler, for example from the month lookups, is caught and
            ' ignored. The pickers then stay enabled with whatever text they already held.
            FarsiDate1.ThisText = PublicFunction.GetStartDateMonth(CmboListMon.SelectedIndex)
            FarsiDate2.ThisText = PublicFunction.GetEndDateMonth(CmboListMon.SelectedIndex)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' FarsiDate1 follows its checkbox. RefreshBank runs only while FirstLoad is True, so changes
    ''' made while it is False never query.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        FarsiDate1.Enabled = ChkAzDate.Checked
        If FirstLoad = True Then
            RefreshBank()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the from-date handler for FarsiDate2, with the same FirstLoad gate.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        FarsiDate2.Enabled = ChkTaDate.Checked
        If FirstLoad = True Then
            RefreshBank()
        End If
    End Sub
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        RefreshBank()
    End Sub
    ''' <summary>
    ''' Returns a nonzero id when the document itself, or a document linked to it, blocks a
    ''' copy-mode transfer. First it looks for PrimIdSanad in DBNameNewPeriod.dbo.TableName; if
    ''' found, the same id comes back and the caller reports a duplicate. Otherwise, for types 1, 4,
    ''' 10, 11 and 12 it returns the linked document's id when that document exists in the
    ''' destination with no transfer record. In every other case it returns 0.
    ''' </summary>
    Private Function FindSanad_Maghsad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer, ByVal CurrentipCnt As String, ByVal TableName As String)
        Dim monadi_IdSanad As Long = 0
        Try
            ' TypeSanad arrives as a string and is converted to a number for these comparisons, so
            ' "3" selects IdFactor, "26" IdManualSanad and "13" Id. A non-numeric value throws and
            ' reaches the catch block.
            Dim NameSp As String = If(TypeSanad < 9 Or TypeSanad = 27 Or TypeSanad = 28 Or TypeSanad = 29, " IdFactor", If(TypeSanad = 26, " IdManualSanad", " Id"))
            ' The shared destination connection is opened only if it is not already open, and is
            ' closed again before returning.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            ' Database and table names cannot be SQL parameters, so they are concatenated into the
            ' text. For type 26, only rows with Insert_type 0 count as an existing copy.
            Using Primery_sanad = New SqlCommand("Select " + NameSp + " from  " + DBNameNewPeriod + ".dbo." + TableName + " where " + NameSp + "=" & PrimIdSanad & If(TypeSanad = 26, " and Insert_type=0 ", ""), PublicFunction.NewConectionBankToTax)
                ' When no row matches, ExecuteScalar returns Nothing, and assigning it to the Long
                ' gives 0.
                monadi_IdSanad = Primery_sanad.ExecuteScalar()
            End Using
            ' Linked documents are searched only when the document itself is absent from the
            ' destination.
            If monadi_IdSanad = 0 Then
                If TypeSanad = 1 Or TypeSanad = 4 Then
                    ' Type 1 reads IdFacBuy from ListFactorBackBuy and type 4 reads IdFacSell from
                    ' ListFactorBackSell, both from the connection's default database. The linked
                    ' invoice id comes back only if it is in the destination's ListFactorBuy or
                    ' ListFactorSell and has no transfer record of type 0 or type 3. A null or
                    ' zero @NewId skips the IF body, so no row returns and the result is 0.
                    Using MonadiSanad = New SqlCommand(If(TypeSanad = 1, "DECLARE @NewId INT; SELECT @NewId = IdFacBuy FROM ListFactorBackBuy WHERE IdFactor=" & PrimIdSanad &
                                                          " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN SELECT IdFactor FROM " & DBNameNewPeriod & ".dbo.ListFactorBuy Listone WHERE Listone.IdFactor = @NewId" &
                                                          " AND listOne.IdFactor NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad = 0 AND DbNameNewPeriod = @DbNameNewPeriod AND IPAddress = @IPAddress) END",
                              " DECLARE @NewId INT; SELECT @NewId = IdFacSell FROM ListFactorBackSell WHERE IdFactor=" & PrimIdSanad &
                              " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN SELECT IdFactor FROM " & DBNameNewPeriod & ".dbo.ListFactorSell Listone WHERE Listone.IdFactor = @NewId" &
                              " AND listOne.IdFactor NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad = 3 AND DbNameNewPeriod = @DbNameNewPeriod AND IPAddress = @IPAddress) END"), PublicFunction.NewConectionBankToTax)
                        ' An empty string replaces Nothing, so the parameter always carries a
                        ' value, and the transfer-record filter matches on the same destination
                        ' and IP keys CntSanad uses.
                        MonadiSanad.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                        MonadiSanad.Parameters.AddWithValue("@IPAddress", If(CurrentipCnt, ""))
                        monadi_IdSanad = MonadiSanad.ExecuteScalar()
                    End Using
                ElseIf TypeSanad = 10 Or TypeSanad = 11 Or TypeSanad = 12 Then
                    ' Type 10 follows GetpaySanad_Relate from ListOtherCharge to the destination's
                    ' Get_Pay_Sanad and excludes ids already transferred as type 11 or 12. Types
                    ' 11 and 12 follow IdSanadCharge the other way, into ListOtherCharge, and
                    ' exclude ids transferred as type 10.
                    Using MonadiSanad = New SqlCommand(If(TypeSanad = 10, "DECLARE @NewId INT; SELECT @NewId = isnull(GetpaySanad_Relate,0) FROM ListOtherCharge WHERE Id = " & PrimIdSanad &
                                                          " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN SELECT Id FROM " & DBNameNewPeriod & ".dbo.Get_Pay_Sanad Listone WHERE Listone.Id = @NewId" &
                                                          " AND listOne.Id NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad in (11,12) AND DbNameNewPeriod = @DbNameNewPeriod AND IPAddress = @IPAddress ) END ",
                              " DECLARE @NewId INT; SELECT @NewId = isnull(IdSanadCharge,0) FROM Get_Pay_Sanad WHERE Id = " & PrimIdSanad &
                              " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN SELECT Id FROM " & DBNameNewPeriod & ".dbo.ListOtherCharge Listone WHERE Listone.Id = @NewId" &
                              " AND listOne.Id NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad=10 AND DbNameNewPeriod = @DbNameNewPeriod AND IPAddress = @IPAddress ) END "), PublicFunction.NewConectionBankToTax)
                        MonadiSanad.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                        MonadiSanad.Parameters.AddWithValue("@IPAddress", If(CurrentipCnt, ""))
                        monadi_IdSanad = MonadiSanad.ExecuteScalar()
                    End Using

                End If
            End If
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            ' Example: if document 50 is absent but its link points to 48, and 48 is in the
            ' destination with no transfer record, the result is 48. The caller then reports 48 as
            ' entered directly in the destination.
            Return monadi_IdSanad

        Catch ex As Exception
            ' Any exception returns PrimIdSanad, which the caller reads as "the same document
            ' already exists in the destination", so the transfer does not go ahead.
            Return PrimIdSanad
        End Try
    End Function
    ''' <summary>
    ''' Counts the TransferListToTaxPeriod rows that match this id, type, destination name and IP on
    ''' the shared ConectionBank connection. The caller goes ahead only when the count is 0.
    ''' </summary>
    Private Function CntSanad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer, ByVal CurrentipCnt As String)
        Dim cnt_Sanad As Long = 0
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' The id is concatenated as a Long, while type, destination and IP are parameters,
            ' with Nothing turned into an empty string.
            Using Primery_sanad = New SqlCommand("select count(*) from TransferListToTaxPeriod  where IdInCurrentPeriod=" & PrimIdSanad & " and TypeSanad=@TypeSanad and DbNameNewPeriod=@DbNameNewPeriod and IPAddress =@IPAddress", PublicFunction.ConectionBank)
                Primery_sanad.Parameters.AddWithValue("@TypeSanad", TypeSanad)
                Primery_sanad.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                Primery_sanad.Parameters.AddWithValue("@IPAddress", If(CurrentipCnt, ""))
                cnt_Sanad = Primery_sanad.ExecuteScalar()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
            Return cnt_Sanad
        Catch ex As Exception
            ' A failed count returns 2. Any nonzero value makes the caller report the document as
            ' already transferred, so an error never lets a transfer through.
            cnt_Sanad = 2
            Return cnt_Sanad
        End Try
    End Function
    ''' <summary>
    ''' Transfers every checked DGVCurrent row whose Cln_IdSanad cell is empty, one at a time. Each
    ''' row's outcome goes into ResultCancel, and failures become rows of DTError_Transfer, with
    ''' LblCount_Erorr showing their count.
    ''' </summary>
    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        Dim ResultCancel As TransferResult = New TransferResult
        DTError_Transfer.Clear()
        LblCount_Erorr.Text = "0"
        Try
            ' The fifth character of Allow_click must not be 0. An empty Allow_click skips the
            ' check, and a string shorter than five characters throws into the catch block.
            If Allow_click <> "" Then
                If Allow_click.Substring(4, 1) = 0 Then
                    MessageBox.Show("حق دسترسی این کلید برای کاربری شما غیر فعال شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' The form stays disabled during the loop. Every exit path below, including the catch,
            ' enables it again.
            Me.Enabled = False
            PublicFunction.StateSelectConvertOrPreView = 1
            PublicFunction.maxProgressbar = 0
            If DGVCurrent.RowCount < 1 Then
                Me.Enabled = True
                Exit Sub
            End If
            DbNameCurrentPeriod = ""
            DbNameCurrentPeriod = PublicFunction.ConectionBank.ConnectionString.ToString()


            ' The connection string is split on semicolons. The text after the first 16 characters
            ' of the second segment, and after the first 12 characters of the first segment, form
            ' the qualified name. For example, if those remainders are B and A,
            ' DbNameCurrentPeriod becomes [A].[B].
            Dim arySplit() As String = DbNameCurrentPeriod.Split(";")
            DbNameCurrentPeriod = arySplit(1)
            DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)
            ' InsertType is 1 when RdBtnCopy is checked and 2 otherwise. Only 1 triggers the
            ' destination lookup below, and the value is forwarded to every insert call.
            Dim InsertType As Integer = If(RdBtnCopy.Checked, 1, 2)

            ' Sale-to-purchase conversion is refused in copy mode. Answering No cancels the run,
            ' and Yes switches to InsertType 2.
            If ChkSellToBuy.Checked And RdBtnCopy.Checked Then
                If MessageBox.Show("انتقال فاکتور فروش به صورت خرید در حالت کپی امکان پذیر نیست ، آیا مایلید به صورت درج انجام شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Me.Enabled = True
                    Exit Sub
                Else
                    InsertType = 2
                End If
            End If

            Dim CurrentNameDb As String = arySplit(0)
            CurrentNameDb = "[" & Trim(CurrentNameDb.Substring(12)) & "]"
            DbNameCurrentPeriod = CurrentNameDb + ".[" + DbNameCurrentPeriod + "]"
            Dim CntAll As Long = 0
            Dim sender_i As Integer
            ' This counting pass uses the same row condition as the transfer loop, so
            ' ProgBar.Maximum equals the number of increments made below.
            For i = 0 To DGVCurrent.RowCount - 1
                If DGVCurrent("Cln_SelectCurrent", i).Value = True And (DGVCurrent("Cln_IdSanad", i).Value Is DBNull.Value Or DGVCurrent("Cln_IdSanad", i).Value Is Nothing) Then
                    CntAll += 1
                End If
            Next
            ProgBar.Value = 0
            ProgBar.Maximum = CntAll
            ProgBar.Visible = True
            sender_i = 0
            For i = 0 To DGVCurrent.RowCount - 1
                ' ResultCancel is reused across rows and replaced by the insert methods' results,
                ' so it is reset before each row.
                ResultCancel.Success = True
                ResultCancel.ErrorMessage = ""
                If DGVCurrent("Cln_SelectCurrent", i).Value = True And (DGVCurrent("Cln_IdSanad", i).Value Is DBNull.Value Or DGVCurrent("Cln_IdSanad", i).Value Is Nothing) Then
                    Dim TransferSanadToTaxPeriodMotref As New TransferSanadToTaxPeriod
                    Dim InsertSanadToTaxPeriodObj As New InsertSanadToTaxPeriod
                    Dim TypeSanad As Integer = DGVCurrent("Cln_IdTypeSanad", i).Value
                    Dim PrimIdSanad As Long = DGVCurrent("Cln_IdSanadCurrent", i).Value
                    ' StateEndAccounting is reset before the object is used. Only the type 26
                    ' branch calls into this object.
                    TransferSanadToTaxPeriodMotref.StateEndAccounting = 0
                    ' The trimmed IpAddress and DbNameTaxPeriod key the transfer records, and the
                    ' same values are passed to both lookups.
                    Dim CntTransfer As Long = CntSanad(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType, IpAddress.Trim)
                    ' A nonzero count, including the 2 returned on a query error, skips every
                    ' check below and records an "already transferred" error.
                    If (CntTransfer = 0) Then
                        If (InsertType = 1) Then
                            Dim IdSanadMaghsad As Long = FindSanad_Maghsad(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType, IpAddress.Trim, PublicFunction.GetTableNameSanad(TypeSanad))
                            If IdSanadMaghsad > 0 Then
                                ' An id equal to PrimIdSanad means the same document was found. A
                                ' different id means a linked document was found, which only types
                                ' 1, 4, 10, 11 and 12 can return.
                                If IdSanadMaghsad = PrimIdSanad Then
                                    ResultCancel.Success = False
                                    ResultCancel.ErrorMessage = PublicFunction.GetNameSanad_Farsi(TypeSanad) & " به شماره " & IdSanadMaghsad & "  در مسیر مقصد وجود دارد، بنابراین امکان ارسال این سند نیست.لطفا مسیر مقصد را بررسی کنید"
                                Else
                                    If (TypeSanad = 1 Or TypeSanad = 4) Then
                                        ResultCancel.Success = False
                                        ResultCancel.ErrorMessage = (If(TypeSanad = 1, "فاکتور خرید", " فاکتور فروش")) & " به شماره " & IdSanadMaghsad _
                                        & " مربوط به فاکتور برگشتی به شماره " & PrimIdSanad & "   در مسیر  مقصد به صورت دستی ایجاد شده، بنابراین امکان ارسال این سند نیست.لطفا مسیر مقصد را بررسی کنید"
                                    Else
                                        ResultCancel.Success = False
                                        ResultCancel.ErrorMessage = (If(TypeSanad = 10, "سند پرداختی", " سند هزینه")) & " به شماره " & IdSanadMaghsad & " مربوط به" & (If(TypeSanad = 10, "سند هزینه", " سند پرداختی")) & " به شماره  " & PrimIdSanad & "   در مسیر  مقصد به صورت دستی ایجاد شده، بنابراین امکان ارسال این سند نیست.لطفا مسیر مقصد را بررسی کنید"
                                    End If
                                End If
                            End If
                        End If
                        ' Dispatches on the numeric type. A type outside 0 to 30 matches no
                        ' branch, so Success stays True and no error row is written.
                        If ResultCancel.Success Then
                            If TypeSanad = 13 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertSarmayeh(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 14 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertAmval(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 15 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertDaramad(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 16 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertBoxToBox(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 17 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertBankToBank(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 18 Or TypeSanad = 19 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertToTaxBankToBoxOrBoxToBank(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 20 Or TypeSanad = 21 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertAddDecBox(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 22 Or TypeSanad = 23 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertAddDecBank(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 24 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertPeopleToPeople(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 9 Then
                                ' A type 9 document is blocked while GetIdFactorChargeRelated
                                ' returns a positive id, and that id is named in the error as the
                                ' related purchase invoice.
                                Dim IdFativasRelat As Long = GetIdFactorChargeRelated(PrimIdSanad, DbNameCurrentPeriod, DbNameTaxPeriod)
                                If (IdFativasRelat > 0) Then
                                    ResultCancel.Success = False
                                    ResultCancel.ErrorMessage = "فاکتور خرید شماره " & IdFativasRelat & " مرتبط با این  سند هزینه به شماره " & PrimIdSanad & " انتقال داده نشده است "
                                Else
                                    ResultCancel = InsertSanadToTaxPeriodObj.InsertFactorCharge(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                                End If

                            ElseIf TypeSanad = 10 Then
                                ' A type 10 document is refused on its own when
                                ' GetIdSanadChargeRelated finds a linked document; the error says
                                ' it is sent together with that document.
                                Dim IdSanadPardazeshi As Long = GetIdSanadChargeRelated(PrimIdSanad, DbNameCurrentPeriod, 0)
                                If (IdSanadPardazeshi > 0) Then
                                    ResultCancel.Success = False
                                    ResultCancel.ErrorMessage = "سند  پرداختی با شماره " & IdSanadPardazeshi & " مرتبط با این سند هزینه با شماره " & PrimIdSanad & " می باشد و امکان ارسال به تنهایی نیست، با ارسال سند پرداختی، سند هزینه نیز ارسال می شود  "
                                Else
                                    ResultCancel = InsertSanadToTaxPeriodObj.InsertCharge(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                                End If

                            ElseIf TypeSanad = 11 Or TypeSanad = 12 Then
                                ' A non-empty list names the other documents tied to this record's
                                ' cheques. The user may still continue, and answering No records
                                ' the list as the error. InsertGetPay receives 0 for type 11 and 1
                                ' for type 12.
                                Dim AllCheckNameSanadRelated_NotSend As String = GetIdChk_that_AllsanadRelated_NotSend(PrimIdSanad)
                                If AllCheckNameSanadRelated_NotSend <> "" Then
                                    If MessageBox.Show("ارسال سند دریافت و پرداخت با شماره " & PrimIdSanad & " امکان پذیر نیست به این دلیل که وضعیت چک های مربوط به این سند با اسناد " & AllCheckNameSanadRelated_NotSend & "در ارتباط هست که بایستی آن اسناد نیز ارسال شوند، آیا مایل به ادامه کار هستید؟. ", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                                        ResultCancel.Success = False
                                        ResultCancel.ErrorMessage = "چک های مرتبط با سند دریافت و پرداخت با شماره " & PrimIdSanad & " با اسناد دیگر نیز در ارتباط می باشد. اسناد مرتبط :   " & AllCheckNameSanadRelated_NotSend

                                    End If
                                End If
                                If ResultCancel.Success Then
                                    ResultCancel = InsertSanadToTaxPeriodObj.InsertGetPay(PrimIdSanad, If(TypeSanad = 11, 0, 1), DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                                End If
                            ElseIf ((TypeSanad >= 0 And TypeSanad <= 8) Or TypeSanad = 27 Or TypeSanad = 28 Or TypeSanad = 29) Then
                                ' Only in insert mode, and only for types 7, 27 and 28, a positive
                                ' Find_PreFactor result names the invoice this document was
                                ' converted to. The user may continue anyway or cancel this row.
                                If InsertType = 2 And (TypeSanad = 7 Or TypeSanad = 27 Or TypeSanad = 28) Then
                                    Dim IdFactorConvert As Long = Find_PreFactor(PrimIdSanad, TypeSanad, PublicFunction.GetTableNameSanad(TypeSanad))
                                    If IdFactorConvert > 0 Then
                                        If MessageBox.Show("این " & PublicFunction.GetNameSanad_Farsi(TypeSanad) & " با شماره " & PrimIdSanad & " به  فاکتور به شماره " & IdFactorConvert & " تبدیل شده است، اما فاکتور تبدیل شده در مقصد نیست، بایستی ابتدا فاکتور مورد نظر ارسال شود سپس این پیش فاکتور ، در غیر اینصورت پیش فاکتور در مقصد به شکل تبدیل نشده خواهد بود ،آیا مایل به ادامه کار هستید؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                            ResultCancel.Success = False
                                            ResultCancel.ErrorMessage = "این " & PublicFunction.GetNameSanad_Farsi(TypeSanad) & " با شماره " & PrimIdSanad & " به  فاکتور به شماره " & IdFactorConvert & " تبدیل شده است، اما فاکتور تبدیل شده در مقصد نیست، بایستی ابتدا فاکتور مورد نظر ارسال شود سپس این پیش فاکتور "
                                        End If
                                    End If
                                End If
                                If ResultCancel.Success Then
                                    ' TypeSanad is passed twice. The last argument is 0 when
                                    ' ChkSellToBuy is checked and -1 otherwise.
                                    ResultCancel = InsertSanadToTaxPeriodObj.InsertFactor(PrimIdSanad, TypeSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType, If(ChkSellToBuy.Checked, 0, -1))

                                End If
                            ElseIf TypeSanad = 25 Then

                                ResultCancel = InsertSanadToTaxPeriodObj.InsertEditPeople(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                            ElseIf TypeSanad = 26 Then

                                ' Type 26 is the only type sent through TransferSanadToTaxPeriod
                                ' instead of the insert object.
                                ResultCancel = TransferSanadToTaxPeriodMotref.SendListSanaddouble(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)

                            ElseIf TypeSanad = 30 Then
                                ' Any non-empty return, including an error message from the
                                ' lookup, is shown to the user as the list of unsent invoices.
                                Dim NoFactors As String = Find_FactorInExitFactor_NotSend(PrimIdSanad)
                                If NoFactors <> "" Then
                                    If MessageBox.Show("تعدادی از فاکتورهای خروجی مورد نظر به شماره " & PrimIdSanad & " به دوره مقصد انتقال داده نشده است،  آیا مایل هستید  خروجی بدون این فاکتورها انتقال داده شود ، لیست فاکتورها : " & NoFactors, "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                        ResultCancel.Success = False
                                        ResultCancel.ErrorMessage = "تعدادی از فاکتورهای خروجی مورد نظر به شماره " & PrimIdSanad & " به دوره مقصد انتقال داده نشده است، لیست فاکتورهای انتقال داده نشده : " & NoFactors
                                    End If

                                End If
                                If ResultCancel.Success Then
                                    ResultCancel = InsertSanadToTaxPeriodObj.InsertExitfactor(PrimIdSanad, DbNameTaxPeriod, DbNameCurrentPeriod, TypeSanad, InsertType)
                                End If
                            End If
                        End If
                    Else
                        ' This error also covers a CntSanad failure, because that failure returns
                        ' 2.
                        ResultCancel.Success = False
                        ResultCancel.ErrorMessage = PublicFunction.GetNameSanad_Farsi(TypeSanad) & " به شماره " & PrimIdSanad & " قبلا انتقال داده شده و امکان ارسال مجدد نیست."
                    End If

                    ' Progress advances once for every processed row, whether it succeeded or
                    ' failed.
                    With ProgBar
                        .Value += 1
                    End With
                    ' Each failure adds to the on-screen counter and appends the id, type, date
                    ' text and message to DTError_Transfer.
                    If ResultCancel.Success = False Then
                        sender_i += 1
                        LblCount_Erorr.Text = sender_i.ToString()
                        Dim new_rowError As DataRow = DTError_Transfer.NewRow
                        new_rowError("Idsanad") = PrimIdSanad
                        new_rowError("TypeSanad") = TypeSanad
                        new_rowError("D_date") = DGVCurrent("Cln_Date", i).Value.ToString()
                        new_rowError("ErrorText") = "خطا: ارسال سند  " & PublicFunction.GetNameSanad_Farsi(TypeSanad) & " با شماره  " & PrimIdSanad & " : " & ResultCancel.ErrorMessage
                        DTError_Transfer.Rows.Add(new_rowError)
                    End If
                End If
            Next

            ' The grids are refreshed after the loop, so rows transferred in this run no longer
            ' appear as pending.
            RefreshBank()
            ProgBar.Visible = False
            Me.Enabled = True
            If DTError_Transfer.Rows.Count > 0 Then
                MessageBox.Show("لطفا خطای ارسال اسناد رو بررسی کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' An exception ends the remaining rows. The form is enabled and refreshed, and the
            ' message with its stack trace goes to GetError.
            Me.Enabled = True
            ProgBar.Visible = False
            RefreshBank()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "BtnTransfer_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a comma-separated list of the sale invoices in exit list PrimIdSanad that have no
    ''' transfer record for this destination and IP, or an empty string when there are none.
    ''' </summary>
    Private Function Find_FactorInExitFactor_NotSend(ByVal PrimIdSanad As Long) As String
        Dim AllChk As String = ""
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' Builds a comma-separated, ascending list of sale invoice ids in exit list
            ' PrimIdSanad that have no type 3 transfer record, for example "12,15,40". STUFF
            ' removes the leading comma, and ISNULL returns "" when there are none. Transfer
            ' records count only for the current destination and IP.
            Using AllChkName = New SqlCommand(" Select  ISNULL(STUFF(( SELECT ',' + cast(b.IdFactor AS NVARCHAR) AS Id FROM ( SELECT ListExitFactor.IdFactor FROM ListExitFactor inner join ListFactorSell on ListFactorSell.IdFactor=ListExitFactor.IdFactor where IdList=" & PrimIdSanad & If(String.IsNullOrEmpty(PublicFunction.Date_EndAccounting) = False, " and ListFactorSell.D_date>@DateEndAccounting", "") & "  and  ListFactorSell.IdFactor not in (select IdInCurrentPeriod from TransferListToTaxPeriod  where TypeSanad=3 and DbNameNewPeriod=@DbNameNewPeriod and IPAddress=@IPAddress) ) AS b ORDER BY b.IdFactor FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk", PublicFunction.ConectionBank)
                ' The same trimmed IP and destination values as the transfer loop are used, so the
                ' lookup matches the records written for this run.
                AllChkName.Parameters.AddWithValue("@DbNameNewPeriod", If(DbNameTaxPeriod, ""))
                AllChkName.Parameters.AddWithValue("@IPAddress", If(IpAddress, "").Trim)
                ' The date parameter is added only when the date clause was appended to the SQL,
                ' which keeps the text and its parameters in step. With it, invoices dated on or
                ' before Date_EndAccounting are left out of the list.
                If String.IsNullOrEmpty(PublicFunction.Date_EndAccounting) = False Then
                    AllChkName.Parameters.AddWithValue("@DateEndAccounting", PublicFunction.Date_EndAccounting)
                End If
                ' The ISNULL wrapper makes the scalar an empty string rather than Nothing when
                ' every invoice has been transferred.
                AllChk = AllChkName.ExecuteScalar()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()

            End If
            Return AllChk
        Catch ex As Exception
            ' An error returns its message, which the caller shows as the unsent invoice list.
            Return ex.Message
        End Try
    End Function
End Class
