Imports System.Data.SqlClient

''' <summary>
''' Confirms the customer of a web-shop order as a party (Define_People). The web customer's data
''' comes in Customer (a registered customer, read from the shop) or in the boxes (a guest order,
''' TxtId 0). Confirming either creates a new party from the data, or, when CustomerType is True,
''' may link an existing party picked in People_List. A registered customer's link is kept in
''' StoreCustomerSync (IdCustomerWp, IdCustomerLordabex), which FrmStoreOrder reloads afterwards.
''' </summary>
Public Class FrmStoreCustomerSync
    ''' <summary>The shop's customer (BOL.StoreObjectProperties.CustomerProperties) or Nothing.</summary>
    Public Customer As Object = Nothing
    ''' <summary>False allows only a new party; True also allows linking an existing one.</summary>
    Public CustomerType As Boolean = True

    Private Sub FrmStoreCustomerSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' When Customer is Nothing, the boxes keep whatever they hold when the form loads.
            ' Customer is an Object, so every member below is read late-bound, and a missing
            ' member throws into the Catch.
            If Customer IsNot Nothing Then
                TxtId.Text = CStr(Customer.id)
                TxtName.Text = If(Customer.first_name, "")
                TxtLastName.Text = If(Customer.last_name, "")
                TxtEmail.Text = If(Customer.email, "")
                TxtUserName.Text = If(Customer.username, "")
                If Customer.billing IsNot Nothing Then
                    ' The billing names are used only when the account's own names are empty,
                    ' while the billing address fields always overwrite the boxes.
                    If TxtName.Text = "" Then TxtName.Text = If(Customer.billing.first_name, "")
                    If TxtLastName.Text = "" Then TxtLastName.Text = If(Customer.billing.last_name, "")
                    TxtCountry.Text = If(Customer.billing.country, "")
                    TxtState.Text = If(Customer.billing.state, "")
                    TxtCity.Text = If(Customer.billing.city, "")
                    TxtTell.Text = If(Customer.billing.phone, "")
                    TxtCompany.Text = If(Customer.billing.company, "")
                    TxtAddress1.Text = If(Customer.billing.address_1, "")
                    TxtAddress2.Text = If(Customer.billing.address_2, "")
                    TxtPostalCose.Text = If(Customer.billing.postcode, "")
                End If
            End If
            ' With CustomerType False the link option cannot be chosen, so saving goes down the
            ' new-party path.
            RdoOldPeople.Enabled = CustomerType
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCustomerSync", "FrmStoreCustomerSync_Load")
        End Try
    End Sub

    Private Sub RdoOldPeople_CheckedChanged(sender As Object, e As EventArgs) Handles RdoOldPeople.CheckedChanged
        ' TxtIdPeople is what BtnSave checks, so its enabled state follows the radio button.
        TxtPeople.Enabled = RdoOldPeople.Checked
        TxtIdPeople.Enabled = RdoOldPeople.Checked
        If RdoOldPeople.Checked Then TxtPeople.Focus()
    End Sub

    Private Sub TxtPeople_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeople.KeyPress
        Try
            ' Enter is ignored here, and any other key opens People_List with that key as the
            ' first search character.
            If e.KeyChar = ChrW(Keys.Return) Then Exit Sub
            Using frm As New People_List()
                frm.TxtSearch.Text = e.KeyChar
                frm.BtnNewP.Enabled = True
                frm.ShowDialog()
            End Using
            e.Handled = True
            TxtPeople.Focus()
            ' People_List hands back its pick through the shared Tmp_Namkala and IdKala. An empty
            ' Tmp_Namkala clears both boxes, which makes BtnSave ask for a party again.
            If Tmp_Namkala <> "" Then
                TxtPeople.Text = Tmp_Namkala
                TxtIdPeople.Text = IdKala
            Else
                TxtPeople.Text = ""
                TxtIdPeople.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCustomerSync", "TxtPeople_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' The party's name: first and last name, or the company when both are empty.
    ''' </summary>
    Public Shared Function PeopleName(ByVal FirstName As String, ByVal LastName As String, ByVal Company As String) As String
        ' Nothing counts as empty. For example, first " Ali " and last "" give "Ali", and both
        ' names empty with company "X Co" give "X Co".
        Dim N As String = (If(FirstName, "").Trim & " " & If(LastName, "").Trim).Trim
        Return If(N = "", If(Company, "").Trim, N)
    End Function

    ''' <summary>
    ''' The address as one line: country, state, city and the two address lines that are not empty.
    ''' </summary>
    Public Shared Function PeopleAddress(ParamArray Parts As String()) As String
        ' For example, ("A", "", " B ", "C", Nothing) gives "A - B - C". Blank parts are dropped,
        ' so no separator is doubled.
        Return String.Join(" - ", Parts.Where(Function(p) Not String.IsNullOrWhiteSpace(p)).Select(Function(p) p.Trim))
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If RdoOldPeople.Checked AndAlso TxtIdPeople.Text = "" Then
            MessageBox.Show("طرف حساب را انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Dim Nam As String = PeopleName(TxtName.Text, TxtLastName.Text, TxtCompany.Text)
        ' Nam comes from PeopleName, so a company alone is enough as a name. Linking an existing
        ' party needs neither name nor phone.
        If RdoNewPeople.Checked AndAlso (Nam = "" Or TxtTell.Text.Trim = "") Then
            MessageBox.Show("نام و شماره تلفن مشتری برای ثبت طرف حساب ضروری است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Trans stays Nothing until a transaction begins, and the Catch tests this before rolling
        ' back.
        Dim Trans As SqlTransaction = Nothing
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim IdPeople As Long
            If RdoOldPeople.Checked Then
                ' Non-numeric text in TxtIdPeople makes CLng throw before any transaction exists.
                IdPeople = CLng(TxtIdPeople.Text)
                Trans = ConectionBank.BeginTransaction
            Else
                ' A new party takes its province, city and route from the first route, as other
                ' imported parties do.
                Dim DtPart As New DataTable
                ' The route is read before the transaction begins. There is no ORDER BY, so which
                ' row comes first is up to the server.
                Using Cmd As New SqlCommand("SELECT TOP 1 Code,IdOstan,IdCity FROM Define_Part", ConectionBank)
                    DtPart.Load(Cmd.ExecuteReader)
                End Using
                If DtPart.Rows.Count = 0 Then
                    ' Exit Sub does not pass through the Catch, so the connection must be closed
                    ' here.
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    MessageBox.Show("هیچ مسیر پیش فرضی در سیستم تعریف نشده است , ابتدا یک استان , شهرستان و مسیر پیش فرض را ثبت کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Trans = ConectionBank.BeginTransaction
                ' The INSERT and the SELECT run as one batch, so ExecuteScalar returns this
                ' insert's new identity, cast to BIGINT for CLng. Buyer, Seller and Activ are
                ' fixed at 1.
                Using Cmd As New SqlCommand("INSERT INTO Define_People (Nam ,Tell1 ,Tell2 ,Address ,PostalCode ,NamCo ,Buyer ,Seller ,Other ,GValue ,GValueMon ,AllMoney ,State ,Rate ,IdOstan ,IdCity ,IdPart ,Activ ,ChkIdGroup ,IdGroup ,D_Dat) VALUES (@Nam ,@Tell1 ,@Tell2 ,@Address ,@PostalCode ,@NamCo ,1 ,1 ,0 ,0 ,0 ,0 ,N'بی حساب' ,0 ,@IdOstan ,@IdCity ,@IdPart ,1 ,1 ,1 ,@D_Dat) SELECT CAST(SCOPE_IDENTITY() AS BIGINT)", ConectionBank, Trans)
                    Cmd.Parameters.AddWithValue("@Nam", Nam)
                    Cmd.Parameters.AddWithValue("@Tell1", TxtTell.Text.Trim)
                    Cmd.Parameters.AddWithValue("@Tell2", "")
                    Cmd.Parameters.AddWithValue("@Address", PeopleAddress(TxtCountry.Text, TxtState.Text, TxtCity.Text, TxtAddress1.Text, TxtAddress2.Text))
                    Cmd.Parameters.AddWithValue("@PostalCode", TxtPostalCose.Text.Trim)
                    Cmd.Parameters.AddWithValue("@NamCo", TxtCompany.Text.Trim)
                    Cmd.Parameters.AddWithValue("@IdOstan", DtPart.Rows(0)("IdOstan"))
                    Cmd.Parameters.AddWithValue("@IdCity", DtPart.Rows(0)("IdCity"))
                    Cmd.Parameters.AddWithValue("@IdPart", DtPart.Rows(0)("Code"))
                    Cmd.Parameters.AddWithValue("@D_Dat", GetDate(0))
                    IdPeople = CLng(Cmd.ExecuteScalar)
                End Using
            End If
            ' Val reads only leading digits, so an empty or non-numeric TxtId gives 0. In that
            ' case only the party is saved and no link row is written.
            If CLng(Val(TxtId.Text)) <> 0 Then
                ' Deleting before inserting keeps at most one link per web customer, and
                ' confirming again replaces it. Both statements share the party's transaction.
                Using Cmd As New SqlCommand("DELETE FROM StoreCustomerSync WHERE IdCustomerWp=@IdCustomerWp INSERT INTO StoreCustomerSync (IdCustomerWp ,IdCustomerLordabex) VALUES (@IdCustomerWp ,@IdCustomerLordabex)", ConectionBank, Trans)
                    Cmd.Parameters.AddWithValue("@IdCustomerWp", CLng(Val(TxtId.Text)))
                    Cmd.Parameters.AddWithValue("@IdCustomerLordabex", IdPeople)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            ' Both branches have begun Trans by this point, so the party and its link are
            ' committed together.
            Trans.Commit()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The trace is written only after the commit and the close.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سفارشات فروشگاه اینترنتی", "تایید طرف حساب", "طرف حساب: " & IdPeople & " مشتری سایت: " & TxtId.Text, "")
            Me.Close()
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so a failure that comes later,
            ' such as in TraceUser, skips Rollback.
            If Trans IsNot Nothing AndAlso Trans.Connection IsNot Nothing Then Trans.Rollback()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCustomerSync", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Cancel closes without writing anything.
        Me.Close()
    End Sub
End Class
