' Lists the stock movements in one chosen warehouse after which an item's running balance is below
' zero, and lets the user jump from a row to cardex or document forms. Load fills the warehouse
' combo and then runs a single query through GetKala. After that, changing either combo or
' pressing refresh re-runs it. GetKala binds the result to DGV and calls GetSumKolAndJoz for the
' totals. The shared flags PublicFunction.ExpState and PublicFunction.PartNumber decide together
' whether balances are split per batch and expiry, per batch only, or per item. The same flags
' decide which grid columns show and which cardex forms open.
Imports System.Data.SqlClient

Public Class FrmShowNegativeStock

    ''' <summary>
    ''' Blocks GetKala until Load has finished filling both combos, so binding events fired during
    ''' setup do not each start the heavy query.
    ''' </summary>
    Dim FirstLoad As Boolean = True

    Private Sub FrmShowNegativeStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                Me.WindowState = FormWindowState.Maximized
            End If

            GetAnbar()
            ' Setting the index raises CmbDocType_SelectedIndexChanged, and binding CmbAnbar in
            ' GetAnbar raises CmbAnbar_SelectedIndexChanged. Both reach GetKala while FirstLoad is
            ' still True and return at once. The explicit refresh below then loads the grid once.
            CmbDocType.SelectedIndex = 0
            FirstLoad = False


            If CmbAnbar.Items.Count > 0 Then
                BtnRefresh_Click(Nothing, Nothing)
            End If

            ' These column toggles must follow the same flag test as the SpExp choice in GetKala.
            ' Otherwise a shown column would have no Batch, ShamsiExp or MiladiExp field behind
            ' it.
            If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                DGV.Columns("ClnBatch").Visible = True
                DGV.Columns("ClnShamsiExp").Visible = True
                DGV.Columns("ClnMiladiExp").Visible = True
            ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                DGV.Columns("ClnBatch").Visible = True
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "FrmShowNegativeStock_Load")
        End Try
    End Sub


    ''' <summary>
    ''' Fills CmbAnbar with warehouse names and ids. A user with no row in Define_UserRAnbar sees
    ''' every warehouse. Any other user sees only the ids listed for them in Define_UserRPAnbar.
    ''' </summary>
    Private Sub GetAnbar()
        Try
            Dim DT As New DataTable
            Using DA As New SqlDataAdapter("If (SELECT COUNT(IdUser) FROM Define_UserRAnbar WHERE IdUser =@IdUser)=0 SELECT nam,ID FROM  Define_Anbar ELSE SELECT nam,ID FROM  Define_Anbar WHERE Id in (SELECT IDA FROM Define_UserRPAnbar WHERE IdUser =@IdUser)", PublicFunction.DataSource)
                DA.SelectCommand.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                DA.Fill(DT)
            End Using

            ' Display and value members are set before DataSource, so the SelectedIndexChanged
            ' raised by binding already finds the Id in SelectedValue.
            CmbAnbar.DisplayMember = "Nam"
            CmbAnbar.ValueMember = "Id"

            CmbAnbar.DataSource = DT
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "GetAnbar")
        End Try
    End Sub

    ''' <summary>
    ''' Runs one batch that rebuilds every stock movement of the warehouse as a signed quantity and
    ''' keeps a running sum per item. It returns only the rows where that sum is below zero. DocType
    ''' is the CmbDocType index: 0 keeps all such rows, and 1 to 4 keep only one kind of outgoing
    ''' document.
    ''' </summary>
    Private Sub GetKala(IdAnbar As Integer, DocType As Integer)
        Try
            If FirstLoad Then Exit Sub
            Me.Enabled = False

            Dim FilterType As String = ""

            ' The filter is added to the outer WHERE, after the running sum is computed. Every
            ' movement still counts toward the balance, and only the listed rows are narrowed.
            If DocType = 1 Then
                FilterType = " and DocType = 'sell' "
            ElseIf DocType = 2 Then
                FilterType = " and DocType = 'TransferOut' "
            ElseIf DocType = 3 Then
                FilterType = " and DocType = 'BuyBack' "
            ElseIf DocType = 4 Then
                FilterType = " and DocType = 'Damage' "
            End If

            Dim SpExp As String = ""
            Dim GRcorsorExp As String = ""

            ' SpExp adds batch and expiry fields to every branch of the union. GRcorsorExp adds
            ' them to the window partition and the final sort, so each batch (and expiry) gets its
            ' own running balance. With both flags in any other pair, both strings stay empty and
            ' balances are per item only.
            If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                SpExp = ",isnull(Batch,'') As Batch,isnull(ShamsiExp,'') As ShamsiExp,isnull(MiladiExp,'') As MiladiExp "
                GRcorsorExp = ",Batch,ShamsiExp,MiladiExp "
            ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                SpExp = ",isnull(Batch,'') As Batch "
                GRcorsorExp = ",Batch "
            End If

            Dim DT As New DataTable
            ' Receipts (Primary, TransferIn, Buy, SellBack) are positive and issues (TransferOut,
            ' Sell, BuyBack, Damage) are negated. QtyBase is the part count when DK = 1 and the
            ' whole-unit count otherwise. Opening stock is dated '1200-01-01' so it sorts before
            ' every dated document. DocSort numbers receipts 1 to 4 and issues 5 to 8, so on the
            ' same date a purchase is summed before a sale. A sale of 5 on the day 5 were bought
            ' then yields 0, not a transient -5. ROWS UNBOUNDED PRECEDING makes each row's
            ' StockAfter the total up to and including that row. For DK = 1, Joz is the rounded
            ' part balance and Kol is that balance divided by DK_JOZ. With DK_JOZ = 12 and
            ' StockAfter = -24, that gives Kol -2 and Joz -24. The returned IdFactor falls back to
            ' TransId when IdFactor is null, and opening-stock rows have both null.
            Using DA As New SqlDataAdapter("DECLARE @IdAnbar BIGINT = " & IdAnbar & "; WITH BaseKala AS ( SELECT Id, DK, DK_JOZ FROM Define_Kala ), " &
                "CardexRaw AS ( SELECT IdFactor = NULL,TransId = null ,P.IdKala, P.IdAnbar, D_date = '1200-01-01', QtyBase = CASE WHEN K.DK = 1 THEN Count_Joz ELSE P.Count_Kol END, DocType = 'Primary' " & SpExp & " FROM Define_PrimaryKala P JOIN BaseKala K ON K.Id = P.IdKala WHERE P.IdAnbar = @IdAnbar " &
                "UNION ALL SELECT IdFactor = T.IdSanad,T.TransId , T.IdKala, T.IdOneAnbar, T.D_date, - ( CASE WHEN K.DK = 1 THEN T.Joz ELSE T.Kol END ), 'TransferOut' " & SpExp & " FROM Tranlate_Anbar T JOIN BaseKala K ON K.Id = T.IdKala WHERE T.IdOneAnbar = @IdAnbar " &
                "UNION ALL SELECT IdFactor = T.IdSanad,T.TransId, T.IdKala, T.IdTwoAnbar, T.D_date, CASE WHEN K.DK = 1 THEN T.Joz ELSE T.Kol END, 'TransferIn' " & SpExp & " FROM Tranlate_Anbar T JOIN BaseKala K ON K.Id = T.IdKala WHERE T.IdTwoAnbar = @IdAnbar " &
                "UNION ALL SELECT B.IdFactor,TransId = null , B.IdKala, B.IdAnbar, L.D_date, CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END, 'Buy' " & SpExp & " FROM KalaFactorBuy B JOIN ListFactorBuy L ON L.IdFactor = B.IdFactor JOIN BaseKala K ON K.Id = B.IdKala WHERE B.IdAnbar = @IdAnbar " &
                "UNION ALL SELECT B.IdFactor,TransId = null , B.IdKala, B.IdAnbar, L.D_date, CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END, 'SellBack' " & SpExp & " FROM KalaFactorBackSell B JOIN ListFactorBackSell L ON L.IdFactor = B.IdFactor JOIN BaseKala K ON K.Id = B.IdKala WHERE B.IdAnbar = @IdAnbar " &
                "UNION ALL SELECT S.IdFactor,TransId = null , S.IdKala, S.IdAnbar, L.D_date, - ( CASE WHEN K.DK = 1 THEN S.JozCount ELSE S.KolCount END ), 'Sell' " & SpExp & " FROM KalaFactorSell S JOIN ListFactorSell L ON L.IdFactor = S.IdFactor JOIN BaseKala K ON K.Id = S.IdKala WHERE S.IdAnbar = @IdAnbar " &
                "UNION ALL SELECT B.IdFactor,TransId = null , B.IdKala, B.IdAnbar, L.D_date, - ( CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END ), 'BuyBack' " & SpExp & " FROM KalaFactorBackBuy B JOIN ListFactorBackBuy L ON L.IdFactor = B.IdFactor JOIN BaseKala K ON K.Id = B.IdKala WHERE B.IdAnbar = @IdAnbar " &
                "UNION ALL SELECT D.IdFactor,TransId = null , D.IdKala, D.IdAnbar, L.D_date, - ( CASE WHEN K.DK = 1 THEN D.JozCount ELSE D.KolCount END ), 'Damage' " & SpExp & " FROM KalaFactorDamage D JOIN ListFactorDamage L ON L.IdFactor = D.IdFactor JOIN BaseKala K ON K.Id = D.IdKala WHERE D.IdAnbar = @IdAnbar ), " &
                "Cardex AS ( SELECT *, DocSort = CASE DocType WHEN 'Primary' THEN 1 WHEN 'Buy' THEN 2 WHEN 'TransferIn' THEN 3 WHEN 'SellBack' THEN 4 WHEN 'Sell' THEN 5 WHEN 'BuyBack' THEN 6 WHEN 'Damage' THEN 7 WHEN 'TransferOut' THEN 8 ELSE 9 END, " &
                "DocTypeName = CASE DocType WHEN 'Primary' THEN N'اول دوره' WHEN 'Buy' THEN N'خرید' WHEN 'TransferIn' THEN N'ورود به انبار' WHEN 'SellBack' THEN N'برگشت از فروش' WHEN 'Sell' THEN N'فروش' WHEN 'BuyBack' THEN N'برگشت از خرید' WHEN 'Damage' THEN N'ضایعات' WHEN 'TransferOut' THEN N'خروج از انبار' END FROM CardexRaw ), " &
                "RunningStock AS ( SELECT *, StockAfter = SUM(QtyBase) OVER ( PARTITION BY IdKala " & GRcorsorExp & " ORDER BY D_date, DocSort, ISNULL(IdFactor, 0) ROWS UNBOUNDED PRECEDING ) FROM Cardex ) " &
                "SELECT RunningStock.IdKala,Define_Kala.nam AS NameKala" & GRcorsorExp & ",DocTypeName, IdFactor=case when IdFactor is null then TransId else IdFactor End, D_date, " &
                "Kol = CASE WHEN Define_Kala.DK = 1 THEN round(StockAfter, 2) / Define_Kala.DK_JOZ ELSE StockAfter END, Joz = CASE WHEN Define_Kala.DK = 1 THEN round(StockAfter, 2) ELSE 0 END, Define_Kala.DK_JOZ, DocSort,TransId " &
                "FROM RunningStock INNER JOIN Define_Kala ON RunningStock.IdKala = Define_Kala.Id WHERE StockAfter < 0 " & FilterType & " ORDER BY IdKala " & GRcorsorExp & ", D_date", PublicFunction.DataSource)
                DA.Fill(DT)
            End Using

            ' Binding the DefaultView instead of the table lets the grid sort without changing DT.
            DGV.DataSource = DT.DefaultView

            ' Totals are read from the grid rows, so they must be computed after the DataSource is
            ' set.
            GetSumKolAndJoz()
            Me.Enabled = True
        Catch ex As Exception
            ' Re-enables the form, which was disabled before the query, so a failed query does not
            ' leave it frozen.
            Me.Enabled = True
            Call PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "GetKala")
        End Try
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        Try
            If CmbAnbar.SelectedValue IsNot Nothing Then
                ' SelectedValue is passed to the Integer parameter by implicit conversion. The
                ' refresh button, both combo handlers and Load all go through this same call.
                GetKala(CmbAnbar.SelectedValue, CmbDocType.SelectedIndex)
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "BtnRefresh_Click")
        End Try
    End Sub

    Private Sub CmbAnbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnbar.SelectedIndexChanged
        Try
            If CmbAnbar.SelectedValue IsNot Nothing Then
                GetKala(CmbAnbar.SelectedValue, CmbDocType.SelectedIndex)
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "CmbAnbar_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub CmbDocType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDocType.SelectedIndexChanged
        Try
            If CmbAnbar.SelectedValue IsNot Nothing Then
                GetKala(CmbAnbar.SelectedValue, CmbDocType.SelectedIndex)
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "CmbAnbar_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an item in Kala_List and then selects the first grid row with that item's
    ''' IdKala. A blank PublicFunction.Tmp_Namkala after the dialog closes means nothing was chosen,
    ''' and the grid is left as is. If no row matches, an information message is shown.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Try
            If DGV.RowCount = 0 Then Exit Sub

            Using F As New Kala_List()
                F.ShowDialog()
            End Using

            If PublicFunction.Tmp_Namkala <> "" Then
                Me.Enabled = False
                For Each Row As DataGridViewRow In DGV.Rows
                    If Row.Cells("ClnIdKala").Value = PublicFunction.IdKala Then
                        DGV.Focus()
                        Row.Cells("ClnNameKala").Selected = True
                        Me.Enabled = True
                        Exit Sub
                    End If
                Next
                Me.Enabled = True
                MessageBox.Show("کالای انتخابی در لیست موجود نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Me.Enabled = True
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "BtnSearch_Click")
        End Try
    End Sub

    Private Sub BtnKardexAnbar_Click(sender As Object, e As EventArgs) Handles BtnKardexAnbar.Click
        Try
            If DGV.CurrentRow IsNot Nothing And CmbAnbar.SelectedValue IsNot Nothing Then
                ' A single flag is enough here: either flag set opens the batch-aware cardex,
                ' while the other branch also passes the row's DK_JOZ part size.
                If PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1 Then
                    Using F As New Kardex_Kala_Exp
                        ' AutoIdForShowRow takes the document id, or TransId when the id cell is
                        ' DBNull, so the opened cardex can locate the same movement.
                        F.AutoIdForShowRow = If(DGV("ClnIdFactor", DGV.CurrentRow.Index).Value Is DBNull.Value, DGV("ClnTransId", DGV.CurrentRow.Index).Value, DGV("ClnIdFactor", DGV.CurrentRow.Index).Value)
                        F.TxtIdName.Text = DGV("ClnIdKala", DGV.CurrentRow.Index).Value
                        F.TxtName.Text = DGV("ClnNameKala", DGV.CurrentRow.Index).Value
                        F.TxtAnbarNam.Text = CmbAnbar.Text
                        F.TxtIdAnbar.Text = CmbAnbar.SelectedValue
                        F.ChkAnbar.Checked = True
                        F.ShowDialog()
                    End Using
                Else
                    Using F As New Kardex_Anbar
                        F.AutoIdForShowRow = If(DGV("ClnIdFactor", DGV.CurrentRow.Index).Value Is DBNull.Value, DGV("ClnTransId", DGV.CurrentRow.Index).Value, DGV("ClnIdFactor", DGV.CurrentRow.Index).Value)
                        F.TxtIdName.Text = DGV("ClnIdKala", DGV.CurrentRow.Index).Value
                        F.TxtName.Text = DGV("ClnNameKala", DGV.CurrentRow.Index).Value
                        F.TxtDK_Joz.Text = DGV("ClnDKJOZ", DGV.CurrentRow.Index).Value
                        F.TxtAnbarNam.Text = CmbAnbar.Text
                        F.TxtIdAnbar.Text = CmbAnbar.SelectedValue
                        F.ShowDialog()
                    End Using

                End If
            End If

        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "BtnKardexAnbar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item cardex for the current row's item across warehouses, so no warehouse is
    ''' passed, unlike BtnKardexAnbar_Click.
    ''' </summary>
    Private Sub BtnKardexKala_Click(sender As Object, e As EventArgs) Handles BtnKardexKala.Click
        Try
            If DGV.CurrentRow IsNot Nothing And CmbAnbar.SelectedValue IsNot Nothing Then
                If PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1 Then
                    Using F As New Kardex_Kala_Exp
                        F.AutoIdForShowRow = If(DGV("ClnIdFactor", DGV.CurrentRow.Index).Value Is DBNull.Value, DGV("ClnTransId", DGV.CurrentRow.Index).Value, DGV("ClnIdFactor", DGV.CurrentRow.Index).Value)
                        F.TxtIdName.Text = DGV("ClnIdKala", DGV.CurrentRow.Index).Value
                        F.TxtName.Text = DGV("ClnNameKala", DGV.CurrentRow.Index).Value

                        F.ShowDialog()
                    End Using
                Else
                    Using F As New Kardex_Kala
                        F.AutoIdForShowRow = If(DGV("ClnIdFactor", DGV.CurrentRow.Index).Value Is DBNull.Value, DGV("ClnTransId", DGV.CurrentRow.Index).Value, DGV("ClnIdFactor", DGV.CurrentRow.Index).Value)
                        F.TxtIdName.Text = DGV("ClnIdKala", DGV.CurrentRow.Index).Value
                        F.TxtName.Text = DGV("ClnNameKala", DGV.CurrentRow.Index).Value
                        F.TxtDkJoz.Text = DGV("ClnDKJOZ", DGV.CurrentRow.Index).Value

                        F.ShowDialog()
                    End Using
                End If
            End If

        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "BtnKardexKala_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the source document of the current row. The ClnDocType codes tested here are the
    ''' DocSort numbers from GetKala: 4 SellBack, 5 Sell, 6 BuyBack, 7 Damage and 8 TransferOut.
    ''' Rows with codes 1 to 3 (Primary, Buy, TransferIn) match no branch, so nothing opens for
    ''' them.
    ''' </summary>
    Private Sub BtnManageFactor_Click(sender As Object, e As EventArgs) Handles BtnManageFactor.Click
        Try
            If DGV.CurrentRow IsNot Nothing And CmbAnbar.SelectedValue IsNot Nothing Then

                If DGV.CurrentRow.Cells("ClnDocType").Value = 6 Then
                    ' Each invoice branch sets ChkLimit and picks the invoice kind by its CmbFac
                    ' text before passing the id. The text has to match an entry that ManageFactor
                    ' offers.
                    Using f = New ManageFactor
                        f.fromConvert = True
                        f.ChkLimit.Checked = True
                        f.CmbFac.Text = "برگشت از خرید"
                        f.TxtIdFac.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                        f.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("ClnDocType").Value = 5 Then
                    Using F As New ManageFactor()
                        F.fromConvert = True
                        F.ChkLimit.Checked = True
                        F.CmbFac.Text = "فروش"
                        F.TxtIdFac.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                        F.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("ClnDocType").Value = 4 Then
                    Using F As New ManageFactor()
                        F.fromConvert = True
                        F.ChkLimit.Checked = True
                        F.CmbFac.Text = "برگشت از فروش"
                        F.TxtIdFac.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                        F.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("ClnDocType").Value = 7 Then
                    Using F As New ManageFactor()
                        F.fromConvert = True
                        F.ChkLimit.Checked = True
                        F.CmbFac.Text = "ضایعات"
                        F.TxtIdFac.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                        F.ShowDialog()
                    End Using
                ElseIf DGV.CurrentRow.Cells("ClnDocType").Value = 8 Then

                    ' A transfer row with no TransId is opened by its document number in
                    ' FrmNewAnbarToAnbarShow. A positive TransId opens FrmNewAnbar2AnbarTow by
                    ' that TransId, and a zero or negative one opens nothing.
                    If DGV.CurrentRow.Cells("ClnTransId").Value Is DBNull.Value Then
                        Using F As New FrmNewAnbarToAnbarShow
                            F.fromConvert = True
                            F.RdBtnTranslateSanad.Checked = True
                            F.TxtTranslateSanad.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                            F.ShowDialog()
                        End Using
                    Else
                        If DGV.CurrentRow.Cells("ClnTransId").Value > 0 Then
                            Using F As New FrmNewAnbar2AnbarTow()
                                F.fromConvert = True
                                F.RdBtnTranslateSanad.Checked = True
                                F.TxtTranslateSanad.Text = DGV("ClnTransId", DGV.CurrentRow.Index).Value
                                F.ShowDialog()
                            End Using
                        End If

                    End If

                End If
            End If

        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "BtnManageFactor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Sums the Kol and Joz cells of all grid rows into the two total boxes. The boxes are zeroed
    ''' first, so an exception part-way leaves zeros rather than the previous totals. Cells that are
    ''' not numeric count as 0. The totals are Integer, so fractional Kol values do not carry
    ''' through whole.
    ''' </summary>
    Private Sub GetSumKolAndJoz()
        Try
            TxtSumKol.Text = 0
            TxtSumJoz.Text = 0

            Dim SumKol As Integer = 0, SumJoz As Integer = 0

            For Each Row As DataGridViewRow In DGV.Rows
                SumKol += If(IsNumeric(Row.Cells("ClnKol").Value), Row.Cells("ClnKol").Value, 0)
                SumJoz += If(IsNumeric(Row.Cells("ClnJoz").Value), Row.Cells("ClnJoz").Value, 0)
            Next

            TxtSumKol.Text = SumKol
            TxtSumJoz.Text = SumJoz
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowNegativeStock", "GetSumKolAndJoz")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the row number near the right edge of each row and the column label at the top of the
    ''' grid. At 1000 rows or more, the number starts 15 pixels further left so the extra digit
    ''' still fits.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        If DGV.RowCount < 1000 Then
            Using B As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, B, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using B As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, B, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub


End Class
