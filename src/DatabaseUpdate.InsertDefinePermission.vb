Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.SqlTypes
Partial Module DatabaseUpdate
    ''' <summary>
    ''' Builds one multi-row INSERT that adds a permission tree for the account in Id_Account to
    ''' tbl_Define_Permission. First it reads seven values from the first row of DB_Info over
    ''' ConectionBank, falling back to encrypted "0" when the table is empty or the read throws. It
    ''' then doubles the quotes in every value, appends one tuple per entry, trims the trailing
    ''' comma, and runs the statement over ManageCyvovoConectionBank. Both connections are closed on
    ''' every path. Any failure is swallowed, so the caller cannot tell whether any rows were
    ''' written.
    ''' </summary>
    Public Sub insert_data_into_tbl_Define_Permission()
        Try
            ' Key and IV are set once here. Every later CreateEncryptor call builds a fresh
            ' encryptor from them. If either assignment throws, control goes straight to the outer
            ' catch: both connections are closed and no INSERT is ever sent.
            Dim Des As New DESCryptoServiceProvider()
            Dim mySecurity As New Security
            Des.IV = mySecurity.Kiv
            Des.Key = mySecurity.Kkey
            ' Every tuple appended below must give its six values in exactly this column order:
            ' accountingId, FrmName, ObjectName, Caption, isForm, Parent_Id. Adding or reordering
            ' a column here means editing every tuple in the method, not just this prefix.
            Dim state As String = "INSERT INTO [dbo].[tbl_Define_Permission] (accountingId,FrmName,ObjectName,Caption,isForm,Parent_Id) VALUES "
            ' S holds the encrypted "1" turned into a string, so it can sit inside an N'…' literal
            ' as the isForm value. It is assigned again before any tuple is built, and the tuples
            ' use that later value.
            Dim S As String = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("1", Des.CreateEncryptor))
            Dim x As String = mySecurity.StringDecrypt(mySecurity.UnicodeStringToBytes(S), Des.CreateDecryptor)
            Dim reader As SqlDataReader = Nothing
            ' The connection is opened only when needed. The method still closes it before
            ' returning, so a caller that had ConectionBank open will find it closed afterwards.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' These seven strings carry the isForm value for rows tied to optional features. The
            ' Double, Batch, CRM, mobile pay, MiladiDate and Ver5Light rows take one of these
            ' instead of S. Both branches below and the catch assign all seven, so each one is set
            ' before the tuples use it.
            Dim StateDouble_State As String
            Dim StatePartNumber As String
            Dim StateExp_State As String
            Dim MiladiDate As String
            Dim CRMState As String
            Dim GetPayMobileState As String
            Dim Ver5Light As String
            ' The reader has only this one query. A column name that DB_Info lacks makes
            ' ExecuteReader throw, and the inner catch turns that into the encrypted "0" defaults
            ' instead of ending the method. ConectionBank stays open after the reader, until near
            ' the end of the method.
            Using cmd1 As New SqlClient.SqlCommand("SELECT Exp_State,Double_State,PartNumber,MiladiDate,CRM,Ver5Light,GetPayMobile FROM DB_Info", ConectionBank)

                Try
                    ' Any failure from here to the reader's Close, including bad data in one
                    ' column, lands in the inner catch. That catch resets all seven values, not
                    ' only the one that failed.
                    reader = cmd1.ExecuteReader()
                    ' Only the first row of DB_Info is used, because Read is called once with no
                    ' loop. Extra rows are ignored. An empty table takes the Else branch.
                    If reader.HasRows Then
                        reader.Read()
                        ' These stored bytes are converted to a string as they stand, with no
                        ' encryption step. DB_Info must therefore already hold them in the same
                        ' form the isForm column expects. MiladiDate below is the one value that
                        ' is encrypted here.
                        StateDouble_State = mySecurity.UnicodeBytesToString(reader("Double_State"))
                        StatePartNumber = mySecurity.UnicodeBytesToString(reader("PartNumber"))
                        StateExp_State = mySecurity.UnicodeBytesToString(reader("Exp_State"))
                        ' MiladiDate is read as a plain value, turned into text by CStr, and
                        ' encrypted here. CStr on DBNull throws InvalidCastException. A NULL
                        ' MiladiDate therefore sends control to the catch, which overwrites the
                        ' three values already read above with encrypted "0" as well.
                        MiladiDate = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt(CStr(reader("MiladiDate")), Des.CreateEncryptor))
                        CRMState = mySecurity.UnicodeBytesToString(reader("CRM"))
                        GetPayMobileState = mySecurity.UnicodeBytesToString(reader("GetPayMobile"))
                        ' Ver5Light is the last value read. If any column conversion above throws,
                        ' this line never runs, and the catch supplies all seven values.
                        Ver5Light = mySecurity.UnicodeBytesToString(reader("Ver5Light"))
                    Else
                        ' When DB_Info has no row, each feature value is made the same way S is,
                        ' but from "0" instead of "1". Every feature-gated row then gets the "0"
                        ' form rather than the value S carries.
                        StateDouble_State = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        StatePartNumber = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        StateExp_State = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        MiladiDate = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        CRMState = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        GetPayMobileState = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                        Ver5Light = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    End If
                    ' The reader is closed before any INSERT work, which frees ConectionBank. The
                    ' INSERT itself runs on the other connection, ManageCyvovoConectionBank.
                    reader.Close()
                Catch ex As Exception
                    ' The catch gives the same seven defaults as an empty DB_Info. A missing
                    ' column, a NULL MiladiDate and a failed query all end in this state.
                    StateDouble_State = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    StatePartNumber = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    StateExp_State = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    MiladiDate = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    CRMState = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    GetPayMobileState = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                    Ver5Light = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("0", Des.CreateEncryptor))
                End Try
                ' This is the S value every ordinary tuple carries. It is encrypted from "1"
                ' through a new encryptor built from the Key and IV set at the top.
                S = mySecurity.UnicodeBytesToString(mySecurity.StringEncrypt("1", Des.CreateEncryptor))
                ' The encrypted values may contain quote characters; double them for the SQL literals.
                S = Replace(S, "'", "''")
                ' The quote doubling runs after every branch, so read, encrypted and default
                ' values are all covered. For example, a value a'b becomes a''b, and inside
                ' N'a''b' SQL reads it back as a'b. Without this, one quote would end the literal
                ' early and the whole statement would fail.
                StateDouble_State = Replace(StateDouble_State, "'", "''")
                StatePartNumber = Replace(StatePartNumber, "'", "''")
                StateExp_State = Replace(StateExp_State, "'", "''")
                MiladiDate = Replace(MiladiDate, "'", "''")
                CRMState = Replace(CRMState, "'", "''")
                GetPayMobileState = Replace(GetPayMobileState, "'", "''")
                ' These seven replacements must stay after the values are assigned and before the
                ' first tuple is built. Moving a tuple above them would embed an unescaped value.
                Ver5Light = Replace(Ver5Light, "'", "''")
                ' This is a root row: FrmName and ObjectName are both 'Define', and its Parent_Id
                ' code is two digits, '01'. The non-N literals cast to VARBINARY store single-byte
                ' text, so 'Define' is 6 bytes. The N caption is stored as UTF-16, so N'Define'
                ' would be 12 bytes, and the two forms never compare equal. Each tuple ends with a
                ' comma; the last one is trimmed before running.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define' AS VARBINARY(MAX)),CAST(N'تعاریف' AS VARBINARY(MAX)),N'" & S & "','01'),"
                ' A child row names its parent's ObjectName in FrmName and extends the parent's
                ' code by two digits. Here the parent is 'Define' with '01', so Define_City gets
                ' '01' + '01' = '0101'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_City' AS VARBINARY(MAX)),CAST(N'مناطق' AS VARBINARY(MAX)),N'" & S & "','0101'),"
                ' This is the third level: Define_City_Ostan takes '0101' + '01' = '010101'. The
                ' code length is twice the depth, so this six-character code sits three levels
                ' down.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City' AS VARBINARY(MAX)),CAST('Define_City_Ostan' AS VARBINARY(MAX)),CAST(N'استان' AS VARBINARY(MAX)),N'" & S & "','010101'),"
                ' Actions under a group are numbered by their position: Add 01, Del 02, Edit 03.
                ' Define_City_Ostan_Add gets '010101' + '01' = '01010101', which is the fourth
                ' level with eight characters.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Ostan' AS VARBINARY(MAX)),CAST('Define_City_Ostan_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01010101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Ostan' AS VARBINARY(MAX)),CAST('Define_City_Ostan_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01010102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Ostan' AS VARBINARY(MAX)),CAST('Define_City_Ostan_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01010103'),"
                ' The second subgroup of Define_City takes sibling number 02, giving '010102'. Its
                ' actions then take '01010201' to '01010203', following the same Add, Del, Edit
                ' order.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City' AS VARBINARY(MAX)),CAST('Define_City_City' AS VARBINARY(MAX)),CAST(N'شهرستان' AS VARBINARY(MAX)),N'" & S & "','010102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_City' AS VARBINARY(MAX)),CAST('Define_City_City_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01010201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_City' AS VARBINARY(MAX)),CAST('Define_City_City_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01010202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_City' AS VARBINARY(MAX)),CAST('Define_City_City_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01010203'),"
                ' Define_City_Part is the third subgroup, '010103'. Its three actions end the
                ' Define_City subtree with '01010301' to '01010303'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City' AS VARBINARY(MAX)),CAST('Define_City_Part' AS VARBINARY(MAX)),CAST(N'مسیر' AS VARBINARY(MAX)),N'" & S & "','010103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Part' AS VARBINARY(MAX)),CAST('Define_City_Part_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01010301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Part' AS VARBINARY(MAX)),CAST('Define_City_Part_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01010302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_City_Part' AS VARBINARY(MAX)),CAST('Define_City_Part_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01010303'),"
                ' Define_GroupP sits one level higher than the City subgroups, at '0102'. Its
                ' actions therefore get six-character codes, '010201' to '010203', not eight.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_GroupP' AS VARBINARY(MAX)),CAST(N'گروه های ویژه' AS VARBINARY(MAX)),N'" & S & "','0102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_GroupP' AS VARBINARY(MAX)),CAST('Define_GroupP_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_GroupP' AS VARBINARY(MAX)),CAST('Define_GroupP_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_GroupP' AS VARBINARY(MAX)),CAST('Define_GroupP_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010203'),"
                ' The first action here has ObjectName Define_TmpPeople_OK instead of an _Add
                ' suffix, but its code is still '010301'. The number follows the row's position
                ' under its parent, not the suffix of its name.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_TmpPeople' AS VARBINARY(MAX)),CAST(N'طرف حساب موقت' AS VARBINARY(MAX)),N'" & S & "','0103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_TmpPeople' AS VARBINARY(MAX)),CAST('Define_TmpPeople_OK' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_TmpPeople' AS VARBINARY(MAX)),CAST('Define_TmpPeople_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010302'),"
                ' Define_People has five actions, '010401' to '010405', adding Print and Active
                ' after the usual three. A group may have any count of actions, as long as each
                ' two-digit sibling number is unique under that parent.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_People' AS VARBINARY(MAX)),CAST(N'طرف حساب' AS VARBINARY(MAX)),N'" & S & "','0104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_People' AS VARBINARY(MAX)),CAST('Define_People_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_People' AS VARBINARY(MAX)),CAST('Define_People_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_People' AS VARBINARY(MAX)),CAST('Define_People_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010403'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_People' AS VARBINARY(MAX)),CAST('Define_People_Print' AS VARBINARY(MAX)),CAST(N'چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','010404'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_People' AS VARBINARY(MAX)),CAST('Define_People_Active' AS VARBINARY(MAX)),CAST(N'فعال سازی' AS VARBINARY(MAX)),N'" & S & "','010405'),"
                ' Define_Part, '0105', is a flat group with three direct actions. This flat
                ' pattern, one group row followed by Add, Del and Edit rows, is the most common
                ' shape in this list.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Part' AS VARBINARY(MAX)),CAST(N'پارت' AS VARBINARY(MAX)),N'" & S & "','0105'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Part' AS VARBINARY(MAX)),CAST('Define_Part_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Part' AS VARBINARY(MAX)),CAST('Define_Part_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Part' AS VARBINARY(MAX)),CAST('Define_Part_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010503'),"
                ' Define_Driver, '0106', holds three subgroups: _R '010601', _D '010602' and _Car
                ' '010603'. Each has three actions, so codes such as Define_Driver_Car_Edit reach
                ' eight characters: '010603' + '03' = '01060303'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Driver' AS VARBINARY(MAX)),CAST(N' مامور توزیع و راننده' AS VARBINARY(MAX)),N'" & S & "','0106'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_Driver_R' AS VARBINARY(MAX)),CAST(N' مامور توزیع' AS VARBINARY(MAX)),N'" & S & "','010601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_R' AS VARBINARY(MAX)),CAST('Define_Driver_R_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01060101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_R' AS VARBINARY(MAX)),CAST('Define_Driver_R_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01060102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_R' AS VARBINARY(MAX)),CAST('Define_Driver_R_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01060103'),"
                ' Define_Driver_D repeats the subgroup pattern at sibling 02. Its Edit row is
                ' '010602' + '03' = '01060203'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_Driver_D' AS VARBINARY(MAX)),CAST(N'راننده' AS VARBINARY(MAX)),N'" & S & "','010602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_D' AS VARBINARY(MAX)),CAST('Define_Driver_D_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01060201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_D' AS VARBINARY(MAX)),CAST('Define_Driver_D_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01060202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_D' AS VARBINARY(MAX)),CAST('Define_Driver_D_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01060203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_Driver_Car' AS VARBINARY(MAX)),CAST(N'وسیله حمل' AS VARBINARY(MAX)),N'" & S & "','010603'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_Car' AS VARBINARY(MAX)),CAST('Define_Driver_Car_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01060301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_Car' AS VARBINARY(MAX)),CAST('Define_Driver_Car_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01060302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver_Car' AS VARBINARY(MAX)),CAST('Define_Driver_Car_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01060303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_Box' AS VARBINARY(MAX)),CAST(N'صندوق' AS VARBINARY(MAX)),N'" & S & "','0107'),"
                ' The Define_Box actions extend the code of the Define_Box row, '0107', giving
                ' '010701' to '010703'. The code string alone sets each action's number.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Box' AS VARBINARY(MAX)),CAST('Define_Box_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Box' AS VARBINARY(MAX)),CAST('Define_Box_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Box' AS VARBINARY(MAX)),CAST('Define_Box_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010703'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_Bank' AS VARBINARY(MAX)),CAST(N'بانک' AS VARBINARY(MAX)),N'" & S & "','0108'),"
                ' The Define_Bank actions are numbered from the '0108' row, giving '010801' to
                ' '010803'. The next group, '0109', repeats the same three-action shape for
                ' Define_OtherBank.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Bank' AS VARBINARY(MAX)),CAST('Define_Bank_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010801'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Bank' AS VARBINARY(MAX)),CAST('Define_Bank_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010802'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Bank' AS VARBINARY(MAX)),CAST('Define_Bank_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010803'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Driver' AS VARBINARY(MAX)),CAST('Define_OtherBank' AS VARBINARY(MAX)),CAST(N'لیست بانک ها' AS VARBINARY(MAX)),N'" & S & "','0109'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_OtherBank' AS VARBINARY(MAX)),CAST('Define_OtherBank_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','010901'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_OtherBank' AS VARBINARY(MAX)),CAST('Define_OtherBank_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','010902'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_OtherBank' AS VARBINARY(MAX)),CAST('Define_OtherBank_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','010903'),"
                ' Manage_Chk_Bank is the tenth child of Define, written '0110'. Sibling numbers
                ' are always two zero-padded digits, so a level holds at most 99 children before
                ' the width would have to change.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST(N'دسته چک' AS VARBINARY(MAX)),N'" & S & "','0110'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','011001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','011002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','011003'),"
                ' Manage_Chk_Bank has five actions. Change takes 04 and Print 05, after the usual
                ' Add, Del and Edit, for codes '011001' to '011005'.
                state = state & "(" & Id_Account.ToString & ",CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank_Change' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت' AS VARBINARY(MAX)),N'" & S & "','011004'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage_Chk_Bank' AS VARBINARY(MAX)),CAST('Manage_Chk_Bank_Print' AS VARBINARY(MAX)),CAST(N'چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','011005'),"
                ' Define_Sarmayeh, '0111', splits into two subgroups, _One and _Two, each with
                ' three actions. Define_Amval, Define_Charge and Define_Daramad repeat this exact
                ' shape at '0112', '0113' and '0114'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Sarmayeh' AS VARBINARY(MAX)),CAST(N'سرمایه گذار' AS VARBINARY(MAX)),N'" & S & "','0111'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_One' AS VARBINARY(MAX)),CAST(N'گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','011101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_One' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01110101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_One' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01110102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_One' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01110103'),"
                ' This is the second subgroup of Define_Sarmayeh. Its actions extend '011102', so
                ' Define_Sarmayeh_Two_Del becomes '011102' + '02' = '01110202'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_Two' AS VARBINARY(MAX)),CAST(N'سرمایه گذار' AS VARBINARY(MAX)),N'" & S & "','011102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_Two' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01110201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_Two' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01110202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Sarmayeh_Two' AS VARBINARY(MAX)),CAST('Define_Sarmayeh_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01110203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Amval' AS VARBINARY(MAX)),CAST(N'اموال' AS VARBINARY(MAX)),N'" & S & "','0112'),"
                ' Define_Amval_One takes '011201' under the '0112' group. Its Edit action is
                ' '011201' + '03' = '01120103'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval' AS VARBINARY(MAX)),CAST('Define_Amval_One' AS VARBINARY(MAX)),CAST(N'گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','011201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_One' AS VARBINARY(MAX)),CAST('Define_Amval_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01120101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_One' AS VARBINARY(MAX)),CAST('Define_Amval_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01120102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_One' AS VARBINARY(MAX)),CAST('Define_Amval_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01120103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval' AS VARBINARY(MAX)),CAST('Define_Amval_Two' AS VARBINARY(MAX)),CAST(N'اموال' AS VARBINARY(MAX)),N'" & S & "','011202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_Two' AS VARBINARY(MAX)),CAST('Define_Amval_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01120201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_Two' AS VARBINARY(MAX)),CAST('Define_Amval_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01120202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Amval_Two' AS VARBINARY(MAX)),CAST('Define_Amval_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01120203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Charge' AS VARBINARY(MAX)),CAST(N'هزینه' AS VARBINARY(MAX)),N'" & S & "','0113'),"
                ' Define_Charge_One is '011301'. The Charge subtree then runs through '011302' and
                ' ends with '01130203' for Define_Charge_Two_Edit.
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge' AS VARBINARY(MAX)),CAST('Define_Charge_One' AS VARBINARY(MAX)),CAST(N'گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','011301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_One' AS VARBINARY(MAX)),CAST('Define_Charge_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01130101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_One' AS VARBINARY(MAX)),CAST('Define_Charge_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01130102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_One' AS VARBINARY(MAX)),CAST('Define_Charge_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01130103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge' AS VARBINARY(MAX)),CAST('Define_Charge_Two' AS VARBINARY(MAX)),CAST(N'هزینه' AS VARBINARY(MAX)),N'" & S & "','011302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_Two' AS VARBINARY(MAX)),CAST('Define_Charge_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01130201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_Two' AS VARBINARY(MAX)),CAST('Define_Charge_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01130202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Charge_Two' AS VARBINARY(MAX)),CAST('Define_Charge_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01130203'),"
                ' Define_Daramad is the fourteenth child of Define. Tracing its deepest row: '01'
                ' + '14' = '0114', then '0114' + '02' = '011402', then '011402' + '03' =
                ' '01140203' for Define_Daramad_Two_Edit.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Daramad' AS VARBINARY(MAX)),CAST(N'درآمد' AS VARBINARY(MAX)),N'" & S & "','0114'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad' AS VARBINARY(MAX)),CAST('Define_Daramad_One' AS VARBINARY(MAX)),CAST(N'گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','011401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_One' AS VARBINARY(MAX)),CAST('Define_Daramad_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01140101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_One' AS VARBINARY(MAX)),CAST('Define_Daramad_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01140102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_One' AS VARBINARY(MAX)),CAST('Define_Daramad_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01140103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad' AS VARBINARY(MAX)),CAST('Define_Daramad_Two' AS VARBINARY(MAX)),CAST(N'درآمد' AS VARBINARY(MAX)),N'" & S & "','011402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_Two' AS VARBINARY(MAX)),CAST('Define_Daramad_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01140201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_Two' AS VARBINARY(MAX)),CAST('Define_Daramad_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01140202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Daramad_Two' AS VARBINARY(MAX)),CAST('Define_Daramad_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01140203'),"
                ' Define_Service, Define_Visitor and Define_Anbar, '0115' to '0117', go back to
                ' the flat shape: one group row and three actions each.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Service' AS VARBINARY(MAX)),CAST(N'خدمات' AS VARBINARY(MAX)),N'" & S & "','0115'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Service' AS VARBINARY(MAX)),CAST('Define_Service_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','011501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Service' AS VARBINARY(MAX)),CAST('Define_Service_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','011502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Service' AS VARBINARY(MAX)),CAST('Define_Service_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','011503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Visitor' AS VARBINARY(MAX)),CAST(N'ویزیتور' AS VARBINARY(MAX)),N'" & S & "','0116'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Visitor' AS VARBINARY(MAX)),CAST('Define_Visitor_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','011601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Visitor' AS VARBINARY(MAX)),CAST('Define_Visitor_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','011602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Visitor' AS VARBINARY(MAX)),CAST('Define_Visitor_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','011603'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Anbar' AS VARBINARY(MAX)),CAST(N'انبار' AS VARBINARY(MAX)),N'" & S & "','0117'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Anbar' AS VARBINARY(MAX)),CAST('Define_Anbar_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','011701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Anbar' AS VARBINARY(MAX)),CAST('Define_Anbar_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','011702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Anbar' AS VARBINARY(MAX)),CAST('Define_Anbar_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','011703'),"
                ' Define_Group, '0118', holds two subgroups, _One '011801' and _Two '011802', each
                ' with three eight-character actions.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Group' AS VARBINARY(MAX)),CAST(N'گروه کالا' AS VARBINARY(MAX)),N'" & S & "','0118'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group' AS VARBINARY(MAX)),CAST('Define_Group_One' AS VARBINARY(MAX)),CAST(N'گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','011801'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_One' AS VARBINARY(MAX)),CAST('Define_Group_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01180101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_One' AS VARBINARY(MAX)),CAST('Define_Group_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01180102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_One' AS VARBINARY(MAX)),CAST('Define_Group_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01180103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group' AS VARBINARY(MAX)),CAST('Define_Group_Two' AS VARBINARY(MAX)),CAST(N'گروه فرعی' AS VARBINARY(MAX)),N'" & S & "','011802'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_Two' AS VARBINARY(MAX)),CAST('Define_Group_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01180201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_Two' AS VARBINARY(MAX)),CAST('Define_Group_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01180202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Group_Two' AS VARBINARY(MAX)),CAST('Define_Group_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01180203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Vahed' AS VARBINARY(MAX)),CAST(N'واحد شمارش' AS VARBINARY(MAX)),N'" & S & "','0119'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Vahed' AS VARBINARY(MAX)),CAST('Define_Vahed_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','011901'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Vahed' AS VARBINARY(MAX)),CAST('Define_Vahed_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','011902'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Vahed' AS VARBINARY(MAX)),CAST('Define_Vahed_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','011903'),"
                ' Define_Kala, '0120', is a flat group with three actions, '012001' to '012003'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_Kala' AS VARBINARY(MAX)),CAST(N'کالا' AS VARBINARY(MAX)),N'" & S & "','0120'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Kala' AS VARBINARY(MAX)),CAST('Define_Kala_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Kala' AS VARBINARY(MAX)),CAST('Define_Kala_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_Kala' AS VARBINARY(MAX)),CAST('Define_Kala_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012003'),"
                ' Define_KalaCost has five actions and no plain Del row. They are numbered 01 to
                ' 05 in the order listed: Add, Edit, DelCity, DelCost, EditCost.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST(N'رابطه کالا و قیمت در شهرستان' AS VARBINARY(MAX)),N'" & S & "','0121'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST('Define_KalaCost_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST('Define_KalaCost_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST('Define_KalaCost_DelCity' AS VARBINARY(MAX)),CAST(N'حذف شهرستان' AS VARBINARY(MAX)),N'" & S & "','012103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST('Define_KalaCost_DelCost' AS VARBINARY(MAX)),CAST(N'سرينةوةقیمت' AS VARBINARY(MAX)),N'" & S & "','012104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaCost' AS VARBINARY(MAX)),CAST('Define_KalaCost_EditCost' AS VARBINARY(MAX)),CAST(N'تغییر قیمت' AS VARBINARY(MAX)),N'" & S & "','012105'),"
                ' Define_KalaSCost adds a Print action as its fourth child, '012204'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_KalaSCost' AS VARBINARY(MAX)),CAST(N'کالا و قیمت ویژه' AS VARBINARY(MAX)),N'" & S & "','0122'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaSCost' AS VARBINARY(MAX)),CAST('Define_KalaSCost_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaSCost' AS VARBINARY(MAX)),CAST('Define_KalaSCost_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaSCost' AS VARBINARY(MAX)),CAST('Define_KalaSCost_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaSCost' AS VARBINARY(MAX)),CAST('Define_KalaSCost_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','012204'),"
                ' Define_KalaDiscount through Define_UserGol, '0123' to '0126', are four flat
                ' groups with three actions each. Their sibling numbers continue without gaps
                ' under '01'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_KalaDiscount' AS VARBINARY(MAX)),CAST(N' کالا و جایزه' AS VARBINARY(MAX)),N'" & S & "','0123'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaDiscount' AS VARBINARY(MAX)),CAST('Define_KalaDiscount_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaDiscount' AS VARBINARY(MAX)),CAST('Define_KalaDiscount_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaDiscount' AS VARBINARY(MAX)),CAST('Define_KalaDiscount_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_KalaRate' AS VARBINARY(MAX)),CAST(N' کالا و وعده تسویه' AS VARBINARY(MAX)),N'" & S & "','0124'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaRate' AS VARBINARY(MAX)),CAST('Define_KalaRate_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaRate' AS VARBINARY(MAX)),CAST('Define_KalaRate_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_KalaRate' AS VARBINARY(MAX)),CAST('Define_KalaRate_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012403'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_VisitGol' AS VARBINARY(MAX)),CAST(N'ویزیتور و فروش هدف' AS VARBINARY(MAX)),N'" & S & "','0125'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_VisitGol' AS VARBINARY(MAX)),CAST('Define_VisitGol_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_VisitGol' AS VARBINARY(MAX)),CAST('Define_VisitGol_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_VisitGol' AS VARBINARY(MAX)),CAST('Define_VisitGol_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_UserGol' AS VARBINARY(MAX)),CAST(N'کاربر و فروش هدف' AS VARBINARY(MAX)),N'" & S & "','0126'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_UserGol' AS VARBINARY(MAX)),CAST('Define_UserGol_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','012601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_UserGol' AS VARBINARY(MAX)),CAST('Define_UserGol_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define_UserGol' AS VARBINARY(MAX)),CAST('Define_UserGol_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012603'),"
                ' Kala_OneTime numbers Save, Del, Edit and Print as 01 to 04, giving '012701' to
                ' '012704'. Its first action is named _Save, not _Add.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Kala_OneTime' AS VARBINARY(MAX)),CAST(N'موجودی اولیه کالا' AS VARBINARY(MAX)),N'" & S & "','0127'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Kala_OneTime' AS VARBINARY(MAX)),CAST('Kala_OneTime_Save' AS VARBINARY(MAX)),CAST(N'ثبت' AS VARBINARY(MAX)),N'" & S & "','012701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Kala_OneTime' AS VARBINARY(MAX)),CAST('Kala_OneTime_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','012702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Kala_OneTime' AS VARBINARY(MAX)),CAST('Kala_OneTime_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','012703'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Kala_OneTime' AS VARBINARY(MAX)),CAST('Kala_OneTime_Print' AS VARBINARY(MAX)),CAST(N'چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','012704'),"
                ' Check_OnTime, '0128', holds two subgroups, each with four actions that end in
                ' Print. This gives eight-character codes from '01280101' to '01280204'.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Check_OnTime' AS VARBINARY(MAX)),CAST(N'موجودی اولیه اسناد' AS VARBINARY(MAX)),N'" & S & "','0128'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime' AS VARBINARY(MAX)),CAST('Check_OnTime_One' AS VARBINARY(MAX)),CAST(N'اسناد دریافتی' AS VARBINARY(MAX)),N'" & S & "','012801'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_One' AS VARBINARY(MAX)),CAST('Check_OnTime_One_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01280101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_One' AS VARBINARY(MAX)),CAST('Check_OnTime_One_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01280102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_One' AS VARBINARY(MAX)),CAST('Check_OnTime_One_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01280103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_One' AS VARBINARY(MAX)),CAST('Check_OnTime_One_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','01280104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime' AS VARBINARY(MAX)),CAST('Check_OnTime_Two' AS VARBINARY(MAX)),CAST(N'اسناد پرداختی' AS VARBINARY(MAX)),N'" & S & "','012802'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_Two' AS VARBINARY(MAX)),CAST('Check_OnTime_Two_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','01280201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_Two' AS VARBINARY(MAX)),CAST('Check_OnTime_Two_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','01280202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_Two' AS VARBINARY(MAX)),CAST('Check_OnTime_Two_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','01280203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Check_OnTime_Two' AS VARBINARY(MAX)),CAST('Check_OnTime_Two_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','01280204'),"
                ' TrazOne, '0129', has a single Print child, '012901'. A group with one action
                ' still takes the two-digit suffix 01.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('TrazOne' AS VARBINARY(MAX)),CAST(N'تراز اول دوره' AS VARBINARY(MAX)),N'" & S & "','0129'),"
                state = state & "(" & Id_Account.ToString & ",CAST('TrazOne' AS VARBINARY(MAX)),CAST('TrazOne_Print' AS VARBINARY(MAX)),CAST(N'چاپ تراز' AS VARBINARY(MAX)),N'" & S & "','012901'),"
                ' Define_PeoplelistPrint '0130' and Define_ListKalaAddMon '0131' are leaves with
                ' no action rows. These are the last two children of the '01' root.
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_PeoplelistPrint' AS VARBINARY(MAX)),CAST(N' چاپ لیست مشتریان' AS VARBINARY(MAX)),N'" & S & "','0130'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Define' AS VARBINARY(MAX)),CAST('Define_ListKalaAddMon' AS VARBINARY(MAX)),CAST(N'کالاهای دارای ارزش افزوده' AS VARBINARY(MAX)),N'" & S & "','0131'),"

                ' Account is the second root. FrmName equals ObjectName and the code is '02', so
                ' every row in this subtree starts with '02'.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('Account' AS VARBINARY(MAX)),CAST(N'عملیات حسابداری' AS VARBINARY(MAX)),N'" & S & "','02'),"
                ' Factor, '0201', has ten subtypes named Factor_0 to Factor_9. Factor_n takes
                ' sibling number n + 1, so Factor_0 is '020101' and Factor_9 is '020110'.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('Factor' AS VARBINARY(MAX)),CAST(N'فاکتور' AS VARBINARY(MAX)),N'" & S & "','0201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_0' AS VARBINARY(MAX)),CAST(N'خرید' AS VARBINARY(MAX)),N'" & S & "','020101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_1' AS VARBINARY(MAX)),CAST(N'برگشت ازخرید' AS VARBINARY(MAX)),N'" & S & "','020102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_2' AS VARBINARY(MAX)),CAST(N'خرید امانی' AS VARBINARY(MAX)),N'" & S & "','020103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_3' AS VARBINARY(MAX)),CAST(N'فروش' AS VARBINARY(MAX)),N'" & S & "','020104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_4' AS VARBINARY(MAX)),CAST(N'برگشت ازفروش' AS VARBINARY(MAX)),N'" & S & "','020105'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_5' AS VARBINARY(MAX)),CAST(N'فروش امانی' AS VARBINARY(MAX)),N'" & S & "','020106'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_6' AS VARBINARY(MAX)),CAST(N'ضایعات' AS VARBINARY(MAX)),N'" & S & "','020107'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_7' AS VARBINARY(MAX)),CAST(N'پيش فاکتور' AS VARBINARY(MAX)),N'" & S & "','020108'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_8' AS VARBINARY(MAX)),CAST(N'خدمات' AS VARBINARY(MAX)),N'" & S & "','020109'),"
                ' Factor_9 is the tenth subtype: 9 + 1 = 10, giving '0201' + '10' = '020110'. It
                ' is the only Factor subtype that has action rows below it.
                state = state & "(" & Id_Account.ToString & ",CAST('Factor' AS VARBINARY(MAX)),CAST('Factor_9' AS VARBINARY(MAX)),CAST(N'کسری فاکتور' AS VARBINARY(MAX)),N'" & S & "','020110'),"

                ' These actions extend Factor_9's code: '020110' + '01' = '02011001'. They follow
                ' the usual Add, Del, Edit order.
                state = state & "(" & Id_Account.ToString & ",CAST('Factor_9' AS VARBINARY(MAX)),CAST('Factor_9_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02011001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor_9' AS VARBINARY(MAX)),CAST('Factor_9_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02011002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Factor_9' AS VARBINARY(MAX)),CAST('Factor_9_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02011003'),"

                ' ManageFactor, '0202', has ten actions. The tenth, PrintList, is '020210'.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('ManageFactor' AS VARBINARY(MAX)),CAST(N'مدیریت فاکتور سیستم' AS VARBINARY(MAX)),N'" & S & "','0202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_Del' AS VARBINARY(MAX)),CAST(N'حذفي فاکتور' AS VARBINARY(MAX)),N'" & S & "','020201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_Show' AS VARBINARY(MAX)),CAST(N'ریز فاکتور' AS VARBINARY(MAX)),N'" & S & "','020202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش فاکتور' AS VARBINARY(MAX)),N'" & S & "','020203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_PrintFac' AS VARBINARY(MAX)),CAST(N'چاپ فاکتور' AS VARBINARY(MAX)),N'" & S & "','020204'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_PrintAnbar' AS VARBINARY(MAX)),CAST(N'چاپ رسید' AS VARBINARY(MAX)),N'" & S & "','020205'),"
                ' The actions from AllPrint on, '020206' to '020210', continue ManageFactor's
                ' count. Inserting a new action in the middle would mean renumbering every later
                ' sibling.
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_AllPrint' AS VARBINARY(MAX)),CAST(N'چاپ متوالی' AS VARBINARY(MAX)),N'" & S & "','020206'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_PrintFish' AS VARBINARY(MAX)),CAST(N'چاپ فيش' AS VARBINARY(MAX)),N'" & S & "','020207'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_SMS' AS VARBINARY(MAX)),CAST(N'ارسال SMS' AS VARBINARY(MAX)),N'" & S & "','020208'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_Convert' AS VARBINARY(MAX)),CAST(N'تبدیل' AS VARBINARY(MAX)),N'" & S & "','020209'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactor' AS VARBINARY(MAX)),CAST('ManageFactor_PrintList' AS VARBINARY(MAX)),CAST(N'چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','020210'),"

                ' ManageFactorM, '0203', has six actions. Four of them change state, coded
                ' '020303' to '020306'.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('ManageFactorM' AS VARBINARY(MAX)),CAST(N'مدیریت فاکتور موبایل' AS VARBINARY(MAX)),N'" & S & "','0203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_Del' AS VARBINARY(MAX)),CAST(N'حذفي فاکتور' AS VARBINARY(MAX)),N'" & S & "','020301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_Show' AS VARBINARY(MAX)),CAST(N'ریز فاکتور' AS VARBINARY(MAX)),N'" & S & "','020302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_ChangeFrosh' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت به فروش' AS VARBINARY(MAX)),N'" & S & "','020303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_ChangePish' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت به پیش فاکتور' AS VARBINARY(MAX)),N'" & S & "','020304'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_ChangeNo' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت به رد' AS VARBINARY(MAX)),N'" & S & "','020305'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFactorM' AS VARBINARY(MAX)),CAST('ManageFactorM_ChangeCur' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت به درجریان' AS VARBINARY(MAX)),N'" & S & "','020306'),"

                ' ManageChk, '0204', splits into _Get '020401' and _Pay '020402'. Each holds four
                ' actions, so the codes run from '02040101' to '02040204'.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('ManageChk' AS VARBINARY(MAX)),CAST(N'مدیریت چک' AS VARBINARY(MAX)),N'" & S & "','0204'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk' AS VARBINARY(MAX)),CAST('ManageChk_Get' AS VARBINARY(MAX)),CAST(N' اسناد دریافتی' AS VARBINARY(MAX)),N'" & S & "','020401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Get' AS VARBINARY(MAX)),CAST('ManageChk_Get_Change' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت' AS VARBINARY(MAX)),N'" & S & "','02040101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Get' AS VARBINARY(MAX)),CAST('ManageChk_Get_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02040102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Get' AS VARBINARY(MAX)),CAST('ManageChk_Get_State' AS VARBINARY(MAX)),CAST(N'سابقه چک' AS VARBINARY(MAX)),N'" & S & "','02040103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Get' AS VARBINARY(MAX)),CAST('ManageChk_Get_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش توضیحات' AS VARBINARY(MAX)),N'" & S & "','02040104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk' AS VARBINARY(MAX)),CAST('ManageChk_Pay' AS VARBINARY(MAX)),CAST(N' اسناد پرداختی' AS VARBINARY(MAX)),N'" & S & "','020402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Pay' AS VARBINARY(MAX)),CAST('ManageChk_Pay_Change' AS VARBINARY(MAX)),CAST(N'تغییر وضعیت' AS VARBINARY(MAX)),N'" & S & "','02040201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Pay' AS VARBINARY(MAX)),CAST('ManageChk_Pay_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02040202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Pay' AS VARBINARY(MAX)),CAST('ManageChk_Pay_State' AS VARBINARY(MAX)),CAST(N'سابقه چک' AS VARBINARY(MAX)),N'" & S & "','02040203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageChk_Pay' AS VARBINARY(MAX)),CAST('ManageChk_Pay_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش توضیحات' AS VARBINARY(MAX)),N'" & S & "','02040204'),"

                ' DayWork, '0205', has seventeen subgroups, '020501' to '020517'. Most carry Add,
                ' Del and Edit, and some add Print as 04.
                state = state & "(" & Id_Account.ToString & ",CAST('Account' AS VARBINARY(MAX)),CAST('DayWork' AS VARBINARY(MAX)),CAST(N'امور روزانه' AS VARBINARY(MAX)),N'" & S & "','0205'),"

                ' DayWork_Get has four actions. Print is '02050104', four digits past its parent
                ' code '020501'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Get' AS VARBINARY(MAX)),CAST(N' دریافت ازطرف حساب' AS VARBINARY(MAX)),N'" & S & "','020501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Get' AS VARBINARY(MAX)),CAST('DayWork_Get_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Get' AS VARBINARY(MAX)),CAST('DayWork_Get_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Get' AS VARBINARY(MAX)),CAST('DayWork_Get_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Get' AS VARBINARY(MAX)),CAST('DayWork_Get_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050104'),"

                ' DayWork_Pay repeats DayWork_Get's four-action shape at sibling 02, ending with
                ' '02050204'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Pay' AS VARBINARY(MAX)),CAST(N' پرداخت به طرف حساب' AS VARBINARY(MAX)),N'" & S & "','020502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Pay' AS VARBINARY(MAX)),CAST('DayWork_Pay_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Pay' AS VARBINARY(MAX)),CAST('DayWork_Pay_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Pay' AS VARBINARY(MAX)),CAST('DayWork_Pay_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Pay' AS VARBINARY(MAX)),CAST('DayWork_Pay_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050204'),"

                ' DayWork_PTP is the third DayWork subgroup. Its Print action is '020503' + '04' =
                ' '02050304'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_PTP' AS VARBINARY(MAX)),CAST(N' طرف حساب به طرف حساب' AS VARBINARY(MAX)),N'" & S & "','020503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_PTP' AS VARBINARY(MAX)),CAST('DayWork_PTP_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_PTP' AS VARBINARY(MAX)),CAST('DayWork_PTP_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_PTP' AS VARBINARY(MAX)),CAST('DayWork_PTP_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_PTP' AS VARBINARY(MAX)),CAST('DayWork_PTP_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050304'),"

                ' DayWork_ChargeK and DayWork_Charge, '020504' and '020505', both carry four
                ' actions including Print.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_ChargeK' AS VARBINARY(MAX)),CAST(N' هرینه فاکتور  خرید' AS VARBINARY(MAX)),N'" & S & "','020504'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_ChargeK' AS VARBINARY(MAX)),CAST('DayWork_ChargeK_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_ChargeK' AS VARBINARY(MAX)),CAST('DayWork_ChargeK_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_ChargeK' AS VARBINARY(MAX)),CAST('DayWork_ChargeK_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050403'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_ChargeK' AS VARBINARY(MAX)),CAST('DayWork_ChargeK_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050404'),"

                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Charge' AS VARBINARY(MAX)),CAST(N' هزینه دیگر' AS VARBINARY(MAX)),N'" & S & "','020505'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Charge' AS VARBINARY(MAX)),CAST('DayWork_Charge_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Charge' AS VARBINARY(MAX)),CAST('DayWork_Charge_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Charge' AS VARBINARY(MAX)),CAST('DayWork_Charge_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Charge' AS VARBINARY(MAX)),CAST('DayWork_Charge_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050504'),"

                ' DayWork_Daramad is sibling 06, and its four actions run from '02050601' to
                ' '02050604'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Daramad' AS VARBINARY(MAX)),CAST(N' درآمد' AS VARBINARY(MAX)),N'" & S & "','020506'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Daramad' AS VARBINARY(MAX)),CAST('DayWork_Daramad_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Daramad' AS VARBINARY(MAX)),CAST('DayWork_Daramad_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Daramad' AS VARBINARY(MAX)),CAST('DayWork_Daramad_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050603'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Daramad' AS VARBINARY(MAX)),CAST('DayWork_Daramad_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02050604'),"

                ' DayWork_Amval has no Print row, so its children stop at 03. DayWork_Sarmayeh and
                ' DayWork_AddDecBox below have the same three-action shape.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Amval' AS VARBINARY(MAX)),CAST(N' اموال' AS VARBINARY(MAX)),N'" & S & "','020507'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Amval' AS VARBINARY(MAX)),CAST('DayWork_Amval_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Amval' AS VARBINARY(MAX)),CAST('DayWork_Amval_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Amval' AS VARBINARY(MAX)),CAST('DayWork_Amval_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050703'),"

                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Sarmayeh' AS VARBINARY(MAX)),CAST(N' سرمایه' AS VARBINARY(MAX)),N'" & S & "','020508'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Sarmayeh' AS VARBINARY(MAX)),CAST('DayWork_Sarmayeh_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050801'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Sarmayeh' AS VARBINARY(MAX)),CAST('DayWork_Sarmayeh_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050802'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Sarmayeh' AS VARBINARY(MAX)),CAST('DayWork_Sarmayeh_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050803'),"

                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_AddDecBox' AS VARBINARY(MAX)),CAST(N' اضافات و کسورات صندوق' AS VARBINARY(MAX)),N'" & S & "','020509'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBox' AS VARBINARY(MAX)),CAST('DayWork_AddDecBox_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02050901'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBox' AS VARBINARY(MAX)),CAST('DayWork_AddDecBox_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02050902'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBox' AS VARBINARY(MAX)),CAST('DayWork_AddDecBox_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02050903'),"

                ' DayWork_BoxBox is the tenth DayWork subgroup, coded '020510'. Its actions are
                ' '02051001' to '02051003'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_BoxBox' AS VARBINARY(MAX)),CAST(N' صندوق به صندوق' AS VARBINARY(MAX)),N'" & S & "','020510'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BoxBox' AS VARBINARY(MAX)),CAST('DayWork_BoxBox_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BoxBox' AS VARBINARY(MAX)),CAST('DayWork_BoxBox_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BoxBox' AS VARBINARY(MAX)),CAST('DayWork_BoxBox_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051003'),"

                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_AddDecBank' AS VARBINARY(MAX)),CAST(N' اضافات و کسورات بانک' AS VARBINARY(MAX)),N'" & S & "','020511'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBank' AS VARBINARY(MAX)),CAST('DayWork_AddDecBank_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBank' AS VARBINARY(MAX)),CAST('DayWork_AddDecBank_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_AddDecBank' AS VARBINARY(MAX)),CAST('DayWork_AddDecBank_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051103'),"

                ' DayWork_BankBank is sibling 12 and DayWork_BankBox is sibling 13. Both have
                ' three actions.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_BankBank' AS VARBINARY(MAX)),CAST(N' بانک به بانک' AS VARBINARY(MAX)),N'" & S & "','020512'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBank' AS VARBINARY(MAX)),CAST('DayWork_BankBank_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBank' AS VARBINARY(MAX)),CAST('DayWork_BankBank_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBank' AS VARBINARY(MAX)),CAST('DayWork_BankBank_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051203'),"

                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_BankBox' AS VARBINARY(MAX)),CAST(N' انتقالات بانک و صندوق' AS VARBINARY(MAX)),N'" & S & "','020513'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBox' AS VARBINARY(MAX)),CAST('DayWork_BankBox_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBox' AS VARBINARY(MAX)),CAST('DayWork_BankBox_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_BankBox' AS VARBINARY(MAX)),CAST('DayWork_BankBox_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_EditMoein' AS VARBINARY(MAX)),CAST(N' اصلاح طرف حساب' AS VARBINARY(MAX)),N'" & S & "','020514'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_EditMoein' AS VARBINARY(MAX)),CAST('DayWork_EditMoein_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_EditMoein' AS VARBINARY(MAX)),CAST('DayWork_EditMoein_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_EditMoein' AS VARBINARY(MAX)),CAST('DayWork_EditMoein_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051403'),"
                ' DayWork_Qst, '020515', has four actions, and its Print row is '02051504'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_Qst' AS VARBINARY(MAX)),CAST(N' اقساط' AS VARBINARY(MAX)),N'" & S & "','020515'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Qst' AS VARBINARY(MAX)),CAST('DayWork_Qst_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Qst' AS VARBINARY(MAX)),CAST('DayWork_Qst_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Qst' AS VARBINARY(MAX)),CAST('DayWork_Qst_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_Qst' AS VARBINARY(MAX)),CAST('DayWork_Qst_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02051504'),"
                ' DayWork_People_To_Multi_People and DayWork_People_ToMulti_People, on '020517',
                ' differ by one underscore. They are separate entries, so each child row must
                ' repeat its own parent's exact spelling in FrmName.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_People_To_Multi_People' AS VARBINARY(MAX)),CAST(N' چند طرف حساب به طرف حساب' AS VARBINARY(MAX)),N'" & S & "','020516'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_To_Multi_People' AS VARBINARY(MAX)),CAST('DayWork_People_To_Multi_People_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_To_Multi_People' AS VARBINARY(MAX)),CAST('DayWork_People_To_Multi_People_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_To_Multi_People' AS VARBINARY(MAX)),CAST('DayWork_People_To_Multi_People_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051603'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_To_Multi_People' AS VARBINARY(MAX)),CAST('DayWork_People_To_Multi_People_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02051604'),"

                ' This is the seventeenth and last DayWork subgroup. Its Print action is '020517'
                ' + '04' = '02051704'.
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork' AS VARBINARY(MAX)),CAST('DayWork_People_ToMulti_People' AS VARBINARY(MAX)),CAST(N' یک طرف حساب به طرف حساب' AS VARBINARY(MAX)),N'" & S & "','020517'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_ToMulti_People' AS VARBINARY(MAX)),CAST('DayWork_People_ToMulti_People_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','02051701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_ToMulti_People' AS VARBINARY(MAX)),CAST('DayWork_People_ToMulti_People_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','02051702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_ToMulti_People' AS VARBINARY(MAX)),CAST('DayWork_People_ToMulti_People_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','02051703'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DayWork_People_ToMulti_People' AS VARBINARY(MAX)),CAST('DayWork_People_ToMulti_People_Print' AS VARBINARY(MAX)),CAST(N'چاپ' AS VARBINARY(MAX)),N'" & S & "','02051704'),"

                ' Anbar is the third root, '03'. Its direct children run from '0301' to '0320'.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('Anbar' AS VARBINARY(MAX)),CAST(N'گزارشات انبار' AS VARBINARY(MAX)),N'" & S & "','03'),"
                ' Translate, '0301', has four actions, with Print at 04.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('Translate' AS VARBINARY(MAX)),CAST(N' انتقالات انبار' AS VARBINARY(MAX)),N'" & S & "','0301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Translate' AS VARBINARY(MAX)),CAST('Translate_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','030101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Translate' AS VARBINARY(MAX)),CAST('Translate_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','030102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Translate' AS VARBINARY(MAX)),CAST('Translate_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','030103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Translate' AS VARBINARY(MAX)),CAST('Translate_Print' AS VARBINARY(MAX)),CAST(N'چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','030104'),"

                ' Kardexkala and the entries after it up to '0309' each have a single Print child.
                ' For example, Kardexkala_Print is '0302' + '01' = '030201'.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('Kardexkala' AS VARBINARY(MAX)),CAST(N' کاردکس کالا' AS VARBINARY(MAX)),N'" & S & "','0302'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Kardexkala' AS VARBINARY(MAX)),CAST('Kardexkala_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030201'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('KardexAnbar' AS VARBINARY(MAX)),CAST(N' کاردکس انبار' AS VARBINARY(MAX)),N'" & S & "','0303'),"
                state = state & "(" & Id_Account.ToString & ",CAST('KardexAnbar' AS VARBINARY(MAX)),CAST('KardexAnbar_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030301'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('MojodyKala' AS VARBINARY(MAX)),CAST(N' موجودی کالا' AS VARBINARY(MAX)),N'" & S & "','0304'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyKala' AS VARBINARY(MAX)),CAST('MojodyKala_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030401'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('MojodyAnbar' AS VARBINARY(MAX)),CAST(N' موجودی انبار' AS VARBINARY(MAX)),N'" & S & "','0305'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyAnbar' AS VARBINARY(MAX)),CAST('MojodyAnbar_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030501'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('MojodyRKala' AS VARBINARY(MAX)),CAST(N' موجودی ریالی کالا' AS VARBINARY(MAX)),N'" & S & "','0306'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyRKala' AS VARBINARY(MAX)),CAST('MojodyRKala_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030601'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('MojodyRAnbar' AS VARBINARY(MAX)),CAST(N' موجودی ریالی انبار' AS VARBINARY(MAX)),N'" & S & "','0307'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyRAnbar' AS VARBINARY(MAX)),CAST('MojodyRAnbar_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030701'),"

                ' LowBalance and HightBalance, '0308' and '0309', follow the one-Print-child
                ' shape. Use the names as they are spelled here.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('LowBalance' AS VARBINARY(MAX)),CAST(N' حداقل نقطه سفارش' AS VARBINARY(MAX)),N'" & S & "','0308'),"
                state = state & "(" & Id_Account.ToString & ",CAST('LowBalance' AS VARBINARY(MAX)),CAST('LowBalance_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030801'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('HightBalance' AS VARBINARY(MAX)),CAST(N' حداکثر نقطه سفارش' AS VARBINARY(MAX)),N'" & S & "','0309'),"
                state = state & "(" & Id_Account.ToString & ",CAST('HightBalance' AS VARBINARY(MAX)),CAST('HightBalance_Print' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','030901'),"

                ' The eight entries from BalanceKala '0310' to BarCodeKala '0317' are leaves with
                ' no action rows. FROSHNAKHALES '0318' below is a leaf too.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('BalanceKala' AS VARBINARY(MAX)),CAST(N' تردد کالا' AS VARBINARY(MAX)),N'" & S & "','0310'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('BuyKala' AS VARBINARY(MAX)),CAST(N' خرید کالا' AS VARBINARY(MAX)),N'" & S & "','0311'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('BackBuyKala' AS VARBINARY(MAX)),CAST(N' برگشت از خرید کالا' AS VARBINARY(MAX)),N'" & S & "','0312'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('SellKala' AS VARBINARY(MAX)),CAST(N' فروش کالا' AS VARBINARY(MAX)),N'" & S & "','0313'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('BackSellKala' AS VARBINARY(MAX)),CAST(N' برگشت از فروش کالا' AS VARBINARY(MAX)),N'" & S & "','0314'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('DamageKala' AS VARBINARY(MAX)),CAST(N' ضایعات کالا' AS VARBINARY(MAX)),N'" & S & "','0315'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('ServiceKala' AS VARBINARY(MAX)),CAST(N' خدمات کالا' AS VARBINARY(MAX)),N'" & S & "','0316'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('BarCodeKala' AS VARBINARY(MAX)),CAST(N' تولید بارکد' AS VARBINARY(MAX)),N'" & S & "','0317'),"


                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('FROSHNAKHALES' AS VARBINARY(MAX)),CAST(N' فروش ناخالص' AS VARBINARY(MAX)),N'" & S & "','0318'),"


                ' KardexExp, '0319', goes two levels deeper: KardexKalaExp is '031901', and its
                ' print row is '03190101'.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('KardexExp' AS VARBINARY(MAX)),CAST(N' کاردکس کالا (انقضاء)' AS VARBINARY(MAX)),N'" & S & "','0319'),"
                state = state & "(" & Id_Account.ToString & ",CAST('KardexExp' AS VARBINARY(MAX)),CAST('KardexKalaExp' AS VARBINARY(MAX)),CAST(N' کاردکس کالا' AS VARBINARY(MAX)),N'" & S & "','031901'),"
                state = state & "(" & Id_Account.ToString & ",CAST('KardexKalaExp' AS VARBINARY(MAX)),CAST('KardexKalaExp_Print' AS VARBINARY(MAX)),CAST(N' گرفتن گزارش' AS VARBINARY(MAX)),N'" & S & "','03190101'),"
                ' KardexAnbarExp is the second subgroup of KardexExp, '031902'. Its single child
                ' row takes '031902' + '01' = '03190201'.
                state = state & "(" & Id_Account.ToString & ",CAST('KardexExp' AS VARBINARY(MAX)),CAST('KardexAnbarExp' AS VARBINARY(MAX)),CAST(N' کاردکس انبار' AS VARBINARY(MAX)),N'" & S & "','031902'),"
                state = state & "(" & Id_Account.ToString & ",CAST('KardexAnbarExp' AS VARBINARY(MAX)),CAST('KardexKalaExp_Print' AS VARBINARY(MAX)),CAST(N' گرفتن گزارش' AS VARBINARY(MAX)),N'" & S & "','03190201'),"

                ' MojodyExp, '0320', mirrors KardexExp. It adds a third child, ExpairKala
                ' '032003', which is a leaf.
                state = state & "(" & Id_Account.ToString & ",CAST('Anbar' AS VARBINARY(MAX)),CAST('MojodyExp' AS VARBINARY(MAX)),CAST(N' موجودی کالا (انقضاء)' AS VARBINARY(MAX)),N'" & S & "','0320'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyExp' AS VARBINARY(MAX)),CAST('MojodyKalaExp' AS VARBINARY(MAX)),CAST(N' موجودی کالا' AS VARBINARY(MAX)),N'" & S & "','032001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyKalaExp' AS VARBINARY(MAX)),CAST('MojodyKalaExp_Print' AS VARBINARY(MAX)),CAST(N' گرفتن گزارش' AS VARBINARY(MAX)),N'" & S & "','03200101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyExp' AS VARBINARY(MAX)),CAST('MojodyAnbarExp' AS VARBINARY(MAX)),CAST(N' موجودی انبار' AS VARBINARY(MAX)),N'" & S & "','032002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MojodyAnbarExp' AS VARBINARY(MAX)),CAST('MojodyAnbarExp_Print' AS VARBINARY(MAX)),CAST(N' گرفتن گزارش' AS VARBINARY(MAX)),N'" & S & "','03200201'),"

                state = state & "(" & Id_Account.ToString & ",CAST('MojodyExp' AS VARBINARY(MAX)),CAST('ExpairKala' AS VARBINARY(MAX)),CAST(N'گزارش انقضای کالا' AS VARBINARY(MAX)),N'" & S & "','032003'),"

                ' People is the fourth root, '04'. Its children run from '0401' to '0413'.
                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('People' AS VARBINARY(MAX)),CAST(N' گزارشات طرف حساب' AS VARBINARY(MAX)),N'" & S & "','04'),"
                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Moein_People' AS VARBINARY(MAX)),CAST(N' معین طرف حساب' AS VARBINARY(MAX)),N'" & S & "','0401'),"
                ' Moein_People has two actions, Print '040101' and SMS '040102'.
                state = state & "(" & Id_Account.ToString & ",CAST('Moein_People' AS VARBINARY(MAX)),CAST('Moein_People_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Moein_People' AS VARBINARY(MAX)),CAST('Moein_People_SMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),N'" & S & "','040102'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Moein_Kala_People' AS VARBINARY(MAX)),CAST(N' مالی کالایی طرف حساب' AS VARBINARY(MAX)),N'" & S & "','0402'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Moein_Kala_People' AS VARBINARY(MAX)),CAST('Moein_Kala_People_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040201'),"

                ' Moein_Box through Daftar_Kol, '0403' to '0407', each have a single Print child
                ' coded with the parent's code plus '01'.
                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Moein_Box' AS VARBINARY(MAX)),CAST(N' معین صندوق' AS VARBINARY(MAX)),N'" & S & "','0403'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Moein_Box' AS VARBINARY(MAX)),CAST('Moein_Box_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040301'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Mojody_Box' AS VARBINARY(MAX)),CAST(N' موجودی صندوق' AS VARBINARY(MAX)),N'" & S & "','0404'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Mojody_Box' AS VARBINARY(MAX)),CAST('Mojody_Box_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040401'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Moein_Bank' AS VARBINARY(MAX)),CAST(N' معین بانک' AS VARBINARY(MAX)),N'" & S & "','0405'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Moein_Bank' AS VARBINARY(MAX)),CAST('Moein_Bank_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040501'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Mojody_Bank' AS VARBINARY(MAX)),CAST(N' موجودی بانک' AS VARBINARY(MAX)),N'" & S & "','0406'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Mojody_Bank' AS VARBINARY(MAX)),CAST('Mojody_Bank_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040601'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Daftar_Kol' AS VARBINARY(MAX)),CAST(N' دفتر کل' AS VARBINARY(MAX)),N'" & S & "','0407'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Daftar_Kol' AS VARBINARY(MAX)),CAST('Daftar_Kol_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','040701'),"

                ' Darsad_Risk through Report_sarmayeh, '0408' to '0413', are leaves with no
                ' actions.
                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Darsad_Risk' AS VARBINARY(MAX)),CAST(N' درصد ریسک' AS VARBINARY(MAX)),N'" & S & "','0408'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Daftar_day' AS VARBINARY(MAX)),CAST(N' دفتر روزانه' AS VARBINARY(MAX)),N'" & S & "','0409'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Report_Charge' AS VARBINARY(MAX)),CAST(N' گزارش هزینه' AS VARBINARY(MAX)),N'" & S & "','0410'),"
                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Report_Daramd' AS VARBINARY(MAX)),CAST(N' گزارش درآمد' AS VARBINARY(MAX)),N'" & S & "','0411'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Report_Amval' AS VARBINARY(MAX)),CAST(N' گزارش اموال' AS VARBINARY(MAX)),N'" & S & "','0412'),"

                state = state & "(" & Id_Account.ToString & ",CAST('People' AS VARBINARY(MAX)),CAST('Report_sarmayeh' AS VARBINARY(MAX)),CAST(N' گزارش سرمایه' AS VARBINARY(MAX)),N'" & S & "','0413'),"

                ' Mali is the fifth root, '05'. Its children run from '0501' to '0511'.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Mali' AS VARBINARY(MAX)),CAST(N' گزارش مالی' AS VARBINARY(MAX)),N'" & S & "','05'),"

                ' The ObjectName BtnSMS is also used under PathPeople further down, with a
                ' different FrmName and code. In this list ObjectName alone does not identify one
                ' row; FrmName or the code must be included too.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Report_GetChk' AS VARBINARY(MAX)),CAST(N' اسناد دریافتی' AS VARBINARY(MAX)),N'" & S & "','0501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Report_GetChk' AS VARBINARY(MAX)),CAST('BtnSMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),N'" & S & "','050101'),"

                ' Report_PayChk through State_InfoChk, '0502' to '0505', are leaves.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Report_PayChk' AS VARBINARY(MAX)),CAST(N' اسناد پرداختی' AS VARBINARY(MAX)),N'" & S & "','0502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Report_BratChk' AS VARBINARY(MAX)),CAST(N' اسناد براتی' AS VARBINARY(MAX)),N'" & S & "','0503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Report_InfoChk' AS VARBINARY(MAX)),CAST(N' اطلاع رسانی مالی' AS VARBINARY(MAX)),N'" & S & "','0504'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('State_InfoChk' AS VARBINARY(MAX)),CAST(N' سابقه چک' AS VARBINARY(MAX)),N'" & S & "','0505'),"

                ' SodFactor, '0506', has three actions numbered 01 to 03: Show, Edit and Print.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('SodFactor' AS VARBINARY(MAX)),CAST(N' سود فاکتور' AS VARBINARY(MAX)),N'" & S & "','0506'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SodFactor' AS VARBINARY(MAX)),CAST('SodFactor_Show' AS VARBINARY(MAX)),CAST(N' ریز فاکتور' AS VARBINARY(MAX)),N'" & S & "','050601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SodFactor' AS VARBINARY(MAX)),CAST('SodFactor_Edit' AS VARBINARY(MAX)),CAST(N' ویرایش فاکتور' AS VARBINARY(MAX)),N'" & S & "','050602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SodFactor' AS VARBINARY(MAX)),CAST('SodFactor_Print' AS VARBINARY(MAX)),CAST(N' چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','050603'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('SodFactor2' AS VARBINARY(MAX)),CAST(N' سود طرف حساب های' AS VARBINARY(MAX)),N'" & S & "','0507'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SodFactor2' AS VARBINARY(MAX)),CAST('SodFactor2_Print' AS VARBINARY(MAX)),CAST(N' چاپ لیست' AS VARBINARY(MAX)),N'" & S & "','050701'),"

                ' NSod, '0508', is a leaf. Sod, '0509', carries a single Print child, '050901'.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('NSod' AS VARBINARY(MAX)),CAST(N' سود و زیان ناخالص' AS VARBINARY(MAX)),N'" & S & "','0508'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Sod' AS VARBINARY(MAX)),CAST(N'سود و زیان خالص' AS VARBINARY(MAX)),N'" & S & "','0509'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Sod' AS VARBINARY(MAX)),CAST('Sod_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','050901'),"


                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('Report_Discount' AS VARBINARY(MAX)),CAST(N' گزارش تخفیفات' AS VARBINARY(MAX)),N'" & S & "','0510'),"

                ' TrazTwo, '0511', is the last Mali child and has one Print action, '051101'.
                state = state & "(" & Id_Account.ToString & ",CAST('Mali' AS VARBINARY(MAX)),CAST('TrazTwo' AS VARBINARY(MAX)),CAST(N' تراز میان دوره' AS VARBINARY(MAX)),N'" & S & "','0511'),"
                state = state & "(" & Id_Account.ToString & ",CAST('TrazTwo' AS VARBINARY(MAX)),CAST('TrazTwo_Print' AS VARBINARY(MAX)),CAST(N' چاپ گزارش' AS VARBINARY(MAX)),N'" & S & "','051101'),"

                ' Manage is the sixth root, '06'. ExitFactor, '0601', has five actions, '060101'
                ' to '060105'.
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('Manage' AS VARBINARY(MAX)),CAST(N' گزارشات مدیریتی' AS VARBINARY(MAX)),N'" & S & "','06'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('ExitFactor' AS VARBINARY(MAX)),CAST(N' خروجی فاکتور' AS VARBINARY(MAX)),N'" & S & "','0601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ExitFactor' AS VARBINARY(MAX)),CAST('ExitFactor_Add' AS VARBINARY(MAX)),CAST(N' خروجی' AS VARBINARY(MAX)),N'" & S & "','060101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ExitFactor' AS VARBINARY(MAX)),CAST('ExitFactor_Edit' AS VARBINARY(MAX)),CAST(N' ویرایش' AS VARBINARY(MAX)),N'" & S & "','060102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ExitFactor' AS VARBINARY(MAX)),CAST('ExitFactor_DelExit' AS VARBINARY(MAX)),CAST(N' حذف خروجی' AS VARBINARY(MAX)),N'" & S & "','060103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ExitFactor' AS VARBINARY(MAX)),CAST('ExitFactor_DelFactor' AS VARBINARY(MAX)),CAST(N' حذف فاکتور' AS VARBINARY(MAX)),N'" & S & "','060104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ExitFactor' AS VARBINARY(MAX)),CAST('ExitFactor_Change' AS VARBINARY(MAX)),CAST(N' تغییر ترتیب' AS VARBINARY(MAX)),N'" & S & "','060105'),"

                ' DelayFactor, '0602', has five actions. SMS is the last one, at '060205'.
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('DelayFactor' AS VARBINARY(MAX)),CAST(N' پیگیری وعده' AS VARBINARY(MAX)),N'" & S & "','0602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DelayFactor' AS VARBINARY(MAX)),CAST('DelayFactor_Add' AS VARBINARY(MAX)),CAST(N' تغییر وعده' AS VARBINARY(MAX)),N'" & S & "','060201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DelayFactor' AS VARBINARY(MAX)),CAST('DelayFactor_Tasveh' AS VARBINARY(MAX)),CAST(N' تسویه دستی' AS VARBINARY(MAX)),N'" & S & "','060202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DelayFactor' AS VARBINARY(MAX)),CAST('DelayFactor_Edit' AS VARBINARY(MAX)),CAST(N' اصلاح توضیحات' AS VARBINARY(MAX)),N'" & S & "','060203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DelayFactor' AS VARBINARY(MAX)),CAST('DelayFactor_Print' AS VARBINARY(MAX)),CAST(N' چاپ' AS VARBINARY(MAX)),N'" & S & "','060204'),"
                state = state & "(" & Id_Account.ToString & ",CAST('DelayFactor' AS VARBINARY(MAX)),CAST('DelayFactor_SMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),N'" & S & "','060205'),"

                ' No row here uses '0603'. The codes under a parent do not need to be consecutive,
                ' so RateFactor takes '0604'.
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('RateFactor' AS VARBINARY(MAX)),CAST(N' وعده تسویه کالا' AS VARBINARY(MAX)),N'" & S & "','0604'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('DelaySell' AS VARBINARY(MAX)),CAST(N' پیگیری فروش' AS VARBINARY(MAX)),N'" & S & "','0605'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('DelayExit' AS VARBINARY(MAX)),CAST(N' پیگیری خروجی' AS VARBINARY(MAX)),N'" & S & "','0606'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('Delay' AS VARBINARY(MAX)),CAST(N' تاخیر مشتریان' AS VARBINARY(MAX)),N'" & S & "','0607'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('TableCost' AS VARBINARY(MAX)),CAST(N' تابلوی قیمت' AS VARBINARY(MAX)),N'" & S & "','0608'),"

                ' ControlFactor '0609' and SumFactor '0610' close the Manage subtree as leaves.
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('ControlFactor' AS VARBINARY(MAX)),CAST(N' تیم پخش' AS VARBINARY(MAX)),N'" & S & "','0609'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Manage' AS VARBINARY(MAX)),CAST('SumFactor' AS VARBINARY(MAX)),CAST(N' جمع کالای فاکتور' AS VARBINARY(MAX)),N'" & S & "','0610'),"

                ' ManageFrosh is the seventh root, '07', and has twelve children, '0701' to
                ' '0712'.
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('ManageFrosh' AS VARBINARY(MAX)),CAST(N' گزارشات مدیریت فروش' AS VARBINARY(MAX)),N'" & S & "','07'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('FroshUser' AS VARBINARY(MAX)),CAST(N' فروش کاربر' AS VARBINARY(MAX)),N'" & S & "','0701'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('FroshVisitor' AS VARBINARY(MAX)),CAST(N' فروش ویزیتور' AS VARBINARY(MAX)),N'" & S & "','0702'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('AllFroshUser' AS VARBINARY(MAX)),CAST(N' جمع فروش کاربران' AS VARBINARY(MAX)),N'" & S & "','0703'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('AllFroshVisitor' AS VARBINARY(MAX)),CAST(N' جمع فروش ویزیتورها' AS VARBINARY(MAX)),N'" & S & "','0704'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('StateFroshUser' AS VARBINARY(MAX)),CAST(N' گزارش عملکرد کاربر' AS VARBINARY(MAX)),N'" & S & "','0705'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('StateFroshVisitor' AS VARBINARY(MAX)),CAST(N' گزارش عملکرد ویزیتور' AS VARBINARY(MAX)),N'" & S & "','0706'),"

                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('VisitGol' AS VARBINARY(MAX)),CAST(N' فروش هدف' AS VARBINARY(MAX)),N'" & S & "','0707'),"

                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('PathPeople' AS VARBINARY(MAX)),CAST(N' مسیر مشتریان' AS VARBINARY(MAX)),N'" & S & "','0708'),"
                ' This is the second BtnSMS row. It sits under PathPeople with code '070801',
                ' while the first BtnSMS is under Report_GetChk with '050101'.
                state = state & "(" & Id_Account.ToString & ",CAST('PathPeople' AS VARBINARY(MAX)),CAST('BtnSMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),N'" & S & "','070801'),"

                ' ManageB, NoSellReport and VisitTrend, '0709' to '0711', are leaves, as is
                ' NoSellVisitor '0712' below.
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('ManageB' AS VARBINARY(MAX)),CAST(N' مدیریت بازار' AS VARBINARY(MAX)),N'" & S & "','0709'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('NoSellReport' AS VARBINARY(MAX)),CAST(N' گزارش عدم فروش' AS VARBINARY(MAX)),N'" & S & "','0710'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('VisitTrend' AS VARBINARY(MAX)),CAST(N' روند ویزیت' AS VARBINARY(MAX)),N'" & S & "','0711'),"

                state = state & "(" & Id_Account.ToString & ",CAST('ManageFrosh' AS VARBINARY(MAX)),CAST('NoSellVisitor' AS VARBINARY(MAX)),CAST(N' عدم فروش ویزیتور' AS VARBINARY(MAX)),N'" & S & "','0712'),"

                ' ChartReport is the eighth root, '08'. Its nine leaf children run from '0801' to
                ' '0809'.
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChartReport' AS VARBINARY(MAX)),CAST(N' گزارشات نموداری' AS VARBINARY(MAX)),N'" & S & "','08'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChFroshOstan' AS VARBINARY(MAX)),CAST(N' نمودار فروش بر حسب استان' AS VARBINARY(MAX)),N'" & S & "','0801'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChFroshCity' AS VARBINARY(MAX)),CAST(N' نمودار فروش بر حسب شهرستان' AS VARBINARY(MAX)),N'" & S & "','0802'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChFroshPart' AS VARBINARY(MAX)),CAST(N' نمودار فروش بر حسب مسیر' AS VARBINARY(MAX)),N'" & S & "','0803'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChGetChk' AS VARBINARY(MAX)),CAST(N' نمودار اسناد دریافتی' AS VARBINARY(MAX)),N'" & S & "','0804'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChPayChk' AS VARBINARY(MAX)),CAST(N' نمودار اسناد پرداختی' AS VARBINARY(MAX)),N'" & S & "','0805'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChCharge' AS VARBINARY(MAX)),CAST(N' نمودار هزینه' AS VARBINARY(MAX)),N'" & S & "','0806'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChDaramad' AS VARBINARY(MAX)),CAST(N' نمودار درآمد' AS VARBINARY(MAX)),N'" & S & "','0807'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChAmval' AS VARBINARY(MAX)),CAST(N' نمودار اموال' AS VARBINARY(MAX)),N'" & S & "','0808'),"
                state = state & "(" & Id_Account.ToString & ",CAST('ChartReport' AS VARBINARY(MAX)),CAST('ChSarmayeh' AS VARBINARY(MAX)),CAST(N' نمودار سرمایه' AS VARBINARY(MAX)),N'" & S & "','0809'),"


                ' SMS is the ninth root, '09', with three leaf children, '0901' to '0903'.
                state = state & "(" & Id_Account.ToString & ",CAST('SMS' AS VARBINARY(MAX)),CAST('SMS' AS VARBINARY(MAX)),CAST(N' سرویس SMS' AS VARBINARY(MAX)),N'" & S & "','09'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SMS' AS VARBINARY(MAX)),CAST('ActiveSMS' AS VARBINARY(MAX)),CAST(N'فعال سازی سرویس SMS' AS VARBINARY(MAX)),N'" & S & "','0901'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SMS' AS VARBINARY(MAX)),CAST('SendOneSMS' AS VARBINARY(MAX)),CAST(N'ارسال SMS اختصاصی' AS VARBINARY(MAX)),N'" & S & "','0902'),"
                state = state & "(" & Id_Account.ToString & ",CAST('SMS' AS VARBINARY(MAX)),CAST('SendGlobalSMS' AS VARBINARY(MAX)),CAST(N'ارسال SMS عمومی' AS VARBINARY(MAX)),N'" & S & "','0903'),"


                ' Zarin is the tenth root, written '10'. Root codes keep the same two-digit width
                ' as sibling codes at every level.
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('Zarin' AS VARBINARY(MAX)),CAST(N' لوگوی زرين' AS VARBINARY(MAX)),N'" & S & "','10'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('InfoCompany' AS VARBINARY(MAX)),CAST(N' مشخصات شرکت' AS VARBINARY(MAX)),N'" & S & "','1001'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('Backup' AS VARBINARY(MAX)),CAST(N' نسخه پشتیبان' AS VARBINARY(MAX)),N'" & S & "','1002'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('RepairSanad' AS VARBINARY(MAX)),CAST(N' بازسازی اسناد' AS VARBINARY(MAX)),N'" & S & "','1003'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('UserAccess' AS VARBINARY(MAX)),CAST(N' حق دسترسی' AS VARBINARY(MAX)),N'" & S & "','1004'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('UserTrace' AS VARBINARY(MAX)),CAST(N' ردیابی کاربر' AS VARBINARY(MAX)),N'" & S & "','1005'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('MessageCenter' AS VARBINARY(MAX)),CAST(N' مرکز پیام' AS VARBINARY(MAX)),N'" & S & "','1006'),"
                ' Under MessageCenter the order is Edit 01, Dell 02, Add 03. The number follows
                ' the row's position here, not the usual Add, Del, Edit order.
                state = state & "(" & Id_Account.ToString & ",CAST('MessageCenter' AS VARBINARY(MAX)),CAST('MessageCenter_Edit' AS VARBINARY(MAX)),CAST(N' ویرایش' AS VARBINARY(MAX)),N'" & S & "','100601'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MessageCenter' AS VARBINARY(MAX)),CAST('MessageCenter_Dell' AS VARBINARY(MAX)),CAST(N' حذف' AS VARBINARY(MAX)),N'" & S & "','100602'),"
                state = state & "(" & Id_Account.ToString & ",CAST('MessageCenter' AS VARBINARY(MAX)),CAST('MessageCenter_Add' AS VARBINARY(MAX)),CAST(N' جدید' AS VARBINARY(MAX)),N'" & S & "','100603'),"


                ' Setting and CloseAccounting use S. The next two Zarin rows each take their own
                ' value from DB_Info.
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('Setting' AS VARBINARY(MAX)),CAST(N' تنظیمات' AS VARBINARY(MAX)),N'" & S & "','1007'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('CloseAccounting' AS VARBINARY(MAX)),CAST(N' بستن دوره مالی' AS VARBINARY(MAX)),N'" & S & "','1008'),"
                ' This row's isForm is MiladiDate. It is the encrypted text of the DB_Info value,
                ' or encrypted "0" when that value could not be read, so it can differ from the S
                ' on the sibling rows.
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('MiladiDate' AS VARBINARY(MAX)),CAST(N' تاریخ میلادی' AS VARBINARY(MAX)),N'" & MiladiDate & "','1009'),"
                ' Ver5Light carries DB_Info's stored bytes unchanged, or encrypted "0" under the
                ' defaults.
                state = state & "(" & Id_Account.ToString & ",CAST('Zarin' AS VARBINARY(MAX)),CAST('Ver5Light' AS VARBINARY(MAX)),CAST(N' ورژن 5 لایت' AS VARBINARY(MAX)),N'" & Ver5Light & "','1010'),"

                ' Relation is the eleventh root, '11'.
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation' AS VARBINARY(MAX)),CAST(N'روابط' AS VARBINARY(MAX)),N'" & S & "','11'),"

                ' The codes are listed out of numeric order here: '1103' to '1110' come before
                ' '1101' and '1102'. Each tuple carries its own code, so the listing order does
                ' not change the code a row gets.
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_UserPeople' AS VARBINARY(MAX)),CAST(N'کابر و طرف حساب' AS VARBINARY(MAX)),N'" & S & "','1103'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_VisitorPeople' AS VARBINARY(MAX)),CAST(N'ویزیتور و طرف حساب' AS VARBINARY(MAX)),N'" & S & "','1104'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_UserBox' AS VARBINARY(MAX)),CAST(N'کاربر و صندوق' AS VARBINARY(MAX)),N'" & S & "','1105'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_UserAnabr' AS VARBINARY(MAX)),CAST(N'کاربر و انبار' AS VARBINARY(MAX)),N'" & S & "','1106'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_VisitorAnabr' AS VARBINARY(MAX)),CAST(N'ویزیتور و انبار' AS VARBINARY(MAX)),N'" & S & "','1107'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_VisitorPath' AS VARBINARY(MAX)),CAST(N'ویزیتور و مسیر' AS VARBINARY(MAX)),N'" & S & "','1108'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_PathDay' AS VARBINARY(MAX)),CAST(N'مسیر و روز' AS VARBINARY(MAX)),N'" & S & "','1109'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_kalaCost' AS VARBINARY(MAX)),CAST(N'گروه کالا و قیمت ویژه' AS VARBINARY(MAX)),N'" & S & "','1110'),"

                ' Relation_VisitGol is '1101', and its three children take '110101' to '110103'.
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_VisitGol' AS VARBINARY(MAX)),CAST(N'ویزیتور و فروش هدف' AS VARBINARY(MAX)),N'" & S & "','1101'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Relation_VisitGol' AS VARBINARY(MAX)),CAST('Relation_VisitGol_Add' AS VARBINARY(MAX)),CAST(N'برحسب گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','110101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_VisitGol' AS VARBINARY(MAX)),CAST('Relation_VisitGol_Del' AS VARBINARY(MAX)),CAST(N'برحسب گروه فرعی' AS VARBINARY(MAX)),N'" & S & "','110102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_VisitGol' AS VARBINARY(MAX)),CAST('Relation_VisitGol_Edit' AS VARBINARY(MAX)),CAST(N'برحسب کالا' AS VARBINARY(MAX)),N'" & S & "','110103'),"

                ' Relation_UserGol repeats the VisitGol shape at '1102'. Its children are '110201'
                ' to '110203'.
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_UserGol' AS VARBINARY(MAX)),CAST(N'کاربر و فروش هدف' AS VARBINARY(MAX)),N'" & S & "','1102'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Relation_UserGol' AS VARBINARY(MAX)),CAST('Relation_UserGol_Add' AS VARBINARY(MAX)),CAST(N'برحسب گروه اصلی' AS VARBINARY(MAX)),N'" & S & "','110201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_UserGol' AS VARBINARY(MAX)),CAST('Relation_UserGol_Del' AS VARBINARY(MAX)),CAST(N'برحسب گروه فرعی' AS VARBINARY(MAX)),N'" & S & "','110202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_UserGol' AS VARBINARY(MAX)),CAST('Relation_UserGol_Edit' AS VARBINARY(MAX)),CAST(N'برحسب کالا' AS VARBINARY(MAX)),N'" & S & "','110203'),"

                ' Relation_KalaDiscount '1111' and Relation_KalaRate '1112' each carry Add, Del
                ' and Edit. The last three Relation entries, '1113' to '1115', are leaves.
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_KalaDiscount' AS VARBINARY(MAX)),CAST(N' کالا و جایزه' AS VARBINARY(MAX)),N'" & S & "','1111'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaDiscount' AS VARBINARY(MAX)),CAST('Relation_KalaDiscount_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','111101'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaDiscount' AS VARBINARY(MAX)),CAST('Relation_KalaDiscount_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','111102'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaDiscount' AS VARBINARY(MAX)),CAST('Relation_KalaDiscount_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','111103'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_KalaRate' AS VARBINARY(MAX)),CAST(N' کالا و وعده تسویه' AS VARBINARY(MAX)),N'" & S & "','1112'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaRate' AS VARBINARY(MAX)),CAST('Relation_KalaRate_Add' AS VARBINARY(MAX)),CAST(N'جدید' AS VARBINARY(MAX)),N'" & S & "','111201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaRate' AS VARBINARY(MAX)),CAST('Relation_KalaRate_Del' AS VARBINARY(MAX)),CAST(N'حذف' AS VARBINARY(MAX)),N'" & S & "','111202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation_KalaRate' AS VARBINARY(MAX)),CAST('Relation_KalaRate_Edit' AS VARBINARY(MAX)),CAST(N'ویرایش' AS VARBINARY(MAX)),N'" & S & "','111203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_Visitor_Bank' AS VARBINARY(MAX)),CAST(N' ویزیتور و بانک' AS VARBINARY(MAX)),N'" & S & "','1113'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_Distributer_Bank' AS VARBINARY(MAX)),CAST(N' مامور توزیع و بانک' AS VARBINARY(MAX)),N'" & S & "','1114'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Relation' AS VARBINARY(MAX)),CAST('Relation_Visitor_Box' AS VARBINARY(MAX)),CAST(N' ویزیتور و صندوق' AS VARBINARY(MAX)),N'" & S & "','1115'),"

                '''''''''''''''''''''''''''''''''''Double'''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double' AS VARBINARY(MAX)),CAST(N'حسابداری دوبل' AS VARBINARY(MAX)),N'" & StateDouble_State & "','12'),"
                ' Every row in the Double subtree, '12', takes StateDouble_State, including the
                ' root and the deeper rows. When DB_Info cannot be read, the whole subtree gets
                ' encrypted "0" together.
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_Headlines' AS VARBINARY(MAX)),CAST(N' سر فصل های حسابداری' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1201'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_NewSanad' AS VARBINARY(MAX)),CAST(N' سند جدید' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1202'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_FirstSanadList' AS VARBINARY(MAX)),CAST(N' لیست اسناد اول دوره' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1203'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_SanadList' AS VARBINARY(MAX)),CAST(N'لیست اسناد' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1204'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_TrazNameh' AS VARBINARY(MAX)),CAST(N'تراز نامه' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1205'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_SodVZianNaVije' AS VARBINARY(MAX)),CAST(N'سود و زیان نا ویژه' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1206'),"

                ' Double_SodVZianNaVije_Report is '1206' + '01' = '120601'. It is one of only
                ' three Double rows below the second level.
                state = state & "(" & Id_Account.ToString & ",CAST('Double_SodVZianNaVije' AS VARBINARY(MAX)),CAST('Double_SodVZianNaVije_Report' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & StateDouble_State & "','120601'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_SodVZianList' AS VARBINARY(MAX)),CAST(N'صورت سود و زیان' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1207'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double_SodVZianList' AS VARBINARY(MAX)),CAST('Double_SodVZianList_Report' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & StateDouble_State & "','120701'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_DaftarKol' AS VARBINARY(MAX)),CAST(N' دفتر کل دوبل' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1208'),"
                ' Double_DaftarKol_SMS is '120801', and it also uses StateDouble_State rather than
                ' S.
                state = state & "(" & Id_Account.ToString & ",CAST('Double_DaftarKol' AS VARBINARY(MAX)),CAST('Double_DaftarKol_SMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),N'" & StateDouble_State & "','120801'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_CodingHesab' AS VARBINARY(MAX)),CAST(N'کدینگ های حساب' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1209'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_PrimaryAndEnd' AS VARBINARY(MAX)),CAST(N'سند افتتاحیه / اختتامیه' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1210'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_AddSanad' AS VARBINARY(MAX)),CAST(N'سند حسابداری' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1211'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_ConvertSanad' AS VARBINARY(MAX)),CAST(N'صدور اسناد اتوماتیک' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1212'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_ReviewAccount' AS VARBINARY(MAX)),CAST(N'مرور حساب' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1213'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_ComperhensiveMoein' AS VARBINARY(MAX)),CAST(N'معین جامع' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1214'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_NewDaftarKol' AS VARBINARY(MAX)),CAST(N'گزارش دفاتر' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1215'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_PilotTaraz' AS VARBINARY(MAX)),CAST(N'تراز آزمایشی' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1216'),"
                ' Double_ChangeReference is '1218' and is listed before '1217'. As in the Relation
                ' group, each row keeps its own code whatever order the rows appear in.
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_ChangeReference' AS VARBINARY(MAX)),CAST(N'کدینگ های پیش فرض' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1218'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_DaftarRozname' AS VARBINARY(MAX)),CAST(N'دفتر روزنامه' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1217'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_ConvertTempSanadToPermanent' AS VARBINARY(MAX)),CAST(N'تبدیل اسناد موقت به دائم' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1219'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_SanadOrdering' AS VARBINARY(MAX)),CAST(N'مرتب سازی اسناد' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1220'),"
                ' Double_FloatingGroup, '1221', is the last Double row.
                state = state & "(" & Id_Account.ToString & ",CAST('Double' AS VARBINARY(MAX)),CAST('Double_FloatingGroup' AS VARBINARY(MAX)),CAST(N'گروه های شناور' AS VARBINARY(MAX)),N'" & StateDouble_State & "','1221'),"
                'Mobile
                state = state & "(" & Id_Account.ToString & ",CAST('Mobile' AS VARBINARY(MAX)),CAST('Mobile' AS VARBINARY(MAX)),CAST(N' موبایل' AS VARBINARY(MAX)),N'" & S & "','13'),"

                ' Under the Mobile root the value is chosen per row. NoSellReason and the root use
                ' S, while Mobile_GetPay below uses GetPayMobileState, so rows under one parent
                ' can get different values.
                state = state & "(" & Id_Account.ToString & ",CAST('Mobile' AS VARBINARY(MAX)),CAST('Mobile_NoSellReason' AS VARBINARY(MAX)),CAST(N' دلایل عدم فروش' AS VARBINARY(MAX)),N'" & S & "','1301'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Mobile' AS VARBINARY(MAX)),CAST('Mobile_GetPay' AS VARBINARY(MAX)),CAST(N'دریافت و پرداخت موبایل' AS VARBINARY(MAX)),N'" & GetPayMobileState & "','1302'),"

                ''''''''''''''''''''''''''''''Batch
                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch' AS VARBINARY(MAX)),CAST(N'بچ نامبر' AS VARBINARY(MAX)),N'" & StatePartNumber & "','14'),"
                ' Batch, '14', and most of its rows take StatePartNumber.
                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_SeriSakht' AS VARBINARY(MAX)),CAST(N' سری ساخت' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_SodBatch' AS VARBINARY(MAX)),CAST(N'سود بچ' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1402'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_Kardex' AS VARBINARY(MAX)),CAST(N'کرادکس' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1403'),"
                ' The Batch_Kardex children extend '1403', giving '140301' and '140302'.
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_Kardex' AS VARBINARY(MAX)),CAST('Batch_KardexKala' AS VARBINARY(MAX)),CAST(N'کرادکس کالا2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140301'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_Kardex' AS VARBINARY(MAX)),CAST('Batch_KardexAnbar' AS VARBINARY(MAX)),CAST(N'کرادکس انبار2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140302'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_Mojudi' AS VARBINARY(MAX)),CAST(N'موجودی' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1404'),"
                ' Batch_Mojudi '1404' and Batch_MojudiRiali '1405' each have two children in the
                ' same two-item pattern.
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_Mojudi' AS VARBINARY(MAX)),CAST('Batch_MojudiKala' AS VARBINARY(MAX)),CAST(N'موجودی کالا2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140401'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_Mojudi' AS VARBINARY(MAX)),CAST('Batch_MojudiAnbar' AS VARBINARY(MAX)),CAST(N'موجودی انبار2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140402'),"

                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_MojudiRiali' AS VARBINARY(MAX)),CAST(N'موجودی ریالی' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1405'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_MojudiRiali' AS VARBINARY(MAX)),CAST('Batch_MojudiRialiKala' AS VARBINARY(MAX)),CAST(N'موجودی ریالی کالا2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_MojudiRiali' AS VARBINARY(MAX)),CAST('Batch_MojudiRialiAnbar' AS VARBINARY(MAX)),CAST(N'موجودی ریالی انبار2' AS VARBINARY(MAX)),N'" & StatePartNumber & "','140502'),"

                ' Batch_ExDateKala and its report row take StateExp_State, although they sit under
                ' the Batch root, which takes StatePartNumber. The value a row gets is set on that
                ' row and is not passed down from its parent.
                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_ExDateKala' AS VARBINARY(MAX)),CAST(N'گزارش انقضای کالا' AS VARBINARY(MAX)),N'" & StateExp_State & "','1406'),"
                state = state & "(" & Id_Account.ToString & ",CAST('Batch_ExDateKala' AS VARBINARY(MAX)),CAST('Batch_ExDateKala_Report' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),N'" & StateExp_State & "','140601'),"

                ' Batch_SodVZianList, '1407', goes back to StatePartNumber.
                state = state & "(" & Id_Account.ToString & ",CAST('Batch' AS VARBINARY(MAX)),CAST('Batch_SodVZianList' AS VARBINARY(MAX)),CAST(N'صورت سود و زیان' AS VARBINARY(MAX)),N'" & StatePartNumber & "','1407'),"
                'CRM
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM' AS VARBINARY(MAX)),CAST(N'CRM' AS VARBINARY(MAX)),N'" & CRMState & "','15'),"

                ' All ten CRM children, '1501' to '1510', take CRMState, the same value as the CRM
                ' root.
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_Periority' AS VARBINARY(MAX)),CAST(N'تعریف اولویت' AS VARBINARY(MAX)),N'" & CRMState & "','1501'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_KindPayGiri' AS VARBINARY(MAX)),CAST(N'نحوه پیگیری' AS VARBINARY(MAX)),N'" & CRMState & "','1502'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_UserAndPeople' AS VARBINARY(MAX)),CAST(N'کاربر و طرف حساب' AS VARBINARY(MAX)),N'" & CRMState & "','1503'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_VisitorAndPeople' AS VARBINARY(MAX)),CAST(N'ویزیتور و طرف حساب' AS VARBINARY(MAX)),N'" & CRMState & "','1504'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_PayGiriNew' AS VARBINARY(MAX)),CAST(N'پیگیری جدید' AS VARBINARY(MAX)),N'" & CRMState & "','1505'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_ManagePayGiri' AS VARBINARY(MAX)),CAST(N'مدیریت پیگیری' AS VARBINARY(MAX)),N'" & CRMState & "','1506'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_CreditLevel' AS VARBINARY(MAX)),CAST(N'سطح اعتبار' AS VARBINARY(MAX)),N'" & CRMState & "','1507'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_PeopleSubject' AS VARBINARY(MAX)),CAST(N'عناون مشتری' AS VARBINARY(MAX)),N'" & CRMState & "','1508'),"
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_Clue' AS VARBINARY(MAX)),CAST(N'سرنخ' AS VARBINARY(MAX)),N'" & CRMState & "','1509'),"
                ' The last tuple also ends with a comma. That comma is trimmed when the command is
                ' built below.
                state = state & "(" & Id_Account.ToString & ",CAST('CRM' AS VARBINARY(MAX)),CAST('CRM_PeopleRelation' AS VARBINARY(MAX)),CAST(N'ارتباط با مشتری' AS VARBINARY(MAX)),N'" & CRMState & "','1510'),"


                ' The INSERT goes over ManageCyvovoConectionBank, not over ConectionBank where
                ' DB_Info was read. This connection is opened only here and closed right after the
                ' command.
                If ManageCyvovoConectionBank.State <> ConnectionState.Open Then
                    ManageCyvovoConectionBank.Open()
                End If

                ' Dropping the last character removes the trailing comma. For example,
                ' "…,'1510')," becomes "…,'1510')". The statement holds several hundred tuples,
                ' which is under SQL Server's limit of 1000 rows for one VALUES list; growing the
                ' list past that would make it fail.
                Using cmd As New SqlClient.SqlCommand(state.Substring(0, state.Length - 1), ManageCyvovoConectionBank)
                    ' The whole list is a single INSERT statement. SQL Server writes either all
                    ' the rows or none. Nothing here checks for rows already present for
                    ' Id_Account, so a second call sends the full set again.
                    cmd.ExecuteNonQuery()

                End Using
                If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then
                    ManageCyvovoConectionBank.Close()
                End If
            End Using

            ' ConectionBank is closed last. It stayed open during the INSERT because the reader's
            ' Using block encloses it.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            ' Every failure ends here, whether from Key setup, opening either connection, building
            ' the statement or the INSERT itself. Both connections are closed and the exception is
            ' dropped, so the caller gets no sign that nothing was written.
            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then
                ManageCyvovoConectionBank.Close()
            End If
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
End Module
