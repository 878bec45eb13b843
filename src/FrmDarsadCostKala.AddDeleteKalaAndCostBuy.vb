Imports System.Data.SqlClient
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    Private Sub FrmDarsadCostKala_Load(sender As Object, e As EventArgs) Handles Me.Load
        RefreshBank()
    End Sub

    ''' <summary>
    ''' Multi-select picker. Each picked item not yet in the grid is appended with zero prices.
    ''' </summary>
    Private Sub BtnAdvance_Click(sender As Object, e As EventArgs) Handles BtnAdvance.Click
        ' The picker opens with its select column and check-all box shown. What the user picked is
        ' read afterwards from AllSelectKala.
        Using kala As New Kala_List
            kala.ChkAll.Visible = True
            kala.DGV.Columns.Item("Cln_select").Visible = True
            kala.ShowDialog()
        End Using
        Try
            ' If nothing was picked, the grid is left untouched.
            If AllSelectKala.Length <= 0 Then Exit Sub
            setDtKalaColumns()
            For Each FRow In AllSelectKala
                ' An id already in DtKala is skipped, so picking item 7 twice still gives one row.
                If DtKala.Select("IdKala='" & FRow.IdKala & "'").Length > 0 Then Continue For
                Dim dr As DataRow = DtKala.NewRow
                dr("Nam") = FRow.Namekala
                dr("IdKala") = FRow.IdKala
                dr("IdCodeOne") = FRow.IdCodeOne
                dr("NamOne") = FRow.OneGroup
                dr("Namtwo") = FRow.TwoGroup
                ' Every numeric column starts at 0 and CostDesc starts empty, so new rows hold no
                ' DBNull in these fields.
                dr("EndFe") = 0 : dr("costBuy") = 0 : dr("CostDesc") = ""
                dr("PackagingCost") = 0 : dr("CostBazar") = 0 : dr("CostFinal") = 0
                dr("Darsad1") = 0 : dr("Darsad2") = 0 : dr("Darsad3") = 0 : dr("Darsad4") = 0 : dr("Darsad5") = 0
                dr("CostSmalKala") = 0 : dr("CostBigKala") = 0 : dr("EndCost") = 0 : dr("CostLevel_4") = 0 : dr("CostLevel_5") = 0
                DtKala.Rows.Add(dr)
            Next
            ' The shared selection array is emptied so the next use of the picker does not add the
            ' same items again.
            ReDim Preserve AllSelectKala(-1)
            ' The grid is bound to DtKala's default view only the first time. Later additions go
            ' into the already bound table, and btnFilter filters this same dv.
            If dv Is Nothing Then
                dv = DtKala.DefaultView
                DGV.DataSource = dv
                DGV.AllowUserToAddRows = True
            End If
            DGV.Focus()
        Catch ex As Exception
            ' The selection is emptied on failure as well.
            ReDim Preserve AllSelectKala(-1)
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "BtnAdvance_Click")
        End Try
    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        If MessageBox.Show("آيا براي حذف همه کالاهای موجود مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Clearing DtKala empties the bound grid. Nothing is deleted in the database here.
        DtKala.Clear()
    End Sub

    Private Sub ChkComSabad_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComSabad.DropDownHide
        Try
            ' FrmMain is set topmost and then set back at once. Any error, such as FrmMain not
            ' being open, is ignored.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Puts in Cln_Buy the price of each item's newest line on an active purchase invoice, the
    ''' same price Fill_Dgv shows when no CostBuy is stored.
    ''' </summary>
    Private Sub btnCalcEndCostbuy_Click(sender As Object, e As EventArgs) Handles btnCalcEndCostbuy.Click
        If DoNotShowFeBuy Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' The line with the largest ID among active purchase invoices with Stat 0 counts as
            ' the item's newest line. Its fe is returned, or 0 when the item has no such line.
            Using cmd As New SqlCommand("SELECT CAST(ISNULL(( SELECT ISNULL(fe, 0) FROM kalafactorbuy WHERE id IN ( SELECT MAX(ID) FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor AND ListFactorBuy.Activ = 1 AND Stat = 0 AND KalaFactorBuy.IdKala = @IdKala ) ), 0) AS bigint)", ConectionBank)
                cmd.Parameters.Add("@IdKala", SqlDbType.BigInt)
                ' One parameterised command is reused, and only the id changes for each row. The
                ' loop stops before the last row, which is the entry row.
                For i As Integer = 0 To DGV.RowCount - 2
                    cmd.Parameters("@IdKala").Value = CLng(DGV("Cln_Idkala", i).Value)
                    DGV("Cln_Buy", i).Value = CLng(cmd.ExecuteScalar)
                Next
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "btnCalcEndCostbuy_Click")
        End Try
    End Sub
End Class
