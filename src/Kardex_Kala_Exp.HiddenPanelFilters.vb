Partial Public Class Kardex_Kala_Exp
    Inherits System.Windows.Forms.Form

    ' The hidden panels repeat the kardex's own controls (their Button1/Button3 and Button2/Button4
    ' already share BtnMoein_Click and BtnReport_Click): CheckBox1 with CheckBox2/CheckBox3 and
    ' FarsiDate3/FarsiDate4, and CheckBox5 with CheckBox6/CheckBox7 and FarsiDate5/FarsiDate6, are
    ' time ranges like ChkTime with ChkAzDate/ChkTaDate and FarsiDate1/FarsiDate2; TextBox18 with
    ' its id box TextBox19 is a goods box like TxtName with TxtIdName. They take the same rules.

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TimeRange(CheckBox1, CheckBox2, CheckBox3, FarsiDate3, FarsiDate4)
    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        TimeRange(CheckBox5, CheckBox6, CheckBox7, FarsiDate5, FarsiDate6)
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        DateBound(CheckBox2, FarsiDate3)
    End Sub
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        DateBound(CheckBox3, FarsiDate4)
    End Sub
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        DateBound(CheckBox6, FarsiDate5)
    End Sub
    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        DateBound(CheckBox7, FarsiDate6)
    End Sub

    ''' <summary>
    ''' As ChkTime_CheckedChanged: the limit enables its bounds and dates; turned off it unticks and
    ''' disables both bounds and empties both dates.
    ''' </summary>
    Private Sub TimeRange(ByVal Limit As CheckBox, ByVal Az As CheckBox, ByVal Ta As CheckBox, ByVal AzDate As FarsiDate.FarsiDate, ByVal TaDate As FarsiDate.FarsiDate)
        If Limit.Checked Then
            Az.Enabled = True
            Ta.Enabled = True
            AzDate.Enabled = True
            TaDate.Enabled = True
        Else
            Az.Enabled = False
            Ta.Checked = False
            Az.Checked = False
            Ta.Enabled = False
            AzDate.Enabled = False
            TaDate.Enabled = False
            AzDate.ThisText = ""
            TaDate.ThisText = ""
        End If
    End Sub

    ''' <summary>As ChkAzDate/ChkTaDate_CheckedChanged: a ticked bound starts at today's date.</summary>
    Private Sub DateBound(ByVal Bound As CheckBox, ByVal BoundDate As FarsiDate.FarsiDate)
        If Bound.Checked Then
            BoundDate.ThisText = GetDate(0)
            BoundDate.Enabled = True
            BoundDate.Focus()
        Else
            BoundDate.Enabled = False
            BoundDate.ThisText = ""
        End If
    End Sub

    ''' <summary>As TxtName_KeyDown: Delete clears the goods name and id; the F keys work here too.</summary>
    Private Sub TextBox18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Delete Then
            TextBox18.Text = ""
            TextBox19.Text = ""
        End If
        GetKey(e)
    End Sub

    ''' <summary>
    ''' As TxtName_KeyPress: any key other than Enter opens the goods picker seeded with it, and the
    ''' pick fills the name and id boxes.
    ''' </summary>
    Private Sub TextBox18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox18.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using kala As New Kala_List
            kala.TxtSearch.Text = e.KeyChar
            kala.ShowDialog()
        End Using
        e.Handled = True
        TextBox18.Focus()
        If Tmp_Namkala <> "" Then
            TextBox18.Text = Tmp_Namkala
            TextBox19.Text = IdKala
        End If
    End Sub
End Class
