' Saves a production document as stock movement rows in Tranlate_Anbar, and handles the keyboard
' flow of the entry form. Each grid row becomes a consumption row leaving the store in txtIdAnbar.
' The finished product becomes one row entering that same store. All writes run in one transaction
' on ConectionBank, so they are all committed or all rolled back together. The new row ids are
' linked through IdSanad and kept in IdBalanceMasraf and IdBalanceTahvil, which a later edit uses
' to delete the earlier rows before writing them again. Key handlers move focus on Enter, and
' Escape closes the form while F2 saves it.
Partial Public Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

    Public Structure KalaDiscount
        Public Idkala As Double
        Public Kol As Double
        Public joz As Double
        Public Coding As String
        Public CodeAnbar As Int64
        Public anbar As String
        Public Batch As String
        Public Shamsiexp As String
        Public miladiexp As String
    End Structure

    Public Structure Kasri
        Public IdKala As Int64
        Public Fe As Double
    End Structure

    Public Structure group_Discount
        Public one_group As Integer
        Public two_group As Integer
        Public mon As Double
    End Structure

    ''' <summary>
    ''' Returns True once everything is committed and logged, or False after a rollback with the
    ''' error reported; editMode first deletes the rows written by the previous save of this
    ''' document.
    ''' </summary>
    Private Function balancProductionAnbar(editMode As Boolean) As Boolean

        ' The connection is enlisted in this transaction, so every command below is committed at
        ' the end or rolled back in the Catch.
        Dim trans As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(trans)

            ' A new document takes the next free number, inside the transaction.
            If LIdFac.Text = "" Then
                Using sc As New SqlClient.SqlCommand("SELECT ISNULL(MAX(IdBalanceTawlid),0)+1 FROM Tranlate_Anbar", ConectionBank)
                    LIdFac.Text = CStr(sc.ExecuteScalar())
                End Using
            End If

            ' The array restarts empty and gains one slot per inserted row; after the commit its
            ' entries become the audit log lines.
            ReDim ListDelayPrintArray(-1)

            Dim ad1 As String = ""
            Dim ad2 As String = ""

            ' With both flags at 1 the Else branch applies and no extra columns are written, yet
            ' the serial batch update further down still runs because it tests with Or.
            If ExpState = 1 And PartNumber = 0 Then
                ad1 = ",batch,ShamsiEXP,miladiEXP"
                ad2 = ",@batch,@ShamsiEXP,@miladiEXP"
            ElseIf ExpState = 0 And PartNumber = 1 Then
                ad1 = ",batch"
                ad2 = ",@batch"
            Else
                ad1 = ""
                ad2 = ""
            End If


            If editMode = True Then
                ' Only rows of this balance number whose IdSanad equals one of the two document
                ' ids kept from the last save are removed; all rows are then inserted again.
                Using sc As New SqlClient.SqlCommand(" DELETE FROM  Tranlate_Anbar WHERE IdBalanceTawlid=@IdBalanceTawlid and (IdSanad=@IdTahvil or IdSanad=@IdMasraf)",
                                                     ConectionBank)
                    sc.Parameters.AddWithValue("@IdBalanceTawlid", SqlDbType.BigInt).Value = CLng(LIdFac.Text)
                    sc.Parameters.AddWithValue("@IdTahvil", SqlDbType.BigInt).Value = IdBalanceTahvil
                    sc.Parameters.AddWithValue("@IdMasraf", SqlDbType.BigInt).Value = IdBalanceMasraf
                    sc.ExecuteNonQuery()
                End Using
            End If

            Using sc As New SqlClient.SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon " & ad1 & ",IdBalanceTawlid) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon " & ad2 & ",@IdBalanceTawlid);SELECT @@IDENTITY ",
                                                 ConectionBank)
                For i = 0 To DGV1.Rows.Count - 1
                    ' Grows the array by one so index i exists before the row's id is stored.
                    ReDim Preserve ListDelayPrintArray(ListDelayPrintArray.Length)
                    sc.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = txtIdAnbar.Text
                    ' Source store set and destination 0, so every grid row takes material out of
                    ' the store.
                    sc.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = 0
                    sc.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1("Cln_Code", i).Value
                    sc.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = CDbl(DGV1("Cln_KolCount", i).Value)
                    sc.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = CDbl(DGV1("Cln_JozCount", i).Value)
                    sc.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1("Cln_Disc", i).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(DGV1("Cln_Disc", i).Value)), "", DGV1("Cln_Disc", i).Value)
                    sc.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtDate.ThisText
                    sc.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    sc.Parameters.AddWithValue("@Fe", SqlDbType.Money).Value = CDbl(DGV1("Cln_Fe", i).Value)
                    ' The price multiplies the part count when Cln_DK is true, otherwise the whole
                    ' count; Fe 1000 with Cln_DK true and 5 parts gives Mon 5000.
                    sc.Parameters.AddWithValue("@Mon", SqlDbType.Money).Value = CDbl(DGV1("Cln_Fe", i).Value) * If(CBool(DGV1("Cln_DK", i).Value), CDbl(DGV1("Cln_JozCount", i).Value), CDbl(DGV1("Cln_KolCount", i).Value))
                    sc.Parameters.AddWithValue("@IdBalanceTawlid", SqlDbType.BigInt).Value = LIdFac.Text
                    ' The batch and expiry columns that ad1 adds take the row's cells.
                    If ad1 <> "" Then sc.Parameters.AddWithValue("@batch", If(DGV1("Cln_Batch", i).Value, ""))
                    If ad1.Contains("EXP") Then sc.Parameters.AddWithValue("@ShamsiEXP", If(DGV1("Cln_ShamsiExp", i).Value, "")) : sc.Parameters.AddWithValue("@miladiEXP", If(DGV1("Cln_MiladiExp", i).Value, ""))
                    ' SELECT @@IDENTITY at the end of the batch returns the id of the row just
                    ' inserted.
                    ListDelayPrintArray(i).IdFactor = CLng(sc.ExecuteScalar())
                    ' The struct's fields are reused as log slots: D_Date holds the source store,
                    ' Darsad 0, Disc the item name, EndDate and Kind the whole and part counts.
                    ListDelayPrintArray(i).D_Date = txtIdAnbar.Text
                    ListDelayPrintArray(i).Darsad = CStr(0)
                    ListDelayPrintArray(i).Disc = CStr(DGV1("cln_name", i).Value)
                    ListDelayPrintArray(i).EndDate = CStr(DGV1("Cln_KolCount", i).Value)
                    ListDelayPrintArray(i).Kind = CStr(DGV1("Cln_JozCount", i).Value)
                    ' Clearing lets the next row add the same parameter names again.
                    sc.Parameters.Clear()
                Next
            End Using


            Dim s As String
            ' With no grid rows s stays empty, Substring(0, -1) throws, and the empty Catch skips
            ' the grouping, so IdBalanceMasraf keeps its old value.
            Try
                s = ""
                For i = 0 To ListDelayPrintArray.Length - 1
                    s = s & ListDelayPrintArray(i).IdFactor & ","
                Next
                ' Drops the trailing comma; ids 41, 42 and 43 give "41,42,43".
                s = s.Substring(0, s.Length - 1)
                ' Every consumption row gets the first row's id as IdSanad, which groups them into
                ' one document (41 in the example).
                Using sd As New SqlClient.SqlCommand("Update Tranlate_Anbar Set IdSanad=" & ListDelayPrintArray(0).IdFactor & " where id in (" & s & ") ",
                                                     ConectionBank)
                    sd.ExecuteNonQuery()
                End Using

                IdBalanceMasraf = CStr(ListDelayPrintArray(0).IdFactor)
            Catch ex As Exception

            End Try

            Using sc As New SqlClient.SqlCommand("INSERT INTO Tranlate_Anbar (IdOneAnbar,IdTwoAnbar,IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Mon " & ad1 & ",IdBalanceTawlid) VALUES(@IdOneAnbar,@IdTwoAnbar,@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Mon " & ad2 & ",@IdBalanceTawlid);SELECT @@IDENTITY ",
                                                 ConectionBank)
                ' One more slot, at the end of the array, for the product row.
                ReDim Preserve ListDelayPrintArray(ListDelayPrintArray.Length)
                sc.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = 0
                ' The stores are swapped compared with the grid rows: no source store and
                ' txtIdAnbar as destination, so the product enters the store.
                sc.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = txtIdAnbar.Text
                sc.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = TxtIdKala.Text
                ' When txtDK is true the count is taken as parts and converted to whole units; a
                ' count of 12 with 4 parts per unit gives Kol 3 and Joz 12.
                sc.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = If(CBool(txtDK.Text), CDbl(txtCount.Text) / CDbl(txtDK_JOZ.Text), CDbl(txtCount.Text))
                sc.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(CBool(txtDK.Text), CDbl(txtCount.Text), 0.0)
                sc.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TxtDisc.Text
                sc.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtDate.ThisText
                sc.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                sc.Parameters.AddWithValue("@Fe", SqlDbType.Money).Value = CDbl(txtEndCost.Text)
                ' Mon uses txtCount as entered, so with txtDK true it is the cost times the part
                ' count, not times Kol.
                sc.Parameters.AddWithValue("@Mon", SqlDbType.Money).Value = CDbl(txtEndCost.Text) * CDbl(txtCount.Text)
                sc.Parameters.AddWithValue("@IdBalanceTawlid", SqlDbType.BigInt).Value = LIdFac.Text
                ' The form has no batch or expiry box for the product: they stay empty.
                If ad1 <> "" Then sc.Parameters.AddWithValue("@batch", "")
                If ad1.Contains("EXP") Then sc.Parameters.AddWithValue("@ShamsiEXP", "") : sc.Parameters.AddWithValue("@miladiEXP", "")
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).IdFactor = CLng(sc.ExecuteScalar())
                ' Log slots are filled the other way round: D_Date gets 0 and Darsad the store,
                ' matching the destination side.
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).D_Date = CStr(0)
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).Darsad = txtIdAnbar.Text
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).Disc = TxtNameKala.Text
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).EndDate = CStr(If(CBool(txtDK.Text), CDbl(txtCount.Text) / CDbl(txtDK_JOZ.Text), CDbl(txtCount.Text)))
                ListDelayPrintArray(ListDelayPrintArray.Length - 1).Kind = CStr(If(CBool(txtDK.Text), CDbl(txtCount.Text), 0.0))
                sc.Parameters.Clear()
            End Using


            ' The product row is its own document, so its IdSanad is its own id.
            Using sd As New SqlClient.SqlCommand("Update Tranlate_Anbar Set IdSanad=" & ListDelayPrintArray(ListDelayPrintArray.Length - 1).IdFactor & " where id in (" & ListDelayPrintArray(ListDelayPrintArray.Length - 1).IdFactor & ") ",
                                                 ConectionBank)
                sd.ExecuteNonQuery()
            End Using
            IdBalanceTahvil = CStr(ListDelayPrintArray(ListDelayPrintArray.Length - 1).IdFactor)

            If ExpState = 1 Or PartNumber = 1 Then
                ' Pending serial or batch rows of this user with Typefactor 9 and no IdFactor are
                ' attached to the first inserted id; with no grid rows that is the product row.
                Using sc As New SqlClient.SqlCommand("UPDATE Define_SerialBatch SET IdFactor=@IdFactor WHERE IdFactor Is null And IdUser=" & Id_User & " And Typefactor=9",
                                                         ConectionBank)
                    sc.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = ListDelayPrintArray(0).IdFactor
                    sc.ExecuteNonQuery()
                End Using
            End If

            ' The commit comes before the logging, so only rows that were really saved reach
            ' TraceUser.
            trans.Commit()
            trans.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            ' One log entry per inserted row, with the consumption rows first and the product row
            ' last.
            For i = 0 To ListDelayPrintArray.Length - 1
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات انبار", "جدید", "ثبت سند:  " & ListDelayPrintArray(i).IdFactor & " انبار مبدا:" & ListDelayPrintArray(i).D_Date & " انبار مقصد:" & ListDelayPrintArray(i).Darsad & " نام کالا:" & ListDelayPrintArray(i).Disc & " تعداد کل:" & ListDelayPrintArray(i).EndDate & " تعداد جزء:" & ListDelayPrintArray(i).Kind, "")
            Next

            Return True
        Catch ex As Exception
            ' Rolls back every insert, update and delete above, including the edit-mode delete.
            trans.Rollback()
            trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbar", "SaveKala")
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Enter jumps into the grid at the first row's Cln_Anbar cell.
    ''' </summary>
    Private Sub TxtDisc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGV1.Focus()
            DGV1("Cln_Anbar", 0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the header boxes in order: item name, then count, then date.
    ''' </summary>
    Private Sub TxtNameKala_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNameKala.KeyDown
        If e.KeyCode = Keys.Enter Then txtCount.Focus()
    End Sub


    Private Sub txtNameFormul_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNameFormul.KeyDown
        If e.KeyCode = Keys.Enter Then TxtMCode.Focus()
    End Sub

    Private Sub txtCount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCount.KeyDown
        If e.KeyCode = Keys.Enter Then CType(TxtDate, Control).Focus()
    End Sub

    Private Sub txtSarbar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSarbarRate.KeyDown
        If e.KeyCode = Keys.Enter Then TxtDisc.Focus()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LEdit.Text = "0"
        Me.Close()

    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' flag_cell_edited is cleared before CurrentCell is set, because that assignment raises
    ''' SelectionChanged again and would otherwise keep resetting the cell.
    ''' </summary>
    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        If flag_cell_edited Then
            flag_cell_edited = False
            DGV1.CurrentCell = DGV1(nextColumn, nextRow)
        End If
    End Sub

    Private Sub txtProductionCenter_GotFocus(sender As Object, e As EventArgs) Handles txtProductionCenter.GotFocus
        focusOnDate = True
    End Sub

    Private Sub txtCountSefaresh_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCountSefaresh.KeyDown
        If e.KeyCode = Keys.Enter Then TxtDisc.Focus()
    End Sub

    ''' <summary>
    ''' Lets through only digits, backspace and tab; the two later lines undo the block for the
    ''' control keys.
    ''' </summary>
    Private Sub txtCountSefaresh_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCountSefaresh.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False

    End Sub

    Private Sub FrmNewSanadTawlid_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Calls the save button handler directly with no sender, so F2 saves just as a click does.
        If e.KeyCode = Keys.F2 Then BtnSave_Click(Nothing, Nothing)
    End Sub
End Class
