' Lets a user choose which columns of the mobile factor management grid are shown, and stores each
' choice as a row in ManageFactorSetting keyed by user, form name, object type and object name. On
' load, GetData reads the user's rows and SetData turns each stored ObjValue back into a checkbox
' state; when there are no stored rows, every box starts checked. Saving builds one VALUES tuple
' per checkbox, and SaveData deletes the user's old rows and inserts the new ones in one
' transaction on the shared connection ConectionBank. The ObjName strings in BtnSave_Click and
' SetData must match exactly for a saved choice to be read back.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmMobileManageFactorSetting
    Private Sub FrmMobileManageFactorSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Creat_Table_ManageFactorSetting()
            Dim Dv As DataView = GetData(Id_User)
            ' GetData returns Nothing only when the query fails, after it has logged the error,
            ' and then the checkboxes keep their designer states. An empty result is still a view
            ' and goes to SetData, which then checks every box.
            If Dv IsNot Nothing Then
                SetData(Dv)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMobileManageFactorSetting", "FrmMobileManageFactorSetting_Load")
        End Try
    End Sub
    ''' <summary>
    ''' The outer Count test looks at the unfiltered view, so a single stored row for the user is
    ''' enough to take the stored branch. In that branch, a checkbox whose own row is absent keeps
    ''' its current state instead of defaulting to checked.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try
            If Dv.Count > 0 Then

                ' Each assignment to RowFilter replaces the previous filter instead of narrowing
                ' it, so Dv.Count afterwards counts only the rows for this one ObjName. Item(0)
                ' takes the first match if more than one exists.
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkNamVisitor'"
                If Dv.Count > 0 Then
                    ' ObjValue holds the text written by Checked.ToString in BtnSave_Click, such
                    ' as "True" or "False", and CType turns that string back into a Boolean. Any
                    ' other text throws, the handler at the end of this method catches it, and the
                    ' later checkboxes keep their prior states.
                    ChkNamVisitor.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDistributerName'"
                If Dv.Count > 0 Then
                    ChkDistributerName.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                ' The stored name is 'CkhUser', spelled the same as the control, and BtnSave_Click
                ' writes that same spelling. Changing only one side would stop this setting from
                ' loading.
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='CkhUser'"
                If Dv.Count > 0 Then
                    CkhUser.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDate'"
                If Dv.Count > 0 Then
                    ChkDate.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkSaveTime'"
                If Dv.Count > 0 Then
                    ChkSaveTime.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkTime'"
                If Dv.Count > 0 Then
                    ChkTime.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkVisitDuration'"
                If Dv.Count > 0 Then
                    ChkVisitDuration.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMCode'"
                If Dv.Count > 0 Then
                    ChkMCode.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkGroupNam'"
                If Dv.Count > 0 Then
                    ChkGroupNam.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkCity'"
                If Dv.Count > 0 Then
                    ChkCity.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If
                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkPath'"
                If Dv.Count > 0 Then
                    ChkPath.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkNamKind'"
                If Dv.Count > 0 Then
                    ChkNamKind.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkRate'"
                If Dv.Count > 0 Then
                    ChkRate.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkState'"
                If Dv.Count > 0 Then
                    ChkState.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkTempConfirmName'"
                If Dv.Count > 0 Then
                    ChkTempConfirmName.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDisc'"
                If Dv.Count > 0 Then
                    ChkDisc.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDeliveryDate'"
                If Dv.Count > 0 Then
                    ChkDeliveryDate.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkStateDelivered'"
                If Dv.Count > 0 Then
                    ChkStateDelivered.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkClnSumWeight'"
                If Dv.Count > 0 Then
                    ChkClnSumWeight.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkClnSumKol'"
                If Dv.Count > 0 Then
                    ChkClnSumKol.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If

                Dv.RowFilter = "FrmName='MobileManageFactor' And ObjType='DataGridColumn' And ObjName='ChkAnbar'"
                If Dv.Count > 0 Then
                    ChkAnbar.Checked = CType(Dv.Item(0).Item("ObjValue"), Boolean)
                End If


            Else
                ' No row exists for this user, as on first use, so every column starts visible.
                ChkNamVisitor.Checked = True
                ChkDistributerName.Checked = True
                CkhUser.Checked = True
                ChkDate.Checked = True
                ChkSaveTime.Checked = True
                ChkTime.Checked = True
                ChkVisitDuration.Checked = True
                ChkMCode.Checked = True
                ChkGroupNam.Checked = True
                ChkCity.Checked = True
                ChkPath.Checked = True
                ChkNamKind.Checked = True
                ChkRate.Checked = True
                ChkState.Checked = True
                ChkTempConfirmName.Checked = True
                ChkDisc.Checked = True
                ChkDeliveryDate.Checked = True
                ChkStateDelivered.Checked = True
                ChkClnSumWeight.Checked = True
                ChkClnSumKol.Checked = True
                ChkAnbar.Checked = True


            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads every row this user has for the MobileManageFactor form into a DataTable and returns
    ''' its DefaultView, which SetData then filters once per checkbox. The connection is opened only
    ''' if it is not already open, and it is closed again on both the success and the failure path.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Int64) As DataView
        Dim Dt As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using command As SqlCommand = New SqlCommand("Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From [ManageFactorSetting] Where FrmName=N'MobileManageFactor' And [IdUser]=@IdUser", ConectionBank)
                ' The user id is bound as a parameter, not joined into the query text.
                command.Parameters.AddWithValue("@IdUser", IdUser)
                Dt.Load(command.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return Dt.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMobileManageFactorSetting", "GetData")
            Return Nothing
        End Try
    End Function
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Builds the VALUES list for one multi-row INSERT: 21 tuples, one per checkbox, with
            ' commas between them and none after the last. Every tuple reuses the @IdUser
            ' placeholder, which SaveData binds once. The only text joined in from the controls is
            ' True or False from Checked.ToString.
            Dim Query_Str As String = ""
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkNamVisitor','" & ChkNamVisitor.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkDistributerName','" & ChkDistributerName.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','CkhUser','" & CkhUser.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkDate','" & ChkDate.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkSaveTime','" & ChkSaveTime.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkTime','" & ChkTime.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkVisitDuration','" & ChkVisitDuration.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkMCode','" & ChkMCode.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkGroupNam','" & ChkGroupNam.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkCity','" & ChkCity.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkPath','" & ChkPath.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkNamKind','" & ChkNamKind.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkRate','" & ChkRate.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkState','" & ChkState.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkTempConfirmName','" & ChkTempConfirmName.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkDisc','" & ChkDisc.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkDeliveryDate','" & ChkDeliveryDate.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkStateDelivered','" & ChkStateDelivered.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkClnSumWeight','" & ChkClnSumWeight.Checked.ToString & "'),"
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkClnSumKol','" & ChkClnSumKol.Checked.ToString & "'),"
            ' The last tuple has no trailing comma. Adding a checkbox means putting a comma on
            ' this line, adding a new last tuple and adding a matching filter block in SetData.
            Query_Str &= "(@IdUser,'MobileManageFactor','DataGridColumn','ChkAnbar','" & ChkAnbar.Checked.ToString & "')"

            ' When the save fails, the form stays open, because SaveData logs the error and
            ' returns False instead of raising it.
            If SaveData(Query_Str, Id_User) Then
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMobileManageFactorSetting", "BtnSave_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the user's whole set of MobileManageFactor rows by deleting and then inserting.
    ''' Both commands run on ConectionBank enlisted in one CommittableTransaction, so either both
    ''' take effect or, after Rollback, the old rows remain. Deleting first keeps one row per
    ''' ObjName for the user, which SetData relies on when it reads Item(0).
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Int64) As Boolean
        Dim ts As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Enlisting after the connection is open ties both commands below to ts. Without it, a
            ' failed INSERT would leave the DELETE in place and the user with no stored rows, so
            ' the next load would check every box.
            ConectionBank.EnlistTransaction(ts)
            Using command As SqlCommand = New SqlCommand("Delete From ManageFactorSetting Where IdUser=@IdUser and FrmName=N'MobileManageFactor'", ConectionBank)
                command.Parameters.AddWithValue("@IdUser", IdUser)
                command.ExecuteNonQuery()
                command.Parameters.Clear()
            End Using
            ' InsertQuery is appended to the statement text, and the @IdUser in each of its tuples
            ' resolves to the single parameter added on the next line.
            Using command As SqlCommand = New SqlCommand("INSERT INTO ManageFactorSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, ConectionBank)
                command.Parameters.AddWithValue("@IdUser", IdUser)
                command.ExecuteNonQuery()
                command.Parameters.Clear()
            End Using
            ' The transaction is committed and disposed before the connection is closed.
            ts.Commit()
            ts.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            ' Logs the error and returns False, and the caller leaves the form open.
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMobileManageFactorSetting", "SaveData")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Closes without writing anything, so the stored settings stay as they were last saved.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
