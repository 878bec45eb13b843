Imports System.Data.SqlClient
Partial Public Class FrmConvertSanad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the automatic documents already issued from the sub-systems (ListsanadDouble rows with
    ''' Insert_type 1, as ManualSanad.SaveManualsanad writes them): the source record (Turning) is
    ''' the grid's AutoId, its kind (SanadType) the IdTypeSanad that DGV_CellDoubleClick opens it
    ''' by, and the document number (IdManualSanad) the IdSanad that Frm_ShowSanad shows. btnShow
    ''' (FrmConvertSanad.KindSourceListAndIssue.vb) lists by the filters, records not yet issued included.
    ''' </summary>
    Private Sub FrmConvertSanad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ds.Clear()
            If dta IsNot Nothing Then dta.Dispose()
            strQuery = "SELECT IdManualSanad AS IdSanad,Turning AS AutoId,SanadType AS IdTypeSanad,SanadTypeName AS TypeSanad,D_Date AS D_date,IdUser" &
                       ",(SELECT Nam FROM Define_User WHERE Id = ListsanadDouble.IdUser) AS NameUser,SanadDesc AS AllDesc " &
                       "FROM ListsanadDouble WHERE Insert_type = @Insert_type AND Turning IS NOT NULL ORDER BY IdManualSanad"
            dta = New SqlDataAdapter(strQuery, DataSource)
            dta.SelectCommand.Parameters.AddWithValue("@Insert_type", 1)
            dta.Fill(ds, "ListSanad")
            DGV.AutoGenerateColumns = False
            dv = ds.Tables("ListSanad").DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmConvertSanad", "FrmConvertSanad_Load")
        End Try
    End Sub

End Class
