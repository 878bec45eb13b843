Imports System.Data.SqlClient

''' <summary>
''' Lists the invoices sent from the mobile apps (Mobile_ListFactorSell): the visitors' invoices,
''' or with isAppFactor the customers' own (those sent without a visitor device, IMEI empty). With
''' ChkLimit checked only the ones not yet turned into an invoice (Confirm = 0) are listed. The
''' rows of the chosen one show below it; Mobile_FrmFactor turns it into a sell invoice. The grid
''' columns follow FrmMobileManageFactorSetting.
''' </summary>
Public Class Mobile_ManageFactor

    Public isAppFactor As Boolean = False

    Private Sub Mobile_ManageFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillDGV()
    End Sub

    ''' <summary>The list query: app or visitor invoices, and with OnlyNew those with Confirm = 0.</summary>
    Public Shared Function ListQuery(ByVal AppFactor As Boolean, ByVal OnlyNew As Boolean) As String
        Return "SELECT * FROM Mobile_ListFactorSell WHERE " & If(AppFactor, "ISNULL(IMEI, '') = ''", "ISNULL(IMEI, '') <> ''") &
            If(OnlyNew, " AND ISNULL([Confirm], 0) = 0", "") & " ORDER BY IdFactor DESC"
    End Function

    Private Sub FillDGV()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(ListQuery(isAppFactor, ChkLimit.Checked), DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
            ApplySetting()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Mobile_ManageFactor", "FillDGV")
        End Try
    End Sub

    ''' <summary>Hides the columns the user turned off (ObjName is Chk + the column name).</summary>
    Private Sub ApplySetting()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT ObjName ,ObjValue FROM ManageFactorSetting WHERE FrmName = N'MobileManageFactor' AND ObjType = 'DataGridColumn' AND IdUser = @IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(Dt)
            End Using
            For Each R As DataRow In Dt.Rows
                Dim Cln As String = CStr(R("ObjName")).Substring(3)
                If DGV.Columns.Contains(Cln) Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Mobile_ManageFactor", "ApplySetting")
        End Try
    End Sub

    Private Function CurrentId() As Long
        If DGV.CurrentRow Is Nothing OrElse Not DGV.Columns.Contains("IdFactor") Then Return 0
        Return CLng(DGV("IdFactor", DGV.CurrentRow.Index).Value)
    End Function

    Private Sub DGV_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGV.SelectionChanged
        Try
            If CurrentId() = 0 Then Exit Sub
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT R.* ,Define_Kala.Nam FROM Mobile_KalaFactorSell AS R INNER JOIN Define_Kala ON Define_Kala.Id = R.IdKala WHERE R.IdFactor = @Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", CurrentId())
                Da.Fill(Dt)
            End Using
            DGVKala.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Mobile_ManageFactor", "ShowKala")
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click, ChkLimit.CheckedChanged
        If Me.Visible Then FillDGV()
    End Sub

    Private Sub BtnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConvert.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            Using F As New Mobile_FrmFactor
                F.LState.Text = "3"
                F.CmbFac.Text = F.CmbFac.Items(0)
                F.IdMobile = CurrentId()
                F.ShowDialog()
            End Using
            FillDGV()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Mobile_ManageFactor", "BtnConvert_Click")
        End Try
    End Sub

    Private Sub BtnSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSetting.Click
        Try
            Using F As New FrmMobileManageFactorSetting
                F.ShowDialog()
            End Using
            ApplySetting()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Mobile_ManageFactor", "BtnSetting_Click")
        End Try
    End Sub

End Class
