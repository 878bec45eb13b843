' Lets the user give a start date to rows in four definition tables that still have a null d_date.
' On load, each date box is prefilled with PublicFunction.GetDate(0), and a count of undated rows
' in its table decides whether the box stays enabled. Save relies on those Enabled flags, so it
' only makes sense after Load has run. Both handlers share the PublicFunction.ConectionBank
' connection and send errors to PublicFunction.GetError.
Imports System.Data.SqlClient

Public Class FrmSetStartDate
    Private Sub FrmSetStartDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure disables every box, so Save writes to none of the tables.
        Try
            FarsiDateAmval.ThisText = PublicFunction.GetDate(0)
            FarsiDateBank.ThisText = PublicFunction.GetDate(0)
            FarsiDateBox.ThisText = PublicFunction.GetDate(0)
            FarsiDateSarmayeh.ThisText = PublicFunction.GetDate(0)

            ' The connection is shared, so it is opened only when it is not already open; calling
            ' Open on an open SqlConnection throws.
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' The counts come back from ExecuteScalar as objects and are stored in these string
            ' locals; the later "<= 0" tests convert them back to numbers, so a count of 3 becomes
            ' "3" and then 3.
            Dim Co_Amval = ""
            Dim CoBox = ""
            Dim CoBank = ""
            Dim CoSarmayeh = ""
            Using com As New SqlClient.SqlCommand("select count(*) from Define_Box where d_date is null", PublicFunction.ConectionBank)
                ' A timeout of 0 makes the command wait without limit rather than failing after
                ' the default period.
                com.CommandTimeout = 0
                CoBox = com.ExecuteScalar
            End Using
            Using com As New SqlClient.SqlCommand("select count(*) from Define_Amval where d_date is null", PublicFunction.ConectionBank)
                com.CommandTimeout = 0
                Co_Amval = com.ExecuteScalar
            End Using
            Using com As New SqlClient.SqlCommand("select count(*) from Define_Bank where d_date is null", PublicFunction.ConectionBank)
                com.CommandTimeout = 0
                CoBank = com.ExecuteScalar
            End Using
            Using com As New SqlClient.SqlCommand("select count(*) from Define_Sarmayeh where d_date is null", PublicFunction.ConectionBank)
                com.CommandTimeout = 0
                CoSarmayeh = com.ExecuteScalar
            End Using
            ' A box stays enabled only if its table has at least one undated row; a count of 0
            ' disables it, and Save then skips that table.
            If CoBox <= 0 Then
                FarsiDateBox.Enabled = False
            End If
            If Co_Amval <= 0 Then
                FarsiDateAmval.Enabled = False
            End If
            If CoBank <= 0 Then
                FarsiDateBank.Enabled = False
            End If
            If CoSarmayeh <= 0 Then
                FarsiDateSarmayeh.Enabled = False
            End If
        Catch ex As Exception
            FarsiDateBox.Enabled = False
            FarsiDateAmval.Enabled = False
            FarsiDateBank.Enabled = False
            FarsiDateSarmayeh.Enabled = False
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSetStartDate", "FrmSetStartDate_Load")
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
            PublicFunction.ConectionBank.Open()
        End If
        ' Each command is created with tr because SqlClient rejects commands on a connection that
        ' has a pending transaction unless they are enlisted in it.
        Using tr As SqlTransaction = PublicFunction.ConectionBank.BeginTransaction()
            Try
                If FarsiDateBox.Enabled = True Then
                    ' Only rows without a date get this date; the three updates below behave the
                    ' same.
                    Using com As New SqlClient.SqlCommand("Update Define_Box set d_date=@D_date where d_date is null", PublicFunction.ConectionBank, tr)
                        ' AddWithValue infers the parameter's SQL type from the value that
                        ' ThisText holds.
                        com.Parameters.AddWithValue("@D_date", FarsiDateBox.ThisText)
                        com.ExecuteNonQuery()
                    End Using
                End If
                If FarsiDateAmval.Enabled = True Then
                    Using com As New SqlClient.SqlCommand("Update Define_Amval set d_date=@D_date where d_date is null", PublicFunction.ConectionBank, tr)
                        com.Parameters.AddWithValue("@D_date", FarsiDateAmval.ThisText)
                        com.ExecuteNonQuery()
                    End Using
                End If
                If FarsiDateBank.Enabled = True Then
                    Using com As New SqlClient.SqlCommand("Update Define_Bank set d_date=@D_date where d_date is null", PublicFunction.ConectionBank, tr)
                        com.Parameters.AddWithValue("@D_date", FarsiDateBank.ThisText)
                        com.ExecuteNonQuery()
                    End Using
                End If
                If FarsiDateSarmayeh.Enabled = True Then
                    Using com As New SqlClient.SqlCommand("Update Define_Sarmayeh set d_date=@D_date where d_date is null", PublicFunction.ConectionBank, tr)
                        com.Parameters.AddWithValue("@D_date", FarsiDateSarmayeh.ThisText)
                        com.ExecuteNonQuery()
                    End Using
                End If
                ' Commit is reached only after every enabled update has succeeded.
                tr.Commit()
            Catch ex As Exception
                ' Updates run in one transaction, so a failure above rolls back every table
                ' and leaves the dialog open.
                Try
                    ' Rollback can itself throw, for example on a broken connection; the empty
                    ' Catch keeps that from hiding the original error reported below.
                    tr.Rollback()
                Catch
                End Try
                PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSetStartDate", "BtnSave_Click")
                Exit Sub
            End Try
        End Using
        ' Close runs only after a successful commit, because the failure path exits early.
        Close()
    End Sub
End Class
