' Lets the user type a list of values for one attribute in a grid and inserts them into
' StoreDefineAttributeV under the attribute held in Id. Saving runs CheckRow for blanks and
' repeats within the grid, then CheckDuplicateValue against stored values, then
' SaveAttributeValue, which inserts one row per non-blank cell. All three read the same ClnName
' column and trim values the same way, so a value that passes the checks is the one stored. Delete
' and F2 key handlers and custom row numbering support the grid editing.
Imports System.Data.SqlClient

Public Class FrmStoreAddAttributeV

    ''' <summary>
    ''' Attribute key, set by the caller before the form is shown; used both to look up existing
    ''' values and as IdAttribute on each insert.
    ''' </summary>
    Public Id As Int64 = 0L
    Public NameAtt As String = ""

    ''' <summary>
    ''' Any exception, such as the grid having no row 0, is swallowed so the form still opens.
    ''' </summary>
    Private Sub FrmStoreAddAttributeV_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            TxtName.Text = NameAtt
            GroupBox1.Focus()
            DGV.Focus()
            DGV.Rows(0).Cells(0).Selected = True
        Catch

        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' AndAlso short-circuits, so the database is queried only when the grid itself is
            ' valid, and the form closes only after every insert succeeded.
            If CheckRow() AndAlso CheckDuplicateValue(Me.Id) Then
                If Me.SaveAttributeValue = True Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAddAttributeV", "BtnSave_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Cells that are Nothing, such as the new-row placeholder, are skipped. Values are compared
    ''' trimmed, as in the database check and on insert.
    ''' </summary>
    Private Function CheckRow() As Boolean
        Try
            For Each Row As DataGridViewRow In DGV.Rows
                If Row.Cells("ClnName").Value IsNot Nothing Then
                    ' The emptiness test is on the untrimmed text, so a whitespace-only cell
                    ' passes here; it then trims to "" and is excluded from the repeat test and
                    ' from saving.
                    If String.IsNullOrEmpty(Convert.ToString(Row.Cells("ClnName").Value)) Then
                        MessageBox.Show("مقدار سطر " & CStr(Row.Index + 1) & " وارد نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                        Return False
                    Else
                        Dim RowName As String = Convert.ToString(Row.Cells("ClnName").Value).Trim
                        ' Each row is compared with every other row, so the first of two matching
                        ' rows is reported, e.g. "Red" in row 1 and " Red " in row 3 reports row
                        ' 1.
                        For Each R As DataGridViewRow In DGV.Rows
                            If Row.Index <> R.Index Then
                                ' A Nothing cell converts to "", which never equals the non-empty
                                ' RowName.
                                If RowName <> "" AndAlso RowName = Convert.ToString(R.Cells("ClnName").Value).Trim Then
                                    MessageBox.Show("مقدار سطر " & CStr(Row.Index + 1) & " تکراری وارد شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                                    Return False
                                End If
                            End If
                        Next
                    End If

                End If

            Next
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAddAttributeV", "CheckRow")
            Return False
        End Try
    End Function

    Private Function CheckDuplicateValue(Id As Int64) As Boolean
        Try
            Dim DT As New DataTable
            ' Loads every stored name for this attribute, whatever its DeleteStat, once, then
            ' filters it in memory per grid row.
            Using DA As New SqlDataAdapter("Select [Name] From StoreDefineAttributeV Where IdAttribute = " & Id & "", DataSource)
                DA.Fill(DT)
            End Using
            For Each Row As DataGridViewRow In DGV.Rows
                If Row.Cells("ClnName").Value IsNot Nothing Then
                    If Not String.IsNullOrEmpty(Row.Cells("ClnName").Value.ToString.Trim) Then
                        ' Single quotes are doubled so a value such as O'Neil forms a valid
                        ' RowFilter literal.
                        DT.DefaultView.RowFilter = "[Name] = '" & Row.Cells("ClnName").Value.ToString.Trim.Replace("'", "''") & "'"
                        If DT.DefaultView.Count > 0 Then
                            MessageBox.Show("مقدار ردیف " & CStr(Row.Index + 1) & " قبلا برای این ویژگی ثبت شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False
                        End If
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAddAttributeV", "CheckDuplicate")
            Return False
        End Try


    End Function

    Private Function SaveAttributeValue() As Boolean
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' One command is reused for all rows; its parameters are cleared after each execute so
            ' the next row can add them again.
            Using Com As New SqlCommand("INSERT INTO [StoreDefineAttributeV] ([Name],[IdAttribute],[Order],[DeleteStat]) VALUES (@Name,@IdAttribute,@Order,@DeleteStat)", ConectionBank)
                For Each Row As DataGridViewRow In DGV.Rows
                    If Row.Cells("ClnName").Value IsNot Nothing Then
                        If Not String.IsNullOrEmpty(Row.Cells("ClnName").Value.ToString.Trim) Then
                            Com.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Row.Cells("ClnName").Value.ToString.Trim
                            Com.Parameters.AddWithValue("@IdAttribute", SqlDbType.BigInt).Value = Id
                            ' Order takes the grid index, so skipped blank rows leave gaps, e.g.
                            ' values in rows 0 and 2 are stored with Order 0 and 2.
                            Com.Parameters.AddWithValue("@Order", SqlDbType.Int).Value = Row.Index
                            Com.Parameters.AddWithValue("@DeleteStat", SqlDbType.Bit).Value = 0
                            ' Each row is inserted by its own call, so if a later row fails,
                            ' earlier rows stay stored, False is returned and the form stays open.
                            Com.ExecuteNonQuery()
                            Com.Parameters.Clear()
                        End If
                    End If

                Next
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreAddAttributeV", "SaveAttributeValue")
            Return False
        Finally
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        End Try
    End Function

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The last grid row is never removed or cleared by Delete.
            If Not Me.DGV.CurrentRow.Index = Me.DGV.RowCount - 1 Then
                If Me.DGV.RowCount > 1 Then
                    Me.DGV.Rows.Remove(Me.DGV.CurrentRow)
                Else
                    Me.DGV.CurrentRow.Cells("ClnName").Value = ""
                End If
            End If

        End If
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using B As New SolidBrush(Me.DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header label and each 1-based row number are drawn at a fixed offset of 40
            ' pixels from the grid's right edge.
            e.Graphics.DrawString("ردیف", Me.DGV.DefaultCellStyle.Font, B, Me.DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), Me.DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + Me.DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmStoreAddAttributeV_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Focus and first-cell selection are repeated here only when AllSelectKala is empty.
            If AllSelectKala.Length = 0 Then
                DGV.Focus()
                DGV.Rows(0).Cells(0).Selected = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FrmStoreAddAttributeV_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F2 Then
            ' F2 runs the same validation and save path as the Save button.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
