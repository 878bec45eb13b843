' Saves and edits a stock-transfer document between two warehouses: one header row in
' Translate_Anbar_Sanad and one Tranlate_Anbar row for each grid row. Each method opens the shared
' ConectionBank if needed, enlists it in its own CommittableTransaction, runs its statements, then
' commits and closes. On any exception it instead rolls back, closes, reports through GetError and
' returns False. While the rows are written, per-row results are gathered in the shared
' ListDelayPrintArray, and they are passed to TraceUser only after the commit. SaveKala creates a
' new document. EditKala and EditKala1 delete and then rebuild the detail rows of the document
' whose id is in TxtSanad.
Imports System.Data
Imports System.Data.SqlClient
Imports FarsiDate
Imports Janus.Windows.GridEX

Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the id of the document being edited; both edit methods parse it with CLng, so
    ''' non-numeric text throws and ends in the Catch rollback.
    ''' </summary>
    Public WithEvents TxtSanad As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Creates a new document: the header is inserted first so its new id can be stamped as TransId
    ''' on every detail row. Returns True after commit and tracing, and False after rollback.
    ''' </summary>
    Private Function SaveKala() As Boolean
        Dim scope As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' All commands below run on this connection, so they all commit or roll back together
            ' under scope.
            ConectionBank.EnlistTransaction(scope)

            Dim LastIdSanad As Long = 0
            Using OrderCmd As New SqlCommand("INSERT INTO Translate_Anbar_Sanad (ManualCode,IdOneAnbar,IdTwoAnbar,Disc,D_date,IdUser,SanadProductionId) VALUES(@ManualCode,@IdOneAnbar,@IdTwoAnbar,@Disc,@D_date,@IdUser,@SanadProductionId);SELECT @@IDENTITY ", ConectionBank)

                OrderCmd.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                OrderCmd.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                OrderCmd.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                OrderCmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                OrderCmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                OrderCmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                OrderCmd.Parameters.AddWithValue("@SanadProductionId", SqlDbType.BigInt).Value = 0
                ' ExecuteScalar returns the SELECT @@IDENTITY value, which is the id of the header
                ' just inserted, converted to Long; the detail insert loop uses it as TransId.
                LastIdSanad = OrderCmd.ExecuteScalar
                OrderCmd.Parameters.Clear()
            End Using


            ' Emptied first so that entries left from an earlier save are not traced again; it
            ' then grows by one slot per saved row, keeping index z aligned with grid row z.
            Array.Resize(ListDelayPrintArray, 0)

            Using OrderCmd1 As New SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon,TransId) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon,@TransId);SELECT @@IDENTITY ", ConectionBank)

                ' The loop stops before the grid's last row, so that row is never saved; a grid
                ' with only one row writes a header with no detail rows.
                For z As Integer = 0 To DGV1.Rows.Count - 2
                    Array.Resize(ListDelayPrintArray, ListDelayPrintArray.Length + 1)


                    OrderCmd1.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                    OrderCmd1.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                    OrderCmd1.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", z).Value
                    ' When Cln_DK is True, the total is the typed part count scaled by Cln_KOL /
                    ' Cln_JOZ; otherwise the typed value is the total. A slash in the typed value
                    ' becomes a dot before CDbl. Example: AllJoz "2/5", KOL 12, JOZ 6 gives Kol =
                    ' 2.5*12/6 = 5. With DK False, the same input gives Kol = 2.5.
                    OrderCmd1.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", z).Value = True, (CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")) * CDbl(DGV1.Item("Cln_KOL", z).Value) / CDbl(DGV1.Item("Cln_JOZ", z).Value)), CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")))
                    ' The part count is stored only in the DK case (2.5 in the example above);
                    ' otherwise it is 0.
                    OrderCmd1.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", z).Value = True, CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")), 0)
                    ' A missing or empty row description is stored as an empty string, not NULL.
                    OrderCmd1.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", z).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Item("Cln_Disc", z).Value), "", DGV1.Item("Cln_Disc", z).Value)
                    OrderCmd1.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText()
                    OrderCmd1.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                    OrderCmd1.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", z).Value)
                    OrderCmd1.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Mon", z).Value)
                    OrderCmd1.Parameters.AddWithValue("@TransId", SqlDbType.BigInt).Value = LastIdSanad

                    ' The new detail row's id, then the store ids, item name and the same two
                    ' quantities as Kol and Joz, are kept for the trace line written after commit.
                    ListDelayPrintArray(z).IdFactor = OrderCmd1.ExecuteScalar
                    ListDelayPrintArray(z).D_Date = cmbFromAnbar.SelectedValue
                    ListDelayPrintArray(z).Darsad = cmbToAnbar.SelectedValue
                    ListDelayPrintArray(z).Disc = DGV1.Item("cln_name", z).Value
                    ListDelayPrintArray(z).EndDate = (If(DGV1.Item("Cln_DK", z).Value = True, (CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")) * CDbl(DGV1.Item("Cln_KOL", z).Value) / CDbl(DGV1.Item("Cln_JOZ", z).Value)), CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", "."))))
                    ListDelayPrintArray(z).Kind = (If(DGV1.Item("Cln_DK", z).Value = True, CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")), 0))
                    ' AddWithValue appends new parameters on every pass, so clearing is needed;
                    ' without it the second row would add duplicate parameter names.
                    OrderCmd1.Parameters.Clear()
                Next

            End Using

            ' Tracing runs only after a successful commit and after the connection is closed, so a
            ' rolled-back save writes no trace lines.
            scope.Commit()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            For x = 0 To ListDelayPrintArray.Length - 1
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار", "جدید", "ثبت سند:" & ListDelayPrintArray(x).IdFactor & " انبار مبدا:" & ListDelayPrintArray(x).D_Date & " انبار مقصد:" & ListDelayPrintArray(x).Darsad & " نام کالا:" & ListDelayPrintArray(x).Disc & " تعداد کل:" & ListDelayPrintArray(x).EndDate & " تعداد جزء:" & ListDelayPrintArray(x).Kind, "")
            Next
            Return True
        Catch ex As Exception
            ' Any failure, including a bad number in a grid cell, undoes the header and every
            ' detail row already inserted.
            scope.Rollback()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmNewAnbar2AnbarTow", "SaveKala")
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Rebuilds the detail rows linked by IdSanad to the document in TxtSanad. It deletes them,
    ''' inserts one row per grid row, then stamps IdSanad onto the new ids. Source and target stores
    ''' come from each row's own columns, not from the combo boxes.
    ''' </summary>
    Private Function EditKala1() As Boolean
        Dim scope As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(scope)
            ' Deleting before reinserting makes the grid the full new set of rows; the transaction
            ' restores the old rows if a later step fails.
            Using CmdDeleteListElam As New SqlCommand("Delete  Tranlate_Anbar  WHERE IdSanad=@IdSanad", ConectionBank)
                CmdDeleteListElam.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                CmdDeleteListElam.ExecuteNonQuery()
            End Using

            Dim LastIdSanad As Long = 0

            Array.Resize(ListDelayPrintArray, 0)
            ' This insert has no TransId or IdSanad column; the link to the document is set
            ' afterwards by the Update below.
            Using OrderCmd As New SqlCommand("INSERT Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon);SELECT @@IDENTITY ", ConectionBank)

                For z As Integer = 0 To DGV1.Rows.Count - 2
                    Array.Resize(ListDelayPrintArray, ListDelayPrintArray.Length + 1)
                    OrderCmd.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = DGV1.Item("Cln_CodeOneAnbar", z).Value
                    OrderCmd.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = DGV1.Item("Cln_CodeTwoAnbar", z).Value
                    OrderCmd.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", z).Value
                    ' Quantities come straight from cln_count and cln_b, with no DK scaling,
                    ' unlike the other two methods.
                    OrderCmd.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = CDbl(DGV1.Item("cln_count", z).Value.ToString.Replace("/", "."))
                    OrderCmd.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = CDbl(DGV1.Item("cln_b", z).Value.ToString.Replace("/", "."))
                    OrderCmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", z).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Item("Cln_Disc", z).Value), "", DGV1.Item("Cln_Disc", z).Value)
                    OrderCmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText()
                    OrderCmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                    OrderCmd.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", z).Value)
                    OrderCmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Mon", z).Value)
                    ' Only the new row id is recorded here; the other entry fields keep their
                    ' default values, so the trace lines show them empty.
                    ListDelayPrintArray(z).IdFactor = OrderCmd.ExecuteScalar
                    OrderCmd.Parameters.Clear()

                Next
            End Using
            ' The ids used here come from ListDelayPrintArray as filled by the insert loop above.
            ' With no rows, Substring gets a negative length and throws. That error, like any
            ' update error, goes to the outer Catch, which rolls the transaction back.
            Dim Sanad = ""
            For K = 0 To DGV1.Rows.Count - 2
                ' For new ids 41 and 42 this builds "41,42,", and the trailing comma is cut on the
                ' next line to give "41,42".
                Sanad += ListDelayPrintArray(K).IdFactor & ","
            Next
            Sanad = Sanad.Substring(0, Sanad.Length - 1)
            ' Setting IdSanad on just the rows inserted above is what lets the next call's delete
            ' by IdSanad find them.
            Using OrderCmda As New SqlCommand("Update Tranlate_Anbar Set IdSanad=" & CLng(TxtSanad.Text) & " where id in (" & Sanad & ") ", ConectionBank)
                OrderCmda.ExecuteNonQuery()
            End Using

            scope.Commit()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            For x = 0 To ListDelayPrintArray.Length - 1
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار", "جدید", "ثبت سند:" & ListDelayPrintArray(x).IdFactor & " انبار مبدا:" & ListDelayPrintArray(x).D_Date & " انبار مقصد:" & ListDelayPrintArray(x).Darsad & " نام کالا:" & ListDelayPrintArray(x).Disc & " تعداد کل:" & ListDelayPrintArray(x).EndDate & " تعداد جزء:" & ListDelayPrintArray(x).Kind, "")
            Next
            MessageBox.Show("سند مورد نظر با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            scope.Rollback()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmNewAnbar2AnbarTow", "SaveKala")
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Edits the document in TxtSanad. It deletes its detail rows by TransId, updates the header
    ''' fields, then reinserts one row per grid row with the same TransId. The header id is
    ''' unchanged.
    ''' </summary>
    Private Function EditKala() As Boolean
        Dim scope As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(scope)
            Dim LastIdSanad As Long = 0
            ' Removes every detail row of this document so that the loop below can write the grid
            ' as the complete new set.
            Using CmdDeleteListElam As New SqlCommand("DELETE FROM  Tranlate_Anbar WHERE TransId=@IdSanad", ConectionBank)
                CmdDeleteListElam.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                CmdDeleteListElam.ExecuteNonQuery()
            End Using

            Array.Resize(ListDelayPrintArray, 0)

            ' The last assignment is chosen by Insert_UserEditeSanad: IdUserEdit when True,
            ' otherwise IdUser. The parameter added below must carry the same name as the chosen
            ' column.
            Using CmdEdit As New SqlCommand("Update Translate_Anbar_Sanad set ManualCode=@ManualCode,IdOneAnbar=@IdOneAnbar,IdTwoAnbar=@IdTwoAnbar,Disc=@Disc,D_date=@D_date," & If(Insert_UserEditeSanad = True, "IdUserEdit=@IdUserEdit", "IdUser=@IdUser") & " where Id=@Id", ConectionBank)
                CmdEdit.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                CmdEdit.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                CmdEdit.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                CmdEdit.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                CmdEdit.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                CmdEdit.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(TxtSanad.Text)
                If Insert_UserEditeSanad = True Then
                    CmdEdit.Parameters.AddWithValue("@IdUserEdit", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                Else
                    CmdEdit.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                End If
                CmdEdit.ExecuteNonQuery()
                CmdEdit.Parameters.Clear()
            End Using

            ' With Insert_UserEditeSanad True, both user columns are written; otherwise only
            ' IdUser is written, matching the header update above.
            Using CMD_InserLaghv11 As New SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date," & If(Insert_UserEditeSanad = True, "IdUser,IdUserEdit", "IdUser") & ",Fe,Mon,TransId) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date," & If(Insert_UserEditeSanad = True, "@IdUser,@IdUserEdit", "@IdUser") & ",@Fe,@Mon,@TransId);SELECT @@IDENTITY ", ConectionBank)
                For z As Integer = 0 To DGV1.Rows.Count - 2
                    Array.Resize(ListDelayPrintArray, ListDelayPrintArray.Length + 1)
                    CMD_InserLaghv11.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                    CMD_InserLaghv11.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                    CMD_InserLaghv11.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", z).Value
                    CMD_InserLaghv11.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", z).Value = True, (CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")) * CDbl(DGV1.Item("Cln_KOL", z).Value) / CDbl(DGV1.Item("Cln_JOZ", z).Value)), CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")))
                    CMD_InserLaghv11.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", z).Value = True, CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")), 0)
                    CMD_InserLaghv11.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", z).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Item("Cln_Disc", z).Value), "", DGV1.Item("Cln_Disc", z).Value)
                    CMD_InserLaghv11.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                    If Insert_UserEditeSanad = True Then
                        CMD_InserLaghv11.Parameters.AddWithValue("@IdUserEdit", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                        ' IdUser keeps Primary_Iduser when it is set; otherwise it falls back to
                        ' the current user, or NULL when that is unset as well.
                        CMD_InserLaghv11.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Primary_Iduser = Nothing, IIf(Id_User = Nothing, DBNull.Value, Id_User), Primary_Iduser)
                    Else
                        CMD_InserLaghv11.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = Nothing, DBNull.Value, Id_User)
                    End If
                    CMD_InserLaghv11.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", z).Value)
                    CMD_InserLaghv11.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Mon", z).Value)
                    ' The text of TxtSanad is passed as-is and converted by the parameter, so the
                    ' new rows point to the same header.
                    CMD_InserLaghv11.Parameters.AddWithValue("@TransId", SqlDbType.BigInt).Value = TxtSanad.Text

                    ListDelayPrintArray(z).IdFactor = CMD_InserLaghv11.ExecuteScalar
                    ListDelayPrintArray(z).D_Date = cmbFromAnbar.SelectedValue
                    ListDelayPrintArray(z).Darsad = cmbToAnbar.SelectedValue
                    ListDelayPrintArray(z).Disc = DGV1.Item("cln_name", z).Value
                    ListDelayPrintArray(z).EndDate = (If(DGV1.Item("Cln_DK", z).Value = True, (CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")) * CDbl(DGV1.Item("Cln_KOL", z).Value) / CDbl(DGV1.Item("Cln_JOZ", z).Value)), CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", "."))))
                    ListDelayPrintArray(z).Kind = (If(DGV1.Item("Cln_DK", z).Value = True, CDbl(DGV1.Item("Cln_AllJoz", z).Value.ToString.Replace("/", ".")), 0))
                    CMD_InserLaghv11.Parameters.Clear()
                Next

            End Using

            ' As in SaveKala, tracing and the success message follow the commit, so a failed edit
            ' shows only the GetError report.
            scope.Commit()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            For x = 0 To ListDelayPrintArray.Length - 1
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار", "ویرایش", "ویرایش سند:" & ListDelayPrintArray(x).IdFactor & " انبار مبدا:" & ListDelayPrintArray(x).D_Date & " انبار مقصد:" & ListDelayPrintArray(x).Darsad & " نام کالا:" & ListDelayPrintArray(x).Disc & " تعداد کل:" & ListDelayPrintArray(x).EndDate & " تعداد جزء:" & ListDelayPrintArray(x).Kind, "")
            Next
            MessageBox.Show("سند مورد نظر با موفقیت ویرایش شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            ' The rollback restores the deleted detail rows and the old header values together.
            scope.Rollback()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmNewAnbar2AnbarTow", "EditKala")
            Return False
        End Try


    End Function

End Class
