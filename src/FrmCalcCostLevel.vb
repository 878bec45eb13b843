''' <summary>
''' A dialog that takes a positive percentage in txtSmallPercent and, after a Yes/No confirmation,
''' sets the public hasChanged flag to True and closes, so that the flag can be read after the form
''' is gone. Every other way of closing leaves the flag False. The textbox, button, form and radio
''' KeyDown handlers all pass through GetKey: Escape closes, F1 opens a help topic, and F2 runs the
''' accept handler. Enter moves focus along RdoBuyCost, RdoEndCost, RdoColumnCost and then Button1,
''' and checking RdoColumnEffective enables CmbCost.
''' </summary>
Public Class FrmCalcCostLevel
    Public hasChanged As Boolean = False
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            ' Cleared before validating; only a Yes at the confirmation sets it to True.
            hasChanged = False
            If txtSmallPercent.Text.Trim = "" Then
                MessageBox.Show("لطفا درصد مورد نظر را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSmallPercent.Focus()
                Exit Sub
            End If
            ' Typing is filtered to digits and one dot, so "0" or "0.00" are the inputs rejected
            ' here. If the text still can't be converted, CDbl throws, the Catch reports it
            ' through GetError, and hasChanged stays False.
            If Not CDbl(txtSmallPercent.Text) > 0 Then
                MessageBox.Show("مقادیر وارده باید بیشتر از صفر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSmallPercent.Focus()
                txtSmallPercent.SelectAll()
                Exit Sub
            End If
            ' The dialog offers only Yes and No, so any answer that is not No reaches the line
            ' that sets the flag.
            If MessageBox.Show("بر اساس این سیاست، قیمت کل ستون های انتخاب شده تغییر خواهد کرد. آیا مایل به انجام این کار هستید", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            hasChanged = True
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCalcCostLevel", "Button1_Click")

        End Try

    End Sub

    ''' <summary>
    ''' When F2 is pressed, Button1_Click is called with Nothing for sender and e. That works
    ''' because the handler reads neither argument, and the Enabled check keeps a disabled button
    ''' from being triggered.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Kalaoghimat.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If Button1.Enabled Then
                Button1_Click(Nothing, Nothing)
            End If

        End If

    End Sub

    ''' <summary>
    ''' All non-digits are rejected first, and then backspace, tab and a first dot are allowed
    ''' again. For example, in "12.5" a second "." stays blocked because InStr finds the existing
    ''' one.
    ''' </summary>
    Private Sub txtSmallPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSmallPercent.KeyPress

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
            If InStr(txtSmallPercent.Text, ".") = 0 Then
                e.Handled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the button instead of submitting, and the key is still passed on to
    ''' GetKey.
    ''' </summary>
    Private Sub txtSmallPercent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSmallPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmCalcCostLevel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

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

    ''' <summary>
    ''' Items(0) needs at least one entry in CmbCost, and checking the option again resets the
    ''' selection to that first item.
    ''' </summary>
    Private Sub RdoColumnEffective_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdoColumnEffective.CheckedChanged
        If RdoColumnEffective.Checked = True Then
            CmbCost.Enabled = True
            CmbCost.Text = CmbCost.Items(0)
        Else
            CmbCost.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' CmbCost starts disabled and is enabled only through RdoColumnEffective's CheckedChanged.
    ''' </summary>
    Private Sub FrmCalcCostLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbCost.Enabled = False
        txtSmallPercent.Focus()
    End Sub
End Class
