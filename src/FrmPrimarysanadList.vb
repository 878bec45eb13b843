' Builds a combined list of definition records from several tables, shows it in a grid, and can
' narrow it by date. FillDGV takes the UNION query from SetQuery, runs it on the shared
' ConectionBank connection, loads the rows into the form-level DataTable and binds the grid
' through a DataView. FilterDGV works on that same view through its RowFilter, so it depends on
' FillDGV having set dv first.
Imports System.Data.SqlClient
Public Class FrmPrimarysanadList
    Dim ds As New DataTable
    Dim dv As New DataView

    Private Sub FillDGV()
        Try
            ' Clearing first keeps a repeated load from adding rows on top of the previous result.
            ds.Clear()
            Dim Query As String = SetQuery()
            ' An empty query only comes from the SetQuery error path, and in that case the grid is
            ' unbound.
            If Query = "" Then
                DGVPrimaryList.DataSource = Nothing
                Exit Sub
            End If

            ' The connection is opened only when needed and is closed again on both the success
            ' and error paths.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using MyComend As New SqlClient.SqlCommand(Query, ConectionBank)
                MyComend.CommandTimeout = 0
                ds.Load(MyComend.ExecuteReader)
                Application.DoEvents()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            DGVPrimaryList.AutoGenerateColumns = False
            ' dv is replaced by the freshly loaded table's view, so any earlier RowFilter is
            ' dropped.
            dv = ds.DefaultView
            DGVPrimaryList.DataSource = dv
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "ManageFactor", "GetFactor")
        End Try
    End Sub

    Private Sub FilterDGV()
        Dim k, m As String
        k = "" : m = ""

        Dim TimeFilter As String = ""

        '--------------------فیلتر تاریخ-------------
        If ChkTime.Checked Then

            ' Each of the four from/to checkbox combinations builds a different range, and the
            ' dates are compared as text.
            If ChkAzDate.Checked And ChkTaDate.Checked Then 'تاریخ
                TimeFilter = "(D_date>='" & FarsiDate1.ThisText & "' AND D_date<='" & FarsiDate2.ThisText & "')"
            ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                TimeFilter = "( D_date<='" & FarsiDate2.ThisText & "')"
            ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                TimeFilter = "(D_date>='" & FarsiDate1.ThisText & "' )"
            ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = False Then
                TimeFilter = " "
            End If
        End If
        ' Trim turns the single-space case into an empty filter that shows every row, and an
        ' unchecked ChkTime does the same.
        dv.RowFilter = TimeFilter.Trim()
    End Sub

    Private Function SetQuery() As String
        Try
            ' Each branch returns the same four columns (Nam, Refrence, D_date and a fixed Part
            ' label), so the UNION lines up; the last two branches do not exclude rows with a null
            ' refrence.
            Dim Str As String = "select (n_bank+' _ ' + shobeh + ' _ ' + nam) as Nam,Refrence,D_date,N'تعریف بانک' as Part from define_bank where refrence is not null " & _
                                "UNION ALL select Nam,Refrence,D_date,N'تعریف صندوق' as Part from Define_Box where refrence is not null " & _
                                "UNION ALL select Nam,refrence,d_dat,N'تعریف طرف حساب' as Part from Define_People where refrence is not null " & _
                                "Union All select nam,refrence,D_date,N'تعریف و موجودی اولیه کالا' as Part from define_kala inner join Define_PrimaryKala on Define_PrimaryKala.IdKala=Define_Kala.Id where refrence is not null " & _
                                "UNION ALL select Nam,refrence,d_date,N'تعریف اموال' as Part from define_amval " & _
                                "UNION ALL select nam,refrence,d_date,N'تعریف سرمایه' as Part from define_sarmayeh"
            Return Str
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "ManageFactor", "SetQuery")
            Me.Close()
            Return ""
        End Try
    End Function

    Private Sub FrmPrimarysanadList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillDGV()
        DGVPrimaryList.Columns.Item("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGVPrimaryList.Columns.Item("Cln_Part").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Each combo is filled after the ones it takes as arguments, going from group to kol to
        ' moein to tafsil.
        Get_Group_s(CmbGroup)
        Get_Kol_s(CmbKol, CmbGroup)
        Get_moein_s(CmbMoein, CmbKol, CmbGroup)
        Get_Tafsil_s(CmbTafsil, CmbMoein, CmbKol, CmbGroup)

    End Sub


End Class
