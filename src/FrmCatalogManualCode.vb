Imports System.Data.SqlClient

Public Class FrmCatalogManualCode
    ''' <summary>
    ''' Key of the CatalogKalaCategoryR row that the save updates; the form only reads it, so it
    ''' must be set before the user saves.
    ''' </summary>
    Public Id As Long = 0
    ''' <summary>
    ''' Becomes True only after the update succeeds, just before the form closes, so the caller can
    ''' check it afterwards.
    ''' </summary>
    Public SaveStat As Boolean = False

    Private Sub BtnGetFromDefine_Kala_Click(sender As Object, e As EventArgs) Handles BtnGetFromDefine_Kala.Click
        Try
            ' Copies ex_date from the Define_kala row keyed by TxtKalaId into the code box; NULL
            ' comes back as an empty string.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using SqlCmd As New SqlCommand("Select isnull(ex_date,'') As ex_date From Define_kala Where Id=@Id", ConectionBank)
                With SqlCmd
                    .Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = TxtKalaId.Text
                    ' If no row matches, ExecuteScalar returns Nothing and ToString throws, so the
                    ' Catch clears the box and reports the error.
                    TxtManualCode.Text = .ExecuteScalar.ToString
                End With
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            TxtManualCode.Text = ""
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogManualCode", "BtnGetFromDefine_Kala_Click")
        End Try
    End Sub

    Private Sub BtnUpdateManualCode_Click(sender As Object, e As EventArgs) Handles BtnUpdateManualCode.Click
        Try
            ' Reset first so that a failed save leaves it False.
            SaveStat = False
            If InsertManualCode(TxtManualCode.Text.Trim, Id) Then
                SaveStat = True
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogManualCode", "BtnUpdateManualCode_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True whenever the statement runs, even if no row has that Id, because the
    ''' affected-row count is not checked; on any exception it closes the connection, reports the
    ''' error and returns False.
    ''' </summary>
    Private Function InsertManualCode(TxtManualCode As String, Id As Long) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using SqlCmd As New SqlClient.SqlCommand("UPDATE CatalogKalaCategoryR SET ManualCode=@ManualCode WHERE Id=@Id", ConectionBank)
                With SqlCmd
                    .Parameters.AddWithValue("@ManualCode", SqlDbType.NVarChar).Value = TxtManualCode
                    .Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                    .ExecuteNonQuery()
                End With
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogManualCode", "InsertManualCode")
            Return False
        End Try
    End Function

    Private Sub FrmCatalogManualCode_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Puts the cursor in the code box each time the form is activated.
        TxtManualCode.Focus()
    End Sub

    Private Sub TxtManualCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtManualCode.KeyDown
        ' Key value 13 is Enter, so pressing it saves the code just as the button does; the
        ' handler ignores its arguments.
        If e.KeyValue = 13 Then BtnUpdateManualCode_Click(Nothing, Nothing)
    End Sub
End Class
