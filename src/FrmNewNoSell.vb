' Records why a sale to a person did not happen, either as a new entry or by editing an existing
' one, with TxtState choosing the mode and TxtId naming the record being edited. On load, new mode
' fills in today's follow-up date and edit mode fills the fields from the database through
' GetInfo. Btn_Save writes a row to Mobile_NoSales plus a matching row in Mobile_NoSell_Reason, or
' updates both. Person and reason are chosen in list dialogs opened by typing, and their results
' come back through shared variables that the dialogs set. Pressing Enter moves focus from name to
' reason, then comment, follow-up date and finally Save.
Imports System.Data.SqlClient

Public Class FrmNewNoSell


    Private Sub Btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Save.Click
        ' TxtState's text is compared numerically with 0: zero takes the insert path, and any
        ' other number takes the update path keyed by TxtId.
        If TxtState.Text = 0 Then
            Dim Tr As SqlTransaction = Nothing
            Try
                Dim Jcalendar As New System.Globalization.PersianCalendar()
                Dim Strtime As String = ""
                Dim Dt As Date = Date.Now
                ' Hour and minute are not zero-padded, so a save at 9:05 is stored as "9:5".
                Strtime = Jcalendar.GetHour(Dt).ToString & ":" & Jcalendar.GetMinute(Dt).ToString
                Dim LastId As Long = 0
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                ' Both commands run on the shared connection while this transaction is pending, so
                ' each must have its Transaction set before it executes.
                Tr = ConectionBank.BeginTransaction()
                ' The batch returns @@IDENTITY, the last identity generated on this connection's
                ' session. ExecuteScalar reads it as the new no-sale id.
                Using Cmd As New SqlClient.SqlCommand("INSERT INTO Mobile_NoSales(idname,reason,comment,iduser,d_date,t_time,Disc,D_DateFollowUp) VALUES(@idname,@reason,@comment,@iduser,@d_date,@t_time,@Disc,@D_DateFollowUp);SELECT @@IDENTITY", ConectionBank)
                    Cmd.Transaction = Tr
                    Cmd.Parameters.AddWithValue("@idname", SqlDbType.NVarChar).Value = TxtIdPeople.Text
                    Cmd.Parameters.AddWithValue("@reason", SqlDbType.NVarChar).Value = TxtIdReason.Text
                    Cmd.Parameters.AddWithValue("@comment", SqlDbType.NVarChar).Value = TxtComment.Text
                    Cmd.Parameters.AddWithValue("@iduser", SqlDbType.NVarChar).Value = Id_User
                    Cmd.Parameters.AddWithValue("@d_date", SqlDbType.NVarChar).Value = GetDate(0)
                    Cmd.Parameters.AddWithValue("@t_time", SqlDbType.NVarChar).Value = Strtime
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TxtDisc.Text
                    Cmd.Parameters.AddWithValue("@D_DateFollowUp", SqlDbType.NVarChar).Value = FarsiDate4.ThisText
                    LastId = Cmd.ExecuteScalar()
                End Using

                ' The link row ties the new no-sale id to the chosen reason, so the reason is
                ' stored both here and in Mobile_NoSales.reason.
                Using Cmd As New SqlClient.SqlCommand("INSERT INTO Mobile_NoSell_Reason (NoSellId,ReasonId) VALUES(@NoSellId,@ReasonId)", ConectionBank)
                    Cmd.Transaction = Tr
                    Cmd.Parameters.AddWithValue("@NoSellId", SqlDbType.NVarChar).Value = LastId
                    Cmd.Parameters.AddWithValue("@ReasonId", SqlDbType.NVarChar).Value = TxtIdReason.Text

                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Tr.Commit()
                ' Reached only when both commands succeed. On an exception the entry is rolled
                ' back and the error reported; the form stays open and the connection is left open.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Me.Close()
            Catch ex As Exception
                ' A transaction's Connection becomes Nothing once it has been committed or rolled
                ' back. The check therefore rolls back only a transaction that is still pending.
                If Tr IsNot Nothing AndAlso Tr.Connection IsNot Nothing Then
                    Try
                        ' Any failure during rollback is swallowed so that GetError still reports
                        ' the original exception.
                        Tr.Rollback()
                    Catch
                    End Try
                End If
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewNoSell", "Btn_Save_Click")
            End Try
        Else
            ' The update path uses no transaction, so each statement takes effect on its own. If
            ' the second one fails, the first update stays.
            Try
                Dim Jcalendar As New System.Globalization.PersianCalendar()
                Dim Strtime As String = ""
                Dim Dt As Date = Date.Now
                Strtime = Jcalendar.GetHour(Dt).ToString & ":" & Jcalendar.GetMinute(Dt).ToString
                Dim LastId As Long = 0
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                ' Editing also overwrites iduser, d_date and t_time with the current user and
                ' moment, so the record shows who last saved it and when.
                Using Cmd As New SqlClient.SqlCommand("update Mobile_NoSales set idname=@idname,reason=@reason,comment=@comment,iduser=@iduser,d_date=@d_date,t_time=@t_time,Disc=@Disc,D_DateFollowUp=@D_DateFollowUp where id=@id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@idname", SqlDbType.NVarChar).Value = TxtIdPeople.Text
                    Cmd.Parameters.AddWithValue("@reason", SqlDbType.NVarChar).Value = TxtIdReason.Text
                    Cmd.Parameters.AddWithValue("@comment", SqlDbType.NVarChar).Value = TxtComment.Text
                    Cmd.Parameters.AddWithValue("@iduser", SqlDbType.NVarChar).Value = Id_User
                    Cmd.Parameters.AddWithValue("@d_date", SqlDbType.NVarChar).Value = GetDate(0)
                    Cmd.Parameters.AddWithValue("@t_time", SqlDbType.NVarChar).Value = Strtime
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TxtDisc.Text
                    Cmd.Parameters.AddWithValue("@D_DateFollowUp", SqlDbType.NVarChar).Value = FarsiDate4.ThisText
                    Cmd.Parameters.AddWithValue("@id", TxtId.Text)
                    Cmd.ExecuteNonQuery()
                End Using

                ' Every link row for this no-sale id gets the new reason. If no link row exists,
                ' nothing is added.
                Using Cmd As New SqlClient.SqlCommand("Update Mobile_NoSell_Reason set ReasonId=@ReasonId where NoSellId=@NoSellId", ConectionBank)

                    Cmd.Parameters.AddWithValue("@ReasonId", SqlDbType.NVarChar).Value = TxtIdReason.Text
                    Cmd.Parameters.AddWithValue("@NoSellId", TxtId.Text)

                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using

                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Me.Close()
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewNoSell", "Btn_Save_Click")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the record named by TxtId into the form. The inner join on Define_People drops a
    ''' record whose person is missing, so Rows(0) throws, the error is shown and the form closes.
    ''' </summary>
    Private Sub GetInfo()
        Try
            Dim ds As New DataSet
            Dim sqldat As New SqlDataAdapter
            ds.Clear()
            If sqldat IsNot Nothing Then sqldat.Dispose()
            Dim stext As String = ""
            stext = "select IdName,Define_People.Nam AS PEOPLENAM,Mobile_NoSales.reason,NoSellReason.Reason as reasonNam,IdUser,IdVisitor,D_date,D_DateFollowUp,T_time,comment,Disc from Mobile_NoSales left join NoSellReason on NoSellReason.Id=Mobile_NoSales.Reason INNER JOIN Define_People ON Define_People.ID=Mobile_NoSales.IdName   where Mobile_NoSales.id=@id"
            sqldat = New SqlDataAdapter(stext, DataSource)
            sqldat.SelectCommand.Parameters.AddWithValue("@id", TxtId.Text)
            sqldat.Fill(ds, "Define_People")
            ' The reason uses a left join, so a missing reason gives a null name, which is shown
            ' as an empty box.
            TxtSelectReason.Text = If(ds.Tables("Define_People").Rows(0).Item("reasonNam") Is DBNull.Value, "", ds.Tables("Define_People").Rows(0).Item("reasonNam"))
            TxtIdPeople.Text = ds.Tables("Define_People").Rows(0).Item("IdName")
            TxtName.Text = ds.Tables("Define_People").Rows(0).Item("PEOPLENAM")
            TxtIdReason.Text = ds.Tables("Define_People").Rows(0).Item("REASON")
            TxtDisc.Text = ds.Tables("Define_People").Rows(0).Item("Disc")
            TxtComment.Text = If(ds.Tables("Define_People").Rows(0).Item("comment") Is DBNull.Value, "", ds.Tables("Define_People").Rows(0).Item("comment"))
            ' When no follow-up date was saved, the record's own date is shown instead.
            FarsiDate4.ThisText = If(ds.Tables("Define_People").Rows(0).Item("D_DateFollowUp") Is DBNull.Value, ds.Tables("Define_People").Rows(0).Item("D_Date"), ds.Tables("Define_People").Rows(0).Item("D_DateFollowUp"))
            FarsiDate1.ThisText = ds.Tables("Define_People").Rows(0).Item("D_Date")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayPeople", "GetPeople")
            Me.Close()
        End Try
    End Sub

    Private Sub FrmNewNoSell_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' New entries default the follow-up date to today, while edits load everything from the
        ' stored row.
        If TxtState.Text = 0 Then
            FarsiDate4.ThisText = GetDate(0)
        Else
            GetInfo()
        End If
    End Sub

    Private Sub TxtName_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        ' Enter is let through untouched so that the KeyDown handler can move focus on.
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Objfrm = New People_List
        ' The typed key starts the search in the person list and is marked handled, so it never
        ' lands in TxtName itself.
        Objfrm.TxtSearch.Text = e.KeyChar
        Objfrm.BtnNewP.Enabled = True
        Objfrm.ShowDialog()
        Objfrm.Dispose()
        e.Handled = True
        TxtName.Focus()
        ' The list dialog hands back its choice through Tmp_Namkala and IdKala. An empty name
        ' means nothing was picked, and both boxes are cleared.
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
        Else
            TxtName.Text = ""
            TxtIdPeople.Text = ""
        End If
    End Sub
    Private Sub TxtSelectReason_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSelectReason.KeyPress
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Objfrm = New FrmNoSellReasonList
        ' The typed key seeds the reason list's search in the same way as for the person lookup.
        Objfrm.TxtSearch.Text = e.KeyChar
        Objfrm.ShowDialog()
        e.Handled = True
        TxtSelectReason.Focus()
        ' The reason dialog reports its choice through NosellReasonNam and IdNosellreason. An
        ' empty name clears both the displayed reason and its id.
        If NosellReasonNam <> "" Then
            TxtSelectReason.Text = NosellReasonNam
            TxtIdReason.Text = IdNosellreason

        Else
            TxtSelectReason.Text = ""
            TxtIdReason.Text = ""

        End If
    End Sub
    Private Sub TxtName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtName.KeyDown
        If e.KeyCode = Keys.Enter Then TxtSelectReason.Focus()
    End Sub
    Private Sub TxtSelectReason_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSelectReason.KeyDown
        If e.KeyCode = Keys.Enter Then TxtComment.Focus()
    End Sub
    Private Sub TxtComment_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtComment.KeyDown
        If e.KeyCode = Keys.Enter Then FarsiDate4.Focus()
    End Sub
    ''' <summary>
    ''' Enter on the follow-up date field ends the focus chain on the Save button.
    ''' </summary>
    Private Sub FarsiDate4_KeyDowned(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate4.KeyDowned
        If e.KeyCode = Keys.Enter Then Btn_Save.Focus()
    End Sub

    ''' <summary>
    ''' Closing without saving leaves the database untouched.
    ''' </summary>
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub
End Class
