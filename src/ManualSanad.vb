Imports System.Data.SqlClient
''' <summary>
''' Writes the automatic accounting documents: a header in ListsanadDouble and its articles in
''' ItemSanadDouble (IdListSanad = IdManualSanad), and the effective cost of factor lines.
''' </summary>
Public Module ManualSanad
    ''' <summary>
    ''' Nothing, DBNull and blank or whitespace-only strings become DBNull, so optional columns get
    ''' NULL. Any other value, 0 included, passes through unchanged.
    ''' </summary>
    Private Function DbValue(ByVal Value As Object) As Object
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return DBNull.Value
        If TypeOf Value Is String AndAlso CStr(Value).Trim = "" Then Return DBNull.Value
        Return Value
    End Function

    ''' <summary>
    ''' Saves a document with the articles of Items that carry an amount (Bed or Bes not 0).
    ''' IdManual 0 takes the next document number; DayCounter 0 the next number of the day.
    ''' D_dateConvert "" is the Gregorian date of D_Date. SanadState: 0 draft, 1 temporary,
    ''' 2 permanent; StatusOnBalanceSheet 0 is the opening document; Insert_type 1 marks an
    ''' automatic document of kind SanadType made from record Turning (0 a manual one).
    ''' Runs on ConectionBank: in its own transaction when the connection is closed, inside the
    ''' caller's when it is open. Returns the document number, or 0 when nothing was saved.
    ''' </summary>
    Public Function SaveManualsanad(ByVal IdManual As Long, ByVal IdUser As Long, ByVal SubHeading As String, ByVal SanadDesc As Object, ByVal D_Date As Object, ByVal D_dateConvert As String,
                                    ByVal SanadState As String, ByVal StatusOnBalanceSheet As String, ByVal Items() As PublicFunction.ItemSanad, ByVal IdRelation As String,
                                    ByVal Insert_type As Integer, ByVal SanadType As Object, ByVal Turning As Object, ByVal DayCounter As String, ByVal Active As Integer,
                                    ByVal SanadTypeName As String, Optional ByVal IdUserAuto As Long = 0) As Long
        ' This is read before Try so the Catch block knows whether this call opened the connection
        ' and must close it.
        Dim WasOpen As Boolean = (ConectionBank.State = ConnectionState.Open)
        Dim tran As SqlTransaction = Nothing
        Try
            ' Missing or empty Items return 0 before the connection is touched.
            If Items Is Nothing OrElse Items.Length = 0 Then Return 0
            Dim Dat As String = If(D_Date Is Nothing OrElse D_Date Is DBNull.Value, GetDate(0), CStr(D_Date))
            Dim DatConvert As Object = DBNull.Value
            If Not String.IsNullOrEmpty(D_dateConvert) Then
                DatConvert = D_dateConvert
            ElseIf CheckDate(Dat) Then
                DatConvert = ShamsiToMiladi(Dat)
            End If
            ' A transaction is started only when this call opens the connection, and then the
            ' header and all articles commit or roll back together.
            If Not WasOpen Then
                ConectionBank.Open()
                tran = ConectionBank.BeginTransaction()
            End If

            Dim Id As Long = IdManual
            If Id = 0 Then
                ' UPDLOCK and HOLDLOCK keep the read range locked until the transaction ends, so
                ' another saver in its own transaction waits instead of reading the same maximum.
                ' For example, a highest number of 120 gives 121, and an empty table gives ISNULL
                ' 0 + 1 = 1.
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(IdManualSanad),0)+1 FROM ListsanadDouble WITH (UPDLOCK, HOLDLOCK)", ConectionBank, tran)
                    Id = CLng(cmd.ExecuteScalar())
                End Using
            End If
            ' Val turns an empty or non-numeric DayCounter into 0, which asks for the next number
            ' of the day.
            Dim Day As Long = CLng(Val(DayCounter))
            If Day = 0 Then
                ' The day counter runs per D_Date string: if three documents already carry that
                ' date, with a highest counter of 3, the new one gets 4.
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(DayCounterSanad),0)+1 FROM ListsanadDouble WHERE D_Date=@D_Date", ConectionBank, tran)
                    cmd.Parameters.AddWithValue("@D_Date", Dat)
                    Day = CLng(cmd.ExecuteScalar())
                End Using
            End If

            ' IdUserAuto is written where the database has the column (Alter_ListsanadDouble_IdUserAuto).
            Dim HasUserAuto As Boolean
            Using cmd As New SqlCommand("SELECT CASE WHEN COL_LENGTH('ListsanadDouble','IdUserAuto') IS NULL THEN 0 ELSE 1 END", ConectionBank, tran)
                HasUserAuto = (CInt(cmd.ExecuteScalar()) = 1)
            End Using
            Using cmd As New SqlCommand("INSERT INTO ListsanadDouble(StatusOnBalanceSheet,IdManualSanad,Turning,IdUser,SubHeading,SanadDesc,D_Date,SanadState,IdRelation,Insert_type,DayCounterSanad,Active,SanadType,SanadTypeName,D_dateConvert" & If(HasUserAuto, ",IdUserAuto", "") & ") " &
                                        "VALUES(@StatusOnBalanceSheet,@IdManualSanad,@Turning,@IdUser,@SubHeading,@SanadDesc,@D_Date,@SanadState,@IdRelation,@Insert_type,@DayCounterSanad,@Active,@SanadType,@SanadTypeName,@D_dateConvert" & If(HasUserAuto, ",@IdUserAuto", "") & ")", ConectionBank, tran)
                ' Val makes these values numeric, so text that does not start with a number is
                ' stored as 0.
                cmd.Parameters.AddWithValue("@StatusOnBalanceSheet", CInt(Val(StatusOnBalanceSheet)))
                cmd.Parameters.AddWithValue("@IdManualSanad", Id)
                cmd.Parameters.AddWithValue("@Turning", DbValue(Turning))
                cmd.Parameters.AddWithValue("@IdUser", IdUser)
                cmd.Parameters.AddWithValue("@SubHeading", If(SubHeading, ""))
                cmd.Parameters.AddWithValue("@SanadDesc", If(SanadDesc Is Nothing OrElse SanadDesc Is DBNull.Value, "", CStr(SanadDesc)))
                cmd.Parameters.AddWithValue("@D_Date", Dat)
                cmd.Parameters.AddWithValue("@SanadState", CInt(Val(SanadState)))
                cmd.Parameters.AddWithValue("@IdRelation", CLng(Val(IdRelation)))
                cmd.Parameters.AddWithValue("@Insert_type", Insert_type)
                cmd.Parameters.AddWithValue("@DayCounterSanad", Day)
                cmd.Parameters.AddWithValue("@Active", Active)
                cmd.Parameters.AddWithValue("@SanadType", DbValue(SanadType))
                cmd.Parameters.AddWithValue("@SanadTypeName", If(SanadTypeName, ""))
                cmd.Parameters.AddWithValue("@D_dateConvert", DatConvert)
                ' This parameter is always added, but it is used only when HasUserAuto put
                ' IdUserAuto into the command text. An IdUserAuto of 0 stores the document's own
                ' IdUser.
                cmd.Parameters.AddWithValue("@IdUserAuto", If(IdUserAuto = 0, IdUser, IdUserAuto))
                cmd.ExecuteNonQuery()
            End Using

            Dim Article As Integer = 0
            For Each it As PublicFunction.ItemSanad In Items
                ' Articles with neither Bed nor Bes are skipped and not counted, so the numbering
                ' has no gaps: amounts in items 1 and 3 become articles 1 and 2.
                If it.Bed = 0 And it.Bes = 0 Then Continue For
                Article += 1
                ' With the floating coding the article's moein and tafsil are its floating codes.
                Dim FMoeinRef As Object = If(it.FloatMoeinRef, If(hasNewFloatingCoding, it.IdMoein, Nothing))
                Dim FMoeinName As Object = If(it.FloatMoeinName, If(hasNewFloatingCoding, it.MoeinName, Nothing))
                Dim FTafsilRef As Object = If(it.FloatTafsilRef, If(hasNewFloatingCoding, it.IdTafsil, Nothing))
                Dim FTafsilName As Object = If(it.FloatTafsilName, If(hasNewFloatingCoding, it.TafsilName, Nothing))
                Using cmd As New SqlCommand("INSERT INTO ItemSanadDouble(Article,Idmoein,moeinName,IdTafsil,TafsilName,Refrence,State,Bed,Bes,ArticleDesc,IdListSanad,FollowUpId,FollowUpDate,FloatMoeinName,FloatMoeinRef,FloatTafsilName,FloatTafsilRef) " &
                                            "VALUES(@Article,@Idmoein,@moeinName,@IdTafsil,@TafsilName,@Refrence,@State,@Bed,@Bes,@ArticleDesc,@IdListSanad,@FollowUpId,@FollowUpDate,@FloatMoeinName,@FloatMoeinRef,@FloatTafsilName,@FloatTafsilRef)", ConectionBank, tran)
                    cmd.Parameters.AddWithValue("@Article", Article)
                    cmd.Parameters.AddWithValue("@Idmoein", DbValue(it.IdMoein))
                    cmd.Parameters.AddWithValue("@moeinName", If(it.MoeinName, ""))
                    cmd.Parameters.AddWithValue("@IdTafsil", DbValue(it.IdTafsil))
                    cmd.Parameters.AddWithValue("@TafsilName", If(it.TafsilName, ""))
                    cmd.Parameters.AddWithValue("@Refrence", DbValue(it.Refrence))
                    ' When the item has no State, a positive Bed gives 0 and anything else gives
                    ' 1: Bed 500 gives 0, and Bed 0 with Bes 500 gives 1.
                    cmd.Parameters.AddWithValue("@State", If(DbValue(it.State) Is DBNull.Value, If(it.Bed > 0, 0, 1), it.State))
                    cmd.Parameters.AddWithValue("@Bed", it.Bed)
                    cmd.Parameters.AddWithValue("@Bes", it.Bes)
                    cmd.Parameters.AddWithValue("@ArticleDesc", If(it.ArticleDesc, ""))
                    ' Every article points at the header's number, the same value written to
                    ' IdManualSanad.
                    cmd.Parameters.AddWithValue("@IdListSanad", Id)
                    cmd.Parameters.AddWithValue("@FollowUpId", DbValue(it.FollowUpID))
                    cmd.Parameters.AddWithValue("@FollowUpDate", DbValue(it.FollowUpDate))
                    cmd.Parameters.AddWithValue("@FloatMoeinName", DbValue(FMoeinName))
                    cmd.Parameters.AddWithValue("@FloatMoeinRef", DbValue(FMoeinRef))
                    cmd.Parameters.AddWithValue("@FloatTafsilName", DbValue(FTafsilName))
                    cmd.Parameters.AddWithValue("@FloatTafsilRef", DbValue(FTafsilRef))
                    cmd.ExecuteNonQuery()
                End Using
            Next

            ' tran is Nothing when the caller's connection was already open, so nothing is
            ' committed here and the connection is left open for the caller.
            If tran IsNot Nothing Then tran.Commit()
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The number returned is the one that was used, which is IdManual itself when that was
            ' not 0.
            Return Id
        Catch ex As Exception
            ' The rollback sits in its own empty Try, so a failure there, for example on a broken
            ' connection, still lets the connection close and the original error be logged.
            Try
                If tran IsNot Nothing Then tran.Rollback()
            Catch
            End Try
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManualSanad", "SaveManualsanad")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Writes the effective cost (Feeffective) of factor lines: the keys of KalaEndFeList are the
    ''' line ids of TableName (KalaFactorSell or KalaFactorBackSell), the values their unit costs.
    ''' False when the table is another one or the update fails.
    ''' </summary>
    Public Function UpdateFeEffective(ByVal KalaEndFeList As Dictionary(Of Long, Double), ByVal TableName As String) As Boolean
        ' A missing or empty dictionary counts as success and does no database work.
        If KalaEndFeList Is Nothing OrElse KalaEndFeList.Count = 0 Then Return True
        Dim Table As String
        ' Only the two known tables are accepted because the name is joined into the SQL text, and
        ' UCase makes the match ignore case.
        Select Case UCase(TableName)
            Case "KALAFACTORSELL" : Table = "KalaFactorSell"
            Case "KALAFACTORBACKSELL" : Table = "KalaFactorBackSell"
            Case Else : Return False
        End Select
        Dim WasOpen As Boolean = (ConectionBank.State = ConnectionState.Open)
        Try
            If Not WasOpen Then ConectionBank.Open()
            ' Each line is a separate UPDATE outside any transaction, so if one throws, the
            ' updates already run stay written while the function returns False. An id with no
            ' matching line updates nothing and raises no error.
            For Each kv As KeyValuePair(Of Long, Double) In KalaEndFeList
                Using cmd As New SqlCommand("UPDATE " & Table & " SET Feeffective=@Fe WHERE Id=@Id", ConectionBank)
                    cmd.Parameters.AddWithValue("@Fe", kv.Value)
                    cmd.Parameters.AddWithValue("@Id", kv.Key)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManualSanad", "UpdateFeEffective")
            Return False
        End Try
    End Function

    ''' <summary>Adds ListsanadDouble.IdUserAuto (the user of the record an automatic document comes from) when missing.</summary>
    Public Sub Alter_ListsanadDouble_IdUserAuto()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The COL_LENGTH test makes the statement safe to repeat, since nothing changes once
            ' the column exists. SaveManualsanad checks the same column on every save, so
            ' documents saved before this runs simply leave it out.
            Using cmd As New SqlCommand("IF COL_LENGTH('ListsanadDouble','IdUserAuto') IS NULL ALTER TABLE ListsanadDouble ADD IdUserAuto bigint NULL", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManualSanad", "Alter_ListsanadDouble_IdUserAuto")
        End Try
    End Sub
End Module
