' Turns one stored accounting record, chosen by id, into journal lines and hands them to
' ManualSanad.SaveManualsanad. Each method fills the shared Ds through the shared Dta adapter,
' then calls CountArrayToInsertGETPAY with the table name. It then copies each row into
' ItemAutoSanad starting at the class-level counter, which moves on by one per row. The lines are
' saved only when the debit and credit totals match and isPreview is False. Otherwise the lines
' stay in ItemAutoSanad and counter keeps its advanced value.
Imports System.Data.SqlClient
Partial Friend Class GetSanadInfo
    ''' <summary>
    ''' Builds a correction voucher for edit record id from three row sources: the person side, the
    ''' income side and the charge side. It first reads the record's iduser into IdUserAuto, which
    ''' the save call at the end passes on.
    ''' </summary>
    Friend Sub EditPeople(ByVal id As Integer, ByVal typeSanad As String)
        Try
            ' The shared adapter from an earlier call is released before a new one is assigned
            ' further down.
            Dta.Dispose()
            ' Open is called only on a connection that is not open, because opening an already
            ' open SqlConnection throws InvalidOperationException.
            If ConectionBank.State = ConnectionState.Open Then

            Else
                ConectionBank.Open()
            End If
            ' If no row matches, ExecuteScalar returns Nothing and CLng gives 0. A NULL iduser
            ' makes CLng throw, and the Catch handles it.
            Using Cmd As New SqlClient.SqlCommand("select iduser from  ListEditMoein where Id=" & id, ConectionBank)
                IdUserAuto = CLng(Cmd.ExecuteScalar())
            End Using

            ' ConectionBank is needed only for the scalar read. The adapter below is built from
            ' PublicFunction.DataSource, and Fill opens and closes that connection itself.
            If ConectionBank.State = ConnectionState.Closed Then

            Else
                ConectionBank.Close()
            End If
            ' The first part posts the person. When idscharge > 0 the person is credited (Bes =
            ' emon), otherwise debited (Bed = emon). The income part credits the income account
            ' with mon, and the charge part debits the charge account with mon. Example: idscharge
            ' = 0, emon = 500, mon = 500 gives a person row with Bed 500 and an income row with
            ' Bes 500, so the totals balance. Each part derives MoeinRefrence by concatenating the
            ' trimmed group, kol and moein codes, then looks up both names in Define_Coding.
            ' DISTINCT in the last two parts merges identical rows produced by several
            ' ListEditPMoein links.
            Dta = New SqlDataAdapter("DECLARE @Id AS BIGINT " & _
 "SET @id =" & id & " " & _
 "SELECT ( SELECT Nam FROM Define_Coding WHERE refrence = d.MoeinRefrence  ) AS NameMoein , " & _
 "( SELECT Nam FROM Define_Coding WHERE refrence = d.refrence  ) AS NameTafsil , " & _
 "idgroup , idkol , idmoein , idtafsil ,refrence,bed,bes,d_date,disc,alldisc FROM ( " & _
 "SELECT idp, Bed = ( CASE WHEN idscharge > 0 THEN 0 ELSE emon " & _
 "  END ) , Bes = ( CASE WHEN idscharge > 0  THEN emon ELSE 0 END ) ,ListEditMoein.d_date, define_people.refrence ,define_coding.idgroup,define_coding.idkol,define_coding.idmoein,define_coding.idtafsil," & _
 "MoeinRefrence=rtrim(define_coding.Idgroup)+rtrim(define_coding.idkol)+rtrim(define_coding.Idmoein)," & _
 "KolRefrence=rtrim(define_coding.Idgroup)+rtrim(define_coding.idkol) , GroupRefrence = rtrim(define_coding.Idgroup)  , idscharge,idsdaramad ,ListEditMoein.Disc,ListEditMoein.Disc AS alldisc " & _
 "FROM ListEditMoein INNER JOIN ListEditPMoein on ListEditPMoein.idlink = Listeditmoein.id " & _
 "INNER JOIN Define_People ON define_people.id = ListEditPMoein.idp " & _
 "INNER JOIN define_coding ON define_coding.refrence = define_people.refrence " & _
 "WHERE ListEditMoein.id =@id " & _
 ")AS d " & _
"UNION ALL " & _
"SELECT ( SELECT Nam FROM Define_Coding WHERE refrence = d.MoeinRefrence  ) AS NameMoein , " & _
"( SELECT Nam FROM Define_Coding WHERE refrence = d.refrence  ) AS NameTafsil , " & _
"idgroup , idkol , idmoein , idtafsil ,refrence,bed,bes,d_date,disc,alldisc FROM ( " & _
"SELECT DISTINCT define_coding.idgroup  ,define_coding.idkol  ,define_coding.idmoein  ,define_coding.idtafsil,define_daramad.refrence,bed =0,bes=ListEditMoein.mon,ListEditMoein.d_date,idscharge ,idsdaramad," & _
"MoeinRefrence = rtrim(define_coding.Idgroup) +rtrim( define_coding.idkol) + rtrim(define_coding.Idmoein)," & _
"KolRefrence = rtrim(define_coding.Idgroup) +rtrim( define_coding.idkol) ,get_daramad.alldisc AS disc,ListEditMoein.Disc AS alldisc " & _
"FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = listeditmoein.id " & _
"INNER JOIN get_daramad ON get_daramad.id = ListEditMoein.idsdaramad " & _
"INNER JOIN define_daramad ON define_daramad.id = get_daramad.iddaramad " & _
"INNER JOIN define_coding ON define_daramad.refrence = define_coding.refrence " & _
"WHERE listeditmoein.id =@id " & _
")AS d " & _
"UNION ALL " & _
"SELECT ( SELECT Nam FROM Define_Coding WHERE refrence = d.MoeinRefrence  ) AS NameMoein , " & _
"( SELECT Nam FROM Define_Coding WHERE refrence = d.refrence  ) AS NameTafsil , " & _
"idgroup , idkol , idmoein , idtafsil ,refrence,bed,bes,d_date,disc,alldisc FROM ( " & _
"SELECT DISTINCT define_coding.idgroup ,define_coding.idkol ,define_coding.idmoein ,define_coding.idtafsil,define_charge.refrence,bed=ListEditMoein.mon,bes=0,listeditmoein.d_date,idscharge ,idsdaramad," & _
"MoeinRefrence = rtrim(define_coding.Idgroup) +rtrim( define_coding.idkol) + rtrim(define_coding.Idmoein)," & _
"KolRefrence = rtrim(define_coding.Idgroup) +rtrim( define_coding.idkol) ,listothercharge.Disc,ListEditMoein.Disc AS alldisc " & _
"FROM ListEditMoein  INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id " & _
"INNER JOIN listothercharge ON listothercharge.id = ListEditMoein.idscharge " & _
"INNER JOIN kalaothercharge ON kalaothercharge.idsanad = listothercharge.id " & _
"INNER JOIN define_charge ON define_charge.id = kalaothercharge.idcharge " & _
"INNER JOIN define_coding ON define_charge.refrence = define_coding.refrence " & _
"WHERE ListEditMoein.id =@Id)AS d", PublicFunction.DataSource)
            ' Clearing first stops rows from a previous Fill into the same table name from being
            ' appended to this one.
            Ds.Clear()
            Dta.Fill(Ds, "EditPeople")
            ' Runs after Fill and before any ItemAutoSanad(counter) slot is written. A slot beyond
            ' the array bounds throws, and the Catch handles it.
            CountArrayToInsertGETPAY("EditPeople")
            Dim MonBed As Long = 0
            Dim MonBes As Long = 0
            For i As Integer = 0 To Ds.Tables("EditPeople").Rows.Count - 1
                ' Rows go into consecutive slots starting at the current counter, so lines already
                ' in the array from earlier are kept.
                ItemAutoSanad(counter).IdMoein = Ds.Tables("EditPeople").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("EditPeople").Rows(i)("NameMoein")), "", Ds.Tables("EditPeople").Rows(i)("NameMoein"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("EditPeople").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("EditPeople").Rows(i)("NameTafsil")), "", Ds.Tables("EditPeople").Rows(i)("NameTafsil"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("EditPeople").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("EditPeople").Rows(i)("Disc")), "", Ds.Tables("EditPeople").Rows(i)("Disc"))
                ' A row with bed > 0 is marked 0 (debit). Every other row, including one where
                ' both bed and bes are 0, is marked 1.
                ItemAutoSanad(counter).State = If(Ds.Tables("EditPeople").Rows(i)("bed") > 0, 0, 1)
                ItemAutoSanad(counter).Bed = Ds.Tables("EditPeople").Rows(i)("bed")
                ItemAutoSanad(counter).Bes = Ds.Tables("EditPeople").Rows(i)("bes")
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' The running totals use the same bed/bes values stored in the line, so the
                ' balance check below compares exactly what would be saved.
                MonBed += Ds.Tables("EditPeople").Rows(i)("bed")
                MonBes += Ds.Tables("EditPeople").Rows(i)("bes")
            Next
            ' With no rows both totals are 0, but Rows(0) then throws and the Catch reports it, so
            ' nothing is saved. An unbalanced result is also dropped without any message.
            If MonBed = MonBes Then
                ' In preview mode nothing is saved, but the filled slots and the advanced counter
                ' remain.
                If isPreview Then
                Else
                    ' The header description (AllDisc) and date come from row 0. AllDisc is
                    ' ListEditMoein.Disc in all three parts, so any row would give the same value.
                    Call ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("EditPeople").Rows(0)("AllDisc"), Ds.Tables("EditPeople").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "اصلاحیه طرف حساب", IdUserAuto)
                End If
            End If
        Catch ex As Exception
            ' Only this method opens ConectionBank, so it is closed here when the scalar read or a
            ' later step fails.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "EditPeople")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a receipt voucher for Get_Pay_Sanad record id. The customer line is on one side; the
    ''' box, bank, cash-discount and cheque lines are on the other. IdUserAuto is not set here, so
    ''' the save uses whatever value the field already holds.
    ''' </summary>
    Private Sub NewgetGetMoney(ByVal id As Integer, ByVal typeSanad As String)
        Try
            Dta.Dispose()
            ' A zero from GetDefaultRefrence falls back to the fixed code. A non-zero result comes
            ' from a second identical call.
            Dim RefrenceGetMoneyF As Long = If(GetDefaultRefrence(typeSanad, 1) = 0, 602003, GetDefaultRefrence(typeSanad, 1))
            Dim RefrenceGetMoneyC As Long = If(GetDefaultRefrence(typeSanad, 2) = 0, 103002, GetDefaultRefrence(typeSanad, 2))

            ' The customer part sums Cash + MonHavaleh + Discount + MonPayChk and flips the
            ' record's STATE with abs(STATE - 1), so 0 becomes 1. Every other part uses STATE 0.
            ' Example: Cash 250, Discount 50, MonPayChk 200 gives a customer credit of 500. It is
            ' matched by a box row of 250, a discount row of 50 and a cheque row of 200. The
            ' discount row appears only when Discount > 0. One cheque row appears per active
            ' Chk_Get_Pay of Type 12. Only cheque rows carry a real ID and GetDate; the rest carry
            ' 0 and ''. ORDER BY STATE puts the 0 rows first.
            Dta = New SqlDataAdapter("SELECT d.Idmoein , moeinName ,d.IdTafsil , TafsilName ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date ,Id ,GetDate " & _
                                      "FROM (" & _
                                      " SELECT 0 AS ID ," & _
                                            "''    AS GetDate ," & _
                                             "(104001) as Idmoein," & _
                                            "N'حسابهای دریافتنی ازمشتریان ' as MoeinName," & _
                                            "Define_Coding.Nam," & _
                                            "Define_FloatingCoding.FloatingCoding as IdTafsil," & _
                                            "Define_FloatingCoding.TafsilName as TafsilName," & _
                                            "Get_Pay_Sanad.AllDisc AS disc," & _
                                            "(Cash + MonHavaleh + Discount + MonPayChk) AS mon," & _
                                            "abs(Get_Pay_Sanad.STATE -1) AS STATE," & _
                                            "Get_Pay_Sanad.AllDisc," & _
                                            "Get_Pay_Sanad.D_date " & _
                                        " FROM Get_Pay_Sanad" & _
                                        " INNER JOIN Define_People " & _
                                            "ON Get_Pay_Sanad.Idname = Define_People.ID" & _
                                        " INNER JOIN Define_Coding " & _
                                            "ON Define_People.refrence = Define_Coding.refrence" & _
                                            " inner join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_People.ID and Define_FloatingCoding.StAuto=0 " & _
                                    " WHERE Get_Pay_Sanad.id =" & id.ToString() & _
                                    " UNION ALL" & _
                                   " SELECT 0 AS ID ," & _
                                            "''    AS GetDate ," & _
                                             "(101001) as Idmoein," & _
                                            "N'موجودی نزد صندوق ' as MoeinName," & _
                                            "Define_Coding.Nam," & _
                                            "Define_FloatingCoding.FloatingCoding as IdTafsil," & _
                                            "Define_FloatingCoding.TafsilName as TafsilName," & _
                                            "Moein_Box.disc," & _
                                            "Moein_Box.mon," & _
                                            "0 AS STATE," & _
                                            "Get_Pay_Sanad.AllDisc," & _
                                            "Get_Pay_Sanad.D_date " & _
                                        " FROM Get_Pay_Sanad" & _
                                        " INNER JOIN Moein_Box " & _
                                            "ON Get_Pay_Sanad.IdBoxMoein = Moein_Box.ID" & _
                                        " INNER JOIN Define_Box " & _
                                            "ON Moein_Box.IDBox = Define_Box.ID" & _
                                        " INNER JOIN Define_Coding " & _
                                            "ON Define_Box.refrence = Define_Coding.refrence" & _
                                            " inner join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.ID and Define_FloatingCoding.StAuto=1" & _
                                        " WHERE Get_Pay_Sanad.id =" & id.ToString() & _
                                    " UNION ALL" & _
                                        " SELECT 0 AS ID ," & _
                                            "''    AS GetDate ," & _
                                             "(101002) as Idmoein," & _
                                            "N'موجودی نزد بانک ها ' as MoeinName," & _
                                             "Define_Coding.Nam," & _
                                            "Define_FloatingCoding.FloatingCoding as IdTafsil," & _
                                            "Define_FloatingCoding.TafsilName as TafsilName," & _
                                            "Moein_Bank.disc," & _
                                            "Moein_Bank.mon," & _
                                            "0 AS STATE," & _
                                            "Get_Pay_Sanad.AllDisc," & _
                                            "Get_Pay_Sanad.D_date " & _
                                        " FROM Get_Pay_Sanad" & _
                                        " INNER JOIN Moein_Bank" & _
                                            " ON Get_Pay_Sanad.IdBankMoein = Moein_Bank.ID" & _
                                        " INNER JOIN Define_Bank " & _
                                            "ON Moein_Bank.IDBank = Define_Bank.ID" & _
                                        " INNER JOIN Define_Coding " & _
                                            "ON Define_Bank.refrence = Define_Coding.refrence" & _
                                            " inner join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and Define_FloatingCoding.StAuto=2" & _
                                             " WHERE Get_Pay_Sanad.id =" & id.ToString() & _
                                        " UNION ALL" & _
                                        " SELECT 0 AS ID ," & _
                                            "''    AS GetDate ," & _
                                              "(DiscNaghGetMoney) as Idmoein," & _
                                            "N'تخفیفات نقدی ' as MoeinName," & _
                                             "Define_Coding.Nam," & _
                                             "0," & _
                                            "''," & _
                                        "Get_Pay_Sanad.AllDisc AS disc," & _
                                        "(Get_Pay_Sanad.Discount) AS mon," & _
                                          "0 AS STATE," & _
                                            "Get_Pay_Sanad.AllDisc AS AllDisc," & _
                                            "Get_Pay_Sanad.D_date" & _
                                        " FROM Get_Pay_Sanad" & _
                                        " INNER JOIN Define_Coding " & _
                                            "ON Define_Coding.refrence = DiscNaghGetMoney AND Get_Pay_Sanad.Discount >0" & _
                                        " WHERE Get_Pay_Sanad.Id = " & id.ToString() & _
                                    " UNION ALL" & _
                                      " SELECT Chk_Get_Pay.ID ," & _
                                            "Chk_Get_Pay.GetDate ," & _
                                              "(" & RefrenceGetMoneyC & ") as Idmoein," & _
                                            "N'اسناد دریافتنی نزد صندوق ' as MoeinName," & _
                                            "Define_Coding.Nam," & _
                                              "0 ," & _
                                            "''," & _
                                            "CONCAT ( Chk_Get_Pay.Disc,' ',Get_Pay_Sanad.DiscChk) AS disc," & _
                                            "Chk_Get_Pay.MoneyChk ," & _
                                             "0 AS STATE," & _
                                            "Get_Pay_Sanad.AllDisc," & _
                                            "Get_Pay_Sanad.D_date " & _
                                        " FROM Get_Pay_Sanad " & _
                                        " INNER JOIN Chk_Get_Pay" & _
                                            " ON Get_Pay_Sanad.Id=Chk_Get_Pay.number_Type " & _
                                        " INNER JOIN Define_Coding " & _
                                            "ON Define_Coding.refrence =" & RefrenceGetMoneyC & _
                                        " WHERE Get_Pay_Sanad.id = " & id.ToString() & _
                                        " AND Chk_Get_Pay.Activ = 1" & _
                                            " AND (Get_Pay_Sanad.MonPayChk >0" & _
                                            " OR Get_Pay_Sanad.MonSellChk >0) AND Type=12" & _
                                    ") AS d ORDER BY STATE", DataSource)
            ' Clears every table in the shared Ds, so a previous getMoney fill is not appended to.
            Ds.Clear()
            Dta.Fill(Ds, "getMoney")
            ' Same ordering requirement as in EditPeople: the table name is passed after Fill and
            ' before slots from counter onward are written.
            CountArrayToInsertGETPAY("getMoney")
            Dim MonDeposit As Long = 0
            Dim MonDebtor As Long = 0
            For i As Integer = 0 To Ds.Tables("getMoney").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("getMoney").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("moeinName")), "", Ds.Tables("getMoney").Rows(i)("moeinName"))

                ItemAutoSanad(counter).IdTafsil = Ds.Tables("getMoney").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("TafsilName")), "", Ds.Tables("getMoney").Rows(i)("TafsilName"))
                ' Unlike EditPeople, no reference code is carried into these lines; every one gets
                ' 0.
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("Disc")), "", Ds.Tables("getMoney").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("getMoney").Rows(i)("State")
                ' A State of 1 puts mon in Bes; any other State puts it in Bed. The customer row's
                ' STATE comes from abs(STATE - 1), which makes it 1 only when the stored STATE is
                ' 0.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("getMoney").Rows(i)("State") = 1, 0, Ds.Tables("getMoney").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("getMoney").Rows(i)("State") = 1, Ds.Tables("getMoney").Rows(i)("mon"), 0)
                ' Cheque rows pass their Chk_Get_Pay ID and GetDate on for follow-up. Other rows
                ' pass 0 and an empty string.
                ItemAutoSanad(counter).FollowUpID = Ds.Tables("getMoney").Rows(i)("ID")
                ItemAutoSanad(counter).FollowUpDate = Ds.Tables("getMoney").Rows(i)("GetDate")
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' MonDeposit adds up the Bed side and MonDebtor the Bes side, using the same test
                ' as the line fields above.
                MonDeposit += If(Ds.Tables("getMoney").Rows(i)("State") = 1, 0, Ds.Tables("getMoney").Rows(i)("mon"))
                MonDebtor += If(Ds.Tables("getMoney").Rows(i)("State") = 1, Ds.Tables("getMoney").Rows(i)("mon"), 0)
            Next
            ' If the customer record's stored STATE is 1, every row gets State 0. MonDebtor then
            ' stays 0 and the save is skipped unless all amounts are 0.
            If MonDeposit = MonDebtor Then
                If isPreview Then
                Else
                    ' With no rows, both totals are 0 and Rows(0) throws. The Catch below reports
                    ' it and nothing is saved.
                    Call ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("getMoney").Rows(0)("AllDisc"), Ds.Tables("getMoney").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "دریافت از طرف حساب", IdUserAuto)
                End If
            End If
        Catch ex As Exception
            ' ConectionBank is not opened in this method, so the handler only reports the failure.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetGetMoney")
        End Try
    End Sub
End Class
