' Shows the logged history of one cheque as a vertical timeline on a form. On load, the log rows
' for ChkId are read oldest first; only if any exist are the header labels filled and the timeline
' built. BuildTimeline turns each log row into a title, a description and a node colour, then
' draws one panel per row. It uses ExtractFromJson to read fields from each row's JSON snapshot,
' and GetStateColor and GetStateCheque to turn state codes into colours and names. ChkId must be
' set before the form loads.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Drawing2D

Public Class FrmChequeTimeline
    ''' <summary>
    ''' Must be assigned by the caller before the form is shown; with the default 0 the queries look
    ''' for cheque id 0.
    ''' </summary>
    Public Property ChkId As Integer = 0
    Private Sub FrmChequeTimeline_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim Dt = GetData(ChkId)
        ' The header is only loaded when there is history, so a cheque without log rows shows just
        ' the warning and empty labels. A query error gives Nothing here and is handled the same
        ' way.
        If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
            LoadChequeHeader(ChkId)

            BuildTimeline(Dt)
        Else
            MessageBox.Show("هیچ سابقه‌ای برای این چک یافت نشد.", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Function GetData(ByVal ChkId As Integer) As DataTable
        Try
            Dim Dt = New DataTable()
            ' Ascending order makes the oldest event the first panel added to the timeline.
            Using Da = New SqlDataAdapter("SELECT * FROM Cheque_Master_Log WHERE ChkId = @ChkId ORDER BY ActionDate ASC", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@ChkId", ChkId)
                Da.Fill(Dt)
            End Using
            Return Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmChequeTimeline", "GetData")
            ' Returning Nothing instead of an empty table lets the Load handler treat a failed
            ' query like "no history".
            Return Nothing
        End Try
    End Function

    Private Sub LoadChequeHeader(ByVal ChkId As Integer)
        Try
            Dim DtHeader = New DataTable()
            Using DaHeader = New SqlDataAdapter("SELECT Top 1 * FROM Chk_Get_Pay WHERE Id = @ChkId", DataSource)
                DaHeader.SelectCommand.Parameters.AddWithValue("@ChkId", ChkId)
                DaHeader.Fill(DtHeader)
            End Using

            ' If no header row matches, Rows(0) throws; the Catch then closes the form.
            lblNumChk.Text = "شماره چک: " & DtHeader.Rows(0)("NumChk").ToString()
            ' The amount is concatenated as stored, without the thousands formatting used in the
            ' timeline.
            lblMoneyChk.Text = "مبلغ چک: " & DtHeader.Rows(0)("MoneyChk")
            lblBank.Text = "بانک صادرکننده: " & DtHeader.Rows(0)("N_Bank").ToString() & " (شعبه " & DtHeader.Rows(0)("Shobeh").ToString() & ")"
            lblDueDate.Text = "تاریخ سررسید: " & DtHeader.Rows(0)("PayDate").ToString()

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmChequeTimeline", "LoadChequeHeader")
            Me.Close()
        End Try

    End Sub

    Private Sub BuildTimeline(ByVal DtLogs As DataTable)
        ' Clearing first means calling this again rebuilds the timeline instead of appending a
        ' second copy.
        FlpTimeline.Controls.Clear()

        Dim TitlePersian As String = ""
        Dim DescriptionPersian As String = ""
        Dim NodeColor As Color = Color.Gray

        For Each Row As DataRow In DtLogs.Rows

            ' Reset for every row so that branches that set nothing, such as an unknown table on
            ' INSERT, show empty text and grey instead of the previous row's values.
            TitlePersian = ""
            DescriptionPersian = ""
            NodeColor = Color.Gray

            ' A DBNull column gives an empty string from ToString, so none of these five values is
            ' Nothing.
            Dim RefTable = Row("ReferenceTable").ToString()
            Dim ActionType = Row("ActionType").ToString()
            Dim SnapshotJson = Row("SnapshotJson").ToString()
            Dim OldState = Row("OldState").ToString()
            Dim newState = Row("NewState").ToString()

            Select Case ActionType
                Case "INSERT"
                    Select Case RefTable
                        Case "Chk_Get_Pay"

                            TitlePersian = "ثبت اولیه چک در سیستم"
                            NodeColor = Color.FromArgb(46, 204, 113)
                            Dim MoneyChkStr = ExtractFromJson(SnapshotJson, "MoneyChk")
                            ' Numeric text is shown with group separators and no decimals, for
                            ' example "1500000" becomes "1,500,000" under a culture that uses
                            ' commas; anything else is shown unchanged.
                            Dim ChkMoneyFormatted As String = If(IsNumeric(MoneyChkStr), CDec(MoneyChkStr).ToString("N0"), MoneyChkStr)
                            DescriptionPersian = $"چک شماره {ExtractFromJson(SnapshotJson, "NumChk")} به مبلغ {ChkMoneyFormatted} در تاریخ {ExtractFromJson(SnapshotJson, "GetDate")} ثبت شد"


                        Case "Chk_State"
                            ' ثبت وضعیت جدید چک
                            TitlePersian = "ثبت وضعیت جدید"
                            ' The colour and the state name both come from the row's NewState
                            ' column, while the date and remark come from the JSON snapshot.
                            NodeColor = GetStateColor(newState)

                            ' استفاده از تابع تبدیل
                            Dim stateName = GetStateCheque(newState)

                            Dim descText = ExtractFromJson(SnapshotJson, "Disc")
                            Dim stateDate = ExtractFromJson(SnapshotJson, "D_Date")

                            DescriptionPersian = $"تغییر وضعیت به: [{stateName}] در تاریخ {stateDate}"
                            ' The remark part is appended only when the snapshot holds non-blank
                            ' text.
                            If Not String.IsNullOrWhiteSpace(descText) Then
                                DescriptionPersian &= $" (توضیحات: {descText})"
                            End If

                        Case "Sanad_ChangeChk"
                            TitlePersian = "صدور سند حسابداری چک"
                            NodeColor = Color.FromArgb(52, 152, 219)
                            ' This branch uses the log row's own ReferenceId column rather than
                            ' the snapshot.
                            Dim SanadChangIdStr = Row("ReferenceId").ToString
                            DescriptionPersian = $"سند مالی مربوطه به شماره عطف {SanadChangIdStr} در سیستم ثبت گردید"

                        Case "ChkReturn"
                            TitlePersian = "تغییر وضعیت چک / برگشت چک"
                            NodeColor = Color.FromArgb(231, 76, 60)
                            Dim DatePayStrChange = ExtractFromJson(SnapshotJson, "PayDate")
                            Dim MoneyStrChange = ExtractFromJson(SnapshotJson, "PayMon")
                            ' The currency word is appended only when the amount is numeric, so
                            ' non-numeric text appears without a unit.
                            Dim ChkMoneyChangeFormatted As String = If(IsNumeric(MoneyStrChange), CDec(MoneyStrChange).ToString("N0") & " ریال", MoneyStrChange)
                            DescriptionPersian = $"عملیات برگشت چک در تاریخ {DatePayStrChange} به مبلغ {ChkMoneyChangeFormatted} انجام شد"

                        ' Rows for this table produce no panel at all.
                        Case "Chk_Id"
                            ' مقدار کلید اصلی چک
                            Continue For
                        ' An insert into any other table still gets a panel, but with an empty
                        ' title and description and a grey node.
                        Case Else
                            ' سایر جداول اصلی
                    End Select
                Case "UPDATE"
                    Select Case RefTable
                        Case "Chk_Get_Pay"
                            ' چک اصلی ویرایش شده 
                            Dim changedFields = Row("ChangedFields").ToString()
                            ' تشخیص تغییر وضعیت چک
                            If changedFields.Contains("Current_State") Then
                                TitlePersian = "تغییر وضعیت چک"

                                ' تلاش برای خواندن مقادیر قبل و بعد از فیلد وضعیت
                                Try
                                    ' ChangedFields is expected to be a JSON object whose
                                    ' Current_State entry is itself an object with OldValue and
                                    ' NewValue. Any parse failure, or a missing Current_State key,
                                    ' lands in the Catch below and shows the generic edit text.
                                    ' Because the If test is a plain substring check, the text
                                    ' only has to contain the word for this path to be tried.
                                    Dim updateData = JObject.Parse(changedFields)
                                    Dim currentState = JObject.Parse(updateData("Current_State").ToString())
                                    Dim newStateVal = currentState("NewValue")?.ToString()
                                    Dim oldStateVal = currentState("OldValue")?.ToString()

                                    ' ست کردن رنگ بر اساس وضعیت جدید
                                    NodeColor = GetStateColor(newStateVal)

                                    ' Codes with no name give empty brackets. For example, a
                                    ' change from "0" to "-1" gets the green colour, but its text
                                    ' shows an empty second bracket.
                                    DescriptionPersian = $" وضعیت چک از [{GetStateCheque(oldStateVal)}] به [{GetStateCheque(newStateVal)}] تغییر یافت"
                                Catch
                                    ' در صورت عدم امکان استخراج جزئیات
                                    TitlePersian = "ویرایش اطلاعات چک"
                                    NodeColor = Color.FromArgb(230, 126, 34)
                                    DescriptionPersian = "اطلاعات پایه چک ویرایش و بروزرسانی شد"
                                End Try
                            Else
                                ' مشخصات چک تغییر یافته
                                TitlePersian = "ویرایش مشخصات چک"
                                NodeColor = Color.FromArgb(230, 126, 34)
                                DescriptionPersian = "برخی از فیلدهای مشخصات چک اصلاح گردید"
                            End If
                        ' Other tables keep the grey node and show the table name in the title.
                        Case Else
                            ' آپدیت برای سایر جداول ثانویه
                            TitlePersian = $"بروزرسانی جدول {RefTable}"
                            DescriptionPersian = "تغییراتی در سوابق این بخش ثبت شد"
                    End Select

                Case "DELETE"
                    Select Case RefTable
                        Case "Sanad_ChangeChk"
                            ' حذف سند
                            TitlePersian = "حذف سند حسابداری"
                            NodeColor = Color.FromArgb(149, 165, 166)
                            Dim SanadChangIdStr = Row("ReferenceId").ToString
                            DescriptionPersian = $"سند مالی وابسته به شماره عطف {SanadChangIdStr} از سیستم حذف یا ابطال شد"
                        Case Else
                            ' حذف سایر جداول
                            TitlePersian = "حذف رکورد"
                            NodeColor = Color.DimGray
                            DescriptionPersian = $"یک ردیف از اطلاعات جدول {RefTable} حذف گردید"
                    End Select

            End Select


            ' =========================================================
            ' طراحی گرافیکی المان‌های تایم‌لاین
            ' =========================================================

            Dim PnlLogItem As New Panel With {
                .Size = New Size(610, 85),
                .Margin = New Padding(0, 0, 0, 12),
                .BackColor = Color.FromArgb(250, 250, 250)
            }

            ' -- ایجاد دایره وضعیت (رنگی) --
            Dim PnlDot As New Panel With {
                .Size = New Size(14, 14),
                .Location = New Point(580, 18),
                .BackColor = NodeColor
            }

            ' -- خط اتصال ارتباطی --
            Dim PnlLineConnection As New Panel With {
                .Size = New Size(2, 85),
                .Location = New Point(586, 0),
                .BackColor = Color.FromArgb(225, 229, 233)
            }

            ' The ellipse region clips the 14x14 square panel to a circle. The dot sits at x 580
            ' to 594, so its centre at 587 falls on the 2-pixel line at x 586 to 588.
            Using path As New GraphicsPath()
                path.AddEllipse(0, 0, PnlDot.Width, PnlDot.Height)
                PnlDot.Region = New Region(path)
            End Using

            ' -- لیبل عنوان --
            Dim LblTitleAction As New Label With {
                .Font = New Font("Tahoma", 9, FontStyle.Bold),
                .ForeColor = Color.FromArgb(44, 62, 80),
                .Location = New Point(150, 12),
                .Size = New Size(420, 22),
                .TextAlign = ContentAlignment.TopRight
            }
            LblTitleAction.Text = TitlePersian

            ' -- لیبل توضیحات --
            Dim LblDescAction As New Label With {
                .Font = New Font("Tahoma", 8.5),
                .ForeColor = Color.FromArgb(112, 128, 144),
                .Location = New Point(20, 38),
                .Size = New Size(550, 42),
                .TextAlign = ContentAlignment.TopRight
            }
            LblDescAction.Text = DescriptionPersian

            ' -- لیبل تاریخ --
            Dim LblDateTime As New Label With {
                .Font = New Font("Tahoma", 8),
                .ForeColor = Color.DarkGray,
                .Location = New Point(20, 14),
                .Size = New Size(130, 20),
                .TextAlign = ContentAlignment.TopLeft
            }

            'ActionDate
            Dim parsedDate As Date
            ' Parsing uses the current culture; text that does not parse is shown as stored rather
            ' than dropped.
            If Date.TryParse(Row("ActionDate").ToString(), parsedDate) Then
                LblDateTime.Text = parsedDate.ToString("yyyy/MM/dd HH:mm")
            Else
                LblDateTime.Text = Row("ActionDate").ToString()
            End If

            ' افزودن کنترل‌ها به پنل 
            PnlLogItem.Controls.Add(PnlDot)
            ' The dot is added before the line, so in Windows Forms z-order it is drawn on top of
            ' the connector where they overlap.
            PnlLogItem.Controls.Add(PnlLineConnection)
            PnlLogItem.Controls.Add(LblTitleAction)
            PnlLogItem.Controls.Add(LblDescAction)
            PnlLogItem.Controls.Add(LblDateTime)

            ' افزودن پنل نهایی به فلوی نمایشگر
            FlpTimeline.Controls.Add(PnlLogItem)
        Next
    End Sub
    ' =========================================================
    ' توابع کمکی برای استخراج اطلاعات
    ' =========================================================

    ''' <summary>
    ''' استخراج پارامتر مشخص از رشته جیسون (تکی یا لیستی)
    ''' </summary>
    Private Function ExtractFromJson(ByVal jsonString As String, ByVal Parameter As String) As String
        ' Any parse error gives an empty string. A missing key or element gives Nothing through
        ' the null-conditional operators, which also appears as empty text in the interpolated
        ' strings.
        Try
            ' A JSON array is read from its last element, so for list snapshots the most recent
            ' entry supplies the field.
            If jsonString.StartsWith("[") Then
                Dim jsonArray = JArray.Parse(jsonString)
                ' خواندن فیلد از آیتم آخر (پیشامد اخیر)
                Return jsonArray.Last?(Parameter)?.ToString()
            Else
                Dim jsonObj = JObject.Parse(jsonString)
                Return jsonObj?(Parameter)?.ToString()
            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' واکشی رنگ مربوط به وضعیت چک
    ''' </summary>
    Private Function GetStateColor(ByVal state As String) As Color
        ' "-1" has its own colour here, but GetStateCheque has no name for it. Unknown codes and
        ' Nothing fall to light grey.
        Select Case state
            Case "-1" ' وصول شده
                Return Color.FromArgb(46, 204, 113) ' سبز
            Case "0"  ' در جریان وصول
                Return Color.FromArgb(241, 196, 15) ' زرد
            Case "1"  ' وصول شده در سیستم
                Return Color.FromArgb(52, 152, 219) ' آبی آسمانی
            Case "2"  ' برگشتی
                Return Color.FromArgb(231, 76, 60)  ' قرمز
            Case "4"  ' برات
                Return Color.FromArgb(155, 89, 182) ' بنفش
            Case Else
                Return Color.FromArgb(189, 195, 199)
        End Select
    End Function


    ''' <summary>
    ''' Maps state codes to display names. Any code not listed, including "-1" and Nothing, gives an
    ''' empty string.
    ''' </summary>
    Private Function GetStateCheque(ByVal State As String) As String
        Select Case State
            Case "0"  ' در جریان وصول
                Return "در جریان وصول"
            Case "1"  ' وصول شده در سیستم
                Return "وصول شده"
            Case "2"  ' برگشتی
                Return "برگشتی"
            Case "4"  ' برات
                Return "برات"
            Case Else
                Return ""
        End Select
    End Function
End Class
