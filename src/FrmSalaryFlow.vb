''' <summary>
''' Hosts the salary sections inside Panel1, one at a time, behind a row of six buttons. Each button
''' handler asks AccessFrm whether its section is allowed, using indexes 0 to 5. If the answer is
''' no, it shows a warning and stops. If yes, it empties the panel and embeds a new child form. The
''' first four buttons open FrmDefineSalaryParameter on tabs 0 to 3; the last two open
''' FrmPaySalaries and FrmSalaryManagement. The ChkChangeState timer reads the shared
''' PublicFunction.SalarySelectedTab to mark the matching button, and Load opens the first section.
''' </summary>
Public Class FrmSalaryFlow
    ''' <summary>
    ''' SelectedBtn receives BtnDefineParametr's name during Load, before the first section is
    ''' opened.
    ''' </summary>
    Dim SelectedBtn As String = "", counter As Integer = 0
    ''' <summary>
    ''' Opens the parameter-definition form on tab 0 after the access check for index 0 passes.
    ''' </summary>
    Private Sub BtnDefineParametr_Click(sender As Object, e As EventArgs) Handles BtnDefineParametr.Click
        Try
            ' A False result covers an explicit denial and also any failure while reading the
            ' access code, since AccessFrm catches every exception.
            Dim rtn = AccessFrm(0)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به بخش عناوین حقوق برای شما مسدود شده است" _
                                    , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ClickedBtn(BtnDefineParametr)
            ' The old hosted form is disposed before the new one is added, so the panel never
            ' holds two sections at once.
            ClearPanel()
            Dim frmDefineSalaryParameterN As New FrmDefineSalaryParameter
            ' The tab is chosen before Show, so the form appears already on that tab.
            frmDefineSalaryParameterN.TabControl1.SelectedIndex = 0
            With frmDefineSalaryParameterN
                ' A form must stop being top-level before it can be added to another control's
                ' Controls collection; otherwise WinForms rejects the Add.
                .TopLevel = False
            End With
            With Panel1.Controls
                .Add(frmDefineSalaryParameterN)
            End With
            ' Adding the form to the panel does not make it visible, so Show is still required.
            frmDefineSalaryParameterN.Show()
        Catch ex As Exception
            ' The logged text is the exception message, a blank line, then the stack trace, tagged
            ' with a form label and a routine label.
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnDefineParameterSalary_Activate")

        End Try
    End Sub
    Private Sub ClickedBtn(ByVal Btn As Button)
    End Sub
    Private Sub ClearPanel()
        ' Disposing a child control also removes it from Panel1.Controls, so the loop runs from
        ' the last index down to keep the remaining indexes valid.
        For i As Integer = Panel1.Controls.Count - 1 To 0 Step -1
            Panel1.Controls(i).Dispose()
        Next
        Panel1.Controls.Clear()
    End Sub
    ''' <summary>
    ''' Same flow as the first button, with access index 1 and tab 1.
    ''' </summary>
    Private Sub BtnGroup_Click(sender As Object, e As EventArgs) Handles BtnGroup.Click
        Try
            Dim rtn = AccessFrm(1)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به  بخش گروه شغلی برای شما مسدود شده است" _
                                   , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ClickedBtn(BtnGroup)
            ClearPanel()
            Dim frmDefineSalaryParameterN As New FrmDefineSalaryParameter
            frmDefineSalaryParameterN.TabControl1.SelectedIndex = 1
            With frmDefineSalaryParameterN
                .TopLevel = False
            End With
            With Panel1.Controls
                .Add(frmDefineSalaryParameterN)
            End With
            frmDefineSalaryParameterN.Show()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnDefineParameterSalary_Activate")

        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with access index 2 and tab 2.
    ''' </summary>
    Private Sub BtnGroupRParameter_Click(sender As Object, e As EventArgs) Handles BtnGroupRParameter.Click
        Try
            Dim rtn = AccessFrm(2)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به  بخش گروه شغلی و عناوین  برای شما مسدود شده است" _
                                    , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ClickedBtn(BtnGroupRParameter)
            ClearPanel()
            Dim frmDefineSalaryParameterN As New FrmDefineSalaryParameter
            frmDefineSalaryParameterN.TabControl1.SelectedIndex = 2
            With frmDefineSalaryParameterN
                .TopLevel = False
            End With
            With Panel1.Controls
                .Add(frmDefineSalaryParameterN)
            End With
            frmDefineSalaryParameterN.Show()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnDefineParameterSalary_Activate")

        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with access index 3 and tab 3.
    ''' </summary>
    Private Sub BtnGroupRPersonnel_Click(sender As Object, e As EventArgs) Handles BtnGroupRPersonnel.Click
        Try
            Dim rtn = AccessFrm(3)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به  بخشگروه شغلی و پرسنل برای شما مسدود شده است" _
                              , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ClickedBtn(BtnGroupRPersonnel)
            ClearPanel()
            Dim frmDefineSalaryParameterN As New FrmDefineSalaryParameter
            frmDefineSalaryParameterN.TabControl1.SelectedIndex = 3
            With frmDefineSalaryParameterN
                .TopLevel = False
            End With
            With Panel1.Controls
                .Add(frmDefineSalaryParameterN)
            End With
            frmDefineSalaryParameterN.Show()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnDefineParameterSalary_Activate")

        End Try
    End Sub
    ''' <summary>
    ''' Embeds FrmPaySalaries instead of the parameter form, after the check for access index 4.
    ''' </summary>
    Private Sub BtnSaveSalary_Click(sender As Object, e As EventArgs) Handles BtnSaveSalary.Click
        Try
            Dim rtn = AccessFrm(4)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به  بخش ثبت حقوق برای شما مسدود شده است" _
                                 , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A value of -1 makes the timer's ">= 0" test fail, so the timer does not re-mark any
            ' of the four parameter buttons while this section is shown.
            PublicFunction.SalarySelectedTab = -1
            ClickedBtn(BtnSaveSalary)
            ClearPanel()
            Dim FrmPaySalariesN As New FrmPaySalaries
            FrmPaySalariesN.TopLevel = False
            With Panel1.Controls
                .Add(FrmPaySalariesN)
            End With
            FrmPaySalariesN.Show()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnInsertSalary_Activate")

        End Try
    End Sub
    ''' <summary>
    ''' Embeds FrmSalaryManagement after the check for access index 5, and also resets the shared
    ''' tab value to -1.
    ''' </summary>
    Private Sub BtnPrintFish_Click(sender As Object, e As EventArgs) Handles BtnPrintFish.Click
        Try
            Dim rtn = AccessFrm(5)
            If rtn = False Then
                MessageBox.Show("حق دسترسی به بخش مدیریت حقوق و دستمزد برای شما مسدود شده است" _
                               , "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            PublicFunction.SalarySelectedTab = -1
            ClickedBtn(BtnPrintFish)
            ClearPanel()
            Dim FrmSalaryManagementN As New FrmSalaryManagement
            FrmSalaryManagementN.TopLevel = False
            With Panel1.Controls
                .Add(FrmSalaryManagementN)
            End With
            FrmSalaryManagementN.Show()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMain", "BtnSalaryManagement_Activate")

        End Try
    End Sub
    Private Sub SetMouseLeave(ByVal Btn As Button)
    End Sub
    Private Sub SetMouseHover(ByVal Btn As Button)
    End Sub
    ''' <summary>
    ''' Each hover handler passes its own button to SetMouseHover.
    ''' </summary>
    Private Sub BtnDefineParametr_MouseHover(sender As Object, e As EventArgs) Handles BtnDefineParametr.MouseHover
        SetMouseHover(BtnDefineParametr)
    End Sub
    Private Sub BtnGroup_MouseHover(sender As Object, e As EventArgs) Handles BtnGroup.MouseHover
        SetMouseHover(BtnGroup)
    End Sub
    Private Sub BtnGroupRParameter_MouseHover(sender As Object, e As EventArgs) Handles BtnGroupRParameter.MouseHover
        SetMouseHover(BtnGroupRParameter)
    End Sub
    Private Sub BtnGroupRPersonnel_MouseHover(sender As Object, e As EventArgs) Handles BtnGroupRPersonnel.MouseHover
        SetMouseHover(BtnGroupRPersonnel)
    End Sub
    Private Sub BtnSaveSalary_MouseHover(sender As Object, e As EventArgs) Handles BtnSaveSalary.MouseHover
        SetMouseHover(BtnSaveSalary)
    End Sub
    Private Sub BtnPrintFish_MouseHover(sender As Object, e As EventArgs) Handles BtnPrintFish.MouseHover
        SetMouseHover(BtnPrintFish)
    End Sub

    ''' <summary>
    ''' Each leave handler passes its own button to SetMouseLeave.
    ''' </summary>
    Private Sub BtnDefineParametr_MouseLeave(sender As Object, e As EventArgs) Handles BtnDefineParametr.MouseLeave
        SetMouseLeave(BtnDefineParametr)
    End Sub
    Private Sub BtnGroup_MouseLeave(sender As Object, e As EventArgs) Handles BtnGroup.MouseLeave
        SetMouseLeave(BtnGroup)
    End Sub
    Private Sub BtnGroupRParameter_MouseLeave(sender As Object, e As EventArgs) Handles BtnGroupRParameter.MouseLeave
        SetMouseLeave(BtnGroupRParameter)
    End Sub
    Private Sub BtnGroupRPersonnel_MouseLeave(sender As Object, e As EventArgs) Handles BtnGroupRPersonnel.MouseLeave
        SetMouseLeave(BtnGroupRPersonnel)
    End Sub
    Private Sub BtnSaveSalary_MouseLeave(sender As Object, e As EventArgs) Handles BtnSaveSalary.MouseLeave
        SetMouseLeave(BtnSaveSalary)
    End Sub
    Private Sub BtnPrintFish_MouseLeave(sender As Object, e As EventArgs) Handles BtnPrintFish.MouseLeave
        SetMouseLeave(BtnPrintFish)
    End Sub
    Private Sub PicBoxClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub PicBoxClose_MouseEnter(sender As Object, e As EventArgs)
        ' Entering the close box gives it a darker grey; hovering switches it to a lighter grey.
        PicBoxClose.BackColor = Color.FromArgb(208, 211, 212)
    End Sub
    Private Sub PicBoxClose_MouseHover(sender As Object, e As EventArgs)
        PicBoxClose.BackColor = Color.FromArgb(236, 240, 241)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FrmSalaryFlow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SelectedBtn = BtnDefineParametr.Name
        ' The handler reads neither sender nor e, so passing Nothing is fine. The access check
        ' still runs, so a denied user sees the warning and the panel stays empty on opening.
        BtnDefineParametr_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Maps each button index to a form code, for example 4 to "F282". The code's value from
    ''' Get_Access_Form is kept in Access_Form and then judged.
    ''' </summary>
    Private Function AccessFrm(ByVal index As String) As Boolean
        Try
            ' index is declared as String but callers pass integers, and each comparison with a
            ' number converts it back to a numeric value.
            If index = 0 Then
                Access_Form = Get_Access_Form("F278")
            ElseIf index = 1 Then
                Access_Form = Get_Access_Form("F279")
            ElseIf index = 2 Then
                Access_Form = Get_Access_Form("F280")
            ElseIf index = 3 Then
                Access_Form = Get_Access_Form("F281")
            ElseIf index = 4 Then
                Access_Form = Get_Access_Form("F282")
            ElseIf index = 5 Then
                Access_Form = Get_Access_Form("F283")
            End If
            ' The value "-1" skips every check and grants access.
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    Return False
                Else
                    ' Only the first character decides the result. For "1..." the access is
                    ' granted, and for "0..." it is denied. A non-numeric first character makes
                    ' CDbl throw, which the catch turns into a denial.
                    If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                        Return False
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Polls the shared tab value so that the button highlight follows tab changes made inside the
    ''' hosted form.
    ''' </summary>
    Private Sub ChkChangeState_Tick(sender As Object, e As EventArgs) Handles ChkChangeState.Tick
        If PublicFunction.SalarySelectedTab >= 0 Then
            ' Values 0 to 3 match the tab indexes set by the four parameter buttons. Any larger
            ' value changes nothing.
            If PublicFunction.SalarySelectedTab = 0 Then
                ClickedBtn(BtnDefineParametr)
            ElseIf PublicFunction.SalarySelectedTab = 1 Then
                ClickedBtn(BtnGroup)
            ElseIf PublicFunction.SalarySelectedTab = 2 Then
                ClickedBtn(BtnGroupRParameter)
            ElseIf PublicFunction.SalarySelectedTab = 3 Then
                ClickedBtn(BtnGroupRPersonnel)
            End If
        End If
    End Sub
End Class
