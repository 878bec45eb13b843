Imports System.Data.SqlClient
''' <summary>
''' Stock of a warehouse, batch and expiry checks, a person's balance, and the user's settings
''' the goods and list forms read.
''' </summary>
Partial Public Module PublicFunction
#Region "Stock"
    ''' <summary>
    ''' One stock movement: table, sign, warehouse column and join, as the stock lists count them
    ''' (FrmNewTranslateProduction.EndCostKalaAndCostIds, FrmMojodyMoneyKalaExp): opening stock, purchases of Stat 0,
    ''' sales returns and transfers in add; sales of Stat 3, purchase returns, damage and
    ''' transfers out take away.
    ''' </summary>
    Private ReadOnly StockMoves()() As String = {
        New String() {"1", "Define_PrimaryKala", "Count_Kol", "Count_joz", "IdAnbar", ""},
        New String() {"1", "KalaFactorBuy", "KalaFactorBuy.KolCount", "KalaFactorBuy.JozCount", "IdAnbar", " INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor AND KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0"},
        New String() {"1", "KalaFactorBackSell", "KalaFactorBackSell.KolCount", "KalaFactorBackSell.JozCount", "IdAnbar", " INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor AND KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1"},
        New String() {"-1", "KalaFactorSell", "KalaFactorSell.KolCount", "KalaFactorSell.JozCount", "IdAnbar", " INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor AND KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3"},
        New String() {"-1", "KalaFactorBackBuy", "KalaFactorBackBuy.KolCount", "KalaFactorBackBuy.JozCount", "IdAnbar", " INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor AND KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1"},
        New String() {"-1", "KalaFactorDamage", "KalaFactorDamage.KolCount", "KalaFactorDamage.JozCount", "IdAnbar", " INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor AND KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1"},
        New String() {"-1", "Tranlate_Anbar", "Kol", "Joz", "IdOneAnbar", ""},
        New String() {"1", "Tranlate_Anbar", "Kol", "Joz", "IdTwoAnbar", ""}}

    ''' <summary>
    ''' The movements of goods KalaExpr (a parameter or a column of the outer query) in the
    ''' warehouses that satisfy AnbarCondition ("= @IdAnbar", "IN (@W0,@W1)"), as rows KolCount,
    ''' JozCount to be summed; with Batch, only those of batch @Batch when it is not ''.
    ''' </summary>
    Friend Function StockMovesSql(ByVal KalaExpr As String, ByVal AnbarCondition As String, ByVal Batch As Boolean) As String
        Dim Parts As New List(Of String)
        For Each m As String() In StockMoves
            Parts.Add("SELECT " & m(0) & " * ISNULL(SUM(" & m(2) & "), 0) AS KolCount, " & m(0) & " * ISNULL(SUM(" & m(3) & "), 0) AS JozCount FROM " & m(1) & m(5) &
                      " WHERE " & m(1) & ".IdKala = " & KalaExpr & " AND " & m(1) & "." & m(4) & " " & AnbarCondition & If(Batch, " AND (@Batch = '' OR ISNULL(" & m(1) & ".Batch, '') = @Batch)", ""))
        Next
        Return String.Join(" UNION ALL ", Parts)
    End Function

    ''' <summary>
    ''' The stock (KOL count, JOZ count) of goods IdKala in warehouse IdAnbar, of batch Batch when
    ''' it is given, else of all batches.
    ''' </summary>
    Private Function GetStockKala(ByVal IdKala As Long, ByVal IdAnbar As Long, ByVal Batch As String) As Double()
        Dim Sql As String = "SELECT ROUND(ISNULL(SUM(KolCount), 0), 2), ROUND(ISNULL(SUM(JozCount), 0), 2) FROM (" & StockMovesSql("@IdKala", "= @IdAnbar", True) & ") AS AllCount"
        Dim r() As Double = {0, 0}
        Using cn As New SqlConnection(DataSource)
            Using cmd As New SqlCommand(Sql, cn)
                cmd.Parameters.AddWithValue("@IdKala", IdKala)
                cmd.Parameters.AddWithValue("@IdAnbar", IdAnbar)
                cmd.Parameters.AddWithValue("@Batch", If(Batch, "").Trim)
                cn.Open()
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    If rd.Read() Then
                        r(0) = If(rd.IsDBNull(0), 0, CDbl(rd(0)))
                        r(1) = If(rd.IsDBNull(1), 0, CDbl(rd(1)))
                    End If
                End Using
            End Using
        End Using
        Return r
    End Function

    ''' <summary>
    ''' True when warehouse IdAnbar holds Kol (KOL) and Joz (JOZ) units of goods IdKala, counting
    ''' back OldKol/OldJoz units the document being edited already took; False when it holds less
    ''' or the stock cannot be read.
    ''' </summary>
    Public Function AreYouNativeKalaAnbar(ByVal IdKala As Object, ByVal Kol As Object, ByVal Joz As Object, ByVal IdAnbar As Object, Optional ByVal OldKol As Object = 0, Optional ByVal OldJoz As Object = 0) As Boolean
        Return EnoughStock(IdKala, Kol, Joz, IdAnbar, "", OldKol, OldJoz, "AreYouNativeKalaAnbar")
    End Function

    ''' <summary>AreYouNativeKalaAnbar for one batch ("" for all batches).</summary>
    Public Function AreYouNativeKalaAnbarbatch(ByVal IdKala As Object, ByVal Kol As Object, ByVal Joz As Object, ByVal IdAnbar As Object, ByVal Batch As Object, Optional ByVal OldKol As Object = 0, Optional ByVal OldJoz As Object = 0) As Boolean
        Return EnoughStock(IdKala, Kol, Joz, IdAnbar, If(Batch Is Nothing OrElse Batch Is DBNull.Value, "", CStr(Batch)), OldKol, OldJoz, "AreYouNativeKalaAnbarbatch")
    End Function

    Private Function EnoughStock(ByVal IdKala As Object, ByVal Kol As Object, ByVal Joz As Object, ByVal IdAnbar As Object, ByVal Batch As String, ByVal OldKol As Object, ByVal OldJoz As Object, ByVal Caller As String) As Boolean
        Try
            Dim s() As Double = GetStockKala(CLng(Val(CStr(IdKala))), CLng(Val(CStr(IdAnbar))), Batch)
            Dim NeedKol As Double = Val(CStr(If(Kol, 0))) - Val(CStr(If(OldKol, 0)))
            Dim NeedJoz As Double = Val(CStr(If(Joz, 0))) - Val(CStr(If(OldJoz, 0)))
            ' Counts are kept to 2 decimals.
            If NeedKol > 0 AndAlso Math.Round(s(0) - NeedKol, 2) < 0 Then Return False
            If NeedJoz > 0 AndAlso Math.Round(s(1) - NeedJoz, 2) < 0 Then Return False
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", Caller)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when goods IdKala already carry batch Batch with another expiry date than ShamsiExp
    ''' (opening stock, purchases, sales returns, stock-taking). Rows of factor IdFactor of
    ''' kind TypeFactor (0 purchase) are left out, so that a line does not clash with itself.
    ''' </summary>
    Public Function checkBatchAndExp(ByVal IdKala As Object, ByVal Batch As Object, ByVal ShamsiExp As Object, ByVal MiladiExp As Object, Optional ByVal IdFactor As Object = 0, Optional ByVal TypeFactor As Object = 0, Optional ByVal IdRow As Object = 0) As Boolean
        Try
            Dim b As String = If(Batch Is Nothing OrElse Batch Is DBNull.Value, "", CStr(Batch).Trim)
            Dim e As String = If(ShamsiExp Is Nothing OrElse ShamsiExp Is DBNull.Value, "", CStr(ShamsiExp).Trim)
            If b = "" Or e = "" Then Return False
            Dim o As Object = Scalar("SELECT COUNT(*) FROM (" &
                                     "SELECT ShamsiExp FROM Define_PrimaryKala WHERE IdKala=@IdKala AND ISNULL(Batch,'')=@Batch " &
                                     "UNION ALL SELECT ShamsiExp FROM KalaFactorBuy WHERE IdKala=@IdKala AND ISNULL(Batch,'')=@Batch AND NOT (@TypeFactor=0 AND IdFactor=@IdFactor AND @IdFactor>0) " &
                                     "UNION ALL SELECT ShamsiExp FROM KalaFactorBackSell WHERE IdKala=@IdKala AND ISNULL(Batch,'')=@Batch AND NOT (@TypeFactor=4 AND IdFactor=@IdFactor AND @IdFactor>0)" &
                                     ") AS d WHERE ISNULL(ShamsiExp,'')<>'' AND ShamsiExp<>@ShamsiExp",
                                     "@IdKala", CLng(Val(CStr(IdKala))), "@Batch", b, "@ShamsiExp", e, "@IdFactor", CLng(Val(CStr(If(IdFactor, 0)))), "@TypeFactor", CInt(Val(CStr(If(TypeFactor, 0)))))
            Return o IsNot Nothing AndAlso o IsNot DBNull.Value AndAlso CInt(o) > 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "checkBatchAndExp")
            Return False
        End Try
    End Function
#End Region

#Region "People"
    ''' <summary>
    ''' The balance of person IdPeople (debit positive): the opening amount of Define_People, plus
    ''' the debits less the credits of Moein_People. With IdSanad the ledger rows are those before
    ''' IdSanad (Befor True) or up to IdSanad (Befor False); without it all rows, and under
    ''' Double_State the person's manual documents too.
    ''' </summary>
    Public Function GetMoeinPeople(ByVal IdPeople As Long, Optional ByVal IdSanad As Long = 0, Optional ByVal Befor As Boolean = True) As Double
        Try
            Dim Limit As String = ""
            If IdSanad > 0 Then Limit = If(Befor, " AND Id < @IdSanad", " AND Id <= @IdSanad")
            Dim Sql As String = "SELECT ISNULL((SELECT CASE [State] WHEN N'بستانکار' THEN Allmoney * (-1) WHEN N'بدهکار' THEN Allmoney ELSE 0 END FROM Define_People WHERE Id=@IdPeople),0)" &
                                " + (SELECT ISNULL(SUM(CASE WHEN T=0 THEN Mon ELSE -Mon END),0) FROM Moein_People WHERE IDPeople=@IdPeople" & Limit & ")"
            If Double_State = 1 And IdSanad = 0 Then
                Sql &= " + ISNULL((SELECT SUM(Bed)-SUM(Bes) FROM ItemSanadDouble INNER JOIN ListsanadDouble ON ListsanadDouble.IdManualSanad=ItemSanadDouble.IdListSanad" &
                       " WHERE SanadState>=1 AND StatusOnBalanceSheet<>0 AND IdListSanad>0 AND Active=1 AND Insert_type=0 AND Refrence=(SELECT Refrence FROM Define_People WHERE Id=@IdPeople)),0)"
            End If
            Dim o As Object = Scalar("SELECT " & Sql, "@IdPeople", IdPeople, "@IdSanad", IdSanad)
            Return If(o Is Nothing OrElse o Is DBNull.Value, 0, CDbl(o))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "GetMoeinPeople")
            Return 0
        End Try
    End Function
#End Region

#Region "Coding"
    ''' <summary>The name of account code Refrence (Define_Coding), or "" when there is none.</summary>
    Public Function GetRefName(ByVal Refrence As Object) As String
        Try
            Dim o As Object = Scalar("SELECT TOP 1 Nam FROM Define_Coding WHERE Refrence=@Refrence", "@Refrence", Refrence)
            Return If(o Is Nothing OrElse o Is DBNull.Value, "", CStr(o))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "GetRefName")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The floating tafsil codes used under the moein chosen in CmbMoein (articles whose
    ''' FloatMoeinRef is that moein's code), as Id FloatingCoding and Nam TafsilName.
    ''' </summary>
    Public Sub Get_Tafsil_S_Floating(ByVal CmbTafsil As ComboBox, ByVal CmbMoein As ComboBox, ByVal CmbKol As ComboBox, ByVal CmbGroup As ComboBox)
        FillCodingCombo(CmbTafsil, "SELECT DISTINCT Define_FloatingCoding.FloatingCoding AS Id ,Define_FloatingCoding.TafsilName AS Nam FROM Define_FloatingCoding " &
                        "INNER JOIN ItemSanadDouble ON ItemSanadDouble.FloatTafsilRef = Define_FloatingCoding.FloatingCoding " &
                        "INNER JOIN Define_Coding ON Define_Coding.Refrence = ItemSanadDouble.FloatMoeinRef " &
                        "WHERE Define_Coding.Idgroup = @Idgroup AND Define_Coding.idKol = @idKol AND Define_Coding.Idmoein = @Idmoein AND Define_Coding.IdTafsil = 0 ORDER BY Id",
                        "@Idgroup", CodeOf(CmbGroup), "@idKol", CodeOf(CmbKol), "@Idmoein", CodeOf(CmbMoein))
    End Sub
#End Region

#Region "User settings"
    ''' <summary>
    ''' The user's value of SettingProgram column Column, or Nothing when the database has no
    ''' such column or the user no row. Column is one of the names below, never user text.
    ''' </summary>
    Private Function UserSetting(ByVal Column As String) As Object
        Try
            Dim o As Object = Scalar("IF COL_LENGTH('SettingProgram', @Col) IS NULL SELECT NULL ELSE SELECT TOP 1 [" & Column & "] FROM SettingProgram WHERE IdUser=@IdUser", "@Col", Column, "@IdUser", Id_User)
            If o Is DBNull.Value Then Return Nothing
            Return o
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads MAnbar, whether the user may take out more goods than a warehouse holds (after a
    ''' warning), from SettingProgram.MAnbar; without it the stock limit holds.
    ''' </summary>
    Public Sub LimitMojody()
        Dim o As Object = UserSetting("MAnbar")
        MAnbar = (o IsNot Nothing AndAlso CBool(o))
    End Sub

    ''' <summary>True when the user enters factors with the barcode reader (SettingProgram.SetBarcode).</summary>
    Public Function GetSetBarcode() As Boolean
        Dim o As Object = UserSetting("SetBarcode")
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    ''' <summary>
    ''' The user's default search mode of the lists ("0" name starts with the text, "1" contains
    ''' it) for lists of kind Kind ("ALL" for every list): the KalaListSetting row of FrmName Kind
    ''' and ObjType 'DefaultSearch'. "" when none is saved, and the list keeps its own default.
    ''' </summary>
    Public Function GetDefault(ByVal Kind As String) As String
        Try
            Dim o As Object = Scalar("IF OBJECT_ID(N'dbo.KalaListSetting', N'U') IS NULL SELECT NULL ELSE SELECT TOP 1 ObjValue FROM KalaListSetting WHERE IdUser=@IdUser AND FrmName=@FrmName AND ObjType=N'DefaultSearch'",
                                     "@IdUser", Id_User, "@FrmName", If(Kind, ""))
            Return If(o Is Nothing OrElse o Is DBNull.Value, "", CStr(o))
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region
End Module
