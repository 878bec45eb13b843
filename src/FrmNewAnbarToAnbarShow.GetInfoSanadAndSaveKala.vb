Imports System.Data.SqlClient

Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    ''' <summary>Load marks this form as working like a sell factor: goods leave the source warehouse.</summary>
    Dim SellFactor, BuyFactor As Boolean
    ''' <summary>The caller's document is a temporary one: Btnsave saves it as a new document.</summary>
    Public fromTemp As Boolean

    ''' <summary>
    ''' Kardex_Kala_Exp and FrmShowNegativeStock open a transfer for viewing as they did with
    ''' FrmAnbarToAnbar: fromConvert set, RdBtnTranslateSanad checked and the document number
    ''' (Tranlate_Anbar.IdSanad, or the row's Id when it has none) in TxtTranslateSanad, which is
    ''' this form's TxtSanad (Load opens it).
    ''' </summary>
    Public fromConvert As Boolean
    ''' <summary>
    ''' Built here rather than placed on the form, so callers can check it as they did on the older
    ''' transfer form; nothing in this file reads it.
    ''' </summary>
    Public RdBtnTranslateSanad As New RadioButton
    ''' <summary>
    ''' Returns TxtSanad itself, so a caller that writes a number into TxtTranslateSanad fills the
    ''' same box that Load and EditKala read.
    ''' </summary>
    Public ReadOnly Property TxtTranslateSanad As TextBox
        Get
            Return TxtSanad
        End Get
    End Property

    ''' <summary>
    ''' Loads the lines of transfer document id: the Tranlate_Anbar rows whose IdSanad is id, or the
    ''' one row of that Id when it has no IdSanad. Each line keeps its own source and destination
    ''' warehouse. The form closes when there are no such rows or the query fails.
    ''' </summary>
    Private Sub GetInfoSanad(ByVal id As Long)
        Try
            ' The shared connection is opened only when it is not already open. It is closed again
            ' on every exit path below.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim str As String = ""
            ' Extra columns are added only for the two one-flag combinations. With ExpState 1 and
            ' PartNumber 0, batch and both expiry columns are added. With both flags on or both
            ' off, none are added and the batch cells stay empty. InsertRows uses the same rule.
            If ExpState = 1 And PartNumber = 0 Then
                str = ",isnull(t.batch,'') AS batch ,isnull(t.ShamsiEXP,'') AS ShamsiEXP ,isnull(t.miladiEXP,'') AS miladiEXP"
            ElseIf ExpState = 0 And PartNumber = 1 Then
                str = ",isnull(t.batch,'') AS batch"
            End If
            ' A row whose IdSanad is null matches on its own Id, so a single older row can be
            ' loaded by its Id. Ordering by Id keeps the lines in the order InsertRows wrote them.
            Using cmd As New SqlCommand("SELECT t.Id ,t.Kol ,t.Joz ,t.Disc ,t.D_date ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,t.IdOneAnbar ,OneAnbar = (SELECT nam FROM Define_Anbar WHERE ID = t.IdOneAnbar) ,t.IdTwoAnbar ,TwoAnbar = (SELECT nam FROM Define_Anbar WHERE ID = t.IdTwoAnbar) ,t.IdKala ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,isnull(t.Fe,0) AS Fe ,isnull(t.Mon,0) AS Mon" & str & " FROM Tranlate_Anbar AS t INNER JOIN Define_Kala ON t.IdKala = Define_Kala.Id INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne WHERE ( CASE WHEN t.IdSanad IS NULL THEN t.Id ELSE t.IdSanad END ) = @id ORDER BY t.Id", ConectionBank)
                cmd.Parameters.AddWithValue("@id", id)
                Dim rd As SqlDataReader = cmd.ExecuteReader
                ' An unknown document number leaves nothing to show, so the reader and connection
                ' are closed and the form shuts.
                If Not rd.HasRows Then
                    rd.Close()
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Me.Close()
                    Exit Sub
                End If
                ' With the new-row placeholder switched off, RowCount - 1 below is always the row
                ' just added. The placeholder is switched back on once loading ends.
                DGV1.AllowUserToAddRows = False
                While rd.Read
                    DGV1.Rows.Add()
                    Dim r As Integer = DGV1.RowCount - 1
                    ' The date is set from every row, so the last row's date stays. Documents
                    ' written by InsertRows share one date across all rows.
                    TxtKalaDate.ThisText = rd("D_date")
                    DGV1.Item("Cln_Id", r).Value = rd("Id")
                    DGV1.Item("cln_name", r).Value = rd("NamKala")
                    DGV1.Item("cln_count", r).Value = rd("Kol")
                    DGV1.Item("cln_b", r).Value = rd("Joz")
                    DGV1.Item("Cln_Disc", r).Value = rd("Disc")
                    DGV1.Item("cln_type", r).Value = rd("GroupKala")
                    DGV1.Item("Cln_Code", r).Value = rd("IdKala")
                    DGV1.Item("Cln_OneAnbar", r).Value = rd("OneAnbar")
                    DGV1.Item("Cln_CodeOneAnbar", r).Value = rd("IdOneAnbar")
                    DGV1.Item("Cln_TwoAnbar", r).Value = rd("TwoAnbar")
                    DGV1.Item("Cln_CodeTwoAnbar", r).Value = rd("IdTwoAnbar")
                    DGV1.Item("Cln_DK", r).Value = rd("DK")
                    DGV1.Item("Cln_KOL", r).Value = rd("DK_KOL")
                    DGV1.Item("Cln_JOZ", r).Value = rd("DK_JOZ")
                    ' The Old columns keep the loaded count, part and warehouses beside the
                    ' editable ones.
                    DGV1.Item("Cln_OldKol", r).Value = rd("Kol")
                    DGV1.Item("Cln_OldJoz", r).Value = rd("Joz")
                    DGV1.Item("Cln_OldOneAnbar", r).Value = rd("IdOneAnbar")
                    DGV1.Item("Cln_OldTwoAnbar", r).Value = rd("IdTwoAnbar")
                    If ExpState = 1 And PartNumber = 0 Then
                        DGV1.Item("Cln_Batch", r).Value = rd("batch")
                        DGV1.Item("Cln_ShamsiExp", r).Value = rd("ShamsiExp")
                        DGV1.Item("Cln_miladiExp", r).Value = rd("miladiExp")
                    ElseIf ExpState = 0 And PartNumber = 1 Then
                        DGV1.Item("Cln_Batch", r).Value = rd("batch")
                    End If
                    ' The shown price is rounded to no decimals, while Cln_FeOLD keeps the raw
                    ' value. InsertRows stores Cln_FeOLD, so editing the Fe cell changes the
                    ' amount but not the saved price.
                    DGV1.Item("Cln_Fe", r).Value = FormatNumber(rd("Fe"), 0)
                    DGV1.Item("Cln_FeOLD", r).Value = rd("Fe")
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                    ' The stored amount is shown as saved, not recomputed from the count and
                    ' price.
                    DGV1.Item("Cln_Mon", r).Value = FormatNumber(rd("Mon"), 0)
                End While
                rd.Close()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Adding and deleting rows are allowed only after loading ends. InsertRows' row loop
            ' relies on the trailing placeholder row being present.
            DGV1.AllowUserToAddRows = True
            DGV1.AllowUserToDeleteRows = True
        Catch ex As Exception
            ' On a failed query the error is logged under this form and method, and the form
            ' closes instead of showing a partial grid.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "GetInfoSanad")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The time limit on documents: a user whose SettingProgram.AllowEntryWithPreviousDate is off
    ''' may not date a new document (Kind "NEW") before today.
    ''' </summary>
    Private Function LimitWork(ByVal Dat As String, ByVal Kind As String) As Boolean
        Try
            ' Only new documents are limited. Any other Kind passes without a database call.
            If Kind <> "NEW" Then Return True
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim Allow As Object
            ' isnull turns a null setting into 0, meaning not allowed. A user with no
            ' SettingProgram row makes ExecuteScalar return Nothing, which the next check treats
            ' as allowed.
            Using cmd As New SqlCommand("SELECT TOP 1 isnull(AllowEntryWithPreviousDate,0) FROM SettingProgram WHERE IdUser=@IdUser", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", Id_User)
                Allow = cmd.ExecuteScalar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If Allow Is Nothing OrElse CBool(Allow) Then Return True
            ' An ordinal string comparison orders dates correctly only when Dat and GetDate(0)
            ' share one fixed-width, year-first layout. A date equal to today passes.
            Return String.CompareOrdinal(Dat, GetDate(0)) >= 0
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "LimitWork")
            ' A failed check returns False, so the document is refused rather than let through.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one Tranlate_Anbar row per grid line (its own warehouses, count in Kol, part in Joz,
    ''' batch columns as the expiry settings ask) and stamps them with IdSanad, or with the first
    ''' new row's Id when IdSanad is 0, as FrmNewSanadTawlid does. Runs inside the caller's
    ''' transaction and returns the document number.
    ''' </summary>
    Private Function InsertRows(ByVal IdSanad As Long) As Long
        ' ad1 lists the extra column names and ad2 their parameters. Both are empty unless exactly
        ' one of ExpState and PartNumber is 1.
        Dim ad1 As String = "", ad2 As String = ""
        If ExpState = 1 And PartNumber = 0 Then
            ad1 = ",batch,ShamsiEXP,miladiEXP" : ad2 = ",@batch,@ShamsiEXP,@miladiEXP"
        ElseIf ExpState = 0 And PartNumber = 1 Then
            ad1 = ",batch" : ad2 = ",@batch"
        End If
        Dim Ids As New List(Of Long)
        Using sc As New SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon" & ad1 & ") VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon" & ad2 & ");SELECT @@IDENTITY ", ConectionBank)
            ' The last grid row is the new-row placeholder and is skipped. Example: three lines
            ' plus the placeholder give Count 4, so z runs 0 to 2.
            For z As Integer = 0 To DGV1.Rows.Count - 2
                sc.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = DGV1.Item("Cln_CodeOneAnbar", z).Value
                sc.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = DGV1.Item("Cln_CodeTwoAnbar", z).Value
                sc.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", z).Value
                sc.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = CDbl(DGV1.Item("cln_count", z).Value)
                ' Only DK rows store a part quantity from cln_b. All other rows store 0.
                sc.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", z).Value = True, CDbl(DGV1.Item("cln_b", z).Value), 0)
                sc.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = If(DGV1.Item("Cln_Disc", z).Value Is Nothing OrElse DGV1.Item("Cln_Disc", z).Value Is DBNull.Value, "", DGV1.Item("Cln_Disc", z).Value)
                sc.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                ' A user id of 0 is stored as NULL.
                sc.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                sc.Parameters.AddWithValue("@Fe", SqlDbType.Money).Value = CDbl(DGV1.Item("Cln_FeOLD", z).Value)
                sc.Parameters.AddWithValue("@Mon", SqlDbType.Money).Value = CDbl(DGV1.Item("Cln_Mon", z).Value)
                If ad1 <> "" Then sc.Parameters.AddWithValue("@batch", SqlDbType.NVarChar).Value = If(DGV1.Item("Cln_Batch", z).Value, "")
                If ad1.Contains("EXP") Then
                    sc.Parameters.AddWithValue("@ShamsiEXP", SqlDbType.NVarChar).Value = If(DGV1.Item("Cln_ShamsiExp", z).Value, "")
                    sc.Parameters.AddWithValue("@miladiEXP", SqlDbType.NVarChar).Value = If(DGV1.Item("Cln_miladiExp", z).Value, "")
                End If
                ' SELECT @@IDENTITY returns the Id of the row just inserted. These Ids are
                ' collected so the whole batch can be stamped below.
                Ids.Add(CLng(sc.ExecuteScalar))
                ' The same command is reused for every row, so its parameters are cleared before
                ' the next row adds them again under the same names.
                sc.Parameters.Clear()
            Next
        End Using
        ' A new document takes its first row's Id as its number. Example: rows inserted as 501,
        ' 502 and 503 all get IdSanad 501, which GetInfoSanad's lookup then finds.
        If IdSanad = 0 AndAlso Ids.Count > 0 Then IdSanad = Ids(0)
        Using sd As New SqlCommand("UPDATE Tranlate_Anbar SET IdSanad=@IdSanad WHERE Id IN (" & String.Join(",", Ids) & ")", ConectionBank)
            sd.Parameters.AddWithValue("@IdSanad", IdSanad)
            ' The update runs only when at least one row was inserted. An empty grid returns
            ' IdSanad unchanged, which is 0 for a new document.
            If Ids.Count > 0 Then sd.ExecuteNonQuery()
        End Using
        Return IdSanad
    End Function

    ''' <summary>Saves the grid as a new transfer document, all or nothing.</summary>
    Private Function SaveKala() As Boolean
        ' Both the inserts and the IdSanad update run on the shared connection enlisted in this
        ' one transaction, so they commit or roll back together.
        Dim ts As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' Enlisting needs an open connection, which is why the open comes first.
            ConectionBank.EnlistTransaction(ts)
            Dim IdSanad As Long = InsertRows(0)
            ts.Commit()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            MessageBox.Show("انتقال کالا با شماره سند " & IdSanad & " با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            ' Rolling back removes every row InsertRows added before the failure.
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "SaveKala")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the lines of document TxtSanad with the grid's lines under the same number, all or
    ''' nothing.
    ''' </summary>
    Private Function EditKala() As Boolean
        Dim ts As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(ts)
            ' Lines are deleted with the same CASE that GetInfoSanad uses to load them, so a
            ' single older row without an IdSanad is removed as well.
            Using cmd As New SqlCommand("DELETE FROM Tranlate_Anbar WHERE ( CASE WHEN IdSanad IS NULL THEN Id ELSE IdSanad END ) = @IdSanad", ConectionBank)
                cmd.Parameters.AddWithValue("@IdSanad", CLng(TxtSanad.Text))
                cmd.ExecuteNonQuery()
            End Using
            ' The new rows get new Ids but keep the document number from TxtSanad. If TxtSanad is
            ' not a number, CLng throws and the catch rolls back the delete.
            InsertRows(CLng(TxtSanad.Text))
            ts.Commit()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            MessageBox.Show("انتقال کالا با موفقیت ویرایش شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "EditKala")
            Return False
        End Try
    End Function

End Class
