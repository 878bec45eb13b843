Imports System.Data.SqlClient

''' <summary>
''' Serial numbers (secondary batches) of one goods line: one Define_SerialBatch row per serial, keyed
''' by goods, batch, document type (TxtStatefactor) and document (TxtIdFactor). A new document is
''' passed as "-1": its rows are kept with IdFactor NULL for this user and linked when the document is
''' saved. The line's count is in CountSecondaryBatch.
''' </summary>
Public Class FrmSecondaryBatch

    ''' <summary>
    ''' Empty text and "-1" both mean a document not saved yet, and they become DBNull, so its
    ''' serial rows are read, replaced and stored with IdFactor NULL. Any other text goes through
    ''' CLng, which throws when the text is not numeric.
    ''' </summary>
    Private ReadOnly Property IdFactorValue As Object
        Get
            If TxtIdFactor.Text = "" OrElse TxtIdFactor.Text = "-1" Then Return DBNull.Value
            Return CLng(TxtIdFactor.Text)
        End Get
    End Property

    Private Const StrWhere As String = " WHERE idkala=@idkala AND BatchNumber=@BatchNumber AND Typefactor=@Typefactor AND IdUser=@IdUser AND ((@IdFactor IS NULL AND IdFactor IS NULL) OR IdFactor=@IdFactor)"

    Private Sub AddParameters(Cmd As SqlCommand)
        Cmd.Parameters.AddWithValue("@idkala", CLng(TxtIdkala.Text))
        Cmd.Parameters.AddWithValue("@BatchNumber", TxtBatch.Text)
        Cmd.Parameters.AddWithValue("@Typefactor", CInt(TxtStatefactor.Text))
        Cmd.Parameters.AddWithValue("@IdUser", Id_User)
        Cmd.Parameters.Add("@IdFactor", SqlDbType.BigInt).Value = IdFactorValue
    End Sub

    Private Sub FrmSecondaryBatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LCount.Text = "تعداد کالا : " & CountSecondaryBatch
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT SerialNumber FROM Define_SerialBatch" & StrWhere, ConectionBank)
                AddParameters(Da.SelectCommand)
                Da.Fill(Dt)
            End Using
            For Each R As DataRow In Dt.Rows
                DGV.Rows.Add(R("SerialNumber"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FrmSecondaryBatch_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The serials entered, trimmed and without empty lines.
    ''' </summary>
    Private Function GetSerials() As List(Of String)
        Dim List As New List(Of String)
        For Each R As DataGridViewRow In DGV.Rows
            If R.IsNewRow Then Continue For
            Dim S As String = If(R.Cells("ClnSerial").Value Is Nothing, "", CStr(R.Cells("ClnSerial").Value).Trim)
            If S <> "" Then List.Add(S)
        Next
        Return List
    End Function

    ''' <summary>
    ''' A serial may appear once, and there may not be more serials than the line's count.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Commits the cell still being edited so that its text reaches GetSerials.
            DGV.EndEdit()
            Dim Serials As List(Of String) = GetSerials()
            ' Distinct uses the default string comparison, which is case-sensitive, so "A1" and
            ' "a1" count as different serials. The trimming in GetSerials makes " A1" equal to
            ' "A1".
            If Serials.Count <> Serials.Distinct.Count Then
                MessageBox.Show("سریال تکراری وارد شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' When CountSecondaryBatch is not numeric, the limit is skipped. Example: a count of 3
            ' with 4 serials is refused, while 2 serials are accepted, so fewer serials than the
            ' count are allowed.
            If IsNumeric(CountSecondaryBatch) AndAlso Serials.Count > CDbl(CountSecondaryBatch) Then
                MessageBox.Show("تعداد سریال ها از تعداد کالا بیشتر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Deleting and then inserting inside one transaction replaces the whole set. An
            ' exception before Commit leaves the Using to dispose the transaction, which rolls it
            ' back, so the old serials stay. An empty grid deletes the line's rows and inserts
            ' none.
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                Using Cmd As New SqlCommand("DELETE FROM Define_SerialBatch" & StrWhere, ConectionBank, Tr)
                    AddParameters(Cmd)
                    Cmd.ExecuteNonQuery()
                End Using
                For Each S As String In Serials
                    Using Cmd As New SqlCommand("INSERT INTO Define_SerialBatch (IdFactor,idkala,BatchNumber,SerialNumber,Typefactor,IdUser) VALUES (@IdFactor,@idkala,@BatchNumber,@SerialNumber,@Typefactor,@IdUser)", ConectionBank, Tr)
                        AddParameters(Cmd)
                        Cmd.Parameters.AddWithValue("@SerialNumber", S)
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
