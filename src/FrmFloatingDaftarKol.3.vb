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
            ' The Boolean widens to Long, so this returns -1 when active duplicates exist and 0
            ' otherwise.
            Return CountDoubleSand > 0
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' This stays 0 unless the count was read before the failure, for example when Close
            ' throws.
            Return CountDoubleSand
        End Try
    End Function

End Class
