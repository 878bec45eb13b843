' Keeps one user's set of checkbox choices in a DelayFactorSetting table, one row per checkbox,
' keyed by the user, the form name 'FrmDelayFactor' and the checkbox name, with the checked state
' stored as text. On load, GetData makes sure the table exists and reads this user's rows, and
' SetData copies each stored value onto its matching checkbox. Saving rebuilds all nineteen rows
' from the current checkboxes, and SaveData replaces the user's old rows inside one transaction.
' Every database call opens the shared ConectionBank if needed and closes it again before
' returning, both on success and on failure.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmDelayFactorSetting
#Region "Events"

    ''' <summary>
    ''' Runs once when the form opens. A Nothing view means GetData has already reported its error,
    ''' so the checkboxes keep their designer defaults.
    ''' </summary>
    Private Sub FrmDelayFactorSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Dv As DataView = GetData(Id_User)
            If Dv IsNot Nothing Then
                SetData(Dv)
            End If
        Catch ex As Exception
            ' The form and method names go to GetError with the message and stack trace, so the
            ' report shows where the failure arose.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactorSetting", "FrmDelayFactorSetting_Load")
        End Try
    End Sub
#End Region

#Region "Function"


    ''' <summary>
    ''' Each block narrows the same view to one checkbox's row and applies the first match. A
    ''' checkbox with no stored row keeps its current state. Stored values are the text "True" or
    ''' "False" written by BtnSave_Click, and Visual Basic converts that text to Boolean on
    ''' assignment.
    ''' </summary>
    Private Sub SetData(Dv As DataView)
        Try
            ' An empty view means the user has never saved, for example on the first run after
            ' GetData created the table, so every checkbox is left as it is.
            If Dv.Count > 0 Then
                ' Setting RowFilter replaces the previous filter instead of narrowing it further,
                ' so each block sees the whole view and the order of the blocks does not matter.
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkTell1'")
                If Dv.Count > 0 Then ChkTell1.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkTell2'")
                If Dv.Count > 0 Then ChkTell2.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChKDate'")
                If Dv.Count > 0 Then ChKDate.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChKExitFactorDate'")
                If Dv.Count > 0 Then ChKExitFactorDate.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChKEndDate'")
                If Dv.Count > 0 Then ChKEndDate.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkPayDate'")
                If Dv.Count > 0 Then ChkPayDate.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkKindFrosh'")
                If Dv.Count > 0 Then ChkKindFrosh.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkRate'")
                If Dv.Count > 0 Then ChkRate.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkTimeRemain'")
                If Dv.Count > 0 Then ChkTimeRemain.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkNumDay'")
                If Dv.Count > 0 Then ChkNumDay.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkRemain'")
                If Dv.Count > 0 Then ChkRemain.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkPay'")
                If Dv.Count > 0 Then ChkPay.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkIdPaySanad'")
                If Dv.Count > 0 Then ChkIdPaySanad.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkDisc'")
                If Dv.Count > 0 Then ChkDisc.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkGroup'")
                If Dv.Count > 0 Then ChkGroup.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkVisitorNam'")
                If Dv.Count > 0 Then ChkVisitorNam.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkReciveNam'")
                If Dv.Count > 0 Then ChkReciveNam.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkCashCollector'")
                If Dv.Count > 0 Then ChkCashCollector.Checked = Dv.Item(0)("ObjValue")
                Dv.RowFilter = ("FrmName='FrmDelayFactor' And ObjType='DataGridColumn' And ObjName='ChkDriverNam'")
                If Dv.Count > 0 Then ChkDriverNam.Checked = Dv.Item(0)("ObjValue")

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a view over this user's rows, or Nothing after reporting an error. The table is
    ''' created on first use, so a new database needs no separate setup step.
    ''' </summary>
    Private Function GetData(IdUser As Long) As DataView
        Dim Dt As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The batch runs the conditional CREATE TABLE first and then the SELECT, so the reader
            ' returns the SELECT result even on the run that creates the table. IdUser references
            ' Define_User, so rows can only be stored for a user that exists there.
            Using Cmd As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DelayFactorSetting' ) BEGIN CREATE TABLE [dbo].[DelayFactorSetting] ( [Id] BIGINT IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdUser] BIGINT FOREIGN KEY REFERENCES Define_User(Id) ,[FrmName] nvarchar(50) ,[ObjType] nvarchar(50),ObjName nvarchar(50),ObjValue nvarchar(50)) END;" & _
                                        "Select * From DelayFactorSetting Where FrmName=N'FrmDelayFactor' And IdUser=@IdUser", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdUser", IdUser)
                ' DataTable.Load reads the whole result into Dt before the Using block disposes
                ' the command, so the view stays usable after the connection closes.
                Dt.Load(Cmd.ExecuteReader)

            End Using
            ' The connection is closed after every read, which is why each method opens it again
            ' when it starts.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return Dt.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactorSetting", "GetData")
            Return Nothing
        End Try
    End Function

#End Region

#Region "Button"

    ''' <summary>
    ''' Builds the VALUES list for all nineteen checkboxes. For a user whose Id_User is 5 and with
    ''' ChkTell1 ticked, the first tuple is (5,'FrmDelayFactor','DataGridColumn','ChkTell1','True'),
    ''' and each ObjName matches the filter SetData uses to read it back.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            Dim InsertQuery As String = ""
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkTell1','" & ChkTell1.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkTell2','" & ChkTell2.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChKDate','" & ChKDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChKExitFactorDate','" & ChKExitFactorDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChKEndDate','" & ChKEndDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkPayDate','" & ChkPayDate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkKindFrosh','" & ChkKindFrosh.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkRate','" & ChkRate.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkTimeRemain','" & ChkTimeRemain.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkNumDay','" & ChkNumDay.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkRemain','" & ChkRemain.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkPay','" & ChkPay.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkIdPaySanad','" & ChkIdPaySanad.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkDisc','" & ChkDisc.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkGroup','" & ChkGroup.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkVisitorNam','" & ChkVisitorNam.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkReciveNam','" & ChkReciveNam.Checked.ToString & "'),"
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkCashCollector','" & ChkCashCollector.Checked.ToString & "'),"
            ' The last tuple has no trailing comma because SaveData appends this list directly
            ' after VALUES.
            InsertQuery &= "(" & Id_User & ",'FrmDelayFactor','DataGridColumn','ChkDriverNam','" & ChkDriverNam.Checked.ToString & "')"
            ' The form stays open when the save fails, and SaveData reports the error in that case.
            If SaveData(InsertQuery, Id_User) = True Then Me.Close()

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactorSetting", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes and reinserts inside one CommittableTransaction, so the user ends up with either the
    ''' old set or the complete new one. Returns True only after the commit; otherwise it returns
    ''' False after reporting the error.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Long) As Boolean
        Dim tx As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The connection has to be open before it can enlist, and enlisting ties both of the
            ' following commands to tx.
            ConectionBank.EnlistTransaction(tx)
            ' Removing the old rows first leaves exactly one row per checkbox after the insert, so
            ' the first match in SetData is always the newest value.
            Using Cmd7 As New SqlCommand("Delete From DelayFactorSetting Where IdUser=@IdUser and FrmName=N'FrmDelayFactor'", ConectionBank)
                Cmd7.Parameters.AddWithValue("@IdUser", IdUser)
                Cmd7.ExecuteNonQuery() : Cmd7.Parameters.Clear()
            End Using
            ' Both statements share the connection, which is enlisted in tx, so neither takes
            ' effect until the commit.
            Using CmdInsert As New SqlCommand("INSERT INTO DelayFactorSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, ConectionBank)
                CmdInsert.ExecuteNonQuery() : CmdInsert.Parameters.Clear()
            End Using

            tx.Commit()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rolling back also undoes the delete when the insert fails, so the earlier settings
            ' survive. The connection is still closed before the error is reported.
            tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDelayFactorSetting", "SaveData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes without touching the table, so any checkbox changes made since the form opened are
    ''' discarded.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

#End Region

End Class
