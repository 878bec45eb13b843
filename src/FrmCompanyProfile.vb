Imports System.Data.SqlClient
Imports System.Security.Cryptography

''' <summary>
''' The company profile (Define_ProfileCompany, one row), asked for by FrmWebSetting when there is
''' none. Each value is stored encrypted with Security, as FrmWebSetting.GetCompanyInfo reads it;
''' the activity boxes are stored as "1" or "0". The lock number and period count are not entered here.
''' </summary>
Public Class FrmCompanyProfile
    ''' <summary>
    ''' Des gets its IV and key from Sec in Load, and both Load and BtnSave_Click build their
    ''' decryptor and encryptor from it, so saving relies on Load having run first on this instance.
    ''' </summary>
    Dim Des As New DESCryptoServiceProvider
    Dim Sec As New Security

    ''' <summary>
    ''' Each key is both a Define_ProfileCompany column name and a parameter name. The save
    ''' statement is built from these keys, but the Load query lists its columns by hand, so a new
    ''' box must be added in both places.
    ''' </summary>
    Private Function ActivityBoxes() As Dictionary(Of String, CheckBox)
        Return New Dictionary(Of String, CheckBox) From {{"Dairy", ChkDairy}, {"Foodstuffs", ChkFoodstuffs}, {"Cosmetics", ChkCosmetics}, {"Medicine", ChkMedicine}, {"SpareParts", ChkSpareParts},
                                                          {"Washer", ChkWasher}, {"Building", ChkBuilding}, {"Sanitary", ChkSanitary}, {"HomeAppliances", ChkHomeAppliances}}
    End Function

    Private Function TextBoxes() As Dictionary(Of String, TextBox)
        Return New Dictionary(Of String, TextBox) From {{"CompanyName", TxtCompanyName}, {"OwnerNamAndFamily", TxtOwnerNamAndFamily}, {"Ostan", TxtOstan}, {"City", TxtCity}, {"Mobile", TxtMobile}, {"Tell", TxtTell}}
    End Function

    Private Sub FrmCompanyProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The IV and key are set before any CreateDecryptor or CreateEncryptor call; a
            ' transform created earlier would not use them.
            Des.IV = Sec.Kiv
            Des.Key = Sec.Kkey
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT TOP 1 CompanyName,OwnerNamAndFamily,Ostan,City,Mobile,Tell,Dairy,Foodstuffs,Cosmetics,Medicine,SpareParts,Washer,Building,Sanitary,HomeAppliances FROM Define_ProfileCompany", DataSource)
                Da.Fill(Dt)
            End Using
            ' With no profile row the boxes stay empty and unticked, and a later save takes the
            ' INSERT branch.
            If Dt.Rows.Count = 0 Then Exit Sub
            For Each T In TextBoxes()
                ' A NULL column is skipped, so that box keeps its designer text; any other value
                ' is read as the encrypted bytes of a string.
                If Dt.Rows(0)(T.Key) IsNot DBNull.Value Then T.Value.Text = Sec.StringDecrypt(CType(Dt.Rows(0)(T.Key), Byte()), Des.CreateDecryptor)
            Next
            For Each C In ActivityBoxes()
                ' A box is ticked only when its value decrypts to exactly "1". Any other text, "0"
                ' included, leaves it unticked.
                If Dt.Rows(0)(C.Key) IsNot DBNull.Value Then C.Value.Checked = Sec.StringDecrypt(CType(Dt.Rows(0)(C.Key), Byte()), Des.CreateDecryptor) = "1"
            Next
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "FrmCompanyProfile_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The company and owner names are required, and the mobile number is 11 digits starting with 09.
    ''' </summary>
    Private Function CheckInput() As Boolean
        If TxtCompanyName.Text.Trim = "" Or TxtOwnerNamAndFamily.Text.Trim = "" Then
            MessageBox.Show("نام شرکت و نام مدیر را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ' The trimmed text must be 11 digits starting with 09: "09000000000" passes, while
        ' "9000000000" (10 digits) and "+989000000000" fail.
        If Not System.Text.RegularExpressions.Regex.IsMatch(TxtMobile.Text.Trim, "^09[0-9]{9}$") Then
            MessageBox.Show("شماره تلفن همراه معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtMobile.Focus()
            Return False
        End If
        ' At least one activity must be ticked.
        If Not ActivityBoxes.Values.Any(Function(c) c.Checked) Then
            MessageBox.Show("زمینه فعالیت را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Validation runs before the Try, so a rejected form never touches the connection.
        If Not CheckInput() Then Exit Sub
        Try
            Dim Names As New List(Of String)
            Using Cmd As New SqlCommand("", ConectionBank)
                For Each T In TextBoxes()
                    Names.Add(T.Key)
                    ' Each text is trimmed, then encrypted into bytes and sent as a VarBinary
                    ' parameter named after its column.
                    Cmd.Parameters.Add("@" & T.Key, SqlDbType.VarBinary).Value = Sec.StringEncrypt(T.Value.Text.Trim, Des.CreateEncryptor)
                Next
                For Each C In ActivityBoxes()
                    Names.Add(C.Key)
                    Cmd.Parameters.Add("@" & C.Key, SqlDbType.VarBinary).Value = Sec.StringEncrypt(If(C.Value.Checked, "1", "0"), Des.CreateEncryptor)
                Next
                ' One batch stores the profile whether or not a row exists. For example: "UPDATE
                ' Define_ProfileCompany SET
                ' CompanyName=@CompanyName,...,HomeAppliances=@HomeAppliances", or an INSERT with
                ' the same 15 names. The UPDATE has no WHERE, so every row in the table gets these
                ' values.
                Cmd.CommandText = "IF EXISTS (SELECT 1 FROM Define_ProfileCompany) UPDATE Define_ProfileCompany SET " & String.Join(",", Names.Select(Function(n) n & "=@" & n)) &
                                  " ELSE INSERT INTO Define_ProfileCompany (" & String.Join(",", Names) & ") VALUES (" & String.Join(",", Names.Select(Function(n) "@" & n)) & ")"
                ' The shared connection is opened only when needed, and it is closed again on both
                ' the success path and the error path.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Me.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Closing here discards any edits without saving.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
