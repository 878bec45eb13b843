Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports ClosedXML.Excel

Partial Public Class FrmTTMSExport
    Inherits Form

    ''' <summary>
    ''' Builds the report data from the rows ticked in the four invoice grids, checks counterparty
    ''' and item fields, and lets the user continue or cancel when errors exist. It returns one row
    ''' per person when ChkGroupByPeople is ticked and one row per item otherwise. The result is
    ''' empty after a cancel or a failure.
    ''' </summary>
    Private Function Validation() As DataTable
        ' dt starts with no columns, and only Fill creates them, from the aliases of whichever
        ' query runs. A failure before Fill therefore returns a table with neither rows nor
        ' columns. A failure after Fill, or a cancel, returns the columns with no rows.
        Dim dt As New DataTable

        ' Every step that can throw sits inside this Try: reading grid cells, building and running
        ' the query, and the checks. The method therefore always hands a DataTable back to its
        ' caller instead of passing on an exception.
        Try
            ' These are eight comma lists of invoice IDs: buy, buy return, sale and sale return,
            ' each split by the grid's less5 flag. Unflagged invoices are queried with person and
            ' item detail (TotalOrNot = 0), flagged ones only as totals (TotalOrNot = 1).
            Dim IdFactorBuy, IdFactorBackBuy, IdFactorSel, IdFactorBackSel, IdFactorBuyL5, IdFactorBackBuyL5, IdFactorSelL5, IdFactorBackSelL5 As String
            ' Each list starts empty so that the concatenation below begins with the first ID. The
            ' emptiness test further down relies on this to tell that no row of that kind was
            ' ticked.
            IdFactorBuy = ""
            IdFactorBackBuy = ""
            IdFactorSel = ""
            IdFactorBackSel = ""
            IdFactorBuyL5 = ""
            IdFactorBackBuyL5 = ""
            IdFactorSelL5 = ""
            IdFactorBackSelL5 = ""
            ' DtError is a new table on every call, so errors from an earlier run never carry
            ' over. It collects one row per failed check, and nothing reads it until the loop over
            ' dt ends and it feeds the dialog.
            Dim DtError As New DataTable
            If DtError.Columns.Contains("Id") = False Then
                ' Id holds a person ID (Idname) for counterparty errors and an item ID (Idkala)
                ' for the item category error. The same number can stand for a person and an item,
                ' and only the message tells them apart.
                DtError.Columns.Add("Id", GetType(String))
            End If
            If DtError.Columns.Contains("Error") = False Then
                DtError.Columns.Add("Error", GetType(String))
            End If
            If DtError.Columns.Contains("Name") = False Then
                ' Name mirrors Id. It holds the person's name for counterparty errors and the item
                ' name for the category error, taken from the dt row when the error row is built.
                DtError.Columns.Add("Name", GetType(String))
            End If
            ' Need is a String column, so it holds "0" or "1"; 1 marks a required error and 0 an
            ' optional one.
            If DtError.Columns.Contains("Need") = False Then
                DtError.Columns.Add("Need", GetType(String))
            End If

            ' ChkBuy covers both the buy and the buy-return grids, and ChkSel covers both sale
            ' grids. An unticked box leaves its lists empty.
            If ChkBuy.Checked = True Then
                ' Every row of the buy grid is visited. A row adds an ID only when its select cell
                ' compares equal to True. Example: ticked rows with IDs 12 (not flagged) and 40
                ' (flagged) leave IdFactorBuy as "12," and IdFactorBuyL5 as "40,".
                For Each rowitem As DataGridViewRow In DGVBuy.Rows
                    If rowitem.Cells("ClnSelect_B").Value = True Then
                        ' The less5 flag is read only for ticked rows, so an unticked row is
                        ' skipped whatever its flag says.
                        If rowitem.Cells("Clnless5_B").Value = True Then
                            ' CLng makes each entry a whole number, and a cell it cannot convert
                            ' throws into the Catch. Every ID is followed by a comma that is
                            ' trimmed below.
                            IdFactorBuyL5 = IdFactorBuyL5 & CLng(rowitem.Cells("ClnIdFactor_B").Value) & ","
                        Else
                            ' Unflagged IDs go to the list read by the TotalOrNot = 0 query
                            ' branches, whose rows get the full person checks and, in per-item
                            ' mode, the item check.
                            IdFactorBuy = IdFactorBuy & CLng(rowitem.Cells("ClnIdFactor_B").Value) & ","
                        End If
                    End If
                Next
                ' The buy-return grid is read under the same ChkBuy test, with its own column
                ' suffix _BB. Cells are looked up by column name, so a grid column that is renamed
                ' makes the lookup throw, and the whole method falls into the Catch.
                For Each rowitem As DataGridViewRow In DGVBackBuy.Rows
                    If rowitem.Cells("ClnSelect_BB").Value = True Then
                        If rowitem.Cells("Clnless5_BB").Value = True Then
                            IdFactorBackBuyL5 = IdFactorBackBuyL5 & CLng(rowitem.Cells("ClnIdFactor_BB").Value) & ","
                        Else
                            IdFactorBackBuy = IdFactorBackBuy & CLng(rowitem.Cells("ClnIdFactor_BB").Value) & ","
                        End If
                    End If
                Next
            End If
            If ChkSel.Checked = True Then
                ' The sale grid follows the same pattern with suffix _S and fills IdFactorSel and
                ' IdFactorSelL5.
                For Each rowitem As DataGridViewRow In DGVSel.Rows
                    If rowitem.Cells("ClnSelect_S").Value = True Then
                        If rowitem.Cells("Clnless5_S").Value = True Then
                            IdFactorSelL5 = IdFactorSelL5 & CLng(rowitem.Cells("ClnIdFactor_S").Value) & ","
                        Else
                            IdFactorSel = IdFactorSel & CLng(rowitem.Cells("ClnIdFactor_S").Value) & ","
                        End If
                    End If
                Next
                ' The sale-return grid uses suffix _BS and fills the two back-sale lists. As in
                ' the other grids, IDs enter the lists in grid row order.
                For Each rowitem As DataGridViewRow In DGVBackSel.Rows
                    If rowitem.Cells("ClnSelect_BS").Value = True Then
                        If rowitem.Cells("Clnless5_BS").Value = True Then
                            IdFactorBackSelL5 = IdFactorBackSelL5 & CLng(rowitem.Cells("ClnIdFactor_BS").Value) & ","
                        Else
                            IdFactorBackSel = IdFactorBackSel & CLng(rowitem.Cells("ClnIdFactor_BS").Value) & ","
                        End If
                    End If
                Next
            End If
            ' An empty list becomes (0) because IN () is not valid SQL, which relies on no invoice
            ' having IdFactor 0. Otherwise the trailing comma is cut and the list is wrapped, so
            ' "12,40," becomes "(12,40)".
            If ChkBuy.Checked = False Or IdFactorBuy = "" Then
                ' With ChkBuy unticked, or no unflagged buy row ticked, the list becomes (0).
                ' Every query branch can then be written with an IN list unconditionally, and this
                ' branch simply contributes no rows.
                IdFactorBuy = "(0)"
            Else
                ' Remove drops exactly one character, at index Length - 1. Each appended ID brings
                ' its own comma, so that character is always the trailing comma and never a digit.
                IdFactorBuy = IdFactorBuy.Remove(IdFactorBuy.Length - 1, 1)
                IdFactorBuy = "(" & IdFactorBuy & ")"
            End If
            ' The same two-way choice repeats for each of the eight lists. When a box is unticked
            ' its lists are already empty, so either condition alone sends them to (0).
            If ChkBuy.Checked = False Or IdFactorBuyL5 = "" Then
                IdFactorBuyL5 = "(0)"
            Else
                ' The L5 lists get the same treatment. An empty flagged list becomes (0) even when
                ' the unflagged list of the same kind has IDs.
                IdFactorBuyL5 = IdFactorBuyL5.Remove(IdFactorBuyL5.Length - 1, 1)
                IdFactorBuyL5 = "(" & IdFactorBuyL5 & ")"
            End If
            If ChkBuy.Checked = False Or IdFactorBackBuy = "" Then
                IdFactorBackBuy = "(0)"
            Else
                IdFactorBackBuy = IdFactorBackBuy.Remove(IdFactorBackBuy.Length - 1, 1)
                IdFactorBackBuy = "(" & IdFactorBackBuy & ")"
            End If
            If ChkBuy.Checked = False Or IdFactorBackBuyL5 = "" Then
                IdFactorBackBuyL5 = "(0)"
            Else
                IdFactorBackBuyL5 = IdFactorBackBuyL5.Remove(IdFactorBackBuyL5.Length - 1, 1)
                IdFactorBackBuyL5 = "(" & IdFactorBackBuyL5 & ")"
            End If
            ' Sale lists test ChkSel in place of ChkBuy. Otherwise they are handled exactly like
            ' the buy lists above.
            If ChkSel.Checked = False Or IdFactorSel = "" Then
                IdFactorSel = "(0)"
            Else
                IdFactorSel = IdFactorSel.Remove(IdFactorSel.Length - 1, 1)
                IdFactorSel = "(" & IdFactorSel & ")"
            End If
            If ChkSel.Checked = False Or IdFactorSelL5 = "" Then
                IdFactorSelL5 = "(0)"
            Else
                IdFactorSelL5 = IdFactorSelL5.Remove(IdFactorSelL5.Length - 1, 1)
                IdFactorSelL5 = "(" & IdFactorSelL5 & ")"
            End If
            If ChkSel.Checked = False Or IdFactorBackSel = "" Then
                IdFactorBackSel = "(0)"
            Else
                IdFactorBackSel = IdFactorBackSel.Remove(IdFactorBackSel.Length - 1, 1)
                IdFactorBackSel = "(" & IdFactorBackSel & ")"
            End If
            If ChkSel.Checked = False Or IdFactorBackSelL5 = "" Then
                IdFactorBackSelL5 = "(0)"
            Else
                IdFactorBackSelL5 = IdFactorBackSelL5.Remove(IdFactorBackSelL5.Length - 1, 1)
                IdFactorBackSelL5 = "(" & IdFactorBackSelL5 & ")"
            End If
            ' JustValue stays empty unless the added-value box is ticked, and then it is added
            ' after every IN list in the per-item query. The grouped query never uses it, so
            ' ChkJustkalaAddedValue has no effect when ChkGroupByPeople is ticked.
            Dim JustValue As String = ""
            ' JustValue is placed right after the closing parenthesis of each IN list in the
            ' per-item query, so it must begin with And. Define_AddedValue is LEFT JOINed, so
            ' testing its Id keeps only items that have an added-value definition.
            If ChkJustkalaAddedValue.Checked = True Then
                ' In the TotalOrNot = 1 subqueries, this text follows WHERE IdFactor = ..., and
                ' each of those subqueries also LEFT JOINs Define_AddedValue. With the box ticked,
                ' an L5 total's Mon, MonMaliat and MonDiscount therefore sum only items that have
                ' a definition. These per-item totals also leave out MonAdd and MonDec, which the
                ' grouped totals include.
                JustValue = " And Define_AddedValue.Id is not null "
            End If
            ' In grouped mode, an invoice's Mon is the sum of its item Mon plus MonAdd minus
            ' MonDec, and MonMaliat is the sum of MonAddedValue. Example: items of 500 and 300
            ' with MonAdd 20 and MonDec 50 give 770, and two such invoices for one person and kind
            ' give 1540. The detailed half INNER JOINs province and city, so an invoice drops out
            ' when its person has no matching Define_Ostan or Define_City code. The L5 half joins
            ' only Define_People.
            If ChkGroupByPeople.Checked = True Then
                ' Each half returns one row per (BuyOrSel, BackOrNot, Idname). The first half
                ' reads the non-L5 lists, has TotalOrNot = 0 and carries province and city. The
                ' second half reads the L5 lists, has TotalOrNot = 1 and leaves province and city
                ' blank. A person with invoices in both lists therefore gets two rows.
                Using daTblBuy As New SqlDataAdapter("SELECT TotalOrNot = 0 " & _
                                            ",BuyOrSel " & _
                                            ",BackOrNot " & _
                                            ",TypeTTMSKala = 0 " & _
                                            ",NamKala = '' " & _
                                            ",max(TypePeople) AS TypePeople " & _
                                            ",max(TypeTTMS) AS TypeTTMS " & _
                                            ",max(PeopleName) AS PeopleName " & _
                                            ",Max(ISNULL(NamCo, '')) AS NamCo " & _
                                            ",max(MelliCode) AS MelliCode " & _
                                            ",max(EconomicCode) AS EconomicCode " & _
                                            ",NamO = Max(REPLACE(NamO, NCHAR(1740), NCHAR(1610))) " & _
                                            ",NamCI = Max(REPLACE(NamCI, NCHAR(1740), NCHAR(1610))) " & _
                                            ",Max(IdOstan) AS IdOstan " & _
                                            ",Max(IdCity) AS IdCity " & _
                                            ",IdFactor = 0 " & _
                                            ",Idname " & _
                                            ",Idkala = 0 " & _
                                            ",Sum(Mon) AS Mon " & _
                                            ",Sum(MonDiscount) AS MonDiscount " & _
                                            ",Max(ISNULL(PeopleAddress, '')) AS PeopleAddress " & _
                                            ",DateFactor = '' " & _
                                            ",Sum(AddedValue) AS AddedValue " & _
                                            ",MonMaliat = Sum(AddedValue) " & _
                                            ",MonAwarez = 0 " & _
                                            "FROM ( " & _
                                            "SELECT TotalOrNot = 0 " & _
                                            ",BuyOrSel = 0 " & _
                                            ",BackOrNot = 0 " & _
                                            ",ISNULL(TblTtmsBuyPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                            ",ISNULL(TblTtmsBuyPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                            ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                            ",Define_Ostan.Code AS IdOstan " & _
                                            ",Define_City.Code AS IdCity " & _
                                            ",ListFactorBuy.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBuy.Mon), 0) " & _
                                            "FROM KalaFactorBuy " & _
                                            "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                                            ") + ListFactorBuy.MonAdd - ListFactorBuy.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBuy.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBuy.DarsadMon), 0) " & _
                                            "FROM KalaFactorBuy " & _
                                            "WHERE KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.Address AS PeopleAddress " & _
                                            ",ListFactorBuy.D_date AS DateFactor " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBuy " & _
                                            "INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " & _
                                            "LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople = ListFactorBuy.IdName " & _
                                            "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " & _
                                            "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " & _
                                            "WHERE ListFactorBuy.IdFactor IN " & IdFactorBuy & " " & _
                                            "UNION ALL " & _
                                            "SELECT TotalOrNot = 0 " & _
                                            ",BuyOrSel = 0 " & _
                                            ",BackOrNot = 1 " & _
                                            ",ISNULL(TblTtmsBuyPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                            ",ISNULL(TblTtmsBuyPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                            ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                            ",Define_Ostan.Code AS IdOstan " & _
                                            ",Define_City.Code AS IdCity " & _
                                            ",ListFactorBackBuy.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackBuy.Mon), 0) " & _
                                            "FROM KalaFactorBackBuy WHERE IdFactor = ListFactorBackBuy.IdFactor " & _
                                            ") + ListFactorBackBuy.MonAdd - ListFactorBackBuy.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBackBuy.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackBuy.DarsadMon), 0) " & _
                                            "FROM KalaFactorBackBuy WHERE IdFactor = ListFactorBackBuy.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.Address AS PeopleAddress " & _
                                            ",ListFactorBackBuy.D_date AS DateFactor " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBackBuy " & _
                                            "INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName " & _
                                            "LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople = ListFactorBackBuy.IdName " & _
                                            "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " & _
                                            "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " & _
                                            "WHERE ListFactorBackBuy.IdFactor IN " & IdFactorBackBuy & " " & _
                                            "UNION ALL " & _
                                            "SELECT TotalOrNot = 0 " & _
                                            ",BuyOrSel = 1 " & _
                                            ",BackOrNot = 0 " & _
                                            ",ISNULL(TblTtmsSelPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                            ",ISNULL(TblTtmsSelPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                            ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                            ",Define_Ostan.Code AS IdOstan " & _
                                            ",Define_City.Code AS IdCity " & _
                                            ",ListFactorSell.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) " & _
                                            "FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & _
                                            ") + ListFactorSell.MonAdd - ListFactorSell.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorSell.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorSell.DarsadMon), 0) " & _
                                            "FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.[Address] AS PeopleAddress " & _
                                            ",ListFactorSell.D_date AS DateFactor " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorSell " & _
                                            "INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName " & _
                                            "LEFT JOIN TblTtmsSelPeople ON TblTtmsSelPeople.IdPeople = ListFactorSell.IdName " & _
                                            "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " & _
                                            "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " & _
                                            "WHERE ListFactorSell.IdFactor IN " & IdFactorSel & " " & _
                                            "UNION ALL " & _
                                            "SELECT TotalOrNot = 0 " & _
                                            ",BuyOrSel = 1 " & _
                                            ",BackOrNot = 1 " & _
                                            ",ISNULL(TblTtmsSelPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                            ",ISNULL(TblTtmsSelPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                            ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                            ",Define_Ostan.Code AS IdOstan " & _
                                            ",Define_City.Code AS IdCity " & _
                                            ",ListFactorBackSell.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackSell.Mon), 0) " & _
                                            "FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & _
                                            ") + ListFactorBackSell.MonAdd - ListFactorBackSell.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBackSell.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackSell.DarsadMon), 0) " & _
                                            "FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.Address AS PeopleAddress " & _
                                            ",ListFactorBackSell.D_date AS DateFactor " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBackSell " & _
                                            "INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName " & _
                                            "LEFT JOIN TblTtmsSelPeople ON TblTtmsSelPeople.IdPeople = ListFactorBackSell.IdName " & _
                                            "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " & _
                                            "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " & _
                                            "WHERE ListFactorBackSell.IdFactor IN " & IdFactorBackSel & " " & _
                                            ") AS AllFactor " & _
                                            "GROUP BY BuyOrSel " & _
                                            ",BackOrNot " & _
                                            ",Idname " & _
                                            "UNION ALL " & _
                                            "SELECT TotalOrNot = 1 " & _
                                            ",BuyOrSel " & _
                                            ",BackOrNot " & _
                                            ",TypeTTMSKala = 0 " & _
                                            ",NamKala = '' " & _
                                            ",TypePeople = 0 " & _
                                            ",TypeTTMS = 0 " & _
                                            ",max(PeopleName) AS PeopleName " & _
                                            ",NamCo = max(ISNULL(NamCo, '')) " & _
                                            ",max(MelliCode) AS MelliCode " & _
                                            ",max(EconomicCode) AS EconomicCode " & _
                                            ",NamO = '' " & _
                                            ",NamCI = '' " & _
                                            ",IdOstan = 0 " & _
                                            ",IdCity = 0 " & _
                                            ",IdFactor = 0 " & _
                                            ",Idname " & _
                                            ",Idkala = 0 " & _
                                            ",Sum(Mon) AS Mon " & _
                                            ",Sum(MonDiscount) AS MonDiscount " & _
                                            ",max(ISNULL(PeopleAddress, '')) AS PeopleAddress " & _
                                            ",DateFactor = '' " & _
                                            ",sum(AddedValue) AS AddedValue " & _
                                            ",MonMaliat = sum(AddedValue)" & _
                                            ",MonAwarez = 0 " & _
                                            "FROM ( " & _
                                            "SELECT BuyOrSel = 0 " & _
                                            ",BackOrNot = 0 " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",ListFactorBuy.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBuy.Mon), 0) " & _
                                            "FROM KalaFactorBuy WHERE IdFactor = ListFactorBuy.IdFactor " & _
                                            ") + ListFactorBuy.MonAdd - ListFactorBuy.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBuy.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBuy.DarsadMon), 0) " & _
                                            "FROM KalaFactorBuy WHERE IdFactor = ListFactorBuy.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.[Address] AS PeopleAddress " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBuy " & _
                                            "INNER JOIN Define_People ON Define_People.Id = ListFactorBuy.IdName " & _
                                            "WHERE ListFactorBuy.IdFactor IN " & IdFactorBuyL5 & " " & _
                                            "UNION ALL " & _
                                            "SELECT BuyOrSel = 0 " & _
                                            ",BackOrNot = 1 " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",ListFactorBackBuy.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackBuy.Mon), 0) " & _
                                            "FROM KalaFactorBackBuy WHERE IdFactor = ListFactorBackBuy.IdFactor " & _
                                            ") + ListFactorBackBuy.MonAdd - ListFactorBackBuy.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBackBuy.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackBuy.DarsadMon), 0) " & _
                                            "FROM KalaFactorBackBuy WHERE IdFactor = ListFactorBackBuy.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.[Address] AS PeopleAddress " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBackBuy " & _
                                            "INNER JOIN Define_People ON Define_People.Id = ListFactorBackBuy.IdName " & _
                                            "WHERE ListFactorBackBuy.IdFactor IN " & IdFactorBackBuyL5 & " " & _
                                            "UNION ALL " & _
                                            "SELECT BuyOrSel = 1 " & _
                                            ",BackOrNot = 0 " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",ListFactorSell.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) " & _
                                            "FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & _
                                            ") + ListFactorSell.MonAdd - ListFactorSell.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorSell.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorSell.DarsadMon), 0) " & _
                                            "FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.[Address] AS PeopleAddress " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorSell " & _
                                            "INNER JOIN Define_People ON Define_People.Id = ListFactorSell.IdName " & _
                                            "WHERE ListFactorSell.IdFactor IN " & IdFactorSelL5 & " " & _
                                            "UNION ALL " & _
                                            "SELECT BuyOrSel = 1 " & _
                                            ",BackOrNot = 1 " & _
                                            ",Define_People.Nam AS PeopleName " & _
                                            ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                            ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                            ",ListFactorBackSell.Idname " & _
                                            ",( " & _
                                            "( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackSell.Mon), 0) " & _
                                            "FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & _
                                            ") + ListFactorBackSell.MonAdd - ListFactorBackSell.MonDec " & _
                                            ") AS Mon " & _
                                            ",ListFactorBackSell.MonAddedValue AS AddedValue " & _
                                            ",( " & _
                                            "SELECT ISNULL(SUM(KalaFactorBackSell.DarsadMon), 0) " & _
                                            "FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & _
                                            ") AS MonDiscount " & _
                                            ",Define_People.[Address] AS PeopleAddress " & _
                                            ",Define_People.NamCo " & _
                                            "FROM ListFactorBackSell " & _
                                            "INNER JOIN Define_People ON Define_People.Id = ListFactorBackSell.IdName " & _
                                            "WHERE ListFactorBackSell.IdFactor IN " & IdFactorBackSelL5 & " " & _
                                            ") AS AllData " & _
                                            "GROUP BY BuyOrSel " & _
                                            ",BackOrNot " & _
                                            ",Idname", DataSource)
                    ' Fill creates dt's columns from the query aliases, so the names read in the
                    ' loop below must match them in both queries.
                    daTblBuy.Fill(dt)
                End Using
            Else
                ' The column names of this result come from the first SELECT inside the derived
                ' table. The four TotalOrNot = 1 branches list bare literals that line up only by
                ' position. Reordering or adding a column in the first branch shifts every literal
                ' in those branches, so they must be edited together. In those branches the nine
                ' literals before IdOstan fill TypeTTMSKala through NamCI. The two bare 0 after
                ' IdFactor fill Idname and Idkala, and the three trailing '' fill PeopleAddress,
                ' DateFactor and NamCo.
                Using daTblBuy As New SqlDataAdapter("SELECT TotalOrNot " & _
                                                ",BuyOrSel ,BackOrNot ,TypeTTMSKala ,NamKala ,TypePeople ,TypeTTMS ,PeopleName ,NamCo = ISNULL(NamCo, '') " & _
                                                ",MelliCode ,EconomicCode ,NamO = REPLACE(NamO, NCHAR(1740), NCHAR(1610)) " & _
                                                ",NamCI = REPLACE(NamCI, NCHAR(1740), NCHAR(1610)) ,IdOstan ,IdCity " & _
                                                ",IdFactor " & _
                                                ",Idname ,Idkala ,Mon ,MonDiscount " & _
                                                ",PeopleAddress = ISNULL(PeopleAddress, '') " & _
                                                ",DateFactor ,MonMaliat = Round(MonMaliat, 0) " & _
                                                "FROM ( " & _
                                                "SELECT TotalOrNot = 0 " & _
                                                ",BuyOrSel = 0 ,BackOrNot = 0 " & _
                                                ",ISNULL(TblTtmsKala.TypeTTMSIndex, 0) AS TypeTTMSKala " & _
                                                ",Define_kala.Nam AS NamKala ,ISNULL(TblTtmsBuyPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                                ",ISNULL(TblTtmsBuyPeople.TypeTTMSIndex, 0) AS TypeTTMS ,Define_People.Nam AS PeopleName " & _
                                                ",ISNULL(Define_People.MelliCode, '') AS MelliCode ,ISNULL(EconomicCode, '') AS EconomicCode " & _
                                                ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                                ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                                ",Define_Ostan.Code AS IdOstan ,Define_City.Code AS IdCity " & _
                                                ",ListFactorBuy.IdFactor " & _
                                                ",ListFactorBuy.Idname ,kalafactorbuy.Idkala ,kalafactorbuy.Mon " & _
                                                ",MonMaliat = CASE WHEN KalaFactorBuy.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE isnull(define_GroupAddvalue.Ezafat,0) * (KalaFactorBuy.Mon - KalaFactorBuy.DarsadMon) / 100 END " & _
                                                ",kalafactorbuy.DarsadMon AS MonDiscount ,Define_People.Address AS PeopleAddress " & _
                                                ",ListFactorBuy.D_date AS DateFactor ,Define_People.NamCo " & _
                                                "FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor " & _
                                                "LEFT JOIN TblTtmsKala ON TblTtmsKala.IdKala = KalaFactorBuy.IdKala " & _
                                                "INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBuy.IdKala " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBuy.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink " & _
                                                "INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " & _
                                                "LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople = ListFactorBuy.IdName " & _
                                                "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " & _
                                                "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " & _
                                                "WHERE ListFactorBuy.IdFactor IN " & IdFactorBuy & JustValue & " " & _
                                                "UNION ALL " & _
                                                "SELECT TotalOrNot = 0 " & _
                                                ",BuyOrSel = 0 ,BackOrNot = 1 " & _
                                                ",ISNULL(TblTtmsKala.TypeTTMSIndex, 0) AS TypeTTMSKala " & _
                                                ",Define_kala.Nam AS NamKala " & _
                                                ",ISNULL(TblTtmsBuyPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                                ",ISNULL(TblTtmsBuyPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                                ",Define_People.Nam AS PeopleName ,ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                                ",ISNULL(EconomicCode, '') AS EconomicCode ,NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                                ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                                ",Define_Ostan.Code AS IdOstan ,Define_City.Code AS IdCity " & _
                                                ",ListFactorBackBuy.IdFactor " & _
                                                ",ListFactorBackBuy.Idname ,KalaFactorBackBuy.Idkala " & _
                                                ",KalaFactorBackBuy.Mon ,MonMaliat = CASE WHEN KalaFactorBackBuy.Darsad_AddedValue" & _
                                                " = 0 THEN 0 ELSE isnull(define_GroupAddvalue.Ezafat,0) " & _
                                                "* (KalaFactorBackBuy.Mon - KalaFactorBackBuy.DarsadMon) / 100 END ,KalaFactorBackBuy.DarsadMon AS MonDiscount " & _
                                                ",Define_People.Address AS PeopleAddress " & _
                                                ",ListFactorBackBuy.D_date AS DateFactor " & _
                                                ",Define_People.NamCo FROM ListFactorBackBuy " & _
                                                "INNER JOIN KalaFactorBackBuy ON" & _
                                                " KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                                                "LEFT JOIN TblTtmsKala ON TblTtmsKala.IdKala " & _
                                                "= KalaFactorBackBuy.IdKala INNER JOIN Define_Kala" & _
                                                " ON Define_Kala.Id = KalaFactorBackBuy.IdKala " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBackBuy.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink " & _
                                                "INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName" & _
                                                " LEFT JOIN TblTtmsBuyPeople ON TblTtmsBuyPeople.IdPeople = ListFactorBackBuy.IdName " & _
                                                "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan INNER JOIN Define_City ON" & _
                                                " Define_City.Code = Define_People.IdCity " & _
                                                "WHERE ListFactorBackBuy.IdFactor IN " & IdFactorBackBuy & JustValue & " " & _
                                                "UNION ALL SELECT TotalOrNot = 0 " & _
                                                ",BuyOrSel = 1 ,BackOrNot = 0 ,ISNULL(TblTtmsKala.TypeTTMSIndex, " & _
                                                "0) AS TypeTTMSKala ,Define_kala.Nam AS NamKala " & _
                                                ",ISNULL(TblTtmsSelPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                                ",ISNULL(TblTtmsSelPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                                ",Define_People.Nam AS PeopleName " & _
                                                ",ISNULL(Define_People.MelliCode, '') AS MelliCode " & _
                                                ",ISNULL(EconomicCode, '') AS EconomicCode " & _
                                                ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                                ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                                ",Define_Ostan.Code AS IdOstan ,Define_City.Code AS IdCity " & _
                                                ",ListFactorSell.IdFactor " & _
                                                ",ListFactorSell.Idname ,kalafactorsell.Idkala " & _
                                                ",KalaFactorSell.Mon " & _
                                                ",MonMaliat = CASE WHEN kalafactorsell.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE isnull(define_GroupAddvalue.Ezafat,0) * (kalafactorsell.Mon - kalafactorsell.DarsadMon) / 100 END " & _
                                                ",KalaFactorSell.DarsadMon AS MonDiscount ,Define_People.Address AS PeopleAddress " & _
                                                ",ListFactorSell.D_date AS DateFactor ,Define_People.NamCo" & _
                                                " FROM ListFactorSell INNER JOIN kalafactorsell ON " & _
                                                "ListFactorSell.IdFactor = kalafactorsell.IdFactor LEFT " & _
                                                "JOIN TblTtmsKala ON TblTtmsKala.IdKala = kalafactorsell.IdKala" & _
                                                " INNER JOIN Define_Kala ON Define_Kala.Id = kalafactorsell.IdKala " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = kalafactorsell.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink " & _
                                                "INNER JOIN Define_People ON Define_People.ID = " & _
                                                "ListFactorSell.IdName LEFT JOIN " & _
                                                "TblTtmsSelPeople ON " & _
                                                "TblTtmsSelPeople.IdPeople = ListFactorSell.IdName INNER JOIN Define_Ostan" & _
                                                " ON Define_Ostan.Code = Define_People.IdOstan INNER JOIN " & _
                                                "Define_City ON Define_City.Code = Define_People.IdCity " & _
                                                "WHERE ListFactorSell.IdFactor IN " & IdFactorSel & JustValue & " " & _
                                                "UNION ALL SELECT TotalOrNot = 0 ,BuyOrSel = 1 ,BackOrNot = 1 " & _
                                                ",ISNULL(TblTtmsKala.TypeTTMSIndex, 0) AS TypeTTMSKala ,Define_kala.Nam AS NamKala " & _
                                                ",ISNULL(TblTtmsSelPeople.TypePeopleIndex, 0) AS TypePeople " & _
                                                ",ISNULL(TblTtmsSelPeople.TypeTTMSIndex, 0) AS TypeTTMS " & _
                                                ",Define_People.Nam AS PeopleName ,ISNULL(Define_People.MelliCode, '') " & _
                                                "AS MelliCode ,ISNULL(EconomicCode, '') AS EconomicCode " & _
                                                ",NamO = REPLACE(Define_Ostan.NamO, NCHAR(1705), NCHAR(1603)) " & _
                                                ",NamCI = REPLACE(Define_City.NamCI, NCHAR(1705), NCHAR(1603)) " & _
                                                ",Define_Ostan.Code AS IdOstan ,Define_City.Code AS IdCity " & _
                                                ",ListFactorBackSell.IdFactor " & _
                                                ",ListFactorBackSell.Idname ,kalafactorbacksell.Idkala " & _
                                                ",kalafactorbacksell.Mon ,MonMaliat = CASE WHEN kalafactorbacksell.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE isnull(define_GroupAddvalue.Ezafat,0) * (kalafactorbacksell.Mon - kalafactorbacksell.DarsadMon) / 100 END " & _
                                                ",kalafactorbacksell.DarsadMon AS MonDiscount ,Define_People.Address AS PeopleAddress " & _
                                                ",ListFactorBackSell.D_date AS DateFactor ,Define_People.NamCo" & _
                                                " FROM ListFactorBackSell INNER JOIN kalafactorbacksell ON " & _
                                                "ListFactorBackSell.IdFactor = kalafactorbacksell.IdFactor LEFT " & _
                                                "JOIN TblTtmsKala ON TblTtmsKala.IdKala = kalafactorbacksell.IdKala" & _
                                                " INNER JOIN Define_Kala ON Define_Kala.Id = kalafactorbacksell.IdKala " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = kalafactorbacksell.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink" & _
                                                " INNER JOIN Define_People ON Define_People.ID =" & _
                                                " ListFactorBackSell.IdName LEFT JOIN " & _
                                                "TblTtmsSelPeople ON TblTtmsSelPeople.IdPeople = ListFactorBackSell.IdName" & _
                                                " INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan INNER JOIN Define_City " & _
                                                "ON Define_City.Code = Define_People.IdCity " & _
                                                "WHERE ListFactorBackSell.IdFactor in " & IdFactorBackSel & JustValue & " UNION ALL SELECT TotalOrNot = 1 " & _
                                                ",BuyOrSel = 0 ,BackOrNot = 0 ,0 ,'' ,0 ,0 ,'' ,'' ,'' " & _
                                                ",'' ,'' ,IdOstan = 0 ,IdCity = 0 ,ListFactorBuy.IdFactor ,0 ,0 " & _
                                                ",( SELECT ISNULL(SUM(KalaFactorBuy.Mon), 0) FROM KalaFactorBuy " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBuy.IdKala WHERE IdFactor = " & _
                                                "ListFactorBuy.IdFactor " & JustValue & " ) AS Mon " & _
                                                ",MonMaliat = ( SELECT ISNULL(SUM(isnull(define_GroupAddvalue.Ezafat,0) * CASE WHEN KalaFactorBuy.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE (KalaFactorBuy.Mon - KalaFactorBuy.DarsadMon) / 100 END), 0) FROM KalaFactorBuy " & _
                                                "Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBuy.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink" & _
                                                " WHERE IdFactor = ListFactorBuy.IdFactor " & JustValue & " ) " & _
                                                ",( SELECT ISNULL(SUM(KalaFactorBuy.DarsadMon), 0) FROM KalaFactorBuy Left Join Define_AddedValue" & _
                                                " On Define_AddedValue.IdKala = KalaFactorBuy.IdKala WHERE IdFactor" & _
                                                " = ListFactorBuy.IdFactor " & JustValue & " ) AS MonDiscount ,'' ,'' ,''" & _
                                                " FROM ListFactorBuy WHERE ListFactorBuy.IdFactor in " & IdFactorBuyL5 & " UNION ALL SELECT TotalOrNot = 1 " & _
                                                ",BuyOrSel = 0 ,BackOrNot = 1 ,0 ,'' ,0 ,0 ,'' " & _
                                                ",'' ,'' ,'' ,'' ,IdOstan = 0 ,IdCity = 0 " & _
                                                ",ListFactorBackBuy.IdFactor " & _
                                                ",0 ,0 ,( SELECT ISNULL(SUM(KalaFactorBackBuy.Mon), 0) FROM KalaFactorBackBuy" & _
                                                " Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBackBuy.IdKala " & _
                                                "WHERE" & _
                                                " IdFactor = ListFactorBackBuy.IdFactor " & JustValue & " ) AS Mon " & _
                                                ",MonMaliat = ( SELECT ISNULL(SUM(isnull(define_GroupAddvalue.Ezafat,0) * CASE WHEN KalaFactorBackBuy.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE (KalaFactorBackBuy.Mon - KalaFactorBackBuy.DarsadMon) / 100 END), 0) FROM KalaFactorBackBuy" & _
                                                " Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBackBuy.IdKala " & _
                                                "Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink" & _
                                                " WHERE" & _
                                                " IdFactor = ListFactorBackBuy.IdFactor " & JustValue & " ) " & _
                                                ",( SELECT ISNULL(SUM(KalaFactorBackBuy.DarsadMon), 0) FROM KalaFactorBackBuy Left Join Define_AddedValue " & _
                                                "On Define_AddedValue.IdKala = KalaFactorBackBuy.IdKala WHERE IdFactor" & _
                                                " = ListFactorBackBuy.IdFactor " & JustValue & " ) AS " & _
                                                "MonDiscount ,'' ,'' ,'' FROM ListFactorBackBuy WHERE ListFactorBackBuy.IdFactor " & _
                                                "IN " & IdFactorBackBuyL5 & " UNION ALL SELECT TotalOrNot = 1 " & _
                                                ",BuyOrSel = 1 ,BackOrNot = 0 ,0 ,'' ,0 ,0 ,'' ,'' ,'' ,'' ,'' " & _
                                                ",IdOstan = 0 ,IdCity = 0 " & _
                                                ",ListFactorSell.IdFactor ,0 ,0 ,( SELECT ISNULL(SUM(KalaFactorSell.Mon)" & _
                                                ", 0) FROM KalaFactorSell Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorSell.IdKala " & _
                                                "WHERE " & _
                                                "IdFactor = ListFactorSell.IdFactor " & JustValue & " ) AS Mon " & _
                                                ",MonMaliat = ( SELECT ISNULL(SUM(isnull(define_GroupAddvalue.Ezafat,0) * CASE WHEN KalaFactorSell.Darsad_AddedValue = 0 " & _
                                                "THEN 0 ELSE (KalaFactorSell.Mon - KalaFactorSell.DarsadMon) / 100 END)" & _
                                                ", 0) FROM KalaFactorSell Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorSell.IdKala" & _
                                                " Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink WHERE " & _
                                                "IdFactor = ListFactorSell.IdFactor " & JustValue & " ) " & _
                                                ",( SELECT ISNULL(SUM(KalaFactorSell.DarsadMon), 0) " & _
                                                "FROM KalaFactorSell Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorSell.IdKala WHERE IdFactor =" & _
                                                " " & _
                                                "ListFactorSell.IdFactor " & JustValue & " ) AS MonDiscount ,'' ,'' ,'' FROM" & _
                                                " ListFactorSell WHERE ListFactorSell.IdFactor IN " & _
                                                "" & IdFactorSelL5 & " UNION ALL SELECT TotalOrNot = 1 " & _
                                                ",BuyOrSel = 1 ,BackOrNot = 1 ,0 ,'' ,0 ,0 ,'' ,'' ,'' ,'' ,'' " & _
                                                ",IdOstan = 0 ,IdCity = 0 ,ListFactorBackSell.IdFactor " & _
                                                ",0 ,0 ,( SELECT ISNULL(SUM(KalaFactorBackSell.Mon), 0) FROM " & _
                                                "KalaFactorBackSell Left Join Define_AddedValue On Define_AddedValue.IdKala = KalaFactorBackSell.IdKala" & _
                                                " WHERE IdFactor " & _
                                                "= ListFactorBackSell.IdFactor " & JustValue & " ) AS Mon " & _
                                                ",MonMaliat = ( SELECT ISNULL(SUM(isnull(define_GroupAddvalue.Ezafat,0) * CASE WHEN KalaFactorBackSell.Darsad_AddedValue = 0" & _
                                                " THEN 0 ELSE " & _
                                                "(KalaFactorBackSell.Mon - KalaFactorBackSell.DarsadMon) / 100 END), 0) FROM KalaFactorBackSell Left Join Define_AddedValue On Define_AddedValue.IdKala =" & _
                                                " KalaFactorBackSell.IdKala Left Join define_GroupAddvalue On define_GroupAddvalue.Id = Define_AddedValue.Idlink WHERE " & _
                                                "IdFactor" & _
                                                " = ListFactorBackSell.IdFactor " & JustValue & " ) " & _
                                                ",MonDiscount = ( SELECT ISNULL(SUM(KalaFactorBackSell.DarsadMon), 0) FROM KalaFactorBackSell Left Join Define_AddedValue On Define_AddedValue.IdKala" & _
                                                " = KalaFactorBackSell.IdKala WHERE" & _
                                                " IdFactor = ListFactorBackSell.IdFactor " & JustValue & " ) " & _
                                                ",'' ,'' ,'' FROM ListFactorBackSell WHERE ListFactorBackSell.IdFactor IN " & _
                                                IdFactorBackSelL5 & " ) AS AllFactor ORDER BY IdFactor", DataSource)
                    ' Rows come back sorted by IdFactor across all eight branches, so buy and sale
                    ' invoices that share an IdFactor number sit together. Per-item MonMaliat is
                    ' Ezafat × (Mon − DarsadMon) / 100, rounded to a whole number. It is 0 when
                    ' Darsad_AddedValue is 0 or the item has no group. Example: Ezafat 9, Mon 1000
                    ' and DarsadMon 100 give 9 × 900 / 100 = 81. Item lines with no Define_Kala
                    ' row drop out through the INNER JOIN.
                    daTblBuy.Fill(dt)
                End Using
            End If

            ' The loop reads columns by name from whichever query ran, so both queries must keep
            ' the TotalOrNot, person, item and place columns under the same aliases. Field values
            ' in dt may be overwritten by the L5 blanking, but no row is added or removed here.
            For Each rowItem As DataRow In dt.Rows
                ' TotalOrNot = 1 rows hold L5 totals. In grouped mode they get format checks only.
                ' Every error is optional (Need 0), and the bad value is blanked in dt itself, so
                ' the returned table carries an empty field instead of that value.
                If rowItem("TotalOrNot") = 1 Then
                    ' In per-item mode these rows have Idname 0 and every person field empty, so
                    ' checking them would only produce false errors.
                    If ChkGroupByPeople.Checked = False Then
                        ' In per-item mode this skips every L5 row. Those totals reach the caller
                        ' without any check and add nothing to DtError.
                        Continue For
                    End If
                    ' ToString turns a NULL name into an empty string, which fails this test. A
                    ' hyphen anywhere passes, so both "a-b" and a lone "-" count as separated.
                    If rowItem("PeopleName").ToString.Contains("-") = False Then
                        ' NewRow only builds a row with DtError's columns. The row joins the table
                        ' at Rows.Add, after all its fields are set.
                        Dim row = DtError.NewRow
                        ' The grouped query groups by Idname, so here the Id is the counterparty's
                        ' own ID.
                        row("Id") = rowItem("Idname")
                        ' The TypePeople 1 name check uses the same message. The distinct view
                        ' also compares Need, so a person who fails here with Need 0 and there
                        ' with Need 1 shows two lines.
                        row("Error") = "نام و نام خانوادگی طرف حساب مشخص نشده است,نام و نام خانوادگی باید با علامت - از هم تفکیک شود مانند:(محمد - کرمی)"
                        ' Assigning the Integer 0 to the String column stores "0". Every check in
                        ' this L5 branch uses 0.
                        row("Need") = 0
                        row("Name") = rowItem("PeopleName")
                        ' Name is copied into the error row before PeopleName is blanked. The
                        ' checks after this one read the blanked value, so their error rows show
                        ' an empty Name.
                        rowItem("PeopleName") = ""
                        DtError.Rows.Add(row)
                    End If
                    ' An empty address passes here. A present address must be 10 to 80 characters
                    ' long inclusive. The address checks further down reject an empty address.
                    If (rowItem("PeopleAddress") <> "" And rowItem("PeopleAddress").ToString.Length < 10) Or rowItem("PeopleAddress").ToString.Length > 80 Then
                        ' Example: a 9-character address fails as too short, an address of exactly
                        ' 10 or exactly 80 characters passes, and 81 characters fails as too long.
                        Dim row = DtError.NewRow
                        row("Id") = rowItem("Idname")
                        row("Error") = "آدرس طرف حساب اشتباه است - طول آدرس باید بیشتر از 10 کارکتر و کمتر از 80 کاراکتر باشد"
                        row("Need") = 0
                        row("Name") = rowItem("PeopleName")
                        ' A person can have up to four L5 rows, one per buy, buy-return, sale and
                        ' sale-return kind. Each is a separate dt row checked on its own values,
                        ' so blanking here does not affect the others.
                        rowItem("PeopleAddress") = ""
                        DtError.Rows.Add(row)
                    End If
                    ' A present MelliCode must be exactly 10 characters and a present EconomicCode
                    ' exactly 12. These rules are stricter than the length caps used for
                    ' TypePeople 1 below.
                    If rowItem("MelliCode") <> "" Then
                        ' Example: a 9- or 11-character MelliCode raises this optional error and
                        ' is then blanked. The returned L5 row then carries no national code at
                        ' all.
                        If rowItem("MelliCode").ToString.Length <> 10 Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "کد ملی طرف حساب اشتباه است"
                            row("Need") = 0
                            row("Name") = rowItem("PeopleName")
                            rowItem("MelliCode") = ""
                            DtError.Rows.Add(row)
                        End If
                    End If
                    If rowItem("EconomicCode") <> "" Then
                        ' Example: an 11-character EconomicCode fails here, and the blanked field
                        ' reaches the caller as an empty string.
                        If rowItem("EconomicCode").ToString.Length <> 12 Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "کد اقتصادی طرف حساب اشتباه است"
                            row("Need") = 0
                            row("Name") = rowItem("PeopleName")
                            ' Blanking both codes can leave an L5 row with neither code, and no
                            ' check in this branch asks for one.
                            rowItem("EconomicCode") = ""
                            DtError.Rows.Add(row)
                        End If
                    End If
                Else
                    ' Grouped rows always carry TypeTTMSKala 0, so item category is checked only
                    ' in per-item mode. One error is raised per item row, and the distinct view
                    ' built for the dialog merges the repeats.
                    If rowItem("TypeTTMSKala") = 0 And ChkGroupByPeople.Checked = False Then
                        ' This is the only check that fills Id and Name from the item rather than
                        ' the person.
                        Dim row = DtError.NewRow
                        row("Id") = rowItem("Idkala")
                        row("Error") = "دسته بندی کالا مشخص نشده است"
                        ' NamKala comes from Define_Kala through an INNER JOIN, so every per-item
                        ' row has an item name behind it, though the name itself may be empty.
                        row("Name") = rowItem("NamKala")
                        ' The category error is required when TypeTTMS is 5, TypePeople is 2, or a
                        ' sale row has TypeTTMS 6. Otherwise it is optional.
                        If rowItem("TypeTTMS") = 5 Or rowItem("TypePeople") = 2 Or (rowItem("BuyOrSel") = 1 And rowItem("TypeTTMS") = 6) Then
                            ' Example: a sale row with TypeTTMS 6 gets Need 1, while a buy row
                            ' with TypeTTMS 6 and TypePeople 1 gets Need 0.
                            row("Need") = 1
                        Else
                            row("Need") = 0
                        End If
                        ' The Need rule reads person fields, so one item can raise Need 0 on one
                        ' invoice and Need 1 on another, and the dialog then lists it twice.
                        DtError.Rows.Add(row)
                    End If
                    ' TypePeople and TypeTTMS are 0 when the person has no row in TblTtmsBuyPeople
                    ' (buy rows) or TblTtmsSelPeople (sale rows), because of the ISNULL in the
                    ' query. Such a person always gets these two required errors. A person set up
                    ' in only one table still fails on invoices of the other kind.
                    If rowItem("TypePeople") = 0 Then
                        ' In per-item mode this fires once per item line. A person with no setup
                        ' on an invoice of five items adds five identical rows, which the distinct
                        ' view merges into one.
                        Dim row = DtError.NewRow
                        row("Id") = rowItem("Idname")
                        row("Error") = "نوع طرف حساب مشخص نشده است"
                        row("Need") = 1
                        row("Name") = rowItem("PeopleName")
                        DtError.Rows.Add(row)
                    End If
                    ' When the setup row is missing, both TypePeople and TypeTTMS are 0 and both
                    ' errors appear together. A setup row with only one of the two values empty
                    ' raises only the matching error.
                    If rowItem("TypeTTMS") = 0 Then
                        Dim row = DtError.NewRow
                        row("Id") = rowItem("Idname")
                        row("Error") = "دسته بندی طرف حساب مشخص نشده است"
                        row("Need") = 1
                        row("Name") = rowItem("PeopleName")
                        DtError.Rows.Add(row)
                    End If
                    ' Only TypePeople 1 and 2 get person checks. Any other non-zero value passes
                    ' without a person error.
                    If rowItem("TypePeople") = 1 Then
                        ' Example: "Ali Karimi" has no hyphen and fails, while "Ali - Karimi"
                        ' passes. Unlike the L5 check, nothing is blanked here.
                        If rowItem("PeopleName").ToString.Contains("-") = False Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "نام و نام خانوادگی طرف حساب مشخص نشده است,نام و نام خانوادگی باید با علامت - از هم تفکیک شود مانند:(محمد - کرمی)"
                            ' The name error is required for TypeTTMS 5 and for sale rows with
                            ' TypeTTMS 6.
                            If rowItem("TypeTTMS") = 5 Or (rowItem("BuyOrSel") = 1 And rowItem("TypeTTMS") = 6) Then
                                row("Need") = 1
                            Else
                                row("Need") = 0
                            End If
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' This fails when both codes are empty, when MelliCode is longer than 11
                        ' characters, or when EconomicCode is longer than 12. It is required only
                        ' for TypeTTMS 5.
                        If (rowItem("MelliCode") = "" And rowItem("EconomicCode") = "") Or rowItem("MelliCode").ToString.Length > 11 Or rowItem("EconomicCode").ToString.Length > 12 Then
                            ' Example: an empty MelliCode with a 12-character EconomicCode passes,
                            ' a 12-character MelliCode fails, and two empty codes fail. Codes
                            ' shorter than the caps are not rejected, so a 3-character code
                            ' passes.
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "کد ملی و یا شناسه اقتصادی طرف حساب اشتباه است"
                            ' Only TypeTTMS 5 makes this error required. Unlike the name and place
                            ' checks, a sale row with TypeTTMS 6 still gets Need 0.
                            If rowItem("TypeTTMS") = 5 Then
                                row("Need") = 1
                            Else
                                row("Need") = 0
                            End If
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' An empty result from GetCity counts as province or city not found.
                        ' GetCity receives the codes and the names as rewritten in the query.
                        If GetCity(rowItem("NamO"), rowItem("NamCI"), rowItem("IdOstan"), rowItem("IdCity")) = "" Then
                            ' L5 rows carry IdOstan and IdCity 0 and empty names, but they never
                            ' reach this branch. GetCity therefore sees only codes that the INNER
                            ' JOINs matched in Define_Ostan and Define_City.
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "استان و یا شهرستان برای طرف حساب مشخص نشده است"
                            ' Need follows the same rule as the name check: 1 for TypeTTMS 5 or
                            ' for a sale row with TypeTTMS 6, otherwise 0.
                            If rowItem("TypeTTMS") = 5 Or (rowItem("BuyOrSel") = 1 And rowItem("TypeTTMS") = 6) Then
                                row("Need") = 1
                            Else
                                row("Need") = 0
                            End If
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' Unlike the check on L5 totals, an empty address fails here. The error is
                        ' required for TypeTTMS 5 and for every sale row unless TypeTTMS is 8.
                        If rowItem("PeopleAddress") = "" Or rowItem("PeopleAddress").ToString.Length < 10 Or rowItem("PeopleAddress").ToString.Length > 80 Then
                            ' Example: an empty address or one of 9 characters fails, as does one
                            ' of 81 characters. Addresses of 10 through 80 characters pass.
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "آدرس طرف حساب اشتباه است - طول آدرس باید بیشتر از 10 کارکتر و کمتر از 80 کاراکتر باشد"
                            ' Examples: a sale row with TypeTTMS 8 gets Need 0, a sale row with
                            ' TypeTTMS 3 gets 1, a buy row with TypeTTMS 3 gets 0, and any row
                            ' with TypeTTMS 5 gets 1.
                            If rowItem("TypeTTMS") = 5 Or (rowItem("BuyOrSel") = 1 And rowItem("TypeTTMS") <> 8) Then
                                row("Need") = 1
                            Else
                                row("Need") = 0
                            End If
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                    End If
                    ' For TypePeople 2 every missing field is required: company name, at least one
                    ' of the two codes, province and city, and a 10 to 80 character address. Code
                    ' lengths are not checked for this type.
                    If rowItem("TypePeople") = 2 Then
                        ' Both queries wrap NamCo in ISNULL, so it reaches dt as an empty string
                        ' rather than NULL, and comparing with "" is enough.
                        If rowItem("NamCo") = "" Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "نام شرکت مشخص نشده است"
                            row("Need") = 1
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' Either code on its own is enough here.
                        If rowItem("MelliCode") = "" And rowItem("EconomicCode") = "" Then
                            ' Example: an empty MelliCode with any non-empty EconomicCode passes.
                            ' Only two empty codes raise this error.
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "شماره اقتصادی و یا شناسه ملی طرف حساب ثبت نشده است"
                            row("Need") = 1
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' This is the same GetCity test as for TypePeople 1, but here the error is
                        ' required whatever TypeTTMS or BuyOrSel holds.
                        If GetCity(rowItem("NamO"), rowItem("NamCI"), rowItem("IdOstan"), rowItem("IdCity")) = "" Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "استان و یا شهرستان برای طرف حساب مشخص نشده است"
                            row("Need") = 1
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If
                        ' The bounds match the TypePeople 1 address check. Only Need differs,
                        ' being 1 here in every case.
                        If rowItem("PeopleAddress") = "" Or rowItem("PeopleAddress").ToString.Length < 10 Or rowItem("PeopleAddress").ToString.Length > 80 Then
                            Dim row = DtError.NewRow
                            row("Id") = rowItem("Idname")
                            row("Error") = "آدرس طرف حساب اشتباه است - طول آدرس باید بیشتر از 10 کارکتر و کمتر از 80 کاراکتر باشد"
                            row("Need") = 1
                            row("Name") = rowItem("PeopleName")
                            DtError.Rows.Add(row)
                        End If

                    End If
                End If
            Next
            ' Any error at all, even a single optional one, opens the dialog. Only an empty
            ' DtError skips it.
            If DtError.Rows.Count <> 0 Then
                ' The Using block disposes the dialog once its choice has been copied out, so dlg
                ' must not be read after End Using.
                Using dlg = New FrmTTMSShowError
                    ' StatContinue starts False, so unless the dialog sets it to True the result
                    ' counts as cancel.
                    dlg.StatContinue = False
                    ' ToTable(True, ...) keeps only distinct combinations of all four columns. The
                    ' same error for the same Id is listed once however many rows raised it, but
                    ' the same error with a different Need shows twice. Example: an item without a
                    ' category sold on three invoices gives three error rows and one dialog line.
                    dlg.DGV.DataSource = DtError.DefaultView.ToTable(True, {"Id", "Error", "Name", "Need"})
                    ' ShowDialog is modal, so execution waits here until the dialog closes. Its
                    ' return value is not used, and only the dialog's StatContinue decides what
                    ' happens next.
                    dlg.ShowDialog()
                    ' The choice is kept in the form's own StatContinue, which stays set after
                    ' this method returns.
                    StatContinue = dlg.StatContinue
                End Using
                ' Required (Need 1) errors do not block the export by themselves. The outcome
                ' rests entirely on what the dialog reports.
                If StatContinue = False Then
                    ' Cancel clears only the rows. The columns remain, so the caller gets the same
                    ' empty shape as after a failure.
                    dt.Rows.Clear()
                End If
                ' When DtError is empty no field was blanked, so dt goes back exactly as filled.
                Return dt
            Else
                ' With no errors, the form's StatContinue is not touched and keeps whatever value
                ' an earlier call left.
                Return dt
            End If
        Catch ex As Exception
            ' Any failure above ends here, including a grid ID cell that CLng cannot convert or a
            ' query error. The export buttons are turned back on and an empty dt is returned, so
            ' the caller sees the same zero rows as after a cancel.
            BtnExport.Enabled = True
            ' Only the failure path turns the export buttons back on. The success and cancel paths
            ' leave the buttons in whatever state they were in before the call.
            BtnExcelExport.Enabled = True
            BtnExcelExportKala.Enabled = True
            ' The report gets the message, a blank line and the stack trace, plus the form and
            ' method names as labels.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "Validation")
            ' dt is declared before Try so this branch can clear whatever Fill loaded before the
            ' failure.
            dt.Rows.Clear()
            ' If the failure happened during the checks, the error rows gathered so far are
            ' dropped with DtError, and no dialog is shown.
            Return dt
        End Try
    End Function

End Class
