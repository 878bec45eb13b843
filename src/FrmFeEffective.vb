''' <summary>
''' Shows two candidate prices for one item in a single grid row and lets the user copy one into
''' EndCost. On load, GetFe reads kol, Joz, Batch, Dat and the LIdKala, LIdFactor, LIdPeople and
''' LIdAnbar labels, so these must be set before the form is shown. The first column comes from
''' GetCostKalaWithDiscount for the current quantity. The second comes from
''' GetCostKalaWithDiscountForSodkala, applied to a sell factor read from ListFactorSell. Enter,
''' double click or BtnSelect store the current cell's column value in EndCost, Escape and BtnCancel
''' store 0, and every path closes the form.
''' </summary>
Public Class FrmFeEffective
    Public kol As Double
    Public Joz As Double
    Public Dk As Double
    Public Batch As String
    Public Dat As String
    ''' <summary>
    ''' Handles keys for both the form and the grid. Escape clears EndCost before closing. Enter
    ''' only acts while BtnSelect is enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            EndCost = 0
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
        ElseIf e.KeyCode = Keys.Enter Then
            If BtnSelect.Enabled = True Then
                BtnSelect_Click(Nothing, Nothing)
                Exit Sub
            End If
        End If
    End Sub
    Private Sub FrmFeEffective_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetFe()
        DGV.Focus()
    End Sub
    Private Sub GetFe()
        Try
            Dim Query As String = ""
            ' The row is added before the id check so that row 0 exists for both columns to write
            ' into.
            DGV.Rows.Add()
            If String.IsNullOrEmpty(LIdKala.Text) Then
                Me.Close()
                Exit Sub
            End If
            ' When Joz is zero or negative, the call gets kol with "KOL", otherwise Joz with
            ' "JOZ". For example, kol=5 and Joz=0 passes 5 and "KOL", while Joz=3 passes 3 and
            ' "JOZ".
            DGV("Cln_FeEffective1", 0).Value = GetCostKalaWithDiscount(CLng(LIdKala.Text), If(Joz <= 0, kol, Joz), If(Joz <= 0, "KOL", "JOZ"), Dat, "", "True", "True", Batch, LIdFactor.Text, CStr(0), 0, CInt(LIdAnbar.Text))
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            If da IsNot Nothing Then
                da.Dispose()
            End If
            If String.IsNullOrEmpty(LIdFactor.Text) Then
                ' Co sums JozCount where it is positive, else KolCount, over the factor's lines.
                ' IdAnbar is the highest store id among those lines. The inner query picks the
                ' highest factor id holding this item for this person dated on or before @Dat.
                ' ISNULL yields 0 when there is none, so the outer query can return no rows.
                Query = "select (select sum(case when JozCount>0 then JozCount  else KolCount end) from KalaFactorSell  where KalaFactorSell.IdFactor= ListFactorSell.IdFactor) as Co ,(select max(IdAnbar) from KalaFactorSell  where KalaFactorSell.IdFactor= ListFactorSell.IdFactor) as IdAnbar, *from ListFactorSell where Idfactor in ( SELECT ISNULL(Max(kalafactorsell.idfactor),0) from kalafactorsell inner join ListFactorSell on kalafactorsell.IdFactor=ListFactorSell.IdFactor where idkala =" & CLng(LIdKala.Text) & " and IdName=" & CLng(LIdPeople.Text) & " and ListFactorSell.D_date<= @Dat)"
                da = New SqlClient.SqlDataAdapter(Query, DataSource)
                ' A null Dat is sent as an empty string.
                da.SelectCommand.Parameters.AddWithValue("@Dat", If(Dat, ""))
                da.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Takes the quantity, date, factor id and store from the found factor, passing
                    ' "1" where the first column's call passes "0".
                    DGV("Cln_FeEffective2", 0).Value = GetCostKalaWithDiscountForSodkala(CLng(LIdKala.Text), CDbl(ds.Tables(0).Rows(0)("Co")), If(Joz <= 0, "KOL", "JOZ"), CStr(ds.Tables(0).Rows(0)("D_date")), "", "True", "True", Batch, CStr(ds.Tables(0).Rows(0)("IdFactor")), CStr(1), 0, CInt(ds.Tables(0).Rows(0)("IdAnbar")))
                Else
                    DGV("Cln_FeEffective2", 0).Value = 0
                End If
            Else
                ' Row 0 is read without a count check, so an unknown factor id raises an error and
                ' ends in the Catch path.
                Query = "select (select sum(case when JozCount>0 then JozCount  else KolCount end) from KalaFactorSell  where KalaFactorSell.IdFactor= ListFactorSell.IdFactor) as Co ,(select max(IdAnbar) from KalaFactorSell  where KalaFactorSell.IdFactor= ListFactorSell.IdFactor) as IdAnbar, *from ListFactorSell where Idfactor =" & CLng(LIdFactor.Text)
                da = New SqlClient.SqlDataAdapter(Query, DataSource)
                da.Fill(ds)
                ' Unlike the branch above, the factor id and store come from the labels, not from
                ' the query row.
                DGV("Cln_FeEffective2", 0).Value = GetCostKalaWithDiscountForSodkala(CLng(LIdKala.Text), CDbl(ds.Tables(0).Rows(0)("Co")), If(Joz <= 0, "KOL", "JOZ"), CStr(ds.Tables(0).Rows(0)("D_date")), "", "True", "True", Batch, LIdFactor.Text, CStr(1), 0, CInt(LIdAnbar.Text))
            End If


        Catch ex As Exception
            ' On any error the shared connection is closed if open, the error is logged through
            ' GetError, and the form closes.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFeEffective", "GetData")
            Me.Close()

        End Try
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the header caption and a 1-based row number 40 pixels in from the grid's
            ' width, so row index 0 shows as "1".
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    Private Sub FrmFeEffective_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        Try
            If DGV.RowCount > 0 Then
                ' Only the two price columns are read. If the current cell is in another column,
                ' EndCost keeps its previous value.
                If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_FeEffective1").Index Then
                    EndCost = CDbl(DGV("Cln_FeEffective1", DGV.CurrentRow.Index).Value)
                ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_FeEffective2").Index Then
                    EndCost = CDbl(DGV("Cln_FeEffective2", DGV.CurrentRow.Index).Value)
                End If
            End If

            Me.Close()
        Catch ex As Exception
            ' A failed conversion or a missing current cell stores 0 instead of a partial value.
            EndCost = 0
            Me.Close()
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        EndCost = 0
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If DGV.RowCount > 0 Then
            ' A double click goes through BtnSelect_Click, so the current cell's column decides
            ' the value.
            If BtnSelect.Enabled = True Then
                BtnSelect_Click(Nothing, Nothing)
                Exit Sub
            End If
        End If
    End Sub
End Class
