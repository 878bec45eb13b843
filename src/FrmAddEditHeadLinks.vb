Imports System.Data.SqlClient
''' <summary>
''' The forms FrmAddEdit_Role_Branch, FrmAdd_EditGroup_P_Anbar and FrmAdd_EditSabadRCity: link one head (CmbHead) to the
''' ticked items of DGV in LinkTable (HeadCol, ItemCol). The shared designer builds the controls; each form hands in its
''' queries, table and columns, the word for its head in the label and messages, its name and its captions.
''' </summary>
Public Class FrmAddEditHeadLinks
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmbHead As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    Dim HeadSql, ItemSql, LinkTable, HeadCol, ItemCol, HeadWord, FormName As String

    ''' <summary>ItemCaption heads the item column, FormCaption is the form's title; FormName is also the form's Name.</summary>
    Protected Sub New(HeadSql As String, ItemSql As String, LinkTable As String, HeadCol As String, ItemCol As String, HeadWord As String, FormName As String, ItemCaption As String, FormCaption As String)
        Me.HeadSql = HeadSql
        Me.ItemSql = ItemSql
        Me.LinkTable = LinkTable
        Me.HeadCol = HeadCol
        Me.ItemCol = ItemCol
        Me.HeadWord = HeadWord
        Me.FormName = FormName
        InitializeComponent(ItemCaption, FormCaption)
    End Sub

    ''' <summary>The Id of the head in edit mode, or Nothing.</summary>
    Protected Overridable Function FindHead() As Object
        ' The head comes from the caller (FrmDefineGroup_P_Anbar, FrmDefineSabadRCity), which puts its name in Tmp_OneGroup.
        Return If(CType(CmbHead.DataSource, DataTable).Select("Nam = '" & Tmp_OneGroup.Replace("'", "''") & "'").FirstOrDefault()?("Id"), Nothing)
    End Function

    ''' <summary>0 (add): a head without links is chosen; 1 (edit): the caller's head is fixed (FindHead) and its links are shown ticked.</summary>
    Public EDIT As Integer

    Private Sub FrmAddEditHeadLinks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtH As New DataTable
            Using Da As New SqlDataAdapter(HeadSql, DataSource)
                Da.Fill(DtH)
            End Using
            CmbHead.DisplayMember = "Nam"
            CmbHead.ValueMember = "Id"
            CmbHead.DataSource = DtH
            CmbHead.SelectedIndex = -1
            Dim DtI As New DataTable
            Using Da As New SqlDataAdapter(ItemSql, DataSource)
                Da.Fill(DtI)
            End Using
            DtI.Columns.Add("Sel", GetType(Boolean))
            For Each R As DataRow In DtI.Rows
                R("Sel") = False
            Next
            DGV.AutoGenerateColumns = False
            DGV.DataSource = DtI
            If EDIT = 1 Then
                Dim IdHead As Object = FindHead()
                If IdHead IsNot Nothing Then CmbHead.SelectedValue = IdHead
                CmbHead.Enabled = False
                Using Da As New SqlDataAdapter("SELECT " & ItemCol & " FROM " & LinkTable & " WHERE " & HeadCol & " = @IdHead", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdHead", If(IdHead, 0))
                    Dim DtL As New DataTable
                    Da.Fill(DtL)
                    For Each L As DataRow In DtL.Rows
                        For Each R As DataRow In DtI.Rows
                            If R("Id").ToString = L(0).ToString Then R("Sel") = True
                        Next
                    Next
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, FormName, FormName & "_Load")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            Dim S As String = TxtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            CType(DGV.DataSource, DataTable).DefaultView.RowFilter = If(S = "", "", "Nam LIKE '%" & S & "%'")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        For I As Integer = 0 To DGV.RowCount - 1
            DGV("Cln_Select", I).Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' Replaces the links of the head with the ticked rows in one transaction: its rows in LinkTable are
    ''' deleted and one row is added per ticked item. In add mode a head that already has links is refused.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim Tran As SqlTransaction = Nothing
        Try
            DGV.EndEdit()
            If CmbHead.SelectedIndex < 0 Then
                MessageBox.Show(HeadWord & " را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim Ids As New List(Of Object)
            For Each R As DataRow In CType(DGV.DataSource, DataTable).Rows
                If CBool(R("Sel")) Then Ids.Add(R("Id"))
            Next
            If Ids.Count = 0 Then
                MessageBox.Show("هیچ موردی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If EDIT = 0 Then
                Using Cmd As New SqlCommand("SELECT COUNT(*) FROM " & LinkTable & " WHERE " & HeadCol & " = @IdHead", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    If CInt(Cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("این " & HeadWord & " قبلا تعریف شده است، از ویرایش استفاده کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End Using
            End If
            Tran = ConectionBank.BeginTransaction()
            Using Cmd As New SqlCommand("DELETE FROM " & LinkTable & " WHERE " & HeadCol & " = @IdHead", ConectionBank, Tran)
                Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                Cmd.ExecuteNonQuery()
            End Using
            For Each Id As Object In Ids
                Using Cmd As New SqlCommand("INSERT INTO " & LinkTable & " (" & HeadCol & " ," & ItemCol & ") VALUES (@IdHead ,@IdItem)", ConectionBank, Tran)
                    Cmd.Parameters.AddWithValue("@IdHead", CmbHead.SelectedValue)
                    Cmd.Parameters.AddWithValue("@IdItem", Id)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            Tran.Commit()
            Me.Close()
        Catch ex As Exception
            If Tran IsNot Nothing Then Tran.Rollback()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, FormName, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmAddEditHeadLinks_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
