Imports System.Security
Imports System.Security.Cryptography
Imports System.Transactions
Imports SibeSadrServer.SadrGroup.ir
Imports System.Data.SqlClient
''' <summary>
''' Shows web store products in the grid next to the local item each one is linked to. The links
''' live in the StoreWebProductSync table: the Id column is the link's own key, IdKala is the local
''' item and IdWp is the web product id. The user edits the links, saves them as inserts, updates
''' and deletes, and can hand the linked rows to FrmStoreWebProductSync.
''' </summary>
Public Class FrmStoreWebProduct
    ''' <summary>
    ''' Declared WithEvents so that txt_dgv_KeyPress receives its keystrokes.
    ''' DGV_EditingControlShowing replaces it with whatever editing control the grid opens.
    ''' </summary>
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    Private ProductList As New List(Of BOL.StoreObjectProperties.Product)
    ''' <summary>
    ''' Filled once at load with every saved link joined to its local item name. GetLordabexProduct
    ''' filters its DefaultView by web id.
    ''' </summary>
    Private DtLordabexProduct As New DataTable
    ''' <summary>
    ''' When True, the Shown handler closes the form and goes straight to BtnSync_Click.
    ''' </summary>
    Public Sync As Boolean = False
    ''' <summary>
    ''' Starts at 50 and is overwritten from StoreSetting by GetStoreSetting when the form is shown.
    ''' </summary>
    Private PackedSize As Integer = 50

    ''' <summary>
    ''' Loads the encrypted name/value pairs from StoreConfig and sets the global DateType flag. It
    ''' then adds an empty DESCryptObjName column to the table for SetData to fill. When there are
    ''' no rows it tells the user to enter connection settings, closes the form and returns the
    ''' empty view.
    ''' </summary>
    Private Function GetData() As DataView
        Dim DT As New DataTable
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("Select ObjName,ObjValue From StoreConfig", ConectionBank)
                DT.Load(cmd.ExecuteReader)
            End Using
            Using cmd As New SqlClient.SqlCommand("Select isnull(DateType,0) As DateType From StoreSetting", ConectionBank)
                ' isnull turns a null DateType into 0, so CBool gives False. Any nonzero value
                ' gives True.
                BOL.StoreObjectProperties.DateType = CBool(cmd.ExecuteScalar)
            End Using
            ' The connection is closed only after both queries. The catch block closes it too, so
            ' the connection is never left open.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If DT.Rows.Count = 0 Then
                MessageBox.Show("ابتدا از بخش تنظیمات,اطلاعات اتصال به سایت را ثبت فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Me.Close()
                Return DT.DefaultView
            Else
                ' Every row gets "" in the new column until SetData writes the decrypted setting
                ' name into it.
                If DT.Columns.Contains("DESCryptObjName") = False Then
                    DT.Columns.Add("DESCryptObjName", GetType(System.String))
                    DT.Columns.Item("DESCryptObjName").DefaultValue = ""
                    DT.Columns.Item("DESCryptObjName").ReadOnly = False
                End If
            End If
            Return DT.DefaultView
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "GetData")
            Return DT.DefaultView
        End Try
    End Function

    ''' <summary>
    ''' Decrypts every ObjName into DESCryptObjName, then selects each required setting by its
    ''' decrypted name and decrypts its ObjValue into the shared store properties. Returns False for
    ''' an empty view or any exception.
    ''' </summary>
    Private Function SetData(Dv As DataView) As Boolean
        Try
            If Dv.Count > 0 Then
                Dim DES As New DESCryptoServiceProvider
                Dim OSecurity As New Security
                ' One key and IV serve every value. A fresh decryptor is created for each
                ' StringDecrypt call.
                DES.IV = OSecurity.Kiv
                DES.Key = OSecurity.Kkey

                For Each DRV As DataRowView In Dv
                    DRV.Item("DESCryptObjName") = OSecurity.StringDecrypt(DRV.Item("ObjName"), DES.CreateDecryptor)
                Next

                ' Each RowFilter replaces the previous one on the same view, and Dv(0) is the
                ' first match. If a setting name is absent, Dv(0) throws and the catch returns
                ' False, but the properties assigned before it keep their new values.
                Dv.RowFilter = "DESCryptObjName='WebSiteAddress'"
                BOL.StoreObjectProperties.SiteName = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WebSiteProtocol'"
                BOL.StoreObjectProperties.SiteProtocol = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WoocommerceUser'"
                BOL.StoreObjectProperties.WoUser = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WoocommercePass'"
                BOL.StoreObjectProperties.WoPass = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WoocommerceVer'"
                BOL.StoreObjectProperties.WoVer = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WordpressUser'"
                BOL.StoreObjectProperties.WpUser = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Dv.RowFilter = "DESCryptObjName='WordpressPass'"
                BOL.StoreObjectProperties.WpPass = OSecurity.StringDecrypt(Dv(0).Item("ObjValue"), DES.CreateDecryptor)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "SetData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the batch size. isnull gives 50 when the column is null, an empty table also gives 50,
    ''' and an exception leaves the current value unchanged.
    ''' </summary>
    Private Sub GetStoreSetting()
        Try
            Dim DtSetting As New DataTable
            Using SDa As New SqlDataAdapter("Select TOP 1 PackedSize=isnull(PackedSize,50) FROM StoreSetting", DataSource)
                SDa.Fill(DtSetting)
            End Using
            If DtSetting.Rows.Count > 0 Then
                PackedSize = DtSetting.Rows(0)("PackedSize")
            Else
                PackedSize = 50
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "GetStoreSetting")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per product. The columns are web name, sku, category names,
    ''' local name, local IdKala, web id and link Id. Unlinked products get "" in the last local and
    ''' link cells, which is what BtnSave_Click's IsNullOrEmpty checks expect.
    ''' </summary>
    Private Sub SetDataview(ProductList As IEnumerable(Of BOL.StoreObjectProperties.Product))
        Try
            DGV.Rows.Clear()
            For Each Product In ProductList
                Dim DRV As DataRowView = GetLordabexProduct(Product.id)
                If DRV IsNot Nothing Then
                    DGV.Rows.Add(Product.name, Product.sku, GetCategoryName(Product.categories), DRV.Item("Nam"), DRV.Item("IdKala"), Product.id, DRV.Item("Id"))
                Else
                    DGV.Rows.Add(Product.name, Product.sku, GetCategoryName(Product.categories), "", "", Product.id, "")
                End If
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "SetDataview")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a leading comma before each name, then strips the first character. Categories A and B
    ''' give ",A,B" and then "A,B". An empty list returns "", and a failure such as a Nothing list
    ''' also returns "".
    ''' </summary>
    Private Function GetCategoryName(CategoriesList As List(Of BOL.StoreObjectProperties.Categories)) As String
        Dim Str As String = ""
        Try
            For Each Category In CategoriesList
                Str += "," & Category.name
            Next
            If Str <> "" Then
                Str = Str.Remove(0, 1)
            End If
            Return Str
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Leaves the filter set on the shared DefaultView after returning. Only the first matching
    ''' link is used when a web id has several.
    ''' </summary>
    Private Function GetLordabexProduct(IdWp As Long) As DataRowView
        Try
            DtLordabexProduct.DefaultView.RowFilter = "IdWp =" & IdWp
            If DtLordabexProduct.DefaultView.Count > 0 Then
                Return DtLordabexProduct.DefaultView(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Draws a header caption and the 1-based row number 40 pixels in from the grid's right edge.
    ''' The caption is redrawn at y=6 on every row paint.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV_EditingControlShowing(sender As System.Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = e.Control
    End Sub

    ''' <summary>
    ''' While editing the local-name column, the typed key opens Kala_List with that character as
    ''' the search text. The dialog reports its choice through the shared IdKala and Tmp_Namkala
    ''' values. The form stays disabled while the dialog is open.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            If DGV.CurrentRow Is Nothing Then Return
            Enabled = False
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnNameLordabex").Index Then
                Using fr As New Kala_List
                    ' IdKala is reset first so that 0 afterwards means the user picked nothing and
                    ' the row is left untouched.
                    IdKala = 0
                    fr.TxtSearch.Text = e.KeyChar
                    fr.ShowDialog()
                End Using
                ' Marking the key as handled stops the character itself from being typed into the
                ' cell.
                e.Handled = True
                If IdKala <> 0 Then
                    DGV.CurrentRow.Cells("ClnNameLordabex").Value = Tmp_Namkala
                    DGV.CurrentRow.Cells("ClnIdLordabex").Value = IdKala
                End If
            End If
            ' Commits the edit and moves the selection to the same column one row down, unless
            ' this is the last row.
            DGV.EndEdit()
            If DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
                DGV.Rows(DGV.CurrentRow.Index + 1).Cells("ClnNameLordabex").Selected = True
            End If
            Enabled = True
        Catch ex As Exception
            ' Resets the shared selection and re-enables the form so that a failure does not leave
            ' it locked.
            IdKala = 0
            Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "DGV1_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' The table is created before the links are read from it. Crate_Table_StoreWebProductSync
    ''' rethrows, so any failure here closes the form.
    ''' </summary>
    Private Sub FrmStoreWebProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Crate_Table_StoreWebProductSync()
            GetProductByIdWp()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "FrmStoreWebProductSync_Load")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sorts each grid row by three cells. Local id and name filled with no link Id means insert.
    ''' All three filled means update. Both local cells empty with a link Id means delete. Rows
    ''' matching none of these cases are ignored. Nothing is saved if a local item is linked twice.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Clone copies only the StoreWebProductSync schema. Each Creat_Table_Product call is a
            ' separate database query.
            Dim DtInsert As DataTable = Creat_Table_Product.Clone
            Dim DrIn As DataRow = DtInsert.NewRow
            Dim DtUpdate As DataTable = Creat_Table_Product.Clone
            Dim DrUp As DataRow = DtUpdate.NewRow
            Dim DtTmpWebProSync As DataTable = Creat_Table_Product.Clone
            Dim DrTmpWebProSync As DataRow = DtTmpWebProSync.NewRow

            Dim StrDelete As String = ""
            For Each R As DataGridViewRow In DGV.Rows
                If Not String.IsNullOrEmpty(R.Cells("ClnIdLordabex").Value) And Not String.IsNullOrEmpty(R.Cells("ClnNameLordabex").Value) And String.IsNullOrEmpty(R.Cells("ClnId").Value) Then
                    DrIn = DtInsert.NewRow
                    DrTmpWebProSync = DtTmpWebProSync.NewRow
                    DrTmpWebProSync.Item("IdKala") = R.Cells("ClnIdLordabex").Value
                    ' 0 is a placeholder. SqlBulkCopy without KeepIdentity lets the IDENTITY
                    ' column assign the real Id.
                    DrIn.Item("Id") = 0
                    DrIn.Item("IdKala") = R.Cells("ClnIdLordabex").Value
                    DrIn.Item("IdWp") = R.Cells("ClnIdWeb").Value
                    DrIn.Item("SyncDate") = Date.Now
                    DtInsert.Rows.Add(DrIn)
                    DtTmpWebProSync.Rows.Add(DrTmpWebProSync)
                ElseIf Not String.IsNullOrEmpty(R.Cells("ClnIdLordabex").Value) And Not String.IsNullOrEmpty(R.Cells("ClnNameLordabex").Value) And Not String.IsNullOrEmpty(R.Cells("ClnId").Value) Then
                    DrUp = DtUpdate.NewRow
                    DrTmpWebProSync = DtTmpWebProSync.NewRow
                    DrTmpWebProSync.Item("IdKala") = R.Cells("ClnIdLordabex").Value
                    DrUp.Item("Id") = R.Cells("ClnId").Value
                    DrUp.Item("IdKala") = R.Cells("ClnIdLordabex").Value
                    DrUp.Item("IdWp") = R.Cells("ClnIdWeb").Value
                    DrUp.Item("SyncDate") = Date.Now
                    DtUpdate.Rows.Add(DrUp)
                    DtTmpWebProSync.Rows.Add(DrTmpWebProSync)
                ElseIf String.IsNullOrEmpty(R.Cells("ClnIdLordabex").Value) And String.IsNullOrEmpty(R.Cells("ClnNameLordabex").Value) And Not String.IsNullOrEmpty(R.Cells("ClnId").Value) Then
                    ' Builds a list with a leading comma. Ids 5 and 9 give ",5,9", and SaveData
                    ' strips the first character.
                    StrDelete += "," & R.Cells("ClnId").Value
                End If
                ' DtTmpWebProSync holds the IdKala of every row queued so far, including this one.
                ' Rows 1 and 3 both holding 42 give a count of 2 at row 3, so the message names
                ' row 3, selects it and returns before anything is written.
                If Not String.IsNullOrEmpty(R.Cells("ClnIdLordabex").Value) Then
                    DtTmpWebProSync.DefaultView.RowFilter = "IdKala = " & R.Cells("ClnIdLordabex").Value
                    If DtTmpWebProSync.DefaultView.Count > 1 Then
                        MessageBox.Show("کالای ردیف " & R.Index + 1 & " قبلا به محصول دیگری در فروشگاه ارتباط داده شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DGV.Focus()
                        R.Cells("ClnNameLordabex").Selected = True
                        Return
                    End If
                End If
            Next
            ' All three lists being empty means the user made no linking changes, so the database
            ' is not touched.
            If DtInsert.Rows.Count = 0 And DtUpdate.Rows.Count = 0 And StrDelete = "" Then
                MessageBox.Show("کالایی جهت ذخیره ارتباط نداده شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            Else
                ' The success message appears only when SaveData returns True. SaveData logs its
                ' own errors.
                If SaveData(DtInsert, DtUpdate, StrDelete) = True Then
                    MessageBox.Show("اطلاعات با موفقیت ذخیره شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "SaveData")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the insert, update and delete steps inside one CommittableTransaction. A failure at any
    ''' step rolls back all of them, so no partial set of links is stored.
    ''' </summary>
    Private Function SaveData(DtNew As DataTable, DtUpdate As DataTable, StrDelete As String) As Boolean
        Dim t As New CommittableTransaction
        Try
            ' The connection is closed and reopened so that it is open when it is enlisted, and
            ' every command below then runs inside t.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(t)
            If DtNew.Rows.Count > 0 Then
                Using SBC As New Data.SqlClient.SqlBulkCopy(ConectionBank)
                    SBC.DestinationTableName = "StoreWebProductSync"
                    SBC.BatchSize = 10000
                    SBC.WriteToServer(DtNew)
                End Using
            End If
            If DtUpdate.Rows.Count > 0 Then
                ' The temp table matches the destination columns but Id is not IDENTITY, so the
                ' bulk copy keeps the given Ids that the join below matches on. The table belongs
                ' to this session and is dropped in the same batch.
                Using cmd As New SqlCommand("CREATE TABLE #TblTmpWebProduct ([Id] [bigint] NOT NULL PRIMARY KEY ,[IdKala] [bigint] REFERENCES Define_Kala(Id) ,[IdWp] [bigint] ,[SyncDate] Date);", ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using
                Using SBC As New Data.SqlClient.SqlBulkCopy(ConectionBank)
                    SBC.DestinationTableName = "#TblTmpWebProduct"
                    SBC.BatchSize = 10000
                    SBC.WriteToServer(DtUpdate)
                End Using
                Using cmd As New SqlCommand("Update SWP Set IdKala=Temp.IdKala, IdWp=Temp.IdWp, SyncDate=Temp.SyncDate From StoreWebProductSync SWP Inner Join #TblTmpWebProduct Temp On SWP.Id = Temp.Id; DROP TABLE #TblTmpWebProduct;", ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            If StrDelete <> "" Then
                ' Strips the leading comma and passes each id through CLng, so only numeric text
                ' reaches the IN list. ",5,9" becomes "5,9". A non-numeric id throws and the whole
                ' transaction rolls back.
                Dim DeleteIds As String = String.Join(",", StrDelete.Remove(0, 1).Split(","c).Select(Function(x) CLng(x).ToString()))
                Using cmd As New SqlCommand("Delete StoreWebProductSync Where Id in (" & DeleteIds & ")", ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            t.Commit()
            t.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rolling back also undoes rows already written by the bulk inserts, because they ran
            ' on the enlisted connection.
            t.Rollback()
            t.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "SaveData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Top 0 returns the columns with no rows. On failure it returns Nothing, so the caller's Clone
    ''' throws into the caller's catch.
    ''' </summary>
    Private Function Creat_Table_Product() As DataTable
        Try
            Dim Dt As New DataTable
            Using sda As New SqlDataAdapter("Select Top 0 * From StoreWebProductSync", DataSource)
                sda.Fill(Dt)
            End Using
            Return Dt
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "Creat_Table_Product")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The inner join drops links whose IdKala has no Define_Kala row. Fill adds rows to the table,
    ''' which is filled only once, at load.
    ''' </summary>
    Private Sub GetProductByIdWp()
        Try
            Using sda As New SqlDataAdapter("Select StoreWebProductSync.Id,StoreWebProductSync.IdKala,StoreWebProductSync.IdWp,Define_Kala.Nam From StoreWebProductSync inner Join Define_Kala On StoreWebProductSync.IdKala = Define_Kala.Id", DataSource)
                sda.Fill(DtLordabexProduct)
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "GetProductByIdWp")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the link table only when it is absent, with an IDENTITY key and IdKala referencing
    ''' Define_Kala. Errors are rethrown for the Load handler.
    ''' </summary>
    Private Sub Crate_Table_StoreWebProductSync()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("IF NOT EXISTS ( SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'StoreWebProductSync' ) " & _
                                                  "BEGIN " & _
                                                  "CREATE TABLE [dbo].[StoreWebProductSync] ( " & _
                                                  "[Id] [bigint] IDENTITY(1, 1) NOT NULL PRIMARY KEY ,[IdKala] [bigint] REFERENCES Define_Kala(Id) ,[IdWp] [bigint] ,[SyncDate] Date ) END;", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Delete on either local column clears both local cells to "". On save, such a row that still
    ''' has a link Id becomes a delete.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Try
            If e.KeyValue = Keys.Delete Then
                If DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnNameLordabex").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnIdLordabex").Index Then
                    DGV.CurrentRow.Cells("ClnNameLordabex").Value = ""
                    DGV.CurrentRow.Cells("ClnIdLordabex").Value = ""
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "DGV_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the shared alternativeKalaArray from the grid, not from saved data, so unsaved
    ''' links are included. Each row with both local cells filled adds one element. nameKalaR gets
    ''' the web name, MiladiExp the sku, idKala the web id and IdSabadDiscount the local id.
    ''' FrmStoreWebProductSync is then shown.
    ''' </summary>
    Private Sub BtnSync_Click(sender As Object, e As EventArgs) Handles BtnSync.Click
        Try
            ' Resizing to 0 clears entries left by an earlier run.
            Array.Resize(alternativeKalaArray, 0)
            For Each R As DataGridViewRow In DGV.Rows
                If Not String.IsNullOrEmpty(R.Cells("ClnNameLordabex").Value) And Not String.IsNullOrEmpty(R.Cells("ClnIdLordabex").Value) Then
                    Array.Resize(alternativeKalaArray, alternativeKalaArray.Length + 1)
                    alternativeKalaArray(alternativeKalaArray.Length - 1).nameKalaR = R.Cells("ClnName").Value
                    alternativeKalaArray(alternativeKalaArray.Length - 1).MiladiExp = R.Cells("ClnSku").Value
                    alternativeKalaArray(alternativeKalaArray.Length - 1).idKala = R.Cells("ClnIdWeb").Value
                    alternativeKalaArray(alternativeKalaArray.Length - 1).IdSabadDiscount = R.Cells("ClnIdLordabex").Value
                End If
            Next
            If alternativeKalaArray.Count = 0 Then
                MessageBox.Show("هیچ محصولی جهت بروزرسانی ارتباط نداده شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Using fr As New FrmStoreWebProductSync
                fr.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "BtnSync_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Sorts the local id column numerically, with empty cells counted as 0, so "10" sorts after
    ''' "9" instead of before it. When an exception occurs, Handled stays False and the grid's
    ''' default comparison is used.
    ''' </summary>
    Private Sub DGV_SortCompare(sender As Object, e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DGV.SortCompare
        Try
            If e.Column.Name = "ClnIdLordabex" Then
                e.SortResult = CInt(If(String.IsNullOrEmpty(e.CellValue1), 0, e.CellValue1)).CompareTo(CInt(If(String.IsNullOrEmpty(e.CellValue2), 0, e.CellValue2)))
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the item list with new-item creation disabled. If a name came back, the first row
    ''' whose local id text equals the returned IdKala is selected. Otherwise the user is told the
    ''' item is not in the list.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Try
            Using fr As New Kala_List
                fr.BtnNewKala.Enabled = False
                fr.ShowDialog()
            End Using
            If Tmp_Namkala <> "" Then
                For i As Integer = 0 To DGV.RowCount - 1
                    If DGV.Item("ClnIdLordabex", i).Value = CStr(IdKala) Then
                        DGV.Item("ClnNameLordabex", i).Selected = True
                        Return
                    End If
                Next
                MessageBox.Show("کالا در لیست موجود نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "BtnSearch_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the form disabled while the batch size is read. With Sync set, it closes the form and
    ''' runs the sync step.
    ''' </summary>
    Private Async Sub FrmStoreWebProduct_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Enabled = False
            GetStoreSetting()
            Enabled = True
            If Me.Sync = True Then
                Me.Close()
                BtnSync_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreWebProduct", "FrmStoreWebProductSync_Shown")
            Enabled = True
        End Try
    End Sub

End Class
