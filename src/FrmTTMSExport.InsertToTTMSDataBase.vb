' Exports the rows of a DataTable into an OLE DB database through the form's OleDbCon connection.
' Depending on ChkBuy and ChkSel, it first writes one header row into Kharid and/or Foroush, built
' from the season combo and the year text. It then walks every DataRow, and the TotalOrNot and
' BuyOrSel columns pick one of four shapes: item rows or Sarjam-flagged summary rows, into
' Kharid_Detail or Foroush_Detail. Each INSERT is assembled per row so that optional columns and
' their placeholders appear together, with GetCity and GetStat supplying location codes. An
' exception that escapes closes the connection, re-enables the export buttons, reports through
' PublicFunction.GetError and returns False.
Imports System.Data.OleDb

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every row of Dt has been visited and the connection closed. It
    ''' returns False for an empty table or when any statement throws. Each INSERT commits on its
    ''' own because no transaction is opened here, so rows written before a failure stay in the
    ''' database.
    ''' </summary>
    Private Function insertToTTMSDataBase(ByVal Dt As DataTable) As Boolean
        ' Counts the rows that finished, so on failure it equals the zero-based position of the
        ' failing row. If the third row throws, for example, the error message reports 2.
        Dim CountR As Integer = 0
        ' Holds the Idname of the row being processed so the error message can name the account
        ' involved.
        Dim IdNameTTMSS As Integer = 0
        Try
            ' An empty table returns before the connection is touched, so nothing is written and
            ' the buttons are not re-enabled on this path.
            If Dt.Rows.Count = 0 Then Return False
            ' The expression parses as (State = Open) = False, so Open is called only when the
            ' connection is not already open.
            If OleDbCon.State = ConnectionState.Open = False Then OleDbCon.Open()
            If ChkBuy.Checked = True Then
                ' OLE DB binds parameters by position, not by name, so the order of the
                ' AddWithValue calls must match the order of the placeholders in the SQL text.
                ' This holds for every command in this method.
                Using ComIN As New OleDbCommand("insert into Kharid (Code,HCFaslTypeCode , HCYearCode) Values (@Code,@HCFaslTypeCode , @HCYearCode)", OleDbCon)
                    ' AddWithValue takes its second argument as the initial value, so the
                    ' OleDbType passed here is immediately replaced by the .Value assignment. Code
                    ' is always written as 1.
                    ComIN.Parameters.AddWithValue("@Code", OleDbType.Numeric).Value = 1
                    ' The season code is the combo's zero-based index plus one: the first item
                    ' gives 1, and no selection (index -1) gives 0.
                    ComIN.Parameters.AddWithValue("@HCFaslTypeCode", OleDbType.Boolean).Value = CbSeasons.SelectedIndex + 1
                    ' The year is bound as the raw text of Txtyear, with no parsing.
                    ComIN.Parameters.AddWithValue("@HCYearCode", OleDbType.Boolean).Value = Txtyear.Text
                    ComIN.ExecuteNonQuery()
                    ComIN.Parameters.Clear()
                End Using
            End If
            ' Independent of ChkBuy, so with both boxes checked one header row goes into each of
            ' Kharid and Foroush.
            If ChkSel.Checked = True Then
                Using ComIN As New OleDbCommand("insert into Foroush (Code,HCFaslTypeCode , HCYearCode) Values (@Code,@HCFaslTypeCode , @HCYearCode)", OleDbCon)
                    ComIN.Parameters.AddWithValue("@Code", OleDbType.Numeric).Value = 1
                    ComIN.Parameters.AddWithValue("@HCFaslTypeCode", OleDbType.Boolean).Value = CbSeasons.SelectedIndex + 1
                    ComIN.Parameters.AddWithValue("@HCYearCode", OleDbType.Boolean).Value = Txtyear.Text
                    ComIN.ExecuteNonQuery()
                    ComIN.Parameters.Clear()
                End Using
            End If
            ' Each row is handled on its own: one INSERT at most, chosen by its flag columns.
            For Each dr As DataRow In Dt.Rows
                IdNameTTMSS = dr.Item("Idname")

                ' Re-checked per row so a connection that closed between rows is reopened before
                ' the next INSERT.
                If OleDbCon.State = ConnectionState.Open = False Then OleDbCon.Open()
                ' At most one branch matches. A row whose TotalOrNot or BuyOrSel is neither 0 nor
                ' 1 matches none and is skipped, but CountR still counts it.
                If dr.Item("TotalOrNot") = 0 And dr.Item("BuyOrSel") = 0 Then
                    ' KalaType is added only when TypeTTMSKala is nonzero, and StateCode and
                    ' CityCode only when GetCity returns a non-empty string. With both absent the
                    ' statement has 16 columns; with both present it has 19. The same two tests
                    ' are repeated where the parameters are added, and the counts must agree.
                    Using ComIN As New OleDbCommand("insert into Kharid_Detail (" & If(dr.Item("TypeTTMSKala") = 0, "", "KalaType,") & "KalaKhadamatName,BargashtType,Price,MaliatArzeshAfzoodeh,SayerAvarez,MaliatMaksoore,TakhfifPrice,HCForoushandeTypeCode,ForoushandeAddress,ForoushandeName,ForoushandeLastNameSherkatName,ForoushandeEconomicNO,ForoushandeNationalCode,HCForoushandeType1Code, " & If(GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) = "", "", "StateCode,CityCode,") & "FactorDate,FactorNo) Values (" & If(dr.Item("TypeTTMSKala") = 0, "", "@KalaType,") & "@KalaKhadamatName,@BargashtType,@Price,@MaliatArzeshAfzoodeh,@SayerAvarez,@MaliatMaksoore,@TakhfifPrice,@HCForoushandeTypeCode,@ForoushandeAddress,@ForoushandeName,@ForoushandeLastNameSherkatName,@ForoushandeEconomicNO,@ForoushandeNationalCode,@HCForoushandeType1Code," & If(GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) = "", "", "@StateCode,@CityCode,") & "@FactorDate,@FactorNo)", OleDbCon)
                        ' This must use the same test as the SQL build above, or the placeholders
                        ' and parameters fall out of step.
                        If dr.Item("TypeTTMSKala") <> 0 Then
                            ComIN.Parameters.AddWithValue("@KalaType", OleDbType.Numeric).Value = dr.Item("TypeTTMSKala")
                        End If
                        ' With grouping by people, the item name is replaced by a fixed Persian
                        ' label instead of NamKala.
                        ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = If(ChkGroupByPeople.Checked, "سایر کالا و خدمات", dr.Item("NamKala"))
                        ' BackOrNot 0 maps to False and any other value maps to True.
                        ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                        ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                        ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                        ' Both of these amounts are always written as 0 for item rows.
                        ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                        ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                        ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                        ' TypePeople goes into the seller type code, while TypeTTMS is written to
                        ' HCForoushandeType1Code further down.
                        ComIN.Parameters.AddWithValue("@HCForoushandeTypeCode", OleDbType.Numeric).Value = dr.Item("TypePeople")
                        ComIN.Parameters.AddWithValue("@ForoushandeAddress", OleDbType.VarChar).Value = dr.Item("PeopleAddress")
                        ' For TypeTTMS 5 with TypePeople 1, PeopleName is split at its first
                        ' hyphen, so "first - last" yields "first" and "last" after trimming. A
                        ' name without a hyphen makes IndexOf return -1 and Substring throw. That
                        ' exception ends the whole export through the outer Catch.
                        If dr.Item("TypeTTMS") = 5 And dr.Item("TypePeople") = 1 Then
                            ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim
                            ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim
                        ElseIf dr.Item("TypeTTMS") = 5 And dr.Item("TypePeople") = 2 Then
                            ' For TypeTTMS 5 with TypePeople 2, the first name is blank and the
                            ' NamCo column fills the last-name-or-company field.
                            ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = ""
                            ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("NamCo")

                        Else
                            ' In every other case the split happens only if a hyphen is present.
                            ' Otherwise the whole PeopleName goes into the first-name field and
                            ' the last-name field is blank.
                            ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = If(dr.Item("PeopleName").ToString.Contains("-"), dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim, dr.Item("PeopleName"))
                            ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = If(dr.Item("PeopleName").ToString.Contains("-"), dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim, "")
                        End If
                        ComIN.Parameters.AddWithValue("@ForoushandeEconomicNO", OleDbType.VarChar).Value = dr.Item("EconomicCode")
                        ComIN.Parameters.AddWithValue("@ForoushandeNationalCode", OleDbType.VarChar).Value = dr.Item("MelliCode")
                        ComIN.Parameters.AddWithValue("@HCForoushandeType1Code", OleDbType.Numeric).Value = dr.Item("TypeTTMS")
                        ' GetCity is evaluated again here, so it must return the same result as in
                        ' the SQL build for this row. StateCode must be added before CityCode to
                        ' follow the column order.
                        If GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) <> "" Then
                            ComIN.Parameters.AddWithValue("@StateCode", OleDbType.Numeric).Value = GetStat(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity"))
                            ComIN.Parameters.AddWithValue("@CityCode", OleDbType.Numeric).Value = GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity"))
                        End If
                        ' Date and invoice number are passed through as they are, bound as text.
                        ComIN.Parameters.AddWithValue("@FactorDate", OleDbType.VarChar).Value = dr.Item("DateFactor")
                        ComIN.Parameters.AddWithValue("@FactorNo", OleDbType.VarChar).Value = dr.Item("IdFactor")
                        ' Executes this row's INSERT immediately, inside the loop, rather than
                        ' batching.
                        ComIN.ExecuteNonQuery()
                        ComIN.Parameters.Clear()
                    End Using
                ElseIf dr.Item("TotalOrNot") = 0 And dr.Item("BuyOrSel") = 1 Then
                    ' Mirrors the Kharid_Detail branch with Kharidar columns, under the same
                    ' optional-column rules: 16 columns by default and 19 with KalaType and
                    ' location.
                    Using ComIN As New OleDbCommand("insert into Foroush_Detail (" & If(dr.Item("TypeTTMSKala") = 0, "", "KalaType,") & "KalaKhadamatName,BargashtType,Price,MaliatArzeshAfzoodeh,SayerAvarez,MaliatMaksoore,TakhfifPrice,HCKharidarTypeCode,KharidarAddress,KharidarName,KharidarLastNameSherkatName,KharidarEconomicNO,KharidarNationalCode,HCKharidarType1Code, " & If(GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) = "", "", "StateCode,CityCode,") & "FactorDate,FactorNo) Values (" & If(dr.Item("TypeTTMSKala") = 0, "", "@KalaType,") & "@KalaKhadamatName,@BargashtType,@Price,@MaliatArzeshAfzoodeh,@SayerAvarez,@MaliatMaksoore,@TakhfifPrice,@HCKharidarTypeCode,@KharidarAddress,@KharidarName,@KharidarLastNameSherkatName,@KharidarEconomicNO,@KharidarNationalCode,@HCKharidarType1Code," & If(GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) = "", "", "@StateCode,@CityCode,") & "@FactorDate,@FactorNo)", OleDbCon)
                        If dr.Item("TypeTTMSKala") <> 0 Then
                            ComIN.Parameters.AddWithValue("@KalaType", OleDbType.Numeric).Value = dr.Item("TypeTTMSKala")
                        End If
                        ' Same fixed-label substitution as the other item branch when grouping by
                        ' people.
                        ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = If(ChkGroupByPeople.Checked, "سایر کالا و خدمات", dr.Item("NamKala"))
                        ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                        ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                        ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                        ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                        ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                        ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                        ComIN.Parameters.AddWithValue("@HCKharidarTypeCode", OleDbType.Numeric).Value = dr.Item("TypePeople")
                        ComIN.Parameters.AddWithValue("@KharidarAddress", OleDbType.VarChar).Value = dr.Item("PeopleAddress")
                        ' Same hyphen split as the other branch. A TypeTTMS 5 person row with no
                        ' hyphen in PeopleName throws and aborts the export.
                        If dr.Item("TypeTTMS") = 5 And dr.Item("TypePeople") = 1 Then
                            ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim
                            ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim
                        ElseIf dr.Item("TypeTTMS") = 5 And dr.Item("TypePeople") = 2 Then
                            ' The company case leaves the first name blank and stores NamCo as the
                            ' last-name-or-company value.
                            ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = ""
                            ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("NamCo")

                        Else
                            ' Splits only when a hyphen exists; otherwise the full name goes into
                            ' KharidarName.
                            ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = If(dr.Item("PeopleName").ToString.Contains("-"), dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim, dr.Item("PeopleName"))
                            ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = If(dr.Item("PeopleName").ToString.Contains("-"), dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim, "")
                        End If
                        ComIN.Parameters.AddWithValue("@KharidarEconomicNO", OleDbType.VarChar).Value = dr.Item("EconomicCode")
                        ComIN.Parameters.AddWithValue("@KharidarNationalCode", OleDbType.VarChar).Value = dr.Item("MelliCode")
                        ComIN.Parameters.AddWithValue("@HCKharidarType1Code", OleDbType.Numeric).Value = dr.Item("TypeTTMS")
                        ' The location codes follow the same rule as the column list built above.
                        If GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity")) <> "" Then
                            ComIN.Parameters.AddWithValue("@StateCode", OleDbType.Numeric).Value = GetStat(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity"))
                            ComIN.Parameters.AddWithValue("@CityCode", OleDbType.Numeric).Value = GetCity(dr.Item("NamO"), dr.Item("NamCI"), dr.Item("IdOstan"), dr.Item("IdCity"))
                        End If
                        ComIN.Parameters.AddWithValue("@FactorDate", OleDbType.VarChar).Value = dr.Item("DateFactor")
                        ComIN.Parameters.AddWithValue("@FactorNo", OleDbType.VarChar).Value = dr.Item("IdFactor")
                        ' Each Foroush_Detail row is written as soon as its parameters are bound.
                        ComIN.ExecuteNonQuery()
                        ComIN.Parameters.Clear()
                    End Using

                ElseIf dr.Item("TotalOrNot") = 1 And dr.Item("BuyOrSel") = 0 Then
                    ' Summary rows (TotalOrNot 1) carry Sarjam = True. When grouping by people,
                    ' they also carry the party's name and whatever identifying fields are
                    ' present.
                    If ChkGroupByPeople.Checked = True Then
                        ' Ten fixed columns are followed by NationalCode, EconomicNO and Address
                        ' in that order, each only when its column is non-empty. For example, an
                        ' empty MelliCode with the other two filled gives 12 columns. The
                        ' parameters below are added in the same order.
                        Using ComIN As New OleDbCommand("insert into Kharid_Detail (Sarjam , BargashtType ,Price , MaliatArzeshAfzoodeh,SayerAvarez,MaliatMaksoore,TakhfifPrice,KalaKhadamatName,ForoushandeName,ForoushandeLastNameSherkatName " & If(String.IsNullOrEmpty(dr.Item("MelliCode")), "", " ,ForoushandeNationalCode ") & If(String.IsNullOrEmpty(dr.Item("EconomicCode")), "", " ,ForoushandeEconomicNO ") & If(String.IsNullOrEmpty(dr.Item("PeopleAddress")), "", " ,ForoushandeAddress ") & " ) Values ( @Sarjam ,@BargashtType ,@Price , @MaliatArzeshAfzoodeh , @SayerAvarez,@MaliatMaksoore , @TakhfifPrice , @KalaKhadamatName," & "@ForoushandeName,@ForoushandeLastNameSherkatName " & If(String.IsNullOrEmpty(dr.Item("MelliCode")), "", " ,@ForoushandeNationalCode ") & If(String.IsNullOrEmpty(dr.Item("EconomicCode")), "", " ,@ForoushandeEconomicNO ") & If(String.IsNullOrEmpty(dr.Item("PeopleAddress")), "", " ,@ForoushandeAddress ") & ")", OleDbCon)
                            ' Marks the row as a summary row rather than an item row.
                            ComIN.Parameters.AddWithValue("@Sarjam", OleDbType.Boolean).Value = True
                            ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                            ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                            ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                            ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                            ' Summary rows always use the fixed Persian label as their item name.
                            ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = "سایر کالا و خدمات"
                            ' The name is split only when PeopleName is non-empty and contains a
                            ' hyphen. The inner Try falls back to blank names instead of letting
                            ' the outer handler abort the export.
                            If Not String.IsNullOrEmpty(dr.Item("PeopleName")) And dr.Item("PeopleName").ToString.Contains("-") = True Then
                                Try
                                    ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim
                                    ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim
                                Catch
                                    ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = ""
                                    ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = ""
                                End Try
                            Else
                                ComIN.Parameters.AddWithValue("@ForoushandeName", OleDbType.VarChar).Value = ""
                                ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = ""
                            End If
                            ' These three optional parameters follow the same emptiness tests, in
                            ' the same order, as the column list.
                            If Not String.IsNullOrEmpty(dr.Item("MelliCode")) Then
                                ComIN.Parameters.AddWithValue("@ForoushandeNationalCode", OleDbType.VarChar).Value = dr.Item("MelliCode")
                            End If
                            If Not String.IsNullOrEmpty(dr.Item("EconomicCode")) Then
                                ComIN.Parameters.AddWithValue("@ForoushandeEconomicNO", OleDbType.VarChar).Value = dr.Item("EconomicCode")
                            End If
                            If Not String.IsNullOrEmpty(dr.Item("PeopleAddress")) Then
                                ComIN.Parameters.AddWithValue("@ForoushandeAddress", OleDbType.VarChar).Value = dr.Item("PeopleAddress")
                            End If
                            ' Executes the summary INSERT for this grouped row.
                            ComIN.ExecuteNonQuery()
                            ComIN.Parameters.Clear()
                        End Using

                    Else
                        ' Without grouping, a summary row stores only the amounts plus blank item
                        ' and last-name values, with no party details.
                        Using ComIN As New OleDbCommand("insert into Kharid_Detail (Sarjam , BargashtType ,Price , MaliatArzeshAfzoodeh , SayerAvarez,MaliatMaksoore , TakhfifPrice , KalaKhadamatName , ForoushandeLastNameSherkatName)" & " Values ( @Sarjam ,@BargashtType ,@Price , @MaliatArzeshAfzoodeh, @SayerAvarez,@MaliatMaksoore , @TakhfifPrice , @KalaKhadamatName , @ForoushandeLastNameSherkatName" & ")", OleDbCon)
                            ComIN.Parameters.AddWithValue("@Sarjam", OleDbType.Boolean).Value = True
                            ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                            ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                            ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                            ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                            ' Both text fields are written as empty strings in the ungrouped case.
                            ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = ""
                            ComIN.Parameters.AddWithValue("@ForoushandeLastNameSherkatName", OleDbType.VarChar).Value = ""
                            ComIN.ExecuteNonQuery()
                            ComIN.Parameters.Clear()
                        End Using
                    End If

                ElseIf dr.Item("TotalOrNot") = 1 And dr.Item("BuyOrSel") = 1 Then
                    ' Foroush_Detail counterpart of the summary branch above, with Kharidar
                    ' columns.
                    If ChkGroupByPeople.Checked = True Then
                        ' Column order is ten fixed columns followed by the optional NationalCode,
                        ' EconomicNO and Address. The parameter additions below must keep that
                        ' order.
                        Using ComIN As New OleDbCommand("insert into Foroush_Detail (Sarjam , BargashtType ,Price , MaliatArzeshAfzoodeh , SayerAvarez,MaliatMaksoore , TakhfifPrice , KalaKhadamatName ,KharidarName,KharidarLastNameSherkatName " & If(String.IsNullOrEmpty(dr.Item("MelliCode")), "", " ,KharidarNationalCode ") & If(String.IsNullOrEmpty(dr.Item("EconomicCode")), "", " ,KharidarEconomicNO ") & If(String.IsNullOrEmpty(dr.Item("PeopleAddress")), "", " ,KharidarAddress ") & ")" & " Values ( @Sarjam , @BargashtType ,@Price , @MaliatArzeshAfzoodeh , @SayerAvarez,@MaliatMaksoore , @TakhfifPrice , @KalaKhadamatName ,@KharidarName,@KharidarLastNameSherkatName" & If(String.IsNullOrEmpty(dr.Item("MelliCode")), "", " ,@KharidarNationalCode ") & If(String.IsNullOrEmpty(dr.Item("EconomicCode")), "", " ,@KharidarEconomicNO ") & If(String.IsNullOrEmpty(dr.Item("PeopleAddress")), "", " ,@KharidarAddress ") & ")", OleDbCon)
                            ComIN.Parameters.AddWithValue("@Sarjam", OleDbType.Boolean).Value = True
                            ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                            ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                            ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                            ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                            ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = "سایر کالا و خدمات"
                            ' Same guarded split as the Kharid summary branch. A failure inside
                            ' leaves both name fields blank instead of ending the export.
                            If Not String.IsNullOrEmpty(dr.Item("PeopleName")) And dr.Item("PeopleName").ToString.Contains("-") = True Then
                                Try
                                    ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(0, dr.Item("PeopleName").ToString.IndexOf("-")).Trim
                                    ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = dr.Item("PeopleName").ToString.Substring(dr.Item("PeopleName").ToString.IndexOf("-") + 1).Trim
                                Catch
                                    ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = ""
                                    ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = ""
                                End Try
                            Else
                                ComIN.Parameters.AddWithValue("@KharidarName", OleDbType.VarChar).Value = ""
                                ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = ""
                            End If
                            ' Each optional value is added only under the same test that put its
                            ' placeholder into the SQL.
                            If Not String.IsNullOrEmpty(dr.Item("MelliCode")) Then
                                ComIN.Parameters.AddWithValue("@KharidarNationalCode", OleDbType.VarChar).Value = dr.Item("MelliCode")
                            End If
                            If Not String.IsNullOrEmpty(dr.Item("EconomicCode")) Then
                                ComIN.Parameters.AddWithValue("@KharidarEconomicNO", OleDbType.VarChar).Value = dr.Item("EconomicCode")
                            End If
                            If Not String.IsNullOrEmpty(dr.Item("PeopleAddress")) Then
                                ComIN.Parameters.AddWithValue("@KharidarAddress", OleDbType.VarChar).Value = dr.Item("PeopleAddress")
                            End If
                            ComIN.ExecuteNonQuery()
                            ComIN.Parameters.Clear()
                        End Using

                    Else
                        ' Ungrouped Foroush summary row: amounts only, with blank item and buyer
                        ' last-name fields.
                        Using ComIN As New OleDbCommand("insert into Foroush_Detail (Sarjam , BargashtType ,Price , MaliatArzeshAfzoodeh , SayerAvarez,MaliatMaksoore , TakhfifPrice , KalaKhadamatName , KharidarLastNameSherkatName)" & " Values ( @Sarjam , @BargashtType ,@Price , @MaliatArzeshAfzoodeh , @SayerAvarez,@MaliatMaksoore , @TakhfifPrice , @KalaKhadamatName , @KharidarLastNameSherkatName" & ")", OleDbCon)
                            ComIN.Parameters.AddWithValue("@Sarjam", OleDbType.Boolean).Value = True
                            ComIN.Parameters.AddWithValue("@BargashtType", OleDbType.Boolean).Value = CBool(If(dr.Item("BackOrNot") = 0, 0, 1))
                            ComIN.Parameters.AddWithValue("@Price", OleDbType.VarChar).Value = dr.Item("Mon")
                            ComIN.Parameters.AddWithValue("@MaliatArzeshAfzoodeh", OleDbType.VarChar).Value = dr.Item("MonMaliat")
                            ComIN.Parameters.AddWithValue("@SayerAvarez", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@MaliatMaksoore", OleDbType.VarChar).Value = 0
                            ComIN.Parameters.AddWithValue("@TakhfifPrice", OleDbType.VarChar).Value = dr.Item("MonDiscount")
                            ' Empty strings rather than omitted columns, so these fields are
                            ' present but blank.
                            ComIN.Parameters.AddWithValue("@KalaKhadamatName", OleDbType.VarChar).Value = ""
                            ComIN.Parameters.AddWithValue("@KharidarLastNameSherkatName", OleDbType.VarChar).Value = ""
                            ComIN.ExecuteNonQuery()
                            ComIN.Parameters.Clear()
                        End Using
                    End If

                End If

                ' Incremented only after the row's branch completes without throwing, which keeps
                ' CountR equal to the number of rows done.
                CountR += 1
            Next
            ' Closes the connection once every row is done, whether it was opened here or was
            ' already open on entry.
            If OleDbCon.State = ConnectionState.Closed = False Then
                OleDbCon.Close()
            End If
            ' Reached only when every row finished without an exception escaping.
            Return True
        Catch ex As Exception
            ' The connection is closed on failure as well, so the next attempt starts from the
            ' Open check.
            If OleDbCon.State = ConnectionState.Closed = False Then
                OleDbCon.Close()
            End If
            ' The three export buttons are re-enabled only on this failure path. The success path
            ' and the empty-table return leave their state to the caller.
            BtnExport.Enabled = True
            BtnExcelExport.Enabled = True
            BtnExcelExportKala.Enabled = True
            ' The report joins a fixed Persian prefix with the row's Idname and the CountR
            ' position, then the exception message, a blank line and the stack trace, tagged with
            ' the form and method names.
            PublicFunction.GetError("طرف حساب(" & IdNameTTMSS.ToString & ")در ردیف(" & CountR.ToString & ")" & ex.Message & vbCrLf + vbCrLf + ex.StackTrace, "FrmTTMSExport", "insertToTTMSDataBase")

            ' False tells the caller the export stopped partway; rows already inserted are not
            ' removed.
            Return False
        End Try

    End Function

End Class
