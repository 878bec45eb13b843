Imports System.Data.SqlClient
''' <summary>
''' Links a goods basket (Define_Sabad) to the cities (Define_City) it is limited to, in Define_SabadRCity, for FrmDefineSabadRCity.
''' </summary>
Public Class FrmAdd_EditSabadRCity
    ''' <summary>0 (add): a basket without links is chosen; 1 (edit): the caller's basket is fixed and its links are shown ticked.</summary>
    Public EDIT As Integer

    Private Sub FrmAdd_EditSabadRCity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtH As New DataTable
            Using Da As New SqlDataAdapter("SELECT IdSabad AS Id ,SabadName AS Nam FROM Define_Sabad ORDER BY SabadName", DataSource)
                Da.Fill(DtH)
            End Using
            CmbHead.DisplayMember = "Nam"
            CmbHead.ValueMember = "Id"
            CmbHead.DataSource = DtH
            CmbHead.SelectedIndex = -1
            Dim DtI As New DataTable
            Using Da As New SqlDataAdapter("SELECT Define_City.Code AS Id ,Define_Ostan.NamO + ' / ' + Define_City.NamCI AS Nam FROM Define_City INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_Ostan.NamO ,Define_City.NamCI", DataSource)
                Da.Fill(DtI)
            End Using
            DtI.Columns.Add("Sel", GetType(Boolean))
            For Each R As DataRow In DtI.Rows
                R("Sel") = False
            Next
            DGV.AutoGenerateColumns = False
            DGV.DataSource = DtI
            If EDIT = 1 Then
                ' The basket comes from the caller: FrmDefineSabadRCity puts its name in Tmp_OneGroup.
                Dim IdHead As Object = If(CType(CmbHead.DataSource, DataTable).Select("Nam = '" & Tmp_OneGroup.Replace("'", "''") & "'").FirstOrDefault()?("Id"), Nothing)
                If IdHead IsNot Nothing Then CmbHead.SelectedValue = IdHead
                CmbHead.Enabled = False
                Using Da As New SqlDataAdapter("SELECT Idcity FROM Define_SabadRCity WHERE IdSabad = @IdHead", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdHead", If(IdHead, 0))
                    Dim DtL As New DataTable
                    Da.Fill(DtL)
                    For Each L As DataRow In DtL.Rows
                        For Each R As DataRow In DtI.Rows
                            If R("Id").ToString = L(0).ToString Then R("Sel") = True
                        Next
                    Next
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditSabadRCity", "FrmAdd_EditSabadRCity_Load")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            Dim S As String = TxtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            CType(DGV.DataSource, DataTable).DefaultView.RowFilter = If(S = "", "", "Nam LIKE '%" & S & "%'")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For I As Integer = 0 To DGV.RowCount - 1
            DGV("Cln_Select", I).Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' Replaces the links of the basket with the ticked rows in one transaction: its rows in Define_SabadRCity are
    ''' deleted and one row is added per ticked item. In add mode a basket that already has links is refused.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            DGV.EndEdit()
            If CmbHead.SelectedIndex < 0 Then
                MessageBox.Show("سبد کالا را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Ids As New List(Of Object)
            For Each R As DataRow In CType(DGV.DataSource, DataTable).Rows
                If CBool(R("Sel")) Then Ids.Add(R("Id"))
            Next
            If Ids.Count = 0 Then
                MessageBox.Show("هیچ موردی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If EDIT = 0 Then
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM Define_SabadRCity WHERE IdSabad = @IdHead", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این سبد کالا قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            Tran = ConectionBank.BeginTransaction()
            Using Cmd As New SqlCommand("DELETE FROM Define_SabadRCity WHERE IdSabad = @IdHead", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                Cmd.ExecuteNonQuery()
            End Using
            For Each Id As Object In Ids
                Using Cmd As New SqlCommand("INSERT INTO Define_SabadRCity (IdSabad ,Idcity) VALUES (@IdHead ,@IdItem)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    Cmd.Parameters.AddWithValue("@IdItem", Id)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAdd_EditSabadRCity", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAdd_EditSabadRCity_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
