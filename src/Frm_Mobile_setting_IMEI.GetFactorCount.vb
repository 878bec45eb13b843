' Counts how many records across the sales, back-sale and damage invoice tables refer to a given
' IMEI, plus three tables in a companion GPS database when one exists. The GPS database name is
' derived from the shared connection string and stored in GPS_DB_Name, and HasGPS is set from a
' sysdatabases lookup before the count query is built. The shared ConectionBank connection is
' opened if needed and closed on both success and failure.
Imports System.Data.SqlClient
Imports CYVOVO.PublicFunction

Partial Public Class Frm_Mobile_setting_IMEI
    Inherits Form

    ''' <summary>
    ''' 1395.06.22
    ''' </summary>
    Private Function GetFactorcount(ByVal OldImei As String)

        Dim Cnt As Long = 0
        Try
            Dim dbpath As String = ConectionBank.ConnectionString.ToString
            Dim LstpathArr() As String
            ' The second ';'-separated segment of the connection string supplies the suffix used
            ' to name the GPS database.
            LstpathArr = dbpath.Split(";")
            Dim DatasourceStr As String = LstpathArr(1)
            ' Throws if the second segment is shorter than 25 characters; the Catch below then
            ' closes the connection and passes the error on.
            Dim DBName As String = DatasourceStr.Substring(25)


            GPS_DB_Name = "Db_GPS_Zarin_" & DBName

            If ConectionBank.State = ConnectionState.Open Then

            Else
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("SELECT COUNT(name) FROM master.dbo.sysdatabases WHERE name=@DbName", ConectionBank)
                cmd.Parameters.AddWithValue("@DbName", GPS_DB_Name)
                ' A timeout of 0 lets the command wait indefinitely.
                cmd.CommandTimeout = 0

                ' The count is 1 when a database with that exact name exists and 0 otherwise.
                If cmd.ExecuteScalar > 0 Then
                    HasGPS = True

                Else
                    HasGPS = False

                End If
            End Using


            Dim AddUnion As String = ""
            If HasGPS Then
                ' Doubling any ']' keeps the name valid inside the bracket-quoted identifier.
                Dim SafeDbName As String = GPS_DB_Name.Replace("]", "]]")
                AddUnion = " Union all select count(*) As CntFactor from [" & SafeDbName & "].dbo.Mobile_Define_GPS where MAC_Address=@oldImei" & " " &
                           "Union all select count(*) As CntFactor from [" & SafeDbName & "].dbo.Mobile_GPS where MAC_Address=@oldImei" & " " &
                           "Union all select count(*) As CntFactor from [" & SafeDbName & "].dbo.Mobile_log_state where IMEI=@oldImei"
            End If

            ' SUM adds the per-table counts; for example, 2 sales rows and 1 damage row with no
            ' other matches give 3.
            Using cmd As New SqlCommand("Select sum(CntFactor) As CntFactor  from ( " & "select count(*) As CntFactor from Mobile_ListFactorSell where IMEI=@oldImei" & " " &
                                 "Union all select count(*) As CntFactor from Mobile_ListFactorBackSell where IMEI=@oldImei" & " " &
                                 "union all select count(*) As CntFactor from Mobile_ListFactorDamage where IMEI=@oldImei" & " " & AddUnion & " )" & " As List", ConectionBank)

                cmd.Parameters.AddWithValue("@oldImei", SqlDbType.NVarChar).Value = OldImei
                Cnt = cmd.ExecuteScalar
            End Using

            ' The connection is closed even if it was already open on entry.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Return Cnt
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Throw without an argument rethrows the error with its original stack trace.
            Throw

        End Try
    End Function


#Region "Buttons Codes"

#End Region

    Public WithEvents RdBtnVRP As System.Windows.Forms.RadioButton

End Class
