' Loads the StoreConfig name/value pairs through the shared PublicFunction connection and stores
' the StoreSetting DateType in StoreObjectProperties. It returns the config as a DataView, with an
' extra blank DESCryptObjName column added when rows exist.
Imports System.Data.SqlClient
Imports CYVOVO.BOL
Partial Public Class FrmStoreOrder
    Inherits System.Windows.Forms.Form

    Public WithEvents DGV As System.Windows.Forms.DataGridView

    Private Function GetData() As DataView

        Dim dtAll As New DataTable
        Try
            ' Opens the shared connection only when it is not already open.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()


            Using sqlCmd As New SqlClient.SqlCommand("Select ObjName,ObjValue From StoreConfig", PublicFunction.ConectionBank)

                dtAll.Load(sqlCmd.ExecuteReader)
            End Using
            Using sqlCmd As New SqlClient.SqlCommand("Select isnull(DateType,0) As DateType From StoreSetting", PublicFunction.ConectionBank)

                ' ISNULL turns a null DateType into 0.
                StoreObjectProperties.DateType = sqlCmd.ExecuteScalar

            End Using
            ' Closes the connection before the row check, so every exit path leaves it closed.
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            ' An empty StoreConfig shows an information message, closes the form and returns the
            ' empty view.
            If dtAll.Rows.Count = 0 Then
                MessageBox.Show("ابتدا از بخش تنظیمات,اطلاعات اتصال به سایت را ثبت فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1 _
                , MessageBoxOptions.RightAlign, False)
                Me.Close()
                Return dtAll.DefaultView
            Else
                If dtAll.Columns.Contains("DESCryptObjName") = False Then
                    dtAll.Columns.Add("DESCryptObjName", GetType(String))
                    ' The blank default fills every existing row with an empty string.
                    dtAll.Columns("DESCryptObjName").DefaultValue = ""
                    dtAll.Columns("DESCryptObjName").ReadOnly = False

                End If
            End If

            Return dtAll.DefaultView
        Catch myerror As Exception
            ' On any failure the connection is closed, the error is logged, and whatever rows were
            ' loaded are returned.
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            PublicFunction.GetError(myerror.Message + vbCrLf + vbCrLf + myerror.StackTrace, "FrmStoreOrder", "GetData")


            Return dtAll.DefaultView
        End Try

    End Function

End Class
