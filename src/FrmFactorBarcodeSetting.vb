''' <summary>
''' Loads and saves one user's settings for the barcode invoice form. They are stored as name/value
''' rows in FactorBarcodeSetting, plus a KalaDup flag in SettingProgram and an auto-receive flag
''' read from ScaleSetting. On load, GetData pulls the current user's rows into a DataView, and
''' SetData spreads them onto the radio buttons, check boxes and default-person boxes.
''' GetscaleAutoRecivie and GetKalaDup then fill the rest. BtnSave_Click turns the controls back
''' into a VALUES list of (IdUser, FrmName, ObjType, ObjName, ObjValue) tuples, and SaveData
''' replaces the stored rows with it. The shared ConectionBank connection is opened by each method
''' that uses it directly and closed again before it returns.
''' </summary>
Public Class FrmFactorBarcodeSetting

    Private Sub FrmFactorBarcodeSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If GetData fails it returns an empty view, so SetData's Count check skips every control
        ' and they keep their designer defaults.
        SetData(GetData(Id_User))
        GetscaleAutoRecivie()
        GetKalaDup()
    End Sub

    Private Sub GetKalaDup()
        Try
            ' Opening only when not already open avoids an exception when another caller left the
            ' shared connection open.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Dim Reader As SqlClient.SqlDataReader = Nothing
            Using Comand As New SqlClient.SqlCommand("SELECT KalaDup FROM SettingProgram WHERE IdUser =" & Id_User, ConectionBank)
                Reader = Comand.ExecuteReader
            End Using
            ' Only the first row for the user is read; with no SettingProgram row ChkSum keeps its
            ' default. A DBNull KalaDup would fail the Boolean conversion and be logged by the
            ' Catch.
            If Reader.HasRows = True Then
                Reader.Read()
                ChkSum.Checked = Reader("KalaDup")
            End If
            ' Closing the connection also ends the reader, so nothing is left open after ChkSum is
            ' set.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactor_Barcode", "AreKalaDup")
        End Try
    End Sub

    ''' <summary>
    ''' Each filter replaces the previous one on the same view. If a filter matches nothing, Item(0)
    ''' throws and the Catch logs the error and stops loading. Every later control then keeps its
    ''' designer default.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try
            ' This is the unfiltered row count, so a user with no saved rows skips all the filters
            ' below.
            If Dv.Count > 0 Then
                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='FormSize' And ObjName='0'"
                ' BtnSave_Click writes Boolean.ToString, e.g. "True", and assigning that to
                ' Checked converts it back to a Boolean.
                RdoFactor1.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='FormSize' And ObjName='2'"
                RdoFactor2.Checked = Dv.Item(0).Item("ObjValue")

                ' This row holds the person's display name in ObjName and the id in ObjValue, the
                ' reverse of the other rows, matching how BtnSave_Click writes it.
                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DefaultPeopleId'"
                TxtIdPeople.Text = Dv.Item(0).Item("ObjValue")
                TxtName.Text = Dv.Item(0).Item("ObjName")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChkType'"
                ChkType.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKVahed'"
                ChKVahed.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKDarsadMon'"
                ChKDarsadMon.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKManualCode'"
                ChKManualCode.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKBarcode'"
                ChKBarcode.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKDarsad'"
                ChKDarsad.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKJozCount'"
                ChKJozCount.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKDisc'"
                ChKDisc.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKMonAddedValue'"
                ChKMonAddedValue.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKDarsadAddedValue'"
                ChKDarsadAddedValue.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKMoneyWithAddvalue'"
                ChKMoneyWithAddvalue.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChKEndCost'"
                ChKEndCost.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='FactorIdVisable' And ObjName='TxtFactorId'"
                ChkIdFactor.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ClnBarcode'"
                ChKListKalaBarcode.Checked = Dv.Item(0).Item("ObjValue")

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='Scale' And ObjName='ChkScale'"
                ChkScale.Checked = Dv.Item(0).Item("ObjValue")


                ' These two lookups check Count first, so a stored set without these rows leaves
                ' the boxes unchanged instead of throwing. They are reached only when every
                ' earlier filter matched.
                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChkDarsadLineporsant'"
                If Dv.Count > 0 Then
                    ChkDarsadLineporsant.Checked = Dv.Item(0).Item("ObjValue")
                End If

                Dv.RowFilter = "FrmName='FrmFactor_Barcode' And ObjType='DataGridColumn' And ObjName='ChkMonLineporsant'"
                If Dv.Count > 0 Then
                    ChkMonLineporsant.Checked = Dv.Item(0).Item("ObjValue")
                End If

            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "SetData")
        End Try
    End Sub

    ''' <summary>
    ''' Returns a view over every column of the user's rows. On any error it returns the view of an
    ''' empty table, whose Count of 0 makes SetData do nothing.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Int64) As DataView
        Dim DT As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Comand As New SqlClient.SqlCommand("Select * From FactorBarcodeSetting Where IdUser=" & IdUser, ConectionBank)
                ' Load reads all rows into memory before the connection is closed below, so the
                ' view stays usable afterwards.
                DT.Load(Comand.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return DT.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "GetData")
            Return DT.DefaultView
        End Try
    End Function

    Private Sub TxtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        ' Enter is let through so the box can be left. Any other key, including Backspace, opens
        ' the person picker.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Exit Sub
        End If
        Dim obj As New People_List
        ' The typed character seeds the picker's search box, so typing "a" starts a search for
        ' "a".
        obj.TxtSearch.Text = e.KeyChar
        obj.BtnNewP.Enabled = True
        obj.ShowDialog()
        obj.Dispose()
        ' Marking the key handled stops the typed character from landing in TxtName; the box only
        ' ever shows the picked name.
        e.Handled = True
        TxtName.Focus()
        ' Tmp_Namkala and IdKala are shared values filled by the picker. An empty name means
        ' nothing was chosen, and both boxes are cleared.
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
        Else
            TxtName.Text = ""
            TxtIdPeople.Text = ""
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Each tuple ends with a comma except the last one, so a new row added at the end must
            ' move that comma.
            Dim Str As String = ""

            Str &= "(" & Id_User & ",'FrmFactor_Barcode','FormSize','0','" & RdoFactor1.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','FormSize','2','" & RdoFactor2.Checked.ToString & "'),"

            ' The N prefix keeps Unicode names intact, and doubling apostrophes keeps a name such
            ' as O'Neil inside its quoted literal.
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DefaultPeopleId',N'" & TxtName.Text.Replace("'", "''") & "','" & TxtIdPeople.Text.Replace("'", "''") & "'),"

            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChkType','" & ChkType.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKVahed','" & ChKVahed.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKDarsadMon','" & ChKDarsadMon.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKManualCode','" & ChKManualCode.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKBarcode','" & ChKBarcode.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKDarsad','" & ChKDarsad.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKJozCount','" & ChKJozCount.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKDisc','" & ChKDisc.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKMonAddedValue','" & ChKMonAddedValue.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKEndCost','" & ChKEndCost.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKDarsadAddedValue','" & ChKDarsadAddedValue.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChKMoneyWithAddvalue','" & ChKMoneyWithAddvalue.Checked.ToString & "'),"

            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChkDarsadLineporsant','" & ChkDarsadLineporsant.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ChkMonLineporsant','" & ChkMonLineporsant.Checked.ToString & "'),"

            Str &= "(" & Id_User & ",'FrmFactor_Barcode','FactorIdVisable','TxtFactorId','" & ChkIdFactor.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','DataGridColumn','ClnBarcode','" & ChKListKalaBarcode.Checked.ToString & "'),"
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','Scale','ChkScale','" & ChkScale.Checked.ToString & "'),"
            ' AutoRecivieFactor comes from ScaleSetting at load, or from the scale dialog if it
            ' was opened. SetData never reads this row back.
            Str &= "(" & Id_User & ",'FrmFactor_Barcode','Scale','AutoRecivieFactor','" & AutoRecivieFactor.ToString & "')"
            ' The dialog closes only after a successful save; on failure it stays open with the
            ' user's edits.
            If SaveData(Str, Id_User) = True Then
                Me.Close()
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes this user's rows and inserts the new set in one transaction, along with the KalaDup
    ''' update. If any step fails, everything rolls back and the old settings stay. The error is
    ''' logged, and False keeps the dialog open.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Int64) As Boolean
        ' The System.Transactions transaction lets the delete, insert and update below commit or
        ' roll back together.
        Dim TR As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Enlisting must come after the connection is open, and before any command runs, for
            ' the commands to be covered.
            ConectionBank.EnlistTransaction(TR)
            ' Only this user's FrmFactor_Barcode rows are removed, so rows for other forms or
            ' users survive the replace.
            Using Comand As New SqlClient.SqlCommand("Delete From FactorBarcodeSetting Where IdUser=" & IdUser & " and FrmName=N'FrmFactor_Barcode'", ConectionBank)
                Comand.ExecuteNonQuery()
                Comand.Parameters.Clear()
            End Using

            Using Comand As New SqlClient.SqlCommand("INSERT INTO FactorBarcodeSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, _
                                                     ConectionBank)
                Comand.ExecuteNonQuery()
                Comand.Parameters.Clear()
            End Using

            Using Comandkala As New SqlClient.SqlCommand("UPDATE SettingProgram SET KalaDup=@KalaDup  WHERE IdUser=@IdUser", ConectionBank)
                ' The .Value assignment replaces the SqlDbType passed as AddWithValue's second
                ' argument, so the parameter type is inferred from Id_User.
                Comandkala.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                ' CheckState is sent as its integer value (Unchecked 0, Checked 1), which a bit
                ' column stores as 0 or 1.
                Comandkala.Parameters.AddWithValue("@KalaDup", SqlDbType.Bit).Value = ChkSum.CheckState
                Comandkala.ExecuteNonQuery()
                Comandkala.Parameters.Clear()
            End Using

            ' The commit happens before the close; closing first would leave the enlisted work
            ' uncommitted.
            TR.Commit()
            TR.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            ' Rolling back undoes the delete too, so a failed insert never leaves the user with no
            ' settings.
            TR.Rollback()
            TR.Dispose()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "SaveData")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This also fires when SetData sets ChkScale at load, so the button's visibility follows the
    ''' stored value.
    ''' </summary>
    Private Sub ChkScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkScale.CheckedChanged
        BtnScale.Visible = ChkScale.Checked
    End Sub

    ''' <summary>
    ''' Starts False, is loaded from ScaleSetting by GetscaleAutoRecivie, can be changed through
    ''' BtnScale and is saved by BtnSave_Click.
    ''' </summary>
    Dim AutoRecivieFactor As Boolean = False

    Private Sub BtnScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnScale.Click
        Try
            Using FrmScaleC As New FrmScaleConnect
                FrmScaleC.ShowDialog()
                ' The check box is read after ShowDialog returns, however the dialog was closed,
                ' and before Using disposes the form.
                AutoRecivieFactor = FrmScaleC.ChkAutoRecivie.Checked
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "BtnScale.Click")
        End Try
    End Sub

    Private Sub GetscaleAutoRecivie()
        Try
            Dim DtScale As New DataTable
            ' IsNull turns a NULL into 0 so the Boolean conversion below cannot hit DBNull. The
            ' query is not filtered by user, and only the first row is used. Fill opens and closes
            ' the connection itself when it finds it closed.
            Dim DaScale As New SqlClient.SqlDataAdapter("Select AutoRecivie=Isnull(AutoRecivie,0) From ScaleSetting", ConectionBank)
            DaScale.Fill(DtScale)
            If DtScale.Rows.Count > 0 Then
                AutoRecivieFactor = DtScale.Rows(0).Item("AutoRecivie")
            Else
                ' No ScaleSetting row means auto-receive is off.
                AutoRecivieFactor = False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactorBarcodeSetting", "GetscaleAutoRecivie")
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Closing here writes nothing, so the stored settings stay as they were.
        Me.Close()
    End Sub


End Class
