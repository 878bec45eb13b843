Imports System.Data.SqlClient

''' <summary>
''' Picker of other-charge documents (ListOtherCharge with the sum of their KalaOtherCharge lines).
''' With Cln_Select shown, the checked documents go back in AllSelectKala (IdKala = document id,
''' OneGroup = amount); otherwise the current row goes back in IdKala, Tmp_Namkala and Tmp_OneGroup.
''' </summary>
Public Class FrmShowOtherCharge
    ''' <summary>
    ''' Dt holds the loaded documents; the grid binds to it and the search box filters its
    ''' DefaultView, so it must be filled in Load before any filtering.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub FrmShowOtherCharge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The shared results are cleared on open, so a caller reading them after Close sees
            ' only this session's choice.
            ReDim AllSelectKala(-1)
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            DGV2.AutoGenerateColumns = False
            ' Mon is the sum of the document's KalaOtherCharge lines, and ISNULL turns a document
            ' with no lines into 0; the newest ids come first.
            Using Da As New SqlDataAdapter("SELECT ListOtherCharge.Id ,ListOtherCharge.D_date ,Disc=ISNULL(ListOtherCharge.Disc,'') ,Mon=ISNULL((SELECT SUM(Mon) FROM KalaOtherCharge WHERE KalaOtherCharge.IdSanad=ListOtherCharge.Id),0) FROM ListOtherCharge WHERE ListOtherCharge.Activ=1 ORDER BY ListOtherCharge.Id DESC", DataSource)
                Da.Fill(Dt)
            End Using
            DGV2.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FrmShowOtherCharge_Load")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            ' The term is escaped for RowFilter syntax: a quote is doubled, and [, % and * are
            ' bracketed so they match literally. Disc matches anywhere, but Id only as a prefix,
            ' so typing 12 shows ids 12 and 120.
            Dt.DefaultView.RowFilter = If(TxtSearch.Text.Trim = "", "", "Disc Like '%" & TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%' Or Convert(Id,'System.String') Like '" & TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "TxtSearch_TextChanged")
        End Try
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For Each R As DataGridViewRow In DGV2.Rows
            R.Cells("Cln_Select").Value = ChkAll.Checked
        Next
    End Sub

    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        Try
            ' EndEdit commits a checkbox that is still being edited, so its value is read below.
            DGV2.EndEdit()
            ReDim AllSelectKala(-1)
            If DGV2.Columns("Cln_Select").Visible Then
                For Each R As DataGridViewRow In DGV2.Rows
                    If CBool(If(R.Cells("Cln_Select").Value, False)) Then
                        ' The array grows by one slot for each checked row, and the new slot sits
                        ' at Length - 1.
                        ReDim Preserve AllSelectKala(AllSelectKala.Length)
                        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(R.Cells("Cln_Id").Value)
                        AllSelectKala(AllSelectKala.Length - 1).Namekala = CStr(R.Cells("Cln_Disc").Value)
                        AllSelectKala(AllSelectKala.Length - 1).OneGroup = CStr(R.Cells("Cln_Mon").Value)
                    End If
                Next
            End If
            ' When nothing is checked or the select column is hidden, the current row is returned
            ' through the single-value fields instead.
            If AllSelectKala.Length = 0 AndAlso DGV2.CurrentRow IsNot Nothing Then
                IdKala = CLng(DGV2.CurrentRow.Cells("Cln_Id").Value)
                Tmp_Namkala = CStr(DGV2.CurrentRow.Cells("Cln_Disc").Value)
                ' An empty description falls back to the id text.
                If Tmp_Namkala = "" Then Tmp_Namkala = CStr(IdKala)
                Tmp_OneGroup = CStr(DGV2.CurrentRow.Cells("Cln_Mon").Value)
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSelect_Click")
        End Try
    End Sub

    Private Sub DGV2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellDoubleClick
        ' Header double-clicks (RowIndex -1) are ignored, and a double-click picks a row only when
        ' the checkbox column is hidden.
        If e.RowIndex >= 0 AndAlso Not DGV2.Columns("Cln_Select").Visible Then BtnSelect_Click(Nothing, Nothing)
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps the grid from moving to the next row before the
            ' current row is read.
            e.Handled = True
            BtnSelect_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' On cancel, the list and the name and amount fields are emptied.
        ReDim AllSelectKala(-1)
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Me.Close()
    End Sub
End Class
