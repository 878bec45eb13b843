Imports System.Data.SqlClient
''' <summary>
''' Adds one visit path (EDIT = 0) or sets the picked rows strId (EDIT = 1, ids comma-separated) of tbl_PathVGroupP
''' for PathVGroupP: visitor, people group, province, city, region and date, which PathVGroupP joins to show them.
''' </summary>
Public Class AddEdit_PathVGroupP
    ''' <summary>0 adds a row, 1 edits the rows whose ids strId lists (e.g. "12,15"); the first fills the boxes.</summary>
    Public EDIT As Integer
    ''' <summary>
    ''' Save splits this on commas and trims each id. When it is empty, save inserts even if EDIT is
    ''' 1.
    ''' </summary>
    Public strId As String = ""

    ''' <summary>
    ''' Loads all five lists, then defaults the date. City and region queries use WHERE 1 = 0, so
    ''' they bind with the right columns but stay empty until a province is chosen. When editing,
    ''' the first listed row fills the boxes.
    ''' </summary>
    Private Sub AddEdit_PathVGroupP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FillCombo(CmbVisitor, "SELECT Id ,Nam FROM Define_Visitor WHERE Activ = 0 ORDER BY Nam")
            FillCombo(CmbGroup, "SELECT Id ,nam AS Nam FROM Define_Group_P ORDER BY nam")
            FillCombo(CmbOstan, "SELECT Code AS Id ,NamO AS Nam FROM Define_Ostan ORDER BY NamO")
            FillCombo(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE 1 = 0")
            FillCombo(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE 1 = 0")
            TxtD_Date.Text = GetDate(0)
            If EDIT = 1 And strId <> "" Then
                Using Da As New SqlDataAdapter("SELECT TOP 1 * FROM tbl_PathVGroupP WHERE Id = @Id", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@Id", strId.Split(","c)(0).Trim)
                    Dim Dt As New DataTable
                    Da.Fill(Dt)
                    If Dt.Rows.Count > 0 Then
                        Dim Rw As DataRow = Dt.Rows(0)
                        SelectValue(CmbVisitor, Rw("IdVisitor"))
                        SelectValue(CmbGroup, Rw("IdGroup"))
                        ' The order matters. Selecting the province refills the cities through
                        ' CmbOstan_SelectedIndexChanged, and only then can the city be found.
                        ' Selecting the city in turn refills the regions that CmbPart is matched
                        ' against.
                        SelectValue(CmbOstan, Rw("IdOstan"))
                        SelectValue(CmbCity, Rw("IdCity"))
                        SelectValue(CmbPart, Rw("IdPart"))
                        ' The stored date is shown as text, and a null date leaves the box empty.
                        TxtD_Date.Text = If(IsDBNull(Rw("D_Date")), "", Rw("D_Date").ToString)
                    End If
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_PathVGroupP", "AddEdit_PathVGroupP_Load")
        End Try
    End Sub

    ''' <summary>
    ''' DisplayMember and ValueMember are set before DataSource, so the list binds by Id and Nam
    ''' from the start. SelectedIndex -1 leaves nothing picked, and the save checks rely on that.
    ''' </summary>
    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Cmb.DisplayMember = "Nam"
        Cmb.ValueMember = "Id"
        Cmb.DataSource = Dt
        Cmb.SelectedIndex = -1
    End Sub

    ''' <summary>Selects the item whose Id equals Value, whatever the numeric type of either.</summary>
    Private Sub SelectValue(Cmb As ComboBox, Value As Object)
        ' If no item matches, the box stays unselected, and save then asks for that field.
        Cmb.SelectedIndex = -1
        If IsDBNull(Value) OrElse Value Is Nothing Then Exit Sub
        For I As Integer = 0 To Cmb.Items.Count - 1
            If CType(Cmb.Items(I), DataRowView)("Id").ToString = Value.ToString Then Cmb.SelectedIndex = I : Exit For
        Next
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Checks run in field order. The first empty field stops the save and gets the focus.
            If CmbVisitor.SelectedIndex < 0 Then
                MessageBox.Show("ویزیتور را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbVisitor.Focus()
                Exit Sub
            End If
            If CmbGroup.SelectedIndex < 0 Then
                MessageBox.Show("گروه طرف حساب را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbGroup.Focus()
                Exit Sub
            End If
            If CmbOstan.SelectedIndex < 0 Then
                MessageBox.Show("استان را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbOstan.Focus()
                Exit Sub
            End If
            If CmbCity.SelectedIndex < 0 Then
                MessageBox.Show("شهر را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbCity.Focus()
                Exit Sub
            End If
            If CmbPart.SelectedIndex < 0 Then
                MessageBox.Show("منطقه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbPart.Focus()
                Exit Sub
            End If
            If TxtD_Date.Text.Trim = "" Then
                MessageBox.Show("تاریخ را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtD_Date.Focus()
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("", ConectionBank)
                Cmd.Parameters.AddWithValue("@P0", If(CmbVisitor.SelectedValue Is Nothing, CObj(DBNull.Value), CmbVisitor.SelectedValue))
                Cmd.Parameters.AddWithValue("@P1", If(CmbGroup.SelectedValue Is Nothing, CObj(DBNull.Value), CmbGroup.SelectedValue))
                Cmd.Parameters.AddWithValue("@P2", If(CmbOstan.SelectedValue Is Nothing, CObj(DBNull.Value), CmbOstan.SelectedValue))
                Cmd.Parameters.AddWithValue("@P3", If(CmbCity.SelectedValue Is Nothing, CObj(DBNull.Value), CmbCity.SelectedValue))
                Cmd.Parameters.AddWithValue("@P4", If(CmbPart.SelectedValue Is Nothing, CObj(DBNull.Value), CmbPart.SelectedValue))
                Cmd.Parameters.AddWithValue("@P5", TxtD_Date.Text.Trim)
                If EDIT = 1 And strId <> "" Then
                    ' Each id becomes its own parameter, so none enters the SQL text.
                    Dim Ids() As String = strId.Split(","c)
                    Dim Names As New List(Of String)
                    For I As Integer = 0 To Ids.Length - 1
                        ' For example, "12, 15" gives @Id0 = "12" and @Id1 = "15", and the
                        ' statement becomes WHERE Id IN (@Id0,@Id1).
                        Names.Add("@Id" & I)
                        Cmd.Parameters.AddWithValue("@Id" & I, Ids(I).Trim)
                    Next
                    ' Every listed row gets the same visitor, group, place and date.
                    Cmd.CommandText = "UPDATE tbl_PathVGroupP SET [IdVisitor] = @P0 ,[IdGroup] = @P1 ,[IdOstan] = @P2 ,[IdCity] = @P3 ,[IdPart] = @P4 ,[D_Date] = @P5 WHERE Id IN (" & String.Join(",", Names) & ")"
                Else
                    Cmd.CommandText = "INSERT INTO tbl_PathVGroupP ([IdVisitor] ,[IdGroup] ,[IdOstan] ,[IdCity] ,[IdPart] ,[D_Date]) VALUES (@P0 ,@P1 ,@P2 ,@P3 ,@P4 ,@P5)"
                End If
                Cmd.ExecuteNonQuery()
            End Using
            ' The form closes only after the command succeeds. On an error it stays open.
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_PathVGroupP", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddEdit_PathVGroupP_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>The cities of the chosen province, then its regions, as FrmTransferPath fills them.</summary>
    Private Sub CmbOstan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOstan.SelectedIndexChanged
        ' Refilling the cities resets their selection to -1, and that in turn refills the regions
        ' for no city.
        FillRegion(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE IdOstan = @IdOstan ORDER BY NamCI")
    End Sub

    Private Sub CmbCity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCity.SelectedIndexChanged
        FillRegion(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE IdOstan = @IdOstan AND IdCity = @IdCity ORDER BY NamP")
    End Sub

    ''' <summary>
    ''' Only DataSource is replaced here. DisplayMember and ValueMember stay as FillCombo set them,
    ''' so these queries must keep the Id and Nam column names.
    ''' </summary>
    Private Sub FillRegion(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                ' While a list is being bound, SelectedValue can be nothing or the whole
                ' DataRowView rather than an id. In those cases 0 is sent in its place.
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", If(CmbOstan.SelectedValue Is Nothing OrElse TypeOf CmbOstan.SelectedValue Is DataRowView, CObj(0), CmbOstan.SelectedValue))
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", If(CmbCity.SelectedValue Is Nothing OrElse TypeOf CmbCity.SelectedValue Is DataRowView, CObj(0), CmbCity.SelectedValue))
                Da.Fill(Dt)
            End Using
            Cmb.DataSource = Dt
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_PathVGroupP", "FillRegion")
        End Try
    End Sub
End Class
