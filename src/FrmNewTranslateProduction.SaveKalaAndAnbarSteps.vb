' Saves a production transfer document inside one CommittableTransaction. SaveKala inserts a
' header row into Translate_ProductionAnbar_Sanad and optionally links cost documents. It then
' calls AnbarToAnbar twice (grid DGV1) and FinalProductToAnbar twice (grid DGV2); each call writes
' a Translate_Anbar_Sanad header plus one Tranlate_Anbar row per grid line, tagged with the
' production header id. All helpers run on the shared ConectionBank, which SaveKala has enlisted
' in its transaction, so their inserts commit or roll back together. Helpers report failure by
' returning False, after which SaveKala rolls back and calls DeleteKala to clear rows tagged with
' the header id.
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Final destination warehouse; SaveKala stores it on the production header and uses it as the
    ''' target of the last FinalProductToAnbar step.
    ''' </summary>
    Public WithEvents cmbToAnbar As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Source warehouse; SaveKala's first AnbarToAnbar step moves the DGV1 rows out of it.
    ''' </summary>
    Public WithEvents cmbFromAnbar As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Production warehouse: destination of the first step, both ends of the two middle steps, and
    ''' source of the last step.
    ''' </summary>
    Public WithEvents CmbToProAnbar As System.Windows.Forms.ComboBox

    '-----------------انتقال از انبار تولید به انبار اصلی------------------
    Private Function FinalProductToAnbar(ProId As Long, IdOneAnbar As Long, IdTwoAnbar As Long)
        ' Writes one transfer header and one Tranlate_Anbar row per DGV2 line, both tagged with
        ' ProId. It returns True, or False after logging through GetError, so the caller decides
        ' about rollback. It must run while ConectionBank is open and enlisted, as SaveKala
        ' arranges.
        Try
            Dim IdTrans As Long = 0
            Using GetCode As New SqlCommand("INSERT INTO Translate_Anbar_Sanad (ManualCode,IdOneAnbar,IdTwoAnbar,Disc,D_date,IdUser,SanadProductionId) VALUES(@ManualCode,@IdOneAnbar,@IdTwoAnbar,@Disc,@D_date,@IdUser,@SanadProductionId);SELECT @@IDENTITY ", ConectionBank)
                GetCode.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                ' When source and destination are the same warehouse, the source is stored as 0
                ' and only the destination is kept; SaveKala's third step passes the production
                ' warehouse on both sides and relies on this.
                GetCode.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = IIf(IdOneAnbar = IdTwoAnbar, 0, IdOneAnbar)
                GetCode.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = IdTwoAnbar
                GetCode.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                GetCode.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                GetCode.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                GetCode.Parameters.AddWithValue("@SanadProductionId", SqlDbType.BigInt).Value = ProId
                ' @@IDENTITY returns the new header id, which every detail row below carries in
                ' @TransId.
                IdTrans = CLng(GetCode.ExecuteScalar())
                GetCode.Parameters.Clear()
            End Using
            '---Updating Kala Balance--------
            Array.Resize(ListDelayPrintArray, 0)
            Using SaveKala As New SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon,TransId,productionId) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon,@TransId,@productionId);SELECT @@IDENTITY ", ConectionBank)
                ' The loop stops at Rows.Count - 2, so the grid's last row is never saved; a grid
                ' with a single row writes the header and no details.
                For I As Integer = 0 To DGV2.Rows.Count - 2
                    Array.Resize(ListDelayPrintArray, ListDelayPrintArray.Length + 1)
                    SaveKala.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = IIf(IdOneAnbar = IdTwoAnbar, 0, IdOneAnbar)
                    SaveKala.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = IdTwoAnbar
                    SaveKala.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV2.Item("Cln_Code2", I).Value
                    ' With Cln_DK set, Kol converts the AllJoz quantity by KOL/JOZ: for example,
                    ' AllJoz 12, KOL 1 and JOZ 6 give Kol 2. Otherwise Kol is AllJoz itself.
                    ' Slashes become dots before CDec so that a slash-written decimal parses.
                    SaveKala.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = CDec(Valid2CurrencyNumber(CStr(If(DGV2.Item("Cln_DK2", I).Value = True, CDec(DGV2.Item("Cln_AllJoz2", I).Value.ToString.Replace("/", ".")) * CDbl(DGV2.Item("Cln_KOL2", I).Value) / CDbl(DGV2.Item("Cln_JOZ2", I).Value), CDec(DGV2.Item("Cln_AllJoz2", I).Value.ToString.Replace("/", ".")))), 7))
                    ' Joz carries AllJoz only when Cln_DK is set (12 in the example above);
                    ' otherwise it is 0.
                    SaveKala.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = CDec(Valid2CurrencyNumber(CStr(If(DGV2.Item("Cln_DK2", I).Value = True, CDec(DGV2.Item("Cln_AllJoz2", I).Value.ToString.Replace("/", ".")), 0)), 7))
                    ' DBNull or empty descriptions are stored as an empty string rather than NULL.
                    SaveKala.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV2.Item("Cln_Disc2", I).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(DGV2.Item("Cln_Disc2", I).Value)), "", DGV2.Item("Cln_Disc2", I).Value)
                    SaveKala.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                    SaveKala.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    SaveKala.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV2.Item("Cln_Fe2", I).Value)
                    SaveKala.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(DGV2.Item("Cln_Mon2", I).Value)
                    SaveKala.Parameters.AddWithValue("@TransId", SqlDbType.BigInt).Value = IdTrans
                    SaveKala.Parameters.AddWithValue("@productionId", SqlDbType.BigInt).Value = ProId
                    ' The entry keeps what SaveKala's trace logs after the commit.
                    ListDelayPrintArray(I).IdFactor = CLng(SaveKala.ExecuteScalar())
                    ' Reads back the source value actually sent, so it is 0 for the same-warehouse
                    ' call.
                    ListDelayPrintArray(I).D_Date = CStr(SaveKala.Parameters("@IdOneAnbar").Value)
                    ListDelayPrintArray(I).Darsad = CStr(IdTwoAnbar)
                    ListDelayPrintArray(I).Disc = Convert.ToString(DGV2.Item("cln_name2", I).Value)
                    ListDelayPrintArray(I).EndDate = CStr(SaveKala.Parameters("@Kol").Value)
                    ListDelayPrintArray(I).Kind = CStr(SaveKala.Parameters("@Joz").Value)
                    ' Clearing lets the same command be reused for the next row with a fresh
                    ' parameter set.
                    SaveKala.Parameters.Clear()
                Next
            End Using
            Return True
        Catch ex As Exception
            ' Exceptions never leave this function; the message and stack trace go to GetError,
            ' and False tells SaveKala to undo the save.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Name, "FinalProductToAnbar")
            Return False
        End Try
    End Function

    '-----------------انتقال از انبار به انبار اصلی------------------
    Private Function AnbarToAnbar(ProId As Long, IdOneAnbar As Long, IdTwoAnbar As Long)
        ' Mirrors FinalProductToAnbar for grid DGV1, except that on equal warehouses the
        ' destination, not the source, is stored as 0. It also fills no trace fields.
        Try
            Dim IdTrans As Long = 0
            Using GetCode As New SqlCommand("INSERT INTO Translate_Anbar_Sanad (ManualCode,IdOneAnbar,IdTwoAnbar,Disc,D_date,IdUser,SanadProductionId) VALUES(@ManualCode,@IdOneAnbar,@IdTwoAnbar,@Disc,@D_date,@IdUser,@SanadProductionId);SELECT @@IDENTITY ", ConectionBank)
                GetCode.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                GetCode.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = IdOneAnbar
                GetCode.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = IIf(IdOneAnbar = IdTwoAnbar, 0, IdTwoAnbar)
                GetCode.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                GetCode.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                GetCode.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                GetCode.Parameters.AddWithValue("@SanadProductionId", SqlDbType.BigInt).Value = ProId
                IdTrans = CLng(GetCode.ExecuteScalar())
                GetCode.Parameters.Clear()
            End Using

            ' Emptied here too. The resizes below only add blank entries, which the next
            ' FinalProductToAnbar call discards again.
            Array.Resize(ListDelayPrintArray, 0)
            Using SaveKala As New SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon,TransId,productionId) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon,@TransId,@productionId);SELECT @@IDENTITY ", ConectionBank)
                ' Skips the grid's last row in the same way FinalProductToAnbar does.
                For I As Integer = 0 To DGV1.Rows.Count - 2
                    Array.Resize(ListDelayPrintArray, ListDelayPrintArray.Length + 1)
                    SaveKala.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = IdOneAnbar
                    SaveKala.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = IIf(IdOneAnbar = IdTwoAnbar, 0, IdTwoAnbar)
                    SaveKala.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", I).Value
                    ' Uses the same Cln_DK unit conversion as FinalProductToAnbar, reading DGV1's
                    ' columns.
                    SaveKala.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = CDec(Valid2CurrencyNumber(CStr(If(DGV1.Item("Cln_DK", I).Value = True, CDec(DGV1.Item("Cln_AllJoz", I).Value.ToString.Replace("/", ".")) * CDbl(DGV1.Item("Cln_KOL", I).Value) / CDbl(DGV1.Item("Cln_JOZ", I).Value), CDec(DGV1.Item("Cln_AllJoz", I).Value.ToString.Replace("/", ".")))), 7))
                    SaveKala.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = CDec(Valid2CurrencyNumber(CStr(If(DGV1.Item("Cln_DK", I).Value = True, CDec(DGV1.Item("Cln_AllJoz", I).Value.ToString.Replace("/", ".")), 0)), 7))
                    SaveKala.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", I).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(DGV1.Item("Cln_Disc", I).Value)), "", DGV1.Item("Cln_Disc", I).Value)
                    SaveKala.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                    SaveKala.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    SaveKala.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", I).Value)
                    SaveKala.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Mon", I).Value)
                    SaveKala.Parameters.AddWithValue("@TransId", SqlDbType.BigInt).Value = IdTrans
                    SaveKala.Parameters.AddWithValue("@productionId", SqlDbType.BigInt).Value = ProId
                    ' The new row id is not needed here, so the trailing SELECT result is ignored.
                    SaveKala.ExecuteNonQuery()
                    SaveKala.Parameters.Clear()
                Next
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Name, "AnbarToAnbar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes everything tagged with a production header id inside its own transaction. It deletes
    ''' the detail rows first, then the transfer headers, then the production header, so each row is
    ''' gone before the row it refers to. The connection is opened if closed (State 0) and closed if
    ''' open (State 1).
    ''' </summary>
    Private Sub DeleteKala(Id As Long)
        Dim Trs As New CommittableTransaction
        Try
            If ConectionBank.State = 0 Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Trs)
            Using sb As New SqlCommand("DELETE Tranlate_Anbar WHERE productionid=@IdSanad;
                                         DELETE Translate_Anbar_Sanad WHERE SanadProductionId=@IdSanad;
                                         DELETE Translate_ProductionAnbar_Sanad where id=@IdSanad", ConectionBank)
                sb.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = Id
                sb.ExecuteNonQuery()
            End Using
            Trs.Commit()
            Trs.Dispose()
            If ConectionBank.State = 1 Then ConectionBank.Close()
        Catch ex As Exception
            ' On failure the deletes are rolled back and only logged; the caller receives no
            ' signal.
            Trs.Rollback()
            Trs.Dispose()
            If ConectionBank.State = 1 Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Name, "DeleteKala")
        End Try
    End Sub

    '-----------------ذخیره اطلاعات پنل دوم------------------
    Private Function SaveKala() As Boolean
        ' Saves the whole document and returns True only after all four transfer steps succeed and
        ' the transaction commits.
        Dim Trs As New CommittableTransaction
        Dim IdTrans As Long = 0
        Try
            If ConectionBank.State = 0 Then ConectionBank.Open()
            ' Enlisting makes every command on ConectionBank, including those inside the helper
            ' functions, part of Trs until it is committed or rolled back.
            ConectionBank.EnlistTransaction(Trs)

            Using GetCode As New SqlCommand("INSERT INTO Translate_ProductionAnbar_Sanad (ManualCode,IdFormul,IdOneAnbar,IdTwoAnbar,IdProduction,Disc,D_date,IdUser,MonCost) VALUES(@ManualCode,@IdFormul,@IdOneAnbar,@IdTwoAnbar,@IdProduction,@Disc,@D_date,@IdUser,@MonCost);SELECT @@IDENTITY ", ConectionBank)
                GetCode.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = Trim(txtManualCode.Text)
                GetCode.Parameters.AddWithValue("@IdFormul", SqlDbType.BigInt).Value = Trim(txtIdFormul.Text)
                GetCode.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                GetCode.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                GetCode.Parameters.AddWithValue("@IdProduction", SqlDbType.BigInt).Value = CmbToProAnbar.SelectedValue
                GetCode.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = txtDisc.Text
                GetCode.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                ' CDec throws on a non-numeric cost total; the Catch then undoes the save.
                GetCode.Parameters.AddWithValue("@MonCost", SqlDbType.Money).Value = CDec(txtSumCost.Text)
                GetCode.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                IdTrans = CLng(GetCode.ExecuteScalar())
                GetCode.Parameters.Clear()
            End Using

            ' txtIdCost holds dash-separated charge document ids. For example, "5-9" builds
            ' ",(IdTrans,5,user),(IdTrans,9,user)", and Substring(1) drops the leading comma to
            ' leave a two-row VALUES list.
            If txtIdCost.Text.Trim.Length > 0 Then
                Dim Fac = txtIdCost.Text.Split("-")
                Dim V As String = ""
                For i As Integer = 0 To Fac.Length - 1
                    ' CLng rejects non-numeric pieces before they reach the SQL text, which aborts
                    ' the save through the Catch.
                    V += ",(" & IdTrans & "," & CLng(Fac(i)) & "," & Id_User & ")"
                Next
                Using adp As New SqlCommand("INSERT INTO [tbl_Production_Cost] ([IdSanadProduction],[IdSanadCharge],[IdUser]) VALUES " & V.Substring(1), ConectionBank)
                    ' A timeout of 0 lets this insert wait without limit.
                    adp.CommandTimeout = 0
                    adp.ExecuteNonQuery()
                End Using
            End If

            ' Step 1 moves the DGV1 items from the source warehouse into the production warehouse.
            If AnbarToAnbar(IdTrans, cmbFromAnbar.SelectedValue, CmbToProAnbar.SelectedValue) = False Then
                ' Rolling back and closing first frees the connection for DeleteKala, which opens
                ' its own transaction to clear any rows still tagged with IdTrans.
                Trs.Rollback()
                Trs.Dispose()
                If ConectionBank.State = 1 Then ConectionBank.Close()
                DeleteKala(IdTrans)
                Return False
            End If
            ' In step 2 both ends are the production warehouse, so the DGV1 rows are stored with
            ' destination 0.
            If AnbarToAnbar(IdTrans, CmbToProAnbar.SelectedValue, CmbToProAnbar.SelectedValue) = False Then
                Trs.Rollback()
                Trs.Dispose()
                If ConectionBank.State = 1 Then ConectionBank.Close()
                DeleteKala(IdTrans)
                Return False
            End If
            ' Step 3 stores the DGV2 rows with source 0 and the production warehouse as
            ' destination.
            If FinalProductToAnbar(IdTrans, CmbToProAnbar.SelectedValue, CmbToProAnbar.SelectedValue) = False Then
                Trs.Rollback()
                Trs.Dispose()
                If ConectionBank.State = 1 Then ConectionBank.Close()
                DeleteKala(IdTrans)
                Return False
            End If
            ' Step 4 moves the DGV2 items from the production warehouse to the final destination.
            If FinalProductToAnbar(IdTrans, CmbToProAnbar.SelectedValue, cmbToAnbar.SelectedValue) = False Then
                Trs.Rollback()
                Trs.Dispose()
                If ConectionBank.State = 1 Then ConectionBank.Close()
                DeleteKala(IdTrans)
                Return False
            End If
            ' Committing before tracing means the log describes only saved data.
            Trs.Commit()
            Trs.Dispose()
            If ConectionBank.State = 1 Then ConectionBank.Close()
            ' ListDelayPrintArray now holds only step 4's rows, because every helper empties it
            ' first.
            For I As Integer = 0 To ListDelayPrintArray.Length - 1
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار", "جدید", "ثبت سند:" & ListDelayPrintArray(I).IdFactor & " انبار مبدا:" & ListDelayPrintArray(I).D_Date & " انبار مقصد:" & ListDelayPrintArray(I).Darsad & " نام کالا:" & ListDelayPrintArray(I).Disc & " تعداد کل:" & ListDelayPrintArray(I).EndDate & " تعداد جزء:" & ListDelayPrintArray(I).Kind, "")
            Next
            Return True
        Catch ex As Exception
            ' If the failure came before the header insert, IdTrans is still 0 and DeleteKala is
            ' called with 0.
            Trs.Rollback()
            Trs.Dispose()
            If ConectionBank.State = 1 Then ConectionBank.Close()
            DeleteKala(IdTrans)
            If ConectionBank.State = 1 Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Name, "SaveKala")
            Return False
        End Try
    End Function

End Class
