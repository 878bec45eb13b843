Imports System.Data.SqlClient
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kardex_Kala_Exp opens a production document for viewing as it did with
    ''' FrmTranslateProduction: fromConvert set, RdBtnTranslateSanad checked and the document id
    ''' (Translate_ProductionAnbar_Sanad.Id) in TxtTranslateSanad, which is this form's TxtSanad
    ''' (Load opens it).
    ''' </summary>
    Public fromConvert As Boolean
    Public RdBtnTranslateSanad As New RadioButton
    Public ReadOnly Property TxtTranslateSanad As TextBox
        Get
            Return TxtSanad
        End Get
    End Property

    ''' <summary>
    ''' Checks the document (date, formula, warehouses, both grids, a manual code no other
    ''' document uses) and saves it: a new one when TxtSanad is blank, else the one in TxtSanad.
    ''' The form closes only when the save succeeds.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Try
            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If
            DGV1.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV1.EndEdit()
            DGV2.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV2.EndEdit()
            If String.IsNullOrEmpty(txtIdFormul.Text.Trim) Then
                MessageBox.Show("فرمول ساخت را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtNameFormul.Focus()
                Exit Sub
            End If
            If cmbFromAnbar.SelectedValue Is Nothing Or cmbToAnbar.SelectedValue Is Nothing Or CmbToProAnbar.SelectedValue Is Nothing Then
                MessageBox.Show("انبارها را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If DGV1.Rows.Count <= 1 Or DGV2.Rows.Count <= 1 Then
                MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(txtSumCost.Text.Trim) Then txtSumCost.Text = "0"
            If HasManualCode(txtManualCode.Text.Trim, If(String.IsNullOrEmpty(TxtSanad.Text), 0, CInt(TxtSanad.Text))) Then
                MessageBox.Show("کد دستی وارد شده تکراری است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtManualCode.Focus()
                Exit Sub
            End If
            If String.IsNullOrEmpty(TxtSanad.Text) Then
                If SaveKala() Then Me.Close()
            Else
                If EditKala() Then Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "Btnsave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Fills both grids from formula IdFormul (tbl_FormulSakhtPrimKalaNew, as
    ''' FrmNewFormulProduction.GetInfoSanad reads it): raw materials (isPrimKala) go to DGV1 with
    ''' their rate per unit of the first product in Cln_RateCount, products go to DGV2 with their
    ''' percentage in Cln_Darsad. The totals are then rebuilt.
    ''' </summary>
    Private Sub GetInfoFromFormul(ByVal IdFormul As Long)
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim dt As New DataTable
            Using cmd As New SqlCommand("SELECT f.IdKala ,f.CountKol ,f.CountJoz ,f.Disc ,isnull(f.Fe,0) AS Fe ,f.isPrimKala ,isnull(f.Darsad,0) AS Darsad ,Define_Kala.Nam AS NamKala ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Vahed.Nam AS Vahed FROM tbl_FormulSakhtPrimKalaNew AS f INNER JOIN Define_Kala ON f.IdKala = Define_Kala.Id INNER JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed WHERE f.IdFormul = @IdFormul ORDER BY f.Id", ConectionBank)
                cmd.Parameters.AddWithValue("@IdFormul", IdFormul)
                dt.Load(cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Dim ProductAll As Decimal = 0
            For Each r As DataRow In dt.Rows
                If Not CBool(r("isPrimKala")) Then ProductAll = CDec(If(r("DK"), r("CountJoz"), r("CountKol"))) : Exit For
            Next
            DGV1.AllowUserToAddRows = False
            DGV2.AllowUserToAddRows = False
            For Each r As DataRow In dt.Rows
                Dim AllJoz As Decimal = CDec(If(r("DK"), r("CountJoz"), r("CountKol")))
                Dim Count As Decimal = Valid2CurrencyNumber(CDec(If(r("DK"), r("CountJoz") * r("DK_KOL") \ r("DK_JOZ"), r("CountKol"))), 7)
                Dim b As Decimal = Valid2CurrencyNumber(CDec(If(r("DK"), r("CountJoz") * r("DK_KOL") Mod r("DK_JOZ"), 0)), 7)
                If CBool(r("isPrimKala")) Then
                    Dim i As Integer = DGV1.Rows.Add()
                    DGV1.Item("Cln_name", i).Value = r("NamKala")
                    DGV1.Item("Cln_code", i).Value = r("IdKala")
                    DGV1.Item("Cln_Vahed1", i).Value = r("Vahed")
                    DGV1.Item("Cln_Count", i).Value = Count
                    DGV1.Item("Cln_b", i).Value = b
                    DGV1.Item("Cln_AllJoz", i).Value = Valid2CurrencyNumber(AllJoz, 7)
                    DGV1.Item("Cln_RateCount", i).Value = If(ProductAll > 0, Valid2CurrencyNumber(AllJoz / ProductAll, 7), 0)
                    DGV1.Item("Cln_DK", i).Value = r("DK")
                    DGV1.Item("Cln_KOL", i).Value = r("DK_KOL")
                    DGV1.Item("Cln_JOZ", i).Value = r("DK_JOZ")
                    DGV1.Item("Cln_Disc", i).Value = r("Disc")
                    DGV1.Item("Cln_Darsad1", i).Value = r("Darsad")
                    DGV1.Item("Cln_Fe", i).Value = FormatNumber(r("Fe"), 0)
                    DGV1.Item("Cln_FeOLD", i).Value = r("Fe")
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                    DGV1.Item("Cln_Mon", i).Value = FormatNumber(CDbl(r("Fe")) * AllJoz, 0)
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                Else
                    Dim i As Integer = DGV2.Rows.Add()
                    DGV2.Item("Cln_name2", i).Value = r("NamKala")
                    DGV2.Item("Cln_code2", i).Value = r("IdKala")
                    DGV2.Item("Cln_Vahed2", i).Value = r("Vahed")
                    DGV2.Item("Cln_Count2", i).Value = Count
                    DGV2.Item("Cln_b2", i).Value = b
                    DGV2.Item("Cln_AllJoz2", i).Value = Valid2CurrencyNumber(AllJoz, 7)
                    DGV2.Item("Cln_DK2", i).Value = r("DK")
                    DGV2.Item("Cln_KOL2", i).Value = r("DK_KOL")
                    DGV2.Item("Cln_JOZ2", i).Value = r("DK_JOZ")
                    DGV2.Item("Cln_Disc2", i).Value = r("Disc")
                    DGV2.Item("Cln_Darsad", i).Value = r("Darsad")
                    DGV2.Item("Cln_Fe2", i).Value = FormatNumber(r("Fe"), 0)
                    DGV2.Item("Cln_FeOLD2", i).Value = r("Fe")
                    DGV2.Columns("Cln_Mon2").ReadOnly = False
                    DGV2.Item("Cln_Mon2", i).Value = FormatNumber(CDbl(r("Fe")) * AllJoz, 0)
                    DGV2.Columns("Cln_Mon2").ReadOnly = True
                End If
            Next
            DGV1.AllowUserToAddRows = True
            DGV2.AllowUserToAddRows = True
            calcMon()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "GetInfoFromFormul")
        End Try
    End Sub

    ''' <summary>FileAllCustomer1 for the product grid DGV2: the purchase history of its current item.</summary>
    Private Sub FileAllCustomer2()
        If DGV2.RowCount > 0 Then
            If DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value Is DBNull.Value OrElse CStr(DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value) = "" Then
                MessageBox.Show("کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If DoNotShowFeBuy = True Then
                MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Using frm As New FileAllCustomer
                frm.LState.Text = "6"
                frm.Lidkala.Text = CLng(DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value)
                frm.CmbFac.Text = "خرید"
                frm.ShowDialog()
            End Using
        Else
            MessageBox.Show("هیچ کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' EndCostKala2 for the raw-material grid DGV1: the cost lots of its current item over the
    ''' stock of all the warehouses the user may see, in FrmEndCostKala.
    ''' </summary>
    Private Sub EndCostKala1()
        DGV1.EndEdit()
        If DGV1.RowCount < 1 Then
            MessageBox.Show("هیچ کالایی جهت گزارش قیمت تمام شده کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value Is DBNull.Value Then
            MessageBox.Show("کالایی جهت گزارش قیمت تمام شده کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If CStr(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value) = "" Then
            MessageBox.Show("کالایی جهت گزارش قیمت تمام شده کالاانتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If PublicFunction.DoNotShowFeBuy Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim imin As Integer
        Dim sBrowse As String = ""
        Dim A As New DataSet
        sBrowse = "IF ( SELECT COUNT(IdUser) FROM Define_UserRAnbar WHERE IdUser = " & PublicFunction.Id_User & " ) = 0 " & _
 "SELECT DISTINCT * FROM ( SELECT AllKalaAnbar.* ,isnull(( SELECT Darsad_Added = ( SELECT TOP 1 s14 FROM settingprogram ) FROM Define_AddedValue WHERE IdKala = AllKalaAnbar.Id ), 0) AS AddedValue ,isnull(( SELECT DarsadDisc FROM Define_KalaSpecialDisc WHERE IdKala = AllKalaAnbar.Id ), 0) AS SpecialDarsadDisc ,KolCount = ( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllKolCount ) ,JozCount = ( SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllJozCount ) FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,SetDeActiv ,Define_Anbar.ID AS Idanbar FROM ( SELECT Define_Kala.Id ,Define_Kala.Ex_Date ,Define_Kala.Nam ,Define_Kala.DK ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Cashing ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE Define_Kala.Activ = 'False' and Define_Kala.Id=" & CLng(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value) & " ) AS AllKala ,Define_Anbar WHERE SetDeActiv = 'False' ) AS AllKalaAnbar ) AS AllKalaAnbar2 ORDER BY NamOne ,NamTwo ,Nam ,NamAnbar " & _
"ELSE " & _
"SELECT * " & _
    "FROM ( " & _
        "SELECT AllKalaAnbar.* " & _
            ",isnull(( " & _
                    "SELECT Darsad_Added = ( " & _
                            "SELECT TOP 1 s14 " & _
                            "FROM settingprogram " & _
                            ") " & _
                    "FROM Define_AddedValue " & _
                    "WHERE IdKala = AllKalaAnbar.Id " & _
                    "), 0) AS AddedValue " & _
            ",isnull(( " & _
                    "SELECT DarsadDisc " & _
                    "FROM Define_KalaSpecialDisc " & _
                    "WHERE IdKala = AllKalaAnbar.Id " & _
                    "), 0) AS SpecialDarsadDisc " & _
            ",KolCount = ( " & _
                "SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) " & _
                "FROM ( " & _
                    "SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount " & _
                    "FROM Define_PrimaryKala " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdOneAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdTwoAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount " & _
                    "FROM KalaFactorBuy INNER JOIN ListFactorBuy " & _
                        "ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                    "WHERE ( KalaFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Stat = 0 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount " & _
                    "FROM KalaFactorBackSell INNER JOIN ListFactorBackSell " & _
                        "ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                    "WHERE ( KalaFactorBackSell.Activ = 1 " & _
                            "AND ListFactorBackSell.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorSell INNER JOIN ListFactorSell " & _
                        "ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                    "WHERE ( KalaFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Stat = 3 ) " & _
                    "AND IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy " & _
                        "ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 " & _
                            "AND listFactorBackBuy.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorDamage INNER JOIN listFactorDamage " & _
                        "ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 " & _
                            "AND ListFactorDamage.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    ") AS AllKolCount " & _
            ") " & _
            ",JozCount = ( " & _
                "SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) " & _
                "FROM ( " & _
                    "SELECT ISNULL(SUM(Count_joz), 0) AS JozCount " & _
                    "FROM Define_PrimaryKala " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdOneAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar " & _
                    "WHERE IdKala = AllKalaAnbar.ID " & _
                    "AND IdTwoAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBuy INNER JOIN ListFactorBuy " & _
                        "ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                    "WHERE ( KalaFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Activ = 1 " & _
                            "AND ListFactorBuy.Stat = 0 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBackSell INNER JOIN ListFactorBackSell " & _
                        "ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                    "WHERE ( KalaFactorBackSell.Activ = 1 " & _
                            "AND ListFactorBackSell.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorSell INNER JOIN ListFactorSell " & _
                        "ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                    "WHERE ( KalaFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Activ = 1 " & _
                            "AND ListFactorSell.Stat = 3 ) " & _
                    "AND IdKala = AllKalaAnbar.ID " & _
                    "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy " & _
                        "ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 " & _
                            "AND listFactorBackBuy.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorDamage INNER JOIN listFactorDamage " & _
                        "ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 " & _
                            "AND ListFactorDamage.Activ = 1 ) " & _
                            "AND IdKala = AllKalaAnbar.ID " & _
                            "AND IdAnbar = AllKalaAnbar.IDAnbar " & _
                    ") AS AllJozCount " & _
            ") " & _
        "FROM ( " & _
            "SELECT AllKala.* " & _
                    ",Define_Anbar.nam AS NamAnbar " & _
                    ",Define_Anbar.ID AS Idanbar " & _
                    "FROM ( " & _
                            "SELECT Define_Kala.Id " & _
                            ",Define_Kala.Ex_Date " & _
                            ",Define_Kala.Nam " & _
                            ",Define_Kala.DK " & _
                            ",Define_Kala.DK_JOZ " & _
                            ",Define_Kala.DK_KOL " & _
                            ",Define_Kala.Cashing " & _
                            ",Define_OneGroup.NamOne " & _
                            ",Define_TwoGroup.NamTwo " & _
                            ",Define_Vahed.Nam AS Vahed " & _
                        "FROM Define_Kala INNER JOIN Define_OneGroup " & _
                            "ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup " & _
                            "ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id " & _
                                "AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed " & _
                            "ON Define_Kala.IdVahed = Define_Vahed.Id " & _
                        "WHERE " & _
                            "Define_Kala.Activ = 'False' and Define_Kala.Id=" & CLng(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value) & " " & _
                        ") AS AllKala " & _
              ",Define_Anbar " & _
        ") AS AllKalaAnbar " & _
    "WHERE Idanbar IN ( " & _
                        "SELECT IDA FROM Define_UserRPAnbar WHERE IdUser = " & PublicFunction.Id_User & " " & _
                        ") " & _
        ") AS AllKalaAnbar2 ORDER BY NamOne ,NamTwo ,Nam ,NamAnbar"
        Using da As New SqlDataAdapter(sBrowse, PublicFunction.DataSource)
            da.Fill(A, "Define_Kala")
        End Using
        Array.Resize(PublicFunction.FifoCostKalaArray, 0)
        Using frm As New FrmEndCostKala
            frm.Lidkala.Text = CStr(CLng(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value))
            Array.Resize(PublicFunction.FifoCostKalaArray, 0)
            Try
                Array.Resize(PublicFunction.FifoCostKalaArray, 1)
                PublicFunction.FifoCostKalaArray(0).IdFactor = 0
                PublicFunction.FifoCostKalaArray(0).idkala = CLng(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value)
                PublicFunction.FifoCostKalaArray(0).dat = PublicFunction.GetDate(0)
                Dim TKol As Double = 0, TJoz As Double = 0
                For RoWKalaCount As Integer = 0 To A.Tables("Define_Kala").Rows.Count - 1
                    TJoz = TJoz + A.Tables("Define_Kala").Rows(RoWKalaCount)("jozcount")
                    If A.Tables("Define_Kala").Rows(RoWKalaCount)("DK") = True Then
                        A.Tables("Define_Kala").Rows(RoWKalaCount)("kolcount") = Math.Round(A.Tables("Define_Kala").Rows(RoWKalaCount)("jozcount") / A.Tables("Define_Kala").Rows(RoWKalaCount)("dk_joz"), 2)
                    End If
                    TKol = TKol + A.Tables("Define_Kala").Rows(RoWKalaCount)("kolcount")
                Next
                If A.Tables("Define_Kala").Rows(imin)("DK") = True Then
                    PublicFunction.FifoCostKalaArray(0).str = "JOZ"
                    PublicFunction.FifoCostKalaArray(0).co = TJoz
                Else
                    PublicFunction.FifoCostKalaArray(0).str = "KOL"
                    PublicFunction.FifoCostKalaArray(0).co = TKol
                End If
                PublicFunction.FifoCostKalaArray(0).FSELL = 0
                PublicFunction.FifoCostKalaArray(0).type = 0
            Catch ex As Exception
            End Try
            frm.ShowDialog()
        End Using
    End Sub

End Class
