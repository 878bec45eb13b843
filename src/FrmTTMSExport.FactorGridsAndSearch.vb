Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Newtonsoft.Json

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

#Region "Function"

    ''' <summary>
    ''' Looks up a code for one party's location and returns it as text, or "" when nothing matches.
    ''' DvZone and DvZone1 are form-level views shared with GetCity, so each call replaces the
    ''' filter the other left behind. A single quote inside State or City makes the name filter
    ''' invalid. That goes straight to the Catch and returns "", without trying the id lookup.
    ''' </summary>
    Private Function GetStat(State As String, City As String, IdState As String, IdCity As String) As String
        Try
            ' The first lookup matches by province and city name and returns that view's code
            ' column. Only when no row matches does it fall back to the numeric ids on DvZone1.
            ' The filter stays set on the view after return.
            DvZone.RowFilter = "Ostan='" & State & "' And Shahr='" & City & "'"
            ' Count reflects the new filter at once, so a name that matches nothing hands the
            ' choice to the ids. For example, IdState "3" and IdCity "12" give the filter IdOstan
            ' = 3 And IdCity = 12.
            If DvZone.Count = 0 Then
                ' The ids are placed unquoted, so an empty or non-numeric id makes the filter
                ' expression invalid. The Catch then returns "".
                DvZone1.RowFilter = "IdOstan = " & IdState & " And IdCity = " & IdCity
                If DvZone1.Count = 0 Then Return ""
                ' When several rows match, only the first in the view's order is used. The cell is
                ' converted to String on return, so a DBNull cell throws and the Catch gives "".
                Return DvZone1.Item(0)("IdOstanTTMS")
            Else
                ' A name match always wins over an id match, since DvZone1 is not consulted when
                ' DvZone has a row.
                Return DvZone.Item(0)("OstanCode")
            End If
        Catch ex As Exception
            ' Any failure, including views not yet assigned, gives "" the same as no match.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Must get the same four arguments as GetStat to land on the same zone row. Calling both for
    ''' one party runs each filter twice. An empty result means either no match or a failure, and
    ''' the two cannot be told apart.
    ''' </summary>
    Private Function GetCity(State As String, City As String, IdState As String, IdCity As String) As String
        Try
            ' This is the same two-step lookup as GetStat, but it returns the city code columns.
            DvZone.RowFilter = "Ostan='" & State & "' And Shahr='" & City & "'"
            If DvZone.Count = 0 Then
                DvZone1.RowFilter = "IdOstan = " & IdState & " And IdCity = " & IdCity
                If DvZone1.Count = 0 Then Return ""
                ' As in GetStat, the first matching row wins and a DBNull cell ends in the Catch.
                Return DvZone1.Item(0)("IdCityTTMS")
            Else
                Return DvZone.Item(0)("ShahrCode")
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Loads purchase invoices dated from TxtDate1 to TxtDate2, both ends included, into DGVBuy.
    ''' The outer MonFac removes MonAdd, adds back MonDec and adds the added value. For example,
    ''' items 1000, MonAdd 50, MonDec 20 and MonAddedValue 90 give an inner 1030 and an outer 1030 -
    ''' 50 + 20 + 90 = 1090. A NULL MonAdd or MonDec makes MonFac NULL, while a NULL MonAddedValue
    ''' counts as 0.
    ''' </summary>
    Private Sub FillDgvBuy()
        Try
            Dim TblBuy As New DataTable
            Dim Da As SqlDataAdapter
            ' The first branch takes Stat = 0 invoices with a LEFT JOIN, so parties without a
            ' TblTtmsBuyPeople row still appear with the placeholder type. The second takes Stat =
            ' 2 with an INNER JOIN, so those parties' Stat = 2 invoices are left out. A party with
            ' several TblTtmsBuyPeople rows repeats the invoice once per row.
            Da =
                New SqlClient.SqlDataAdapter(
                    "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac, Discount , MonAddedValue , D_date " &
                    "FROM ( SELECT ListFactorBuy.MonAdd , ListFactorBuy.MonAddedValue , ListFactorBuy.MonDec , ListFactorBuy.IdName , ListFactorBuy.IdFactor , Kind=N'خرید' , ListFactorBuy.D_date ," &
                    " Define_People.Nam AS Pname , TblTtmsBuyPeople.TypePeople , TblTtmsBuyPeople.TypeTTMS , ( ( SELECT ISNULL(SUM(KalaFactorBuy.Mon ),0) FROM KalaFactorBuy WHERE IdFactor =ListFactorBuy.IdFactor)+ListFactorBuy.MonAdd -ListFactorBuy.MonDec)AS MonFac, " &
                    "( SELECT ISNULL(SUM(KalaFactorBuy.DarsadMon ),0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor =ListFactorBuy.IdFactor)AS Discount FROM ListFactorBuy INNER JOIN Define_People ON ListFactorBuy.IdName = Define_People.ID LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople=ListFactorBuy.IdName WHERE " &
                    "ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =0 )AS AllBuy WHERE (D_Date>=@Date1 AND D_Date<=@Date2) UNION ALL " &
                    "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac, Discount , MonAddedValue , D_date " &
                    "FROM ( SELECT ListFactorBuy.MonAdd , ListFactorBuy.MonAddedValue , ListFactorBuy.MonDec , ListFactorBuy.IdName , ListFactorBuy.IdFactor , Kind=N'خرید' , ListFactorBuy.D_date ," &
                    " Define_People.Nam AS Pname , TblTtmsBuyPeople.TypePeople , TblTtmsBuyPeople.TypeTTMS , ( ( SELECT ISNULL(SUM(KalaFactorBuy.Mon ),0) FROM KalaFactorBuy WHERE IdFactor =ListFactorBuy.IdFactor)+ListFactorBuy.MonAdd -ListFactorBuy.MonDec)AS MonFac, " &
                    "( SELECT ISNULL(SUM(KalaFactorBuy.DarsadMon ),0) FROM KalaFactorBuy WHERE KalaFactorBuy.IdFactor =ListFactorBuy.IdFactor)AS Discount FROM ListFactorBuy INNER JOIN Define_People ON ListFactorBuy.IdName = Define_People.ID INNER JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople=ListFactorBuy.IdName WHERE ListFactorBuy.Activ =1 AND ListFactorBuy.Stat =2 )AS AllABuy" &
                    " WHERE (D_Date>=@Date1 AND D_Date<=@Date2)", DataSource)
            ' The parameters carry the text boxes' strings as they are.
            ' CbSeasons_SelectedIndexChanged builds them as zero-padded yyyy/MM/dd, so text order
            ' and date order agree.
            Da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)

            ' Fill opens the connection if it is closed and closes it again afterwards. It creates
            ' one DataTable column per selected column.
            Da.Fill(TblBuy)

            ' Replacing DataSource rebuilds the grid's rows from the new table, so earlier
            ' invoices disappear even when the query returns none.
            DGVBuy.DataSource = TblBuy
            TblBuy.Dispose()
        Catch ex As Exception
            ' On failure the error is reported with form and method names, and the grid keeps its
            ' previous contents.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "FillDgvBuy")
        End Try
    End Sub

    ''' <summary>
    ''' Loads purchase returns for the same range into DGVBackBuy, using the same MonFac arithmetic
    ''' as FillDgvBuy. Party types come from TblTtmsBuyPeople through a LEFT JOIN. A party with no
    ''' row there shows the placeholder label, and one with several rows shows the return once per
    ''' row.
    ''' </summary>
    Private Sub FillDgvBackBuy()
        Try
            Dim TblBackBuy As New DataTable
            Dim Da As SqlDataAdapter


            ' Return-from-purchase invoices have no Stat condition, so every active one in the
            ' date range is listed.
            Da =
                           New SqlClient.SqlDataAdapter(
                               "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac, Discount , MonAddedValue , D_date " &
                               "FROM ( SELECT ListFactorBackBuy.MonAdd , ListFactorBackBuy.MonAddedValue , ListFactorBackBuy.MonDec , ListFactorBackBuy.IdName , TblTtmsBuyPeople.TypePeople , TblTtmsBuyPeople.TypeTTMS , ListFactorBackBuy.IdFactor , Kind=N'برگشت از خرید' , ListFactorBackBuy.D_date , Define_People.Nam AS Pname , " &
                               "( ( SELECT ISNULL(SUM(KalaFactorBackBuy.Mon ),0) FROM KalaFactorBackBuy WHERE IdFactor =ListFactorBackBuy.IdFactor)+ListFactorBackBuy.MonAdd -ListFactorBackBuy.MonDec)AS MonFac, " &
                               "( SELECT ISNULL(SUM(KalaFactorBackBuy.DarsadMon ),0) FROM KalaFactorBackBuy WHERE KalaFactorBackBuy.IdFactor =ListFactorBackBuy.IdFactor)AS Discount " &
                               "FROM ListFactorBackBuy INNER JOIN Define_People ON ListFactorBackBuy.IdName = Define_People.ID LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople = ListFactorBackBuy.IdName WHERE ListFactorBackBuy.Activ =1 )AllBBuy " &
                               "WHERE ( D_Date>=@Date1 AND D_Date<=@Date2)", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)

            Da.Fill(TblBackBuy)
            DGVBackBuy.DataSource = TblBackBuy
            TblBackBuy.Dispose()
        Catch ex As Exception
            ' Each loader reports its own failure and returns normally, so ShowFactors still moves
            ' on to the next grid and the totals.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "FillDgvBackBuy")
        End Try
    End Sub

    ''' <summary>
    ''' Loads sales into DGVSel, taking party types from TblTtmsSelPeople rather than the buy table.
    ''' Sales whose Stat is neither 3 nor 5 never reach this grid, so the search on this tab reports
    ''' them as not found.
    ''' </summary>
    Private Sub FillDgvSel()
        Try
            Dim TblSell As New DataTable
            Dim Da As SqlDataAdapter
            ' Stat = 3 and Stat = 5 sales come from two otherwise identical branches joined by
            ' UNION ALL, and both carry the same Kind label.
            Da =
                 New SqlClient.SqlDataAdapter(
                     "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac, Discount , MonAddedValue , D_date " &
                     "FROM ( SELECT ListFactorSell.MonAdd , ListFactorSell.MonAddedValue , ListFactorSell.MonDec , ListFactorSell.IdName , ListFactorSell.IdFactor , Kind=N'فروش' , TypePeople , TypeTTMS , ListFactorSell.D_date , Define_People.Nam AS Pname , " &
                     "( ( SELECT ISNULL(SUM(KalaFactorSell.Mon ),0) FROM KalaFactorSell WHERE IdFactor =ListFactorSell.IdFactor)+ListFactorSell.MonAdd -ListFactorSell.MonDec)AS MonFac, " &
                     "( SELECT ISNULL(SUM(KalaFactorSell.DarsadMon ),0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor =ListFactorSell.IdFactor)AS Discount FROM ListFactorSell " &
                     "INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID LEFT JOIN TblTtmsSelPeople ON TblTtmsSelPeople.IdPeople = ListFactorSell.IdName WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =3 ) As AllSell " &
                     "WHERE ( D_Date>=@Date1 AND D_Date<=@Date2) UNION ALL " &
                     "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac, Discount , MonAddedValue , D_date " &
                     "FROM ( SELECT ListFactorSell.MonAdd , ListFactorSell.MonAddedValue , ListFactorSell.MonDec , ListFactorSell.IdName , ListFactorSell.IdFactor , Kind=N'فروش' , TypePeople , TypeTTMS , ListFactorSell.D_date , Define_People.Nam AS Pname , " &
                     "( ( SELECT ISNULL(SUM(KalaFactorSell.Mon ),0) FROM KalaFactorSell WHERE IdFactor =ListFactorSell.IdFactor)+ListFactorSell.MonAdd -ListFactorSell.MonDec)AS MonFac, " &
                     "( SELECT ISNULL(SUM(KalaFactorSell.DarsadMon ),0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor =ListFactorSell.IdFactor)AS Discount FROM ListFactorSell INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID LEFT JOIN TblTtmsSelPeople " &
                     "ON TblTtmsSelPeople.IdPeople = ListFactorSell.IdName WHERE ListFactorSell.Activ =1 AND ListFactorSell.Stat =5) As AllASell " &
                     "WHERE ( D_Date>=@Date1 AND D_Date<=@Date2)", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)

            Da.Fill(TblSell)
            DGVSel.DataSource = TblSell
            TblSell.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "FillDgvSel")
        End Try
    End Sub

    ''' <summary>
    ''' Loads sale returns into DGVBackSel, joining TblTtmsSelPeople with a LEFT JOIN as the sales
    ''' loader does.
    ''' </summary>
    Private Sub FillDgvBackSel()
        Try
            Dim TblBackSell As New DataTable
            Dim Da As SqlDataAdapter
            ' Like the purchase-return query, this one has no Stat condition, so every active sale
            ' return in the range is listed. Its outer MonFac is the item total plus the added
            ' value.
            Da =
                New SqlClient.SqlDataAdapter(
                    "SELECT IdFactor , PName , ISNULL(TypePeople ,N'تعیین نشده') AS TypePeople , ISNULL( TypeTTMS ,N'تعیین نشده') AS TypeTTMS , IdName , Kind , (MonFac-MonAdd +MonDec+ISNULL(MonAddedValue, 0))AS MonFac , Discount , MonAddedValue , D_date " &
                    "FROM ( SELECT ListFactorBackSell.MonAdd , ListFactorBackSell.MonAddedValue , ListFactorBackSell.MonDec , ListFactorBackSell.IdName , ListFactorBackSell.IdFactor , Kind=N'برگشت از فروش' , TypePeople , TypeTTMS , ListFactorBackSell.D_date ," &
                    " Define_People.Nam AS Pname , ( ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon ),0) FROM KalaFactorBackSell WHERE IdFactor =ListFactorBackSell.IdFactor)+ListFactorBackSell.MonAdd -ListFactorBackSell.MonDec)AS MonFac, " &
                    "( SELECT ISNULL(SUM(KalaFactorBackSell.DarsadMon ),0) FROM KalaFactorBackSell WHERE KalaFactorBackSell.IdFactor =ListFactorBackSell.IdFactor)AS Discount FROM ListFactorBackSell INNER JOIN Define_People ON ListFactorBackSell.IdName = Define_People.ID LEFT JOIN TblTtmsSelPeople ON TblTtmsSelPeople.IdPeople = ListFactorBackSell.IdName WHERE ListFactorBackSell.Activ =1) As AllBSell WHERE ( D_Date>=@Date1 AND D_Date<=@Date2)", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Date1", TxtDate1.Text)
            Da.SelectCommand.Parameters.AddWithValue("@Date2", TxtDate2.Text)

            Da.Fill(TblBackSell)
            DGVBackSel.DataSource = TblBackSell
            TblBackSell.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "FillDgvBackSel")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes all four grids for the range in TxtDate1 and TxtDate2, then the totals.
    ''' CbSeasons_SelectedIndexChanged sets both dates just before calling it.
    ''' </summary>
    Private Sub ShowFactors()
        ' With either date empty nothing is reloaded, and all four grids keep their previous rows.
        If TxtDate1.Text = "" Or TxtDate2.Text = "" Then Exit Sub
        ' The load order is buy, return-buy, sell, return-sell, the same order as tab indexes 0 to
        ' 3 used by CalculateMon and the search.
        FillDgvBuy()
        ' DoEvents lets the form repaint and handle queued input between the four queries.
        Application.DoEvents()
        FillDgvBackBuy()
        Application.DoEvents()
        FillDgvSel()
        Application.DoEvents()
        FillDgvBackSel()
        Application.DoEvents()
        ' Totals are computed only after all four grids are filled.
        CalculateMon()
    End Sub
#End Region


    ''' <summary>
    ''' Any earlier text is removed, the red not-found message included. The colour stays until the
    ''' next search or tab change sets it.
    ''' </summary>
    Private Sub TxtSearchName_Enter(sender As Object, e As EventArgs) Handles TxtSearch.Enter
        ' Entering the box clears its prompt or last result text.
        TxtSearch.Text = ""
    End Sub

    ''' <summary>
    ''' Sets every row's select cell in the current tab's grid to this box's state, and an empty
    ''' grid is left unchanged. TabChangeTime is raised by TabTTMS_SelectedIndexChanged around its
    ''' own reset of this box.
    ''' </summary>
    Private Sub ChkSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectAll.CheckedChanged
        ' Only the grid of the current tab is changed. Index 0 to 3 must match the page order buy,
        ' return-buy, sell, return-sell, and each column name must match its grid.
        If TabChangeTime Then Exit Sub
        If TabTTMS.SelectedIndex = 0 Then
            For Each r As DataGridViewRow In DGVBuy.Rows
                r.Cells("ClnSelect_B").Value = ChkSelectAll.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 1 Then
            For Each r As DataGridViewRow In DGVBackBuy.Rows
                r.Cells("ClnSelect_BB").Value = ChkSelectAll.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 2 Then
            For Each r As DataGridViewRow In DGVSel.Rows
                r.Cells("ClnSelect_S").Value = ChkSelectAll.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 3 Then
            For Each r As DataGridViewRow In DGVBackSel.Rows
                r.Cells("ClnSelect_BS").Value = ChkSelectAll.Checked
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each tab switch unticks the select-all box, restores the search prompt and recomputes the
    ''' totals for the grid now shown.
    ''' </summary>
    Private Sub TabTTMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabTTMS.SelectedIndexChanged
        Try
            ' Clearing ChkSelectAll raises its CheckedChanged, which would untick every row of the
            ' newly shown grid. The flag makes that handler exit for this one change.
            TabChangeTime = True
            ChkSelectAll.Checked = False
            ' The search box is reset to its prompt text in black, replacing any red not-found
            ' message from the previous tab.
            TxtSearch.Text = "جستجو فاکتور"
            TxtSearch.ForeColor = Color.Black
            TabChangeTime = False
            ' Totals are per tab, so they are redone after every switch even though no grid was
            ' reloaded.
            CalculateMon()
        Catch ex As Exception
            ' The flag is reset here as well, so a failure cannot leave the select-all box ignored
            ' for good.
            TabChangeTime = False
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "TabTTMS_SelectedIndexChanged")
        End Try

    End Sub

    ''' <summary>
    ''' Any key typed into the search box, Enter and Backspace included, opens the invoice picker
    ''' for the current tab, and the pressed character seeds its search. Afterwards the grid cell
    ''' whose invoice id equals IdKala is selected, or a red not-found message is shown. The four
    ''' branches differ only in invoice table, grid and column suffix, so a change to one usually
    ''' belongs in all four.
    ''' </summary>
    Private Sub TxtSearch_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles TxtSearch.KeyPress
        If TabTTMS.SelectedIndex = 0 Then
            ' Using disposes the picker as soon as ShowDialog returns, and nothing is read from
            ' frm afterwards.
            Using frm As New Factor_List2
                ' The lookup lists every active invoice with no date limit. A chosen invoice
                ' outside the loaded range is therefore reported as not found.
                frm.Str =
                    "SELECT ListFactorBuy.IdFactor,isnull(ListFactorBuy.Sanad,'') As ManualCode, ListFactorBuy.D_date, isnull(Define_Visitor.Nam,'') AS visitor, isnull(ListFactorBuy.IdVisitor,'') as IdVisitor, Define_People.Nam, Define_Ostan.NamO, Define_City.NamCI, Define_Part.NamP,isnull( Define_People.[address],'') As [address],ListFactorBuy.IdUser FROM ListFactorBuy INNER JOIN " &
                    "Define_People ON ListFactorBuy.IdName = Define_People.ID Left Outer Join Define_Visitor ON ListFactorBuy.IdVisitor = Define_Visitor.Id INNER JOIN Define_Ostan ON Define_People.IdOstan = Define_Ostan.Code INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code AND Define_Ostan.Code = Define_City.IdOstan INNER JOIN Define_part ON Define_People.IdPart = Define_Part.Code" &
                    " WHERE ListFactorBuy.Activ = 1 ORDER BY IdFactor"


                ' The pressed key is passed on as the dialog's first search character.
                frm.TxtSearch.Text = e.KeyChar
                TxtSearch.Focus()
                ' ShowDialog blocks until the picker closes, so the checks below see the values
                ' left in Tmp_Namkala and IdKala.
                frm.ShowDialog()
            End Using
            ' Marked handled so the key is not also typed into this box.
            e.Handled = True
            ' The dialog's choice is read from Tmp_Namkala and IdKala after it closes. An empty
            ' Tmp_Namkala means nothing was chosen.
            If Tmp_Namkala = "" = False Then
                ' The chosen text is shown first and is replaced by the red message if no row
                ' matches.
                TxtSearch.Text = Tmp_Namkala
                ' Only the first row with a matching IdFactor is selected.
                For Each r As DataGridViewRow In DGVBuy.Rows
                    ' The comparison is late-bound Visual Basic equality, so a numeric cell and a
                    ' string IdKala with the same digits compare as equal.
                    If r.Cells("ClnIdFactor_B").Value = IdKala Then
                        ' Setting Selected marks the cell but does not make it current, so the
                        ' grid is not scrolled to bring the row into view.
                        r.Cells("ClnIdFactor_B").Selected = True
                        TxtSearch.ForeColor = Color.Black
                        ' Exit Sub leaves the whole handler, which is why the not-found lines
                        ' below run only when the loop finds nothing.
                        Exit Sub
                    End If
                Next

                ' Reached when something was chosen but no loaded row has its id. This happens for
                ' a buy invoice whose Stat is not 0 or 2, or one dated outside the current season.
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            Else
                ' Nothing was chosen in the picker, and this is reported with the same message as
                ' a missing row.
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            End If
        ElseIf TabTTMS.SelectedIndex = 1 Then
            Using frm As New Factor_List2
                ' The same lookup over purchase returns. As on the buy tab it has no date limit,
                ' so a return from another season ends as not found.
                frm.Str =
                    "SELECT ListFactorBackBuy.IdFactor,isnull(ListFactorBackBuy.Sanad,'') As ManualCode, ListFactorBackBuy.D_date, isnull(Define_Visitor.Nam,'') AS visitor, isnull(ListFactorBackBuy.IdVisitor,'') as IdVisitor, Define_People.Nam, Define_Ostan.NamO, Define_City.NamCI, Define_Part.NamP,isnull( Define_People.[address],'') As [address],ListFactorBackBuy.IdUser FROM ListFactorBackBuy INNER JOIN " &
                    "Define_People ON ListFactorBackBuy.IdName = Define_People.ID Left Outer Join Define_Visitor ON ListFactorBackBuy.IdVisitor = Define_Visitor.Id INNER JOIN Define_Ostan ON Define_People.IdOstan = Define_Ostan.Code INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code AND Define_Ostan.Code = Define_City.IdOstan INNER JOIN Define_part ON Define_People.IdPart = Define_Part.Code " &
                    "WHERE ListFactorBackBuy.Activ = 1 ORDER BY IdFactor"
                frm.TxtSearch.Text = e.KeyChar
                TxtSearch.Focus()
                frm.ShowDialog()
            End Using
            e.Handled = True
            If Tmp_Namkala = "" = False Then
                TxtSearch.Text = Tmp_Namkala
                For Each r As DataGridViewRow In DGVBackBuy.Rows
                    ' Matches on the return-buy id column, and only the first match is selected.
                    If r.Cells("ClnIdFactor_BB").Value = IdKala Then
                        r.Cells("ClnIdFactor_BB").Selected = True
                        TxtSearch.ForeColor = Color.Black
                        Exit Sub
                    End If
                Next
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            Else
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            End If
        ElseIf TabTTMS.SelectedIndex = 2 Then
            Using frm As New Factor_List2
                ' Lists every active sale whatever its Stat, while DGVSel holds only Stat 3 and 5
                ' sales. Picking any other sale ends in the not-found message.
                frm.Str =
                    "SELECT ListFactorSell.IdFactor,isnull(ListFactorSell.Sanad, '') AS ManualCode, ListFactorSell.D_date, isnull(Define_Visitor.Nam,'') AS visitor, isnull(ListFactorSell.IdVisitor,'') as IdVisitor, Define_People.Nam, Define_Ostan.NamO, Define_City.NamCI, Define_Part.NamP,isnull( Define_People.[address],'') As [address],ListFactorSell.IdUser FROM ListFactorSell INNER JOIN" &
                    " Define_People ON ListFactorSell.IdName = Define_People.ID Left Outer Join Define_Visitor ON ListFactorSell.IdVisitor = Define_Visitor.Id INNER JOIN Define_Ostan ON Define_People.IdOstan = Define_Ostan.Code INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code AND Define_Ostan.Code = Define_City.IdOstan INNER JOIN Define_part ON Define_People.IdPart = Define_Part.Code" &
                    " WHERE ListFactorSell.Activ = 1 ORDER BY IdFactor"
                frm.TxtSearch.Text = e.KeyChar
                TxtSearch.Focus()
                frm.ShowDialog()
            End Using
            e.Handled = True
            If Tmp_Namkala = "" = False Then
                TxtSearch.Text = Tmp_Namkala
                For Each r As DataGridViewRow In DGVSel.Rows
                    ' Matches on the sale id column, and only the first match is selected.
                    If r.Cells("ClnIdFactor_S").Value = IdKala Then
                        r.Cells("ClnIdFactor_S").Selected = True
                        TxtSearch.ForeColor = Color.Black
                        Exit Sub
                    End If
                Next
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            Else
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            End If
        ElseIf TabTTMS.SelectedIndex = 3 Then
            Using frm As New Factor_List2
                ' The same lookup over sale returns, again without a date limit.
                frm.Str =
                    "SELECT ListFactorBackSell.IdFactor,isnull(ListFactorBackSell.Sanad, '') AS ManualCode, ListFactorBackSell.D_date, isnull(Define_Visitor.Nam,'') AS visitor, isnull(ListFactorBackSell.IdVisitor,'') as IdVisitor, Define_People.Nam, Define_Ostan.NamO, Define_City.NamCI, Define_Part.NamP,isnull( Define_People.[address],'') As [address],ListFactorBackSell.IdUser FROM ListFactorBackSell INNER JOIN Define_People " &
                    "ON ListFactorBackSell.IdName = Define_People.ID Left Outer Join Define_Visitor ON ListFactorBackSell.IdVisitor = Define_Visitor.Id INNER JOIN Define_Ostan ON Define_People.IdOstan = Define_Ostan.Code INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code AND Define_Ostan.Code = Define_City.IdOstan INNER JOIN Define_part ON Define_People.IdPart = Define_Part.Code WHERE ListFactorBackSell.Activ = 1 ORDER BY IdFactor"
                frm.TxtSearch.Text = e.KeyChar
                TxtSearch.Focus()
                frm.ShowDialog()
            End Using
            e.Handled = True
            If Tmp_Namkala = "" = False Then
                TxtSearch.Text = Tmp_Namkala
                For Each r As DataGridViewRow In DGVBackSel.Rows
                    ' Matches on the sale-return id column, and only the first match is selected.
                    If r.Cells("ClnIdFactor_BS").Value = IdKala Then
                        r.Cells("ClnIdFactor_BS").Selected = True
                        TxtSearch.ForeColor = Color.Black
                        Exit Sub
                    End If
                Next
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            Else
                TxtSearch.Text = "فاکتوری با این شماره پیدا نشد"
                TxtSearch.ForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps the year up by one and reloads the current season for it. The new year is written back
    ''' as text, and the season handler exits without loading if no season is selected.
    ''' </summary>
    Private Sub BtnUp_Click(sender As Object, e As EventArgs) Handles BtnUp.Click
        ' CInt throws if the year box is not a whole number. There is no upper limit.
        Txtyear.Text = CInt(Txtyear.Text) + 1
        ' Reloads for the new year. The season handler is called with Nothing for both sender and
        ' e.
        CbSeasons_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' For example, from 1398 the year becomes 1397 and the season is reloaded. From 1396 it drops
    ''' to 1395, fails the test and is put back to 1396 with a message.
    ''' </summary>
    Private Sub BtnDown_Click(sender As Object, e As EventArgs) Handles BtnDown.Click
        Txtyear.Text = CInt(Txtyear.Text) - 1
        ' 1396 is the lowest allowed year. Stepping down from 1396 resets to 1396 and returns
        ' without reloading.
        If CInt(Txtyear.Text) > 1395 = False Then
            ' The grids are not reloaded here, so they still show the season loaded before the
            ' click.
            Txtyear.Text = 1396
            MessageBox.Show("امکان دریافت خروجی فایل خرید و فروش فصلی منطبق با فرمت سال(1395) و قبل از آن وجود ندارد", "کاربر گرامی",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
            Exit Sub
        End If
        CbSeasons_SelectedIndexChanged(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Opens on the season of today's date. Setting SelectedIndex raises CbSeasons_SelectedIndexChanged,
    ''' which loads the four grids.
    ''' </summary>
    Private Sub FrmTTMSExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetDate(0) is read as yyyy/MM/dd text: characters 0 to 3 give the year and 5 to 6 the
        ' month. The year must be set first, because the season handler that fires next exits
        ' unless Txtyear is numeric.
        Txtyear.Text = GetDate(0).Substring(0, 4)
        ' Integer division maps months to season indexes: month 7 gives (7 - 1) \ 3 = 2, and month
        ' 12 gives 3. If the combo already holds this index, no change event fires and nothing
        ' loads.
        CbSeasons.SelectedIndex = (CInt(GetDate(0).Substring(5, 2)) - 1) \ 3
    End Sub

    ''' <summary>
    ''' Season n (0 = spring) covers months 3n+1 to 3n+3 of the year in Txtyear. Dates are
    ''' compared as yyyy/MM/dd text, so winter ends at 12/30 in every year.
    ''' </summary>
    Private Sub CbSeasons_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbSeasons.SelectedIndexChanged
        ' Both tests are always evaluated. With no season selected (index -1) or a non-numeric
        ' year, the dates and grids stay as they are.
        If CbSeasons.SelectedIndex < 0 Or Not IsNumeric(Txtyear.Text) Then Exit Sub
        ' Indexed by season, and each entry is the month and day of that season's last date.
        Dim EndDay() As String = {"03/31", "06/31", "09/30", "12/30"}
        ' For example, year 1402 and index 1 give TxtDate1 1402/04/01 and TxtDate2 1402/06/31. The
        ' "00" format pads the month to two digits so that text comparison follows date order.
        TxtDate1.Text = Txtyear.Text & "/" & Format(CbSeasons.SelectedIndex * 3 + 1, "00") & "/01"
        TxtDate2.Text = Txtyear.Text & "/" & EndDay(CbSeasons.SelectedIndex)
        ' ShowFactors reads the two dates just written.
        ShowFactors()
    End Sub

    ''' <summary>
    ''' Draws a caption at a fixed point near the top right, and each row's 1-based number 40 pixels
    ''' left of the grid's right edge, shifted by the row's X. The caption is redrawn on every row's
    ''' paint. Both positions come from the grid width, so resizing the grid moves them.
    ''' </summary>
    Private Sub DGVBuy_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVBuy.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVBuy.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVBuy.DefaultCellStyle.Font, brushRowPostPaint, DGVBuy.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVBuy.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVBuy.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same drawing as DGVBuy_RowPostPaint, for the return-buy grid. The four handlers must change
    ''' together to keep the grids alike.
    ''' </summary>
    Private Sub DGVBackBuy_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVBackBuy.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVBackBuy.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVBackBuy.DefaultCellStyle.Font, brushRowPostPaint, DGVBackBuy.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVBackBuy.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVBackBuy.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same drawing as DGVBuy_RowPostPaint, for the sales grid.
    ''' </summary>
    Private Sub DGVSel_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVSel.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVSel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVSel.DefaultCellStyle.Font, brushRowPostPaint, DGVSel.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVSel.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVSel.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

    ''' <summary>
    ''' Same drawing as DGVBuy_RowPostPaint, for the sale-return grid.
    ''' </summary>
    Private Sub DGVBackSel_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVBackSel.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGVBackSel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGVBackSel.DefaultCellStyle.Font, brushRowPostPaint, DGVBackSel.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGVBackSel.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGVBackSel.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub

End Class
