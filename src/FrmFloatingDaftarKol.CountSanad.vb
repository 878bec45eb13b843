Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Data.SqlTypes
Imports System.Net.Mail

Partial Public Class FrmFloatingDaftarKol
    Inherits System.Windows.Forms.Form

    Private Function CountSanad() As Long
        Dim CountDoubleSand As Long = 0
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using sqlsel2 As New SqlCommand("Select count(*) from listsanaddouble where active=1", ConectionBank)
                CountDoubleSand = CLng(sqlsel2.ExecuteScalar)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Returns the number of active vouchers.
            Return CountDoubleSand
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' The connection is closed and the error is reported. The count read so far is returned,
            ' 0 when the query failed, on which both callers stop.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFloatingDaftarKol", "CountSanad")
            Return CountDoubleSand
        End Try
    End Function

End Class
