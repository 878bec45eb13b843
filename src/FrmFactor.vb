Imports System.Data.SqlClient

''' <summary>
''' Invoice entry. CmbFac chooses the kind (its index is the kind code the menu items FrmFactor_N
''' and the reports use); LEdit is "0" for a new invoice or the IdFactor being edited. The customer
''' comes from People_List, the rows from Kala_List (both hand their pick back in Tmp_Namkala and
''' IdKala); Save writes the header and rows into the kind's List*/Kala* tables in one transaction.
''' </summary>
Public Class FrmFactor

#Region "Kinds"

    ''' <summary>The tables and fixed values one invoice kind is stored with.</summary>
    Public Structure FactorTables
        ''' <summary>
        ''' The header table of the kind; the invoice is keyed by its IdFactor.
        ''' </summary>
        Public List As String
        ''' <summary>
        ''' The row table; its rows point back to the header by IdFactor.
        ''' </summary>
        Public Rows As String
        ''' <summary>
        ''' The table the rows' item ids refer to: goods, or services for kind 8.
        ''' </summary>
        Public Item As String
        ''' <summary>
        ''' The row column that holds the item id, named the same as its parameter in RowCommand.
        ''' </summary>
        Public ItemId As String
        ''' <summary>
        ''' The value written to the header's Stat column; -1 means the header gets no Stat column.
        ''' </summary>
        Public Stat As Integer
        ''' <summary>
        ''' The value written to TypeFactor; -1 means the header gets no TypeFactor column.
        ''' </summary>
        Public TypeFactor As Integer
        ''' <summary>
        ''' Whether the header has IdName (the customer) and the customer box is enabled.
        ''' </summary>
        Public HasPeople As Boolean
        ''' <summary>
        ''' Whether the header has Discount, MonAdd and MonDec and their boxes are enabled.
        ''' </summary>
        Public HasMoney As Boolean
        ''' <summary>
        ''' Whether rows carry IdAnbar and the item's DK is read on load.
        ''' </summary>
        Public HasAnbar As Boolean
    End Structure

    ''' <summary>CmbFac items; the index is the kind code (Stat of ListFactorBuy/ListFactorSell).</summary>
    Public Shared ReadOnly KindNames() As String = {"خرید", "برگشت از خرید", "خرید امانی", "فروش", "برگشت از فروش", "فروش امانی", "ضایعات", "پیش فاکتور", "خدمات", "رسید تامین کالا", "پیش فاکتور خرید"}

    ''' <summary>
    ''' Starts from defaults (goods items, every part on, no Stat or TypeFactor) and lets each kind
    ''' change only what differs. Kinds outside 0 to 10 throw, so callers check Kind &gt;= 0 first.
    ''' </summary>
    Public Shared Function TablesOf(ByVal Kind As Integer) As FactorTables
        Dim T As New FactorTables
        T.Item = "Define_Kala" : T.ItemId = "IdKala" : T.Stat = -1 : T.TypeFactor = -1
        T.HasPeople = True : T.HasMoney = True : T.HasAnbar = True
        Select Case Kind
            Case 0, 2, 9
                ' Kinds 0, 2 and 9 share the buy tables and are told apart only by these values.
                ' For example, kind 2 gets Stat 2 and TypeFactor 0, and kind 9 gets Stat 0 and
                ' TypeFactor 1.
                T.List = "ListFactorBuy" : T.Rows = "KalaFactorBuy" : T.Stat = If(Kind = 2, 2, 0) : T.TypeFactor = If(Kind = 9, 1, 0)
            Case 1 : T.List = "ListFactorBackBuy" : T.Rows = "KalaFactorBackBuy"
            Case 3, 5 : T.List = "ListFactorSell" : T.Rows = "KalaFactorSell" : T.Stat = Kind
            Case 4 : T.List = "ListFactorBackSell" : T.Rows = "KalaFactorBackSell"
            Case 6 : T.List = "ListFactorDamage" : T.Rows = "KalaFactorDamage" : T.HasPeople = False : T.HasMoney = False
            Case 7 : T.List = "ListPreFactorSell" : T.Rows = "KalaPreFactorSell" : T.Stat = 7 : T.HasMoney = False
            Case 8
                T.List = "ListFactorService" : T.Rows = "KalaFactorService" : T.Item = "Define_Service" : T.ItemId = "IdService"
                T.HasMoney = False : T.HasAnbar = False
            Case 10 : T.List = "ListPreFactorBuy" : T.Rows = "KalaPreFactorBuy" : T.HasMoney = False
            Case Else : Throw New ArgumentOutOfRangeException("Kind")
        End Select
        Return T
    End Function

    ''' <summary>
    ''' A row's amounts: the count is JozCount for items counted in the small unit (DK), KolCount
    ''' otherwise; DarsadMon is the row discount (DarsadDiscount percent of count × Fe), Mon what
    ''' is left. Example: 3 × 1000 at 10% gives DarsadMon 300 and Mon 2700.
    ''' </summary>
    Public Shared Sub RowMon(ByVal KolCount As Double, ByVal JozCount As Double, ByVal DK As Boolean, ByVal Fe As Double, ByVal DarsadDiscount As Double, ByRef DarsadMon As Double, ByRef Mon As Double)
        ' Only the count in the row's own unit counts; the other count is ignored.
        Dim Gross As Double = If(DK, JozCount, KolCount) * Fe
        ' Math.Round with no mode rounds halves to even. For example, 1 × 25 at 10% gives 2.5, so
        ' DarsadMon is 2 and Mon is 23.
        DarsadMon = Math.Round(Gross * DarsadDiscount / 100)
        Mon = Gross - DarsadMon
    End Sub

    ''' <summary>The invoice total: the rows' Mon less the invoice discount and MonDec, plus MonAdd.</summary>
    Public Shared Function FactorSum(ByVal SumRows As Double, ByVal Discount As Double, ByVal MonAdd As Double, ByVal MonDec As Double) As Double
        ' For example, rows of 10,000 with Discount 500, MonDec 200 and MonAdd 300 give 9,600.
        Return SumRows - Discount - MonDec + MonAdd
    End Function

    ''' <summary>
    ''' Everything kind-dependent reads the kind through this property; it is -1 while CmbFac has no
    ''' selection.
    ''' </summary>
    Protected Overridable ReadOnly Property Kind() As Integer
        Get
            Return CmbFac.SelectedIndex
        End Get
    End Property

#End Region

    ''' <summary>
    ''' A kind is chosen before anything reads Kind, because TablesOf throws on -1. An LEdit above 0
    ''' means an existing invoice is loaded into the form.
    ''' </summary>
    Private Sub FrmFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the index raises SelectedIndexChanged, so the per-kind control state and the
            ' batch columns are set up too.
            If CmbFac.SelectedIndex < 0 Then CmbFac.SelectedIndex = 0
            TxtDate.Text = GetDate(0)
            FillAnbar()
            If Val(LEdit.Text) > 0 Then LoadFactor(CLng(LEdit.Text))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FrmFactor_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Both combos are bound by ID, so CmbAnbar.SelectedValue is the warehouse id that RowCommand
    ''' stores and FrmkalaBatch receives.
    ''' </summary>
    Private Sub FillAnbar()
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter("SELECT ID ,Nam FROM Define_Anbar", DataSource)
            Da.Fill(Dt)
        End Using
        CmbAnbar.DisplayMember = "Nam"
        CmbAnbar.ValueMember = "ID"
        CmbAnbar.DataSource = Dt
        Dim DtS As New DataTable
        Using Da As New SqlDataAdapter("SELECT ID ,Nam FROM Define_Service", DataSource)
            Da.Fill(DtS)
        End Using
        CmbService.DisplayMember = "Nam"
        CmbService.ValueMember = "ID"
        CmbService.DataSource = DtS
    End Sub

    Private Sub CmbFac_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFac.SelectedIndexChanged
        If Kind < 0 Then Exit Sub
        ' KindNames must hold one name for each index TablesOf accepts (0 to 10).
        Me.Text = "فاکتور " & KindNames(Kind)
        Dim T As FactorTables = TablesOf(Kind)
        TxtPeople.Enabled = T.HasPeople
        TxtDiscount.Enabled = T.HasMoney : TxtMonAdd.Enabled = T.HasMoney : TxtMonDec.Enabled = T.HasMoney
        CmbAnbar.Enabled = T.HasAnbar
        CmbService.Visible = (Kind = 8)
    End Sub

    ''' <summary>Reads a saved invoice of the current kind into the form.</summary>
    Public Sub LoadFactor(ByVal Id As Long)
        ' Reads the tables of the current Kind, so CmbFac must already show the invoice's kind;
        ' otherwise another kind's table is searched for the id.
        Try
            Dim T As FactorTables = TablesOf(Kind)
            Dim Head As New DataTable, Rows As New DataTable
            Using Da As New SqlDataAdapter("SELECT * FROM " & T.List & " WHERE IdFactor = @Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                Da.Fill(Head)
            End Using
            If Head.Rows.Count = 0 Then
                MessageBox.Show("فاکتور مورد نظر یافت نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
                Exit Sub
            End If
            ' Only kind 8 lacks a warehouse, and its Define_Service items are read with a constant
            ' false DK so Cln_DK is always filled.
            Using Da As New SqlDataAdapter("SELECT R.* ,K.Nam AS NamKala" & If(T.HasAnbar, " ,K.DK", " ,CAST(0 AS BIT) AS DK") & " FROM " & T.Rows & " AS R INNER JOIN " & T.Item & " AS K ON K.ID = R." & T.ItemId & " WHERE R.IdFactor = @Id", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", Id)
                Da.Fill(Rows)
            End Using
            Dim H As DataRow = Head.Rows(0)
            ' With LEdit set to the id, the next SaveFactor updates this invoice instead of
            ' inserting a new one.
            LEdit.Text = CStr(Id)
            TxtIdFactor.Text = CStr(Id)
            ' A saved invoice keeps its kind: its rows are in that kind's tables.
            CmbFac.Enabled = False
            TxtDate.Text = CStr(H("D_date"))
            TxtDisc.Text = If(H("Disc") Is DBNull.Value, "", CStr(H("Disc")))
            If T.HasPeople Then
                TxtIdPeople.Text = CStr(H("IdName"))
                Using Cmd As New SqlCommand("SELECT Nam FROM Define_People WHERE ID = @Id", New SqlConnection(DataSource))
                    Cmd.Parameters.AddWithValue("@Id", H("IdName"))
                    Cmd.Connection.Open()
                    TxtPeople.Text = CStr(Cmd.ExecuteScalar())
                    Cmd.Connection.Close()
                End Using
            End If
            If T.HasMoney Then
                ' The header table may lack a Discount column, so it falls back to 0 like the null
                ' MonAdd and MonDec do.
                TxtDiscount.Text = CStr(If(Head.Columns.Contains("Discount") AndAlso H("Discount") IsNot DBNull.Value, H("Discount"), 0))
                TxtMonAdd.Text = CStr(If(H("MonAdd") Is DBNull.Value, 0, H("MonAdd")))
                TxtMonDec.Text = CStr(If(H("MonDec") Is DBNull.Value, 0, H("MonDec")))
            End If
            DGV.Rows.Clear()
            For Each R As DataRow In Rows.Rows
                Dim i As Integer = DGV.Rows.Add()
                DGV("Cln_IdKala", i).Value = R(T.ItemId)
                DGV("Cln_NamKala", i).Value = R("NamKala")
                DGV("Cln_DK", i).Value = R("DK")
                DGV("Cln_KolCount", i).Value = R("KolCount")
                ' Columns that only some row tables have (JozCount, DarsadDiscount, KalaDisc) fall
                ' back to 0 or "".
                DGV("Cln_JozCount", i).Value = If(Rows.Columns.Contains("JozCount"), R("JozCount"), 0)
                DGV("Cln_Fe", i).Value = R("Fe")
                DGV("Cln_DarsadDiscount", i).Value = If(Rows.Columns.Contains("DarsadDiscount") AndAlso R("DarsadDiscount") IsNot DBNull.Value, R("DarsadDiscount"), 0)
                DGV("Cln_KalaDisc", i).Value = If(Rows.Columns.Contains("KalaDisc"), R("KalaDisc"), "")
                ' In a single-line If, every statement joined by colons belongs to the If, so all
                ' three batch cells are set only when the table has Batch.
                If Rows.Columns.Contains("Batch") Then DGV("Cln_Batch", i).Value = R("Batch") : DGV("Cln_ShamsiExp", i).Value = R("ShamsiExp") : DGV("Cln_MiladiExp", i).Value = R("MiladiExp")
                ' Amounts are recalculated from counts, price and percent rather than read from
                ' the stored DarsadMon and Mon.
                CalcRow(i)
            Next
            CalcSum()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "LoadFactor")
        End Try
    End Sub

#Region "Rows and totals"

    ''' <summary>Adds a row, or one more of an item already in the grid.</summary>
    Protected Sub AddRow(ByVal Id As Object, ByVal Nam As Object, ByVal RowDK As Boolean, ByVal Count As Double, ByVal Fe As Double)
        ' Outside batch mode, a second add of the same item raises that row's count. With batches
        ' on, every add makes its own row so each can carry its own batch.
        For Each R As DataGridViewRow In DGV.Rows
            ' Ids are compared as strings, so a number from a picker matches the same id stored as
            ' another type in the cell.
            If CStr(R.Cells("Cln_IdKala").Value) = CStr(Id) AndAlso Not BatchOn() Then
                ' The count added goes to the unit named by this call's RowDK, not to the row's
                ' stored Cln_DK.
                R.Cells(If(RowDK, "Cln_JozCount", "Cln_KolCount")).Value = Val(R.Cells(If(RowDK, "Cln_JozCount", "Cln_KolCount")).Value) + Count
                CalcRow(R.Index) : CalcSum()
                Exit Sub
            End If
        Next
        Dim i As Integer = DGV.Rows.Add()
        DGV("Cln_IdKala", i).Value = Id
        DGV("Cln_NamKala", i).Value = Nam
        DGV("Cln_DK", i).Value = RowDK
        ' Only the count in the item's unit is set and the other is 0, matching how RowMon picks
        ' the count.
        DGV("Cln_KolCount", i).Value = If(RowDK, 0, Count)
        DGV("Cln_JozCount", i).Value = If(RowDK, Count, 0)
        DGV("Cln_Fe", i).Value = Fe
        DGV("Cln_DarsadDiscount", i).Value = 0
        DGV("Cln_KalaDisc", i).Value = ""
        CalcRow(i) : CalcSum()
    End Sub

    Private Sub CalcRow(ByVal i As Integer)
        Dim DarsadMon As Double, Mon As Double
        ' A DK cell that is still Nothing is read as False, so the row counts in KolCount.
        RowMon(Val(DGV("Cln_KolCount", i).Value), Val(DGV("Cln_JozCount", i).Value), CBool(If(DGV("Cln_DK", i).Value, False)), Val(DGV("Cln_Fe", i).Value), Val(DGV("Cln_DarsadDiscount", i).Value), DarsadMon, Mon)
        DGV("Cln_DarsadMon", i).Value = DarsadMon
        DGV("Cln_Mon", i).Value = Mon
    End Sub

    Protected Sub CalcSum()
        Dim S As Double = 0
        For Each R As DataGridViewRow In DGV.Rows
            S += Val(R.Cells("Cln_Mon").Value)
        Next
        ' TxtSumMon is shown with thousands separators, which is why SaveFactor strips commas
        ' before using Val on it.
        TxtSumMon.Text = S.ToString("N0")
        TxtAllMon.Text = FactorSum(S, Val(TxtDiscount.Text), Val(TxtMonAdd.Text), Val(TxtMonDec.Text)).ToString("N0")
    End Sub

    Private Sub DGV_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        ' Any cell edit recalculates that row and the totals. F9 prices and AddRow calls do the
        ' same after setting cells.
        CalcRow(e.RowIndex) : CalcSum()
    End Sub

    Private Sub DGV_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles DGV.RowsRemoved
        CalcSum()
    End Sub

    Private Sub TxtMoney_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDiscount.TextChanged, TxtMonAdd.TextChanged, TxtMonDec.TextChanged
        ' Each of the three money boxes changes only the invoice total, not the rows.
        CalcSum()
    End Sub

#End Region

#Region "Save, new, print"

    ''' <summary>Checks that the invoice can be saved; the message says what is missing.</summary>
    Public Shared Function CheckFactor(ByVal Kind As Integer, ByVal IdPeople As String, ByVal RowCount As Integer, ByVal AllMon As Double) As String
        ' The checks run in order and return the first failing message; "" means the invoice may
        ' be saved. Kind is checked first because TablesOf throws on -1.
        If Kind < 0 Then Return "نوع فاکتور را انتخاب کنید"
        ' Kinds without a customer, such as damage (6), pass with an empty IdPeople.
        If TablesOf(Kind).HasPeople AndAlso Val(IdPeople) <= 0 Then Return "طرف حساب را انتخاب کنید"
        If RowCount = 0 Then Return "هیچ کالایی در فاکتور ثبت نشده است"
        If AllMon < 0 Then Return "مبلغ فاکتور منفی است"
        Return ""
    End Function

    ''' <summary>Writes the invoice and returns its IdFactor (0 when it was not saved).</summary>
    Protected Function SaveFactor() As Long
        ' The total is rebuilt from the shown sum. Val stops at the first comma, so "12,300" would
        ' read as 12 without the Replace.
        Dim Msg As String = CheckFactor(Kind, TxtIdPeople.Text, DGV.Rows.Count, FactorSum(Val(TxtSumMon.Text.Replace(",", "")), Val(TxtDiscount.Text), Val(TxtMonAdd.Text), Val(TxtMonDec.Text)))
        If Msg <> "" Then
            MessageBox.Show(Msg, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
            Return 0
        End If
        Dim T As FactorTables = TablesOf(Kind)
        ' An id of 0 takes the INSERT path; any other id updates that invoice.
        Dim Id As Long = CLng(Val(LEdit.Text))
        Dim Tr As SqlTransaction = Nothing
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Tr = ConectionBank.BeginTransaction()
            ' The same column list drives both INSERT and UPDATE, so each name in it must match a
            ' parameter below. The command carries every parameter, and only those named in the
            ' text are used.
            Dim Cols As String = "D_date ,IdUser ,Disc" & If(Kind <> 7 AndAlso Kind <> 10, " ,Activ", "") & If(T.HasPeople, " ,IdName", "") & If(T.HasMoney, " ,Discount ,MonAdd ,MonDec", "") & If(T.Stat >= 0, " ,Stat", "") & If(T.TypeFactor >= 0, " ,TypeFactor", "")
            Using Cmd As New SqlCommand("", ConectionBank, Tr)
                Cmd.Parameters.AddWithValue("@D_date", TxtDate.Text)
                Cmd.Parameters.AddWithValue("@IdUser", Id_User)
                Cmd.Parameters.AddWithValue("@Disc", TxtDisc.Text)
                Cmd.Parameters.AddWithValue("@Activ", 1)
                Cmd.Parameters.AddWithValue("@IdName", CLng(Val(TxtIdPeople.Text)))
                Cmd.Parameters.AddWithValue("@Discount", Val(TxtDiscount.Text))
                Cmd.Parameters.AddWithValue("@MonAdd", Val(TxtMonAdd.Text))
                Cmd.Parameters.AddWithValue("@MonDec", Val(TxtMonDec.Text))
                Cmd.Parameters.AddWithValue("@Stat", T.Stat)
                Cmd.Parameters.AddWithValue("@TypeFactor", T.TypeFactor)
                Cmd.Parameters.AddWithValue("@IdFactor", Id)
                If Id = 0 Then
                    ' Replace turns "D_date ,IdUser" into "D_date ,@IdUser", and the literal "@"
                    ' before it completes the first name. The batch then returns the key the
                    ' insert generated.
                    Cmd.CommandText = "INSERT INTO " & T.List & " (" & Cols & ") VALUES (@" & Cols.Replace(" ,", " ,@") & "); SELECT CAST(SCOPE_IDENTITY() AS BIGINT)"
                    Id = CLng(Cmd.ExecuteScalar())
                Else
                    ' Builds "D_date = @D_date" and so on from Cols. The rows are then deleted and
                    ' every grid row is inserted again, so an edit replaces all rows.
                    Dim Sets As New List(Of String)
                    For Each C As String In Cols.Split(","c)
                        Sets.Add(C.Trim & " = @" & C.Trim)
                    Next
                    Cmd.CommandText = "UPDATE " & T.List & " SET " & String.Join(" ,", Sets) & " WHERE IdFactor = @IdFactor; DELETE FROM " & T.Rows & " WHERE IdFactor = @IdFactor"
                    Cmd.ExecuteNonQuery()
                End If
            End Using
            For Each R As DataGridViewRow In DGV.Rows
                ' RowCommand builds the command without a connection; this loop attaches the
                ' shared connection and the open transaction.
                Using Cmd As SqlCommand = RowCommand(Id, R)
                    Cmd.Connection = ConectionBank : Cmd.Transaction = Tr
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tr.Commit()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Only after Commit does the form switch to editing the saved id and lock the kind.
            LEdit.Text = CStr(Id)
            TxtIdFactor.Text = CStr(Id)
            CmbFac.Enabled = False
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "فاکتور " & KindNames(Kind), "ثبت", "شماره فاکتور: " & Id, "")
            Return Id
        Catch ex As Exception
            ' The rollback sits in its own Try so a failing rollback does not replace the error
            ' reported below.
            Try
                If Tr IsNot Nothing Then Tr.Rollback()
            Catch
            End Try
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "SaveFactor")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The INSERT of goods row R of invoice Id. The lines that the stock, kardex and sale reports
    ''' filter on their Activ (all kinds but pre-invoices and services) take Activ 1, as the header does.
    ''' </summary>
    Protected Function RowCommand(ByVal Id As Long, ByVal R As DataGridViewRow) As SqlCommand
        ' Row columns vary by kind: services (8) have no JozCount or IdAnbar, damage (6) has no
        ' discount columns, batch columns exist only while BatchOn, and kinds 7, 8 and 10 have no
        ' Activ.
        Dim T As FactorTables = TablesOf(Kind)
        Dim RowCols As String = "IdFactor ," & T.ItemId & " ,KolCount ,Fe ,Mon ,KalaDisc" & If(Kind <> 8, " ,JozCount", "") & If(T.HasAnbar, " ,IdAnbar", "") & If(Kind <> 6, " ,DarsadDiscount ,DarsadMon", "") & If(BatchOn(), " ,Batch ,ShamsiExp ,MiladiExp", "") & If(Kind <> 7 AndAlso Kind <> 8 AndAlso Kind <> 10, " ,Activ", "")
        ' The same Replace pattern as the header insert turns the column list into matching
        ' parameter names.
        Dim Cmd As New SqlCommand("INSERT INTO " & T.Rows & " (" & RowCols & ") VALUES (@" & RowCols.Replace(" ,", " ,@") & ")")
        Cmd.Parameters.AddWithValue("@IdFactor", Id)
        Cmd.Parameters.AddWithValue("@" & T.ItemId, R.Cells("Cln_IdKala").Value)
        Cmd.Parameters.AddWithValue("@KolCount", Val(R.Cells("Cln_KolCount").Value))
        Cmd.Parameters.AddWithValue("@JozCount", Val(R.Cells("Cln_JozCount").Value))
        Cmd.Parameters.AddWithValue("@Fe", Val(R.Cells("Cln_Fe").Value))
        Cmd.Parameters.AddWithValue("@Mon", Val(R.Cells("Cln_Mon").Value))
        Cmd.Parameters.AddWithValue("@KalaDisc", CStr(If(R.Cells("Cln_KalaDisc").Value, "")))
        ' Every row takes the header's warehouse; 0 is stored when no warehouse is selected.
        Cmd.Parameters.AddWithValue("@IdAnbar", If(CmbAnbar.SelectedValue, 0))
        Cmd.Parameters.AddWithValue("@DarsadDiscount", Val(R.Cells("Cln_DarsadDiscount").Value))
        Cmd.Parameters.AddWithValue("@DarsadMon", Val(R.Cells("Cln_DarsadMon").Value))
        Cmd.Parameters.AddWithValue("@Activ", 1)
        ' Adds the three batch parameters; the INSERT text names them only while BatchOn.
        AddBatchValues(Cmd, R)
        Return Cmd
    End Function

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        ' SaveFactor returns 0 after it has already shown its own warning or error, so only
        ' success is reported here.
        If SaveFactor() > 0 Then
            MessageBox.Show("فاکتور با شماره " & TxtIdFactor.Text & " ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End If
    End Sub

    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNew.Click
        ' LEdit "0" makes the next save an insert, and the kind can be changed again. Clearing the
        ' grid and calling CalcSum zeroes the totals.
        LEdit.Text = "0" : TxtIdFactor.Text = "" : CmbFac.Enabled = True
        TxtPeople.Text = "" : TxtIdPeople.Text = "" : TxtDisc.Text = ""
        TxtDiscount.Text = "0" : TxtMonAdd.Text = "0" : TxtMonDec.Text = "0"
        TxtDate.Text = GetDate(0)
        DGV.Rows.Clear()
        CalcSum()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        ' Printing reads the invoice from the database, so only a saved invoice can be printed.
        If Val(LEdit.Text) <= 0 Then
            MessageBox.Show("ابتدا فاکتور را ذخیره کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
            Exit Sub
        End If
        PrintFactor(CLng(LEdit.Text), Kind, TxtIdPeople.Text, Me)
    End Sub

    ''' <summary>The user-designed layout type of a kind; Nothing when the kind has none.</summary>
    Public Shared Function CustomTypeOf(ByVal Kind As Integer) As CustomReportType?
        ' Kinds 1 and 4 have no custom layout type and fall to the Nothing below.
        Select Case Kind
            Case 0, 2, 9 : Return CustomReportType.CRP_Factor_Buy_Custom
            Case 3, 5 : Return CustomReportType.CRP_Factor_Sell_Custom
            Case 6 : Return CustomReportType.CRP_Factor_Damage_Custom
            Case 7 : Return CustomReportType.CRP_Pish_Factor_Custom
            Case 8 : Return CustomReportType.CRP_Factor_Service_Custom
            Case 10 : Return CustomReportType.CRP_Pish_Factor_Buy_Custom
        End Select
        ' In a function returning a nullable value, Nothing gives no value, so HasValue is False
        ' and the built-in layout is used.
        Return Nothing
    End Function

    ''' <summary>
    ''' Prints an invoice. With UseCustomReport the user's layout for the kind and the customer's
    ''' group is used (frmCustomReportSelector asks which one while ShowCustomReportSelector is
    ''' set; otherwise its default is taken); else the program's own layout (FrmPrint "FACTOR").
    ''' </summary>
    Public Shared Sub PrintFactor(ByVal Id As Long, ByVal Kind As Integer, ByVal IdPeople As String, ByVal Owner As IWin32Window)
        Try
            Dim CustomType As CustomReportType? = CustomTypeOf(Kind)
            If UseCustomReport AndAlso CustomType.HasValue Then
                ' Opened by name like Frm_MainTabs does, so the invoice forms do not depend on the
                ' custom-report classes being built.
                Dim Sel As Object = System.Reflection.Assembly.GetExecutingAssembly().CreateInstance("CYVOVO.frmCustomReportSelector")
                If Sel IsNot Nothing Then
                    Dim GroupId As String = ""
                    ' The layouts are chosen per customer group (Define_Group_P) of the invoice's customer.
                    Using Cmd As New SqlCommand(If(TablesOf(Kind).HasPeople, "SELECT Define_People.IdGroup FROM " & TablesOf(Kind).List & " AS L INNER JOIN Define_People ON Define_People.ID = L.IdName WHERE L.IdFactor = @Id", "SELECT ''"), New SqlConnection(DataSource))
                        Cmd.Parameters.AddWithValue("@Id", Id)
                        Cmd.Connection.Open()
                        GroupId = Convert.ToString(Cmd.ExecuteScalar())
                        Cmd.Connection.Close()
                    End Using
                    Sel.LoadData(CustomType.Value, GroupId)
                    If ShowCustomReportSelector Then
                        Sel.ShowDialog(Owner)
                        ' With the selector shown, closing it without a choice ends printing
                        ' altogether, without the built-in layout.
                        If Not Sel.isSelectedAnyReport Then Sel.Dispose() : Exit Sub
                    End If
                    ' A chosen custom layout is filled from FrmPrint.FactorData and shown on its
                    ' own; the Exit Sub keeps the built-in layout from opening too. Otherwise the
                    ' selector is disposed and printing falls through to the built-in layout.
                    If Sel.isSelectedCustomReport Then
                        Dim Item As Object = Sel.SelectedCustomReport
                        Item.MakeSafeFileName(Item)
                        Dim Rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                        Rpt.Load(Item.FileName)
                        Rpt.SetDataSource(FrmPrint.FactorData(Id, Kind))
                        Sel.Dispose()
                        Using F As New FrmPrint
                            F.CHoose = ""
                            F.CRV.ReportSource = Rpt
                            F.Pic1.Visible = False
                            F.ShowDialog(Owner)
                        End Using
                        Exit Sub
                    End If
                    Sel.Dispose()
                End If
            End If
            ' The built-in layout gets the invoice id, the customer in str9 and the kind as a
            ' string in State.
            Using F As New FrmPrint
                F.CHoose = "FACTOR"
                F.IdFactor = Id
                F.str9 = IdPeople
                F.State = CStr(Kind)
                F.ShowDialog(Owner)
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFactor", "PrintFactor")
        End Try
    End Sub

    Private Sub BtnDelRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelRow.Click
        ' Removing a row raises RowsRemoved, which recalculates the totals.
        If DGV.CurrentRow IsNot Nothing Then DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
    End Sub

#End Region

End Class
