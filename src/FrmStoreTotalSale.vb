' Keeps the list of products in StoreProductTotalSale, lets the user add products picked in a
' Kala_List dialog, delete the current one, and find one in the grid. Every add or delete runs two
' statements in one CommittableTransaction on the shared ConectionBank: the insert or delete, plus
' setting UpdateStat=1 on matching StoreDefineProduct rows. The grid is then reloaded through
' GetKala. Before the picker opens, GetCategory rebuilds an indented, flattened category table by
' recursion and passes it to the dialog. AllSelectKala and IdKala are reset before each dialog and
' read after it closes.
Imports System.Data.SqlClient
Imports System.Transactions
Imports System.Data

Public Class FrmStoreTotalSale
    ''' <summary>
    ''' Errors are passed to GetError with the form and method name instead of propagating, the same
    ''' pattern used by every handler here.
    ''' </summary>
    Private Sub FrmStoreTotalSale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetKala()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "FrmStoreTotalSale_Load")
        End Try
    End Sub
    Private Sub GetKala()
        Try
            Dim Dt As New DataTable
            ' A new DataTable is filled on each call and replaces the grid source, so after a save
            ' or delete the grid shows current rows. The inner join leaves out entries whose
            ' IdKala has no Define_Kala row.
            Using Da As New SqlClient.SqlDataAdapter("Select StoreProductTotalSale.IdKala,Define_Kala.Nam,StoreProductTotalSale.Id From StoreProductTotalSale inner Join Define_Kala On StoreProductTotalSale.IdKala = Define_Kala.Id", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "getKala")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False on any failure so the caller skips the reload. The caller only calls this with
    ''' at least one element, because Remove(0, 1) relies on the leading comma.
    ''' </summary>
    Private Function SaveKala(IdKala() As KalaSelect) As Boolean
        Dim Scop As New CommittableTransaction
        Try
            Dim Str As String = ""

            ' Builds a comma list with a leading comma. For example, ids 5 and 9 give ",5,9",
            ' which becomes "in (5,9)" after the first character is removed.
            For Each r In IdKala.Distinct
                Str += "," & r.IdKala
            Next
            ' The connection must be open before EnlistTransaction, so both commands below commit
            ' or roll back together.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Scop)

            ' The insert selects from Define_Kala, so only ids that exist there are added.
            Using Com As New System.Data.SqlClient.SqlCommand("insert into StoreProductTotalSale (IdKala) Select Id From Define_Kala Where Id in (" & Str.Remove(0, 1) & ")", ConectionBank)
                Com.ExecuteNonQuery()
            End Using

            Using com As New SqlCommand("Update StoreDefineProduct Set UpdateStat=1 Where Idkala in (" & Str.Remove(0, 1) & ")", ConectionBank)
                com.ExecuteNonQuery()
            End Using


            ' Commit comes before Dispose and Close. On an exception, the catch block rolls back,
            ' disposes, closes and logs instead.
            Scop.Commit()

            Scop.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()

            Return True
        Catch ex As Exception
            Scop.Rollback()
            Scop.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreTotalSale", "SaveKala")
            Return False
        End Try
    End Function
    Private Sub BtnAddKala_Click(sender As Object, e As EventArgs) Handles BtnAddKala.Click
        Try
            ' The form is disabled while the modal picker is open and re-enabled on both the
            ' normal and error paths.
            Me.Enabled = False
            Using FrmLKala As New Kala_List
                ' The category table is rebuilt before it is handed to the dialog, so the picker
                ' always gets fresh data.
                GetCategory()
                FrmLKala.DtCategory = DtCatalogCategory1
                FrmLKala.DGV.Columns.Item("Cln_select").Visible = True
                FrmLKala.ChkAll.Visible = True
                FrmLKala.JustStoreProduct = True
                ' Clearing the selections and IdKala means that afterwards they hold only what
                ' this dialog set.
                Array.Resize(AllSelectKala, 0)
                IdKala = 0
                FrmLKala.ShowDialog()
            End Using
            ' Saves only when something was picked, and reloads the grid only if the save
            ' committed.
            If AllSelectKala.Distinct.Count > 0 Then
                If SaveKala(AllSelectKala) Then
                    GetKala()
                End If
            End If
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "BtnAddKala_Click")
        End Try
    End Sub
    ''' <summary>
    ''' DtCatalogCategory holds the raw Id, Name and Parent rows. DtCatalogCategory1 holds Id plus
    ''' an indented Name in tree order, for the dialog.
    ''' </summary>
    Dim DtCatalogCategory, DtCatalogCategory1 As New DataTable
    ''' <summary>
    ''' TV receives the same hierarchy as TreeNodes. The level of each node gives the indent depth
    ''' for its row.
    ''' </summary>
    Private TV As New TreeView

    Private Sub GetCategory()
        Try
            DtCatalogCategory.Clear()
            DtCatalogCategory1.Clear()
            ' Columns are added only when missing, because the table persists across calls and is
            ' only cleared here.
            If Not DtCatalogCategory1.Columns.Contains("Id") Then DtCatalogCategory1.Columns.Add("Id")
            If Not DtCatalogCategory1.Columns.Contains("Name") Then DtCatalogCategory1.Columns.Add("Name")

            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Rows with a numeric ManualCode sort by that number. Non-numeric codes give NULL,
            ' which SQL Server sorts first in ascending order.
            Using cm As New SqlCommand("Select [Id],[Name],[Parent] From [CatalogCategory] order by case when ISNUMERIC([ManualCode])=1 Then [ManualCode] + 0  End ", ConectionBank)
                DtCatalogCategory.Load(cm.ExecuteReader())
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Rows with Parent = 0 are the roots. Each root starts its own depth-first walk.
            Dim RootCategory = From R In DtCatalogCategory Where R("Parent") = 0
            For Each Ro In RootCategory
                InsertParen(Ro("Id"), Ro("Name"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "GetCategory")
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub
    Private Sub InsertParen(Id As String, Name As String)
        Try
            Node = New TreeNode(Name)
            Node.Tag = Id
            TV.Nodes.Add(Node)
            ' A root row is added at level 0, with no prefix, before its children.
            AddRowToDGV(Id, Name, 0, 0)
            InsertCategory(Id, Name, 0, Node)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "InsertParen")
        End Try
    End Sub
    Dim StrLevel As String = ""
    Private _level As Integer = 0
    Dim Node As New TreeNode

    ''' <summary>
    ''' Each level adds a three-space block, and each block becomes " — ". For example, level 2
    ''' gives six spaces, then " —  — ", so the row reads " —  — Name".
    ''' </summary>
    Private Sub AddRowToDGV(Id As String, Name As String, Parent As String, level As Integer)
        Try

            StrLevel = ""
            For i As Integer = 0 To level - 1
                StrLevel += "   "
            Next
            DtCatalogCategory1.Rows.Add(Id, StrLevel.Replace("   ", " — ") + Name)

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "AddRowToDGV")
        End Try

    End Sub
    ''' <summary>
    ''' Walks depth-first. For each child id, it adds the node under parentNode, adds its row at
    ''' Node.Level (1 under a root), then recurses. Each row in DtCatalogCategory1 therefore
    ''' directly follows its parent or an earlier sibling's subtree.
    ''' </summary>
    Private Sub InsertCategory(ID As String, Name As String, Parent As String, parentNode As TreeNode)
        Try
            For Each ChildId In GetWPCategoryItemCount(ID)

                Dim Categoryerows = From R In DtCatalogCategory Where R("Id") = ChildId

                For Each row In Categoryerows
                    Node = New TreeNode(row("Name"))
                    Node.Tag = row("Id")
                    parentNode.Nodes.Add(Node)
                    AddRowToDGV(row("Id"), row("Name"), row("Parent"), Node.Level)
                    InsertCategory(row("id"), row("name"), row("parent"), Node)

                Next
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "InsertCategory")
        End Try
    End Sub

    ''' <summary>
    ''' Collects the Ids of rows whose Parent equals the given id. On an exception it returns
    ''' whatever was gathered so far, so the walk simply stops below that node.
    ''' </summary>
    Private Function GetWPCategoryItemCount(Parent As String) As List(Of String)
        Dim WPCategoryItemCountlist As New List(Of String)
        Try
            Dim WPCategoryItemCountRows = From R In DtCatalogCategory Where R("Parent") = Parent

            For Each rows In WPCategoryItemCountRows

                WPCategoryItemCountlist.Add(rows("Id"))

            Next
            Return WPCategoryItemCountlist
        Catch ex As Exception
            Return WPCategoryItemCountlist
        End Try
    End Function

    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header text and the 1-based row number are drawn 40 pixels left of the grid's
            ' right edge. The row number uses each row's own Y position.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnDelKala_Click(sender As Object, e As EventArgs) Handles BtnDelKala.Click
        Try
            ' With no current row nothing is deleted.
            If DGV.CurrentRow Is Nothing Then
                Exit Sub
            End If
            If Deletekala(DGV.CurrentRow.Cells("ClnIdKala").Value) Then
                GetKala()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "BtnDelKala_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same transaction pattern as SaveKala: the delete and the UpdateStat flag change
    ''' for one IdKala commit or roll back together.
    ''' </summary>
    Private Function Deletekala(IdKala As Long) As Boolean
        Dim Scop As New CommittableTransaction
        Try

            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(Scop)

            Using Com As New System.Data.SqlClient.SqlCommand("Delete StoreProductTotalSale Where IdKala = " & IdKala & "", ConectionBank)
                Com.ExecuteNonQuery()
            End Using

            Using com As New SqlCommand("Update StoreDefineProduct Set UpdateStat=1 Where IdKala = " & IdKala & "", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            Scop.Commit()

            Scop.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()

            Return True
        Catch ex As Exception
            Scop.Rollback()
            Scop.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreTotalSale", "Deletekala")
            Return False
        End Try
    End Function

    Private Sub BtnSerch_Click(sender As Object, e As EventArgs) Handles BtnSerch.Click
        Try
            ' An empty grid has nothing to search, so the dialog is not opened.
            If DGV.RowCount = 0 Then Exit Sub
            IdKala = 0
            Using Frm As New Kala_List
                Frm.ShowDialog()
                Frm.Dispose()
            End Using

            ' IdKala stays 0 unless the dialog set it. A nonzero value converts to True.
            If IdKala Then
                For Each r As DataGridViewRow In DGV.Rows
                    ' Selects the name cell of the first matching row and stops. The information
                    ' message appears only when no row matches.
                    If r.Cells("ClnIdKala").Value = IdKala Then
                        r.Cells("ClnNameKala").Selected = True
                        Exit Sub
                    End If
                Next
                MessageBox.Show("کالای مورد نظر در لیست موجود نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreTotalSale", "BtnSerch_Click")
        End Try
    End Sub

End Class
