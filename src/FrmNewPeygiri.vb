' Windows form that writes one activity row into FollowingActivity_Crm for a person, in either an
' add mode or an edit mode chosen by the numeric text of TxtStateNewOrAddOrEdit (0 adds, 1 edits).
' On load it fills three lookup combos, and in edit mode it also copies an existing row into the
' controls. The combo change handlers copy the selected ids into the three public Int64 fields,
' and Add and Edit write those fields and the control texts to the database. Every command runs on
' the shared ConectionBank connection, which each method opens before use and closes afterwards.
' The SqlDataAdapter reads use the DataSource connection string instead. The form closes itself
' after a successful save.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmNewPeygiri
    ''' <summary>
    ''' Selected id from ComboBox1, written as IdTypeFollow by Add and Edit; the loaders and the
    ''' ComboBox1 handler keep it in step with the combo.
    ''' </summary>
    Public idshivePeygiri As Int64 = 0
    ''' <summary>
    ''' Selected id from ComboBox2, written as IdOlaviat; kept in step the same way through
    ''' GetInfoOlaviat, GetInfoToEdit and the ComboBox2 handler.
    ''' </summary>
    Public IdOlaviat As Int64 = 0
    ''' <summary>
    ''' Selected id from ComboBox3, written as IdStateFollow; set by GetInfoStateFollow,
    ''' GetInfoToEdit and the ComboBox3 handler.
    ''' </summary>
    Public IdstateFollow As Int64 = 0

    ''' <summary>
    ''' Any key other than Enter opens the People_List picker with that key as its first search
    ''' text, so TxtNam is filled only by picking, never by typing. Enter is ignored here so
    ''' TxtNam_KeyDown can move focus instead.
    ''' </summary>
    Private Sub TxtNam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNam.KeyPress
        If e.KeyChar = Chr(13) Then
            Exit Sub
        End If

        Dim frm As New People_List
        frm.TxtSearch.Text = e.KeyChar
        frm.BtnNewP.Enabled = True
        frm.ShowDialog()
        frm.Dispose()
        ' Marking the key handled keeps the typed character out of TxtNam; the box only receives
        ' the name read back after the dialog.
        e.Handled = True
        TxtNam.Focus()
        ' After the dialog closes, the form reads Tmp_Namkala and IdKala. A non-empty name fills
        ' both the name and the id box, and an empty one clears both, so the two boxes never
        ' disagree.
        If Tmp_Namkala <> "" Then

            TxtNam.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
        Else
            TxtNam.Text = ""
            TxtIdName.Text = ""
        End If
    End Sub
#Region "Get Info For FillCombos"

    ''' <summary>
    ''' Binds ComboBox2 to the id and nam rows of Define_OlaviatCrm and stores the first selected
    ''' id. Any load error is reported and the form closes, so the form cannot be used with an empty
    ''' lookup.
    ''' </summary>
    Private Sub GetInfoOlaviat()

        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter
            Dim SqlStr As String

            DA.Dispose()
            SqlStr = "select id,nam from Define_OlaviatCrm"
            DA = New SqlDataAdapter(SqlStr, DataSource)
            DA.Fill(DT)
            ComboBox2.DataSource = DT
            ComboBox2.DisplayMember = "Nam"
            ComboBox2.ValueMember = "Id"
            ' The read comes after ValueMember is set, so SelectedValue is the Id column. With an
            ' empty table SelectedValue is Nothing, and the conversion stores 0.
            IdOlaviat = ComboBox2.SelectedValue
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as GetInfoOlaviat, for ComboBox1 and Define_ShivePeygiriCrm, seeding
    ''' idshivePeygiri from the first row.
    ''' </summary>
    Private Sub GetInfoPeygiri()

        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter
            Dim SqlStr As String

            DA.Dispose()
            SqlStr = "select id,nam from Define_ShivePeygiriCrm"
            DA = New SqlDataAdapter(SqlStr, DataSource)
            DA.Fill(DT)
            ComboBox1.DataSource = DT
            ComboBox1.DisplayMember = "Nam"
            ComboBox1.ValueMember = "Id"
            idshivePeygiri = ComboBox1.SelectedValue
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
#End Region
#Region "Get_Info"


    ''' <summary>
    ''' Looks up the person attached to the header id in TxtIdFirstFollow and shows the name and id.
    ''' If no row matches, Rows(0) throws, the error is reported, and the form closes.
    ''' </summary>
    Private Sub GetInfoToAddActivity()

        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter
            Dim SqlStr As String

            DA.Dispose()
            SqlStr = "select IdPeople,Define_People.Nam from FirstFollow_Crm inner join Define_People on Define_People.ID=FirstFollow_Crm.IdPeople where FirstFollow_Crm.Id=@IdFirstFollow"
            DA = New SqlDataAdapter(SqlStr, DataSource)
            DA.SelectCommand.Parameters.AddWithValue("@IdFirstFollow", TxtIdFirstFollow.Text)
            DA.Fill(DT)
            TxtNam.Text = DT.Rows(0).Item("Nam")
            TxtIdName.Text = DT.Rows(0).Item("IdPeople")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one existing activity for editing. Both the header id in TxtIdFirstFollow and the
    ''' activity id in TxtIdFollowing must match, and the activity must belong to that header
    ''' through IdFirstFollw. The combos must already be bound, which Load does first, so the
    ''' SelectedValue assignments can find their items.
    ''' </summary>
    Private Sub GetInfoToEdit()

        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter
            Dim SqlStr As String

            DA.Dispose()
            SqlStr = "Select  IdPeople,FirstFollow_Crm.Iduser,D_DateFollw,FirstFollow_Crm.Idvisitor,Define_People.Nam ,D_dateSave,StartD_DateFirstFollowUp,EndD_DateFirstFollowUp, FirstFollow_Crm.id As FirstId,FollowingActivity_Crm.id As FollowId,D_Date_StartNextFollow, D_Date_EndNextFollow,WorkedInThisFollow,ItemsMustWorkInNextFollow,[Desc],IdOlaviat,IdTypeFollow,IdStateFollow from FirstFollow_Crm inner join Define_People On Define_People.ID=FirstFollow_Crm.IdPeople inner join FollowingActivity_Crm On FollowingActivity_Crm.IdFirstFollw=FirstFollow_Crm.id where FirstFollow_Crm.Id=@IdFirstFollow And FollowingActivity_Crm.Id=@IdFollowing"


            DA = New SqlDataAdapter(SqlStr, DataSource)
            DA.SelectCommand.Parameters.AddWithValue("@IdFirstFollow", TxtIdFirstFollow.Text)
            DA.SelectCommand.Parameters.AddWithValue("@IdFollowing", TxtIdFollowing.Text)
            DA.Fill(DT)
            ' Only the first row is read; the two id conditions are expected to pick out a single
            ' activity. A DBNull in any column read here fails the conversion and lands in the
            ' Catch, which closes the form.
            TxtNam.Text = DT.Rows(0).Item("Nam")
            TxtIdName.Text = DT.Rows(0).Item("IdPeople")

            FarsiDateSabt.ThisText = DT.Rows(0).Item("D_DateFollw")
            FarsiDateStartNextPeygiri.ThisText = DT.Rows(0).Item("D_Date_StartNextFollow")
            FarsiDateEndNextPeygiri.ThisText = DT.Rows(0).Item("D_Date_EndNextFollow")
            TxtDesc.Text = DT.Rows(0).Item("desc")
            TxtCurrentwork.Text = DT.Rows(0).Item("WorkedInThisFollow")
            TxtWorkInNextFollow.Text = DT.Rows(0).Item("ItemsMustWorkInNextFollow")
            ' Setting SelectedValue raises the combos' change handlers, but the fields are also
            ' assigned directly below. This way they hold the stored ids even when a stored id is
            ' not among the combo items.
            ComboBox1.SelectedValue = DT.Rows(0).Item("IdTypeFollow")
            ComboBox2.SelectedValue = DT.Rows(0).Item("IdOlaviat")
            ComboBox3.SelectedValue = DT.Rows(0).Item("IdStateFollow")
            IdOlaviat = DT.Rows(0).Item("IdOlaviat")
            idshivePeygiri = DT.Rows(0).Item("IdTypeFollow")
            IdstateFollow = DT.Rows(0).Item("IdStateFollow")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds ComboBox3 to StateFollowUp_Crm, using StateNam as the display text, and seeds
    ''' IdstateFollow from the first row in the same way as the other two loaders.
    ''' </summary>
    Private Sub GetInfoStateFollow()

        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter
            Dim SqlStr As String

            DA.Dispose()
            SqlStr = "select id,StateNam from StateFollowUp_Crm"
            DA = New SqlDataAdapter(SqlStr, DataSource)
            DA.Fill(DT)
            ComboBox3.DataSource = DT
            ComboBox3.DisplayMember = "StateNam"
            ComboBox3.ValueMember = "Id"
            IdstateFollow = ComboBox3.SelectedValue
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyAnbar", "Get_Anbar")
            Me.Close()
        End Try
    End Sub
#End Region

#Region "Edit"

    ''' <summary>
    ''' Overwrites the activity named by both key boxes with the current field and control values,
    ''' and stamps it with Id_User. On success it closes the connection and the form. On failure it
    ''' shows a short message, closes the connection, and leaves the form open so the user can
    ''' retry.
    ''' </summary>
    Private Sub Edit()
        Try
            ' ConectionBank is shared, so it is opened only when not already open; the matching
            ' Close below returns it to closed for the next method.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' The where clause needs both the header id and the activity id, so an activity id
            ' that belongs to another header updates nothing.
            Using sqlcomEdit As New SqlCommand("Update FollowingActivity_Crm set IdOlaviat=@IdOlaviat," _
                                                    & " IdTypeFollow=@IdTypeFollow," _
                                                    & " D_DateFollw=@D_DateFollw," _
                                                    & " D_Date_StartNextFollow=@D_Date_StartNextFollow," _
                                                    & " WorkedInThisFollow=@WorkedInThisFollow," _
                                                    & " ItemsMustWorkInNextFollow=@ItemsMustWorkInNextFollow," _
                                                    & "[Desc]=@Desc," _
                                                    & " Iduser=@Iduser,IdStateFollow=@IdStateFollow,D_Date_EndNextFollow=@D_Date_EndNextFollow" _
                                                    & " where IdFirstFollw =@IdFirstFollwKey and id=@IdFollowingKey", ConectionBank)

                ' AddWithValue takes a value, not a type, so each parameter's value and its
                ' inferred type come from the .Value assigned right after the call.
                sqlcomEdit.Parameters.AddWithValue("@IdOlaviat", SqlDbType.BigInt).Value = IdOlaviat
                sqlcomEdit.Parameters.AddWithValue("@IdTypeFollow", SqlDbType.BigInt).Value = idshivePeygiri
                sqlcomEdit.Parameters.AddWithValue("@D_DateFollw", SqlDbType.NVarChar).Value = FarsiDateSabt.ThisText
                sqlcomEdit.Parameters.AddWithValue("@D_Date_StartNextFollow", SqlDbType.NVarChar).Value = FarsiDateStartNextPeygiri.ThisText
                sqlcomEdit.Parameters.AddWithValue("@WorkedInThisFollow", SqlDbType.Text).Value = TxtCurrentwork.Text.ToString
                sqlcomEdit.Parameters.AddWithValue("@ItemsMustWorkInNextFollow", SqlDbType.Text).Value = TxtWorkInNextFollow.Text.ToString
                sqlcomEdit.Parameters.AddWithValue("@Desc", SqlDbType.Text).Value = TxtDesc.Text.ToString
                sqlcomEdit.Parameters.AddWithValue("@Iduser", SqlDbType.BigInt).Value = Id_User
                sqlcomEdit.Parameters.AddWithValue("@IdStateFollow", SqlDbType.BigInt).Value = IdstateFollow
                sqlcomEdit.Parameters.AddWithValue("@D_Date_EndNextFollow", SqlDbType.NVarChar).Value = FarsiDateEndNextPeygiri.ThisText
                sqlcomEdit.Parameters.AddWithValue("@IdFirstFollwKey", TxtIdFirstFollow.Text)
                sqlcomEdit.Parameters.AddWithValue("@IdFollowingKey", TxtIdFollowing.Text)
                ' ExecuteNonQuery's affected-row count is not checked. If zero rows match, the
                ' method still closes the form as if the save worked.
                sqlcomEdit.ExecuteNonQuery()
                sqlcomEdit.Parameters.Clear()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(" Edit", "FrmNewPeygiri", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' The numeric mode in TxtStateNewOrAddOrEdit chooses the setup. Mode 0 binds the combos and
    ''' sets all three date controls to GetDate(0). Mode 1 binds the combos and then loads the row.
    ''' Any other value loads nothing, and Btn_New then saves nothing either.
    ''' </summary>
    Private Sub FrmNewPeygiri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TxtStateNewOrAddOrEdit.Text = 0 Then
            GetInfoPeygiri()
            GetInfoOlaviat()
            GetInfoStateFollow()
            FarsiDateStartNextPeygiri.ThisText = GetDate(0)
            FarsiDateSabt.ThisText = GetDate(0)
            FarsiDateEndNextPeygiri.ThisText = GetDate(0)
        ElseIf TxtStateNewOrAddOrEdit.Text = 1 Then
            GetInfoPeygiri()
            GetInfoOlaviat()
            GetInfoStateFollow()
            ' GetInfoToEdit must run after the three GetInfo loaders, because its SelectedValue
            ' assignments need bound combos.
            GetInfoToEdit()
        End If

    End Sub

#Region "Add_Follw"

    ''' <summary>
    ''' Saves a new activity for the person in TxtIdName. The first step counts that person's
    ''' FirstFollow_Crm header rows. With zero, it creates a header and the first activity together
    ''' in a transaction. Otherwise it attaches the activity to an existing header without a
    ''' transaction. Each path closes the form only on success.
    ''' </summary>
    Private Sub Add()
        Dim CountIdPeople As Int64 = 0

        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' Counts header rows for the person; the result alone decides which of the two insert
            ' paths runs below.
            Using SqlComNew As New SqlCommand("select count(IdPeople) as CountIdPeople from FirstFollow_Crm where IdPeople=@IdPeople", ConectionBank)
                SqlComNew.Parameters.AddWithValue("@IdPeople", TxtIdName.Text)
                ' If this query throws, the Catch shows a message and Add returns without
                ' inserting anything.
                CountIdPeople = SqlComNew.ExecuteScalar()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewPeygiri", "Add")
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Exit Sub
        End Try

        ' Example: a person with no header row gives a count of 0 and takes the transactional
        ' branch. A person with one or more headers takes the Else branch.
        If CountIdPeople = 0 Then
            ' The two inserts share this transaction, so a failure in the second insert also rolls
            ' back the header. Without it, a header could be left with no activity.
            Dim CRMTransaction As New CommittableTransaction
            Try
                Dim IdFirstFollowCrm As Int64 = 0
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                ' The connection is enlisted after Open and before either command runs, so both
                ' inserts execute inside the transaction.
                ConectionBank.EnlistTransaction(CRMTransaction)
                ' The header insert is followed by SELECT @@IDENTITY in the same batch.
                ' ExecuteScalar therefore returns the identity just generated, and that id becomes
                ' the activity's IdFirstFollw below.
                Using SqlcomNew As New SqlCommand("insert into FirstFollow_Crm (IdPeople,IdUser,D_dateSave ,StartD_DateFirstFollowUp,EndD_DateFirstFollowUp)" _
                                             & " Values(@IdPeople,@IdUser,@D_dateSave ,@StartD_DateFirstFollowUp,@EndD_DateFirstFollowUp);SELECT @@IDENTITY", ConectionBank)
                    SqlcomNew.Parameters.AddWithValue("@IdPeople", SqlDbType.NVarChar).Value = TxtIdName.Text
                    SqlcomNew.Parameters.AddWithValue("@IdUser", SqlDbType.NVarChar).Value = Id_User
                    SqlcomNew.Parameters.AddWithValue("@D_dateSave", SqlDbType.NVarChar).Value = FarsiDateSabt.ThisText
                    SqlcomNew.Parameters.AddWithValue("@StartD_DateFirstFollowUp", SqlDbType.NVarChar).Value = FarsiDateStartNextPeygiri.ThisText
                    SqlcomNew.Parameters.AddWithValue("@EndD_DateFirstFollowUp", SqlDbType.NVarChar).Value = FarsiDateEndNextPeygiri.ThisText
                    IdFirstFollowCrm = SqlcomNew.ExecuteScalar()
                End Using

                Using SqlcomNewFollw As New SqlCommand("insert into FollowingActivity_Crm (IdFirstFollw, IdOlaviat, IdTypeFollow, D_DateFollw, D_Date_StartNextFollow, WorkedInThisFollow, ItemsMustWorkInNextFollow,[Desc], Iduser,IdStateFollow,D_Date_EndNextFollow)" _
                                                    & " VALUES(@IdFirstFollw,@IdOlaviat,@IdTypeFollow,@D_DateFollw,@D_Date_StartNextFollow,@WorkedInThisFollow,@ItemsMustWorkInNextFollow,@Desc,@Iduser,@IdStateFollow,@D_Date_EndNextFollow)", ConectionBank)

                    ' This links the activity to the header created above in the same transaction.
                    SqlcomNewFollw.Parameters.AddWithValue("@IdFirstFollw", SqlDbType.BigInt).Value = IdFirstFollowCrm

                    SqlcomNewFollw.Parameters.AddWithValue("@IdOlaviat", SqlDbType.BigInt).Value = IdOlaviat
                    SqlcomNewFollw.Parameters.AddWithValue("@IdTypeFollow", SqlDbType.BigInt).Value = idshivePeygiri
                    SqlcomNewFollw.Parameters.AddWithValue("@D_DateFollw", SqlDbType.NVarChar).Value = FarsiDateSabt.ThisText
                    SqlcomNewFollw.Parameters.AddWithValue("@D_Date_StartNextFollow", SqlDbType.NVarChar).Value = FarsiDateStartNextPeygiri.ThisText
                    SqlcomNewFollw.Parameters.AddWithValue("@WorkedInThisFollow", SqlDbType.Text).Value = TxtCurrentwork.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@ItemsMustWorkInNextFollow", SqlDbType.Text).Value = TxtWorkInNextFollow.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@Desc", SqlDbType.Text).Value = TxtDesc.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@Iduser", SqlDbType.BigInt).Value = Id_User
                    SqlcomNewFollw.Parameters.AddWithValue("@IdStateFollow", SqlDbType.BigInt).Value = IdstateFollow
                    SqlcomNewFollw.Parameters.AddWithValue("@D_Date_EndNextFollow", SqlDbType.NVarChar).Value = FarsiDateEndNextPeygiri.ThisText
                    SqlcomNewFollw.ExecuteNonQuery()

                    SqlcomNewFollw.Parameters.Clear()
                End Using
                ' Commit comes only after both inserts succeed; the Catch rolls back instead.
                ' Either way the transaction is disposed before the connection is closed.
                CRMTransaction.Commit()
                CRMTransaction.Dispose()

                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Me.Close()
            Catch ex As Exception
                CRMTransaction.Rollback()
                CRMTransaction.Dispose()
                MessageBox.Show(" New", "FrmNewPeygiri", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            End Try
        Else
            Try

                ' Without a transaction, the lookup and the insert are separate steps. If the
                ' insert fails, nothing is undone and no activity row is written.
                Dim IdFirstFollowCrm As Int64 = 0
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

                ' If the customer has several headers, ExecuteScalar returns only the first
                ' id. If this lookup throws, the error goes to this branch's Catch and the
                ' insert below does not run.
                Using SqlComNew As New SqlCommand("select id from FirstFollow_Crm where idpeople=@IdPeople", ConectionBank)
                    SqlComNew.Parameters.AddWithValue("@IdPeople", TxtIdName.Text)
                    IdFirstFollowCrm = SqlComNew.ExecuteScalar()
                End Using

                ' The connection is closed and reopened between the lookup and the insert; each
                ' command runs on an open connection either way.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

                ' The insert and its parameters are the same as the activity insert in the
                ' transactional branch. Only the source of IdFirstFollw differs: here it comes
                ' from the lookup above.
                Using SqlcomNewFollw As New SqlCommand("insert into FollowingActivity_Crm (IdFirstFollw, IdOlaviat, IdTypeFollow, D_DateFollw, D_Date_StartNextFollow, WorkedInThisFollow, ItemsMustWorkInNextFollow,[Desc], Iduser,IdStateFollow,D_Date_EndNextFollow)" _
                                                    & " VALUES(@IdFirstFollw,@IdOlaviat,@IdTypeFollow,@D_DateFollw,@D_Date_StartNextFollow,@WorkedInThisFollow,@ItemsMustWorkInNextFollow,@Desc,@Iduser,@IdStateFollow,@D_Date_EndNextFollow)", ConectionBank)

                    SqlcomNewFollw.Parameters.AddWithValue("@IdFirstFollw", SqlDbType.BigInt).Value = IdFirstFollowCrm
                    SqlcomNewFollw.Parameters.AddWithValue("@IdOlaviat", SqlDbType.BigInt).Value = IdOlaviat
                    SqlcomNewFollw.Parameters.AddWithValue("@IdTypeFollow", SqlDbType.BigInt).Value = idshivePeygiri
                    SqlcomNewFollw.Parameters.AddWithValue("@D_DateFollw", SqlDbType.NVarChar).Value = FarsiDateSabt.ThisText
                    SqlcomNewFollw.Parameters.AddWithValue("@D_Date_StartNextFollow", SqlDbType.NVarChar).Value = FarsiDateStartNextPeygiri.ThisText
                    SqlcomNewFollw.Parameters.AddWithValue("@WorkedInThisFollow", SqlDbType.Text).Value = TxtCurrentwork.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@ItemsMustWorkInNextFollow", SqlDbType.Text).Value = TxtWorkInNextFollow.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@Desc", SqlDbType.Text).Value = TxtDesc.Text.ToString
                    SqlcomNewFollw.Parameters.AddWithValue("@Iduser", SqlDbType.BigInt).Value = Id_User
                    SqlcomNewFollw.Parameters.AddWithValue("@IdStateFollow", SqlDbType.BigInt).Value = IdstateFollow
                    SqlcomNewFollw.Parameters.AddWithValue("@D_Date_EndNextFollow", SqlDbType.NVarChar).Value = FarsiDateEndNextPeygiri.ThisText
                    SqlcomNewFollw.ExecuteNonQuery()

                    SqlcomNewFollw.Parameters.Clear()
                End Using

                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                ' The form closes only after the activity insert succeeds; on error the message is
                ' shown and the user stays on the form.
                Me.Close()
            Catch ex As Exception
                MessageBox.Show("AddFollow", "FrmNewPeygiri", MessageBoxButtons.OK, MessageBoxIcon.Information)

                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            End Try
        End If
    End Sub
#End Region

#Region " Btn_New"
    ''' <summary>
    ''' Checks the date range and then saves, dispatching on the same numeric mode as Load: 0 runs
    ''' Add and 1 runs Edit.
    ''' </summary>
    Private Sub Btn_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_New.Click

        ' Rejects the save when the start text compares greater than the end text. Equal values
        ' pass, so a range that starts and ends on the same day is accepted.
        If FarsiDateStartNextPeygiri.ThisText > FarsiDateEndNextPeygiri.ThisText Then
            MessageBox.Show("محدوده تاریخ اشتباه است لطفا آن را اصلاح کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FarsiDateStartNextPeygiri.Focus()
            Exit Sub
        End If
        ' Any mode other than 0 or 1 passes the date check but saves nothing and leaves the form
        ' open.
        If TxtStateNewOrAddOrEdit.Text = 0 Then
            Add()
        ElseIf TxtStateNewOrAddOrEdit.Text = 1 Then
            Edit()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Setting DataSource before ValueMember can raise this event while SelectedValue is still a
    ''' row object. The Int64 conversion then throws, and the empty Catch leaves the field unchanged
    ''' until a later change with a proper id.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            idshivePeygiri = ComboBox1.SelectedValue
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Keeps IdOlaviat in step with ComboBox2; the empty Catch covers the same binding-time case as
    ''' ComboBox1.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            IdOlaviat = ComboBox2.SelectedValue
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the shared Fnew flag and then opens the DefinePeople form modally. The Using block
    ''' disposes that form once it closes. TxtNam is not filled from here; a person is still picked
    ''' through the TxtNam key handler.
    ''' </summary>
    Private Sub BtnNewPeople_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewPeople.Click
        Try
            Fnew = False
            Using frm As New DefinePeople
                frm.ShowDialog()
            End Using

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMain", "MNU_TPepole_P_Click")
        End Try
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: TxtNam, ComboBox1, ComboBox2, FarsiDateSabt, then
    ''' ComboBox3. The handlers below continue the chain one control at a time.
    ''' </summary>
    Private Sub TxtNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Next step of the Enter chain, from ComboBox1 to ComboBox2.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Next step, from ComboBox2 to the FarsiDateSabt date control.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            FarsiDateSabt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' KeyDowned is an event raised by the date control itself; Enter there moves focus on to
    ''' ComboBox3.
    ''' </summary>
    Private Sub FarsiDateSabt_KeyDowned(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FarsiDateSabt.KeyDowned
        If e.KeyCode = Keys.Enter Then
            ComboBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps IdstateFollow in step with ComboBox3 and swallows the same binding-time conversion
    ''' error as the other combo handlers.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            IdstateFollow = ComboBox3.SelectedValue
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A second Enter chain runs from the start date to the end date and then to
    ''' TxtWorkInNextFollow.
    ''' </summary>
    Private Sub FarsiDateStartNextPeygiri_KeyDowned(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FarsiDateStartNextPeygiri.KeyDowned
        If e.KeyCode = Keys.Enter Then
            FarsiDateEndNextPeygiri.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Last step of that chain, from FarsiDateEndNextPeygiri into TxtWorkInNextFollow.
    ''' </summary>
    Private Sub FarsiDateEndNextPeygiri_KeyDowned(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FarsiDateEndNextPeygiri.KeyDowned
        If e.KeyCode = Keys.Enter Then
            TxtWorkInNextFollow.Focus()
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
