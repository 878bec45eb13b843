' Looks up goods by barcode or formula choice, prices the lines of a production transfer and
' prepares the form when it opens. CalculateKalaBarcode and the formula picker hand their results
' through shared fields such as Tmp_Namkala, IdKala, Idanbar and the DK ratios.
' txtNameFormul_KeyPress reads Tmp_Namkala and IdKala after its picker dialog closes.
' ConectionBank is opened on demand by each query method and closed again when that method
' finishes or fails. FirstLoad is 0 while the grids are rebuilt and is set to 1 once loading ends.
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the item whose barcode appears in Define_MultyBarcod. Its warehouse is the user's
    ''' SettingProgram IdAnbar, or the first Define_Anbar row when that setting is null. When DK is
    ''' 1, the outer query replaces DK_KOL with 1/DK_JOZ and returns DK_JOZ as 1. Otherwise it
    ''' returns DK_JOZ as 0.
    ''' </summary>
    Private Sub CalculateKalaBarcode(ByVal Barcode As String)
        Try
            ' A whitespace-only or null barcode clears the name.
            If String.IsNullOrWhiteSpace(Barcode) Then
                Tmp_Namkala = ""
            Else
                ' The connection is opened only when it is not already open.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Dim myreader As SqlClient.SqlDataReader
                Using Com As New SqlClient.SqlCommand("SELECT Idkala,namKala,DK,DK_KOL=case when dk=1 then 1/DK_JOZ else DK_KOL end,DK_JOZ=case when dk=1 then 1 else 0 end,Vahed,IdAnbar,Define_Anbar.nam As NamAnbar,NamOne,NamTwo FROM (SELECT TOP 1 Define_Kala.Id As Idkala,Define_Kala.Nam As namKala,Define_Kala.DK,Define_Kala.DK_KOL,Define_Kala.DK_JOZ,Define_OneGroup.NamOne,Define_TwoGroup.NamTwo,Define_Vahed.Nam AS Vahed ,IdAnbar= CASE WHEN (SELECT IdAnbar FROM SettingProgram WHERE IdUser =" & Id_User & ") IS NULL THEN (SELECT Top 1 Id  FROM Define_Anbar) ELSE (SELECT IdAnbar FROM SettingProgram  WHERE IdUser =" & Id_User & ") END FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id inner join Define_MultyBarcod on Define_MultyBarcod.idkala=Define_Kala.Id WHERE Define_MultyBarcod.BarCode  =@Barcode) As ListKala INNER JOIN Define_Anbar On Define_Anbar.ID =Listkala.IdAnbar ", ConectionBank)
                    ' The barcode goes in as a parameter, and the user id is written into the SQL
                    ' text.
                    Com.Parameters.AddWithValue("@Barcode", Barcode)
                    myreader = Com.ExecuteReader
                End Using
                ' Only the first matching row is read, because the inner query takes TOP 1.
                If myreader.HasRows Then
                    myreader.Read()
                    Tmp_OneGroup = myreader("NamOne")
                    Tmp_TwoGroup = myreader("NamTwo")
                    Tmp_Namkala = myreader("namKala")
                    IdKala = myreader("Idkala")
                    namAnbar = myreader("NamAnbar")
                    Idanbar = myreader("IdAnbar")
                    DK = myreader("DK")
                    ' For items that are not dual-unit, both ratios are reset to 0 rather than
                    ' read.
                    If DK = True Then
                        DK_JOZ = myreader("DK_JOZ")
                        DK_KOL = myreader("DK_KOL")
                    Else
                        DK_JOZ = 0
                        DK_KOL = 0
                    End If
                    myreader.Close()
                    ' State <> 0 means the connection is not Closed, since ConnectionState.Closed
                    ' is 0.
                    If ConectionBank.State <> 0 Then ConectionBank.Close()
                Else
                    ' With no match, only the names are cleared. IdKala, Idanbar and DK keep their
                    ' earlier values.
                    If ConectionBank.State <> 0 Then ConectionBank.Close()
                    Tmp_OneGroup = ""
                    Tmp_TwoGroup = ""
                    Tmp_Namkala = ""
                    namAnbar = ""
                End If
                ' Reloads the grid's current cell in edit mode, so the editor shows the value as
                ' it now stands.
                DGV1.RefreshEdit()
            End If
        Catch ex As Exception
            ' Failure clears the same names as a missing match, then reports the message, stack
            ' trace, form and method to GetError.
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            Tmp_Namkala = ""
            namAnbar = ""
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "CalculateKalaBarcode")
        End Try
    End Sub

    Private Sub FrmNewTranslateProduction_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Loads the user's KalaDup setting into KalDup. If the user has no SettingProgram row, KalDup
    ''' keeps its earlier value.
    ''' </summary>
    Private Sub AreKalaDup()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim myreader As SqlClient.SqlDataReader
            ' Only the first row's KalaDup is read.
            Using Com As New SqlClient.SqlCommand("SELECT KalaDup FROM SettingProgram WHERE IdUser =" & Id_User, ConectionBank)
                myreader = Com.ExecuteReader
            End Using
            If myreader.HasRows Then
                myreader.Read()
                KalDup = myreader("KalaDup")
            End If
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "AreKalaDup")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase history of the current line's item. It needs a non-empty Cln_Code on the
    ''' current row and a user not barred by DoNotShowFeBuy.
    ''' </summary>
    Private Sub FileAllCustomer1()
        If DGV1.RowCount > 0 Then
            ' A DBNull cell is tested on its own before the text comparison with "".
            If DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value Is DBNull.Value Then
                MessageBox.Show("کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                If DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value = "" Then
                    MessageBox.Show("کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            If DoNotShowFeBuy = True Then
                MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Using frm As New FileAllCustomer
                ' LState "6" and CmbFac "خرید" are passed to FileAllCustomer as they stand.
                frm.LState.Text = "6"
                ' The code is converted with CLng outside any Try, so non-numeric text throws
                ' here.
                frm.Lidkala.Text = CLng(DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value)
                frm.CmbFac.Text = "خرید"
                frm.ShowDialog()
            End Using
        Else
            MessageBox.Show("هیچ کالایی جهت گزارش سابقه کالا انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtNameFormul_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNameFormul.KeyDown
        ' Enter only moves focus to the grid, and the KeyPress handler below ignores the matching
        ' character.
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
        GetKey(e)
    End Sub

    Private Sub txtNameFormul_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNameFormul.KeyPress
        Try

            If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then Exit Sub
            ' With more than one grid row, answering No keeps both grids and the current formula
            ' unchanged.
            If DGV1.RowCount > 1 Then
                If MessageBox.Show("در صورت تغییر فرمول مقادیر وارد شده از بین خواهد رفت. مایل به ادامه کار هستید", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
            End If
            ' Both grids are emptied before the picker opens, so picking a formula always starts
            ' from empty lines.
            FirstLoad = 0
            DGV1.Rows.Clear()
            DGV2.Rows.Clear()
            Using frm As New Formul_ListNew
                ' The typed character seeds the picker's search box, and e.Handled keeps it out of
                ' txtNameFormul.
                frm.TxtSearch.Text = e.KeyChar
                frm.ShowDialog()
            End Using
            e.Handled = True
            txtNameFormul.Focus()
            ' The choice is read from Tmp_Namkala and IdKala. An empty name clears both formula
            ' boxes, and GetInfoFromFormul is called only for a real choice.
            If Tmp_Namkala.Length > 0 Then
                txtNameFormul.Text = Tmp_Namkala
                txtIdFormul.Text = IdKala
                Call GetInfoFromFormul(IdKala)
            Else
                txtNameFormul.Text = ""
                txtIdFormul.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prices each formula line, fills its amount and rebuilds the transfer total. Any error is
    ''' reported and ends the loop, leaving the rows priced so far and a partial total.
    ''' </summary>
    Private Sub btnFetchEndCost_Click(sender As Object, e As EventArgs) Handles btnFetchEndCost.Click
        Try
            ' The total restarts at 0, so pressing the button again does not add to the old sum.
            TxtSumMon1.Text = 0
            ' The blank entry row, when the grid has one, is skipped, e.g. 5 rows gives rows 0 to 3.
            ' Otherwise every row is included.
            For i As Integer = 0 To DGV1.RowCount - If(DGV1.AllowUserToAddRows, 2, 1)
                ' The quantity has "/" read as the decimal point and counts 1 when empty, e.g. "2/5"
                ' is 2.5; both the cost and the amount are asked for it.
                Dim AllJoz As Decimal = If(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".") = "", CDec(1), CDec(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".")))
                ' A Cln_JOZ value at or below 0 prices the line in the KOL unit, for example 0
                ' gives "KOL" and 3 gives "JOZ". The price uses the date in TxtKalaDate and the
                ' source warehouse in cmbFromAnbar.
                Dim fee As Double = GetCostKalaWithDiscount(DGV1.Item("Cln_Code", i).Value, AllJoz, If(CDec(DGV1.Item("Cln_JOZ", i).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", "True", "True", "", "", 0, 0, cmbFromAnbar.SelectedValue)
                DGV1.Item("Cln_Fe", i).Value = FormatNumber(fee, 0)
                ' Cln_FeOLD keeps a copy of the fetched fee next to Cln_Fe.
                DGV1.Item("Cln_FeOLD", i).Value = FormatNumber(fee, 0)
                If ShowFeInTranslateAnbar = True Then
                    ' The column is unlocked and then relocked in turn, so it ends read-only
                    ' whenever ShowFeInTranslateAnbar is true.
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                End If
                ' The amount is quantity times fee, e.g. "2/5" at a fee of 1,000 gives 2,500.
                DGV1.Item("Cln_Mon", i).Value = FormatNumber((AllJoz *
                CDbl(DGV1.Item("Cln_Fe", i).Value)), 0)
                ' The running total is parsed back from its formatted text on each pass before the
                ' line amount is added.
                TxtSumMon1.Text = FormatNumber(CDec(TxtSumMon1.Text) + CDec(DGV1.Item("Cln_Mon", i).Value), 0)
            Next
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "btnFetchEndCost_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Laid out like FrmNewAnbar2AnbarTow_Load: the warehouse lists are filled first, because
    ''' GetInfoSanad and GetDefaultValue set SelectedValue on them. A document number in TxtSanad
    ''' opens that document; otherwise the last source warehouse and the next code are suggested.
    ''' </summary>
    Private Sub FrmNewTranslateProduction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' InComFromKalaselect is reset on every open of the form.
        InComFromKalaselect = 0
        SetCmbFromAnbar()
        SetCmbFromProAnbar()
        SetCmbToProAnbar()
        SetCmbToAnbar()
        ' The duplicate-goods and barcode settings are read before a document or the defaults are
        ' loaded.
        AreKalaDup()
        BarcodeStat = GetSetBarcode()
        If Not String.IsNullOrEmpty(TxtSanad.Text.Trim) Then
            GetInfoSanad(TxtSanad.Text)
        Else
            GetDefaultValue()
        End If
        ' FirstLoad becomes 1 only after the document or defaults are in place. Picking a formula
        ' sets it back to 0.
        FirstLoad = 1
        DGV1.Focus()
    End Sub

End Class
