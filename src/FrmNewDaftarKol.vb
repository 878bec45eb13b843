' Drives a from/to amount filter: the ChKMon box turns on the two bound boxes ChkAzMon and
' ChkTaMon, and each of those turns on its own text box, TxtMon1 for the lower bound and TxtMon2
' for the upper. Each text box takes only digit keystrokes and rewrites its own text as it
' changes, resetting to "0" when the text is rejected and adding thousands separators once it is
' longer than three characters. Every toggle resets the amounts to "0".
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Math
Imports System.Security.Cryptography

Partial Public Class FrmNewDaftarKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents, so any Sub with a Handles clause on one of them is
    ''' attached as soon as the field is assigned.
    ''' </summary>
    Friend WithEvents Chkseller As System.Windows.Forms.CheckBox
    Friend WithEvents Chkother As System.Windows.Forms.CheckBox
    Friend WithEvents Chkbuyer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ChkGroupCoding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMoeinCoding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKolCoding As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtVisitor As System.Windows.Forms.TextBox
    Friend WithEvents ChkVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkOne As System.Windows.Forms.CheckBox
    Friend WithEvents ChkManual As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDateta As FarsiDate.FarsiDate
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents FarsiDateaz As FarsiDate.FarsiDate
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtTaSanad As System.Windows.Forms.TextBox
    Friend WithEvents TxtAzSanad As System.Windows.Forms.TextBox
    Friend WithEvents ChkTaSanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzSanad As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMahdodiatsanad As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtTaraz8 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtTaraz6 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtTaraz4 As System.Windows.Forms.RadioButton

    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbSarFasl As System.Windows.Forms.ComboBox
    Friend WithEvents CmboListMon As System.Windows.Forms.ComboBox
    Friend WithEvents ChkTafsil As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTafsilId As System.Windows.Forms.TextBox
    Friend WithEvents CmbTafsil As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMoein As System.Windows.Forms.ComboBox
    Friend WithEvents CmbKol As System.Windows.Forms.ComboBox

    Friend WithEvents ChkMergedSanad As System.Windows.Forms.CheckBox

#Region "Twin Form"
    Private Sub ChKMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKMon.CheckedChanged
        ' Checking the two bound boxes raises their own CheckedChanged handlers, which enable the
        ' text boxes and move focus. TxtMon2 gets focus last there, so the Focus call at the end
        ' of this branch brings the caret back to the lower bound.
        If ChKMon.Checked Then
            ChkAzMon.Enabled = True
            ChkTaMon.Enabled = True
            TxtMon1.Text = "0"
            TxtMon2.Text = "0"
            ChkAzMon.Checked = True
            ChkTaMon.Checked = True
            TxtMon1.Focus()
        Else
            ' Unchecking the bound boxes only raises their handlers if they were checked. The
            ' explicit disables and resets below make sure both text boxes end up disabled and at
            ' "0" either way.
            ChkAzMon.Checked = False
            ChkTaMon.Checked = False
            ChkAzMon.Enabled = False
            ChkTaMon.Enabled = False
            TxtMon1.Enabled = False
            TxtMon2.Enabled = False
            TxtMon1.Text = "0"
            TxtMon2.Text = "0"
        End If
    End Sub

    Private Sub ChkAzMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAzMon.CheckedChanged
        ' The text is reset to "0" on every toggle so a bound typed earlier is not kept. SelectAll
        ' lets the first typed digit replace that "0".
        If ChkAzMon.Checked Then
            TxtMon1.Text = "0"
            TxtMon1.Enabled = True
            TxtMon1.Focus()
            TxtMon1.SelectAll()
        Else
            TxtMon1.Text = "0"
            TxtMon1.Enabled = False
        End If
    End Sub

    Private Sub ChkTaMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaMon.CheckedChanged
        If ChkTaMon.Checked Then
            TxtMon2.Text = "0"
            TxtMon2.Enabled = True
            TxtMon2.Focus()
            TxtMon2.SelectAll()
        Else
            TxtMon2.Text = "0"
            TxtMon2.Enabled = False
        End If
    End Sub

    Private Sub TxtMon1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMon1.KeyDown
        ' Enter moves from the lower bound to the upper bound.
        If e.KeyCode = Keys.Return Then
            TxtMon2.Focus()
        End If
    End Sub

    Private Sub TxtMon1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMon1.KeyPress
        ' Any character that is not numeric is marked handled, which drops it. Backspace and Tab
        ' are then allowed again so the user can edit and move between fields. Char.IsNumber
        ' accepts any Unicode numeric character, not just 0-9.
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtMon1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMon1.TextChanged
        Try
            ' Commas are stripped before the check, so text that this handler has already
            ' formatted is checked as plain digits. If CheckDigit returns False, the box falls
            ' back to "0".
            If PublicFunction.CheckDigit(Format(TxtMon1.Text.Replace(",", ""), "")) = False Then
                TxtMon1.Text = "0"
                TxtMon1.SelectAll()
                Exit Sub

            Else
                If TxtMon1.Text.Length > 3 Then
                    ' The End keystroke is queued before the text is replaced, so once the handler
                    ' returns the caret sits after the reformatted number. Example: "12345"
                    ' becomes "12,345". Assigning Text raises this handler again.
                    SendKeys.Send("{end}")
                    Dim temp As String = Format(TxtMon1.Text.Replace(",", ""), "")
                    Me.TxtMon1.Text = Format(Val(temp), "###,###,###")
                    Exit Sub
                Else
                    ' For three characters or fewer, the round trip through Double drops leading
                    ' zeros. Typing 5 after the reset "0" gives "05", which becomes "5". Empty
                    ' text makes CDbl throw, and the Catch leaves the box empty.
                    TxtMon1.Text = CStr(CDbl(TxtMon1.Text))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtMon2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMon2.KeyPress
        ' Uses the same keystroke filter as TxtMon1: only numeric characters, Backspace and Tab
        ' get through.
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtMon2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMon2.TextChanged
        Try
            ' Works like the TxtMon1 handler. Rejected text resets to "0", longer text gets
            ' thousands separators with the caret moved to the end, and short text loses its
            ' leading zeros.
            If PublicFunction.CheckDigit(Format(TxtMon2.Text.Replace(",", ""), "")) = False Then
                TxtMon2.Text = "0"
                TxtMon2.SelectAll()
                Exit Sub
            Else
                If TxtMon2.Text.Length > 3 Then
                    SendKeys.Send("{end}")
                    Dim temp As String = Format(TxtMon2.Text.Replace(",", ""), "")
                    Me.TxtMon2.Text = Format(Val(temp), "###,###,###")
                    Exit Sub
                Else
                    TxtMon2.Text = CStr(CDbl(TxtMon2.Text))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
