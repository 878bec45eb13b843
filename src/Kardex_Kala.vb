Imports System.Data.SqlClient

''' <summary>
''' Stock card of one goods item: opening stock (Define_PrimaryKala) and the purchase, purchase
''' return, sale, sales return and damage invoice lines, in date order with the running balance
''' in packs (Kol) and pieces (Joz). Kardex_Anbar adds the warehouse. Callers set TxtIdName,
''' TxtName, TxtDkJoz and AutoIdForShowRow (the document whose row is selected).
''' </summary>
Public Class Kardex_Kala

    ''' <summary>
    ''' Document id whose row ShowKardex selects and scrolls to; 0 selects nothing. It is matched
    ''' against AutoId, so the opening-stock row, whose AutoId is 0, is never chosen this way.
    ''' </summary>
    Public AutoIdForShowRow As Integer

    ''' <summary>Adds KolMandeh and JozMandeh, the running balance after each row.</summary>
    Public Shared Sub AddRunningBalance(ByVal Dt As DataTable)
        ' Columns are added only when missing, so a table passed in twice keeps its columns and
        ' just has its balances recomputed.
        If Not Dt.Columns.Contains("KolMandeh") Then Dt.Columns.Add("KolMandeh", GetType(Double))
        If Not Dt.Columns.Contains("JozMandeh") Then Dt.Columns.Add("JozMandeh", GetType(Double))
        ' Packs and pieces are two separate totals with no conversion between them. Example: in 10
        ' packs, then out 3 packs and 2 pieces, gives KolMandeh 10 then 7 and JozMandeh 0 then -2.
        ' Val reads an empty or DBNull cell as 0.
        Dim Kol As Double = 0, Joz As Double = 0
        For Each R As DataRow In Dt.Rows
            Kol += Val(R("InKol").ToString) - Val(R("OutKol").ToString)
            Joz += Val(R("InJoz").ToString) - Val(R("OutJoz").ToString)
            ' Only the stored value is rounded; the running sums keep full precision.
            R("KolMandeh") = Math.Round(Kol, 3)
            R("JozMandeh") = Math.Round(Joz, 3)
        Next
    End Sub

    ''' <summary>The movements; Kardex_Anbar adds the warehouse and its transfers.</summary>
    Protected Overridable Function KardexSql() As String
        ' Pre codes each kind of row: 0 opening stock, 1 purchase, 2 purchase return, 3 sale, 4
        ' sales return, 5 damage. The first SELECT names the columns for every branch. Purchases
        ' count only with Stat 0 and sales only with Stat 3; returns and damage have no Stat test.
        ' IdAnbar is carried along for an overriding query to filter on.
        Return "SELECT AutoId=0,Pre=0,D_date,Disc=N'موجودی اول دوره',InKol=Count_Kol,InJoz=Count_Joz,OutKol=0,OutJoz=0,Fe,IdAnbar FROM Define_PrimaryKala WHERE IdKala=@IdKala" &
            " UNION ALL SELECT ListFactorBuy.IdFactor,1,ListFactorBuy.D_date,N'خرید - '+Define_People.Nam,KalaFactorBuy.KolCount,KalaFactorBuy.JozCount,0,0,KalaFactorBuy.Fe,KalaFactorBuy.IdAnbar FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName WHERE KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 AND KalaFactorBuy.IdKala = @IdKala" &
            " UNION ALL SELECT ListFactorBackBuy.IdFactor,2,ListFactorBackBuy.D_date,N'برگشت از خرید - '+Define_People.Nam,0,0,KalaFactorBackBuy.KolCount,KalaFactorBackBuy.JozCount,KalaFactorBackBuy.Fe,KalaFactorBackBuy.IdAnbar FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName WHERE KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1 AND KalaFactorBackBuy.IdKala = @IdKala" &
            " UNION ALL SELECT ListFactorSell.IdFactor,3,ListFactorSell.D_date,N'فروش - '+Define_People.Nam,0,0,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.IdAnbar FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName WHERE KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 AND KalaFactorSell.IdKala = @IdKala" &
            " UNION ALL SELECT ListFactorBackSell.IdFactor,4,ListFactorBackSell.D_date,N'برگشت از فروش - '+Define_People.Nam,KalaFactorBackSell.KolCount,KalaFactorBackSell.JozCount,0,0,KalaFactorBackSell.Fe,KalaFactorBackSell.IdAnbar FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName WHERE KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 AND KalaFactorBackSell.IdKala = @IdKala" &
            " UNION ALL SELECT ListFactorDamage.IdFactor,5,ListFactorDamage.D_date,N'ضایعات',0,0,KalaFactorDamage.KolCount,KalaFactorDamage.JozCount,KalaFactorDamage.Fe,KalaFactorDamage.IdAnbar FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 AND KalaFactorDamage.IdKala = @IdKala"
    End Function

    Protected Overridable Sub AddParameters(ByVal Cmd As SqlCommand)
    End Sub

    Private Sub Kardex_Kala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)
        ' Both dates start at today. A caller that sets TxtIdName before showing the form gets the
        ' card at once.
        If TxtIdName.Text <> "" Then ShowKardex()
    End Sub

    Private Sub ChkTime_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
        FarsiDate1.Enabled = ChkTime.Checked
        FarsiDate2.Enabled = ChkTime.Checked
    End Sub

    Private Sub TxtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Using F As New Kala_List
            F.TxtSearch.Text = e.KeyChar
            F.ShowDialog()
        End Using
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
            ' Clearing the pack size makes ShowKardex read DK_JOZ for the newly picked item.
            TxtDkJoz.Text = ""
            ShowKardex()
        End If
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' ShowKardex converts the id with CLng, so an empty box is stopped here.
        If TxtIdName.Text = "" Then
            MessageBox.Show(" کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ShowKardex()
    End Sub

    Protected Sub ShowKardex()
        Try
            Dim Dt As New DataTable
            ' The outer SELECT drops IdAnbar and fixes the column order that the header array
            ' relies on. WHERE 1=1 lets the date condition be appended with AND.
            Using Da As New SqlDataAdapter("SELECT AutoId,Pre,D_date,Disc,InKol,InJoz,OutKol,OutJoz,Fe FROM (" & KardexSql() & ") AS d WHERE 1=1", DataSource)
                Dim Cmd As SqlCommand = Da.SelectCommand
                Cmd.Parameters.AddWithValue("@IdKala", CLng(TxtIdName.Text))
                AddParameters(Cmd)
                If ChkTime.Checked Then
                    ' BETWEEN includes both dates. Earlier movements are left out, so the running
                    ' balance starts from zero at the start of the range.
                    Cmd.CommandText &= " AND D_date BETWEEN @AzDate AND @TaDate"
                    Cmd.Parameters.AddWithValue("@AzDate", FarsiDate1.ThisText)
                    Cmd.Parameters.AddWithValue("@TaDate", FarsiDate2.ThisText)
                End If
                ' Same-day rows sort by Pre, so opening stock comes before that date's purchases
                ' and sales. Lines of one document stay together by AutoId.
                Cmd.CommandText &= " ORDER BY D_date,Pre,AutoId"
                Da.Fill(Dt)
            End Using
            ' A pack size already set by the caller is kept.
            If TxtDkJoz.Text = "" Then
                Using Da As New SqlDataAdapter("SELECT DK_JOZ FROM Define_Kala WHERE ID=@Id", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@Id", CLng(TxtIdName.Text))
                    Dim K As New DataTable
                    Da.Fill(K)
                    If K.Rows.Count > 0 Then TxtDkJoz.Text = K.Rows(0)(0).ToString
                End Using
            End If
            ' The balance is filled after the SQL sort, so each row shows the stock after that
            ' movement.
            AddRunningBalance(Dt)
            DGV.DataSource = Dt
            ' Headers go by position: the nine query columns, then KolMandeh and JozMandeh added
            ' by AddRunningBalance. Math.Min keeps a shorter array or grid from indexing past its
            ' end.
            Dim Heads() As String = {"شماره سند", "", "تاریخ", "شرح", "ورودی کلی", "ورودی جزئی", "خروجی کلی", "خروجی جزئی", "فی", "مانده کلی", "مانده جزئی"}
            For i As Integer = 0 To Math.Min(Heads.Length, DGV.Columns.Count) - 1
                DGV.Columns(i).HeaderText = Heads(i)
            Next
            DGV.Columns("Pre").Visible = False
            DGV.Columns("Disc").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' The last row holds the closing balance; an empty result blanks the label.
            If Dt.Rows.Count > 0 Then
                LMandeh.Text = "مانده کلی : " & Dt.Rows(Dt.Rows.Count - 1)("KolMandeh") & "   مانده جزئی : " & Dt.Rows(Dt.Rows.Count - 1)("JozMandeh")
            Else
                LMandeh.Text = ""
            End If
            ' The caller's document is selected and scrolled into view.
            If AutoIdForShowRow <> 0 Then
                ' Only the first row with a matching AutoId is selected, so a document with
                ' several lines of this item lands on its first line.
                For Each R As DataGridViewRow In DGV.Rows
                    If Val(R.Cells("AutoId").Value.ToString) = AutoIdForShowRow Then
                        R.Selected = True
                        DGV.FirstDisplayedScrollingRowIndex = R.Index
                        Exit For
                    End If
                Next
            End If
            ' Logging runs only after a successful load; any failure goes to GetError instead.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), Me.Text, "نمایش کاردکس ", "نمایش کاردکس کالای :" & TxtName.Text, "")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "ShowKardex")
        End Try
    End Sub

    Private Sub Kardex_Kala_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
