Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' Saves Frm_User_Access3_New: the rows whose PermissionId is in the list are turned on, the others
''' off (isForm encrypted as DatabaseUpdate writes it). Licensed-module rows are left as they are.
''' </summary>
Public Class Update_Module
    ''' <summary>Returns the number of rows written, or -1 on failure.</summary>
    Public Shared Function update_Permission_UserAccess3(ByVal listPermissionId As List(Of String)) As Long
        ' Any exception, including one raised inside the transaction, lands in the Catch and
        ' returns -1. A SqlTransaction disposed without Commit is rolled back, so a failure
        ' partway leaves none of this call's updates in place.
        Try
            Dim des As New DESCryptoServiceProvider
            Dim Sec As New Security
            des.IV = Sec.Kiv
            des.Key = Sec.Kkey
            ' Both flag values are encrypted once with the same key and IV and then reused for
            ' every row. Each CreateEncryptor call builds its own transform, so the two
            ' encryptions do not share state.
            Dim IsOnValue As String = Sec.UnicodeBytesToString(Sec.StringEncrypt("1", des.CreateEncryptor))
            Dim IsOffValue As String = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", des.CreateEncryptor))
            Dim Dt As DataTable = Select_Module.Get_Permission_Rows()
            Dim Count As Long = 0
            Using Cn As New SqlConnection(ManageCyvovoConectionBank.ConnectionString)
                Cn.Open()
                Using Tr As SqlTransaction = Cn.BeginTransaction()
                    For Each Row As DataRow In Dt.Rows
                        ' Licensed-module rows are skipped before the on/off test, so a licensed
                        ' PermissionId in the list never changes its row.
                        If Select_Module.IsLicenceRow(Convert.ToString(Row("ObjectName"))) Then Continue For
                        Dim IsOn As Boolean = listPermissionId.Contains(Row("PermissionId").ToString)
                        ' Rows already in the wanted state are not written, so Count only counts
                        ' rows whose flag actually flips. For example, if 5 ids are listed and 4
                        ' of those rows are already on, the ticked side contributes at most 1
                        ' write.
                        If IsOn = CBool(Row("IsOn")) Then Continue For
                        Using Cmd As New SqlCommand("UPDATE tbl_Define_Permission SET isForm=@isForm WHERE PermissionId=@PermissionId", Cn, Tr)
                            Cmd.Parameters.AddWithValue("@isForm", If(IsOn, IsOnValue, IsOffValue))
                            Cmd.Parameters.AddWithValue("@PermissionId", Row("PermissionId"))
                            Count += Cmd.ExecuteNonQuery()
                        End Using
                    Next
                    ' Commit comes only after every row has been written, so the saved permissions
                    ' change together or not at all.
                    Tr.Commit()
                End Using
            End Using
            Return Count
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_User_Access3_New", "update_Permission_UserAccess3")
            Return -1
        End Try
    End Function
End Class
