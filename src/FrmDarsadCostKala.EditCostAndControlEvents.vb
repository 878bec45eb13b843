' Saves the edited cost grid to the database and wires up the form's keyboard, grid and filter
' controls. EditCost turns each grid row into a VALUES tuple and sends the tuples in batches. Each
' batch goes through a table variable and a MERGE into define_costkalaDarsad. All batches share
' one committable transaction, so a failure in any batch undoes every earlier one. The key
' handlers pass the key to GetKey, while the check boxes and the item picker build the filter
' strings FilterIdSabad and StrMultiIdkala.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after the commit, or False after rolling back and logging the error; the
    ''' connection is closed on both paths.
    ''' </summary>
    Private Function EditCost() As Boolean
        ' Created outside the Try so the Catch block can still roll it back.
        Dim ScopeEditCost As New CommittableTransaction
        Try
            ' Opening the connection before enlisting makes every command below run inside
            ' ScopeEditCost.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(ScopeEditCost)
            Dim dt As New DataTable
            Dim sql As String = ""
            Dim prms As New List(Of SqlParameter)
            ' A batch is flushed when i passes this mark, which keeps each INSERT under SQL
            ' Server's 1000-row limit for a VALUES list. The first batch holds rows 0 to 999 (1000
            ' rows); the mark then moves to 1997, so the next batch holds rows 1000 to 1998 (999
            ' rows).
            Dim sqlRowStartLast As Int64 = 998
            ' Stops at RowCount - 2, so the grid's last row is never saved.
            For i As Integer = 0 To DGV.RowCount - 2
                ' Numbers are written with the invariant culture so the decimal separator is "."
                ' on any machine culture. Only the description goes in as a parameter (@cd0, @cd1,
                ' ...). An empty PackagingCost becomes 0, but an empty cell in any other numeric
                ' column makes CDbl throw, so the whole save rolls back.
                sql &= ",(" & CLng(DGV.Item("Cln_Idkala", i).Value) & "," & CDbl(DGV.Item("Cln_Buy_Bazar", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("ClnDarsad1", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_Cost", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("ClnDarsad2", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_BCost", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("ClnDarsad3", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_EndCost", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Clndarsad4", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_CostLevel_4", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("ClnDarsad5", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_CostLevel_5", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV.Item("Cln_Buy", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",@cd" & i & "," & CDbl(DGV.Item("Cln_CostFinal", i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & If(DGV.Item("Cln_PackagingCost", i).Value Is DBNull.Value, 0, CDbl(DGV.Item("Cln_PackagingCost", i).Value)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                prms.Add(New SqlParameter("@cd" & i, SqlDbType.NVarChar) With {.Value = "" & DGV.Item("ClnCostDesc", i).Value})
                If i > sqlRowStartLast Then
                    ' Substring(1) drops the leading comma. The MERGE matches on idkala: existing
                    ' rows get every cost and percent column updated, and new item ids are
                    ' inserted.
                    Using cmd As New SqlClient.SqlCommand("Declare @tbl TABLE (idk BIGINT,CB bigint,D1 float,s BIGINT,D2 float,b BIGINT,D3 float,c BIGINT	,D4 float ,L4 BIGINT ,D5 float ,L5 BIGINT,CostBuy BIGINT,cd Nvarchar(Max),CostFinal BIGINT,PackagC BIGINT )INSERT INTO @tbl ( idk ,CB ,D1 ,s,D2,b,D3,c,D4,L4,D5,L5,CostBuy,cd ,CostFinal,PackagC)VALUES " & sql.Substring(1) & "MERGE INTO define_costkalaDarsad As b Using @tbl As a  On b.idkala = a.idk When MATCHED Then UPDATE Set b.CostBazar=a.CB ,b.Darsad1=a.D1 ,b.costsmalkala = a.s ,b.Darsad2=a.D2 ,b.costbigkala = a.b ,b.Darsad3=a.D3 ,b.endcost = a.c ,b.Darsad4=a.D4 ,b.CostLevel_4 = a.L4 ,b.Darsad5=a.D5 ,b.CostLevel_5 = a.L5,b.CostBuy=a.CostBuy,b.CostDesc=a.cd ,b.CostFinal=a.CostFinal,b.PackagingCost=a.PackagC When Not MATCHED	Then INSERT ( idkala ,CostBazar ,Darsad1 ,costsmalkala	,Darsad2 ,costbigkala ,Darsad3 ,endcost ,Darsad4 ,CostLevel_4 ,Darsad5 ,CostLevel_5,CostBuy,CostDesc,CostFinal,PackagingCost) VALUES ( a.idk ,a.CB ,a.D1 ,a.s ,a.D2 ,a.b ,a.D3 ,a.c ,a.D4 ,L4 ,a.D5 ,a.L5,a.CostBuy,a.cd,a.CostFinal,a.PackagC);", ConectionBank)
                        cmd.Parameters.AddRange(prms.ToArray())
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    End Using
                    ' The buffer and parameter list are cleared so the next batch starts empty.
                    ' Parameter names keep counting up with i, so they never collide inside a
                    ' batch.
                    sql = ""
                    prms.Clear()
                    sqlRowStartLast += 999
                End If
            Next
            ' Sends the rows left over after the last full batch. If the loop added no rows,
            ' nothing is sent and the method still commits and returns True.
            If sql.Length > 0 Then
                Using cmd As New SqlClient.SqlCommand("Declare @tbl TABLE (idk BIGINT,CB bigint,D1 float,s BIGINT,D2 float,b BIGINT,D3 float,c BIGINT	,D4 float ,L4 BIGINT ,D5 float ,L5 BIGINT,CostBuy BIGINT,cd Nvarchar(Max),CostFinal BIGINT,PackagC BIGINT )INSERT INTO @tbl ( idk ,CB ,D1 ,s,D2,b,D3,c,D4,L4,D5,L5,CostBuy,cd ,CostFinal,PackagC)VALUES " & sql.Substring(1) & "MERGE INTO define_costkalaDarsad As b Using @tbl As a  On b.idkala = a.idk When MATCHED Then UPDATE Set b.CostBazar=a.CB ,b.Darsad1=a.D1 ,b.costsmalkala = a.s ,b.Darsad2=a.D2 ,b.costbigkala = a.b ,b.Darsad3=a.D3 ,b.endcost = a.c ,b.Darsad4=a.D4 ,b.CostLevel_4 = a.L4 ,b.Darsad5=a.D5 ,b.CostLevel_5 = a.L5,b.CostBuy=a.CostBuy,b.CostDesc=a.cd ,b.CostFinal=a.CostFinal,b.PackagingCost=a.PackagC When Not MATCHED	Then INSERT ( idkala ,CostBazar ,Darsad1 ,costsmalkala	,Darsad2 ,costbigkala ,Darsad3 ,endcost ,Darsad4 ,CostLevel_4 ,Darsad5 ,CostLevel_5,CostBuy,CostDesc,CostFinal,PackagingCost) VALUES ( a.idk ,a.CB ,a.D1 ,a.s ,a.D2 ,a.b ,a.D3 ,a.c ,a.D4 ,L4 ,a.D5 ,a.L5,a.CostBuy,a.cd,a.CostFinal,a.PackagC);", ConectionBank)
                    cmd.Parameters.AddRange(prms.ToArray())
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                End Using
                sql = ""
                prms.Clear()
            End If
            ScopeEditCost.Commit()
            ScopeEditCost.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Undoes every batch already executed, not only the one that failed.
            ScopeEditCost.Rollback()
            ScopeEditCost.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Hands the message, stack trace, form name and method name to GetError for reporting.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "EditCost()")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Every KeyDown handler here forwards to GetKey, so the form and its buttons share the same
    ''' shortcut handling.
    ''' </summary>
    Private Sub FrmDarsadCostKala_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnAdvance_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnAdvance.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnSearch.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnDel_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnDel.KeyDown
        GetKey(e)
    End Sub
    Private Sub btnCalcEndCost_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCalcEndCost.KeyDown
        GetKey(e)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Button3_KeyDown(sender As Object, e As KeyEventArgs)
        GetKey(e)
    End Sub
    Private Sub Button4_KeyDown(sender As Object, e As KeyEventArgs)
        GetKey(e)
    End Sub
    Private Sub BtnSave_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnCancel.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.RowLeave

    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        ' Clears the edited flag whenever the grid selection moves.
        If Me.flag_cell_edited Then
            Me.flag_cell_edited = False
        End If

    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Keeps a reference to the text editor so other code can reach the cell being typed in;
        ' other editor types leave txt_dgv unchanged.
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header caption is drawn at a fixed point 40 pixels in from the grid's right
            ' edge, and it is redrawn on every row paint.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brushRowPostPaint, DGV.Size.Width - 40, 6)
            ' Shows a 1-based row number, so row index 0 shows "1", aligned under the caption.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    Private Sub ChkSabad_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSabad.CheckedChanged
        ' Choosing baskets only makes sense when basket filtering is switched on.
        ChkComSabad.Enabled = ChkSabad.Checked
    End Sub
    Private Sub ChkMultiKala_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMultiKala.CheckedChanged
        ' The multi-item picker is enabled only while multi-item filtering is checked.
        BtnMultiSelectKala.Enabled = ChkMultiKala.Checked
    End Sub
    ''' <summary>
    ''' IdSabad holds the item's baskets as ",1,2,", so each checked basket becomes one Like term.
    ''' </summary>
    Private Sub ChkComSabad_CheckedValuesChanged(sender As Object, e As EventArgs) Handles ChkComSabad.CheckedValuesChanged
        ' Reset first, so clearing every box leaves no basket filter.
        FilterIdSabad = ""
        If ChkComSabad.CheckedValues Is Nothing Then Exit Sub
        For Each IdSabad As Object In ChkComSabad.CheckedValues
            ' For checked values 3 and 7, this builds "IdSabad Like '%,3,%' or IdSabad Like
            ' '%,7,%'".
            FilterIdSabad = FilterIdSabad & IIf(FilterIdSabad = "", "", " or ") & "IdSabad Like '%," & IdSabad & ",%'"
        Next
        ' The parentheses keep the or-terms together when the result is joined to other conditions
        ' with and.
        If FilterIdSabad <> "" Then FilterIdSabad = "(" & FilterIdSabad & ")"
    End Sub
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Reapplies the filter on each keystroke, but only after dv has been loaded.
        If dv IsNot Nothing Then btnFilter.PerformClick()
    End Sub
    ''' <summary>
    ''' The picked ids are kept as "12,40" for btnFilter's "Idkala in (...)" term.
    ''' </summary>
    Private Sub BtnMultiSelectKala_Click(sender As Object, e As EventArgs) Handles BtnMultiSelectKala.Click
        ' The picker opens with its select column and select-all box shown, and it is disposed as
        ' soon as the dialog closes.
        Using kala As New Kala_List
            kala.ChkAll.Visible = True
            kala.DGV.Columns.Item("Cln_select").Visible = True
            kala.ShowDialog()
        End Using
        ' Rebuilt from AllSelectKala after the dialog closes; if nothing was selected, the string
        ' stays empty.
        StrMultiIdkala = ""
        For Each FRow In AllSelectKala
            StrMultiIdkala &= FRow.IdKala & ","
        Next
        ' Drops the trailing comma, so "12,40," becomes "12,40".
        If StrMultiIdkala <> "" Then StrMultiIdkala = StrMultiIdkala.Substring(0, StrMultiIdkala.Length - 1)
    End Sub
End Class
