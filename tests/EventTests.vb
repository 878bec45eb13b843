' Handlers the events helpers joined to their controls (select-all boxes, goods box keys, boxes that
' enable their fields, digit-only boxes, grid editors), one test per form or pair of small forms.
Public Class EventTests
    ' FrmPrimaryKala_TTAC: ChkAll ticks and clears every row (the grid has no new-row line);
    ' Delete in the goods box clears the name and id; Enter does not open the goods picker.
    <Fact>
    Public Sub PrimaryKalaTTAC_SelectAllAndGoodsBoxKeys()
        Using F As New CYVOVO.FrmPrimaryKala_TTAC
            F.DGV.Rows.Add(3)
            F.ChkAll.Checked = True
            Assert.Equal({True, True, True}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CBool(R.Cells("Cln_Select").Value)))
            F.ChkAll.Checked = False
            Assert.Equal({False, False, False}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CBool(R.Cells("Cln_Select").Value)))
            F.TxtNameKala.Text = "چای" : F.TxtIdKala.Text = "12"
            Dim Enter As New KeyPressEventArgs(ChrW(Keys.Enter))
            Assert.Empty(Modal.Run(Sub() Modal.Invoke(F, "TxtNameKala_KeyPress", F.TxtNameKala, Enter)))
            Assert.False(Enter.Handled)
            Modal.Invoke(F, "TxtNameKala_KeyDown", F.TxtNameKala, New KeyEventArgs(Keys.Delete))
            Assert.Equal({"", ""}, {F.TxtNameKala.Text, F.TxtIdKala.Text})
        End Using
    End Sub

    ' FrmTransferSanadToTaxPeriod: CheckBox1 ticks every current-period document, leaving out only
    ' the grid's new-row line.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_CheckBox1_TicksEveryCurrentDocument()
        Using F As New CYVOVO.FrmTransferSanadToTaxPeriod
            F.DGVCurrent.Rows.Add(2)
            F.CheckBox1.Checked = Not F.CheckBox1.Checked
            F.CheckBox1.Checked = True
            Assert.Equal({"True", "True", "-"}, F.DGVCurrent.Rows.Cast(Of DataGridViewRow).Select(Function(R) If(CStr(R.Cells("Cln_SelectCurrent").Value), "-")))
        End Using
    End Sub

    ' The same form's transfer of a purchase-invoice charge (kind 9, InsertFactorCharge): when the
    ' current period cannot be read (here no server), the failure comes back as Success False
    ' rather than as an exception from rolling back a transaction that was never begun.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_FactorChargeFailureComesBackAsResult()
        Dim R As CYVOVO.TransferResult = New CYVOVO.InsertSanadToTaxPeriod().InsertFactorCharge(5, "TaxDb", "CurrentDb", "9", 1)
        Assert.False(R.Success)
    End Sub

    ' TransferSanadToTaxPeriod.SendGetPay, a sale receipt: when its invoice cannot be read (here no
    ' server), it returns 0 rather than throwing from a transaction that was never begun.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_SendGetPayFailureReturnsZero()
        Assert.Equal(0, CInt(New CYVOVO.TransferSanadToTaxPeriod().SendGetPay(5, 0, "TaxDb", "CurrentDb", "11")))
    End Sub

    ' The same form's opening-cheque transfer: when a cheque's ledger entries cannot be copied
    ' (here the old period cannot be read), the user is told, in GetError's box naming the method,
    ' instead of the entries being dropped in silence.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_FailedChequeLedgerCopyIsShown()
        Dim Result As Object = Nothing
        Dim Seen = Modal.Run(Sub() Result = Modal.Invoke(New CYVOVO.TransferSanadToTaxPeriod, "InsertSanad_ChangeChk", 7L, 7L, "TaxDb", "CurrentDb"))
        Assert.False(CBool(Result))
        Assert.Contains(Seen, Function(S) S.StartsWith("MessageBoxForm:خطا:") AndAlso S.EndsWith("متد: InsertSanad_ChangeChk"))
    End Sub

    ' FrmNewAnbarHandling's goods search box shows a grey placeholder while empty and clears it
    ' on entry; Kardex_Kala_Exp's time limit: a ticked "from" bound starts at today, and turning
    ' the limit off unticks both bounds and empties both dates.
    <Fact>
    Public Sub SearchPlaceholderAndKardexTimeLimit()
        Using F As New CYVOVO.FrmNewAnbarHandling
            F.TxtNamKala.Text = ""
            Modal.Invoke(F, "TxtNamKala_Leave", F.TxtNamKala, EventArgs.Empty)
            Assert.Equal({"جستجوی کالا", Color.Gray.Name}, {F.TxtNamKala.Text, F.TxtNamKala.ForeColor.Name})
            Modal.Invoke(F, "TxtNamKala_Enter", F.TxtNamKala, EventArgs.Empty)
            Assert.Equal({"", Color.Black.Name}, {F.TxtNamKala.Text, F.TxtNamKala.ForeColor.Name})
        End Using
        Using K As New CYVOVO.Kardex_Kala_Exp
            K.ChkTime.Checked = Not K.ChkTime.Checked
            K.ChkTime.Checked = True
            K.ChkAzDate.Checked = True
            Assert.Equal(CYVOVO.GetDate(0), K.FarsiDate1.ThisText)
            K.ChkTaDate.Checked = True
            K.ChkTime.Checked = False
            Assert.Equal({"False", "False", "", ""}, {K.ChkAzDate.Checked.ToString, K.ChkTaDate.Checked.ToString, K.FarsiDate1.ThisText, K.FarsiDate2.ThisText})
        End Using
    End Sub

    ' FrmManageFollowing_CRM: the customer box and the second priority list work only while
    ' their boxes are ticked.
    <Fact>
    Public Sub ManageFollowingCRM_FilterBoxesEnableTheirFields()
        Using F As New CYVOVO.FrmManageFollowing_CRM
            F.ChkPeople.Checked = True : F.ChkBoxOlaviat2.Checked = True
            Assert.Equal({True, True}, {F.TxtPeopleNam.Enabled, F.ComboBox6.Enabled})
            F.ChkPeople.Checked = False : F.ChkBoxOlaviat2.Checked = False
            Assert.Equal({False, False}, {F.TxtPeopleNam.Enabled, F.ComboBox6.Enabled})
        End Using
    End Sub

    ' FrmNewDaftarKol: kol coding needs group coding, group coding opens its double-id box, and the
    ' "from document" box takes digits only.
    <Fact>
    Public Sub NewDaftarKol_CodingLevelsAndDocumentNumber()
        Using F As New CYVOVO.FrmNewDaftarKol
            F.ChkGroupCoding.Checked = False
            F.ChkKolCoding.Checked = True
            Assert.Equal({False, False}, {F.ChkKolCoding.Checked, F.TxtIdGroupDouble.Enabled})
            F.ChkGroupCoding.Checked = True
            F.ChkKolCoding.Checked = True
            Assert.Equal({True, True}, {F.ChkKolCoding.Checked, F.TxtIdGroupDouble.Enabled})
            Dim X As New KeyPressEventArgs("x"c), D As New KeyPressEventArgs("7"c)
            Modal.Invoke(F, "TxtAzSanad_KeyPress", F.TxtAzSanad, X)
            Modal.Invoke(F, "TxtAzSanad_KeyPress", F.TxtAzSanad, D)
            Assert.Equal({True, False}, {X.Handled, D.Handled})
        End Using
    End Sub

    ' FrmMultiGetMoney: the exit-invoice box takes digits only, a clicked row becomes RowNumber,
    ' and a cash amount typed in the grid shows thousands separators.
    <Fact>
    Public Sub MultiGetMoney_DigitsRowAndCashFormat()
        Using F As New CYVOVO.FrmMultiGetMoney
            Dim X As New KeyPressEventArgs("x"c), D As New KeyPressEventArgs("5"c)
            Modal.Invoke(F, "TxtExitFactor_KeyPress", F.TxtExitFactor, X)
            Modal.Invoke(F, "TxtExitFactor_KeyPress", F.TxtExitFactor, D)
            Assert.Equal({True, False}, {X.Handled, D.Handled})
            F.DGV.Rows.Add(3)
            Modal.Invoke(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(0, 2))
            Assert.Equal(2, F.GetType().GetField("RowNumber", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F))
            F.LEdit.Text = "0"
            F.DGV.CurrentCell = F.DGV("Cln_MonCash", 1)
            F.txt_dgv.Text = "1234567"
            Assert.Equal((1234567).ToString("#,#"), F.txt_dgv.Text)
        End Using
    End Sub

    ' AllKalaSod's invoice-number box shows its grey placeholder while empty and clears it on entry;
    ' FrmDarsadCostKala's basket list works only with the basket box ticked.
    <Fact>
    Public Sub AllKalaSodPlaceholderAndDarsadCostKalaBasket()
        Using F As New CYVOVO.AllKalaSod
            F.TxtIdFac.Text = ""
            Modal.Invoke(F, "TxtIdFac_Leave", F.TxtIdFac, EventArgs.Empty)
            Assert.Equal({"شماره فاکتور", Color.Gray.Name}, {F.TxtIdFac.Text, F.TxtIdFac.ForeColor.Name})
            Modal.Invoke(F, "TxtIdFac_Enter", F.TxtIdFac, EventArgs.Empty)
            Assert.Equal({"", Color.Black.Name}, {F.TxtIdFac.Text, F.TxtIdFac.ForeColor.Name})
        End Using
        Using D As New CYVOVO.FrmDarsadCostKala
            D.ChkSabad.Checked = True
            Assert.True(D.ChkComSabad.Enabled)
            D.ChkSabad.Checked = False
            Assert.False(D.ChkComSabad.Enabled)
        End Using
    End Sub

    ' FrmDarsadCostKala: a markup typed into the grid editor prices the row at the final cost plus
    ' the markup, rounded up to a multiple of five: 1236 at 10 percent is 1359.6, priced 1360.
    <Fact>
    Public Sub DarsadCostKala_MarkupPriceRoundsUpToFive()
        Using F As New CYVOVO.FrmDarsadCostKala, Editor As New DataGridViewTextBoxEditingControl
            F.DGV.Rows.Add()
            F.DGV("Cln_Name", 0).Value = "چای" : F.DGV("Cln_CostFinal", 0).Value = 1236.0
            F.DGV.CurrentCell = F.DGV("ClnDarsad1", 0)
            F.GetType().GetProperty("txt_dgv", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(F, Editor)
            Editor.Text = "10"
            Assert.Equal(1360.0, CDbl(F.DGV("Cln_Cost", 0).Value))
        End Using
    End Sub

    ' FrmAddEditSabadRowRAward: picking goods again in a row whose count was set to 0 by the first
    ' pick replaces the goods and keeps the count.
    <Fact>
    Public Sub AddEditSabadRowRAward_SecondPickKeepsZeroCount()
        Using F As New CYVOVO.FrmAddEditSabadRowRAward
            F.DGV.Rows.Add()
            F.DGV("Cln_Row", 0).Value = 0
            F.DGV.CurrentCell = F.DGV("Cln_Namkala", 0)
            Modal.Run(Sub() Modal.Invoke(F, "txt_dgv_KeyPress", F.DGV, New KeyPressEventArgs("چ"c)),
                Sub(W)
                    Dim L As CYVOVO.Kala_List = TryCast(W, CYVOVO.Kala_List)
                    If L Is Nothing Then Exit Sub
                    Dim Dt = PickerTests.Table("Id IdManual Nam IdCodeOne IdCodeTwo NamOne NamTwo DK DK_KOL DK_JOZ Vahed Cashing Sel",
                                               {12, "C12", "چای", 1, 2, "خوراکی", "نوشیدنی", False, 0, 0, "بسته", 0, False})
                    L.GetType().GetField("Dt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(L, Dt)
                    L.DGV.DataSource = Dt.DefaultView
                    L.DGV.CurrentCell = L.DGV("Cln_Nam", 0)
                    L.BtnOk.PerformClick()
                End Sub)
            Assert.Equal({"چای", "12", "0"}, {CStr(F.DGV("Cln_Namkala", 0).Value), CStr(F.DGV("Cln_IdKala", 0).Value), CStr(F.DGV("Cln_Row", 0).Value)})
        End Using
    End Sub

    ' FrmConflictEndAccounting: only a click on a row's repair button repairs that row (with no
    ' server the repair ends in its error box); a header click repairs nothing, even while the
    ' current cell is a repair button.
    <Fact>
    Public Sub ConflictEndAccounting_OnlyTheClickedButtonRepairs()
        Using F As New CYVOVO.FrmConflictEndAccounting
            F.DGV.Rows.Add(0, 5, "1403/01/10", "", "", "", 6, "اصلاح تاریخ")
            F.DGV.CurrentCell = F.DGV("Cln_Delete", 0)
            Dim Col As Integer = F.DGV.Columns("Cln_Delete").Index
            Dim Header = Modal.Run(Sub() Modal.Invoke(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(Col, -1)))
            Dim Button = Modal.Run(Sub() Modal.Invoke(F, "DGV_CellClick", F.DGV, New DataGridViewCellEventArgs(Col, 0)))
            Assert.Empty(Header)
            Assert.StartsWith("MessageBoxForm:خطا:", Assert.Single(Button))
        End Using
    End Sub

    ' FrmDefineSalaryParameter: the two dates of the time limit follow ChkTime.
    <Fact>
    Public Sub DefineSalaryParameter_TimeBoxEnablesDates()
        Using F As New CYVOVO.FrmDefineSalaryParameter
            F.ChkTime.Checked = True
            Assert.Equal({True, True}, {F.FarsiDate1.Enabled, F.FarsiDate2.Enabled})
            F.ChkTime.Checked = False
            Assert.Equal({False, False}, {F.FarsiDate1.Enabled, F.FarsiDate2.Enabled})
        End Using
    End Sub

    ' FrmFloatingCoding: the automatic-code list follows its box; a new centre saved without a code
    ' is refused with a warning and stays open for editing.
    <Fact>
    Public Sub FloatingCoding_AutoCodeAndSaveWithoutCode()
        Using F As New CYVOVO.FrmFloatingCoding
            F.ChkRAuto.Checked = True
            Assert.True(F.CmbRAuto.Enabled)
            F.ChkRAuto.Checked = False
            Assert.False(F.CmbRAuto.Enabled)
            Modal.Invoke(F, "BtnNew_Click", F.BtnNew, EventArgs.Empty)
            F.TxtName.Text = "مرکز"
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnSave_Click", F.BtnSave, EventArgs.Empty))
            Assert.Equal({"MessageBoxForm:هشدار:کد مرکز شناور را وارد کنید"}, Seen)
            Assert.Equal({True, True}, {F.BtnSave.Enabled, F.TxtCode.Enabled})
        End Using
    End Sub

    ' FrmWebSetting: the cheque-days box follows cheque payment (and falls back to 0 when it is
    ' turned off); "add" on the content page opens save and cancel.
    <Fact>
    Public Sub WebSetting_ChequeDaysAndAddContent()
        Using F As New CYVOVO.FrmWebSetting
            F.ChkCheck.Checked = True
            F.TxtDayChk.Text = "30"
            Assert.True(F.TxtDayChk.Enabled)
            F.ChkCheck.Checked = False
            Assert.Equal({"False", "0"}, {F.TxtDayChk.Enabled.ToString, F.TxtDayChk.Text})
            F.BtnSave1.Enabled = False : F.BtnCancel1.Enabled = False
            Modal.Invoke(F, "BtnAdd1_Click", F.BtnAdd1, EventArgs.Empty)
            Assert.Equal({True, True, False}, {F.BtnSave1.Enabled, F.BtnCancel1.Enabled, F.BtnAdd1.Enabled})
        End Using
    End Sub

    ' Role_Access: a tick the user makes in the permission tree enables "save"; the code's own
    ' ticks (action Unknown) do not; FrmAdd_EditeBimehManagement holds an insurance percent at 100.
    <Fact>
    Public Sub RoleAccessUserTickAndBimehPercentCap()
        Using F As New CYVOVO.Role_Access
            F.Button3.Enabled = False
            Modal.Invoke(F, "TV_AfterCheck", F.TV, New TreeViewEventArgs(New TreeNode("F1"), TreeViewAction.Unknown))
            Assert.False(F.Button3.Enabled)
            Modal.Invoke(F, "TV_AfterCheck", F.TV, New TreeViewEventArgs(New TreeNode("F1"), TreeViewAction.ByMouse))
            Assert.True(F.Button3.Enabled)
        End Using
        Using B As New CYVOVO.FrmAdd_EditeBimehManagement
            B.DGV.Rows.Add(1)
            B.DGV.CurrentCell = B.DGV("Cln_DarsadP", 0)
            B.txt_dgv.Text = "150"
            Assert.Equal("100", B.txt_dgv.Text)
        End Using
    End Sub

    ' frmNewReviewAccount: the id range boxes follow ChkId; Enter in the detail-account search box
    ' filters the detail accounts by name and totals what is left.
    <Fact>
    Public Sub NewReviewAccount_IdRangeAndTafsilSearch()
        Using F As New CYVOVO.frmNewReviewAccount
            F.ChkId.Checked = True
            Assert.Equal({True, True}, {F.ChkAzId.Enabled, F.ChkTaId.Enabled})
            F.ChkAzId.Checked = True
            F.ChkId.Checked = False
            Assert.Equal({False, False, False}, {F.ChkAzId.Enabled, F.ChkTaId.Enabled, F.ChkAzId.Checked})
            Dim Ds As DataSet = F.GetType().GetField("Ds_tafsil", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
            Dim T As DataTable = Ds.Tables.Add()
            T.Columns.Add("nam2") : T.Columns.Add("bedmon", GetType(Double)) : T.Columns.Add("besmon", GetType(Double))
            T.Rows.Add("علی رضایی", 5000, 1000) : T.Rows.Add("حسن کریمی", 700, 0) : T.Rows.Add("رضا علی", 200, 900)
            F.ChkWithoutTafsilfilter.Checked = False
            F.txtSearchTafsil.Text = "علی"
            Dim E As New KeyPressEventArgs(ChrW(13))
            Modal.Invoke(F, "txtSearchTafsil_KeyPress", F.txtSearchTafsil, E)
            Assert.True(E.Handled)
            Assert.Equal(2, T.DefaultView.Count)
            Assert.Equal({Format(5200, "###,###,###,##0"), Format(1900, "###,###,###,##0"), Format(3300, "###,###,###,##0")}, {F.txtBed.Text, F.TxtBes.Text, F.txtMandeh.Text})
        End Using
    End Sub

    ' FrmNewAnbarToAnbarShow's cell editor swallows Enter and Delete and lets other keys through.
    <Fact>
    Public Sub NewAnbarToAnbarShow_EditorSwallowsEnterAndDelete()
        Using A As New CYVOVO.FrmNewAnbarToAnbarShow
            Dim Enter As New KeyEventArgs(Keys.Enter), Del As New KeyEventArgs(Keys.Delete), Key As New KeyEventArgs(Keys.A)
            For Each E As KeyEventArgs In {Enter, Del, Key}
                Modal.Invoke(A, "txt_dgv_KeyDown", A.txt_dgv, E)
            Next
            Assert.Equal({True, True, False}, {Enter.Handled, Del.Handled, Key.Handled})
        End Using
    End Sub

    ' FrmDiscountSabad: a Kol award typed for goods counted in Kol and Joz converts to its Joz
    ' award by the goods' Kol/Joz ratio.
    <Fact>
    Public Sub DiscountSabad_KolAwardBecomesJozAward()
        Using F As New CYVOVO.FrmDiscountSabad
            Dim R As Integer = F.DGV.Rows.Add()
            F.DGV("Cln_Namkala", R).Value = "چای"
            F.DGV("Cln_Dk", R).Value = True
            F.DGV("Cln_Kol", R).Value = 12
            F.DGV("Cln_JOZ", R).Value = 24
            F.DGV.CurrentCell = F.DGV("Cln_DKol", R)
            F.txt_dgv = New DataGridViewTextBoxEditingControl
            F.txt_dgv.Text = "2"
            Assert.Equal("4", CStr(F.DGV("Cln_DJoz", R).Value))
        End Using
    End Sub

    ' FrmAdd_EditeBimehManagement: a start date with a letter in it is refused with the warning and
    ' blanked, as a month past 12 is.
    <Fact>
    Public Sub BimehStartDateWithALetterIsRefused()
        Dim Seen As New List(Of String)
        Using B As New CYVOVO.FrmAdd_EditeBimehManagement
            B.DGV.Rows.Add(1)
            B.DGV.CurrentCell = B.DGV("Cln_StartDate", 0)
            For Each D In {"1403/1a/01", "1403/13/01"}
                B.DGV("Cln_StartDate", 0).Value = D
                Seen.Add(Modal.Run(Sub() Modal.Invoke(B, "DGV_CellEndEdit", B.DGV, New DataGridViewCellEventArgs(B.DGV.Columns("Cln_StartDate").Index, 0))).Count & "|" & CStr(B.DGV("Cln_StartDate", 0).Value))
            Next
        End Using
        Assert.Equal({"1|", "1|"}, Seen)
    End Sub

    ' FrmAccountingListOne: a row with no amount adds nothing to the debit and credit totals, and the
    ' rows after it still count.
    <Fact>
    Public Sub AccountingListOne_RowWithNoAmountAddsNothing()
        Using F As New CYVOVO.FrmAccountingListOne
            Dim T As New DataTable
            T.Columns.Add("MonBed", GetType(Double)) : T.Columns.Add("MonBes", GetType(Double))
            T.Rows.Add(1500, 0) : T.Rows.Add(DBNull.Value, 700) : T.Rows.Add(2500, 3300)
            F.DGVSanadList.AutoGenerateColumns = False
            F.DGVSanadList.DataSource = T
            Modal.Invoke(F, "CalculateMon")
            Assert.Equal({Format(4000, "###,###,###"), Format(4000, "###,###,###")}, {F.TxtSumBed.Text, F.TxtSumBes.Text})
        End Using
    End Sub

    ' FrmDiscountSabad: Delete removes a row above the last one even when its goods were blanked
    ' (empty code), and the rows below move up.
    <Fact>
    Public Sub DiscountSabad_DeleteRemovesABlankedRow()
        Using F As New CYVOVO.FrmDiscountSabad
            F.DGV.Rows.Add(2)
            F.DGV("Cln_Namkala", 0).Value = "" : F.DGV("Cln_Code", 0).Value = ""
            F.DGV("Cln_Namkala", 1).Value = "چای" : F.DGV("Cln_Code", 1).Value = 12
            F.DGV.CurrentCell = F.DGV("Cln_DKol", 0)
            Dim Boxes As List(Of String) = Modal.Run(Sub() Modal.Invoke(F, "DGV_KeyDown", F.DGV, New KeyEventArgs(Keys.Delete)))
            Assert.Empty(Boxes)
            Assert.Equal("چای", CStr(F.DGV("Cln_Namkala", 0).Value))
        End Using
    End Sub

    ' FrmWebSetting: the items-per-page box takes digits only, but Backspace still erases.
    <Fact>
    Public Sub WebSetting_CountPerPageBoxTakesBackspace()
        Using F As New CYVOVO.FrmWebSetting
            Dim Back As New KeyPressEventArgs(ChrW(Keys.Back))
            Modal.Invoke(F, "TxtkalaCountPerPage_KeyPress", F.TxtkalaCountPerPage, Back)
            Assert.False(Back.Handled)
        End Using
    End Sub
End Class
