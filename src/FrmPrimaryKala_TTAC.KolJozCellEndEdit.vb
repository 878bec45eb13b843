Partial Public Class FrmPrimaryKala_TTAC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As the warehouse forms do with KOL and JOZ: on a DK row an edited part count (JozCount)
    ''' sets the count to JozCount × DK_Kol / DK_JOZ, and an edited count sets the part count back
    ''' the other way. Example: DK_Kol 1, DK_JOZ 12 and JozCount 24 give KolCount 2. A non-number
    ''' or a zero unit leaves the row as it is.
    ''' </summary>
    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Try
            Dim r As Integer = e.RowIndex
            If Not (e.ColumnIndex = DGV.Columns("Cln_KolCount").Index Or e.ColumnIndex = DGV.Columns("Cln_JozCount").Index) Then Exit Sub
            If DGV("Cln_DK", r).Value Is Nothing OrElse DGV("Cln_DK", r).Value Is DBNull.Value OrElse Not CBool(DGV("Cln_DK", r).Value) Then Exit Sub
            If Not (CheckDigit(DGV("Cln_Kol", r).Value) And CheckDigit(DGV("Cln_Joz", r).Value)) Then Exit Sub
            If CDbl(DGV("Cln_Kol", r).Value) = 0 Or CDbl(DGV("Cln_Joz", r).Value) = 0 Then Exit Sub
            If e.ColumnIndex = DGV.Columns("Cln_JozCount").Index Then
                If Not CheckDigit(DGV("Cln_JozCount", r).Value) Then Exit Sub
                DGV("Cln_KolCount", r).Value = Valid2CurrencyNumber(CDbl(DGV("Cln_JozCount", r).Value) * CDbl(DGV("Cln_Kol", r).Value) / CDbl(DGV("Cln_Joz", r).Value), 7)
            Else
                If Not CheckDigit(DGV("Cln_KolCount", r).Value) Then Exit Sub
                DGV("Cln_JozCount", r).Value = Valid2CurrencyNumber(CDbl(DGV("Cln_KolCount", r).Value) * CDbl(DGV("Cln_Joz", r).Value) / CDbl(DGV("Cln_Kol", r).Value), 7)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "DGV_CellEndEdit")
        End Try
    End Sub
End Class
