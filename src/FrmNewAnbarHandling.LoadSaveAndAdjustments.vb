Imports System.Data.SqlClient
Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new count starts on today's date (the document number is the identity IdSanad given on
    ''' save); a form opened with IdSanad set shows that document, as the transfer forms open
    ''' theirs from TxtSanad.
    ''' </summary>
    Private Sub FrmNewAnbarHandling_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The date is set before the document is read, so a saved count's own date from
            ' GetInfoSanad replaces it.
            TxtKalaDate.ThisText = GetDate(0)
            ' The blank new row lets goods be typed straight in; every loop over DGV below skips
            ' it through IsNewRow.
            DGV.AllowUserToAddRows = True
            ' IdSanad is a string field: empty means a new count, and anything else must convert
            ' with CLng or the Catch reports the error.
            If Not String.IsNullOrEmpty(IdSanad) Then GetInfoSanad(CLng(IdSanad))
            DGV.Focus()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "FrmNewAnbarHandling_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The stock units (KolCount, JozCount) of a count of Whole units and B parts, as the transfer
    ''' forms store a part count (Kol = AllJoz * KOL / JOZ, Joz = AllJoz) and CalculateKalaBarcode
    ''' splits it back. Goods of one unit are Whole and 0.
    ''' </summary>
    Friend Shared Function StockCount(ByVal Whole As Double, ByVal B As Double, ByVal DK As Boolean, ByVal Kol As Double, ByVal Joz As Double) As Double()
        ' Both part sizes must be positive, or the division below could fail or yield infinity;
        ' goods with DK set but a zero size fall through to the one-unit branch.
        If DK AndAlso Kol > 0 AndAlso Joz > 0 Then
            ' AllJoz is the whole count expressed in parts. For example, with KOL 1, JOZ 12, Whole
            ' 2 and B 6: (2*12 + 6) / 1 = 30.
            Dim AllJoz As Double = (Whole * Joz + B) / Kol
            ' Continuing the example, this returns {30*1/12, 30} = {2.5, 30}. Both values are
            ' AllJoz times a positive factor, so they always share a sign.
            Return New Double() {Math.Round(AllJoz * Kol / Joz, 2), Math.Round(AllJoz, 2)}
        End If
        ' For one-unit goods, B is ignored and the part value is 0, so FillDifferences gets dJoz =
        ' 0 for these goods.
        Return New Double() {Whole, 0}
    End Function

    ''' <summary>
    ''' Reads a grid cell as a number: thousands separators are removed and Val takes the leading
    ''' number. "1,250" gives 1250; Nothing, DBNull or text gives 0.
    ''' </summary>
    Private Function Num(ByVal v As Object) As Double
        Return Val(Convert.ToString(v).Replace(",", ""))
    End Function

    ''' <summary>
    ''' Fills each row's difference (real less system, in stock units) and colours it: green a
    ''' surplus, pink a shortage, as the legend says; surplus rows go to DGV1, shortages to DGV2.
    ''' </summary>
    Private Sub FillDifferences()
        ' Both tabs are rebuilt from scratch on each call, so saving or loading again never
        ' duplicates surplus or shortage rows.
        DGV1.Rows.Clear()
        DGV2.Rows.Clear()
        Dim Sum1 As Double = 0, Sum2 As Double = 0
        For Each r As DataGridViewRow In DGV.Rows
            ' Rows without a goods code, including the blank new row, are left out here, as they
            ' are in SaveAnbarHandling and the closing check.
            If r.IsNewRow OrElse Convert.ToString(r.Cells("Cln_Code").Value) = "" Then Continue For
            Dim DK As Boolean = r.Cells("Cln_DK").Value IsNot Nothing AndAlso r.Cells("Cln_DK").Value IsNot DBNull.Value AndAlso CBool(r.Cells("Cln_DK").Value)
            Dim Sys() As Double = StockCount(Num(r.Cells("cln_count").Value), Num(r.Cells("cln_b").Value), DK, Num(r.Cells("Cln_KOL").Value), Num(r.Cells("Cln_JOZ").Value))
            Dim Real() As Double = StockCount(Num(r.Cells("Cln_KolCountN").Value), Num(r.Cells("Cln_JozCountN").Value), DK, Num(r.Cells("Cln_KOL").Value), Num(r.Cells("Cln_JOZ").Value))
            ' Rounding to two places matches StockCount's rounding, so float noise such as
            ' 0.0000001 does not turn a matching row into a difference.
            Dim dKol As Double = Math.Round(Real(0) - Sys(0), 2), dJoz As Double = Math.Round(Real(1) - Sys(1), 2)
            r.Cells("Cln_DifferenceKol").Value = dKol
            r.Cells("Cln_DifferenceJoz").Value = dJoz
            ' A matching row has its colour cleared, so a row that was coloured by an earlier call
            ' goes back to normal.
            If dKol = 0 AndAlso dJoz = 0 Then
                r.DefaultCellStyle.BackColor = Color.Empty
                Continue For
            End If
            ' Because StockCount keeps both units in proportion, dKol and dJoz agree in sign, and
            ' either one being positive marks the row as a surplus.
            Dim Surplus As Boolean = dKol > 0 OrElse dJoz > 0
            r.DefaultCellStyle.BackColor = If(Surplus, Color.LightGreen, Color.Pink)
            ' The suffix s ("1" or "2") picks the target grid's column names. SaveAdjustment reads
            ' those columns with the same suffix.
            Dim g As DataGridView = If(Surplus, DGV1, DGV2)
            Dim s As String = If(Surplus, "1", "2")
            Dim i As Integer = g.Rows.Add()
            ' Mono matches column names case-sensitively: each DGV column as the designer names it.
            For Each c As String() In {({"cln_type", "Cln_type"}), ({"cln_name", "Cln_name"}), ({"Cln_Vahed", "Cln_Vahed"}), ({"cln_count", "Cln_Count"}), ({"cln_b", "Cln_b"}),
                                       ({"Cln_KolCountN", "Cln_KolCountN"}), ({"Cln_JozCountN", "Cln_JozCountN"}), ({"cln_Buy", "Cln_Buy"}), ({"Cln_Code", "Cln_Code"}), ({"Cln_DK", "Cln_DK"}),
                                       ({"Cln_KOL", "Cln_KOL"}), ({"Cln_JOZ", "Cln_JOZ"}), ({"Cln_Batch", "Cln_Batch"}), ({"Cln_shamsiExp", "Cln_ShamsiExp"}), ({"Cln_MiladiExp", "Cln_MiladiExp"})}
                ' c(0) is the DGV column and c(1) the target column's stem before the suffix. For
                ' example, "cln_count" is copied to "Cln_Count1" on a surplus row.
                g.Item(c(1) & s, i).Value = r.Cells(c(0)).Value
            Next
            ' The tabs hold sizes without a sign; the direction comes only from which grid the row
            ' is in.
            g.Item("Cln_DifferenceKol" & s, i).Value = Math.Abs(dKol)
            g.Item("Cln_DifferenceJoz" & s, i).Value = Math.Abs(dJoz)
            ' The amount is the whole-unit difference times the purchase price cell. For example,
            ' dKol -2.5 with a price of 40,000 adds 100,000 to Sum2.
            Dim Mon As Double = Math.Abs(dKol) * Num(r.Cells("cln_Buy").Value)
            g.Item("Cln_Money" & s, i).Value = Mon
            If Surplus Then Sum1 += Mon Else Sum2 += Mon
        Next
        ' The totals are shown with thousands separators and no decimals.
        txtAllMoney1.Text = Format(Sum1, "#,##0")
        TxtAllMoney2.Text = Format(Sum2, "#,##0")
    End Sub

    ''' <summary>
    ''' Blank, whitespace, Nothing and DBNull all become DBNull, and other values are sent trimmed.
    ''' This keeps empty batch and expiry cells NULL in the database.
    ''' </summary>
    Private Function P(ByVal v As Object) As Object
        Return If(v Is Nothing OrElse v Is DBNull.Value OrElse Convert.ToString(v).Trim = "", DBNull.Value, Convert.ToString(v).Trim)
    End Function

    ''' <summary>
    ''' Writes the header (tbl_Anbar_Handling_Sanad) and one tbl_Anbar_Handling_Item row per goods
    ''' row in one transaction, as FrmNewAnbar2AnbarTow.SaveKala does; an open document is
    ''' rewritten in place. Counts are kept as the grid shows them (whole units and parts), the
    ''' differences in stock units.
    ''' </summary>
    Private Function SaveAnbarHandling() As Boolean
        ' The connection is enlisted in this transaction, so the header and all item rows commit
        ' together or roll back together in the Catch.
        Dim scope As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(scope)
            Dim Id As Long
            If String.IsNullOrEmpty(IdSanad) Then
                ' A new header starts with no person and no factor ids. SaveAdjustment fills those
                ' columns in later.
                Using cmd As New SqlCommand("INSERT INTO tbl_Anbar_Handling_Sanad (IdAnbar,IdPeople,IdUser,D_date,Description,Active,IdFactorEzafat,IdFactorKsurat) VALUES(@IdAnbar,0,@IdUser,@D_date,@Description,1,0,0);SELECT SCOPE_IDENTITY()", ConectionBank)
                    cmd.Parameters.AddWithValue("@IdAnbar", CLng(txtAnbarId.Text))
                    cmd.Parameters.AddWithValue("@IdUser", IIf(Id_User = Nothing, DBNull.Value, Id_User))
                    cmd.Parameters.AddWithValue("@D_date", TxtKalaDate.ThisText)
                    cmd.Parameters.AddWithValue("@Description", TxtDisc.Text)
                    ' SCOPE_IDENTITY in the same batch returns the new IdSanad, and that becomes
                    ' the document number.
                    Id = CLng(cmd.ExecuteScalar)
                End Using
            Else
                Id = CLng(IdSanad)
                ' An open document has its items deleted and then written again below. The factor
                ' id columns on the header are not in this SET list, so factors already recorded
                ' stay linked.
                Using cmd As New SqlCommand("UPDATE tbl_Anbar_Handling_Sanad SET IdAnbar=@IdAnbar,IdUser=@IdUser,D_date=@D_date,Description=@Description WHERE IdSanad=@IdSanad;DELETE FROM tbl_Anbar_Handling_Item WHERE IdSanad=@IdSanad", ConectionBank)
                    cmd.Parameters.AddWithValue("@IdAnbar", CLng(txtAnbarId.Text))
                    cmd.Parameters.AddWithValue("@IdUser", IIf(Id_User = Nothing, DBNull.Value, Id_User))
                    cmd.Parameters.AddWithValue("@D_date", TxtKalaDate.ThisText)
                    cmd.Parameters.AddWithValue("@Description", TxtDisc.Text)
                    cmd.Parameters.AddWithValue("@IdSanad", Id)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' One command serves every row: its parameters are cleared and refilled on each pass.
            Using cmd As New SqlCommand("INSERT INTO tbl_Anbar_Handling_Item (IdSanad,IdFactorEzafat,IdFactorKsurat,IdPeople,IdKala,sysKolCount,sysJozCount,realKolCount,realJozCount,DifferenceKol,DifferenceJoz,Fe,SumFe,Batch,ShamsiExp,MiladiExp) VALUES(@IdSanad,@IdFactorEzafat,@IdFactorKsurat,0,@IdKala,@sysKolCount,@sysJozCount,@realKolCount,@realJozCount,@DifferenceKol,@DifferenceJoz,@Fe,@SumFe,@Batch,@ShamsiExp,@MiladiExp)", ConectionBank)
                For Each r As DataGridViewRow In DGV.Rows
                    If r.IsNewRow OrElse Convert.ToString(r.Cells("Cln_Code").Value) = "" Then Continue For
                    cmd.Parameters.Clear()
                    Dim dKol As Double = Num(r.Cells("Cln_DifferenceKol").Value), dJoz As Double = Num(r.Cells("Cln_DifferenceJoz").Value)
                    cmd.Parameters.AddWithValue("@IdSanad", Id)
                    ' Re-saving keeps the recorded factor id on the rows whose sign matches it.
                    ' IdFactorEzafat and IdFactorKsurat are strings passed through CLng.
                    cmd.Parameters.AddWithValue("@IdFactorEzafat", If(dKol > 0 OrElse dJoz > 0, CLng(IdFactorEzafat), 0))
                    cmd.Parameters.AddWithValue("@IdFactorKsurat", If(dKol < 0 OrElse dJoz < 0, CLng(IdFactorKsurat), 0))
                    cmd.Parameters.AddWithValue("@IdKala", CLng(r.Cells("Cln_Code").Value))
                    cmd.Parameters.AddWithValue("@sysKolCount", Num(r.Cells("cln_count").Value))
                    cmd.Parameters.AddWithValue("@sysJozCount", Num(r.Cells("cln_b").Value))
                    cmd.Parameters.AddWithValue("@realKolCount", Num(r.Cells("Cln_KolCountN").Value))
                    cmd.Parameters.AddWithValue("@realJozCount", Num(r.Cells("Cln_JozCountN").Value))
                    cmd.Parameters.AddWithValue("@DifferenceKol", dKol)
                    cmd.Parameters.AddWithValue("@DifferenceJoz", dJoz)
                    cmd.Parameters.AddWithValue("@Fe", Num(r.Cells("cln_Buy").Value))
                    ' SumFe takes whatever the DGV's cln_Money cell holds, not the amount
                    ' FillDifferences writes into the tab grids.
                    cmd.Parameters.AddWithValue("@SumFe", Num(r.Cells("cln_Money").Value))
                    cmd.Parameters.AddWithValue("@Batch", P(r.Cells("Cln_Batch").Value))
                    cmd.Parameters.AddWithValue("@ShamsiExp", P(r.Cells("Cln_shamsiExp").Value))
                    cmd.Parameters.AddWithValue("@MiladiExp", P(r.Cells("Cln_MiladiExp").Value))
                    cmd.ExecuteNonQuery()
                Next
            End Using
            ' IdSanad and the saved flag are set only after the commit, so a failed save leaves
            ' the form still treated as unsaved.
            scope.Commit()
            IdSanad = CStr(Id)
            SaveStateAnbarHandling = True
            Return True
        Catch ex As Exception
            ' On any failure the whole document is rolled back and False is returned, so
            ' Btnsave_Click shows no success message.
            scope.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "SaveAnbarHandling")
            Return False
        Finally
            ' The connection is closed on both paths, and GetInfoSanad and SaveAdjustment open it
            ' again as they need it.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Shows document id: its warehouse, date, description and the factors already recorded for
    ''' it, and one grid row per item with the goods' name, unit and part sizes.
    ''' </summary>
    Private Sub GetInfoSanad(ByVal id As Long)
        Try
            ' h receives the header result set and it receives the items result set, both from one
            ' two-statement batch.
            Dim h As New DataTable, it As New DataTable
            Using cmd As New SqlCommand("SELECT s.*, ISNULL(Define_Anbar.nam,'') AS NamAnbar FROM tbl_Anbar_Handling_Sanad s LEFT JOIN Define_Anbar ON Define_Anbar.ID = s.IdAnbar WHERE s.IdSanad=@IdSanad;" &
                                        "SELECT i.*, Define_Kala.Nam, Define_Kala.DK, Define_Kala.DK_KOL, Define_Kala.DK_JOZ, Define_Vahed.Nam AS Vahed FROM tbl_Anbar_Handling_Item i INNER JOIN Define_Kala ON Define_Kala.Id = i.IdKala LEFT JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed WHERE i.IdSanad=@IdSanad ORDER BY i.Id", ConectionBank)
                cmd.Parameters.AddWithValue("@IdSanad", id)
                If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
                Using rd As SqlDataReader = cmd.ExecuteReader
                    h.Load(rd)
                    ' DataTable.Load moves the reader on to the next result set, so this second
                    ' Load reads the items query.
                    it.Load(rd)
                End Using
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' A missing document leaves the form as a new count, with IdSanad still set.
            If h.Rows.Count = 0 Then Exit Sub
            Dim k As DataRow = h.Rows(0)
            txtAnbarId.Text = Convert.ToString(k("IdAnbar"))
            txtAnbar.Text = Convert.ToString(k("NamAnbar"))
            TxtKalaDate.ThisText = Convert.ToString(k("D_date"))
            TxtDisc.Text = Convert.ToString(k("Description"))
            ' The factor ids come back as strings, and "0" means none is recorded yet. CanAccept
            ' uses them to refuse recording an adjustment twice.
            IdFactorEzafat = If(k("IdFactorEzafat") Is DBNull.Value, "0", CStr(k("IdFactorEzafat")))
            IdFactorKsurat = If(k("IdFactorKsurat") Is DBNull.Value, "0", CStr(k("IdFactorKsurat")))
            ' The items are added in Id order, which is the order SaveAnbarHandling inserted them.
            DGV.Rows.Clear()
            For Each d As DataRow In it.Rows
                Dim i As Integer = DGV.Rows.Add()
                DGV.Item("Cln_Code", i).Value = d("IdKala")
                DGV.Item("cln_name", i).Value = d("Nam")
                DGV.Item("Cln_Vahed", i).Value = d("Vahed")
                DGV.Item("Cln_DK", i).Value = d("DK")
                DGV.Item("Cln_KOL", i).Value = d("DK_KOL")
                DGV.Item("Cln_JOZ", i).Value = d("DK_JOZ")
                DGV.Item("cln_count", i).Value = d("sysKolCount")
                DGV.Item("cln_b", i).Value = d("sysJozCount")
                DGV.Item("Cln_KolCountN", i).Value = d("realKolCount")
                DGV.Item("Cln_JozCountN", i).Value = d("realJozCount")
                DGV.Item("cln_Buy", i).Value = d("Fe")
                DGV.Item("cln_Money", i).Value = d("SumFe")
                DGV.Item("Cln_Batch", i).Value = d("Batch")
                ' The expiry dates are shown as yyyy/MM/dd in the invariant culture, and a NULL
                ' becomes an empty cell.
                DGV.Item("Cln_shamsiExp", i).Value = If(d("ShamsiExp") Is DBNull.Value, "", CDate(d("ShamsiExp")).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                DGV.Item("Cln_MiladiExp", i).Value = If(d("MiladiExp") Is DBNull.Value, "", CDate(d("MiladiExp")).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
            Next
            ' Differences are recomputed from the stored counts rather than read back, which also
            ' rebuilds the surplus and shortage tabs.
            FillDifferences()
            ' A loaded document counts as saved, so FormClosing does not ask and CanAccept allows
            ' recording adjustments.
            EditMode = True
            SaveStateAnbarHandling = True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "GetInfoSanad")
        End Try
    End Sub

    ''' <summary>
    ''' After the checks the transfer forms make (a date, a warehouse, rows to save), works out the
    ''' differences and saves the count; the surplus and shortage tabs then list what to record.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Try
            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If
            If Val(txtAnbarId.Text) <= 0 Then
                MessageBox.Show("لطفا انبار مورد نظر را انتخاب کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtAnbar.Focus()
                Exit Sub
            End If
            ' Committing the cell being edited puts the last typed value into the grid before rows
            ' are counted, differences are worked out and values are saved.
            DGV.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DGV.EndEdit()
            ' Only rows with a goods code count, so a grid holding just the blank new row is
            ' refused.
            If DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow AndAlso Convert.ToString(r.Cells("Cln_Code").Value) <> "") = 0 Then
                MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Differences are worked out just before saving, so the stored DifferenceKol and
            ' DifferenceJoz match the grid and the tabs.
            FillDifferences()
            If SaveAnbarHandling() Then
                MessageBox.Show("انبار گردانی با موفقیت ذخیره شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "Btnsave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Records the rows of grid g (suffix s) as one factor against IdPeople, in the tables the
    ''' stock lists count (StockMoves): a purchase of Stat 0 adds the surplus; a damage factor, or a
    ''' sale of Stat 3 when ChkFactorSell is ticked, takes away the shortage. The factor id is
    ''' written on the count's header (column Col) and on its rows of that sign, with the person.
    ''' </summary>
    Private Function SaveAdjustment(ByVal g As DataGridView, ByVal s As String, ByVal Kind As String, ByVal IdPeople As Long, ByVal Col As String) As Long
        ' The factor, its rows and the links back to the count are written in one transaction, so
        ' a failure records no partial adjustment.
        Dim scope As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(scope)
            ' Damage factors store the party in IdPeople. Buy and Sell headers store it in IdName,
            ' with Stat 0 for Buy and 3 otherwise, and both money adjustments set to 0.
            Dim Head As String = If(Kind = "Damage", "INSERT INTO ListFactorDamage (IdPeople,D_date,Disc,IdUser,Activ) VALUES(@IdPeople,@D_date,@Disc,@IdUser,1)",
                                    "INSERT INTO ListFactor" & Kind & " (IdName,D_date,Disc,IdUser,Activ,Stat,MonAdd,MonDec) VALUES(@IdPeople,@D_date,@Disc,@IdUser,1," & If(Kind = "Buy", "0", "3") & ",0,0)")
            Dim IdFactor As Long
            Using cmd As New SqlCommand(Head & ";SELECT SCOPE_IDENTITY()", ConectionBank)
                cmd.Parameters.AddWithValue("@IdPeople", IdPeople)
                cmd.Parameters.AddWithValue("@D_date", TxtKalaDate.ThisText)
                ' The factor's description carries the count's document number, which is why
                ' CanAccept requires a saved IdSanad.
                cmd.Parameters.AddWithValue("@Disc", "انبار گردانی " & IdSanad)
                cmd.Parameters.AddWithValue("@IdUser", IIf(Id_User = Nothing, DBNull.Value, Id_User))
                IdFactor = CLng(cmd.ExecuteScalar)
            End Using
            ' Kind picks both the header table and the item table, for example ListFactorBuy with
            ' KalaFactorBuy.
            Using cmd As New SqlCommand("INSERT INTO KalaFactor" & Kind & " (IdFactor,IdKala,KolCount,JozCount,Fe,Mon,IdAnbar,Activ,Batch,ShamsiExp,MiladiExp) VALUES(@IdFactor,@IdKala,@KolCount,@JozCount,@Fe,@Mon,@IdAnbar,1,@Batch,@ShamsiExp,@MiladiExp)", ConectionBank)
                For Each r As DataGridViewRow In g.Rows
                    If r.IsNewRow Then Continue For
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
                    cmd.Parameters.AddWithValue("@IdKala", CLng(r.Cells("Cln_Code" & s).Value))
                    ' The quantities are the sizes from the tab grid, always zero or more; the
                    ' factor type alone says whether stock goes up or down.
                    cmd.Parameters.AddWithValue("@KolCount", Num(r.Cells("Cln_DifferenceKol" & s).Value))
                    cmd.Parameters.AddWithValue("@JozCount", Num(r.Cells("Cln_DifferenceJoz" & s).Value))
                    cmd.Parameters.AddWithValue("@Fe", Num(r.Cells("Cln_Buy" & s).Value))
                    cmd.Parameters.AddWithValue("@Mon", Num(r.Cells("Cln_Money" & s).Value))
                    cmd.Parameters.AddWithValue("@IdAnbar", CLng(txtAnbarId.Text))
                    cmd.Parameters.AddWithValue("@Batch", P(r.Cells("Cln_Batch" & s).Value))
                    cmd.Parameters.AddWithValue("@ShamsiExp", P(r.Cells("Cln_ShamsiExp" & s).Value))
                    cmd.Parameters.AddWithValue("@MiladiExp", P(r.Cells("Cln_MiladiExp" & s).Value))
                    cmd.ExecuteNonQuery()
                Next
            End Using
            ' Col is joined into the SQL text and is only ever one of the two column names passed
            ' by the accept buttons. The sign test chooses which of the count's items get the
            ' factor id and the person.
            Using cmd As New SqlCommand("UPDATE tbl_Anbar_Handling_Sanad SET " & Col & "=@IdFactor WHERE IdSanad=@IdSanad;" &
                                        "UPDATE tbl_Anbar_Handling_Item SET " & Col & "=@IdFactor,IdPeople=@IdPeople WHERE IdSanad=@IdSanad AND " &
                                        If(Col = "IdFactorEzafat", "(DifferenceKol>0 OR DifferenceJoz>0)", "(DifferenceKol<0 OR DifferenceJoz<0)"), ConectionBank)
                cmd.Parameters.AddWithValue("@IdFactor", IdFactor)
                cmd.Parameters.AddWithValue("@IdPeople", IdPeople)
                cmd.Parameters.AddWithValue("@IdSanad", CLng(IdSanad))
                cmd.ExecuteNonQuery()
            End Using
            ' The factor id is returned only after commit. A return of 0 means failure, and both
            ' callers test for a value greater than 0.
            scope.Commit()
            Return IdFactor
        Catch ex As Exception
            scope.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "SaveAdjustment")
            Return 0
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' The checks both accept buttons make: a saved count, an adjustment not yet recorded, a
    ''' person chosen (for the shortage only when it is recorded as a sale) and rows to record.
    ''' </summary>
    Private Function CanAccept(ByVal g As DataGridView, ByVal IdFactor As String, ByVal IdPeople As String, ByVal People As TextBox, Optional ByVal NeedPeople As Boolean = True) As Boolean
        ' This check comes first because SaveAdjustment writes to the count's header and items,
        ' and those need a stored IdSanad.
        If Not SaveStateAnbarHandling OrElse String.IsNullOrEmpty(IdSanad) Then
            MessageBox.Show("ابتدا انبار گردانی را ذخیره کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' A factor id greater than 0 means this tab's adjustment is already recorded, so pressing
        ' accept or F2 twice adds nothing.
        If Val(IdFactor) > 0 Then
            MessageBox.Show("این مغایرت قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' For a damage factor, NeedPeople is False and the party may be left empty, in which case
        ' it is stored as 0.
        If NeedPeople AndAlso Val(IdPeople) <= 0 Then
            MessageBox.Show("طرف حساب را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            People.Focus()
            Return False
        End If
        ' An empty tab means the last FillDifferences found no row of that sign.
        If g.Rows.Count = 0 Then
            MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub btnAcceptEzafat_Click(sender As Object, e As EventArgs) Handles btnAcceptEzafat.Click
        Try
            ' CanAccept has already checked that the party id is greater than 0, so the CLng below
            ' gets a number.
            If Not CanAccept(DGV1, IdFactorEzafat, TxtIdPeople.Text, txtEzafatPeopleName) Then Exit Sub
            ' Surplus rows are recorded as a purchase against the party chosen on the surplus tab.
            Dim f As Long = SaveAdjustment(DGV1, "1", "Buy", CLng(TxtIdPeople.Text), "IdFactorEzafat")
            If f > 0 Then
                IdFactorEzafat = CStr(f)
                MessageBox.Show("اضافات با موفقیت ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "btnAcceptEzafat_Click")
        End Try
    End Sub

    Private Sub btnAcceptKsurat_Click(sender As Object, e As EventArgs) Handles btnAcceptKsurat.Click
        Try
            ' The party is required only when the sell box is ticked, the same condition that
            ' enables the party box.
            If Not CanAccept(DGV2, IdFactorKsurat, TxtIdpeople2.Text, TxtKsuratPeopleName, ChkFactorSell.Checked) Then Exit Sub
            ' Val makes an empty party id 0, which a damage factor accepts.
            Dim f As Long = SaveAdjustment(DGV2, "2", If(ChkFactorSell.Checked, "Sell", "Damage"), CLng(Val(TxtIdpeople2.Text)), "IdFactorKsurat")
            If f > 0 Then
                IdFactorKsurat = CStr(f)
                MessageBox.Show("کسورات با موفقیت ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "btnAcceptKsurat_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Counts and amounts sort as numbers (9 before 10), as FrmStoreWebProduct sorts its id
    ''' column; other text keeps the grid's own order.
    ''' </summary>
    Private Sub DGV_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles DGV.SortCompare
        ' Numeric sorting applies only when both cells parse as numbers. For example, "9" and "10"
        ' compare as 9 < 10 instead of as text.
        Dim a, b As Double
        ' If either cell fails to parse, Handled stays False and the grid compares the values
        ' itself.
        If Double.TryParse(Convert.ToString(e.CellValue1), a) AndAlso Double.TryParse(Convert.ToString(e.CellValue2), b) Then
            e.SortResult = a.CompareTo(b)
            e.Handled = True
        End If
    End Sub

End Class
