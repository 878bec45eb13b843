' Lets a user pick which columns of the Manage_Get_Pay_Chk grid are shown, plus one calculation
' option, and stores the choices per user in the ManageChkSetting table. On load, GetData reads
' all of the user's rows and SetData copies each stored ObjValue onto the checkbox whose name
' matches ObjName. On save, BtnSave_Click builds one VALUES tuple per checkbox and SaveData
' replaces the user's Manage_Get_Pay_Chk rows with them. Adding a checkbox takes three matching
' edits: a filter in SetData, a default in its second branch, and a tuple in BtnSave_Click, all
' with the same ObjName text.
Imports System.Data.SqlClient

Public Class FrmManageChkSetting
    ''' <summary>
    ''' Runs Creat_Table_ManageChkSetting before reading, then fills the checkboxes from the current
    ''' user's stored rows. When GetData returns Nothing after an error, SetData is skipped and
    ''' every checkbox keeps its designer state.
    ''' </summary>
    Private Sub FrmManageChkSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Creat_Table_ManageChkSetting()

            Dim Dv As DataView
            Dv = GetData(Id_User)
            If Dv IsNot Nothing Then
                SetData(Dv)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmManageChkSetting", "FrmManageChkSetting_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Chooses stored values or defaults from the view's row count. The stored ObjValue strings are
    ''' the "True"/"False" text written by BtnSave_Click, and VB converts them to Boolean when they
    ''' are assigned to Checked.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try
            ' The count covers every row of the user, whatever its FrmName, because GetData does
            ' not filter by form. A user with rows only for other forms therefore takes this
            ' branch, and each checkbox with no matching row keeps its designer state instead of
            ' the default below.
            If Dv.Count > 0 Then
                'manage_chk
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkId'"
                ' If a row is missing for one name, only that checkbox is skipped. A conversion
                ' error on any value jumps to the Catch below, and every checkbox after it is left
                ' as it was.
                If Dv.Count > 0 Then ChkId.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkIdBook'"
                If Dv.Count > 0 Then ChkIdBook.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkGetDate'"
                If Dv.Count > 0 Then ChkGetDate.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkTime'"
                If Dv.Count > 0 Then ChkTime.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkpayDate'"
                If Dv.Count > 0 Then ChkpayDate.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkDateback'"
                If Dv.Count > 0 Then ChkDateback.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='Chkday'"
                If Dv.Count > 0 Then Chkday.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkMoneyChk'"
                If Dv.Count > 0 Then ChkMoneyChk.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkRstate'"
                If Dv.Count > 0 Then ChkRstate.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkChkMandeh'"
                If Dv.Count > 0 Then ChkChkMandeh.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkNumChk'"
                If Dv.Count > 0 Then ChkNumChk.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkBank'"
                If Dv.Count > 0 Then ChkBank.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkShobeh'"
                If Dv.Count > 0 Then ChkShobeh.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkSayadiNumber'"
                If Dv.Count > 0 Then ChkSayadiNumber.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkIssuerConfirmation'"
                If Dv.Count > 0 Then ChkIssuerConfirmation.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkRecipientConfirmation'"
                If Dv.Count > 0 Then ChkRecipientConfirmation.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='Chkidnam'"
                If Dv.Count > 0 Then Chkidnam.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkPeople'"
                If Dv.Count > 0 Then ChkPeople.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkPrimitivePeopleCode'"
                If Dv.Count > 0 Then ChkPrimitivePeopleCode.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkPrimitivePeopleName'"
                If Dv.Count > 0 Then ChkPrimitivePeopleName.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkAddress'"
                If Dv.Count > 0 Then ChkAddress.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='Chkvisitor_name'"
                If Dv.Count > 0 Then Chkvisitor_name.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkDisc'"
                If Dv.Count > 0 Then ChkDisc.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkVosolB'"
                If Dv.Count > 0 Then ChkVosolB.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='Chkbrat'"
                If Dv.Count > 0 Then Chkbrat.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkTell'"
                If Dv.Count > 0 Then ChkTell.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='Chkbox_name'"
                If Dv.Count > 0 Then Chkbox_name.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkNumber'"
                If Dv.Count > 0 Then ChkNumber.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkNameType'"
                If Dv.Count > 0 Then ChkNameType.Checked = Dv.Item(0).Item("ObjValue")
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='DataGridColumn' And ObjName='ChkCurrent_Number_Type'"
                If Dv.Count > 0 Then ChkCurrent_Number_Type.Checked = Dv.Item(0).Item("ObjValue")

                ' This row uses ObjType CalculationSettings, so the filter must name that type and
                ' not DataGridColumn or nothing matches.
                Dv.RowFilter = "FrmName='Manage_Get_Pay_Chk' And ObjType='CalculationSettings' And ObjName='ChkStartDayType'"
                If Dv.Count > 0 Then ChkStartDayType.Checked = Dv.Item(0).Item("ObjValue")
            Else
                'manage_chk
                ChkId.Checked = True
                ' With no saved rows, every grid column defaults to shown. ChkStartDayType is the
                ' one setting that defaults to unchecked.
                ChkIdBook.Checked = True
                ChkGetDate.Checked = True
                ChkTime.Checked = True
                ChkpayDate.Checked = True
                ChkDateback.Checked = True
                Chkday.Checked = True
                ChkMoneyChk.Checked = True
                ChkRstate.Checked = True
                ChkChkMandeh.Checked = True
                ChkNumChk.Checked = True
                ChkBank.Checked = True
                ChkShobeh.Checked = True
                ChkSayadiNumber.Checked = True
                ChkIssuerConfirmation.Checked = True
                ChkRecipientConfirmation.Checked = True
                Chkidnam.Checked = True
                ChkPeople.Checked = True
                ChkPrimitivePeopleCode.Checked = True
                ChkPrimitivePeopleName.Checked = True
                ChkAddress.Checked = True
                Chkvisitor_name.Checked = True
                ChkDisc.Checked = True
                ChkVosolB.Checked = True
                Chkbrat.Checked = True
                ChkTell.Checked = True
                Chkbox_name.Checked = True
                ChkNumber.Checked = True
                ChkNameType.Checked = True
                ChkCurrent_Number_Type.Checked = True
                'CalculationSettings
                ChkStartDayType.Checked = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads every row for the user from ManageChkSetting into a new DataTable and returns its
    ''' DefaultView for SetData to filter. Returns Nothing on any error after reporting it, and
    ''' returns an empty view for a user with no rows.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Int64) As DataView
        Dim Dt As New DataTable
        Try
            ' The shared connection is opened only when it is not already open, and it is closed
            ' again below, so it is left closed after the read.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The user id is sent as a parameter. FrmName is not filtered here, so SetData narrows
            ' the rows itself.
            Using CommandSelect As New SqlCommand("Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From ManageChkSetting Where IdUser=@IdUser", ConectionBank)
                CommandSelect.Parameters.AddWithValue("@IdUser", IdUser)
                ' DataTable.Load reads the whole result set, so the table holds all rows before
                ' the connection is closed on the next line.
                Dt.Load(CommandSelect.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return Dt.DefaultView
        Catch ex As Exception
            ' Closes the connection on failure too, so a later GetData or SaveData does not find
            ' it left open by this call.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmManageChkSetting", "GetData")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the VALUES part of a multi-row INSERT with 31 tuples: 30 DataGridColumn rows and one
    ''' CalculationSettings row. Each tuple follows the form
    ''' (IdUser,FrmName,ObjType,ObjName,ObjValue). For user 5 with ChkId checked, the first tuple is
    ''' (5,'Manage_Get_Pay_Chk','DataGridColumn','ChkId','True'),.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Starts empty, and each tuple appends a trailing comma so the next one can follow.
            Dim InsertQuery As String = ""
            'manage_chk
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkId','" & ChkId.Checked.ToString & "'),"
            ' The ObjName text in each tuple must be spelled exactly as in the matching SetData
            ' filter, case included, or that checkbox will not be restored on load.
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkIdBook','" & ChkIdBook.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkGetDate','" & ChkGetDate.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkTime','" & ChkTime.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkpayDate','" & ChkpayDate.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkDateback','" & ChkDateback.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','Chkday','" & Chkday.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkMoneyChk','" & ChkMoneyChk.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkRstate','" & ChkRstate.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkChkMandeh','" & ChkChkMandeh.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkNumChk','" & ChkNumChk.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkBank','" & ChkBank.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkShobeh','" & ChkShobeh.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkSayadiNumber','" & ChkSayadiNumber.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkIssuerConfirmation','" & ChkIssuerConfirmation.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkRecipientConfirmation','" & ChkRecipientConfirmation.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','Chkidnam','" & Chkidnam.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkPeople','" & ChkPeople.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkPrimitivePeopleCode','" & ChkPrimitivePeopleCode.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkPrimitivePeopleName','" & ChkPrimitivePeopleName.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkAddress','" & ChkAddress.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','Chkvisitor_name','" & Chkvisitor_name.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkDisc','" & ChkDisc.Checked.ToString & "'),"
            InsertQuery &=
              "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkVosolB','" & ChkVosolB.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','Chkbrat','" & Chkbrat.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkTell','" & ChkTell.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','Chkbox_name','" & Chkbox_name.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkNumber','" & ChkNumber.Checked.ToString & "'),"
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkNameType','" & ChkNameType.Checked.ToString & "'),"
            ' Still ends with a comma because one more tuple follows.
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','DataGridColumn','ChkCurrent_Number_Type','" & ChkCurrent_Number_Type.Checked.ToString & "'),"

            ' This tuple has no trailing comma because it closes the VALUES list. New tuples go
            ' before it, or they must move the comma.
            InsertQuery &=
                "(" & Id_User & ",'Manage_Get_Pay_Chk','CalculationSettings','ChkStartDayType','" & ChkStartDayType.Checked.ToString & "')"
            ' The form closes only when SaveData reports success, so a failed save leaves the
            ' user's choices on screen.
            If SaveData(InsertQuery, Id_User) Then
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmManageChkSetting", "BtnSave_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the delete and the insert in one transaction, so a failed insert rolls back and the
    ''' user's earlier rows survive. Reports the error and returns False on failure, and the caller
    ''' then leaves the window open.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Int64) As Boolean
        ' A System.Transactions transaction that the connection joins below, so the delete and the
        ' insert commit or roll back together.
        Dim TransactionScope As New System.Transactions.CommittableTransaction()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Enlisting must come after the connection is open and before either command runs, so
            ' both commands take part in the transaction.
            ConectionBank.EnlistTransaction(TransactionScope)
            ' Removes only this form's rows for the user, so the user's rows for other FrmName
            ' values survive the save. Deleting first stops repeated saves from piling up
            ' duplicate rows for the same ObjName.
            Using CommandDelete As New SqlCommand("Delete From ManageChkSetting Where IdUser=@IdUser and FrmName=N'Manage_Get_Pay_Chk'", ConectionBank)
                CommandDelete.Parameters.AddWithValue("@IdUser", IdUser)
                CommandDelete.ExecuteNonQuery()
                CommandDelete.Parameters.Clear()
            End Using
            ' The tuples are joined directly onto the statement text and no parameters are bound,
            ' so Parameters.Clear has nothing to remove here.
            Using CommandInsert As New SqlCommand("INSERT INTO ManageChkSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, ConectionBank)
                CommandInsert.ExecuteNonQuery()
                CommandInsert.Parameters.Clear()
            End Using
            ' Commit comes before Close, so the rows are stored before the connection is released.
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Undoes the delete as well as any partial insert, then closes the connection and
            ' reports the error.
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmManageChkSetting", "SaveData")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Closes without saving, so anything changed since load is discarded.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
