' Lets each user choose which columns the 'Kala_Anbar_List' grid shows and whether it is sorted,
' and keeps those choices as rows in the KalaListSetting table. On load the table is created if
' needed, GetData reads the current user's rows into a DataView, and SetData filters that view
' once per setting to set each control. Saving builds a list of VALUES tuples from the controls,
' and SaveData deletes the user's old rows and inserts the new ones in one transaction, so the
' stored settings are replaced as a whole. GetData and SaveData each open the shared ConectionBank
' connection when it is not open and close it before returning.
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmKalaAnbarListSetting
    Private Sub KalaAnbarListSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The table must exist before GetData runs, because the select would fail on a missing
            ' table.
            Call PublicFunction.Creat_Table_KalaListSetting()

            ' GetData returns Nothing after a failed read. In that case SetData is skipped and the
            ' controls keep their designer state.
            Dim Dv As DataView = Me.GetData(Id_User)
            If Dv IsNot Nothing Then
                Call Me.SetData(Dv)
            End If

            ' Hiding a checkbox does not change its value. BtnSave still writes
            ' ChkLatestBuyFe.Checked whether or not it is visible.
            ChkLatestBuyFe.Visible = Not DoNotShowFeBuy

            ' The two checkboxes are hidden here, but SetData still loads their stored values and
            ' BtnSave still saves them.
            If Ver5Light_State = 1 Then
                ChkBigCost.Visible = False
                ChkEndCost.Visible = False
            End If

        Catch ex As Exception
            Call PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaAnbarListSetting", "KalaAnbarListSetting_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The outer Count test runs before any filter is set, so it only asks whether the user has any
    ''' stored row. Each later RowFilter assignment replaces the previous one, so Dv.Count then
    ''' counts only the rows for that one ObjName, and Dv(0) is the first such row. A checkbox with
    ''' no matching row keeps its current state.
    ''' </summary>
    Private Sub SetData(ByVal Dv As DataView)
        Try

            If Dv.Count > 0 Then
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='CkhNam'"
                If Dv.Count > 0 Then
                    ' ObjValue holds the text written by Boolean.ToString in BtnSave, "True" or
                    ' "False", and CBool turns it back into a Boolean.
                    CkhNam.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkBarcode'"
                If Dv.Count > 0 Then
                    ChkBarcode.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkDkJoz'"
                If Dv.Count > 0 Then
                    ChkDkJoz.Checked = CBool(Dv(0).Item("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkBigCost'"
                If Dv.Count > 0 Then
                    ChkBigCost.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkSmallCost'"
                If Dv.Count > 0 Then
                    ChkSmallCost.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkIdKala'"
                If Dv.Count > 0 Then
                    ChkIdKala.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkExDate'"
                If Dv.Count > 0 Then
                    ChkExDate.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkNamAnbar'"
                If Dv.Count > 0 Then
                    ChkNamAnbar.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkOneGroup'"
                If Dv.Count > 0 Then
                    ChkOneGroup.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkTwoGroup'"
                If Dv.Count > 0 Then
                    ChkTwoGroup.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkEndCost'"
                If Dv.Count > 0 Then
                    ChkEndCost.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkLatestBuyFe'"
                If Dv.Count > 0 Then
                    ChkLatestBuyFe.Checked = CBool(Dv(0).Item("ObjValue"))
                End If

                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkShortDesc'"
                If Dv.Count > 0 Then
                    ChkShortDesc.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkCashing'"
                If Dv.Count > 0 Then
                    ChkCashing.Checked = CBool(Dv(0).Item("ObjValue"))
                End If
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='DataGridColumn' And ObjName='ChkDescribKala'"
                If Dv.Count > 0 Then
                    ChkDescribKala.Checked = CBool(Dv(0).Item("ObjValue"))
                End If

                ' The sort row is stored only when ChkSortList was checked at save time. Its value
                ' is the combo index as text: "2" becomes 2 through CLng and CInt and selects the
                ' third entry. Setting ChkSortList.Checked raises CheckedChanged, which enables
                ' CmbSort.
                Dv.RowFilter = "FrmName='Kala_Anbar_List' And ObjType='SortList' And ObjName='ChkSortList'"
                If Dv.Count > 0 Then
                    ChkSortList.Checked = True
                    CmbSort.SelectedIndex = CInt(CLng(Dv(0).Item("ObjValue")))
                Else
                    ' When there is no sort row, the combo is reset to its first entry and
                    ' disabled, which matches an unchecked ChkSortList.
                    ChkSortList.Checked = False
                    CmbSort.Enabled = False
                    CmbSort.SelectedIndex = 0
                End If
            Else
                ' These defaults apply only when the user has no stored rows at all. ChkCashing is
                ' not assigned in this branch and keeps its designer value.
                CkhNam.Checked = True
                ChkBarcode.Checked = True
                ChkDkJoz.Checked = False
                ChkBigCost.Checked = True
                ChkSmallCost.Checked = True
                ChkIdKala.Checked = True
                ChkExDate.Checked = True
                ChkNamAnbar.Checked = True
                ChkOneGroup.Checked = True
                ChkTwoGroup.Checked = True
                ChkEndCost.Checked = True
                ChkLatestBuyFe.Checked = True
                ChkShortDesc.Checked = False
                ChkSortList.Checked = False
                ChkDescribKala.Checked = False
                CmbSort.Enabled = False
                CmbSort.SelectedIndex = 0
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' All of the user's rows for this form are returned as the table's DefaultView, which SetData
    ''' then filters in place. IdUser is a Long, so it is concatenated as a number without quotes.
    ''' On any error the connection is closed, the error is reported, and Nothing is returned.
    ''' </summary>
    Private Function GetData(ByVal IdUser As Long) As DataView

        Dim dt As New DataTable()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            Using Cmd As New SqlCommand("Select [IdUser],[FrmName],[ObjType],[ObjName],[ObjValue] From KalaListSetting Where FrmName=N'Kala_Anbar_List' And IdUser=" & IdUser, ConectionBank)
                dt.Load(Cmd.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' The connection is already closed here, but the DataTable was filled by Load and no
            ' longer needs the reader.
            Return dt.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaAnbarListSetting", "GetData")
            Return Nothing
        End Try
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Each tuple has the form (IdUser,'Kala_Anbar_List','DataGridColumn',name,'True' or
            ' 'False'), matching the column order of the INSERT in SaveData. Fifteen checkbox
            ' tuples are joined by commas.
            Dim Str_Query As String = ""

            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','CkhNam','" & CkhNam.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkBarcode','" & ChkBarcode.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkDkJoz','" & ChkDkJoz.Checked.ToString & "'),"

            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkBigCost','" & ChkBigCost.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkSmallCost','" & ChkSmallCost.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkIdKala','" & ChkIdKala.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkExDate','" & ChkExDate.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkNamAnbar','" & ChkNamAnbar.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkOneGroup','" & ChkOneGroup.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkTwoGroup','" & ChkTwoGroup.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkEndCost','" & ChkEndCost.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkLatestBuyFe','" & ChkLatestBuyFe.Checked.ToString & "'),"

            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkShortDesc','" & ChkShortDesc.Checked.ToString & "'),"
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkDescribKala','" & ChkDescribKala.Checked.ToString & "'),"
            ' The last checkbox tuple has no trailing comma, so the optional sort tuple below adds
            ' its own leading comma.
            Str_Query &= "(" & Id_User & ",'Kala_Anbar_List','DataGridColumn','ChkCashing','" & ChkCashing.Checked.ToString & "')"

            If ChkSortList.Checked = True Then
                ' SelectedIndex is written as text, for example '0'. A ChkSortList that is not
                ' checked produces no row, and on the next load SetData reads that absence as
                ' unchecked.
                Str_Query &= ",(" & Id_User & ",'Kala_Anbar_List','SortList','ChkSortList','" & CmbSort.SelectedIndex & "')"
            End If

            ' The form stays open when the save fails. SaveData reports the error.
            If Me.SaveData(Str_Query, Id_User) = True Then
                Me.Close()
            End If

        Catch ex As Exception
            Call PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaAnbarListSetting", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The delete and the insert run inside one CommittableTransaction. Either both take effect or
    ''' neither does. Returns True only after the commit.
    ''' </summary>
    Private Function SaveData(ByVal InsertQuery As String, ByVal IdUser As Long) As Boolean
        Dim Trans As New CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The connection must be open before it can enlist, which is why Open comes first.
            ConectionBank.EnlistTransaction(Trans)

            ' Removing the old rows first keeps the insert from adding duplicates. It also clears
            ' a sort row the user has since switched off.
            Using Cmd As New SqlCommand("Delete From KalaListSetting Where IdUser=" & IdUser & " and FrmName=N'Kala_Anbar_List'", ConectionBank)
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using

            Using Cmd As New SqlCommand("INSERT INTO KalaListSetting (IdUser,FrmName,ObjType,ObjName,ObjValue) VALUES " & InsertQuery, ConectionBank)
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            Trans.Commit()
            Trans.Dispose()

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rolling back restores the deleted rows when the insert fails, so the previous
            ' settings survive. The caller gets False and keeps the form open.
            Trans.Rollback()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKalaAnbarListSetting", "SaveData")
            Return False
        End Try
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CmbSort is enabled only while sorting is checked. This handler also runs when SetData
    ''' changes ChkSortList.Checked.
    ''' </summary>
    Private Sub ChkSortList_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSortList.CheckedChanged
        If ChkSortList.Checked = True Then
            CmbSort.Enabled = True
        Else
            CmbSort.Enabled = False
        End If
    End Sub
End Class
