' Pushes two kinds of local catalog changes to a remote store through the
' BOL.StoreObjectProperties sync calls, then writes the outcome back to the local SQL database.
' DeleteAtr gathers attributes flagged for deletion, sends them as one batch and passes the reply
' to DeleteLocalAtr, which removes the confirmed attributes and their values. InsertTag sorts tags
' into create, update and delete, sends one batch, and hands the reply to InsertLocalTag.
' InsertLocalTag records new remote ids, clears update flags and drops finished sync rows. Both
' local writers use the shared PublicFunction.ConectionBank connection, opening it when needed and
' closing it afterwards.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FrmStoreProductSync
    Inherits System.Windows.Forms.Form

#Region "Atr"
    Private Async Function DeleteAtr() As Task(Of Boolean)
        Try
            ' > Attributes marked for deletion
            Dim Status As DataTable = New DataTable
            ' Only attributes that already have a remote id (IdWp) and carry DeleteStat = 1 are
            ' picked; a NULL DeleteStat counts as 0.
            Using da As SqlDataAdapter = New SqlDataAdapter("Select * FROM StoreDefineAttribute Where IdWp IS Not NULL And isnull(DeleteStat,0) = 1", PublicFunction.DataSource)
                da.Fill(Status)
            End Using
            ' With nothing to delete, the method reports success without calling the remote
            ' service.
            If Status.Rows.Count = 0 Then Return True

            Dim ErrorCount As Integer = 0

            Dim send As BOL.StoreObjectProperties.ProductAttributePropertiesBatch = New BOL.StoreObjectProperties.ProductAttributePropertiesBatch

            ' > Delete List
            Dim _DeleteList As List(Of Integer) = New List(Of Integer)
            For Each row As DataRow In Status.Rows
                _DeleteList.Add(CInt(row("IdWp")))
            Next
            send.delete = _DeleteList

            ' The loop ends on the first non-Nothing result; otherwise it resends the same batch.
            Do While True
                Dim result As BOL.StoreObjectProperties.ProductAttributePropertiesBatchResult = Await BOL.StoreObjectProperties.SyncAtr(send)
                If result IsNot Nothing Then

                    ' If applying the reply locally fails, the method returns False even though
                    ' the remote side has already processed the batch.
                    If Not Await DeleteLocalAtr(send, result) Then Return False
                    ErrorCount = 0
                    Application.DoEvents()
                    Exit Do

                Else
                    ' A Nothing result counts as a failed call. The first one raises ErrorCount to
                    ' 1 and retries, and the second returns False, so there are at most two
                    ' attempts.
                    If ErrorCount < 1 Then
                        ErrorCount += 1
                    Else
                        Return False
                    End If
                End If
            Loop

            Return True

        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "InsertAtr")
            Return False
        End Try
    End Function

    Private Async Function DeleteLocalAtr(ByVal BeforeSend As BOL.StoreObjectProperties.ProductAttributePropertiesBatch, AfterSending As BOL.StoreObjectProperties.ProductAttributePropertiesBatchResult) As Task(Of Boolean)
        Try

            Dim _list As String = ""

            ' > Delete
            If AfterSending.delete IsNot Nothing Then
                ' Only entries with a positive returned id count as confirmed. For returned ids 5,
                ' 0 and 9 the text becomes ",5,9", and trimming the leading comma gives "5,9".
                For i As Integer = 0 To AfterSending.delete.Count - 1
                    If AfterSending.delete(i).id > 0 Then
                        _list &= "," & AfterSending.delete(i).id
                    End If
                Next
            End If

            If _list <> "" Then
                ' > Remove First ,
                _list = _list.Remove(0, 1)
            Else
                ' When the reply confirms nothing, the database is left untouched.
                Return True
            End If

            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()

            ' Values go first because their subquery finds attributes in StoreDefineAttribute by
            ' IdWp. Deleting the attributes first would make that subquery match nothing and leave
            ' the value rows behind.
            Using cmd_Value As SqlCommand = New SqlCommand("Delete StoreDefineAttributeV Where IdAttribute in (Select Id From StoreDefineAttribute where IdWp in(" & _list & "))", PublicFunction.ConectionBank)
                cmd_Value.ExecuteNonQuery()
            End Using

            Using cmd As SqlCommand = New SqlCommand("Delete StoreDefineAttribute Where IdWp in (" & _list & ")", PublicFunction.ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            Return True

        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "DeleteLocalAtr")
            ' Closing here keeps a failed statement from leaving the shared connection open for
            ' later callers.
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            Return False
        End Try
    End Function
#End Region

#Region "Tag"
    Private Async Function InsertTag() As Task(Of Boolean)
        Try
            ' > New, changed and removed tags
            Dim Status As DataTable = New DataTable
            ' Stat 1 selects named tags with no synced remote id yet. Stat 2 selects synced tags
            ' flagged with UpdateStat = 1, using their remote IdWpTag. Stat 3 selects sync rows
            ' whose local tag is gone (IdTag NULL) but which still have a remote id.
            Using da As SqlDataAdapter = New SqlDataAdapter("SELECT Stat = 1 ,Id ,TagName ,TagDesc = isnull(TagDesc, '') FROM DefineCatalogTag WHERE Id NOT IN ( SELECT IdTag FROM StoreTagSync WHERE [IdWpTag] IS NOT NULL AND IdTag IS NOT NULL ) And TagName <> '' UNION ALL SELECT Stat = 2 ,StoreTagSync.IdWpTag AS Id ,TagName ,TagDesc = isnull(TagDesc, '') FROM DefineCatalogTag INNER JOIN StoreTagSync ON StoreTagSync.IdTag = DefineCatalogTag.Id WHERE DefineCatalogTag.Id IN ( SELECT IdTag FROM StoreTagSync WHERE [IdWpTag] IS NOT NULL AND IdTag IS NOT NULL AND isnull(UpdateStat, 0) = 1 ) And TagName <> '' UNION ALL SELECT Stat = 3 ,IdWpTag AS Id ,TagName = '' ,TagDesc = '' FROM StoreTagSync WHERE IdTag IS NULL AND [IdWpTag] IS NOT NULL", PublicFunction.DataSource)
                da.Fill(Status)
            End Using
            ' With no pending tag changes, the method succeeds without a remote call.
            If Status.Rows.Count = 0 Then Return True

            Dim ErrorCount As Integer = 0

            Dim _Local_Create_Item As BOL.StoreObjectProperties.ProductTagPropertiesCreate = New BOL.StoreObjectProperties.ProductTagPropertiesCreate
            Dim _Local_Update_Item As BOL.StoreObjectProperties.ProductTagPropertiesUpdate = New BOL.StoreObjectProperties.ProductTagPropertiesUpdate

            ' > Create List
            Dim _CreateList As List(Of BOL.StoreObjectProperties.ProductTagPropertiesCreate) = New List(Of BOL.StoreObjectProperties.ProductTagPropertiesCreate)
            ' > Update List
            Dim _UpdateList As List(Of BOL.StoreObjectProperties.ProductTagPropertiesUpdate) = New List(Of BOL.StoreObjectProperties.ProductTagPropertiesUpdate)
            ' > Delete List
            Dim _DeleteList As List(Of Integer) = New List(Of Integer)

            Dim send As BOL.StoreObjectProperties.ProductTagPropertiesBatch = New BOL.StoreObjectProperties.ProductTagPropertiesBatch
            For Each row As DataRow In Status.Rows
                ' The meaning of Id depends on Stat: Stat 1 rows carry the local tag Id, while
                ' Stat 2 and 3 rows carry the remote IdWpTag.
                If row("Stat") = 1 Then
                    _Local_Create_Item = New BOL.StoreObjectProperties.ProductTagPropertiesCreate

                    _Local_Create_Item.id = row("Id")
                    _Local_Create_Item.name = row("TagName")
                    _Local_Create_Item.description = row("TagDesc")

                    _CreateList.Add(_Local_Create_Item)

                ElseIf row("Stat") = 2 Then
                    _Local_Update_Item = New BOL.StoreObjectProperties.ProductTagPropertiesUpdate

                    _Local_Update_Item.id = row("Id")
                    _Local_Update_Item.name = row("TagName")
                    _Local_Update_Item.description = row("TagDesc")

                    _UpdateList.Add(_Local_Update_Item)
                ElseIf row("Stat") = 3 Then
                    _DeleteList.Add(row("Id"))
                End If
            Next

            ' All three lists go into the one batch, including any that are empty.
            send.create = _CreateList
            send.update = _UpdateList
            send.delete = _DeleteList

            Do While True
                Dim result As BOL.StoreObjectProperties.ProductTagPropertiesBatchResult = Await BOL.StoreObjectProperties.SyncTag(send)
                If result IsNot Nothing Then

                    If Not Await InsertLocalTag(send, result) Then Return False
                    ErrorCount = 0
                    Application.DoEvents()
                    Exit Do

                Else
                    ' As in DeleteAtr, one Nothing result allows a single resend, and a second one
                    ' returns False.
                    If ErrorCount < 1 Then
                        ErrorCount += 1
                    Else
                        Return False
                    End If
                End If
            Loop

            Return True

        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "InsertTag")
            Return False
        End Try
    End Function

    Private Async Function InsertLocalTag(ByVal BeforeSend As BOL.StoreObjectProperties.ProductTagPropertiesBatch, AfterSending As BOL.StoreObjectProperties.ProductTagPropertiesBatchResult) As Task(Of Boolean)
        Try
            Dim _CreateList As String = ""
            ' > Create
            If AfterSending.create IsNot Nothing Then
                For i As Integer = 0 To AfterSending.create.Count - 1
                    If AfterSending.create(i).id > 0 Then
                        ' Results are paired with the sent items by position, so this relies on
                        ' the reply keeping the order of send.create. For example, local tag 7
                        ' returned as remote id 42 gives "(7,42,0)", which links the two with
                        ' UpdateStat cleared.
                        _CreateList &= ",(" & BeforeSend.create(i).id & "," & AfterSending.create(i).id & ",0)"
                    End If
                Next
            End If

            Dim _UpdateList As String = ""
            ' > Update
            If AfterSending.update IsNot Nothing Then
                For i As Integer = 0 To AfterSending.update.Count - 1
                    ' An id of zero or less is treated as not done, and that row is skipped.
                    If AfterSending.update(i).id > 0 Then
                        _UpdateList &= "," & AfterSending.update(i).id
                    End If
                Next
            End If

            Dim _DeleteList As String = ""
            ' > Delete
            If AfterSending.delete IsNot Nothing Then
                For i As Integer = 0 To AfterSending.delete.Count - 1
                    If AfterSending.delete(i).id > 0 Then
                        _DeleteList &= "," & AfterSending.delete(i).id
                    End If
                Next
            End If

            If _CreateList <> "" Then
                ' > Remove First ,
                _CreateList = "insert into StoreTagSync (IdTag,IdWpTag,UpdateStat) values " & _CreateList.Remove(0, 1) & ";"
            End If

            ' Resetting UpdateStat for confirmed updates keeps those tags out of the Stat 2 set on
            ' the next run.
            If _UpdateList <> "" Then
                ' > Remove First ,
                _UpdateList = "Update StoreTagSync Set UpdateStat = 0 Where IdWpTag in (" & _UpdateList.Remove(0, 1) & ");"
            End If

            ' Removing sync rows whose remote tag was deleted keeps them out of the Stat 3 set on
            ' the next run.
            If _DeleteList <> "" Then
                ' > Remove First ,
                _DeleteList = "Delete StoreTagSync Where IdWpTag in (" & _DeleteList.Remove(0, 1) & ");"
            End If

            ' If none of the three parts confirmed anything, no connection is opened at all.
            If _CreateList <> "" Or _UpdateList <> "" Or _DeleteList <> "" Then
                If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()

                ' Only the non-empty statements are joined into one command, in insert, update,
                ' delete order, and each ends in a semicolon.
                Using cmd As SqlCommand = New SqlCommand(_CreateList & _UpdateList & _DeleteList, PublicFunction.ConectionBank)
                    cmd.ExecuteNonQuery()
                End Using

                If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            End If

            Return True

        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreProductSync", "InsertLocalTag")
            ' The shared connection is closed on failure too, so the next caller finds it in a
            ' known state.
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            Return False
        End Try
    End Function
#End Region

End Class
