' Builds the main window's tab pages from database rows and opens the form or helper program
' behind each tile. When a tab is selected, its Tag id loads that tab's items, the first row
' decides whether the tab is enabled, and one tile per row is laid out in its panel. Clicking a
' tile records a recent visit and passes the tile's Name to ShowFormByName. Names with a parameter
' suffix or special handling go to FormRequiresAnInputParameter; all others are created by
' reflection and shown modally.
Imports System.IO

Imports CYVOVO.PublicFunction
Public Class Frm_MainTabs

    ''' <summary>
    ''' Set from the first item row on each tab change; it is reset to False first so an empty tab
    ''' does not keep the previous tab's state.
    ''' </summary>
    Dim ActiveTab As Boolean = False
    Private Sub Frm_MainTabs_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub


    Sub TabControl_Main_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl_Main.SelectedIndexChanged
        ActiveTab = False
        ' SelectedTab can be Nothing, for example when the control has no pages, so everything
        ' below is skipped in that case.
        If TabControl_Main.SelectedTab Is Nothing = False Then
            Dim dt_pOperations As DataTable
            dt_pOperations = DatabaseAction.GetItem(CInt(TabControl_Main.SelectedTab.Tag))
            If dt_pOperations.Rows.Count > 0 Then
                ' Only the first row decides whether the whole tab is enabled, so every row is
                ' expected to repeat the same TabName and Tab_Active values.
                ActiveTab = CreateObject.CheckFeature(CStr(dt_pOperations.Rows(0).Item("TabName")), CType(dt_pOperations.Rows(0).Item("Tab_Active"), Byte()))
                ' Each tab page must contain a child named "NewPanel"; without it the lookups
                ' below fail.
                TabControl_Main.SelectedTab.Controls("NewPanel").Controls.Clear()
                TabControl_Main.SelectedTab.Enabled = ActiveTab
                ' Tiles fill columns from the right edge leftward. With a panel 400 high, CordH
                ' goes 30, 127, 224, 321; at 321, 321+155 is over 400, so the next tile starts a
                ' new column 250 to the left at 30.
                Dim CordH As Integer = 30
                Dim CordW As Integer = TabControl_Main.SelectedTab.Controls("NewPanel").Size.Width - 255
                For Each dr As DataRow In dt_pOperations.Rows
                    TabControl_Main.SelectedTab.Controls("NewPanel").Controls.Add(CreateObject.CreateItem(CInt(dr.Item("Id")), CType(dr.Item("FormName"), String), CStr(dr.Item("Name")), CStr(dr.Item("Icon")), CInt(dr.Item("CreatedDate")), CType(dr.Item("Item_Active"), Byte()), CordW, CordH))
                    If (CordH + 155) > TabControl_Main.SelectedTab.Controls("NewPanel").Height Then
                        CordH = 30
                        CordW = CordW - 250
                    Else
                        CordH = CordH + 97
                    End If
                Next
            Else
                TabControl_Main.SelectedTab.Controls("NewPanel").Controls.Clear()
            End If
            dt_pOperations.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Expects sender to carry the item id in Tag and the form name in Name, as late-bound members.
    ''' The visit is saved before the form opens, so a failure while opening still leaves the visit
    ''' recorded.
    ''' </summary>
    Sub TabPageButton_Click(sender As Object, e As EventArgs)
        Try
            DatabaseAction.SaveRecentVisit(CInt(sender.tag), CInt(Id_User))
            ShowFormByName(CStr(sender.name))
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_MainTabs", "TabPageButton_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Listed names carry a numeric suffix or need special launching. Any other name must match a
    ''' class in this assembly under the ProductName namespace, or CreateInstance returns Nothing
    ''' and the late-bound showDialog call throws.
    ''' </summary>
    Sub ShowFormByName(FormName As String)
        If FormName.Contains("FrmFactor_") = True Or
            FormName.Contains("FrmGetPay_") = True Or
            FormName.Contains("FrmDelayFactor_") = True Or
            FormName.Contains("FrmWebSetting_4") = True Or
            FormName.Contains("FrmDefineSalaryParameter_") = True Or
            FormName = "FrmTaxsystem" Or FormName = "FrmCatalogMaker" Or FormName.Contains("Mobile_ManageFactor") Then
            FormRequiresAnInputParameter(FormName)
        Else
            System.Reflection.Assembly.GetExecutingAssembly().CreateInstance(Me.ProductName & "." & FormName).showDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same reflection lookup as ShowFormByName, but it returns the instance as a Form instead of
    ''' showing it.
    ''' </summary>
    Private Function FormByName(ByVal FormName As String) As Form
        Return CType(System.Reflection.Assembly.GetExecutingAssembly().CreateInstance(Me.ProductName & "." & FormName), Form)
    End Function

    Private Sub FormRequiresAnInputParameter(FormName As String)
        If FormName.Contains("FrmFactor_") = True Then
            If GetSetBarcode() = False Then
                ' Forms shown modelessly are not wrapped in Using, because disposing them right
                ' after Show would close them at once. Modal forms are disposed when the dialog
                ' returns.
                If STParallelForm = True Then
                    Dim f As New FrmFactor
                    ' "FrmFactor_" is 10 characters, so "FrmFactor_3" selects item index 3 of
                    ' CmbFac. A suffix that is not numeric or is out of range throws.
                    f.CmbFac.Text = CStr(f.CmbFac.Items(CInt(FormName.Substring(10, FormName.Length - 10))))
                    f.LEdit.Text = "0"
                    f.Show()
                Else
                    Using f As New FrmFactor
                        f.CmbFac.Text = CStr(f.CmbFac.Items(CInt(FormName.Substring(10, FormName.Length - 10))))
                        f.LEdit.Text = "0"
                        f.ShowDialog()
                    End Using
                End If
            Else
                If STParallelForm = True Then
                    Dim f As New FrmFactor_Barcode
                    f.CmbFac.Text = CStr(f.CmbFac.Items(CInt(FormName.Substring(10, FormName.Length - 10))))
                    f.LEdit.Text = "0"
                    f.Show()
                Else
                    Using f As New FrmFactor_Barcode
                        f.CmbFac.Text = CStr(f.CmbFac.Items(CInt(FormName.Substring(10, FormName.Length - 10))))
                        f.LEdit.Text = "0"
                        f.ShowDialog()
                    End Using
                End If
            End If

        ElseIf FormName.Contains("FrmGetPay_") = True Then
            Using f As New FrmGetPay
                ' "FrmGetPay_" is also 10 characters, so the suffix is the CmbSanad item index.
                f.CmbSanad.Text = CStr(f.CmbSanad.Items(CInt(FormName.Substring(10, FormName.Length - 10))))
                f.ShowDialog()
            End Using
        ElseIf FormName.Contains("FrmDelayFactor_") = True Then
            ' The shared DELAYTYPE must be set before the form is created, because the form reads
            ' it from there. "FrmDelayFactor_2" gives 2.
            PublicFunction.DELAYTYPE = CLng(FormName.Substring(15, FormName.Length - 15))
            Using _Frm As New FrmDelayFactor
                _Frm.ShowDialog()
            End Using
            ' Refreshes the main form's information after the dialog closes.
            FrmMain.RunInfoSysytem()
        ElseIf FormName.Contains("FrmDefineSalaryParameter_") = True Then
            Using _Frm As New FrmDefineSalaryParameter
                ' "FrmDefineSalaryParameter_" is 25 characters, and the suffix counts from 1, so
                ' "_2" selects tab index 1.
                _Frm.TabControl1.SelectedIndex = CInt(FormName.Substring(25, FormName.Length - 25) - 1)
                _Frm.ShowDialog()
            End Using
        ElseIf FormName.Contains("FrmWebSetting") Then
            Try
                ' The helper executable is rewritten from the embedded resource on every launch
                ' and is started by relative name from the current directory.
                Using output As New FileStream(Path.Combine(Directory.GetCurrentDirectory(), "WebSetting.exe"), FileMode.Create, FileAccess.Write)
                    Dim resources As Byte() = My.Resources.WebSetting
                    output.Write(resources, 0, resources.Length)
                End Using
                System.Diagnostics.Process.Start("WebSetting.exe", ConectionBank.DataSource.Trim & ";" & ConectionBank.Database.Trim & ";" & "Persian;" & Id_User.ToString & ";" & strPassInZ4)

            Catch ex As Exception
                ' A file lock while the helper is running is treated as "already running". Any
                ' other failure is reported.
                If TypeOf ex Is IOException AndAlso System.Diagnostics.Process.GetProcessesByName("WebSetting").Length > 0 Then
                    Try
                        Dim handle As IntPtr = System.Diagnostics.Process.GetProcessesByName("WebSetting")(0).MainWindowHandle
                        FrmMain.ShowWindow(handle.ToInt32(), 9)
                        AppActivate(System.Diagnostics.Process.GetProcessesByName("WebSetting")(0).Id)
                    Catch

                    End Try
                Else
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_MainTabs", "FormRequiresAnInputParameter")
                End If
            End Try
        ElseIf FormName.Contains("FrmCatalogMaker") Then
            Try
                Using output As New FileStream(Path.Combine(Directory.GetCurrentDirectory(), "LordabexCatalogMaker.exe"), FileMode.Create, FileAccess.Write)
                    Dim resources As Byte() = My.Resources.LordabexCatalogMaker
                    output.Write(resources, 0, resources.Length)
                End Using
                System.Diagnostics.Process.Start("LordabexCatalogMaker.exe", ConectionBank.DataSource.Trim & ";" & ConectionBank.Database.Trim & ";" & "Persian")

            Catch ex As Exception
                ' This follows the same already-running handling as the settings helper above.
                If TypeOf ex Is IOException AndAlso System.Diagnostics.Process.GetProcessesByName("LordabexCatalogMaker").Length > 0 Then
                    Try
                        Dim handle As IntPtr = System.Diagnostics.Process.GetProcessesByName("LordabexCatalogMaker")(0).MainWindowHandle
                        FrmMain.ShowWindow(handle.ToInt32(), 9)
                        AppActivate(System.Diagnostics.Process.GetProcessesByName("LordabexCatalogMaker")(0).Id)
                    Catch

                    End Try
                Else
                    GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_MainTabs", "FormRequiresAnInputParameter")
                End If
            End Try
        ElseIf FormName = "FrmTaxsystem" Then
            Try
                ' Opens the address with the system's default handler, and any failure is ignored.
                System.Diagnostics.Process.Start("https://www.product-site.example/%D9" &
                                                 "%86%D8%B1%D9%85-%D8%A7%D9%81%D8%B2%D8%A7%D8%B1-%D8%B3" &
                                                 "%D8%A7%D9%85%D8%A7%D9%86%D9%87-%D9%85%D9%88%D8%AF%DB%" &
                                                 "8C%D8%A7%D9%86/#")
            Catch
            End Try
        ElseIf FormName.Contains("Mobile_ManageFactor") Then
            ' Only these two exact names open anything, and other names containing
            ' "Mobile_ManageFactor" do nothing. Fnew is reset before each variant opens.
            If FormName = "Mobile_ManageFactor" Then
                Fnew = False
                Using ff As New Mobile_ManageFactor
                    ff.Text = "مدیریت فاکتورهای بازاریاب"
                    ff.ShowDialog()
                End Using
            ElseIf FormName = "Mobile_ManageFactor_1" Then
                Fnew = False
                Using ff As New Mobile_ManageFactor
                    ff.Text = "مدیریت فاکتورهای مشتریان"
                    ' This variant sets a different title, disables the limit checkbox and sets
                    ' isAppFactor before showing the form.
                    ff.ChkLimit.Enabled = False
                    ff.isAppFactor = True
                    ff.ShowDialog()
                End Using
            End If
        End If
    End Sub


End Class
