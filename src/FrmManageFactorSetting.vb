' Loads and saves one user's checkbox, radio-button and combo-box choices for this form in the
' ManageFactorSetting table, with one row per control stored under FrmName 'ManageFactor' and its
' value kept as text. On load, GetData reads the user's rows into a DataView, and SetData walks
' that view with a series of RowFilters, falling back to fixed defaults when the user has no rows
' at all. On save, BtnSave_Click builds one multi-row VALUES list from the controls, and SaveData
' replaces the user's rows with it inside a single transaction. The ObjType/ObjName pairs written
' on save must therefore match the ones SetData filters on. GetData and SaveData share the
' ConectionBank connection, opening it when it is not open and closing it again on both success
' and failure.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmManageFactorSetting
    Private Sub FrmManageFactorSetting_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Runs before GetData, so it completes before ManageFactorSetting is queried.
            Call Creat_Table_ManageFactorSetting()

            Dim Dt As DataView = GetData(Id_User)
            ' GetData returns Nothing after it has already reported a failure; in that case
            ' SetData is skipped and every control keeps its designer state instead of the
            ' defaults SetData would apply.
            If Dt IsNot Nothing Then Call SetData(Dt)

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageFactorSetting", "FrmManageFactorSetting_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Dv is the DefaultView of the table GetData loaded, so changing its RowFilter here changes
    ''' which rows the view exposes. Only the user's own 'ManageFactor' rows are in it.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try
            ' This count is taken before any filter, so it tests whether the user has saved
            ' anything at all. The defaults in the Else branch apply only to a user with no rows;
            ' a user with some rows but not a given control's row leaves that control unchanged.
            If Dv.Count > 0 Then
                ' Each assignment replaces the previous filter rather than narrowing it, so
                ' Dv.Count afterwards counts only the rows for this one ObjName. ObjValue holds
                ' the text "True" or "False" written by BtnSave_Click, which Visual Basic converts
                ' back to Boolean on assignment.
                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkTypeFac'"
                If Dv.Count > 0 Then ChkTypeFac.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdUser'"
                If Dv.Count > 0 Then ChkIdUser.Checked = Dv(0)("ObjValue")

                ' The key is spelled 'CkhDate' to match the control name and the key BtnSave_Click
                ' writes; changing one without the others makes the saved value stop loading.
                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='CkhDate'"
                If Dv.Count > 0 Then CkhDate.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkTime'"
                If Dv.Count > 0 Then ChkTime.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMCode'"
                If Dv.Count > 0 Then ChkMCode.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkPeopleName'"
                If Dv.Count > 0 Then ChkPeopleName.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdVisitor'"
                If Dv.Count > 0 Then ChkIdVisitor.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkSanad'"
                If Dv.Count > 0 Then ChkSanad.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdf'"
                If Dv.Count > 0 Then ChkIdf.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkExit'"
                If Dv.Count > 0 Then ChkExit.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdRecive'"
                If Dv.Count > 0 Then ChkIdRecive.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdDriver'"
                If Dv.Count > 0 Then ChkIdDriver.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkAllFac'"
                If Dv.Count > 0 Then ChkAllFac.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDiscount'"
                If Dv.Count > 0 Then ChkDiscount.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkSpecialMonDiscount'"
                If Dv.Count > 0 Then ChkSpecialMonDiscount.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDiscountC'"
                If Dv.Count > 0 Then ChkDiscountC.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkCashDiscountMon'"
                If Dv.Count > 0 Then ChkCashDiscountMon.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMonAdd'"
                If Dv.Count > 0 Then ChkMonAdd.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMonDec'"
                If Dv.Count > 0 Then ChkMonDec.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkAllmon'"
                If Dv.Count > 0 Then ChkAllmon.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkCash'"
                If Dv.Count > 0 Then ChkCash.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMonHavaleh'"
                If Dv.Count > 0 Then ChkMonHavaleh.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkChk'"
                If Dv.Count > 0 Then ChkChk.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkLend'"
                If Dv.Count > 0 Then ChkLend.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkMonAddValue'"
                If Dv.Count > 0 Then ChkMonAddValue.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdFactorSell'"
                If Dv.Count > 0 Then ChkIdFactorSell.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDisc'"
                If Dv.Count > 0 Then ChkDisc.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkOficialFactor'"
                If Dv.Count > 0 Then ChkOficialFactor.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkDeliveryDate'"
                If Dv.Count > 0 Then ChkDeliveryDate.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkBank_Havaleh'"
                If Dv.Count > 0 Then ChkBank_Havaleh.Checked = Dv(0)("ObjValue")

                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='DataGridColumn' And ObjName='ChkIdFacSell'"
                If Dv.Count > 0 Then ChkIdFacSell.Checked = Dv(0)("ObjValue")

                ' Only RdoPeopleManualCode is stored, so its partner RdoFactorManualCode is set to
                ' the opposite here. For example, a stored "False" leaves RdoPeopleManualCode
                ' unchecked and RdoFactorManualCode checked.
                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='PrintList' And ObjName='RdoPeopleManualCode'"
                If Dv.Count > 0 Then
                    RdoPeopleManualCode.Checked = Dv(0)("ObjValue")
                    RdoFactorManualCode.Checked = Not RdoPeopleManualCode.Checked
                Else
                    RdoPeopleManualCode.Checked = True
                End If

                ' The key is 'CmbFac' but the control is CmbFactorType. ObjValue is the index as
                ' text, such as "2", converted to Integer on assignment.
                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='ComboBoxIndex' And ObjName='CmbFac'"
                If Dv.Count > 0 Then
                    CmbFactorType.SelectedIndex = Dv(0)("ObjValue")
                Else
                    CmbFactorType.SelectedIndex = 0
                End If

                ' The key is 'DgvSort' but the control is CmbSort. A missing row falls back to
                ' index 0, as above.
                Dv.RowFilter = "FrmName='ManageFactor' And ObjType='ComboBoxIndex' And ObjName='DgvSort'"
                If Dv.Count > 0 Then
                    CmbSort.SelectedIndex = Dv(0)("ObjValue")
                Else
                    CmbSort.SelectedIndex = 0
                End If

            Else
                'Columns
                ChkTypeFac.Checked = True
                ChkIdUser.Checked = True
                CkhDate.Checked = True
                ChkTime.Checked = False
                ChkMCode.Checked = True
                ChkPeopleName.Checked = True
                ChkIdVisitor.Checked = True
                ChkSanad.Checked = True
                ChkIdf.Checked = True
                ChkExit.Checked = True
                ChkIdRecive.Checked = True
                ChkIdDriver.Checked = True
                ChkAllFac.Checked = True
                ChkDiscount.Checked = True
                ChkSpecialMonDiscount.Checked = True
                ChkDiscountC.Checked = True
                ChkCashDiscountMon.Checked = True
                ChkMonAdd.Checked = True
                ChkMonDec.Checked = True
                ChkAllmon.Checked = True
                ChkCash.Checked = True
                ChkMonHavaleh.Checked = True
                ChkChk.Checked = True
                ChkLend.Checked = True
                ChkMonAddValue.Checked = True
                ChkIdFactorSell.Checked = True
                ChkDisc.Checked = True
                ChkOficialFactor.Checked = True
                ChkDeliveryDate.Checked = True
                ChkBank_Havaleh.Checked = True
                ChkIdFacSell.Checked = True
                RdoPeopleManualCode.Checked = True

                CmbFactorType.SelectedIndex = 0
                CmbSort.SelectedIndex = 0
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Reads all of the user's rows for FrmName 'ManageFactor' from ManageFactorSetting and returns
    ''' them as the table's DefaultView. It returns Nothing on failure, after reporting the error.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Long) As DataView
        Dim Sql As String
        Dim Dt As New DataTable
        Try
            ' This parses as (State = Open) = False, so it opens the connection only when it is
            ' not already open. For example, a Closed state gives False = False, which is True,
            ' and the connection is opened.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' IdUser is a Long, so the concatenated text is always a plain integer literal.
            Sql = "Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From [ManageFactorSetting] Where FrmName=N'ManageFactor' And [IdUser]=" & IdUser
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                ' Dt.Load reads every row before the reader is disposed with the command, so the
                ' connection can be closed on the next line while the data stays in Dt.
                Call Dt.Load(Cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' The caller filters this view directly; no copy of the table is made.
            GetData = Dt.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageFactorSetting", "GetData")
            ' Load checks for this Nothing before calling SetData.
            GetData = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Produces one tuple per control, 34 in all: 31 column checkboxes, one radio button and two
    ''' combo indexes. The tuples are joined by commas into a single VALUES list for SaveData.
    ''' </summary>
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim InsertQuery As String = ""
            ' Boolean.ToString yields "True" or "False", which is the text SetData converts back
            ' when loading.
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkTypeFac','" & ChkTypeFac.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdUser','" & ChkIdUser.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','CkhDate','" & CkhDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkTime','" & ChkTime.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkMCode','" & ChkMCode.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkPeopleName','" & ChkPeopleName.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdVisitor','" & ChkIdVisitor.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkSanad','" & ChkSanad.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdf','" & ChkIdf.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkExit','" & ChkExit.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdRecive','" & ChkIdRecive.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdDriver','" & ChkIdDriver.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkAllFac','" & ChkAllFac.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkDiscount','" & ChkDiscount.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkSpecialMonDiscount','" & ChkSpecialMonDiscount.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkDiscountC','" & ChkDiscountC.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkCashDiscountMon','" & ChkCashDiscountMon.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkMonAdd','" & ChkMonAdd.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkMonDec','" & ChkMonDec.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkAllmon','" & ChkAllmon.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkCash','" & ChkCash.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkMonHavaleh','" & ChkMonHavaleh.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkChk','" & ChkChk.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkLend','" & ChkLend.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkMonAddValue','" & ChkMonAddValue.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdFactorSell','" & ChkIdFactorSell.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkDisc','" & ChkDisc.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkOficialFactor','" & ChkOficialFactor.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkDeliveryDate','" & ChkDeliveryDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkBank_Havaleh','" & ChkBank_Havaleh.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'ManageFactor','DataGridColumn','ChkIdFacSell','" & ChkIdFacSell.Checked.ToString & "'),"
            ' RdoFactorManualCode is not saved because SetData derives it as the inverse of this
            ' value.
            InsertQuery &= "(" & Id_User & ",'ManageFactor','PrintList','RdoPeopleManualCode','" & RdoPeopleManualCode.Checked.ToString & "'),"
            ' SelectedIndex is written as text, e.g. '0'. With no item selected it would be '-1',
            ' which SetData would then try to restore.
            InsertQuery &= "(" & Id_User & ",'ManageFactor','ComboBoxIndex','CmbFac','" & CmbFactorType.SelectedIndex & "'),"
            ' The last tuple has no trailing comma because the list is appended as-is after VALUES
            ' in SaveData.
            InsertQuery &= "(" & Id_User & ",'ManageFactor','ComboBoxIndex','DgvSort','" & CmbSort.SelectedIndex & "')"

            ' The form closes only when the save succeeds. After a failure it stays open with the
            ' user's choices intact so they can try again.
            If SaveData(InsertQuery, Id_User) Then
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageFactorSetting", "BtnSave_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces all ManageFactor rows for IdUser with the given VALUES list in one transaction.
    ''' Returns False on any failure after reporting the error.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Long) As Boolean
        ' InsertQuery must be a non-empty, comma-separated list of complete tuples. An empty or
        ' malformed list makes the INSERT fail, and the rollback then also restores the deleted
        ' rows.
        Dim Sql As String
        ' Created before the connection is touched, so it exists for the Rollback in the Catch
        ' block even when Open or EnlistTransaction is what throws.
        Dim TranSql As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' The connection must already be open to enlist. Enlisting it makes both the DELETE
            ' and the INSERT below part of this one transaction.
            ConectionBank.EnlistTransaction(TranSql)

            ' The user's previous rows are removed first so the INSERT cannot produce a second row
            ' for the same control. SetData reads only the first match for each key.
            Sql = "Delete From ManageFactorSetting Where IdUser=" & IdUser & " and FrmName=N'ManageFactor'"
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                Call Cmd.ExecuteNonQuery()
                Call Cmd.Parameters.Clear()
            End Using

            ' Because the DELETE is not yet committed, a failure here rolls it back too. The user
            ' then keeps their previous settings rather than ending up with none.
            Sql = "INSERT INTO ManageFactorSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery
            Using Cmd As New SqlCommand(Sql, ConectionBank)
                Call Cmd.ExecuteNonQuery()
                Call Cmd.Parameters.Clear()
            End Using


            ' The delete and the insert become visible together only at this commit.
            TranSql.Commit()
            TranSql.Dispose()

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            SaveData = True
        Catch ex As Exception
            ' This undoes the uncommitted DELETE and INSERT before the connection is closed and
            ' the error is reported.
            TranSql.Rollback()
            TranSql.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageFactorSetting", "SaveData")
            SaveData = False
        End Try
    End Function

    ''' <summary>
    ''' Closes the form without writing anything, so the stored settings stay as they were when the
    ''' form was opened.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        Call Me.Close()
    End Sub
End Class
