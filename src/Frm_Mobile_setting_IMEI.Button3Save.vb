Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public Class Frm_Mobile_setting_IMEI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On a click, the handler validates the form and writes one Define_MobileUser row for each
    ''' checked role, typed 0 for the visitor, 1 for Moaze, 2 for the user and 3 for the driver, and
    ''' deletes the rows of unchecked roles. It then inserts or updates the Mobile_Setting row for
    ''' the IMEI. On a confirmed IMEI change it renames the IMEI in the factor tables and the GPS
    ''' tables. The statements run one after another on ConectionBank without a transaction, so an
    ''' exception partway leaves the earlier writes in place.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            ' Every check before the database work ends with Exit Sub, which leaves the form open
            ' for correction.
            If String.IsNullOrEmpty(TxtImei.Text) Then
                MessageBox.Show("شناسه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtImei.Focus()
                Exit Sub
            End If
            ' Each role checkbox requires its name box to be filled; the visitor id box is checked
            ' separately further down.
            If Chk_SelectVisitorNam.Checked And String.IsNullOrEmpty(Txt_NameVizitor.Text) Then
                MessageBox.Show("ویزیتور انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txt_NameVizitor.Focus()
                Exit Sub
            End If

            If Chk_SelectVisitorNam.Checked And String.IsNullOrEmpty(Txt_NameVizitor.Text) Then
                MessageBox.Show("ویزیتور انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txt_NameVizitor.Focus()
                Exit Sub
            End If
            If Chk_Moaze.Checked And String.IsNullOrEmpty(Txt_NamMoaze.Text) Then
                MessageBox.Show("موزع انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txt_NamMoaze.Focus()
                Exit Sub
            End If
            If Chk_User.Checked And String.IsNullOrEmpty(Txt_NamUser.Text) Then
                MessageBox.Show("کاربر انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Txt_NamUser.Focus()
                Exit Sub
            End If

            If Chk_Driver.Checked And String.IsNullOrEmpty(TxtDriver.Text) Then
                MessageBox.Show("راننده انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtDriver.Focus()
                Exit Sub
            End If

            ' Because VB's And evaluates both operands, GetFactorcount runs even when the IMEI
            ' text is unchanged. The question appears only when the old IMEI has factors and the
            ' IMEI was changed.
            If GetFactorcount(Trim(TxtOldImei.Text)) > 0 And Trim(TxtOldImei.Text) <> Trim(TxtImei.Text) Then

                ' Answering No cancels the whole save, not just the rename. Yes sets
                ' UpdImeiInOthTbl, which gates both rename blocks at the end. When the prompt is
                ' not shown, UpdImeiInOthTbl keeps whatever value it already had.
                If MessageBox.Show("آیا می خواهید شناسه  '" & TxtOldImei.Text & "'  موجود در  فاکتورهای قبلی  با شناسه جدید '" & TxtImei.Text & "' جایگزین گردد ؟", "سوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    UpdImeiInOthTbl = False
                    Exit Sub
                Else
                    UpdImeiInOthTbl = True
                End If

            End If

            If ChkCustomerGeo.Checked = True Then
                If String.IsNullOrEmpty(TxtCustomerGeo.Text) Then
                    MessageBox.Show("مقدار فروش فقط در محدوده جغرافیایی مشتری تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' The range is inclusive: 20 and 1000 pass, and 19 or 1001 show the warning.
                    ' Text that CLng cannot convert throws instead, and the outer Catch reports it
                    ' and closes the form.
                    If CLng(TxtCustomerGeo.Text) < 20 Or CLng(TxtCustomerGeo.Text) > 1000 Then
                        MessageBox.Show("مقدار (فروش فقط در محدوده جغرافیایی مشتری) باید عددی مابین 20 متر تا 1000 متر باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

            End If

            ' Only this amount is checked with IsNumeric. The texts for the max order amount,
            ' CheckEXPDateInBacksell and Maxdeliveryday are converted by CInt later without a
            ' prior check.
            If ChkMinOrderAmount.Checked = True And Not IsNumeric(TxtMinOrderAmount.Text) Then
                MessageBox.Show("مقدار حداقل مبلغ سفارش باید عددی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtMinOrderAmount.Focus()
                Exit Sub
            End If

            ' The same IV and key both decrypt the passwords stored with each role and re-encrypt
            ' them for Define_MobileUser. Each CreateDecryptor or CreateEncryptor call builds a
            ' fresh transform for a single use.
            Dim DES As New DESCryptoServiceProvider
            Dim SecurityL As New Security
            DES.IV = SecurityL.Kiv
            DES.Key = SecurityL.Kkey

            ' The connection opened here stays open through all the role and settings statements,
            ' and the success path closes it just before the form closes.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Act_Sql2 is reassigned for each role block. Act_Sql holds the Mobile_Setting insert
            ' or update chosen later.
            Dim Act_Sql As String = ""
            Dim Act_Sql2 As String = ""

            Dim Pass As String = ""
            Dim Pass2 As String = ""
            Dim Pass3 As String = ""

            ' A visitor name typed by hand, with no id from the list, blocks the save. The visitor
            ' box is re-checked so that the name check above applies on the next try.
            If String.IsNullOrEmpty(Txt_IdVizitor.Text) And Not String.IsNullOrEmpty(Txt_NameVizitor.Text) Then
                MessageBox.Show("ویزیتور را از لیست ویزیتورها انتخاب نمایید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Chk_SelectVisitorNam.Checked = True
                Txt_NameVizitor.Focus()
                Exit Sub

            End If

            Dim Count_Duplicat_Record As String
            ' The count includes rows of every role type, so an IMEI used by any role counts as
            ' taken.
            Using Com As New SqlCommand("select count(Id) from Define_MobileUser where IMEI = @IMEI ", ConectionBank)
                Com.Parameters.AddWithValue("@IMEI", TxtImei.Text.Trim)
                ' The Integer from ExecuteScalar is converted to a String implicitly, which is why
                ' the test below compares it with "0".
                Count_Duplicat_Record = Com.ExecuteScalar
            End Using

            ' In VB, And binds tighter than Or, so the test reads as (count ≠ 0 and NEW) or (count
            ' ≠ 0 and EDIT and IMEI changed). Editing IMEI X without changing it finds X's own
            ' rows (count 1) and passes, while a new record with an existing X is rejected.
            If Count_Duplicat_Record <> "0" And Act_Type = "NEW" Or Count_Duplicat_Record <> "0" And Act_Type = "EDIT" And Trim(TxtOldImei.Text) <> Trim(TxtImei.Text) Then
                MessageBox.Show("این شناسه قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtImei.Focus()
                Exit Sub
            End If

            If Chk_SelectVisitorNam.Checked = True Then

                ' The statement is an upsert keyed on the old IMEI and type 0. For a new record
                ' @OldIMEI is NULL, and under SQL Server's default null comparison IMEI=NULL
                ' matches nothing, so the Insert branch runs. For an edit, the Update moves the
                ' existing row to the new IMEI.
                Act_Sql2 = "IF NOT EXISTS (SELECT * FROM Define_MobileUser WHERE IMEI=@OldIMEI and type = 0) " &
                          "Insert Into Define_MobileUser (IMEI,Type,IdUser,Pass) VALUES (@IMEI,@Type,@IdUser,@Pass) " &
                          "ELSE " &
                          "Update Define_MobileUser SET IMEI=@IMEI,Type=@Type,IdUser=@IdUser,Pass=@Pass " &
                          "WHERE IMEI=@OldIMEI and type = 0"
                Pass = ""
                Using Com As New SqlCommand("select pas from Define_Visitor where id = @Id", ConectionBank)
                    Com.Parameters.AddWithValue("@Id", Txt_IdVizitor.Text)
                    Try
                        ' A missing row, a NULL or undecryptable data throws here and is
                        ' swallowed, so Pass stays "". The encrypted empty string is then what
                        ' gets stored.
                        Pass = SecurityL.StringDecrypt(Com.ExecuteScalar, DES.CreateDecryptor)
                    Catch ex As Exception
                    End Try
                End Using

                Using cmd As New SqlCommand(Act_Sql2, ConectionBank)
                    ' In this and the following AddWithValue calls, the SqlDbType argument is only
                    ' a first value that the .Value assignment replaces, so each parameter's type
                    ' is inferred from the value finally assigned.
                    cmd.Parameters.AddWithValue("@IMEI", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                    cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 0
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.Bit).Value = Txt_IdVizitor.Text
                    cmd.Parameters.AddWithValue("@Pass", SqlDbType.Bit).Value = SecurityL.StringEncrypt(Pass, DES.CreateEncryptor)

                    ' str_type carries the IMEI the record was opened with; an empty str_type
                    ' means a new record and is sent as DBNull.
                    cmd.Parameters.AddWithValue("@OldIMEI", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(str_type), CObj(DBNull.Value), str_type)
                    ' A CommandTimeout of 0 removes the time limit, so a blocked statement waits
                    ' indefinitely.
                    cmd.CommandTimeout = 0
                    ' Unlike the other three role blocks, this upsert is not inside its own Try,
                    ' so a failure here goes to the outer Catch and skips everything after it.
                    cmd.ExecuteNonQuery()
                End Using

            Else
                Try
                    ' With the visitor box unchecked, the type-0 row for the IMEI in the text box
                    ' and the form's IdVisitor is deleted, and errors are ignored. The 0 is
                    ' concatenated into the SQL text; only the IMEI and id are parameters.
                    Using cmd As New SqlCommand("delete Define_MobileUser where IMEI = @IMEI and type=" & 0 & " and iduser = @IdUser", ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", TxtImei.Text.Trim)
                        cmd.Parameters.AddWithValue("@IdUser", IdVisitor)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try

            End If

            ' Moaze follows the visitor pattern with type 1, and its password comes from
            ' Define_Reciver.PassDistributer.
            If Chk_Moaze.Checked = True Then

                Act_Sql2 = "IF NOT EXISTS (SELECT * FROM Define_MobileUser WHERE IMEI=@OldIMEI and type = 1) " &
                           "Insert Into Define_MobileUser (IMEI,Type,IdUser,Pass) VALUES (@IMEI,@Type,@IdUser,@Pass) " &
                           "ELSE " &
                           "Update Define_MobileUser SET IMEI=@IMEI,Type=@Type,IdUser=@IdUser,Pass=@Pass " &
                           "WHERE IMEI=@OldIMEI and type = 1"
                Pass2 = ""
                Using Com As New SqlCommand("select PassDistributer from Define_Reciver where id =  @Id", ConectionBank)
                    Com.Parameters.AddWithValue("@Id", Txt_IdMoaze.Text)
                    Try
                        Pass2 = SecurityL.StringDecrypt(Com.ExecuteScalar, DES.CreateDecryptor)
                    Catch ex As Exception
                    End Try
                End Using

                ' The Moaze upsert sits in its own Try with an empty Catch, so a failure here is
                ' silent and the save continues.
                Try
                    Using cmd As New SqlCommand(Act_Sql2, ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                        cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 1
                        cmd.Parameters.AddWithValue("@IdUser", SqlDbType.Bit).Value = Txt_IdMoaze.Text
                        cmd.Parameters.AddWithValue("@Pass", SqlDbType.Bit).Value = SecurityL.StringEncrypt(Pass2, DES.CreateEncryptor)
                        cmd.Parameters.AddWithValue("@OldIMEI", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(str_type), CObj(DBNull.Value), str_type)
                        cmd.CommandTimeout = 0
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try


            Else
                Try
                    ' The Moaze row is deleted by the form's IdMoaze, with errors ignored.
                    Using cmd As New SqlCommand("delete Define_MobileUser where IMEI = @IMEI and type=" & 1 & " and iduser = @IdUser", ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", TxtImei.Text.Trim)
                        cmd.Parameters.AddWithValue("@IdUser", IdMoaze)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try
            End If

            If Chk_User.Checked = True Then

                ' The user role follows the same pattern with type 2, and its password comes from
                ' define_user.Pas.
                Act_Sql2 = "IF NOT EXISTS (SELECT * FROM Define_MobileUser WHERE IMEI=@OldIMEI and type = 2) " &
                           "Insert Into Define_MobileUser (IMEI,Type,IdUser,Pass) VALUES (@IMEI,@Type,@IdUser,@Pass) " &
                           "ELSE " &
                           "Update Define_MobileUser SET IMEI=@IMEI,Type=@Type,IdUser=@IdUser,Pass=@Pass " &
                           "WHERE IMEI=@OldIMEI and type = 2"

                Dim Pass4 As String = ""
                ' The password lookup and the upsert share this Try, so a failure in either is
                ' silent and the save continues.
                Try
                    Using Com As New SqlCommand("select Pas from define_user where Id = @Id", ConectionBank)
                        Com.Parameters.AddWithValue("@Id", Txt_IdUser.Text)
                        Try
                            Pass4 = SecurityL.StringDecrypt(Com.ExecuteScalar, DES.CreateDecryptor)
                        Catch ex As Exception
                        End Try
                    End Using

                    Using cmd As New SqlCommand(Act_Sql2, ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                        cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 2
                        cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Txt_IdUser.Text
                        cmd.Parameters.AddWithValue("@Pass", SqlDbType.VarBinary).Value = SecurityL.StringEncrypt(Pass4, DES.CreateEncryptor)

                        cmd.Parameters.AddWithValue("@OldIMEI", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(str_type), CObj(DBNull.Value), str_type)
                        cmd.CommandTimeout = 0
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try

            Else
                Try
                    ' The user row is deleted by the form's IdUser, with errors ignored.
                    Using cmd As New SqlCommand("delete Define_MobileUser where IMEI = @IMEI and type=" & 2 & " and iduser = @IdUser", ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", TxtImei.Text.Trim)
                        cmd.Parameters.AddWithValue("@IdUser", IdUser)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try
            End If

            If Chk_Driver.Checked = True Then

                ' The driver role follows the same pattern with type 3, and its password comes
                ' from Define_Driver.passdriver.
                Act_Sql2 = "IF NOT EXISTS (SELECT * FROM Define_MobileUser WHERE IMEI=@OldIMEI and type = 3) " &
                           "Insert Into Define_MobileUser (IMEI,Type,IdUser,Pass) VALUES (@IMEI,@Type,@IdUser,@Pass) " &
                           "ELSE " &
                           "Update Define_MobileUser SET IMEI=@IMEI,Type=@Type,IdUser=@IdUser,Pass=@Pass " &
                           "WHERE IMEI=@OldIMEI and type = 3"
                Pass3 = ""
                Using Com As New SqlCommand("select passdriver from Define_Driver where id =  @Id", ConectionBank)
                    Com.Parameters.AddWithValue("@Id", TxtIdDriver.Text)
                    Try
                        Pass3 = SecurityL.StringDecrypt(Com.ExecuteScalar, DES.CreateDecryptor)
                    Catch ex As Exception
                    End Try
                End Using

                ' The driver upsert sits in its own Try with an empty Catch, so a failure here is
                ' silent and the save continues.
                Try
                    Using cmd As New SqlCommand(Act_Sql2, ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                        cmd.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 3
                        cmd.Parameters.AddWithValue("@IdUser", SqlDbType.Bit).Value = TxtIdDriver.Text
                        cmd.Parameters.AddWithValue("@Pass", SqlDbType.Bit).Value = SecurityL.StringEncrypt(Pass3, DES.CreateEncryptor)
                        cmd.Parameters.AddWithValue("@OldIMEI", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(str_type), CObj(DBNull.Value), str_type)
                        cmd.CommandTimeout = 0
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try
            Else
                Try
                    ' The driver row is deleted by the form's IdDriver, with errors ignored.
                    Using cmd As New SqlCommand("delete Define_MobileUser where IMEI = @IMEI and type=" & 3 & " and iduser = @IdUser", ConectionBank)
                        cmd.Parameters.AddWithValue("@IMEI", TxtImei.Text.Trim)
                        cmd.Parameters.AddWithValue("@IdUser", IdDriver)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As Exception

                End Try
            End If

            ' An empty str_type marks a new device and leads to an Insert. Otherwise the row whose
            ' S1 equals str_type is updated, and its S1 is rewritten to the new IMEI at the same
            ' time.
            If String.IsNullOrEmpty(str_type) Then

                ' The column list and the value list must stay in the same order. The parameters
                ' below are bound by name, so the order of the AddWithValue calls does not matter,
                ' but every placeholder needs a parameter.
                Act_Sql = "Insert Into Mobile_Setting (S1,NameVizitor,S2,S3,S4,S5,S6,S7,IdVisitor,sale_state,S8,S9,ShowSmallCost,ShowBigCost,ShowEndCost,EnableJozCount,ShowProfile,DiscountType,AllowEditCustomerPoint,VisitState,TracingState,GiftState,CustomerGeo,SelectPriceLevel,ShowCostLevel4,ShowCostLevel5,DiffJozCount,AllowProfileEdit,ShowOnlineCount,CreditVisitor,CreditVisitorChek,ForceUpdate,DeleteStreamDocument,CustomerAddPermission,CustomerQRPermision,CustomerInfoEdit,DisAllowDebtorCustomers,GiftPolicy,KalaSearchItem" & _
                                   ",CreditPeopleOpenFactorLimit,CreditPeopleOpenFactorLimit_PerVisitor,CrediteVisitor_PerExitfactor,CreditVisitorBased_Delay,ShowExitFactor,ChangeCustomerPassword,VisitorSharekalaPermission,DenyNoPointSell,DenyDocEdit,DenyDocDelete,ApplyAnbarRelInTransfer,AlwaysShowMoein,ShowLastFactor,AllowSell_ByReturnedcheck,MinOrderAmount,MaxOrderAmount,CreditVisitor_Wanted_Frosh,ShowDeliveredButton,ControlMinSell,ControlMaxSell,allowReturn,allowWaste,CheckEXPDateInBacksell,Maxdeliveryday,ApplyCustomerChequeCredit,KalaConfirmSelectAll " & _
                                   ",DenyFactorDelete,DenyFactorEdit" & _
                                   ",PermitConfirm_NewPeople) VALUES (@S1,@NameVizitor,@S2,@S3,@S4,@S5,@S6,@S7,@IdVisitor,@sale_state,@S8,@S9,@ShowSmallCost,@ShowBigCost,@ShowEndCost,@EnableJozCount,@ShowProfile,@DiscountType,@AllowEditCustomerPoint,@VisitState,@TracingState,@GiftState,@CustomerGeo,@SelectPriceLevel,@ShowCostLevel4,@ShowCostLevel5,@DiffJozCount,@AllowProfileEdit,@ShowOnlineCount,@CreditVisitor ,@CreditVisitorChek ,@ForceUpdate,@DeleteStreamDocument,@CustomerAddPermission,@CustomerQRPermision,@CustomerInfoEdit,@DisAllowDebtorCustomers ,@GiftPolicy,@KalaSearchItem" & _
                                  ",@CreditPeopleOpenFactorLimit,@CreditPeopleOpenFactorLimit_PerVisitor,@CrediteVisitor_PerExitfactor,@CreditVisitorBased_Delay,@ShowExitFactor,@ChangeCustomerPassword,@VisitorSharekalaPermission,@DenyNoPointSell,@DenyDocEdit,@DenyDocDelete,@ApplyAnbarRelInTransfer,@AlwaysShowMoein,@ShowLastFactor,@AllowSell_ByReturnedcheck,@MinOrderAmount,@MaxOrderAmount,@CreditVisitor_Wanted_Frosh,@ShowDeliveredButton,@ControlMinSell,@ControlMaxSell,@allowReturn,@allowWaste,@CheckEXPDateInBacksell,@Maxdeliveryday,@ApplyCustomerChequeCredit,@KalaConfirmSelectAll" & _
                                  ",@DenyFactorDelete,@DenyFactorEdit" & _
                                  ",@PermitConfirm_NewPeople)"


            Else

                ' The SET list mirrors the insert columns. @OldS1 is added further down only in
                ' this branch, because the insert text has no such placeholder.
                Act_Sql = "Update Mobile_Setting SET S1=@S1,NameVizitor=@NameVizitor,S2=@S2,S3=@S3,S4=@S4,S5=@S5,S6=@S6,S7=@S7,IdVisitor=@IdVisitor,sale_state=@sale_state,S8=@S8,S9=@S9,ShowSmallCost=@ShowSmallCost,ShowBigCost=@ShowBigCost,ShowEndCost=@ShowEndCost,EnableJozCount=@EnableJozCount,ShowProfile=@ShowProfile,DiscountType=@DiscountType,AllowEditCustomerPoint=@AllowEditCustomerPoint,VisitState=@VisitState,TracingState=@TracingState,GiftState=@GiftState,CustomerGeo=@CustomerGeo,SelectPriceLevel=@SelectPriceLevel,ShowCostLevel4=@ShowCostLevel4,ShowCostLevel5=@ShowCostLevel5,DiffJozCount=@DiffJozCount,AllowProfileEdit=@AllowProfileEdit,ShowOnlineCount=@ShowOnlineCount " & _
                ",CreditVisitor=@CreditVisitor,CreditVisitorChek=@CreditVisitorChek,ForceUpdate=@ForceUpdate,DeleteStreamDocument=@DeleteStreamDocument " & _
                ",CustomerAddPermission=@CustomerAddPermission " & _
                ",CustomerQRPermision=@CustomerQRPermision,CustomerInfoEdit=@CustomerInfoEdit,DisAllowDebtorCustomers=@DisAllowDebtorCustomers,GiftPolicy=@GiftPolicy,KalaSearchItem=@KalaSearchItem" & _
                " ,CreditPeopleOpenFactorLimit=@CreditPeopleOpenFactorLimit,CreditPeopleOpenFactorLimit_PerVisitor=@CreditPeopleOpenFactorLimit_PerVisitor,CrediteVisitor_PerExitfactor=@CrediteVisitor_PerExitfactor,CreditVisitorBased_Delay=@CreditVisitorBased_Delay,ShowExitFactor=@ShowExitFactor " & _
                ",ChangeCustomerPassword=@ChangeCustomerPassword,VisitorSharekalaPermission=@VisitorSharekalaPermission,DenyNoPointSell=@DenyNoPointSell,DenyDocEdit=@DenyDocEdit,DenyDocDelete=@DenyDocDelete,ApplyAnbarRelInTransfer=@ApplyAnbarRelInTransfer " & _
                ",AlwaysShowMoein=@AlwaysShowMoein,ShowLastFactor=@ShowLastFactor " & _
                ",AllowSell_ByReturnedcheck=@AllowSell_ByReturnedcheck " & _
                ",MinOrderAmount=@MinOrderAmount,MaxOrderAmount=@MaxOrderAmount,CreditVisitor_Wanted_Frosh=@CreditVisitor_Wanted_Frosh,ShowDeliveredButton=@ShowDeliveredButton,ControlMinSell=@ControlMinSell,ControlMaxSell=@ControlMaxSell,allowReturn=@allowReturn,allowWaste=@allowWaste,CheckEXPDateInBacksell=@CheckEXPDateInBacksell " & _
                ",Maxdeliveryday=@Maxdeliveryday,ApplyCustomerChequeCredit=@ApplyCustomerChequeCredit,KalaConfirmSelectAll=@KalaConfirmSelectAll " & _
                ",DenyFactorDelete=@DenyFactorDelete,DenyFactorEdit=@DenyFactorEdit " & _
                ",PermitConfirm_NewPeople=@PermitConfirm_NewPeople " & _
                "WHERE S1=@OldS1"

            End If

            ' The radio buttons map to 0, 1 and 2. If none is checked, the value stays 0, the same
            ' as RdBtnPathAndDay.
            Dim VisitState As Integer = 0
            If RdBtnPathAndDay.Checked = True Then
                VisitState = 0
            ElseIf RdBtnDayAndCustomer.Checked = True Then
                VisitState = 1
            ElseIf RdBtnVRP.Checked = True Then
                VisitState = 2

            End If

            ' The eight branches cover every combination of the three boxes, so DiscountType never
            ' stays "". People is 1, kala group is 2 and kala is 3. For example, People with Kala
            ' gives "1,3", a single choice gets a trailing comma as in "3,", and no choice gives
            ' "0,".
            Dim DiscountType As String = ""

            If ChkPeopleDiscount.Checked = True And ChkKalaGroupDiscount.Checked = True And ChkKalaDiscount.Checked = True Then
                DiscountType = "1,2,3"

            ElseIf ChkPeopleDiscount.Checked = False And ChkKalaGroupDiscount.Checked = True And ChkKalaDiscount.Checked = True Then
                DiscountType = "2,3"


            ElseIf ChkPeopleDiscount.Checked = True And ChkKalaGroupDiscount.Checked = False And ChkKalaDiscount.Checked = True Then
                DiscountType = "1,3"


            ElseIf ChkPeopleDiscount.Checked = True And ChkKalaGroupDiscount.Checked = True And ChkKalaDiscount.Checked = False Then
                DiscountType = "1,2"

            ElseIf ChkPeopleDiscount.Checked = False And ChkKalaGroupDiscount.Checked = False And ChkKalaDiscount.Checked = False Then
                DiscountType = "0,"


            ElseIf ChkPeopleDiscount.Checked = True And ChkKalaGroupDiscount.Checked = False And ChkKalaDiscount.Checked = False Then
                DiscountType = "1,"

            ElseIf ChkPeopleDiscount.Checked = False And ChkKalaGroupDiscount.Checked = True And ChkKalaDiscount.Checked = False Then
                DiscountType = "2,"


            ElseIf ChkPeopleDiscount.Checked = False And ChkKalaGroupDiscount.Checked = False And ChkKalaDiscount.Checked = True Then
                DiscountType = "3,"


            End If

            Using cmd As New SqlCommand(Act_Sql, ConectionBank)
                ' @S1 is the trimmed new IMEI; the same value feeds the duplicate check and the
                ' role rows.
                cmd.Parameters.AddWithValue("@S1", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                cmd.Parameters.AddWithValue("@NameVizitor", SqlDbType.NVarChar).Value = Txt_NameVizitor.Text.Trim
                ' The checkbox values are Booleans passed as they are; as noted above, the
                ' NVarChar argument is replaced by the assigned value.
                cmd.Parameters.AddWithValue("@S2", SqlDbType.NVarChar).Value = ChkS2.Checked
                cmd.Parameters.AddWithValue("@S3", SqlDbType.NVarChar).Value = ChkS3.Checked
                cmd.Parameters.AddWithValue("@S4", SqlDbType.NVarChar).Value = ChkS4.Checked
                cmd.Parameters.AddWithValue("@S5", SqlDbType.NVarChar).Value = ChkS5.Checked
                cmd.Parameters.AddWithValue("@S6", SqlDbType.NVarChar).Value = ChkS6.Checked
                cmd.Parameters.AddWithValue("@S7", SqlDbType.NVarChar).Value = Chk_Save_Location_And_time_Factor.Checked
                cmd.Parameters.AddWithValue("@S8", SqlDbType.NVarChar).Value = ChBoxAllowToAccessMoein.Checked
                cmd.Parameters.AddWithValue("@S9", SqlDbType.NVarChar).Value = ChkLimitFreeSell.Checked
                cmd.Parameters.AddWithValue("@IdVisitor", SqlDbType.NVarChar).Value = Txt_IdVizitor.Text
                ' The sale state is stored as 0 when rb_cold is checked and as 1 otherwise.
                cmd.Parameters.AddWithValue("@sale_state", SqlDbType.Bit).Value = IIf(rb_cold.Checked = True, 0, 1)
                cmd.Parameters.AddWithValue("@ShowSmallCost", SqlDbType.NVarChar).Value = ChkShowSmallCost.Checked
                cmd.Parameters.AddWithValue("@ShowBigCost", SqlDbType.NVarChar).Value = ChkShowBigCost.Checked
                cmd.Parameters.AddWithValue("@ShowEndCost", SqlDbType.NVarChar).Value = ChkShowEndCost.Checked
                cmd.Parameters.AddWithValue("@ShowCostLevel4", SqlDbType.NVarChar).Value = ChkShowCostLevel4.Checked
                cmd.Parameters.AddWithValue("@ShowCostLevel5", SqlDbType.NVarChar).Value = ChkShowCostLevel5.Checked
                cmd.Parameters.AddWithValue("@DiffJozCount", SqlDbType.Int).Value = ChkShowDiffJozCount.Checked
                cmd.Parameters.AddWithValue("@AllowProfileEdit", SqlDbType.Int).Value = ChkAllowProfileEdit.Checked
                cmd.Parameters.AddWithValue("@ShowOnlineCount", SqlDbType.Int).Value = ChkShowOnlineCount.Checked

                cmd.Parameters.AddWithValue("@CreditVisitor", SqlDbType.Int).Value = ChkCreditVisitor.Checked
                cmd.Parameters.AddWithValue("@CreditVisitorChek", SqlDbType.Int).Value = ChkCreditVisitorChek.Checked
                cmd.Parameters.AddWithValue("@CreditVisitorBased_Delay", SqlDbType.Bit).Value = ChkCreditVisitorBased_Delay.Checked
                cmd.Parameters.AddWithValue("@EnableJozCount", SqlDbType.NVarChar).Value = ChkEnableJozCount.Checked
                cmd.Parameters.AddWithValue("@ShowProfile", SqlDbType.NVarChar).Value = ChkShowProfile.Checked
                cmd.Parameters.AddWithValue("@DiscountType", SqlDbType.NVarChar).Value = DiscountType
                cmd.Parameters.AddWithValue("@AllowEditCustomerPoint", SqlDbType.NVarChar).Value = ChkAllowEditCustomerPoint.Checked
                cmd.Parameters.AddWithValue("@VisitState", SqlDbType.NVarChar).Value = VisitState
                cmd.Parameters.AddWithValue("@TracingState", SqlDbType.Bit).Value = ChKTracing.Checked
                cmd.Parameters.AddWithValue("@GiftState", SqlDbType.Bit).Value = ChKGifts.Checked
                ' An unchecked box stores -1. A checked box stores the text validated above to lie
                ' between 20 and 1000.
                cmd.Parameters.AddWithValue("@CustomerGeo", SqlDbType.Int).Value = If(ChkCustomerGeo.Checked = False, -1, CInt(TxtCustomerGeo.Text))
                cmd.Parameters.AddWithValue("@SelectPriceLevel", SqlDbType.Bit).Value = ChkSelectPriceLevel.Checked
                cmd.Parameters.AddWithValue("@ForceUpdate", SqlDbType.Bit).Value = ChkForceUpdate.Checked
                cmd.Parameters.AddWithValue("@DeleteStreamDocument", SqlDbType.Int).Value = ChkDeleteStreamDocument.Checked
                cmd.Parameters.AddWithValue("@CustomerAddPermission", SqlDbType.Int).Value = ChkCustomerAddPermission.Checked
                cmd.Parameters.AddWithValue("@CustomerQRPermision", SqlDbType.Int).Value = ChkCustomerQRPermision.Checked
                cmd.Parameters.AddWithValue("@CustomerInfoEdit", SqlDbType.Int).Value = ChkCustomerInfoEdit.Checked
                cmd.Parameters.AddWithValue("@DisAllowDebtorCustomers", SqlDbType.Int).Value = ChkDisAllowDebtorCustomers.Checked
                ' GiftPolicy and KalaSearchItem are fixed values, not read from the form.
                cmd.Parameters.AddWithValue("@GiftPolicy", SqlDbType.Int).Value = 1
                cmd.Parameters.AddWithValue("@KalaSearchItem", SqlDbType.NVarChar).Value = "kalaId,manualId,kalaName"
                cmd.Parameters.AddWithValue("@CreditPeopleOpenFactorLimit", SqlDbType.Bit).Value = ChkCreditPeopleOpenFactorLimit.Checked
                ' The flag is 1 when RdoPerVisitor is checked and 0 otherwise.
                cmd.Parameters.AddWithValue("@CreditPeopleOpenFactorLimit_PerVisitor", SqlDbType.Bit).Value = If(RdoPerVisitor.Checked = True, 1, 0)
                cmd.Parameters.AddWithValue("@CrediteVisitor_PerExitfactor", SqlDbType.Bit).Value = ChkCrediteVisitor_PerExitfactor.Checked
                cmd.Parameters.AddWithValue("@ShowExitFactor", SqlDbType.Int).Value = If(ChkShowExitFactor.Checked = True, 1, 0)
                cmd.Parameters.AddWithValue("@ChangeCustomerPassword", SqlDbType.Int).Value = If(ChkChangeCustomerPassword.Checked = True, 1, 0)
                cmd.Parameters.AddWithValue("@VisitorSharekalaPermission", SqlDbType.Int).Value = If(ChkVisitorSharekalaPermission.Checked = True, 1, 0)

                cmd.Parameters.AddWithValue("@DenyNoPointSell", SqlDbType.Bit).Value = ChkDenyNoPointSell.Checked
                cmd.Parameters.AddWithValue("@DenyDocEdit", SqlDbType.Bit).Value = ChkDenyDocEdit.Checked
                cmd.Parameters.AddWithValue("@DenyDocDelete", SqlDbType.Bit).Value = ChkDenyDocDelete.Checked
                cmd.Parameters.AddWithValue("@ApplyAnbarRelInTransfer", SqlDbType.Bit).Value = ChkApplyAnbarRelInTransfer.Checked
                cmd.Parameters.AddWithValue("@AlwaysShowMoein", SqlDbType.Bit).Value = ChkAlwaysShowMoein.Checked
                cmd.Parameters.AddWithValue("@ShowLastFactor", SqlDbType.Bit).Value = ChkShowLastFactor.Checked

                cmd.Parameters.AddWithValue("@AllowSell_ByReturnedcheck", SqlDbType.Bit).Value = ChkAllowSell_ByReturnedcheck.Checked


                ' The -1 for "unchecked" convention also holds for MaxOrderAmount,
                ' CheckEXPDateInBacksell and Maxdeliveryday. A CInt failure on any of their texts
                ' throws before the settings row is written, while the role rows above are already
                ' saved.
                cmd.Parameters.AddWithValue("@MinOrderAmount", SqlDbType.Int).Value = If(ChkMinOrderAmount.Checked = False, -1, CInt(TxtMinOrderAmount.Text))
                cmd.Parameters.AddWithValue("@CreditVisitor_Wanted_Frosh", SqlDbType.Bit).Value = ChkCreditVisitor_Wanted_Frosh.Checked
                cmd.Parameters.AddWithValue("@ShowDeliveredButton", SqlDbType.Bit).Value = ChkShowDeliveredButton.Checked
                cmd.Parameters.AddWithValue("@ControlMaxSell", SqlDbType.Bit).Value = chkControlMaxSellkala.Checked
                cmd.Parameters.AddWithValue("@ControlMinSell", SqlDbType.Bit).Value = ChkControlMinSellkala.Checked
                cmd.Parameters.AddWithValue("@allowReturn", SqlDbType.Bit).Value = ChkallowReturn.Checked
                cmd.Parameters.AddWithValue("@allowWaste", SqlDbType.Bit).Value = ChkallowWaste.Checked
                cmd.Parameters.AddWithValue("@MaxOrderAmount", SqlDbType.Int).Value = If(ChkMaxOrderAmount.Checked = False, -1, CInt(TxtMaxOrderAmount.Text))

                cmd.Parameters.AddWithValue("@CheckEXPDateInBacksell", SqlDbType.Int).Value = If(chkCheckEXPDateInBacksell.Checked = False, -1, CInt(TxtCheckEXPDateInBacksell.Text))
                cmd.Parameters.AddWithValue("@Maxdeliveryday", SqlDbType.Int).Value = If(chkMaxdeliveryday.Checked = False, -1, CInt(TxtMaxdeliveryday.Text))

                cmd.Parameters.AddWithValue("@ApplyCustomerChequeCredit", SqlDbType.Bit).Value = ChkApplyCustomerChequeCredit.Checked
                cmd.Parameters.AddWithValue("@KalaConfirmSelectAll", SqlDbType.Int).Value = If(ChkKalaConfirmSelectAll.Checked = True, 1, 0)

                cmd.Parameters.AddWithValue("@DenyFactorDelete", SqlDbType.Bit).Value = ChkDenyFactorDelete.Checked
                cmd.Parameters.AddWithValue("@DenyFactorEdit", SqlDbType.Bit).Value = ChkDenyFactorEdit.Checked

                cmd.Parameters.AddWithValue("@PermitConfirm_NewPeople", SqlDbType.Bit).Value = If(ChkPermitConfirm_NewPeople.Checked = True, 1, 0)
                ' The old IMEI is bound only for the update text, which filters on S1=@OldS1.
                If Not String.IsNullOrEmpty(str_type) Then
                    cmd.Parameters.AddWithValue("@OldS1", SqlDbType.NVarChar).Value = str_type
                End If

                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using

            Try
                ' The GPS definition rename needs an edit, a confirmed rename and HasGPS. It has
                ' its own empty Catch, so a failure does not stop the factor renames below.
                If Act_Type = "EDIT" And UpdImeiInOthTbl = True And HasGPS Then

                    ' GPS_DB_Name is put into the SQL text as a bracketed database name, because a
                    ' database name cannot be passed as a parameter.
                    Using cmd As New SqlCommand("Update [" & GPS_DB_Name & "].dbo.Mobile_Define_GPS " & _
                                    " Set MAC_Address=@NewImei where MAC_Address=@OldImei ;", ConectionBank)

                        cmd.Parameters.AddWithValue("@NewImei", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                        cmd.Parameters.AddWithValue("@OldImei", SqlDbType.NVarChar).Value = TxtOldImei.Text.Trim
                        cmd.CommandTimeout = 0
                        cmd.ExecuteNonQuery()

                    End Using
                End If
            Catch ex As Exception
            End Try

            ' The rename happens only when the user confirmed the question above during an edit.
            ' The three factor tables are updated in one batch, and with HasGPS the GPS tables are
            ' appended to the same command.
            If Act_Type = "EDIT" And UpdImeiInOthTbl = True Then

                ' The tblGPSDeviceSetting update is limited to IMEIs listed in Mobile_Define_GPS.
                ' The COLLATE clauses on both sides let the comparison work across databases whose
                ' collations differ.
                Using cmd As New SqlCommand("update Mobile_ListFactorSell " & _
                                " set IMEI=@NewImei where IMEI=@OldImei; " & _
                                "update Mobile_ListFactorBackSell" & _
                                " set IMEI=@NewImei where IMEI=@OldImei; " & _
                                "update Mobile_ListFactorDamage" & _
                                " set IMEI=@NewImei where IMEI=@OldImei;" & _
                                  If(HasGPS, "Update [Manage_Cyvovo].[dbo].tblGPSDeviceSetting " & _
                                  " set Imei=@NewImei where Imei=@OldImei and Imei COLLATE SQL_Latin1_General_CP1_CI_AS in (select MAC_Address 	COLLATE SQL_Latin1_General_CP1_CI_AS From [" & GPS_DB_Name & "].dbo.Mobile_Define_GPS); " & _
                                "Update [" & GPS_DB_Name & "].dbo.Mobile_GPS" & _
                                " set MAC_Address=@NewImei where MAC_Address=@OldImei ; " & _
                                "Update [" & GPS_DB_Name & "].dbo.Mobile_log_state" & _
                                " set IMEI=@NewImei where IMEI=@OldImei;", ""), ConectionBank)

                    cmd.Parameters.AddWithValue("@NewImei", SqlDbType.NVarChar).Value = TxtImei.Text.Trim
                    cmd.Parameters.AddWithValue("@OldImei", SqlDbType.NVarChar).Value = TxtOldImei.Text.Trim
                    cmd.CommandTimeout = 0
                    cmd.ExecuteNonQuery()

                End Using
            End If

            ' The connection is closed before the form closes, ending a successful save.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Me.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Any exception not caught locally lands here: it is reported and the form closes,
            ' while the statements that already ran stay committed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_Mobile_setting_IMEI", "Button3_Click")
            Me.Close()
        End Try
    End Sub


End Class
