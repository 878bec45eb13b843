' Supports a form that copies accounting documents into a tax-period database. It builds empty
' DataTables for error rows, composes one DataView row filter from the form's checkboxes and
' applies it to two views, and loads settings, accounts and periods from SQL Server. GetPrimInfo
' must run first, because it sets IpAddress, DB and DbNameTaxPeriod, which the account and period
' queries and GetNewConnection read. Each database method opens the shared ConectionBank if needed
' and closes it again on both success and failure.
Imports System.Data.SqlClient
Imports System.Threading
Imports CYVOVO.PublicFunction
Imports System.Security.Cryptography
Imports System.Transactions
Imports CYVOVO.ClearClass


Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    Public WithEvents Btn_ListErorrTransfer As System.Windows.Forms.Button

    ''' <summary>
    ''' Returns an empty table with one row shape for a failed document: id, type, date and error
    ''' text.
    ''' </summary>
    Private Function CreatTableAsDefineKala()
        Dim TUpdateDesignKala = New DataTable
        TUpdateDesignKala.Columns.Add("Idsanad", GetType(Long))
        TUpdateDesignKala.Columns.Add("TypeSanad", GetType(Long))
        TUpdateDesignKala.Columns.Add("D_date", GetType(String))
        TUpdateDesignKala.Columns.Add("ErrorText", GetType(String))
        Return TUpdateDesignKala
    End Function
    Private Function CreatTableDtTemp()
        Dim TDtTemp = New DataTable
        TDtTemp.Columns.Add("Idkala", GetType(Long))
        TDtTemp.Columns.Add("Type", GetType(String))
        TDtTemp.Columns.Add("Desc", GetType(String))
        Return TDtTemp
    End Function
    ''' <summary>
    ''' Holds the same error details as CreateTableAsDefineKala plus user and counterparty columns,
    ''' and uses Persian header text as the column names.
    ''' </summary>
    Private Function CreateErrorExcelTable() As DataTable
        Dim Dt = New DataTable
        Dt.Columns.Add("شماره سند", GetType(Long))
        Dt.Columns.Add("نوع سند", GetType(String))
        Dt.Columns.Add("تاریخ", GetType(String))
        Dt.Columns.Add("کاربر", GetType(String))
        Dt.Columns.Add("طرف حساب", GetType(String))
        Dt.Columns.Add("متن خطا", GetType(String))
        Return Dt
    End Function

    ''' <summary>
    ''' The typed key seeds the picker's search box. The current id and name lists go in and are
    ''' read back, so each pick adds to the existing selection.
    ''' </summary>
    Private Sub txtTypeSanad_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeSanad.KeyPress
        Try
            Dim f = New FrmTypeSanad_List

            f.TxtSearch.Text = CStr(e.KeyChar)
            f.listIdType = listIdType
            f.listNamType = listNamType
            f.IncomFromTransFerToTax = "1"
            f.ShowDialog()
            listIdType = f.listIdType
            listNamType = f.listNamType
            txtTypeSanad.Text = String.Join(",", listNamType.ToArray())
            ' Filter places this comma-joined id list inside "IdTypeSanad in(...)". An empty list
            ' makes Filter leave out the type clause.
            strTypeSanad = String.Join(",", listIdType.ToArray())
            ' Marks the key as handled so the typed character is not also added to the textbox.
            e.Handled = True
            RefreshBank()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message, "FrmTransferSanadToTaxPeriod", "txtTypeSanad_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Builds one RowFilter expression and applies it to both dvPrimPeriod and dvTaxPeriod. For
    ''' example, with ChkOficialFactor checked and TxtIdPeople set to 12, the result is
    ''' "OficialFactor=1  And IdName=12". S is empty when the date block runs, so each date branch
    ''' always takes its first alternative.
    ''' </summary>
    Private Sub Filter()
        Try
            Dim S As String = ""
            If ChkDate.Checked Then
                If ChkAzDate.Checked And ChkTaDate.Checked = False Then
                    ' Dates are compared as strings. Ordering is therefore only correct when
                    ' FarsiDate values and D_date use the same fixed-width format.
                    S = (If(S = "", "Convert(D_date, 'System.String') >= '" & FarsiDate1.ThisText.ToString & "'", S & " and D_date >= '" & FarsiDate1.ThisText.ToString & "'"))
                ElseIf ChkAzDate.Checked And ChkTaDate.Checked Then
                    S = (If(S = "", "Convert(D_date, 'System.String') >= '" & FarsiDate1.ThisText.ToString & "' and D_date <= '" & FarsiDate2.ThisText.ToString & "'", S & " and (D_date <= '" & FarsiDate1.ThisText.ToString & "' and D_date <= '" & FarsiDate2.ThisText.ToString & "')"))
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked Then
                    S = (If(S = "", "Convert(D_date, 'System.String') <= '" & FarsiDate2.ThisText.ToString & "'", S & " and D_date <= '" & FarsiDate2.ThisText.ToString & "'"))
                End If
            End If
            If ChkOficialFactor.Checked = True Then
                If S = "" Then
                    S = "OficialFactor=1 "
                Else
                    S += " And OficialFactor=1 "
                End If
            End If
            ' The id is inserted without quotes, so it must be numeric. Otherwise assigning
            ' RowFilter throws, and the Catch leaves the filter unchanged.
            If ChkPeople.Checked And TxtIdPeople.Text.Trim <> "" Then
                If S = "" Then
                    S = "IdName=" & TxtIdPeople.Text
                Else
                    S += " And IdName=" & TxtIdPeople.Text
                End If
            End If
            ' The type clause is added only when the checkbox is ticked and at least one type has
            ' been picked.
            If ChkSanad.Checked Then

                If strTypeSanad <> "" Then
                    dvPrimPeriod.RowFilter = If(S = "", "IdTypeSanad in(" & strTypeSanad & ")", S & " And IdTypeSanad in(" & strTypeSanad & ")")
                    dvTaxPeriod.RowFilter = If(S = "", "IdTypeSanad in(" & strTypeSanad & ")", S & " And IdTypeSanad in(" & strTypeSanad & ")")
                Else
                    dvPrimPeriod.RowFilter = S
                    dvTaxPeriod.RowFilter = S
                End If
            Else
                dvPrimPeriod.RowFilter = S
                dvTaxPeriod.RowFilter = S
            End If
        Catch exp As Exception
            Dim msg As String = exp.Message
            Dim aa As String = ""
        End Try
    End Sub
    ''' <summary>
    ''' Enables the type picker only while the checkbox is ticked, then refreshes the data.
    ''' </summary>
    Private Sub ChkSanad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkSanad.CheckedChanged
        txtTypeSanad.Enabled = ChkSanad.Checked
        ' Both statements after the colon belong to the single-line If. Unchecking clears the text
        ' and the id list, so Filter drops the type clause.
        If ChkSanad.Checked = False Then txtTypeSanad.Clear() : strTypeSanad = ""
        txtTypeSanad.Focus()
        RefreshBank()
    End Sub
    ''' <summary>
    ''' Reads the account linked to the period whose NameEnglish equals DB. The query runs on the
    ''' linked server named by IpAddress, and any "]" is doubled so the name stays inside its
    ''' brackets.
    ''' </summary>
    Private Sub GetListAccounting()
        Try
            dt.Clear()
            Dim ModeDesc As String = ConectionBank.ConnectionString.ToString
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd = New SqlCommand("SELECT  Id,NameFarsi FROM [" & Trim(IpAddress).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].[List_Accounting] where id=(select top 1 Id from [" & Trim(IpAddress).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].[List_Period] where NameEnglish=(@DB) )", ConectionBank)
                Cmd.Parameters.AddWithValue("@DB", DB)
                ' A timeout of zero lets the query wait without limit.
                Cmd.CommandTimeout = 0
                dt.Load(Cmd.ExecuteReader)
            End Using
            CmbAccount.DataSource = dt
            CmbAccount.DisplayMember = "NameFarsi"
            CmbAccount.ValueMember = "ID"
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "GetListAccounting")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the periods of one account, newest first by AutoId. The combo's value is the database
    ''' name in NameEnglish.
    ''' </summary>
    Private Sub GetListPeriod(Id As Long)
        Try
            dsP.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using com = New SqlCommand("SELECT  NameEnglish,PeriodName FROM  [" & Trim((IpAddress)).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].List_Period WHERE (Id = " & Id & ") and NameEnglish=(@DB) ORDER BY AutoId DESC ", ConectionBank)
                com.Parameters.AddWithValue("@DB", DB)
                dsP.Load(com.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            CmbPeriod.DataSource = dsP
            CmbPeriod.DisplayMember = "PeriodName"
            CmbPeriod.ValueMember = "NameEnglish"
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "GetListPeriod")
        End Try
    End Sub
    ''' <summary>
    ''' Sets ExistsRowInsetting to the number of open settings and CountTransferSanad to the number
    ''' of transferred records. If this fails, only ExistsRowInsetting is reset to 0;
    ''' CountTransferSanad keeps its earlier value.
    ''' </summary>
    Private Sub CheckSettingToTaxPeriod()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd = New SqlCommand("select count(id) from TransferToTaxSetting  where StateEndAccounting=0", ConectionBank)
                ExistsRowInsetting = CLng(Cmd.ExecuteScalar)
            End Using
            Using Cmd = New SqlCommand("select count(IdInCurrentPeriod) from TransferListToTaxPeriod", ConectionBank)
                CountTransferSanad = CLng(Cmd.ExecuteScalar)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ExistsRowInsetting = 0
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes the first open setting row. Its server and database name drive every later query and
    ''' connection.
    ''' </summary>
    Private Sub GetPrimInfo()
        Try
            ds_U.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd = New SqlCommand("select IpAddress, DbName,IpDb=('['+IpAddress +'].['+DbName+']'),EditState,StCheckPic" &
                                       " from TransferToTaxSetting  where StateEndAccounting=0", ConectionBank)
                ds_U.Load(Cmd.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' With no row where StateEndAccounting=0, Rows(0) throws and the Catch reports it and
            ' leaves IpAddress, DB and the other fields at their previous values.
            IpAddress = CStr(ds_U.Rows(0)("IpAddress"))
            DB = CStr(ds_U.Rows(0)("DbName"))
            ' The same DbName fills both DB and DbNameTaxPeriod: DB for the linked-server lookups,
            ' DbNameTaxPeriod for the direct connection string.
            DbNameTaxPeriod = CStr(ds_U.Rows(0)("DbName"))
            EditState = CInt(ds_U.Rows(0)("EditState"))
            StCheckPic = CBool(ds_U.Rows(0)("StCheckPic"))
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "GetPrimInfo")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SQL Server connection string. MultipleActiveResultSets allows several open readers
    ''' on one connection, and a connection timeout of zero waits indefinitely.
    ''' </summary>
    Private Function SetDataSource(ByVal server As String, ByVal period As String) As String

        Try
            Return "Data Source= " & server & ";Initial Catalog=" & period & ";MultipleActiveResultSets=true;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0;"

        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Points NewConectionBankToTax at the tax-period database on the configured server. This must
    ''' run while that connection is closed, because its connection string cannot be changed while
    ''' it is open.
    ''' </summary>
    Private Sub GetNewConnection()
        Dim ConStr As String = ""
        ConStr = SetDataSource(IpAddress.Trim, DbNameTaxPeriod)
        NewConectionBankToTax.ConnectionString = ConStr

    End Sub
    ''' <summary>
    ''' Opens the tax connection before the Try, so a failure to open reaches the caller instead of
    ''' being swallowed.
    ''' </summary>
    Private Function GetUserSettingValue() As Integer
        Dim exist As Integer = 0
        Dim num As Integer = 0
        If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
        Try
            Dim des = New DESCryptoServiceProvider
            Dim nn = New Security
            des.IV = nn.Kiv
            des.Key = nn.Kkey
            Dim Dz As New DataTable
            Dz.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd = New SqlCommand("SELECT count(*) FROM SettingProgram ", NewConectionBankToTax)
                num = CInt(Cmd.ExecuteScalar)
            End Using
            ' A SettingProgram table with zero or one row ticks ChkUpdateSetting. With two or more
            ' rows the checkbox keeps whatever state it already had; it is never unticked here.
            If num <= 1 Then
                ChkUpdateSetting.Checked = True

            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
        Return exist
    End Function
End Class
