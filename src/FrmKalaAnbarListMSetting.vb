' Lets the current user pick which check boxes tagged as grid columns are on, and whether a sort
' order applies, storing each choice as one row in the KalaListSetting table keyed by user and
' form name. On load the form makes sure the table exists, reads the user's rows through GetData,
' and SetData copies them onto the check boxes and the sort combo, falling back to fixed defaults
' when the user has no rows. BtnSave_Click turns the controls back into a VALUES list, and
' SaveData replaces the user's rows inside one transaction. All database work goes through the
' shared ConectionBank connection, which each method opens if needed and closes again itself.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmKalaAnbarListMSetting

    Private Sub FrmKalaAnbarListMSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The table is created first so that the SELECT in GetData has something to read on a
            ' first run.
            Call PublicFunction.Creat_Table_KalaListSetting()
            ' GetData returns Nothing only after it has already reported an error, so SetData is
            ' skipped and the controls keep their designer state. An empty view, by contrast, does
            ' reach SetData and gets the defaults.
            Dim Dv As DataView = GetData(PublicFunction.Id_User)
            If Not Dv Is Nothing Then
                Call SetData(Dv)
            End If
            ' Visibility is set after SetData, so a hidden box still holds its stored value, and
            ' BtnSave_Click writes it back because it saves every box whatever its Visible state.
            ChkLatestBuyFe.Visible = Not PublicFunction.DoNotShowFeBuy
            If PublicFunction.Ver5Light_State = 1 Then
                ChkBigCost.Visible = False
                ChkEndCost.Visible = False
            End If
            ' Only an ExpState of 0 changes anything here. With PartNumber 0 all three boxes are
            ' hidden, and with PartNumber 1 only Chkbatch is shown. Any other combination leaves
            ' the boxes as designed.
            If PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 0 Then
                Chkbatch.Visible = False
                ChkMiladiEXP.Visible = False
                ChkShamsiExp.Visible = False
            ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                Chkbatch.Visible = True
                ChkMiladiEXP.Visible = False
                ChkShamsiExp.Visible = False
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmKalaAnbarListMSetting", "FrmKalaAnbarListMSetting_Load")
        End Try
    End Sub

    ''' <summary>
    ''' One view is reused, and its RowFilter is replaced for each setting, so the blocks do not
    ''' depend on each other's order. If several rows match a filter, only the first is used. A
    ''' setting with no row leaves its box untouched rather than defaulting it. Any exception is
    ''' swallowed, leaving the controls after the failing one unset.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try
            ' Dv arrives from GetData with no RowFilter, so this count means the user has at least
            ' one saved row for this form.
            If Dv.Count > 0 Then

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='CkhNam'"
                If Dv.Count > 0 Then
                    ' BtnSave_Click stores Boolean.ToString text such as "True" or "False", which
                    ' CBool turns back into the Boolean.
                    CkhNam.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkBarcode'"
                If Dv.Count > 0 Then
                    ChkBarcode.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkIdKala'"
                If Dv.Count > 0 Then
                    ChkIdKala.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkKolCount'"
                If Dv.Count > 0 Then
                    ChkKolCount.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkJozCount'"
                If Dv.Count > 0 Then
                    ChkJozCount.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkDkJoz'"
                If Dv.Count > 0 Then
                    ChkDkJoz.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkBigCost'"
                If Dv.Count > 0 Then
                    ChkBigCost.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkSmallCost'"
                If Dv.Count > 0 Then
                    ChkSmallCost.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkIdManual'"
                If Dv.Count > 0 Then
                    ChkIdManual.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkAnbarNam'"
                If Dv.Count > 0 Then
                    ChkAnbarNam.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkOneGroup'"
                If Dv.Count > 0 Then
                    ChkOneGroup.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkTwoGroup'"
                If Dv.Count > 0 Then
                    ChkTwoGroup.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkEndCost'"
                If Dv.Count > 0 Then
                    ChkEndCost.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkLatestBuyFe'"
                If Dv.Count > 0 Then
                    ChkLatestBuyFe.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='Chkbatch'"
                If Dv.Count > 0 Then
                    Chkbatch.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkMiladiEXP'"
                If Dv.Count > 0 Then
                    ChkMiladiEXP.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkShamsiExp'"
                If Dv.Count > 0 Then
                    ChkShamsiExp.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkShortDesc'"
                If Dv.Count > 0 Then
                    ChkShortDesc.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkCashing'"
                If Dv.Count > 0 Then
                    ChkCashing.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='DataGridColumn' And ObjName='ChkDescribKala'"
                If Dv.Count > 0 Then
                    ChkDescribKala.Checked = CBool(Dv.Item(0)("ObjValue"))
                End If


                ' A sort row exists only if ChkSortList was checked at save time, so its absence
                ' means sorting is off. ObjValue holds the CmbSort index; for example, a stored
                ' "2" selects the third item. Checking ChkSortList raises CheckedChanged, which
                ' enables CmbSort.
                Dv.RowFilter = "FrmName='Kala_Anbar_List_M' And ObjType='SortList' And ObjName='ChkSortList'"
                If Dv.Count > 0 Then
                    ChkSortList.Checked = True
                    CmbSort.SelectedIndex = CLng(Dv.Item(0)("ObjValue"))
                Else
                    ChkSortList.Checked = False
                    ' The combo is disabled explicitly because the box may already be unchecked,
                    ' in which case no CheckedChanged event would fire.
                    CmbSort.Enabled = False
                    CmbSort.SelectedIndex = 0
                End If

            Else
                ' These defaults apply when the user has no saved rows for this form. Most columns
                ' are on, ChkDkJoz, ChkShortDesc and ChkDescribKala are off, and sorting is off.
                ' ChkCashing is not set here, so it keeps its designer value.
                CkhNam.Checked = True
                ChkBarcode.Checked = True
                ChkIdKala.Checked = True
                ChkKolCount.Checked = True
                ChkJozCount.Checked = True
                ChkDkJoz.Checked = False
                ChkBigCost.Checked = True
                ChkSmallCost.Checked = True
                ChkIdManual.Checked = True
                ChkAnbarNam.Checked = True
                ChkOneGroup.Checked = True
                ChkTwoGroup.Checked = True
                ChkEndCost.Checked = True
                ChkLatestBuyFe.Checked = True
                Chkbatch.Checked = True
                ChkMiladiEXP.Checked = True
                ChkShamsiExp.Checked = True
                ChkShortDesc.Checked = False
                ChkDescribKala.Checked = False
                ChkSortList.Checked = False
                CmbSort.Enabled = False
                CmbSort.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row this user has for the form, passing the user id as a parameter. It opens the
    ''' shared connection if it is closed and closes it afterwards. The result is the filled table's
    ''' DefaultView. On error it closes the connection, reports the error and returns Nothing.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Long) As DataView
        Dim Dt As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmdDBRestore = New SqlClient.SqlCommand("Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From KalaListSetting Where FrmName=N'Kala_Anbar_List_M' And IdUser=@IdUser", PublicFunction.ConectionBank)
                cmdDBRestore.Parameters.AddWithValue("@IdUser", IdUser)
                Dt.Load(cmdDBRestore.ExecuteReader())
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return Dt.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmKalaAnbarListMSetting", "GetData")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds one tuple per check box in the form
    ''' (IdUser,'Kala_Anbar_List_M','DataGridColumn','Name','True'), so twenty rows are always
    ''' written, plus one optional sort row. The form closes only when SaveData returns True.
    ''' Otherwise it stays open with the user's choices intact.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim Value As String = ""

            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','CkhNam','" & CkhNam.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkBarcode','" & ChkBarcode.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkIdKala','" & ChkIdKala.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkKolCount','" & ChkKolCount.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkJozCount','" & ChkJozCount.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkDkJoz','" & ChkDkJoz.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkBigCost','" & ChkBigCost.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkSmallCost','" & ChkSmallCost.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkIdManual','" & ChkIdManual.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkAnbarNam','" & ChkAnbarNam.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkOneGroup','" & ChkOneGroup.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkTwoGroup','" & ChkTwoGroup.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkEndCost','" & ChkEndCost.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkLatestBuyFe','" & ChkLatestBuyFe.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','Chkbatch','" & Chkbatch.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkMiladiEXP','" & ChkMiladiEXP.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkShamsiExp','" & ChkShamsiExp.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkShortDesc','" & ChkShortDesc.Checked.ToString & "'),"
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkDescribKala','" & ChkDescribKala.Checked.ToString & "'),"
            ' This tuple has no trailing comma because the VALUES list must not end with one. The
            ' optional sort tuple below brings its own leading comma.
            Value = Value & "(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','DataGridColumn','ChkCashing','" & ChkCashing.Checked.ToString & "')"

            If ChkSortList.Checked = True Then
                ' For example, with Id_User 5 and CmbSort index 2, the list ends with
                ' ,(5,'Kala_Anbar_List_M','SortList','ChkSortList','2').
                Value = Value & ",(" & PublicFunction.Id_User & ",'Kala_Anbar_List_M','SortList','ChkSortList','" & CmbSort.SelectedIndex & "')"
            End If

            If SaveData(Value, PublicFunction.Id_User) = True Then
                Me.Close()
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmKalaAnbarListMSetting", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the user's settings for this form by deleting and then inserting inside one
    ''' CommittableTransaction. A failed insert therefore rolls back the delete, and the previous
    ''' settings survive. It returns True only after the commit.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Long) As Boolean
        Dim Oterans As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Enlisting happens after the connection is open and before either command runs, so
            ' both the delete and the insert belong to the transaction.
            ConectionBank.EnlistTransaction(Oterans)
            Using cmd = New SqlClient.SqlCommand("Delete From KalaListSetting Where IdUser=@IdUser and FrmName=N'Kala_Anbar_List_M'", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", IdUser)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End Using
            ' InsertQuery is appended directly after VALUES. It must therefore be a complete
            ' comma-separated list of five-value tuples in the column order IdUser, FrmName,
            ' ObjType, ObjName, ObjValue, as BtnSave_Click builds it.
            Using cmd = New SqlClient.SqlCommand("INSERT INTO KalaListSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, ConectionBank)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End Using
            ' The commit comes before the connection is closed, so the enlisted work is finished
            ' while the connection is still open.
            Oterans.Commit()
            Oterans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Failures are reported from here, and the caller sees False.
            Oterans.Rollback()
            ' Rollback comes before Dispose and before the connection is closed, mirroring the
            ' order of the success path.
            Oterans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmKalaAnbarListMSetting", "SaveData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes without writing anything. Settings change only through BtnSave.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps CmbSort usable only while sorting is chosen. Its selected index stays when it is
    ''' disabled, but BtnSave_Click saves that index only while ChkSortList is checked.
    ''' </summary>
    Private Sub ChkSortList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSortList.CheckedChanged
        If ChkSortList.Checked = True Then
            CmbSort.Enabled = True
        Else
            CmbSort.Enabled = False
        End If
    End Sub
End Class
