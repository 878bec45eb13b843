' Lists the conflicting documents in Dt in the grid DGV and lets the user move a document's date
' to Str_Date. On load, each row's fields are copied into grid columns, and the last column gets a
' repair label for document types 0, 1, 2 and 16. Clicking that label passes the row's ids, type
' and date to RepairSAnad. RepairSAnad picks a table and key column from the type and rewrites
' d_date. For types 0, 1 and sell-side 16 it also moves the linked cheque dates, all inside one
' transaction on the shared ConectionBank connection. On success it logs the change and removes
' the row from the grid.
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmConflictEndAccounting
    ''' <summary>
    ''' The caller must fill this before Load runs, with columns type_sanad, IdSanad, D_date1,
    ''' TypeName, TypeDiff, Disc and IdSanad2, because Load reads them by name.
    ''' </summary>
    Public Dt As New DataTable()
    ''' <summary>
    ''' Holds the target date a repair writes, and is compared as text against each type 16 row's
    ''' date to choose the table.
    ''' </summary>
    Public Str_Date As String = ""
    Private Sub FrmConflictEndAccounting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For Each _rows As DataRow In Dt.Rows
                ' The value order must match the grid's columns; the eighth value is the clickable
                ' label, which is empty for types without a repair.
                DGV.Rows.Add(_rows("type_sanad"), _rows("IdSanad"), _rows("D_date1"), _rows("TypeName"), _rows("TypeDiff"), _rows("Disc"), _rows("IdSanad2"), GetEnable_Conflict(CInt(_rows("type_sanad"))))
            Next
        Catch ex As Exception
            GetError(ex.Message + vbNewLine & vbNewLine & ex.StackTrace, "FrmShowPeopleRelation", "SetFormName")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the repair label for types 0, 1, 2 and 16 and an empty string otherwise; the click
    ''' handler tests the cell against this exact text, so both literals must stay identical.
    ''' </summary>
    Private Function GetEnable_Conflict(ByVal type_sanad As Integer) As String
        Dim _type As String
        Try
            If type_sanad = 0 Or type_sanad = 1 Or type_sanad = 2 Or type_sanad = 16 Then
                _type = "اصلاح تاریخ"
            Else
                _type = ""
            End If
            Return _type
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        If DGV.RowCount <= 0 Then Exit Sub
        ' Only clicks on a data row in Cln_Delete act, since a header click gives RowIndex -1.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGV.Columns("Cln_Delete").Index Then
            If DGV.Item("Cln_Delete", DGV.CurrentRow.Index).Value = "اصلاح تاریخ" Then
                RepairSAnad(Str_Date, DGV.CurrentRow.Cells("Cln_Idsanad").Value, DGV.CurrentRow.Cells("Cln_Idsanad2").Value, DGV.CurrentRow.Cells("Cln_type_sanad").Value, DGV.CurrentRow.Cells("Cln_D_date1").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Type 0 maps to ListFactorBackBuy, 1 to ListFactorBackSell and 2 to ListFactorCharge, each
    ''' keyed by Idsanad2. Type 16 uses ExitFactor keyed by Idsanad when Date1 sorts after Str_Date,
    ''' and otherwise ListFactorSell keyed by Idsanad2.
    ''' </summary>
    Private Function RepairSAnad(ByVal StrDate As String, ByVal Idsanad As Long, ByVal Idsanad2 As Long, ByVal type As Integer, ByVal Date1 As String) As Boolean
        Dim tx As New CommittableTransaction
        Dim committed As Boolean = False
        Try

            Dim Table_Update As String = ""
            Dim msg As String = ""
            Dim Column_Id As String = ""
            Dim Id As Long = 0
            If type = 0 Then
                Table_Update = "ListFactorBackBuy"
                Column_Id = "IdFactor"
                msg = "برگشت از خرید"
                Id = Idsanad2
            ElseIf type = 1 Then
                Table_Update = "ListFactorBackSell"
                Column_Id = "IdFactor"
                msg = "برگشت از فروش"
                Id = Idsanad2
            ElseIf type = 2 Then
                Table_Update = "ListFactorCharge"
                Column_Id = "Id"
                msg = "هزینه فاکتور خرید"
                Id = Idsanad2
            ElseIf type = 16 And Date1 > Str_Date Then
                Table_Update = "ExitFactor"
                Column_Id = "Id"
                msg = "خروجی فاکتور"
                Id = Idsanad
            ElseIf type = 16 And Date1 <= Str_Date Then
                Table_Update = "ListFactorSell"
                Column_Id = "IdFactor"
                msg = "فاکتور فروش"
                Id = Idsanad2
            End If
            If Not (ConectionBank.State = ConnectionState.Open) Then
                ConectionBank.Open()
            End If

            ' Enlisting puts every following command under tx, so the d_date update and the cheque
            ' updates commit or roll back together.
            ConectionBank.EnlistTransaction(tx)

            Using Cmd As New SqlCommand("UPDATE " & Table_Update & "  set d_date=@d_date  WHERE " & Column_Id & "=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.Parameters.AddWithValue("@d_date", SqlDbType.NVarChar).Value = StrDate
                Cmd.ExecuteNonQuery()
            End Using
            ' Type 2 and later-dated type 16 stop after the first update. For example, type 1 sets
            ' Type_Pay_Get to 4, so Chk_Get_Pay rows with Current_Type 4 and Number_Type equal to
            ' Id get the new date.
            If type = 0 Or type = 1 Or (type = 16 And Date1 <= Str_Date) Then
                Dim Type_Pay_Get As Integer = 0
                If type = 0 Then
                    'برگشت از خرید
                    Type_Pay_Get = 1
                ElseIf type = 1 Then
                    'برگشت از فروش
                    Type_Pay_Get = 4
                ElseIf type = 16 Then
                    'فروش
                    Type_Pay_Get = 3
                End If
                ' The second statement dates only the lowest-autoid Chk_State row for each cheque
                ' id linked to this document.
                Using Cmd As New SqlCommand("UPDATE Chk_Get_Pay SET [GetDate]=@GetDate WHERE Current_Type =" & Type_Pay_Get & " AND Number_Type = " & Id & ";update Chk_State set D_Date=@GetDate where AutoId in (select min(autoid) " & _
                                    "from Chk_State where id in(SELECT ID FROM  Chk_Get_Pay  WHERE [Type] =" & Type_Pay_Get & " AND Number_Type =  " & Id & ") and Current_Number_Type = " & Id & " group by id )", ConectionBank)
                    Cmd.Parameters.AddWithValue("@GetDate", SqlDbType.NVarChar).Value = StrDate
                    Cmd.ExecuteNonQuery()
                End Using

                ' Takes a Chk_Get_Pay id by Current_Type and Current_Number_Type and, when one
                ' exists, sets that cheque's matching state rows to the new date.
                Using Cmd As New SqlCommand("Declare @NewId INT; SELECT @NewId = Id FROM Chk_Get_Pay WHERE   Current_Type=" & Type_Pay_Get & " And Current_Number_Type =" & Id & " " & _
                                        "IF ( @NewId Is Not NULL And @NewId > 0 ) BEGIN UPDATE Chk_State Set D_Date = @GetDate WHERE Id = @NewId  And Current_Number_Type=" & Id & " ; End", ConectionBank)
                    Cmd.Parameters.AddWithValue("@GetDate", SqlDbType.NVarChar).Value = StrDate
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            tx.Commit()
            ' This flag stops the catch block from rolling back a committed transaction if logging
            ' or row removal throws afterward.
            committed = True
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString(), "لیست مغایرت دوره بستن با تاریخ  ", "آپدیت تاریخ", "جدول :" & Table_Update & " مربوط به بخش:" & msg & "بروز رسانی به تاریخ" & StrDate, "")
            ' A failed repair leaves the row in place, so the user can click it again.
            DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
        Catch ex As Exception
            If Not committed Then tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine & vbNewLine & ex.StackTrace, "FrmDefine_UserAndBank", "DeleteUser")
        End Try
    End Function

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a header caption and then each row's 1-based number, 40 pixels in from the
            ' grid's right edge.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
