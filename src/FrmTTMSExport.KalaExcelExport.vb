' Gathers the factor ids ticked in four grids (buy, returned buy, sell and returned sell). For
' each group with at least one id, it runs a SQL query that returns one row per item line, with
' the counterparty's details, amount, discount and a computed added-value amount. It then hands
' the four resulting DataTables to ExportExcel. The buy and returned-buy grids are read only when
' ChkBuy is checked, and the sell and returned-sell grids only when ChkSel is checked. The four
' queries share one shape and differ only in the header and item tables they read, and each is
' filtered by both the selected ids and the TxtDate1–TxtDate2 range.
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the four export tables and starts the export, or shows a warning when no enabled grid
    ''' has a ticked row. A group with no ticked rows leaves its table empty and without columns,
    ''' and that empty table is still passed on when another group has data.
    ''' </summary>
    Private Sub ExportExcel_SetDatatableKala()
        ' One handler covers the grid reads, all four queries and the export call, so a failure at
        ' any step cancels the whole export.
        Try

            ' Each string becomes a comma-separated id list for one group and is spliced into that
            ' group's IN clause. An empty string means that group's query is skipped.
            Dim StrFactorIdBuy As String = ""
            Dim StrFactorIdBackBuy As String = ""
            Dim StrFactorIdSel As String = ""
            Dim StrFactorIdBackSel As String = ""

            ' When ChkBuy is unchecked, both buy strings stay empty, so neither buy query runs
            ' even if rows are ticked in DGVBuy or DGVBackBuy.
            If ChkBuy.Checked = True Then
                For Each row As DataGridViewRow In DGVBuy.Rows
                    ' The checkbox cell value is compared with True, so unticked rows and rows
                    ' whose box was never touched do not match and are left out.
                    If row.Cells("ClnSelect_B").Value = True Then
                        ' Every id gets a leading comma, so ticking factors 5 and 8 builds ",5,8"
                        ' here.
                        StrFactorIdBuy += "," & row.Cells("ClnIdFactor_B").Value
                    End If
                Next

                ' Returned-buy selections come from a separate grid with its own column names and
                ' build their own list.
                For Each row As DataGridViewRow In DGVBackBuy.Rows
                    If row.Cells("ClnSelect_BB").Value = True Then
                        StrFactorIdBackBuy += "," & row.Cells("ClnIdFactor_BB").Value
                    End If
                Next

                ' Removing the first character turns ",5,8" into "5,8". The guard is needed
                ' because Remove(0, 1) on an empty string would throw.
                If StrFactorIdBuy <> "" Then StrFactorIdBuy = StrFactorIdBuy.Remove(0, 1)
                If StrFactorIdBackBuy <> "" Then StrFactorIdBackBuy = StrFactorIdBackBuy.Remove(0, 1)
            End If

            ' Mirrors the buy block for the sell side and is controlled by ChkSel instead.
            If ChkSel.Checked = True Then
                For Each row As DataGridViewRow In DGVSel.Rows
                    If row.Cells("ClnSelect_S").Value = True Then
                        StrFactorIdSel += "," & row.Cells("ClnIdFactor_S").Value
                    End If
                Next

                For Each row As DataGridViewRow In DGVBackSel.Rows
                    If row.Cells("ClnSelect_BS").Value = True Then
                        StrFactorIdBackSel += "," & row.Cells("ClnIdFactor_BS").Value
                    End If
                Next

                ' Applies the same leading-comma trim as the buy side.
                If StrFactorIdSel <> "" Then StrFactorIdSel = StrFactorIdSel.Remove(0, 1)
                If StrFactorIdBackSel <> "" Then StrFactorIdBackSel = StrFactorIdBackSel.Remove(0, 1)

            End If

            ' Stays empty when no buy factor is ticked, and ExportExcel still receives it as its
            ' first argument.
            Dim dt As New DataTable

            If StrFactorIdBuy <> "" Then
                ' The innermost query joins the factor header, item lines, item definitions and
                ' person, and finds each item's added-value group through two LEFT JOINs. Items
                ' without a group therefore still appear, with rate 0 and an empty group name.
                ' MonAddedValue is rate × (Mon − DarsadMon) / 100; for example, rate 9, Mon
                ' 1000000 and DarsadMon 100000 give 9 × 900000 / 100 = 81000. The outer select
                ' renames the columns to the sheet headings and orders by factor, then item, using
                ' IdFactor and IdKala from the middle layer.
                Using da As New SqlDataAdapter("SELECT 'نام طرف حساب' = (NamePeople) " &
                          ",'نام شرکت' = (namCo) " &
                          ",'کد دستی' = (mCode) " &
                          ",'کد ملی' = (MelliCode) " &
                          ",'کد پستی' = (PostalCode) " &
                          ",'آدرس' = ([address]) " &
                          ",'کد اقتصادی' = (EconomicCode) " &
                          ",'نام کالا' =(kalaName) " &
                          ",'مبلغ' = (Mon) " &
                          ",'تخفیف' = (darsadMon) " &
                          ",'ارزش افزوده' = (MonAddedValue) " &
                          ",'گروه ارزش افزوده' =(NameGroupA) " &
                          "FROM ( " &
                              "SELECT NamePeople " &
                               ",namCo " &
                               ",mCode " &
                               ",MelliCode " &
                               ",PostalCode " &
                               ",[address] " &
                               ",EconomicCode " &
                               ",MonAddedValue " &
                               ",Mon " &
                               ",darsadMon " &
                               ",PeopleId " &
                               ",kalaName " &
                               ",IdFactor " &
                               ",IdKala " &
                               ",NameGroupA " &
                              "FROM ( " &
                                  "SELECT Define_People.nam As NamePeople " &
                                  ",namCo = isnull(Define_People.namCo, '') " &
                                  ",mCode = isnull(Define_People.mCode, '') " &
                                  ",MelliCode = isnull(Define_People.MelliCode, '') " &
                                  ",PostalCode = isnull(Define_People.PostalCode, '') " &
                                  ",[address] = isnull(Define_People.[address], '') " &
                                  ",EconomicCode = isnull(EconomicCode, '') " &
                                  ",Define_People.Id As PeopleId " &
                                  ",ListFactorBuy.IdFactor " &
                                  ",Define_Kala.Nam As kalaName " &
                                  ",Define_Kala.id As IdKala " &
                                  ",KalaFactorBuy.Mon " &
                                  ",KalaFactorBuy.darsadMon " &
                                  ",MonAddedValue=isnull(define_GroupAddvalue.Ezafat, 0) *  (KalaFactorBuy.Mon - KalaFactorBuy.DarsadMon) / 100 " &
                                  ",isnull(define_GroupAddvalue.NameGroupA,'') As NameGroupA " &
                              "FROM ListFactorBuy " &
                              "INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " &
                              "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBuy.IdKala " &
                              "LEFT JOIN Define_AddedValue ON Define_AddedValue.IdKala = KalaFactorBuy.IdKala " &
                              "LEFT JOIN define_GroupAddvalue ON define_GroupAddvalue.Id = Define_AddedValue.Idlink " &
                              "INNER JOIN Define_People ON Define_People.Id = ListFactorBuy.Idname " &
                              "WHERE ListFactorBuy.d_date >= @Date1 " &
                              "AND ListFactorBuy.d_date <= @Date2 " &
                              "AND ListFactorBuy.IdFactor IN (" & StrFactorIdBuy & ") " &
                              ") AS AllFactor" &
                          ") AS AllFactorGroup " &
                          "Order By AllFactorGroup.IdFactor,IdKala", ConectionBank)
                    ' Both dates are bound as text straight from the text boxes, so a ticked
                    ' factor whose d_date falls outside this range is not returned even though it
                    ' was selected.
                    da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)
                    ' An SQL error raised here jumps to the Catch, so no group is exported at all.
                    da.Fill(dt)
                End Using
            End If

            ' Returned-buy rows are kept in their own table and passed second to ExportExcel.
            Dim DtBack As New DataTable
            If StrFactorIdBackBuy <> "" Then
                ' Runs the same query as the buy one, but against ListFactorBackBuy and
                ' KalaFactorBackBuy. Because of the INNER JOINs, a line whose item or person row
                ' has no match is dropped, while missing added-value data only sets the amount to
                ' 0. A change to the columns or the formula has to be repeated in all four queries
                ' to keep the tables alike.
                Using da As New SqlDataAdapter("SELECT " &
                                             "'نام طرف حساب' = (NamePeople) " &
                                             ",'نام شرکت' = (namCo) " &
                                             ",'کد دستی' = (mCode) " &
                                             ",'کد ملی' = (MelliCode) " &
                                             ",'کد پستی' = (PostalCode) " &
                                             ",'آدرس' = ([address]) " &
                                             ",'کد اقتصادی' = (EconomicCode) " &
                                             ",'نام کالا' = (kalaName) " &
                                             ",'مبلغ' = (Mon) " &
                                             ",'تخفیف' = (darsadMon) " &
                                             ",'ارزش افزوده' = (MonAddedValue) " &
                                             ",'گروه ارزش افزوده' = (NameGroupA) " &
                                         "FROM ( " &
                                             "SELECT NamePeople " &
                                             ",namCo " &
                                             ",mCode " &
                                             ",MelliCode " &
                                             ",PostalCode " &
                                             ",[address] " &
                                             ",EconomicCode " &
                                             ",MonAddedValue " &
                                             ",Mon " &
                                             ",darsadMon " &
                                             ",PeopleId " &
                                             ",kalaName " &
                                             ",IdFactor " &
                                             ",IdKala " &
                                             ",NameGroupA " &
                                             "FROM ( " &
                                                 "SELECT Define_People.nam AS NamePeople " &
                                                 ",namCo = isnull(Define_People.namCo, '') " &
                                                 ",mCode = isnull(Define_People.mCode, '') " &
                                                 ",MelliCode = isnull(Define_People.MelliCode, '') " &
                                                 ",PostalCode = isnull(Define_People.PostalCode, '') " &
                                                 ",[address] = isnull(Define_People.[address], '') " &
                                                 ",EconomicCode = isnull(EconomicCode, '') " &
                                                 ",Define_People.Id AS PeopleId " &
                                                 ",ListFactorBackBuy.IdFactor " &
                                                 ",Define_Kala.Nam AS kalaName " &
                                                 ",Define_Kala.id AS IdKala " &
                                                 ",KalaFactorBackBuy.Mon " &
                                                 ",KalaFactorBackBuy.darsadMon " &
                                                 ",MonAddedValue = isnull(define_GroupAddvalue.Ezafat, 0) * (KalaFactorBackBuy.Mon - KalaFactorBackBuy.DarsadMon) / 100 " &
                                                 ",isnull(define_GroupAddvalue.NameGroupA, '') AS NameGroupA " &
                                                 "FROM ListFactorBackBuy " &
                                                 "INNER JOIN KalaFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " &
                                                 "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackBuy.IdKala " &
                                                 "LEFT JOIN Define_AddedValue ON Define_AddedValue.IdKala = KalaFactorBackBuy.IdKala " &
                                                 "LEFT JOIN define_GroupAddvalue ON define_GroupAddvalue.Id = Define_AddedValue.Idlink " &
                                                 "INNER JOIN Define_People ON Define_People.Id = ListFactorBackBuy.Idname " &
                                                 "WHERE ListFactorBackBuy.d_date >= @Date1 " &
                                                 "AND ListFactorBackBuy.d_date <= @Date2 " &
                                                 "AND ListFactorBackBuy.IdFactor IN (" & StrFactorIdBackBuy & ") " &
                                             ") AS AllFactor " &
                                         ") AS AllFactorGroup " &
                                         "ORDER BY AllFactorGroup.IdFactor " &
                                         ",IdKala", ConectionBank)
                    ' Uses the same date range as the buy query, so all four groups cover one
                    ' period.
                    da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)
                    ' If no row passes the ids and dates, DtBack keeps the query's columns but
                    ' holds no rows.
                    da.Fill(DtBack)
                End Using
            End If

            ' Sell rows are kept in their own table and passed third to ExportExcel.
            Dim dt3 As New DataTable
            If StrFactorIdSel <> "" Then
                ' Sell version of the query, reading ListFactorSell and KalaFactorSell with the
                ' same columns, headings and ordering as the buy query.
                Using da3 As New SqlDataAdapter("SELECT " &
                          "'نام طرف حساب' = (NamePeople) " &
                          ",'نام شرکت' = (namCo) " &
                          ",'کد دستی' = (mCode) " &
                          ",'کد ملی' = (MelliCode) " &
                          ",'کد پستی' = (PostalCode) " &
                          ",'آدرس' = ([address]) " &
                          ",'کد اقتصادی' = (EconomicCode) " &
                          ",'نام کالا' = (kalaName) " &
                          ",'مبلغ' = (Mon) " &
                          ",'تخفیف' = (darsadMon) " &
                          ",'ارزش افزوده' = (MonAddedValue) " &
                          ",'گروه ارزش افزوده' = (NameGroupA) " &
                      "FROM ( " &
                          "SELECT NamePeople " &
                          ",namCo " &
                          ",mCode " &
                          ",MelliCode " &
                          ",PostalCode " &
                          ",[address] " &
                          ",EconomicCode " &
                          ",MonAddedValue " &
                          ",Mon " &
                          ",darsadMon " &
                          ",PeopleId " &
                          ",kalaName " &
                          ",IdFactor " &
                          ",IdKala " &
                          ",NameGroupA " &
                      "FROM ( " &
                          "SELECT Define_People.nam AS NamePeople " &
                          ",namCo = isnull(Define_People.namCo, '') " &
                          ",mCode = isnull(Define_People.mCode, '') " &
                          ",MelliCode = isnull(Define_People.MelliCode, '') " &
                          ",PostalCode = isnull(Define_People.PostalCode, '') " &
                          ",[address] = isnull(Define_People.[address], '') " &
                          ",EconomicCode = isnull(EconomicCode, '') " &
                          ",Define_People.Id AS PeopleId " &
                          ",ListFactorSell.IdFactor " &
                          ",Define_Kala.Nam AS kalaName " &
                          ",Define_Kala.id AS IdKala " &
                          ",KalaFactorSell.Mon " &
                          ",KalaFactorSell.darsadMon " &
                          ",MonAddedValue = isnull(define_GroupAddvalue.Ezafat, 0) * (KalaFactorSell.Mon - KalaFactorSell.DarsadMon) / 100 " &
                          ",isnull(define_GroupAddvalue.NameGroupA, '') AS NameGroupA " &
                      "FROM ListFactorSell " &
                      "INNER JOIN KalaFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " &
                      "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala " &
                      "LEFT JOIN Define_AddedValue ON Define_AddedValue.IdKala = KalaFactorSell.IdKala " &
                      "LEFT JOIN define_GroupAddvalue ON define_GroupAddvalue.Id = Define_AddedValue.Idlink " &
                      "INNER JOIN Define_People ON Define_People.Id = ListFactorSell.Idname " &
                      "WHERE ListFactorSell.d_date >= @Date1 " &
                      "AND ListFactorSell.d_date <= @Date2 " &
                      "AND ListFactorSell.IdFactor IN (" & StrFactorIdSel & ") " &
                      ") AS AllFactor " &
                  ") AS AllFactorGroup " &
                  "ORDER BY AllFactorGroup.IdFactor " &
                  ",IdKala", ConectionBank)
                    ' These parameter names must match @Date1 and @Date2 in the command text
                    ' above, or the query fails.
                    da3.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
                    da3.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)
                    da3.Fill(dt3)
                End Using
            End If

            ' Returned-sell rows are kept in their own table and passed fourth to ExportExcel.
            Dim DtBack2 As New DataTable
            If StrFactorIdBackSel <> "" Then
                ' Returned-sell version of the query over ListFactorBackSell and
                ' KalaFactorBackSell, keeping the same column order as the other three so every
                ' table has the same layout.
                Using da4 As New SqlDataAdapter("SELECT " &
                      "'نام طرف حساب' = (NamePeople) " &
                      ",'نام شرکت' = (namCo) " &
                      ",'کد دستی' = (mCode) " &
                      ",'کد ملی' = (MelliCode) " &
                      ",'کد پستی' = (PostalCode) " &
                      ",'آدرس' = ([address]) " &
                      ",'کد اقتصادی' = (EconomicCode) " &
                      ",'نام کالا' = (kalaName) " &
                      ",'مبلغ' = (Mon) " &
                      ",'تخفیف' = (darsadMon) " &
                      ",'ارزش افزوده' = (MonAddedValue) " &
                      ",'گروه ارزش افزوده' = (NameGroupA) " &
                  "FROM ( " &
                      "SELECT NamePeople " &
                      ",namCo " &
                      ",mCode " &
                      ",MelliCode " &
                      ",PostalCode " &
                      ",[address] " &
                      ",EconomicCode " &
                      ",MonAddedValue " &
                      ",Mon " &
                      ",darsadMon " &
                      ",PeopleId " &
                      ",kalaName " &
                      ",IdFactor " &
                      ",IdKala " &
                      ",NameGroupA " &
                  "FROM ( " &
                      "SELECT Define_People.nam AS NamePeople " &
                      ",namCo = isnull(Define_People.namCo, '') " &
                      ",mCode = isnull(Define_People.mCode, '') " &
                      ",MelliCode = isnull(Define_People.MelliCode, '') " &
                      ",PostalCode = isnull(Define_People.PostalCode, '') " &
                      ",[address] = isnull(Define_People.[address], '') " &
                      ",EconomicCode = isnull(EconomicCode, '') " &
                      ",Define_People.Id AS PeopleId " &
                      ",ListFactorBackSell.IdFactor " &
                      ",Define_Kala.Nam AS kalaName " &
                      ",Define_Kala.id AS IdKala " &
                      ",KalaFactorBackSell.Mon " &
                      ",KalaFactorBackSell.darsadMon " &
                      ",MonAddedValue = isnull(define_GroupAddvalue.Ezafat, 0) * (KalaFactorBackSell.Mon - KalaFactorBackSell.DarsadMon) / 100 " &
                      ",isnull(define_GroupAddvalue.NameGroupA, '') AS NameGroupA " &
                  "FROM ListFactorBackSell " &
                  "INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " &
                  "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala " &
                  "LEFT JOIN Define_AddedValue ON Define_AddedValue.IdKala = KalaFactorBackSell.IdKala " &
                  "LEFT JOIN define_GroupAddvalue ON define_GroupAddvalue.Id = Define_AddedValue.Idlink " &
                  "INNER JOIN Define_People ON Define_People.Id = ListFactorBackSell.Idname " &
                  "WHERE ListFactorBackSell.d_date >= @Date1 " &
                  "AND ListFactorBackSell.d_date <= @Date2 " &
                  "AND ListFactorBackSell.IdFactor IN (" & StrFactorIdBackSel & ") " &
                  ") AS AllFactor " &
              ") AS AllFactorGroup " &
              "ORDER BY AllFactorGroup.IdFactor " &
              ",IdKala", ConectionBank)
                    ' Binds the same two text dates as the other queries.
                    da4.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
                    da4.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)
                    da4.Fill(DtBack2)
                End Using
            End If

            ' This check runs after the queries, so the warning appears only when all four id
            ' lists are empty. That includes the case where both ChkBuy and ChkSel are unchecked.
            If StrFactorIdBuy = "" And StrFactorIdBackBuy = "" And StrFactorIdSel = "" And StrFactorIdBackSel = "" Then
                MessageBox.Show("هیچ فاکتوری جهت دریافت خروجی اکسل انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Returns without calling ExportExcel, so nothing is written.
                Exit Sub
            Else
                ' The tables are passed in the order buy, returned buy, sell, returned sell, and
                ' tables for groups without selections arrive empty.
                ExportExcel(dt, DtBack, dt3, DtBack2)
            End If

        Catch ex As Exception
            ' Any failure from the grid reads, the queries or ExportExcel is sent to GetError with
            ' the message, stack trace and form name, and the method then ends without further
            ' action.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTTMSExport", "ExportExcel_SetDatatable")
        End Try
    End Sub

End Class
