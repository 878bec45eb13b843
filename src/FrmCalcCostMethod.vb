' Collects a pricing policy in a dialog: up to five cost levels, each a check box that enables its
' own percent text box, plus radio buttons and a combo box. The shown code never reads the radio
' buttons or the combo box. Button1 (or F2) checks every ticked level in order, and the first one
' that is empty or not above zero gets an error message and focus, ending the click there. After a
' Yes/No confirmation the form closes, with the public hasChanged flag telling whether any level
' was ticked. Key handlers keep the first three percent boxes to digits and one dot, move focus on
' Enter, and send Escape, F1 and F2 through GetKey.
Imports System.Data.SqlClient

Public Class FrmCalcCostMethod
    ''' <summary>
    ''' Only Button1_Click writes this flag. It ends True only when at least one level was ticked,
    ''' every check passed and the user answered Yes, after which the form closes.
    ''' </summary>
    Public hasChanged As Boolean = False
    Private Sub ChkCostSmall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCostSmall.CheckedChanged
        ' The text box is enabled only while its level is ticked. Focus takes effect only after
        ' enabling, since a disabled control cannot take focus, so unticking leaves focus where it
        ' is.
        txtSmallPercent.Enabled = ChkCostSmall.Checked
        txtSmallPercent.Focus()
    End Sub

    Private Sub ChkCostBig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCostBig.CheckedChanged
        ' Same pattern as ChkCostSmall_CheckedChanged, for the big-cost level.
        txtBigPercent.Enabled = ChkCostBig.Checked
        txtBigPercent.Focus()
    End Sub

    Private Sub ChkCostEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCostEnd.CheckedChanged
        ' Same pattern again, for the end-cost level.
        txtEndPercent.Enabled = ChkCostEnd.Checked
        txtEndPercent.Focus()
    End Sub

    ''' <summary>
    ''' The levels are checked in a fixed order: small, big, end, level 4, level 5. The first
    ''' failure shows a message, focuses that box and exits, so later levels are not examined and
    ''' hasChanged stays as it was.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ChkCostSmall.Checked = True Then
                If txtSmallPercent.Text.Trim = "" Then
                    MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSmallPercent.Focus()
                    Exit Sub
                Else
                    ' CDbl throws on text it cannot read as a number, such as a lone "." that the
                    ' KeyPress filter lets through. That lands in the Catch below and the form
                    ' stays open. Zero is rejected too, so "0" or "0.0" fails while "0.5" passes.
                    If CDbl(txtSmallPercent.Text) <= 0 Then
                        MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtSmallPercent.Focus()
                        ' Selecting the whole text lets the user overtype the rejected value
                        ' straight away.
                        txtSmallPercent.SelectAll()
                        Exit Sub
                    End If
                End If

             End If

            If ChkCostBig.Checked = True Then
                If txtBigPercent.Text.Trim = "" Then
                    MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBigPercent.Focus()
                    Exit Sub
                Else
                    If CDbl(txtBigPercent.Text) <= 0 Then
                        MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtBigPercent.Focus()
                        txtBigPercent.SelectAll()
                        Exit Sub
                    End If
                End If

            End If

            If ChkCostEnd.Checked = True Then
                If txtEndPercent.Text.Trim = "" Then
                    MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEndPercent.Focus()
                    Exit Sub
                Else
                    If CDbl(txtEndPercent.Text) <= 0 Then
                        MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtEndPercent.Focus()
                        txtEndPercent.SelectAll()
                        Exit Sub
                    End If
                End If

            End If

            ' Levels 4 and 5 get the same empty and above-zero checks as the first three.
            If ChkCostlevel4.Checked = True Then
                If txtLevel4Percent.Text.Trim = "" Then
                    MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLevel4Percent.Focus()
                    Exit Sub
                Else
                    If CDbl(txtLevel4Percent.Text) <= 0 Then
                        MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtLevel4Percent.Focus()
                        txtLevel4Percent.SelectAll()
                        Exit Sub
                    End If
                End If

            End If

            If ChkCostlevel5.Checked = True Then
                If txtLevel5Percent.Text.Trim = "" Then
                    MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLevel5Percent.Focus()
                    Exit Sub
                Else
                    If CDbl(txtLevel5Percent.Text) <= 0 Then
                        MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtLevel5Percent.Focus()
                        txtLevel5Percent.SelectAll()
                        Exit Sub
                    End If
                End If

            End If

            ' Set only once every ticked level has passed its check; only a No at the confirmation
            ' below sets it back to False.
            hasChanged = ChkCostSmall.Checked OrElse ChkCostBig.Checked OrElse ChkCostEnd.Checked OrElse ChkCostlevel4.Checked OrElse ChkCostlevel5.Checked
            ' Yes closes the dialog. No clears hasChanged and keeps the dialog open so the user
            ' can adjust. The prompt appears even when nothing is ticked, and then hasChanged is
            ' already False.
            If MessageBox.Show("بر اساس این سیاست، قیمت کل ستون های انتخاب شده تغییر خواهد کرد. آیا مایل به انجام این کار هستید", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                hasChanged = False
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            ' The exception message, its stack trace, the form name and the method name go to
            ' GetError. The dialog is not closed, so the user can correct the input and retry.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCalcCostMethod", "Button1_Click")
        End Try


    End Sub
    ''' <summary>
    ''' Shared by every KeyDown handler below. Escape closes the form without touching hasChanged,
    ''' F1 opens help, and F2 acts like clicking Button1.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            ' Expects Help.chm in the application's startup folder and opens the given topic
            ' inside it.
            System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Kalaoghimat.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If Button1.Enabled Then
                ' Passing Nothing is harmless because Button1_Click reads neither argument. The
                ' Enabled test keeps F2 from doing anything while the button itself could not be
                ' clicked.
                Button1_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Private Sub txtSmallPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSmallPercent.KeyPress
        ' Every non-digit is rejected first, and the checks below re-allow backspace, tab and one
        ' dot, so this order matters. Only the ASCII digits 0 to 9 pass, since the later number
        ' conversion does not read digits from other scripts.
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then
            e.Handled = False
        End If

        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
        If e.KeyChar = "." Then
            ' InStr returns 0 when no dot is present. With "12" typed, a "." is accepted; with
            ' "12.5", a second "." is refused.
            If InStr(txtSmallPercent.Text, ".") = 0 Then
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtSmallPercent_KeyPress, checking for an existing dot in txtBigPercent.
    ''' </summary>
    Private Sub txtBigPrecent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBigPercent.KeyPress

        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then
            e.Handled = False
        End If

        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
        If e.KeyChar = "." Then
            If InStr(txtBigPercent.Text, ".") = 0 Then
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter again, checking for an existing dot in txtEndPercent.
    ''' </summary>
    Private Sub txtEndPrecent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEndPercent.KeyPress
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            e.Handled = True
        End If
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If


        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
        If e.KeyChar = "." Then
            If InStr(txtEndPercent.Text, ".") = 0 Then
                e.Handled = False
            End If
        End If

    End Sub

    Private Sub txtSmallPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSmallPercent.KeyDown
        ' Enter moves focus along the chain small → big check box → end check box → Button1, so
        ' the form can be filled from the keyboard.
        If e.KeyCode = Keys.Enter Then
            ChkCostBig.Focus()
        End If
        ' GetKey runs after the Enter handling, so Escape, F1 and F2 also work while this box has
        ' focus.
        GetKey(e)
    End Sub

    Private Sub txtBigPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBigPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChkCostEnd.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub txtEndPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEndPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmCalcCostMethod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' The radio buttons chain the same way on Enter: buy cost → end cost → column cost → Button1.
    ''' </summary>
    Private Sub RdoBuyCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RdoBuyCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            RdoEndCost.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub RdoEndCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RdoEndCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            RdoColumnCost.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub RdoColumnCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RdoColumnCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub RdoColumnEffective_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoColumnEffective.CheckedChanged
        ' Reading Items(0) requires CmbCost to hold at least one item, otherwise it throws, and no
        ' handler here catches it. When the radio button is unchecked, the combo is disabled but
        ' keeps its text.
        If RdoColumnEffective.Checked Then
            CmbCost.Enabled = True
            CmbCost.Text = CStr(CmbCost.Items(0))
        Else 
            CmbCost.Enabled = False
        End If
    End Sub

    Private Sub FrmCalcCostMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo box starts disabled and is enabled only while RdoColumnEffective is checked.
        CmbCost.Enabled = False
    End Sub

    Private Sub ChkCostlevel4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCostlevel4.CheckedChanged
        ' Levels 4 and 5 follow the same enable-and-focus pattern as the first three check boxes.
        txtLevel4Percent.Enabled = ChkCostlevel4.Checked
        txtLevel4Percent.Focus()
    End Sub

    Private Sub ChkCostlevel5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCostlevel5.CheckedChanged
        txtLevel5Percent.Enabled = ChkCostlevel5.Checked
        txtLevel5Percent.Focus()
    End Sub
End Class
