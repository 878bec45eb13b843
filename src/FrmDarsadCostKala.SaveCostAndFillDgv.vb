' Manages a percentage-based cost grid. BtnSave checks the rows in DGV. Depending on EDIT, it then
' either inserts new rows into Define_CostKalaDarsad through SaveCost or calls EditCost. Fill_Dgv
' reads the saved cost rows into DtKala, adding group names, basket ids and a fallback buy price,
' and binds DtKala's default view to DGV; setDtKalaColumns must have built DtKala's columns before
' that. Fill_DataTable binds DGV to an adapter-filled dataset through bsK instead. All of them
' share ConectionBank, open it when needed and close it before returning.
Option Explicit On
Imports System.Transactions
Imports System.Data.SqlClient
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation runs first and stops at the first problem, so nothing reaches the database unless
    ''' every row has a name and no item id appears twice.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        TxtSearch.Text = ""
        ' A count of 1 or less means the grid holds at most the empty new-row placeholder.
        If DGV.RowCount <= 1 Then MessageBox.Show("کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub

        ' Stopping at RowCount - 2 skips the trailing new-row placeholder; with 3 filled rows and
        ' a placeholder, RowCount is 4 and i runs 0 to 2.
        For i As Integer = 0 To DGV.RowCount - 2
            If DGV("Cln_Name", i).Value Is DBNull.Value OrElse DGV("Cln_Name", i).Value = "" Then MessageBox.Show(" وضعيت سطر شماره{ " & i + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Next

        Dim param As Integer = 2
        ' The placeholder row exists only while AllowUserToAddRows is True, so the loop bound is
        ' RowCount - 2 with it and RowCount - 1 without it.
        If DGV.AllowUserToAddRows = True Then param = 2 Else param = 1
        For i As Integer = 0 To DGV.RowCount - param
            Dim cnt As Long = 0
            ' Each row is compared with every row, itself included, so cnt is always at least 1
            ' and only a value above 1 means another row has the same item id.
            For z As Integer = 0 To DGV.RowCount - param
                If DGV("Cln_Idkala", i).Value = DGV("Cln_Idkala", z).Value Then
                    cnt = cnt + 1
                End If
            Next
            If cnt > 1 Then MessageBox.Show("کالای سطر شماره" & i + 1 & " تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Next

        ext = True
        ' EDIT 0 inserts new rows and EDIT 1 edits existing ones; any other value saves nothing
        ' but still refreshes and closes the form.
        If EDIT = 0 Then
            If SaveCost() = False Then
                Exit Sub
            End If
        ElseIf EDIT = 1 Then
            If EditCost() = False Then
                Exit Sub
            End If

        End If

        RefreshBank() : Me.Close()
    End Sub
    ''' <summary>
    ''' Inserts only the grid items that are not yet in Define_CostKalaDarsad, inside a committable
    ''' transaction; it commits and returns True on success, and rolls back, reports the error and
    ''' returns False on any exception.
    ''' </summary>
    Private Function SaveCost() As Boolean
        Dim ts As New Transactions.CommittableTransaction()

        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' Enlisting ties every command run on this connection to ts, so all insert batches
            ' commit or roll back together.
            ConectionBank.EnlistTransaction(ts)
            Dim DT As New DataTable
            ' Loads the item ids already stored, so items that already have a row are skipped
            ' rather than inserted again.
            Using cmd As New SqlCommand("SELECT IdKala FROM Define_CostKalaDarsad", ConectionBank)
                DT.Load(cmd.ExecuteReader)
            End Using
            Dim strValues As String = ""
            Dim cnt As Long = 998
            Dim descParams As New List(Of SqlParameter)
            For m As Integer = 0 To DGV.RowCount - 2
                ' An empty view means the item is new; anything else leaves the row untouched.
                DT.DefaultView.RowFilter = "IdKala=" & CLng(DGV("Cln_Idkala", m).Value)
                If DT.DefaultView.Count <= 0 Then
                    ' Numbers are written into the SQL text with InvariantCulture so the decimal
                    ' separator is always a dot whatever the user's locale; a null packaging cost
                    ' becomes 0. The free-text description is not written into the text but goes
                    ' in as the parameter @Desc plus the row index.
                    strValues = strValues & ",(" & CLng(DGV("Cln_Idkala", m).Value) & "," & CDbl(DGV("Cln_Buy_Bazar", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("ClnDarsad1", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_Cost", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("ClnDarsad2", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_BCost", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("ClnDarsad3", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_EndCost", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Clndarsad4", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_CostLevel_4", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("ClnDarsad5", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_CostLevel_5", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_Buy", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",@Desc" & m & "," & If(DGV("Cln_PackagingCost", m).Value Is DBNull.Value, 0.0, CDbl(DGV("Cln_PackagingCost", m).Value)).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(DGV("Cln_CostFinal", m).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    descParams.Add(New SqlParameter("@Desc" & m, DGV("ClnCostDesc", m).Value & ""))

                    ' Adding the id to DT makes a later grid row with the same id look stored
                    ' already, so it is skipped.
                    Dim nr As DataRow = DT.NewRow
                    nr("IdKala") = CLng(DGV("Cln_Idkala", m).Value)
                    DT.Rows.Add(nr)
                    ' Flushing when m passes cnt keeps one INSERT to at most 1000 value rows,
                    ' which is SQL Server's limit for a VALUES list. The first flush comes at m =
                    ' 999 and covers grid rows 0 to 999; cnt then becomes 1997, so the next flush
                    ' covers rows 1000 to 1998.
                    If m > cnt Then
                        ' Substring(1) removes the leading comma that each appended tuple brings.
                        Using cmdd As New SqlCommand("INSERT INTO Define_CostKalaDarsad(IdKala,CostBazar,Darsad1,CostSmalKala,Darsad2,CostBigKala,Darsad3,EndCost,Darsad4,CostLevel_4,Darsad5,CostLevel_5,CostBuy,CostDesc,packagingcost,costfinal) VALUES " & strValues.Substring(1), ConectionBank)
                            cmdd.Parameters.AddRange(descParams.ToArray())
                            cmdd.ExecuteNonQuery()
                            cmdd.Parameters.Clear()
                        End Using
                        descParams.Clear()
                        strValues = ""
                        cnt = cnt + 999
                    End If
                Else
                End If
            Next

            ' Sends whatever is left after the last full batch; when every item already existed,
            ' strValues is empty and no insert runs.
            If strValues.Length > 0 Then
                Using cmdd As New SqlCommand("INSERT INTO Define_CostKalaDarsad(IdKala,CostBazar,Darsad1,CostSmalKala,Darsad2,CostBigKala,Darsad3,EndCost,Darsad4,CostLevel_4,Darsad5,CostLevel_5,CostBuy,CostDesc,packagingcost,costfinal) VALUES " & strValues.Substring(1), ConectionBank)
                    cmdd.Parameters.AddRange(descParams.ToArray())
                    cmdd.ExecuteNonQuery()
                    cmdd.Parameters.Clear()
                End Using
                descParams.Clear()
                strValues = ""
            End If

            ts.Commit() : ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ts.Rollback() : ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "SaveCost()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds DGV through bsK to a dsK table named Define_CostKalaDarsad. The query filters on kala
    ''' id -1, so the result gives the column layout and only rows whose item id is -1.
    ''' </summary>
    Private Sub Fill_DataTable()
        Try
            DGV.DataSource = Nothing
            dsK.Clear()

            strK = "SELECT Define_Kala.Ex_Date as Manualid , Define_Kala.Nam , Define_CostKalaDarsad.IdKala , 0 AS CostBuy , CAST(Define_CostKalaDarsad.CostBazar AS bigint ) AS CostBazar , Darsad1 , CAST(CostSmalKala AS bigint) AS CostSmalKala , Darsad2 , CAST(CostBigKala AS bigint) AS CostBigKala , Darsad3 , CAST(EndCost AS bigint) AS EndCost , Darsad4 , CAST(CostLevel_4 AS bigint) AS CostLevel_4 , Darsad5 , CAST(CostLevel_5 AS bigint) AS CostLevel_5 , isnull( Define_CostKalaDarsad.costDesc,'') As costDesc , Define_kala.IdCodeOne , Define_kala.IdCodeTwo ,CAST(costfinal AS bigint) AS costfinal,CAST(PackagingCost AS bigint) AS PackagingCost FROM Define_CostKalaDarsad INNER JOIN Define_kala ON Define_kala.id=Define_CostKalaDarsad.idkala WHERE Define_kala.id=-1 ORDER BY Nam"
            ' Disposes any adapter from an earlier call before replacing it.
            If dtaK IsNot Nothing Then
                dtaK.Dispose()
            End If
            dtaK = New SqlDataAdapter(strK, DataSource)
            dtaK.Fill(dsK, "Define_CostKalaDarsad")
            DGV.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "Define_CostKalaDarsad"
            DGV.DataSource = bsK
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCostKalaDarsad", "fill_dgv")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Clears DtKala's rows on every call but adds the columns only once; the presence of Manualid
    ''' is taken to mean the column set already exists. Fill_Dgv depends on these column names and
    ''' types.
    ''' </summary>
    Private Sub setDtKalaColumns()
        Try
            DtKala.Clear()
            If DtKala.Columns.Contains("Manualid") = False Then
                DtKala.Columns.Add("Nam")
                DtKala.Columns.Add("EndFe", GetType(Long))
                DtKala.Columns.Add("costBuy", GetType(Long))
                DtKala.Columns.Add("CostDesc")
                DtKala.Columns.Add("CostBazar", GetType(Long))
                DtKala.Columns.Add("Darsad1")
                DtKala.Columns.Add("Darsad2")
                DtKala.Columns.Add("Darsad3")
                DtKala.Columns.Add("Darsad4")
                DtKala.Columns.Add("Darsad5")
                DtKala.Columns.Add("CostSmalKala", GetType(Long))
                DtKala.Columns.Add("CostBigKala", GetType(Long))
                DtKala.Columns.Add("EndCost", GetType(Long))
                DtKala.Columns.Add("CostLevel_4", GetType(Long))
                DtKala.Columns.Add("CostLevel_5", GetType(Long))
                DtKala.Columns.Add("IdKala")
                DtKala.Columns.Add("NamOne")
                DtKala.Columns.Add("Namtwo")
                DtKala.Columns.Add("IdCodeOne")
                DtKala.Columns.Add("IdCodeTwo")
                DtKala.Columns.Add("Id")
                DtKala.Columns.Add("Manualid")
                DtKala.Columns.Add("PackagingCost", GetType(Long))
                DtKala.Columns.Add("CostFinal", GetType(Long))
                DtKala.Columns.Add("IdSabad")
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_CostKala", "setDtKalaColumns")
        End Try
    End Sub

    ''' <summary>
    ''' Loads every saved cost row into DtKala and binds DtKala's default view to DGV. If the query
    ''' returns no rows, the form closes.
    ''' </summary>
    Private Sub Fill_Dgv()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            DGV.Rows.Clear()
            Dim dr_kala As SqlDataReader = Nothing
            ' When CostBuy is null, the query falls back to fe from the newest KalaFactorBuy row
            ' for that item on an active invoice with Stat = 0, or 0 if there is none. IdSabad
            ' joins the item's basket ids and wraps them in commas: baskets 3 and 7 give ",3,7,",
            ' and no basket gives an empty string.
            Using cmd As New SqlCommand("SELECT Define_CostKalaDarsad.id ,AllKalaAnbar2.Ex_Date AS Manualid ,AllKalaAnbar2.Nam ,Define_CostKalaDarsad.IdKala ,( CASE WHEN Define_CostKalaDarsad.CostBuy IS NULL THEN CAST(( ISNULL(( SELECT ISNULL(fe, 0) FROM kalafactorbuy WHERE id IN ( SELECT MAX(ID) FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor AND ListFactorBuy.Activ = 1 AND Stat = 0 AND KalaFactorBuy.IdKala = Define_CostKalaDarsad.IdKala ) ), 0) ) AS bigint) ELSE CAST((ISNULL(Define_CostKalaDarsad.CostBuy, 0)) AS bigint) END ) AS CostBuy ,ISNULL(Define_CostKalaDarsad.CostDesc, '') AS CostDesc ,isnull(PackagingCost,0) AS PackagingCost ,isnull(CostBazar,0) AS CostBazar ,isnull(CostFinal,0) AS CostFinal ,Darsad1 ,Darsad2 ,Darsad3 ,Darsad4 ,Darsad5 ,isnull(CostSmalKala,0) AS CostSmalKala ,isnull(CostBigKala,0) AS CostBigKala ,isnull(EndCost,0) AS EndCost ,isnull(CostLevel_4,0) AS CostLevel_4 ,isnull(CostLevel_5,0) AS CostLevel_5 ,AllKalaAnbar2.IdCodeOne ,AllKalaAnbar2.IdCodeTwo ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,IdSabad = Isnull(',' + ( SELECT STUFF(( SELECT ',' + Cast(IdSabad AS NVARCHAR) FROM DefineSabadKalaR WHERE DefineSabadKalaR.IdKala IN (AllKalaAnbar2.Id) FOR XML PATH('') ), 1, 1, '') ) + ',', '') FROM Define_CostKalaDarsad INNER JOIN Define_kala AllKalaAnbar2 ON AllKalaAnbar2.id = Define_CostKalaDarsad.idkala INNER JOIN Define_OneGroup ON Define_OneGroup.Id = AllKalaAnbar2.IdCodeOne INNER JOIN Define_TwoGroup ON Define_TwoGroup.Id = AllKalaAnbar2.IdCodeTwo ORDER BY Nam", ConectionBank)
                dr_kala = cmd.ExecuteReader
            End Using
            If dr_kala.HasRows Then
                ' Empties TmpArray so it holds only the ids from this load.
                ReDim TmpArray(-1)
                Dim dr As DataRow
                DGV.Rows.Clear()
                ' The placeholder row is turned off while rows are added and turned back on once
                ' the grid is bound.
                DGV.AllowUserToAddRows = False
                While dr_kala.Read
                    dr = DtKala.NewRow

                    dr("Nam") = dr_kala("Nam")
                    dr("Manualid") = dr_kala("Manualid")
                    dr("IdKala") = dr_kala("IdKala")
                    dr("NamOne") = dr_kala("NamOne")
                    dr("Namtwo") = dr_kala("Namtwo")
                    dr("IdCodeOne") = dr_kala("IdCodeOne")
                    dr("IdCodeTwo") = dr_kala("IdCodeTwo")
                    dr("Id") = dr_kala("Id")
                    dr("EndFe") = 0
                    dr("costBuy") = CLng(IIf(dr_kala("costBuy") IsNot DBNull.Value, dr_kala("costBuy"), 0))

                    dr("CostDesc") = dr_kala("CostDesc")
                    dr("PackagingCost") = CLng(IIf(dr_kala("PackagingCost") > 0, dr_kala("PackagingCost"), 0))
                    dr("CostBazar") = CLng(dr_kala("CostBazar"))
                    ' A stored CostFinal above 0 is kept; otherwise it is the sum of the positive
                    ' PackagingCost and CostBazar. For example, 0, 500 and 12000 give 12500.
                    dr("CostFinal") = CLng(IIf(dr_kala("CostFinal") > 0, dr_kala("CostFinal"), IIf(dr_kala("PackagingCost") > 0, dr_kala("PackagingCost"), 0) + IIf(dr_kala("CostBazar") > 0, dr_kala("CostBazar"), 0)))
                    dr("Darsad1") = IIf(dr_kala("Darsad1") > 0, dr_kala("Darsad1"), 0)
                    dr("Darsad2") = IIf(dr_kala("Darsad2") > 0, dr_kala("Darsad2"), 0)
                    dr("Darsad3") = IIf(dr_kala("Darsad3") > 0, dr_kala("Darsad3"), 0)
                    dr("Darsad4") = IIf(dr_kala("Darsad4") > 0, dr_kala("Darsad4"), 0)
                    dr("Darsad5") = IIf(dr_kala("Darsad5") > 0, dr_kala("Darsad5"), 0)
                    dr("CostSmalKala") = CLng(dr_kala("CostSmalKala"))
                    dr("CostBigKala") = CLng(dr_kala("CostBigKala"))
                    dr("EndCost") = CLng(dr_kala("EndCost"))
                    dr("CostLevel_4") = CLng(dr_kala("CostLevel_4"))
                    dr("CostLevel_5") = CLng(dr_kala("CostLevel_5"))
                    dr("IdSabad") = dr_kala("IdSabad")
                    DtKala.Rows.Add(dr)
                    ' Extends TmpArray by one element, keeping its contents, so its length stays
                    ' equal to the number of rows read and its last slot receives this row's Id.
                    ReDim Preserve TmpArray(TmpArray.Length)
                    TmpArray(TmpArray.Length - 1).Id = dr_kala("Id")
                End While
                ' Clearing RowFilter makes sure the grid starts unfiltered, whatever filter a
                ' previous search left on the shared view.
                dv = DtKala.DefaultView
                dv.RowFilter = ""
                DGV.DataSource = dv
                DGV.AllowUserToAddRows = True

            Else
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Me.Close()
            End If

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCostKalaDarsad", "fill_dgv")
            Me.Close()
        End Try
    End Sub

End Class
