Partial Class FrmGetPay

    ''' <summary>
    ''' What TxtName picks for each CmbSanad item (Nothing: the kind has no such account and the box
    ''' is off), what TxtBox picks, and ChkFlag's caption (Nothing hides it). Kinds 2, 9 and 11 move
    ''' an amount from TxtName's account (credited) to TxtBox's (debited).
    ''' </summary>
    Private Shared ReadOnly NameCaption() As String = {"طرف حساب", "طرف حساب", "طرف حساب بستانکار", "هزینه", "هزینه", "درآمد", "اموال", "سرمایه", Nothing, "صندوق مبدا", "بانک", "بانک مبدا", "بانک", "طرف حساب", Nothing, Nothing}
    Private Shared ReadOnly BoxCaption() As String = {"صندوق", "صندوق", "طرف حساب بدهکار", "صندوق", "صندوق", "صندوق", "صندوق", "صندوق", "صندوق", "صندوق مقصد", Nothing, "بانک مقصد", "صندوق", "هزینه / درآمد", Nothing, Nothing}
    Private Shared ReadOnly FlagCaption() As String = {Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "دریافت اموال", "دریافت سرمایه", "کسورات صندوق", Nothing, "کسورات بانک", Nothing, "انتقال از بانک به صندوق", "درآمد", Nothing, Nothing}

    ''' <summary>
    ''' Table and column expressions of kinds 2..13, as InsertSanadToTaxPeriod copies them:
    ''' header table, TxtName's account and its definition table, TxtBox's account and its
    ''' definition table, amount, ChkFlag and description. Nothing for the kinds not recorded here.
    ''' </summary>
    Private Shared Function Doc(ByVal Kind As Integer) As String()
        Select Case Kind
            Case 2 : Return {"Sanad_PTP", "IdNameBes", "Define_People", "IdNameBed", "Define_People", "Mon", "0", "Disc"}
            Case 3 : Return {"ListFactorCharge", "(SELECT TOP 1 IdCharge FROM KalaFactorCharge WHERE IdSanad=ListFactorCharge.Id)", "Define_Charge", "IdBox", "Define_Box", "Cash", "0", "Disc"}
            Case 4 : Return {"ListOtherCharge", "(SELECT TOP 1 IdCharge FROM KalaOtherCharge WHERE IdSanad=ListOtherCharge.Id)", "Define_Charge", "IdBox", "Define_Box", "Cash", "0", "Disc"}
            Case 5 : Return {"Get_Daramad", "IdDaramad", "Define_Daramad", "IdBox", "Define_Box", "Cash", "0", "AllDisc"}
            Case 6 : Return {"Get_Pay_Amval", "IdAmval", "Define_Amval", "IdBox", "Define_Box", "Cash", "State", "AllDisc"}
            Case 7 : Return {"Get_Pay_sarmayeh", "IdSarmayeh", "Define_Sarmayeh", "IdBox", "Define_Box", "Cash", "State", "AllDisc"}
            Case 8 : Return {"Sanad_AddDecBox", "NULL", Nothing, "IdBox", "Define_Box", "Mon", "Flag", "Disc"}
            Case 9 : Return {"Sanad_BOXTBOX", "IdNameBes", "Define_Box", "IdNameBed", "Define_Box", "Mon", "0", "Disc"}
            Case 10 : Return {"Sanad_AddDecBank", "IdBank", "Define_Bank", "NULL", Nothing, "Mon", "Flag", "Disc"}
            Case 11 : Return {"Sanad_BankTBank_Bes", "IdBankBes", "Define_Bank", "(SELECT TOP 1 IdBankBed FROM Sanad_BankTBank_Bed WHERE Id=Sanad_BankTBank_Bes.Id)", "Define_Bank", "Mon", "0", "Disc"}
            Case 12 : Return {"Sanad_Translate_BoxBank", "IdBank", "Define_Bank", "IdBox", "Define_Box", "Mon", "Stat", "Disc"}
            Case 13 : Return {"ListEditMoein", "(SELECT TOP 1 IdP FROM ListEditPMoein WHERE IdLink=ListEditMoein.Id)", "Define_People", "isnull(IdCharge,IdDaramad)", Nothing, "mon", "CASE WHEN IdDaramad IS NULL THEN 0 ELSE 1 END", "Disc"}
        End Select
        Return Nothing
    End Function

    ''' <summary>Kinds paid or received in cash and by bank transfer, like receipts and payments.</summary>
    Private Shared Function PaidKind(ByVal Kind As Integer) As Boolean
        Return Kind <= 1 Or (Kind >= 3 And Kind <= 7)
    End Function

    ''' <summary>The name of the account Expr holds, from its definition table Def.</summary>
    Private Shared Function AccountName(ByVal Def As String, ByVal Expr As String) As String
        If Def Is Nothing Then Return "NULL"
        Return "(SELECT " & If(Def = "Define_Bank", "n_bank", "Nam") & " FROM " & Def & " WHERE ID=" & Expr & ")"
    End Function

    ''' <summary>
    ''' The search list of kinds 2..13 (see SanadTable); a purchase-invoice charge names its invoice.
    ''' The charge and income documents of party corrections belong to their ListEditMoein (13) and
    ''' are left out of kinds 4 and 5, as the tax-period transfer list leaves them out.
    ''' </summary>
    Private Shared Function DocList(ByVal Kind As Integer) As String
        Dim D() As String = Doc(Kind)
        Return "SELECT Id,D_date,Nam=" & If(D(2) Is Nothing, AccountName(D(4), D(3)), AccountName(D(2), D(1))) & ",Mon=isnull(" & D(5) & ",0)" & If(PaidKind(Kind), "+isnull(MonHavaleh,0)", "") &
               ",Disc=" & D(7) & ",FactorId=" & If(Kind = 3, "IdFactor", "NULL") & " FROM " & D(0) & " WHERE " & If(Kind = 4 Or Kind = 5, "Id NOT IN (SELECT isnull(" & If(Kind = 4, "IdSCharge", "IdSDaramad") & ",0) FROM ListEditMoein)", "1=1")
    End Function

    ''' <summary>
    ''' Kinds 14 and 15 are FrmMultiGetMoney's and FrmMultiGetMoneywithoutfactor's screens: they
    ''' are opened instead, and True tells Load to close this form.
    ''' </summary>
    Private Function HandOver(ByVal Kind As Integer) As Boolean
        If Kind < 14 Then Return False
        Using F As Form = If(Kind = 14, CType(New FrmMultiGetMoney, Form), New FrmMultiGetMoneywithoutfactor)
            F.ShowDialog()
        End Using
        Return True
    End Function

    ''' <summary>Captions and fields of the chosen kind; a change of kind starts a new document.</summary>
    Private Sub ShowKind(ByVal Kind As Integer)
        If Kind < 0 Then Exit Sub
        If Kind > 1 Then LName.Text = If(NameCaption(Kind), "")
        Label2.Text = If(BoxCaption(Kind), "")
        Label3.Text = If(PaidKind(Kind), "مبلغ نقد", "مبلغ")
        TxtName.Enabled = NameCaption(Kind) IsNot Nothing
        TxtBox.Enabled = BoxCaption(Kind) IsNot Nothing
        TxtMonHavaleh.Enabled = PaidKind(Kind)
        TxtDiscount.Enabled = Kind <= 1
        ' FrmShowGetPaySanadR reads a sale invoice's receipts; only receipts and payments take its discount.
        BtnFactorRel.Enabled = Kind <= 1
        ChkFlag.Visible = FlagCaption(Kind) IsNot Nothing
        ChkFlag.Text = If(FlagCaption(Kind), "")
        ChkFlag.Checked = False
        LFactor.Visible = Kind = 3
        TxtIdFactor.Visible = Kind = 3
        TxtBox.Text = "" : TxtIdBox.Text = ""
        NewSanad()
        If Me.Visible AndAlso HandOver(Kind) Then Me.Close()
    End Sub

    ''' <summary>The picker TxtName opens for kinds 3..13.</summary>
    Private Shared Function NameList(ByVal Kind As Integer) As Form
        Select Case Kind
            Case 3, 4 : Return New Charge_List
            Case 5 : Return New Daramad_List
            Case 6 : Return New Amval_List
            Case 7 : Return New Sarmayeh_List
            Case 9 : Return New Box_List
            Case 13 : Return New People_List
        End Select
        Return New bank_List
    End Function

    ''' <summary>The picker TxtBox opens for kinds 2, 11 and 13; Nothing for a box.</summary>
    Private Function BoxList(ByVal Kind As Integer) As Form
        Select Case Kind
            Case 2 : Return New People_List
            Case 11 : Return New bank_List
            Case 13 : Return If(ChkFlag.Checked, CType(New Daramad_List, Form), New Charge_List)
        End Select
        Return Nothing
    End Function

    ''' <summary>A correction's account is a charge or an income as ChkFlag says.</summary>
    Private Sub ChkFlag_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFlag.CheckedChanged
        If SanadKind() = 13 Then TxtBox.Text = "" : TxtIdBox.Text = ""
    End Sub

    ''' <summary>A purchase-invoice charge is picked against an active purchase invoice.</summary>
    Private Sub TxtIdFactor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIdFactor.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Dim List As New Factor_List2
        List.Str = "SELECT IdFactor,ManualCode=isnull(Sanad,''),D_date,visitor='',Nam=(SELECT Nam FROM Define_People WHERE ID=ListFactorBuy.IdName) FROM ListFactorBuy WHERE Activ=1 ORDER BY IdFactor"
        Pick(List, e.KeyChar, TxtIdFactor, TxtIdFactor)
    End Sub

    ''' <summary>Shows List (searching for the key typed) and puts its pick into Name and Id.</summary>
    Private Shared Sub Pick(ByVal List As Form, ByVal Key As Char, ByVal Name As TextBox, ByVal Id As TextBox)
        If Not PickerShow(List, Key) Then Exit Sub
        Name.Text = Tmp_Namkala
        Id.Text = IdKala
    End Sub

    ''' <summary>One ledger row of a document, and the header column that keeps its id.</summary>
    Private Class Leg
        Public Column, Table As String, Account As Object, Amount As Decimal, T As Integer
        Public Sub New(ByVal Column As String, ByVal Table As String, ByVal Account As Object, ByVal Amount As Decimal, ByVal T As Integer)
            Me.Column = Column : Me.Table = Table : Me.Account = Account : Me.Amount = Amount : Me.T = T
        End Sub
    End Class

    ''' <summary>
    ''' Writes kinds 2..13 inside BtnSave_Click's transaction, with the tables, columns and ledger
    ''' rows InsertSanadToTaxPeriod copies for each (Sanad_PTP with Moein_People Type 13;
    ''' ListFactorCharge and KalaFactorCharge; ListOtherCharge and KalaOtherCharge; Get_Daramad,
    ''' Get_Pay_Amval, Get_Pay_sarmayeh; Sanad_AddDecBox, Sanad_BOXTBOX, Sanad_AddDecBank,
    ''' Sanad_BankTBank_Bes/_Bed and Sanad_Translate_BoxBank with their Moein_Box and Moein_Bank
    ''' rows; ListEditMoein with ListEditPMoein).
    ''' </summary>
    Private Sub SaveDoc(ByVal Kind As Integer, ByVal Cash As Decimal, ByVal Havaleh As Decimal)
        Dim D() As String = Doc(Kind)
        Dim IdA As Object = If(TxtIdName.Text = "", DBNull.Value, CObj(CLng(TxtIdName.Text)))
        Dim IdB As Object = If(TxtIdBox.Text = "", DBNull.Value, CObj(CLng(TxtIdBox.Text)))
        Dim Flag As Integer = If(ChkFlag.Checked, 1, 0)
        Dim Desc As String = TxtDisc.Text.Trim
        Dim Common() As Object = {"D_date", TxtDate.ThisText, "IdUser", If(Id_User = 0, DBNull.Value, CObj(Id_User)), D(7), Desc}
        Select Case Kind
            Case 2
                WriteDoc(D(0), " انتقال حساب بابت سند", Common.Concat({"IdNameBed", IdB, "IdNameBes", IdA, "Mon", Cash}),
                         New Leg("IdSanadBed", "Moein_People", IdB, Cash, 0), New Leg("IdSanadBes", "Moein_People", IdA, Cash, 1))
            Case 3 To 7
                ' A charge is paid (T 1), an income received (T 0); assets and capital either way.
                Dim T As Integer = If(Kind <= 4, 1, If(Kind = 5, 0, 1 - Flag))
                Dim Word As String = If(T = 1, "پرداخت ", "دریافت ") & "هزینه هزینه درآمد اموال سرمایه".Split(" "c)(Kind - 3) & " بابت سند "
                Dim Values As IEnumerable(Of Object) = Common.Concat({If(Kind <= 4, "Activ", "Active"), 1, "EditFlag", 1, "Cash", Cash, "IdBox", If(Cash > 0, IdB, DBNull.Value),
                    "MonHavaleh", Havaleh, "IdBankHavaleh", If(Havaleh > 0, CObj(CLng(TxtIdBankHavaleh.Text)), DBNull.Value), "MonPayChk", 0, "Lend", 0, "DiscCash", Desc, "DiscHavaleh", Desc})
                If Kind <= 4 Then Values = Values.Concat({"Discount", 0, "MonSellChk", 0, "Sanad", "", "FollowUpIdHavale", If(Havaleh > 0 And TxtFollowUpHavaleh.Text.Trim <> "", CObj(TxtFollowUpHavaleh.Text.Trim), DBNull.Value)})
                If Kind = 3 Then Values = Values.Concat({"IdFactor", CLng(TxtIdFactor.Text)})
                If Kind > 4 Then Values = Values.Concat({D(1), IdA})
                If Kind > 5 Then Values = Values.Concat({"State", Flag, "MonSellChk", 0})
                WriteDoc(D(0), Word, Values, New Leg("IdBoxMoein", "Moein_Box", IdB, Cash, T),
                         New Leg("IdBankMoein", "Moein_Bank", If(Havaleh > 0, CObj(CLng(TxtIdBankHavaleh.Text)), DBNull.Value), Havaleh, T))
                ' The charge account and amount are the document's one line.
                Dim Lines As String = If(Kind = 3, "KalaFactorCharge", "KalaOtherCharge")
                If Kind <= 4 Then ExecId("DELETE " & Lines & " WHERE IdSanad=@Id;INSERT " & Lines & " (IdSanad,IdCharge,Mon,CDisc) VALUES(@Id,@IdCharge,@Mon,@CDisc)",
                                         "@Id", IdSanad, "@IdCharge", IdA, "@Mon", Cash + Havaleh, "@CDisc", Desc)
            Case 8, 10
                ' Additions (Flag 0) debit the box or bank, deductions (Flag 1) credit it.
                Dim Box As Boolean = Kind = 8
                WriteDoc(D(0), If(Flag = 0, "اضافات ", "کسورات ") & If(Box, "صندوق", "بانک") & " بابت سند", Common.Concat({If(Box, "IdBox", "IdBank"), If(Box, IdB, IdA), "Mon", Cash, "Flag", Flag}),
                         New Leg(If(Box, "IDsanadBox", "IDsanadBank"), If(Box, "Moein_Box", "Moein_Bank"), If(Box, IdB, IdA), Cash, Flag))
            Case 9
                WriteDoc(D(0), " صندوق به صندوق بابت سند", Common.Concat({"IdNameBed", IdB, "IdNameBes", IdA, "Mon", Cash}),
                         New Leg("IdSanadBed", "Moein_Box", IdB, Cash, 0), New Leg("IdSanadBes", "Moein_Box", IdA, Cash, 1))
            Case 11
                ' The credited bank is the header (Sanad_BankTBank_Bes), the debited one its line.
                Dim Title As String = WriteDoc(D(0), "بانک به بانک بابت سند ", Common.Concat({"IdBankBes", IdA, "Mon", Cash}),
                                              New Leg("IdSanadBes", "Moein_Bank", IdA, Cash, 1))
                ExecId("DELETE Moein_Bank WHERE Id IN (SELECT IdSanadBed FROM Sanad_BankTBank_Bed WHERE Id=@Id);DELETE Sanad_BankTBank_Bed WHERE Id=@Id", "@Id", IdSanad)
                ExecId("INSERT Sanad_BankTBank_Bed (Id,IdBankBed,Mon,IdSanadBed,Disc) VALUES(@Id,@IdBankBed,@Mon,@IdSanadBed,@Disc)",
                       "@Id", IdSanad, "@IdBankBed", IdB, "@Mon", Cash, "@IdSanadBed", Ledger("Moein_Bank", "IDBank", IdB, Title, Cash, 0), "@Disc", Desc)
            Case 12
                ' Stat 0 moves cash from the box into the bank, Stat 1 from the bank into the box.
                WriteDoc(D(0), If(Flag = 0, "انتقال از صندوق به بانک بابت سند", "انتقال از بانک به صندوق بابت سند"), Common.Concat({"IdBox", IdB, "IdBank", IdA, "Mon", Cash, "Stat", Flag}),
                         New Leg("IdBankMoein", "Moein_Bank", IdA, Cash, Flag), New Leg("IdBoxMoein", "Moein_Box", IdB, Cash, 1 - Flag))
            Case 13
                ' A party's correction against a charge (the party credited, Type 16) or an income
                ' (debited, Type 15): a charge or income document carries the amount as credit
                ' (Lend), and ListEditMoein and its line ListEditPMoein link it to the party's row.
                If IdSanad <> 0 Then ExecId("DELETE Moein_People WHERE Id IN (SELECT IdMoein FROM ListEditPMoein WHERE IdLink=@Id);DELETE ListEditPMoein WHERE IdLink=@Id;" &
                                            "DELETE KalaOtherCharge WHERE IdSanad IN (SELECT IdSCharge FROM ListEditMoein WHERE Id=@Id);DELETE ListOtherCharge WHERE Id IN (SELECT IdSCharge FROM ListEditMoein WHERE Id=@Id);" &
                                            "DELETE Get_Daramad WHERE Id IN (SELECT IdSDaramad FROM ListEditMoein WHERE Id=@Id)", "@Id", IdSanad)
                Dim IdS As Long = ExecId(If(Flag = 1, "INSERT Get_Daramad (D_date,IdUser,Active,EditFlag,Cash,MonHavaleh,MonPayChk,Lend,AllDisc,IdDaramad) VALUES(@D_date,@IdUser,1,1,0,0,0,@Lend,@Disc,@IdAccount);SELECT @@IDENTITY",
                                            "INSERT ListOtherCharge (D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad) VALUES(@D_date,@IdUser,@Disc,1,0,0,0,0,0,@Lend,1,'');DECLARE @IdS bigint=@@IDENTITY;" &
                                            "INSERT KalaOtherCharge (IdSanad,IdCharge,Mon,CDisc) VALUES(@IdS,@IdAccount,@Lend,@Disc);SELECT @IdS"),
                                         "@D_date", TxtDate.ThisText, "@IdUser", Common(3), "@Lend", Cash, "@Disc", "اصلاحیه" & If(Desc = "", "", "-" & Desc), "@IdAccount", IdB)
                WriteDoc(D(0), "", Common.Concat({"IdCharge", If(Flag = 0, IdB, DBNull.Value), "IdDaramad", If(Flag = 1, IdB, DBNull.Value), "mon", Cash,
                                                  "IdSCharge", If(Flag = 0, CObj(IdS), DBNull.Value), "IdSDaramad", If(Flag = 1, CObj(IdS), DBNull.Value), "EditFlag", 1}))
                ExecId("INSERT ListEditPMoein (IdP,EMon,IdMoein,IdLink) VALUES(@IdP,@EMon,@IdMoein,@IdLink)", "@IdP", IdA, "@EMon", Cash,
                       "@IdMoein", PeopleLedger("اصلاحیه شماره  " & IdSanad, Cash, 1 - Flag, 8, IdA, If(Flag = 1, 15, 16)), "@IdLink", IdSanad)
        End Select
    End Sub

    ''' <summary>
    ''' Inserts the header of Table with the column/value pairs (or, for a saved document, deletes
    ''' its ledger rows and updates it), then writes each leg with an amount as a ledger row titled
    ''' Text, the number and the description, and keeps its id in the leg's column (NULL for none).
    ''' Returns the ledger title.
    ''' </summary>
    Private Function WriteDoc(ByVal Table As String, ByVal Text As String, ByVal Values As IEnumerable(Of Object), ByVal ParamArray Legs() As Leg) As String
        Dim V() As Object = Values.ToArray
        Dim Cols As New List(Of String), P As New List(Of Object)
        For i As Integer = 0 To V.Length - 2 Step 2
            Cols.Add(CStr(V(i)))
            P.Add("@" & CStr(V(i))) : P.Add(V(i + 1))
        Next
        If IdSanad = 0 Then
            IdSanad = ExecId("INSERT " & Table & " (" & String.Join(",", Cols) & ") VALUES(@" & String.Join(",@", Cols) & ");SELECT @@IDENTITY", P.ToArray)
        Else
            For Each L As Leg In Legs
                ExecId("DELETE " & L.Table & " WHERE Id IN (SELECT " & L.Column & " FROM " & Table & " WHERE Id=@Id)", "@Id", IdSanad)
            Next
            P.Add("@Id") : P.Add(IdSanad)
            ExecId("UPDATE " & Table & " SET " & String.Join(",", Cols.Select(Function(C) C & "=@" & C)) & " WHERE Id=@Id", P.ToArray)
        End If
        Dim Title As String = Text & IdSanad & If(TxtDisc.Text.Trim = "", "", " - " & TxtDisc.Text.Trim)
        For Each L As Leg In Legs
            Dim IdLeg As Long = 0
            If L.Amount > 0 And L.Table = "Moein_People" Then IdLeg = PeopleLedger(Title, L.Amount, L.T, 9, L.Account, 13)
            If L.Amount > 0 And L.Table <> "Moein_People" Then IdLeg = Ledger(L.Table, If(L.Table = "Moein_Box", "IdBox", "IDBank"), L.Account, Title, L.Amount, L.T)
            ExecId("UPDATE " & Table & " SET " & L.Column & "=@IdLeg WHERE Id=@Id", "@IdLeg", NullIfZero(IdLeg), "@Id", IdSanad)
        Next
        Return Title
    End Function

    ''' <summary>Loads a saved document of kinds 2..13 into the upper part.</summary>
    Private Sub ShowDoc(ByVal Id As Long)
        Dim Kind As Integer = SanadKind()
        Dim D() As String = Doc(Kind)
        ' A correction's account is a charge or an income.
        Dim NamB As String = If(Kind = 13, "isnull((SELECT Nam FROM Define_Charge WHERE ID=IdCharge),(SELECT Nam FROM Define_Daramad WHERE ID=IdDaramad))", AccountName(D(4), D(3)))
        Dim R As DataRow = LoadSanad("SELECT D_date,IdA=" & D(1) & ",NamA=" & AccountName(D(2), D(1)) & ",IdB=" & D(3) & ",NamB=" & NamB &
                                     ",Mon=" & D(5) & ",Flag=" & D(6) & ",Disc=" & D(7) &
                                     If(PaidKind(Kind), ",MonHavaleh,IdBankHavaleh,NamBank=(SELECT n_bank FROM Define_Bank WHERE ID=IdBankHavaleh)", ",MonHavaleh=0,IdBankHavaleh=NULL,NamBank=NULL") &
                                     ",IdFactor=" & If(Kind = 3, "IdFactor", "NULL") & ",FollowUp=" & If(Kind = 3 Or Kind = 4, "FollowUpIdHavale", "NULL") &
                                     " FROM " & D(0) & " WHERE Id=@Id", Id)
        If R Is Nothing Then Exit Sub
        ChkFlag.Checked = Val(R("Flag").ToString) = 1
        TxtIdName.Text = R("IdA").ToString : TxtName.Text = R("NamA").ToString
        TxtIdBox.Text = R("IdB").ToString : TxtBox.Text = R("NamB").ToString
        TxtCash.Text = Val(R("Mon").ToString)
        TxtMonHavaleh.Text = Val(R("MonHavaleh").ToString)
        TxtIdBankHavaleh.Text = R("IdBankHavaleh").ToString : TxtBankHavaleh.Text = R("NamBank").ToString : TxtFollowUpHavaleh.Text = R("FollowUp").ToString
        TxtDisc.Text = R("Disc").ToString
        TxtIdFactor.Text = R("IdFactor").ToString
        CalcSum()
    End Sub
End Class
