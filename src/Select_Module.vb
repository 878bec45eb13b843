Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' Reads the permission tree of this accounting for Frm_User_Access3_New: tbl_Define_Permission
''' (Manage_Cyvovo, as Frm_PermissionList reads it). A row is on when its isForm decrypts to "1".
''' The rows of licensed modules (Double*, Batch*, CRM*, Mobile_GetPay, MiladiDate, Ver5Light) carry
''' the licence state in isForm: they are listed only when the licence has them on, and never written.
''' </summary>
Public Class Select_Module

    Private Shared ReadOnly LicencePrefixes() As String = {"Double", "Batch", "CRM", "Mobile_GetPay", "MiladiDate", "Ver5Light"}

    ''' <summary>True for a row whose isForm holds a licence state (written by DatabaseUpdate from DB_Info).</summary>
    Friend Shared Function IsLicenceRow(ByVal ObjectName As String) As Boolean
        Return LicencePrefixes.Any(Function(p) ObjectName = p OrElse ObjectName.StartsWith(p & "_"))
    End Function

    ''' <summary>The rows with PermissionId, FrmName, ObjectName, Caption, Parent_Id and IsOn (isForm = "1").</summary>
    Friend Shared Function Get_Permission_Rows() As DataTable
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter("SELECT PermissionId ,FrmName=CAST(FrmName AS VARCHAR(MAX)) ,ObjectName=CAST(ObjectName AS VARCHAR(MAX)) ,Caption=CAST(Caption AS NVARCHAR(MAX)) ,Parent_Id ,isForm FROM tbl_Define_Permission WHERE accountingId=@accountingId ORDER BY Parent_Id", ManageCyvovoConectionBank)
            Da.SelectCommand.Parameters.AddWithValue("@accountingId", Id_Account)
            Da.Fill(Dt)
        End Using
        Dim des As New DESCryptoServiceProvider
        Dim Sec As New Security
        des.IV = Sec.Kiv
        des.Key = Sec.Kkey
        Dt.Columns.Add("IsOn", GetType(Boolean))
        For Each Row As DataRow In Dt.Rows
            Dim IsOn As Boolean = False
            Try
                If Row("isForm") IsNot DBNull.Value Then IsOn = (Sec.StringDecrypt(Sec.UnicodeStringToBytes(CStr(Row("isForm"))), des.CreateDecryptor) = "1")
            Catch
            End Try
            Row("IsOn") = IsOn
        Next
        Return Dt
    End Function

    ''' <summary>The tree: every row except the licensed-module rows the licence has off.</summary>
    Public Shared Function Get_All_Permission_UserAccess3() As DataTable
        Dim Dt As DataTable = Get_Permission_Rows()
        For Each Row As DataRow In Dt.Select()
            If IsLicenceRow(Convert.ToString(Row("ObjectName"))) AndAlso Not CBool(Row("IsOn")) Then Row.Delete()
        Next
        Dt.AcceptChanges()
        Return Dt
    End Function

    ''' <summary>The rows that are on.</summary>
    Public Shared Function Get_All_Checked_Permission_UserAccess3() As DataTable
        Dim Dt As DataTable = Get_Permission_Rows()
        For Each Row As DataRow In Dt.Select()
            If Not CBool(Row("IsOn")) Then Row.Delete()
        Next
        Dt.AcceptChanges()
        Return Dt
    End Function
End Class
