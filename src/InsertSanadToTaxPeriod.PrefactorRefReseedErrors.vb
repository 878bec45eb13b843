' Supports moving documents into a new tax period over the shared connection
' PublicFunction.NewConectionBankToTax, which each database method opens if needed and closes
' after both success and failure. One method copies a factor's prefactor link onto its copy in the
' new period, translating the old id through the old database's TransferListToTaxPeriod mapping.
' Another resets a table's identity seed to its current highest key, and a third turns raw error
' text and a section name into a user-facing message. The database methods return False instead of
' throwing, so callers must check the result.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' TypeSanad selects the mapping type and prefactor column: 7 gives type 3 with IdFactorSell,
    ''' 27 gives 0 with IdFactorBuy, and 28 gives 4 with IdFacBackSell. Any other value leaves
    ''' FieldNamePreFactor empty, so the built SQL fails and the function returns False.
    ''' </summary>
    Private Function Update_Ref_Prefactor(ByVal PrimIdfactor As Long, ByVal IdNewFactor As Long, ByVal OldDbname As String, TypeSanad As String, TableName As String) As Boolean
        Dim IdNewPrefactor As Long = 0
        Dim TypeSanadSell As Long = 0
        Dim FieldNamePreFactor As String = ""
        Try
            If TypeSanad = 7 Then
                TypeSanadSell = 3
                FieldNamePreFactor = "IdFactorSell"
            ElseIf TypeSanad = 27 Then
                TypeSanadSell = 0
                FieldNamePreFactor = "IdFactorBuy"
            ElseIf TypeSanad = 28 Then
                TypeSanadSell = 4
                FieldNamePreFactor = "IdFacBackSell"
            End If
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then PublicFunction.NewConectionBankToTax.Open()
            ' The batch reads the prefactor id on the confirmed old factor PrimIdfactor, or 0 if
            ' that factor is absent or unconfirmed. It looks up that id's new-period id and
            ' updates factor IdNewFactor. Example: old factor 15 has IdFactorSell=40 and a type-3
            ' mapping row gives 40→112, so the new factor gets IdFactorSell=112 and
            ' ConfirmState=1. With no mapping or a mapping of 0, both fields are set to null.
            Using cmd1 As New SqlCommand(
                                            "DECLARE @NewId INT; select @NewId=IdInNewperiod from " & OldDbname & ".dbo.TransferListToTaxPeriod " &
                                            " where TypeSanad= " & TypeSanadSell & " and IdInCurrentPeriod=isnull((SELECT  " & FieldNamePreFactor & " FROM " & OldDbname & ".dbo." & TableName &
                                            " WHERE  ConfirmState=1  and " &
                                            " IdFactor = " & PrimIdfactor & "),0)" &
                                            " IF ( @NewId IS  NULL or @NewId =0 )" &
                                            " BEGIN update  " & TableName & " set ConfirmState=null  , " & FieldNamePreFactor & "=null  " &
                                            " where Idfactor=" & IdNewFactor &
                                            " END" &
                                             " else BEGIN update  " & TableName & " set ConfirmState=1  , " & FieldNamePreFactor & "=@NewId  " &
                                            " where Idfactor=" & IdNewFactor & " END" _
                                    , PublicFunction.NewConectionBankToTax)
                ' A timeout of 0 lets the batch run without a time limit.
                cmd1.CommandTimeout = 0
                cmd1.ExecuteNonQuery()
            End Using
            ' Closing here returns the shared connection to the closed state that the other
            ' methods open from.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Update_Ref_Prefactor = True
        Catch ex As Exception
            ' Any exception, including a failed open, is absorbed into a False result and its
            ' details are not kept.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Update_Ref_Prefactor = False
        End Try
    End Function
    ''' <summary>
    ''' Resets the identity seed of ListName in the new-period database so that rows inserted later
    ''' get keys after the highest existing key.
    ''' </summary>
    Private Function RESEED_ListSanad(ByVal StateSanad As Long, ByVal ListName As String) As Boolean
        Try
            Dim DbnameNew As String = ""
            ' The database name is taken from the second ';'-separated part of the connection
            ' string, minus its first 16 characters. This relies on that part being a 16-character
            ' key plus value; for example, "Initial Catalog=" is exactly 16 characters.
            Dim tempstr As String = PublicFunction.NewConectionBankToTax.ConnectionString.ToString()
            Dim tempArray As String() = tempstr.Split(";"c)
            DbnameNew = tempArray(1)
            DbnameNew = DbnameNew.Substring(16)
            Dim FieldName As String = "IdFactor"
            ' The key column is IdFactor for StateSanad up to 8 and for 27, 28 and 29, and Id for
            ' every other value above 8. For example, 12 uses Id and 27 uses IdFactor.
            If StateSanad > 8 And StateSanad <> 27 And StateSanad <> 28 And StateSanad <> 29 Then
                FieldName = "Id"
            End If
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then PublicFunction.NewConectionBankToTax.Open()
            ' The seed is the current maximum key, or 1 when the table has no rows. For a table
            ' that holds rows, RESEED to a maximum of 250 makes the next identity 251 with an
            ' increment of 1.
            Using cmd1 As New SqlCommand("declare @x bigint set @x=(select isnull(max(" & FieldName & "),1) from " & ListName & ") DBCC CHECKIDENT ('[" & DbnameNew & "].[dbo].[" & ListName & "]', RESEED,@x )", PublicFunction.NewConectionBankToTax)
                cmd1.CommandTimeout = 0
                cmd1.ExecuteNonQuery()
            End Using
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            RESEED_ListSanad = True
        Catch ex As Exception
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            RESEED_ListSanad = False
        End Try
    End Function
    ''' <summary>
    ''' Builds a Persian message from StrError and SectionName. The Define_ checks run in order and
    ''' the first match wins. An unknown SectionName leaves the section text empty inside the
    ''' message.
    ''' </summary>
    Private Function listErorr(ByVal StrError As String, ByVal SectionName As String) As String
        Dim ListErorrDefine As String = ""
        Dim ListErorrSection As String = ""
        Dim DescriptionError As String = ""
        Try
            If StrError.ToString.Contains("Define_People") = True Then
                ListErorrDefine = "تعاریف طرف حساب"
            ElseIf StrError.ToString.Contains("Define_Visitor") = True Then
                ListErorrDefine = "تعاریف ویزیتور"
            ElseIf StrError.ToString.Contains("Define_User") = True Then
                ListErorrDefine = "تعاریف کاربر"
            ElseIf StrError.ToString.Contains("Define_Kala") = True Then
                ListErorrDefine = "تعاریف کالا"
            ElseIf StrError.ToString.Contains("Define_Service") = True Then
                ListErorrDefine = "تعاریف خدمات"
            ElseIf StrError.ToString.Contains("Define_Anbar") = True Then
                ListErorrDefine = "تعاریف انبار"
            ElseIf StrError.ToString.Contains("Define_Bank") = True Then
                ListErorrDefine = "تعاریف بانک"
            ElseIf StrError.ToString.Contains("Define_Box") = True Then
                ListErorrDefine = "تعاریف صندوق"
            ElseIf StrError.ToString.Contains("Define_Charge") = True Then
                ListErorrDefine = "تعاریف هزینه"
            ElseIf StrError.ToString.Contains("Define_Daramad") = True Then
                ListErorrDefine = "تعاریف درامد"
            ElseIf StrError.ToString.Contains("Define_Sarmayeh") = True Then
                ListErorrDefine = "تعاریف سرمایه"
            ElseIf StrError.ToString.Contains("Define_Amval") = True Then
                ListErorrDefine = "تعاریف اموال"
            End If
            If SectionName = "ListFactor" Then
                ListErorrSection = "فاکتورهای"
            ElseIf SectionName = "GetSanad" Then
                ListErorrSection = "اسناد دریافت و پرداخت"
            ElseIf SectionName = "PaySanad" Then
                ListErorrSection = "اسناد پرداختی"
            ElseIf SectionName = "Sarmayeh" Then
                ListErorrSection = "اسناد سرمایه"
            ElseIf SectionName = "Amval" Then
                ListErorrSection = "اسناد اموال"
            ElseIf SectionName = "Daramad" Then
                ListErorrSection = "اسناد درامد"
            ElseIf SectionName = "BoxToBox" Then
                ListErorrSection = "اسناد صندوق به صندوق"
            ElseIf SectionName = "BankToBank" Then
                ListErorrSection = "اسناد بانک به بانک"
            ElseIf SectionName = "TaxBankToBoxOrBoxToBank" Then
                ListErorrSection = "اسناد بانک و صندوق"
            ElseIf SectionName = "AddDecBox" Then
                ListErorrSection = "اسناد اضافات و کسورات صندوق"
            ElseIf SectionName = "AddDecBank" Then
                ListErorrSection = "اسناد اضافات و کسورات بانک"
            ElseIf SectionName = "PeopleToPeople" Then
                ListErorrSection = "اسناد طرف حساب به طرف حساب"
            ElseIf SectionName = "FactorCharge" Then
                ListErorrSection = "اسناد هزینه فاکتور خرید"
            ElseIf SectionName = "OtherCharge" Then
                ListErorrSection = "اسناد هزینه"
            End If
            ' A matched definition gives a message naming the definition and the section whose
            ' data was not transferred. Otherwise an "Invalid column name" error gets a
            ' section-specific retry message, and anything else gets a generic retry message.
            If ListErorrDefine <> "" Then
                DescriptionError = ListErorrDefine & "  مربوط به " & ListErorrSection & " ارسالی، انتقال داده نشده است. "
            Else
                If StrError.ToString.Contains("Invalid column name") = True Then
                    DescriptionError = "در هنگام ارسال اطلاعات بخش " & ListErorrSection & "  رخ داده، لطفا دوباره ارسال بفرمایید."
                Else
                    DescriptionError = "در هنگام ارسال اطلاعات خطا رخ داده، لطفا دوباره ارسال بفرمایید."
                End If
            End If

            listErorr = DescriptionError
        Catch ex As Exception
            ' If StrError is Nothing, the first ToString call throws, so this branch returns
            ' Nothing.
            listErorr = StrError
        End Try
    End Function

End Class
