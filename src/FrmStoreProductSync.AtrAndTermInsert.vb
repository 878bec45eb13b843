' Pushes local store attributes and their terms to a remote store in batches, then writes the
' returned remote ids back into the local tables. InsertAtr reads attributes that have no IdWp
' yet, sends them through SyncAtr and passes the sent list and the reply to InsertLocalAtr, which
' pairs them by position. InsertAtr_Term does the same for attribute values and unit rows, one
' batch per parent remote attribute id, and InsertLocalAtr_term either updates value rows or
' inserts new ones for units. Reads use their own adapter on PublicFunction.DataSource, while
' write-backs open and close the shared PublicFunction.ConectionBank. Values are picked up only
' once their parent attribute has an IdWp, so running InsertAtr first lets new attributes' values
' go out in the same pass.
Imports System.Data.SqlClient
Imports CYVOVO.BOL.StoreObjectProperties

Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form


    Private Async Function InsertAtr() As Task(Of Boolean)
        Try

            Dim DtAtr As New DataTable
            ' Only attributes not yet synced (IdWp NULL) and not marked deleted are read; an empty
            ' result counts as success.
            Using DaAtr As New SqlDataAdapter("Select * FROM StoreDefineAttribute Where IdWp IS NULL And isnull(DeleteStat,0) = 0", PublicFunction.DataSource)
                DaAtr.Fill(DtAtr)
            End Using
            If DtAtr.Rows.Count = 0 Then Return True

            Dim TryCount As Integer = 0
            Dim productProperties As New ProductAttributeProperties
            Dim productPropertiesList As New List(Of ProductAttributeProperties)
            Dim Tmp As New ProductAttributePropertiesBatch
            ' The same list object is kept so the write-back can match each reply entry to the
            ' local row it came from by index.
            For Each itemrow As DataRow In DtAtr.Rows
                productProperties = New ProductAttributeProperties
                productProperties.id = itemrow("Id")
                productProperties.name = itemrow("Name").ToString
                productPropertiesList.Add(productProperties)
            Next
            Tmp.create = productPropertiesList
' A Nothing reply repeats the call once; a second Nothing returns False, and a failed write-back
' also returns False.
Goto1:
            Dim ReturnInfo As ProductAttributePropertiesBatchResult = Await SyncAtr(Tmp)
            If ReturnInfo IsNot Nothing Then
                If Not (Await InsertLocalAtr(productPropertiesList, ReturnInfo.create)) Then Return False
                TryCount = 0
                Application.DoEvents()
            Else
                If TryCount < 1 Then
                    TryCount += 1
                    GoTo Goto1
                Else
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            ' Any exception is logged through GetError and reported to the caller as False.
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertAtr")
            Return False
        End Try

    End Function

    Private Async Function InsertLocalAtr(BeforeSend As List(Of ProductAttributeProperties), AfterSending As List(Of ProductAttributeProperties)) As Task(Of Boolean)
        Try
            Dim StrSql As String = ""
            ' Reply entries are paired with sent entries by position, so AfterSending(i) must
            ' belong to BeforeSend(i) and AfterSending may not be longer; entries with id 0 or
            ' less are skipped. Example: reply ids 15, 0, 22 for local ids 3, 4, 5 give two
            ' updates, for rows 3 and 5.
            For i As Integer = 0 To AfterSending.Count - 1
                If AfterSending(i).id > 0 Then StrSql = StrSql & "; Update StoreDefineAttribute Set IdWp=" & AfterSending(i).id & " Where Id=" & BeforeSend(i).id
            Next
            If StrSql <> "" Then
                ' Removes the leading semicolon so the batch starts with the first Update.
                StrSql = StrSql.Remove(0, 1)
            Else
                ' Nothing was accepted, so the connection is left untouched.
                Return True
            End If
            ' The shared connection is opened only if closed and is closed again here and in the
            ' Catch.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Using Cmd As New SqlCommand(StrSql, PublicFunction.ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            Return True
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertLocalAtr")
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            Return False
        End Try

    End Function

    Private Async Function InsertAtr_Term() As Task(Of Boolean)
        Try

            Dim DtAtr As New DataTable
            ' The first part selects values whose parent attribute is synced but the value is not,
            ' with IdS 0. The second part, only when DefineVahed1 or DefineVahed2 is 1, adds each
            ' Define_vahed row not yet stored as a synced value, attached to the first attribute
            ' with Show = 0 and carrying that attribute's Id in IdS.
            Using DaAtr As New SqlDataAdapter("SELECT StoreDefineAttributeV.Id ,StoreDefineAttributeV.[Name] ,StoreDefineAttribute.IdWp AS idWpAtr ,IdS = 0 FROM StoreDefineAttributeV INNER JOIN StoreDefineAttribute ON StoreDefineAttributeV.IdAttribute = StoreDefineAttribute.Id WHERE StoreDefineAttribute.IdWp IS NOT NULL AND StoreDefineAttributeV.IdWp IS NULL AND isnull(StoreDefineAttribute.DeleteStat, 0) = 0 AND isnull(StoreDefineAttributeV.DeleteStat, 0) = 0 " &
            "And StoreDefineAttributeV.[Name] <> '' UNION ALL SELECT AllData.Id ,AllData.Nam ,StoreDefineAttribute.IdWp ,idS FROM ( SELECT Id ,Nam ,idS = ( SELECT TOP 1 Id FROM StoreDefineAttribute WHERE Show = 0 ) FROM Define_vahed ) AS AllData INNER JOIN StoreDefineAttribute ON StoreDefineAttribute.Id = idS WHERE StoreDefineAttribute.IdWp IS NOT NULL And ((Select Top 1 isnull(DefineVahed1,0) From StoreSetting) = 1 Or (Select Top 1 isnull(DefineVahed2,0) From StoreSetting)=1) And AllData.Nam <> '' And  AllData.Id not in (Select isnull(IdVahed,0) From StoreDefineAttributeV where IdWp is not null)", PublicFunction.DataSource)
                DaAtr.Fill(DtAtr)
            End Using
            If DtAtr.Rows.Count = 0 Then Return True

            Dim TryCount As Integer = 0
            Dim productProperties As New ProductAttributeTermProperties
            Dim productPropertiesList As New List(Of ProductAttributeTermProperties)
            Dim Tmp As New ProductAttributeTermPropertiesBatch
            ' One batch is sent per parent remote attribute id.
            For Each itemrow As IGrouping(Of Long, DataRow) In DtAtr.AsEnumerable().GroupBy(Function(x) x.Field(Of Long)("idWpAtr"))
                productPropertiesList = New List(Of ProductAttributeTermProperties)
                TryCount = 0
                ' The view filter limits DefaultView to rows of the current parent; the inner loop
                ' reads that view rather than the group itself.
                DtAtr.DefaultView.RowFilter = " idWpAtr = " & itemrow.First().Field(Of Long)("idWpAtr")

                For Each MydrView As DataRowView In DtAtr.DefaultView
                    productProperties = New ProductAttributeTermProperties
                    ' A value row sends its own Id; a unit row sends the parent attribute Id and
                    ' keeps the unit Id in IdVahed so the write-back can insert a new value row.
                    If MydrView("IdS") = 0 Then
                        productProperties.id = MydrView("Id")
                        productProperties.IdVahed = 0
                        productProperties.IsVahed = False
                    Else
                        productProperties.id = MydrView("IdS").ToString
                        productProperties.IdVahed = MydrView("Id")
                        productProperties.IsVahed = True
                    End If
                    productProperties.name = MydrView("Name").ToString
                    productProperties.description = ""
                    productPropertiesList.Add(productProperties)
                Next


                Tmp = New ProductAttributeTermPropertiesBatch
                Tmp.create = productPropertiesList
' Each group gets one retry; if that also returns Nothing the group is skipped and the method
' still ends with True, while a failed write-back returns False at once.
Goto1:
                Dim ReturnInfo As ProductAttributeTermPropertiesBatch = Await SyncAtr_Term(itemrow.First().Field(Of Long)("idWpAtr"), Tmp)
                If ReturnInfo IsNot Nothing Then
                    If Not (Await InsertLocalAtr_term(productPropertiesList, ReturnInfo.create)) Then Return False
                    TryCount = 0
                    Application.DoEvents()
                Else
                    If TryCount < 1 Then
                        TryCount += 1
                        GoTo Goto1
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertAtr_Term")
            Return False
        End Try

    End Function

    Private Async Function InsertLocalAtr_term(BeforeSend As List(Of ProductAttributeTermProperties), AfterSending As List(Of ProductAttributeTermProperties)) As Task(Of Boolean)
        Try
            Dim StrSql As String = ""
            Dim StrSqlInsert As String = ""
            Dim OrderNo As Integer = 0
            ' OrderNo numbers only the inserted unit rows of this call, starting at 0.
            For i As Integer = 0 To AfterSending.Count - 1
                If AfterSending(i).id > 0 Then
                    If BeforeSend(i).IsVahed Then
                        ' Example: a unit named Box sent with attribute id 7 and IdVahed 2,
                        ' returned with id 40 as the first unit, adds ",(N'Box',7,40,0,0,2)";
                        ' quotes in the name are doubled.
                        StrSqlInsert = StrSqlInsert & ",(N'" & Replace(AfterSending(i).name, "'", "''") & "'," & BeforeSend(i).id & "," & AfterSending(i).id & "," & OrderNo & ",0," & BeforeSend(i).IdVahed & ")"
                        OrderNo += 1
                    Else
                        StrSql = StrSql & "; Update StoreDefineAttributeV Set IdWp=" & AfterSending(i).id & " Where Id=" & BeforeSend(i).id
                    End If
                End If
            Next
            ' Updates run first as one command, then all unit rows go in a single multi-row
            ' insert; each part is skipped when empty.
            If StrSql <> "" Then
                If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
                Using Cmd As New SqlCommand(StrSql.Remove(0, 1), PublicFunction.ConectionBank)
                    Cmd.ExecuteNonQuery()
                End Using
                If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            End If
            If StrSqlInsert <> "" Then
                If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
                Using CmdInsert As New SqlCommand("insert into StoreDefineAttributeV([name],IdAttribute,[IdWp],[Order],DeleteStat,IdVahed) Values" & StrSqlInsert.Remove(0, 1), PublicFunction.ConectionBank)
                    CmdInsert.ExecuteNonQuery()
                End Using
                If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreProductSync", "InsertLocalAtr_term")
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            Return False
        End Try

    End Function

End Class
