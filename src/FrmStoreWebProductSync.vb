Imports System.Data.SqlClient

''' <summary>
''' Adopts shop products that already exist on the site for the goods they were linked to in
''' FrmStoreWebProduct (alternativeKalaArray: nameKalaR = site name, MiladiExp = SKU, idKala = site
''' id, IdSabadDiscount = goods id). A goods item defined in the store (StoreDefineProduct) gets the
''' site id and is marked for the next price and stock update; one not defined there is reported.
''' </summary>
Public Class FrmStoreWebProductSync

    Private Sub FrmStoreWebProductSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each A As AlternativeKala In alternativeKalaArray
            DGV.Rows.Add(True, A.nameKalaR, A.MiladiExp, A.idKala, A.IdSabadDiscount, "")
        Next
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For Each R As DataGridViewRow In DGV.Rows
            R.Cells("Cln_Select").Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' A site product may be adopted by one goods item only, and a goods item by one site product.
    ''' Returns the rows (indexes) that break this, in grid order.
    ''' </summary>
    Public Shared Function DuplicateRows(ByVal Pairs As IList(Of KeyValuePair(Of String, String))) As List(Of Integer)
        Dim Result As New List(Of Integer)
        Dim Web As New HashSet(Of String), Kala As New HashSet(Of String)
        For i As Integer = 0 To Pairs.Count - 1
            If Not Web.Add(Pairs(i).Key) Or Not Kala.Add(Pairs(i).Value) Then Result.Add(i)
        Next
        Return Result
    End Function

    Private Sub BtnSync_Click(sender As Object, e As EventArgs) Handles BtnSync.Click
        DGV.EndEdit()
        Dim Rows = DGV.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(If(r.Cells("Cln_Select").Value, False))).ToList
        If Rows.Count = 0 Then
            MessageBox.Show("محصولی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Dup = DuplicateRows(Rows.Select(Function(r) New KeyValuePair(Of String, String)(CStr(r.Cells("Cln_IdWeb").Value), CStr(r.Cells("Cln_IdKala").Value))).ToList)
        If Dup.Count > 0 Then
            MessageBox.Show("کالای ردیف " & Rows(Dup(0)).Index + 1 & " بیش از یک بار ارتباط داده شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Done As Integer = 0
        Try
            BtnSync.Enabled = False
            PrB.Maximum = Rows.Count
            PrB.Value = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                For Each R As DataGridViewRow In Rows
                    Using Cmd As New SqlCommand("UPDATE StoreDefineProduct SET IdWp=NULL ,UpdateStat=1 WHERE IdWp=@IdWp AND IdKala<>@IdKala " &
                                                "UPDATE StoreDefineProduct SET IdWp=@IdWp ,UpdateStat=1 ,UpdateTime=GETDATE() WHERE IdKala=@IdKala AND ISNULL(DeleteStat,0)=0 SELECT @@ROWCOUNT", ConectionBank, Tr)
                        Cmd.Parameters.AddWithValue("@IdWp", CLng(R.Cells("Cln_IdWeb").Value))
                        Cmd.Parameters.AddWithValue("@IdKala", CLng(R.Cells("Cln_IdKala").Value))
                        If CInt(Cmd.ExecuteScalar) > 0 Then
                            R.Cells("Cln_State").Value = "همسان شد"
                            Done += 1
                        Else
                            R.Cells("Cln_State").Value = "کالا در فروشگاه تعریف نشده است"
                        End If
                    End Using
                    PrB.Value += 1
                    Application.DoEvents()
                Next
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "محصولات سایت", "همسان سازی", "تعداد: " & Done, "")
            MessageBox.Show(Done & " محصول همسان شد و در بروزرسانی بعدی قیمت و موجودی آن به سایت ارسال می شود", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProductSync", "BtnSync_Click")
        Finally
            BtnSync.Enabled = True
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
