' Shows CRM follow-ups in three lists, split by how each activity's next-follow window relates to
' the current date: overdue in DataGridView1, current in DataGridView2 and upcoming in
' DataGridView3. On load the form binds the lookup combos, disables every limit control and runs
' the three list queries. Clicking a row in a list runs a detail query for that follow-up and
' fills DataGridView4, 5 or 6 with its activities. Every query returns all users' rows when
' Id_User is 1 and only that user's rows otherwise. Each load builds a fresh adapter and DataSet,
' binds its grid to the table's default view, and keeps that view in a form-level GetDV field.
Partial Public Class FrmManageFollowing_CRM
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn42 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdFirstFollw2 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShowDetail As DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn49 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn50 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn51 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn52 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn68 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn69 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn70 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn71 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn72 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn73 As DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdFirstFollw3 As DataGridViewTextBoxColumn
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Lists every activity recorded under the follow-up whose id is passed, newest D_DateFollw
    ''' first, joining Define_User, Define_OlaviatCrm, Define_ShivePeygiriCrm and StateFollowUp_Crm
    ''' so their names show beside the ids. All four joins are inner joins, so an activity with no
    ''' matching row in any one of those tables is left out. Load_Data_TodayDetail and
    ''' Load_Data_NextDetail run the same query and differ only in the grid and the view field they
    ''' fill.
    ''' </summary>
    Private Sub Load_Data_PreDetail(ByVal id As Long)
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        ' With Id_User equal to 1 the user filter is not appended, so every user's activities for
        ' the follow-up come back; for any other Id_User only that user's activities are listed.
        sql = "select FollowingActivity_Crm.id,IdFirstFollw,Define_OlaviatCrm.Nam AS OlaviatNam,Define_ShivePeygiriCrm.Nam as ShivePeygiriNam,IdOlaviat,IdTypeFollow,D_DateFollw,WorkedInThisFollow,StateFollowUp_Crm.StateNam,ItemsMustWorkInNextFollow,FollowingActivity_Crm.[Desc],Iduser,Idvisitor,IdStateFollow,Define_User.Nam as userNam from FollowingActivity_Crm inner join Define_User on Define_User.Id=FollowingActivity_Crm.Iduser inner join Define_OlaviatCrm on Define_OlaviatCrm.id=FollowingActivity_Crm.IdOlaviat inner join Define_ShivePeygiriCrm on Define_ShivePeygiriCrm.Id=FollowingActivity_Crm.IdTypeFollow inner join StateFollowUp_Crm on StateFollowUp_Crm.Id=FollowingActivity_Crm.IdStateFollow where IdFirstFollw =@id" & If(Id_User = 1, "", " and IdUser=@IdUser") & " order by  D_DateFollw  desc"
        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        adp.SelectCommand.Parameters.AddWithValue("@id", id)
        ' @IdUser is added on every call; when the query text carries no IdUser filter the
        ' parameter is simply not referenced.
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        ' Column generation is turned off so the grid shows only its designed columns, filled from
        ' the result fields named in their DataPropertyName, instead of gaining a column for every
        ' selected field.
        DataGridView4.AutoGenerateColumns = False
        ' A new DataSet is built on every call, so the previously clicked follow-up's rows are
        ' dropped; the view kept in GetDVpreDetail is replaced on each click and is the object the
        ' grid is bound to.
        GetDVpreDetail = ds.Tables("NoSell").DefaultView
        DataGridView4.DataSource = GetDVpreDetail
    End Sub
    ''' <summary>
    ''' Same query and binding as Load_Data_PreDetail, feeding DataGridView5 and GetDVTodayDetail
    ''' for the current list.
    ''' </summary>
    Private Sub Load_Data_TodayDetail(ByVal id As Long)
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        sql = "select FollowingActivity_Crm.id,IdFirstFollw,Define_OlaviatCrm.Nam AS OlaviatNam,Define_ShivePeygiriCrm.Nam as ShivePeygiriNam,IdOlaviat,IdTypeFollow,D_DateFollw,WorkedInThisFollow,StateFollowUp_Crm.StateNam,ItemsMustWorkInNextFollow,FollowingActivity_Crm.[Desc],Iduser,Idvisitor,IdStateFollow,Define_User.Nam as userNam from FollowingActivity_Crm inner join Define_User on Define_User.Id=FollowingActivity_Crm.Iduser inner join Define_OlaviatCrm on Define_OlaviatCrm.id=FollowingActivity_Crm.IdOlaviat inner join Define_ShivePeygiriCrm on Define_ShivePeygiriCrm.Id=FollowingActivity_Crm.IdTypeFollow inner join StateFollowUp_Crm on StateFollowUp_Crm.Id=FollowingActivity_Crm.IdStateFollow where IdFirstFollw =@id" & If(Id_User = 1, "", " and IdUser=@IdUser") & " order by  D_DateFollw  desc"
        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        adp.SelectCommand.Parameters.AddWithValue("@id", id)
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        DataGridView5.AutoGenerateColumns = False
        GetDVTodayDetail = ds.Tables("NoSell").DefaultView
        DataGridView5.DataSource = GetDVTodayDetail
    End Sub
    ''' <summary>
    ''' Same query and binding as Load_Data_PreDetail, feeding DataGridView6 and GetDVNextDetail for
    ''' the upcoming list.
    ''' </summary>
    Private Sub Load_Data_NextDetail(ByVal id As Long)
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        sql = "select FollowingActivity_Crm.id,IdFirstFollw,Define_OlaviatCrm.Nam AS OlaviatNam,Define_ShivePeygiriCrm.Nam as ShivePeygiriNam,IdOlaviat,IdTypeFollow,D_DateFollw,WorkedInThisFollow,StateFollowUp_Crm.StateNam,ItemsMustWorkInNextFollow,FollowingActivity_Crm.[Desc],Iduser,Idvisitor,IdStateFollow,Define_User.Nam as userNam from FollowingActivity_Crm inner join Define_User on Define_User.Id=FollowingActivity_Crm.Iduser inner join Define_OlaviatCrm on Define_OlaviatCrm.id=FollowingActivity_Crm.IdOlaviat inner join Define_ShivePeygiriCrm on Define_ShivePeygiriCrm.Id=FollowingActivity_Crm.IdTypeFollow inner join StateFollowUp_Crm on StateFollowUp_Crm.Id=FollowingActivity_Crm.IdStateFollow where IdFirstFollw =@id" & If(Id_User = 1, "", " and IdUser=@IdUser") & " order by  D_DateFollw  desc"
        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        adp.SelectCommand.Parameters.AddWithValue("@id", id)
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        DataGridView6.AutoGenerateColumns = False
        GetDVNextDetail = ds.Tables("NoSell").DefaultView
        DataGridView6.DataSource = GetDVNextDetail
    End Sub


    ''' <summary>
    ''' Overdue list: an activity qualifies when its D_Date_EndNextFollow is strictly before today.
    ''' With today as day 10, a window ending on day 9 lands here, while one ending on day 10 stays
    ''' in the current list.
    ''' </summary>
    Private Sub Load_Data_Pre()
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        ' The date test is applied to each activity before grouping, so the two maxima cover only
        ' the activities that passed it, and a follow-up holding both old and future activities
        ' can show in more than one list. Rows are grouped per follow-up and per activity user, so
        ' a follow-up worked by two users gives two rows.
        sql = "SELECT FirstFollow_Crm.id AS Id,IdPeople,FollowingActivity_Crm.IdUser,max(D_Date_StartNextFollow) as D_Date_StartNextFollow,D_datesave,max(D_Date_EndNextFollow) as D_Date_EndNextFollow,Define_People.Nam as peopleNam,Define_User.Nam as Usernam" & " " &
"FROM FirstFollow_Crm INNER JOIN FollowingActivity_Crm ON FollowingActivity_Crm.IdFirstFollw = FirstFollow_Crm.id INNER JOIN Define_People ON Define_People.ID = FirstFollow_Crm.idpeople INNER JOIN define_user ON define_user.Id = FollowingActivity_Crm.iduser where @Today>D_Date_EndNextFollow " & If(Id_User = 1, "", " and FollowingActivity_Crm.IdUser=@IdUser") & " group by FirstFollow_Crm.id,IdPeople,Define_People.Nam ,D_datesave,FollowingActivity_Crm.IdUser,Define_User.Nam "

        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        ' GetDate(0) supplies the value compared with the date columns; the same call feeds the
        ' "today" of all three list queries.
        adp.SelectCommand.Parameters.AddWithValue("@Today", GetDate(0))
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        DataGridView1.AutoGenerateColumns = False
        GetDVpre = ds.Tables("NoSell").DefaultView
        DataGridView1.DataSource = GetDVpre
    End Sub
    ''' <summary>
    ''' Current list: an activity qualifies when today lies inside its window, both ends included.
    ''' With today as day 10, windows of day 8 to 12 or day 10 to 10 qualify; day 11 to 12 goes to
    ''' the upcoming list and day 8 to 9 to the overdue list.
    ''' </summary>
    Private Sub Load_Data_Today()
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        sql = "SELECT FirstFollow_Crm.id AS Id,IdPeople,FollowingActivity_Crm.IdUser,max(D_Date_StartNextFollow) as D_Date_StartNextFollow,D_datesave,max(D_Date_EndNextFollow) as D_Date_EndNextFollow,Define_People.Nam as peopleNam,Define_User.Nam as Usernam" & " " &
"FROM FirstFollow_Crm INNER JOIN FollowingActivity_Crm ON FollowingActivity_Crm.IdFirstFollw = FirstFollow_Crm.id INNER JOIN Define_People ON Define_People.ID = FirstFollow_Crm.idpeople INNER JOIN define_user ON define_user.Id = FollowingActivity_Crm.iduser where @Today1>=D_Date_StartNextFollow and @Today2<=D_Date_EndNextFollow " & If(Id_User = 1, "", " and FollowingActivity_Crm.IdUser=@IdUser") & " group by FirstFollow_Crm.id,IdPeople,Define_People.Nam ,D_datesave,FollowingActivity_Crm.IdUser,Define_User.Nam "

        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        ' @Today1 and @Today2 hold the same value, one for each end of the window test.
        adp.SelectCommand.Parameters.AddWithValue("@Today1", GetDate(0))
        adp.SelectCommand.Parameters.AddWithValue("@Today2", GetDate(0))
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        DataGridView2.AutoGenerateColumns = False
        GetDVToday = ds.Tables("NoSell").DefaultView
        DataGridView2.DataSource = GetDVToday
    End Sub
    ''' <summary>
    ''' Upcoming list: an activity qualifies only when its window starts strictly after today, so a
    ''' window starting today stays in the current list.
    ''' </summary>
    Private Sub Load_Data_Next()
        Dim sql As String = ""
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        ' Usernam here comes from the activity's user, as in the overdue and current lists, and
        ' matches the user used for filtering and grouping.
        sql = "SELECT FirstFollow_Crm.id AS Id,IdPeople,FollowingActivity_Crm.IdUser,max(D_Date_StartNextFollow) as D_Date_StartNextFollow,D_datesave,max(D_Date_EndNextFollow) as D_Date_EndNextFollow,Define_People.Nam as peopleNam,Define_User.Nam as Usernam" & " " &
"FROM FirstFollow_Crm INNER JOIN FollowingActivity_Crm ON FollowingActivity_Crm.IdFirstFollw = FirstFollow_Crm.id INNER JOIN Define_People ON Define_People.ID = FirstFollow_Crm.idpeople INNER JOIN define_user ON define_user.Id = FollowingActivity_Crm.iduser where @Today<D_Date_StartNextFollow " & If(Id_User = 1, "", " and FollowingActivity_Crm.IdUser=@IdUser") & " group by FirstFollow_Crm.id,IdPeople,Define_People.Nam ,D_datesave,FollowingActivity_Crm.IdUser,Define_User.Nam "

        adp = New SqlClient.SqlDataAdapter(sql, DataSource)
        adp.SelectCommand.Parameters.AddWithValue("@Today", GetDate(0))
        adp.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
        adp.Fill(ds, "NoSell")
        DataGridView3.AutoGenerateColumns = False
        GetDVNext = ds.Tables("NoSell").DefaultView
        DataGridView3.DataSource = GetDVNext
    End Sub

    ''' <summary>
    ''' Fills one DataTable from Define_OlaviatCrm and binds it to ComboBox2, ComboBox6 and
    ''' ComboBox9, one combo in each limit set, showing Nam and giving Id as the selected value. The
    ''' three combos share one table within the form's binding context, so they share one position:
    ''' picking a row in one moves the other two to the same row. On any error the message and stack
    ''' trace go to GetError and the form is closed.
    ''' </summary>
    Private Sub GetInfoOlaviat()
        Try
            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            If DA IsNot Nothing Then
                DA.Dispose()
            End If
            DA = New SqlClient.SqlDataAdapter("select id,nam from Define_OlaviatCrm", DataSource)
            DA.Fill(DT)
            ComboBox2.DataSource = DT
            ComboBox2.DisplayMember = "Nam"
            ComboBox2.ValueMember = "Id"
            ComboBox6.DataSource = DT
            ComboBox6.DisplayMember = "Nam"
            ComboBox6.ValueMember = "Id"
            ComboBox9.DataSource = DT
            ComboBox9.DisplayMember = "Nam"
            ComboBox9.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for StateFollowUp_Crm, showing StateNam in ComboBox3, ComboBox4 and ComboBox7,
    ''' which likewise move together.
    ''' </summary>
    Private Sub GetInfoStateFollow()
        Try
            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            If DA IsNot Nothing Then
                DA.Dispose()
            End If
            DA = New SqlClient.SqlDataAdapter("select id,StateNam from StateFollowUp_Crm", DataSource)
            DA.Fill(DT)
            ComboBox3.DataSource = DT
            ComboBox3.DisplayMember = "StateNam"
            ComboBox3.ValueMember = "Id"
            ComboBox4.DataSource = DT
            ComboBox4.DisplayMember = "StateNam"
            ComboBox4.ValueMember = "Id"
            ComboBox7.DataSource = DT
            ComboBox7.DisplayMember = "StateNam"
            ComboBox7.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for Define_ShivePeygiriCrm, showing Nam in ComboBox1, ComboBox5 and ComboBox8,
    ''' which likewise move together.
    ''' </summary>
    Private Sub GetInfoPeygiri()
        Try
            Dim DT As New DataTable
            Dim DA As New SqlClient.SqlDataAdapter
            If DA IsNot Nothing Then
                DA.Dispose()
            End If
            DA = New SqlClient.SqlDataAdapter("select id,nam from Define_ShivePeygiriCrm", DataSource)
            DA.Fill(DT)
            ComboBox1.DataSource = DT
            ComboBox1.DisplayMember = "Nam"
            ComboBox1.ValueMember = "Id"
            ComboBox5.DataSource = DT
            ComboBox5.DisplayMember = "Nam"
            ComboBox5.ValueMember = "Id"
            ComboBox8.DataSource = DT
            ComboBox8.DisplayMember = "Nam"
            ComboBox8.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disables all twelve limit controls, which form three sets of a people text box plus one
    ''' combo from each lookup: TxtPeopleNam with ComboBox1 to 3, TextBox1 with ComboBox4 to 6, and
    ''' TxtPeople1 with ComboBox7 to 9. Each control is later enabled only through its own check
    ''' box.
    ''' </summary>
    Private Sub disable()
        TxtPeopleNam.Enabled = False
        TextBox1.Enabled = False
        TxtPeople1.Enabled = False
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        ComboBox3.Enabled = False
        ComboBox4.Enabled = False
        ComboBox5.Enabled = False
        ComboBox6.Enabled = False
        ComboBox7.Enabled = False
        ComboBox8.Enabled = False
        ComboBox9.Enabled = False
    End Sub

    ''' <summary>
    ''' The lists are read once when the form opens. Every limit box starts disabled until its check box is ticked.
    ''' </summary>
    Private Sub FrmManageFollowing_CRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetInfoOlaviat()
        GetInfoStateFollow()
        GetInfoPeygiri()
        disable()
        ' None of the list queries reads a combo or text box, so the lists start filtered only by
        ' Id_User, whatever the limit controls hold.
        Load_Data_Pre()
        Load_Data_Today()
        Load_Data_Next()
    End Sub

    ''' <summary>
    ''' Each handler copies Checked straight into Enabled, so unticking a box disables its control
    ''' again. The boxes ending in 1 drive the third set: ComboBox7, ComboBox8, ComboBox9 and
    ''' TxtPeople1.
    ''' </summary>
    Private Sub ChkBoxVaziatPeygiri1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxVaziatPeygiri1.CheckedChanged
        ComboBox7.Enabled = ChkBoxVaziatPeygiri1.Checked
    End Sub
    Private Sub ChkBoxNahvePeygiri1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxNahvePeygiri1.CheckedChanged
        ComboBox8.Enabled = ChkBoxNahvePeygiri1.Checked
    End Sub
    Private Sub ChkBoxOlaviat1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxOlaviat1.CheckedChanged
        ComboBox9.Enabled = ChkBoxOlaviat1.Checked
    End Sub
    Private Sub ChkBoxpeople1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxpeople1.CheckedChanged
        TxtPeople1.Enabled = ChkBoxpeople1.Checked
    End Sub
    ''' <summary>
    ''' The boxes ending in 2 drive the second set: ComboBox4, ComboBox5, ComboBox6 and TextBox1.
    ''' </summary>
    Private Sub ChkBoxVaziatPeygiri2_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxVaziatPeygiri2.CheckedChanged
        ComboBox4.Enabled = ChkBoxVaziatPeygiri2.Checked
    End Sub
    Private Sub ChkBoxNahvePeygiri2_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxNahvePeygiri2.CheckedChanged
        ComboBox5.Enabled = ChkBoxNahvePeygiri2.Checked
    End Sub
    Private Sub ChkBoxOlaviat2_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxOlaviat2.CheckedChanged
        ComboBox6.Enabled = ChkBoxOlaviat2.Checked
    End Sub
    Private Sub ChkBoxPeople2_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxPeople2.CheckedChanged
        TextBox1.Enabled = ChkBoxPeople2.Checked
    End Sub
    ''' <summary>
    ''' The unnumbered boxes drive the first set: ComboBox3, ComboBox1, ComboBox2 and TxtPeopleNam.
    ''' </summary>
    Private Sub ChkBoxvaziatPeygiri_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxvaziatPeygiri.CheckedChanged
        ComboBox3.Enabled = ChkBoxvaziatPeygiri.Checked
    End Sub
    Private Sub ChkBoxNahvepeygiri_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBoxNahvepeygiri.CheckedChanged
        ComboBox1.Enabled = ChkBoxNahvepeygiri.Checked
    End Sub
    Private Sub ChkOlaviat_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOlaviat.CheckedChanged
        ComboBox2.Enabled = ChkOlaviat.Checked
    End Sub
    Private Sub ChkPeople_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPeople.CheckedChanged
        TxtPeopleNam.Enabled = ChkPeople.Checked
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A click on a follow-up lists its activities in the grid beside it.
        If e.RowIndex < 0 Then Exit Sub
        ' A row index below zero is the header row, which holds no follow-up. Whichever cell is
        ' clicked, the id comes from the DataGridViewTextBoxColumn27 cell of that row and is
        ' converted to Long for the detail query.
        Load_Data_PreDetail(DataGridView1.Item(DataGridViewTextBoxColumn27.Index, e.RowIndex).Value)
    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' A click on a follow-up lists its activities in the grid beside it.
        If e.RowIndex < 0 Then Exit Sub
        ' The id comes from the DataGridViewTextBoxColumn25 cell of the clicked row, whichever
        ' cell was clicked.
        Load_Data_TodayDetail(DataGridView2.Item(DataGridViewTextBoxColumn25.Index, e.RowIndex).Value)
    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        ' A click on a follow-up lists its activities in the grid beside it.
        If e.RowIndex < 0 Then Exit Sub
        ' The id comes from the DataGridViewTextBoxColumn8 cell of the clicked row, whichever cell
        ' was clicked.
        Load_Data_NextDetail(DataGridView3.Item(DataGridViewTextBoxColumn8.Index, e.RowIndex).Value)
    End Sub

End Class
