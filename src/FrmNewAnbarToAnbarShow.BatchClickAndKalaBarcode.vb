' Handles the grid and item lookup for this warehouse-to-warehouse form. A right-click on a grid
' row opens a dialog for entering secondary batches for that row's item. A barcode lookup fills
' shared PublicFunction fields with the item's groups, name, id, warehouse and unit-split factors.
' AreKalaDup loads the per-user KalaDup setting into the KalDup field. Both database methods open
' the shared connection if needed and close it on their main paths and in their Catch blocks.
Imports System.Data.SqlClient

Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

#Region " Veriables&Properties"

    ''' <summary>
    ''' Holds the per-user KalaDup setting read by AreKalaDup; it keeps its previous value when the
    ''' user has no SettingProgram row.
    ''' </summary>
    Private KalDup As Boolean
    Private Barcode As Boolean
#End Region

#Region "GridEX Mouseclick"
    Private Sub DGV1_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV1.MouseClick
        ' The whole handler does nothing unless secondary batches are switched on.
        If PublicFunction.SecondaryBatchState = 1 Then
            Try
                ' Needs a named item in the current row, the right mouse button, and part-number
                ' or expiry tracking switched on; any exception, such as having no current row, is
                ' swallowed by the empty Catch below.
                If DGV1("cln_name", DGV1.CurrentRow.Index).Value <> "" And (PublicFunction.PartNumber = 1 Or PublicFunction.ExpState = 1) And e.Button = MouseButtons.Right Then
                    Dim dr As New DialogResult
                    dr = (MessageBox.Show("آیا می خواهید برای کالای جاری سری ساخت فرعی وارد کنید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
                    If dr = Windows.Forms.DialogResult.No Then Exit Sub
                    ' A secondary batch hangs off the main batch, so the row must already have
                    ' one.
                    If DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value = "" Then
                        MessageBox.Show("کاربر گرامی " & PublicFunction.StrLabelBatchNam & " وارد نشده ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    ' When the row's Cln_DK flag is set, the quantity passed on comes from cln_b
                    ' instead of cln_count.
                    If DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = True Then
                        PublicFunction.CountSecondaryBatch = DGV1("cln_b", DGV1.CurrentRow.Index).Value.ToString
                    Else
                        PublicFunction.CountSecondaryBatch = DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString
                    End If

                    Using FrmSecondaryBatch As New FrmSecondaryBatch
                        Dim Statefactor As Integer = 9
                        FrmSecondaryBatch.TxtKala.Text = DGV1("cln_name", DGV1.CurrentRow.Index).Value
                        FrmSecondaryBatch.TxtIdkala.Text = DGV1("Cln_Code", DGV1.CurrentRow.Index).Value
                        FrmSecondaryBatch.TxtBatch.Text = DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value
                        FrmSecondaryBatch.TxtStatefactor.Text = Statefactor
                        ' If the document has no number yet, "-1" is sent as the factor id.
                        FrmSecondaryBatch.TxtIdFactor.Text = IIf(TxtSanad.Text = "", "-1", TxtSanad.Text)
                        ' Item and batch are locked, so the dialog can only add secondary batches
                        ' under them.
                        FrmSecondaryBatch.TxtKala.Enabled = False
                        FrmSecondaryBatch.TxtBatch.Enabled = False
                        FrmSecondaryBatch.ShowDialog()
                    End Using
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub


#End Region

    Private Sub ChkShowFe_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShowFe.CheckedChanged
    End Sub
    ''' <summary>
    ''' با وارد کردن کد کالا خاصیت های معرفی کالا را نمایش می دهد
    ''' </summary>
    Private Sub CalculateKalaBarcode(Barcode As String)
        Try
            ' A blank or whitespace-only barcode clears only the item name and returns without
            ' opening the connection; the other shared fields keep their old values.
            If String.IsNullOrEmpty(Barcode.TrimStart()) Then
                PublicFunction.Tmp_Namkala = ""
                Exit Sub
            End If


            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()

            Dim reader As SqlDataReader = Nothing
            ' The inner query takes the first item linked to the barcode through
            ' Define_MultyBarcod. Its warehouse is the user's SettingProgram warehouse, or the
            ' first Define_Anbar row when that is NULL. Because of the inner joins, an item with
            ' no matching group, subgroup, unit or warehouse returns no row. For DK=1 the outer
            ' query returns DK_KOL as 1 divided by DK_JOZ and DK_JOZ as 1; otherwise DK_JOZ is 0.
            Using command = New SqlCommand("SELECT Idkala, namKala, DK, DK_KOL =case when dk=1 then 1/DK_JOZ else DK_KOL end, DK_JOZ =case when dk=1 then 1 else 0 end, Vahed, Idanbar, Define_Anbar.nam As NamAnbar, NamOne, NamTwo FROM (Select TOP 1 Define_Kala.Id As Idkala, Define_Kala.Nam As namKala, Define_Kala.DK, Define_Kala.DK_KOL, Define_Kala.DK_JOZ, Define_OneGroup.NamOne, Define_TwoGroup.NamTwo, Define_Vahed.Nam As Vahed , Idanbar = CASE WHEN (SELECT IdAnbar FROM SettingProgram WHERE IdUser =@IdUser) Is NULL Then (Select Top 1 Id  FROM Define_Anbar) Else (Select IdAnbar FROM SettingProgram  WHERE IdUser = @IdUser) End FROM Define_Kala INNER JOIN Define_OneGroup On Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup On Define_Kala.IdCodeTwo = Define_TwoGroup.Id And Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed On Define_Kala.IdVahed = Define_Vahed.Id inner join Define_MultyBarcod On Define_MultyBarcod.idkala=Define_Kala.Id WHERE Define_MultyBarcod.BarCode  =@Barcode) As ListKala INNER JOIN Define_Anbar On Define_Anbar.ID =Listkala.IdAnbar ", PublicFunction.ConectionBank)
                command.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                command.Parameters.AddWithValue("@Barcode", Barcode)
                reader = command.ExecuteReader
            End Using

            ' Only the first row is read, and the SQL already limits the result to one item.
            If reader.HasRows Then
                reader.Read()
                PublicFunction.Tmp_OneGroup = reader("NamOne")
                PublicFunction.Tmp_TwoGroup = reader("NamTwo")
                PublicFunction.Tmp_Namkala = reader("namKala")
                PublicFunction.IdKala = reader("Idkala")
                PublicFunction.namAnbar = reader("NamAnbar")
                PublicFunction.Idanbar = reader("IdAnbar")
                PublicFunction.DK = reader("DK")

                ' Items without DK get both factors forced to 0, whatever the query returned.
                If PublicFunction.DK = True Then
                    PublicFunction.DK_JOZ = reader("DK_JOZ")
                    PublicFunction.DK_KOL = reader("DK_KOL")
                Else
                    PublicFunction.DK_JOZ = 0
                    PublicFunction.DK_KOL = 0
                End If
                reader.Close()
                If PublicFunction.ConectionBank.State <> 0 Then PublicFunction.ConectionBank.Close()
            Else
                ' On no match, the name and group fields are cleared, but IdKala, Idanbar, DK and
                ' the factors keep the last item's values.
                If PublicFunction.ConectionBank.State <> 0 Then PublicFunction.ConectionBank.Close()
                PublicFunction.Tmp_OneGroup = ""
                PublicFunction.Tmp_TwoGroup = ""
                PublicFunction.Tmp_Namkala = ""
                PublicFunction.namAnbar = ""
            End If
            ' Reloads the value of the cell being edited from the underlying cell, discarding any
            ' edit in progress.
            DGV1.RefreshEdit()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> 0 Then PublicFunction.ConectionBank.Close()
            PublicFunction.Tmp_OneGroup = ""
            PublicFunction.Tmp_TwoGroup = ""
            PublicFunction.Tmp_Namkala = ""
            PublicFunction.namAnbar = ""
            ' The error is logged with this form's name and the method name, after the fields have
            ' been reset like a no-match.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "CalculateKalaBarcode")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current user's KalaDup flag from SettingProgram into KalDup.
    ''' </summary>
    Private Sub AreKalaDup()


        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()

            Dim reader As SqlDataReader = Nothing
            Using command = New SqlCommand("SELECT KalaDup FROM SettingProgram WHERE IdUser =@IdUser", PublicFunction.ConectionBank)
                command.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                reader = command.ExecuteReader
            End Using

            ' If the user has no settings row, KalDup is left unchanged.
            If reader.HasRows Then
                reader.Read()
                KalDup = reader("KalaDup")
            End If

            If PublicFunction.ConectionBank.State <> 0 Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> 0 Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "AreKalaDup")
        End Try

    End Sub

    ''' <summary>
    ''' Numbers each row, offset 40 pixels from the grid's right edge, and redraws the header label
    ''' at y=6 on every row paint.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, brushRowPostPaint, DGV1.Size.Width - 40, 6)
            ' Row numbers are 1-based: row index 0 is drawn as "1".
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV1.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV1.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    ''' <summary>
    ''' Stores the text-box editor in txt_dgv; for any other editor type, txt_dgv keeps its previous
    ''' reference.
    ''' </summary>
    Private Sub DGV1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

End Class
