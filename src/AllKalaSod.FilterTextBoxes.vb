' Gives the filter text boxes of the AllKalaSod form one shared behaviour: a box shows gray
' placeholder text when empty, clears it on entry, and pairs a visible name box with a hidden Id
' box that is cleared whenever the name is. Typing a character into a lookup box does not edit it;
' the KeyPress handler opens a modal list form seeded with that character, then copies the chosen
' name and Id back from shared values (Tmp_Namkala and IdKala, AllSelectKala for products,
' NamBatchForKala and IdBatchForKala for batches). The batch lookup depends on a product being
' chosen first, because it passes the product Ids into the batch list. Delete clears a box and its
' Id, and Escape closes the form.
Imports DevComponents.DotNetBar
Partial Public Class AllKalaSod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Digit-only filter: any non-numeric character is swallowed by setting Handled, then Backspace
    ''' and Tab are let back through so the user can still erase and move on. Char.IsNumber also
    ''' accepts numeric characters from other scripts, such as Persian digits.
    ''' </summary>
    Private Sub TxtIdFac_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIdFac.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then : e.Handled = True : End If
        If e.KeyChar = ChrW(Keys.Back) Then : e.Handled = False : End If
        If e.KeyChar = ChrW(Keys.Tab) Then : e.Handled = False : End If
        If TxtIdFac.Text <> "" Then TxtIdFac.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Delete produces no KeyPress character, so the box is cleared here on key release instead.
    ''' </summary>
    Private Sub TxtIdFac_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtIdFac.KeyUp
        If e.KeyCode = Keys.Delete Then TxtIdFac.Text = ""
    End Sub

    ''' <summary>
    ''' Placeholder pattern used by the lookup boxes below: Leave writes the gray placeholder into
    ''' an empty box and Enter removes it. The hidden Id box is cleared together with the name, so a
    ''' blank name is not left holding an old Id.
    ''' </summary>
    Private Sub TxtUser_Enter(sender As Object, e As System.EventArgs) Handles TxtUser.Enter
        TxtUser.ForeColor = Color.Black
        ' Whitespace-only text is treated as empty too, so a box holding only spaces is cleared on
        ' entry.
        If TxtUser.Text = "کاربر" Or TxtUser.Text.Trim = "" Then
            TxtUser.Text = ""
            TxtIdUser.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' An empty box and one still showing the placeholder end in the same state: placeholder text,
    ''' empty Id, gray colour.
    ''' </summary>
    Private Sub TxtUser_Leave(sender As Object, e As System.EventArgs) Handles TxtUser.Leave
        If TxtUser.Text = "" Or TxtUser.Text = "کاربر" Then
            TxtUser.Text = "کاربر"
            TxtIdUser.Text = ""
            TxtUser.ForeColor = Color.Gray
        Else
            TxtUser.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Delete wipes both the name and its Id. The box stays empty rather than showing the
    ''' placeholder until focus leaves.
    ''' </summary>
    Private Sub TxtUser_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtUser.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtUser.Text = ""
            TxtIdUser.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Lookup by typing: Enter passes through untouched; any other character opens User_List
    ''' modally, with that character as the starting search text and BtnNewP enabled.
    ''' </summary>
    Private Sub TxtUser_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUser.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New User_List
            frm.TxtSearch.Text = e.KeyChar
            frm.BtnNewP.Enabled = True
            frm.ShowDialog()
        End Using
        ' Handled is set after the dialog so the typed character is not inserted into the box; its
        ' content comes only from the selection below.
        e.Handled = True
        TxtUser.Focus()
        ' An empty Tmp_Namkala after the dialog closes is taken as no selection, and the box is
        ' emptied and grayed. With a selection, Tmp_Namkala becomes the text and IdKala the hidden
        ' Id.
        If Tmp_Namkala <> "" Then
            TxtUser.Text = Tmp_Namkala
            TxtIdUser.Text = IdKala
            TxtUser.ForeColor = Color.Black
        Else
            TxtUser.Text = ""
            TxtIdUser.Text = ""
            TxtUser.ForeColor = Color.Gray
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder handling as the user box, with its own placeholder text and TxtIdCity as
    ''' the paired Id box.
    ''' </summary>
    Private Sub TxtCity_Leave(sender As Object, e As System.EventArgs) Handles TxtCity.Leave
        If TxtCity.Text = "" Or TxtCity.Text = "شهرستان" Then
            TxtCity.Text = "شهرستان"
            TxtIdCity.Text = ""
            TxtCity.ForeColor = Color.Gray
        Else
            TxtCity.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtCity_Enter(sender As Object, e As System.EventArgs) Handles TxtCity.Enter
        TxtCity.ForeColor = Color.Black
        If TxtCity.Text = "شهرستان" Or TxtCity.Text.Trim() = "" Then
            TxtCity.Text = ""
            TxtIdCity.Text = ""
        End If
    End Sub
    Private Sub TxtCity_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCity.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtCity.Text = ""
            TxtIdCity.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same lookup flow as the user box, using City_List and reading back the same shared
    ''' Tmp_Namkala and IdKala values.
    ''' </summary>
    Private Sub TxtCity_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCity.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New City_List
            frm.TxtSearch.Text = e.KeyChar
            frm.BtnNewP.Enabled = True
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtCity.Focus()
        If Tmp_Namkala <> "" Then
            TxtCity.Text = Tmp_Namkala
            TxtIdCity.Text = IdKala
            TxtCity.ForeColor = Color.Black
        Else
            TxtCity.Text = ""
            TxtIdCity.Text = ""
            TxtCity.ForeColor = Color.Gray

        End If
    End Sub

    ''' <summary>
    ''' Text that is not the placeholder is fully selected on entry, so a new value replaces it
    ''' instead of being appended. This box has no paired Id box.
    ''' </summary>
    Private Sub TxtExitFactor_Enter(sender As Object, e As System.EventArgs) Handles TxtExitFactor.Enter
        TxtExitFactor.ForeColor = Color.Black
        If TxtExitFactor.Text = "خروجی" Then
            TxtExitFactor.Text = ""
        Else
            TxtExitFactor.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Only an empty box gets the placeholder back; unlike the name boxes, whitespace-only text is
    ''' kept as a value.
    ''' </summary>
    Private Sub TxtExitFactor_Leave(sender As Object, e As System.EventArgs) Handles TxtExitFactor.Leave
        If TxtExitFactor.Text = "" Then
            TxtExitFactor.Text = "خروجی"
            TxtExitFactor.ForeColor = Color.Gray
        Else
            TxtExitFactor.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtExitFactor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtExitFactor.KeyDown
        If e.KeyCode = Keys.Delete Then TxtExitFactor.Text = ""

    End Sub
    ''' <summary>
    ''' Combines the digit filter with the lookup dialog. Every key except Enter reaches Exit_List,
    ''' and Handled is set to True after the dialog whatever the filter decided, so the typed
    ''' character does not land in the box. For Enter the filter leaves the key Handled.
    ''' </summary>
    Private Sub TxtExitFactor_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtExitFactor.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then : e.Handled = True : End If
        If e.KeyChar = ChrW(Keys.Back) Then : e.Handled = False : End If
        If e.KeyChar = ChrW(Keys.Tab) Then : e.Handled = False : End If
        If TxtExitFactor.Text <> "" Then TxtExitFactor.ForeColor = Color.Black
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using FrmEx As New Exit_List
            FrmEx.TxtSearch.Text = e.KeyChar
            FrmEx.ShowDialog()
        End Using
        e.Handled = True
        TxtExitFactor.Focus()
        ' With no selection, the previous text is left in place and only the colour turns gray. No
        ' Id is stored for this box.
        If Tmp_Namkala <> "" Then
            TxtExitFactor.Text = Tmp_Namkala
            TxtExitFactor.ForeColor = Color.Black
        Else
            TxtExitFactor.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Entering with a real value selects all of it; entering on the placeholder clears both the
    ''' text and TxtIdKala.
    ''' </summary>
    Private Sub TxtKala_Enter(sender As Object, e As System.EventArgs) Handles TxtKala.Enter
        TxtKala.ForeColor = Color.Black
        If TxtKala.Text = "کالا" Then
            TxtKala.Text = ""
            TxtIdKala.Text = ""
        Else
            TxtKala.SelectAll()
        End If
    End Sub
    Private Sub TxtKala_Leave(sender As Object, e As System.EventArgs) Handles TxtKala.Leave
        If TxtKala.Text = "" Then
            TxtKala.Text = "کالا"
            TxtIdKala.Text = ""
            TxtKala.ForeColor = Color.Gray
        Else
            TxtKala.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtKala_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtKala.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtKala.Text = ""
            TxtIdKala.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The product lookup allows several selections: Kala_List opens with ChkAll and the Cln_select
    ''' column shown, and the result is read from AllSelectKala rather than Tmp_Namkala. Handled is
    ''' set again after the dialog, so the digit filter's result only stands for Enter.
    ''' </summary>
    Private Sub TxtKala_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKala.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then : e.Handled = True : End If
        If e.KeyChar = ChrW(Keys.Back) Then : e.Handled = False : End If
        If e.KeyChar = ChrW(Keys.Tab) Then : e.Handled = False : End If
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using kala As New Kala_List
            kala.ChkAll.Visible = True
            kala.DGV.Columns.Item("Cln_select").Visible = True
            kala.TxtSearch.Text = e.KeyChar
            kala.ShowDialog()
        End Using
        e.Handled = True
        TxtKala.Focus()
        ' Each selected row appends its name and Id followed by a comma, and the final comma is
        ' cut off. For two rows with names A and B and Ids 5 and 7, the texts become "A,B" and
        ' "5,7"; for a single row, just "A" and "5".
        Dim namekalaStr As String = ""
        Dim idkalaStr As String = ""
        For Each FRow In AllSelectKala
            namekalaStr &= FRow.Namekala & ","
            idkalaStr &= FRow.IdKala & ","
        Next
        ' The name string is empty only when AllSelectKala had no rows. In that case the old text
        ' and Id are kept and only the colour changes to gray.
        If namekalaStr <> "" Then
            namekalaStr = namekalaStr.Substring(0, namekalaStr.Length - 1)
            idkalaStr = idkalaStr.Substring(0, idkalaStr.Length - 1)
            TxtKala.Text = namekalaStr
            TxtIdKala.Text = idkalaStr
            TxtKala.ForeColor = Color.Black
        Else
            TxtKala.ForeColor = Color.Gray
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder handling as the user box, paired with TxtIdName.
    ''' </summary>
    Private Sub Txtname_Enter(sender As Object, e As System.EventArgs) Handles TxtName.Enter
        TxtName.ForeColor = Color.Black
        If TxtName.Text = "طرف حساب" Or TxtName.Text.Trim = "" Then
            TxtName.Text = ""
            TxtIdName.Text = ""
        End If
    End Sub
    Private Sub Txtname_Leave(sender As Object, e As System.EventArgs) Handles TxtName.Leave
        If TxtName.Text = "" Or TxtName.Text = "طرف حساب" Then
            TxtName.Text = "طرف حساب"
            TxtIdName.Text = ""
            TxtName.ForeColor = Color.Gray
        Else
            TxtName.ForeColor = Color.Black
        End If
    End Sub
    Private Sub Txtname_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtName.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtName.Text = ""
            TxtIdName.Text = ""
        End If
    End Sub
    Private Sub Txtname_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using peopleForm As New People_List
            peopleForm.TxtSearch.Text = e.KeyChar
            peopleForm.BtnNewP.Enabled = True
            peopleForm.ShowDialog()
        End Using
        e.Handled = True
        TxtName.Focus()
        ' Unlike the other lookups, no selection restores the placeholder text directly instead of
        ' leaving the box empty.
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
            TxtName.ForeColor = Color.Black
        Else
            TxtName.Text = "طرف حساب"
            TxtIdName.Text = ""
            TxtName.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder handling as the user box, paired with TxtIdVisitor.
    ''' </summary>
    Private Sub TxtVisitor_Enter(sender As Object, e As System.EventArgs) Handles TxtVisitor.Enter
        TxtVisitor.ForeColor = Color.Black
        If TxtVisitor.Text = "ویزیتور" Or TxtVisitor.Text.Trim = "" Then
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
        End If

    End Sub
    Private Sub TxtVisitor_Leave(sender As Object, e As System.EventArgs) Handles TxtVisitor.Leave
        If TxtVisitor.Text = "" Or TxtVisitor.Text = "ویزیتور" Then
            TxtVisitor.Text = "ویزیتور"
            TxtIdVisitor.Text = ""
            TxtVisitor.ForeColor = Color.Gray
        Else
            TxtVisitor.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtVisitor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same lookup flow as the user box, using Visitor_List.
    ''' </summary>
    Private Sub TxtVisitor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitor.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New Visitor_List
            frm.TxtSearch.Text = e.KeyChar
            frm.BtnNewP.Enabled = True
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtVisitor.Focus()
        If Tmp_Namkala <> "" Then
            TxtVisitor.Text = Tmp_Namkala
            TxtIdVisitor.Text = IdKala
            TxtVisitor.ForeColor = Color.Black
        Else
            TxtVisitor.Text = ""
            TxtIdVisitor.Text = ""
            TxtVisitor.ForeColor = Color.Gray
        End If
    End Sub

    Private Sub TxtReciver_Enter(sender As Object, e As System.EventArgs) Handles TxtReciver.Enter
        TxtReciver.ForeColor = Color.Black
        If TxtReciver.Text = "موزع" Or TxtReciver.Text.Trim = "" Then
            TxtReciver.Text = ""
            TxtIdReciver.Text = ""
        End If

    End Sub
    Private Sub TxtReciver_Leave(sender As Object, e As System.EventArgs) Handles TxtReciver.Leave
        If TxtReciver.Text = "" Or TxtReciver.Text = "موزع" Then
            TxtReciver.Text = "موزع"
            TxtIdReciver.Text = ""
            TxtReciver.ForeColor = Color.Gray
        Else
            TxtReciver.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtReciver_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtReciver.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtReciver.Text = ""
            TxtIdReciver.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Reciver_List is opened without enabling BtnNewP, unlike the user, city, name and visitor
    ''' lookups. The result is read back from Tmp_Namkala and IdKala in the same way.
    ''' </summary>
    Private Sub TxtReciver_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReciver.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New Reciver_List
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtReciver.Focus()
        If Tmp_Namkala <> "" Then
            TxtIdReciver.Text = IdKala
            TxtReciver.Text = Tmp_Namkala
            TxtReciver.ForeColor = Color.Black
        Else
            TxtIdReciver.Text = ""
            TxtReciver.Text = ""
            TxtReciver.ForeColor = Color.Gray
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder handling as the user box, paired with TxtIdBatch.
    ''' </summary>
    Private Sub TxtBatch_Enter(sender As Object, e As System.EventArgs) Handles TxtBatch.Enter
        TxtBatch.ForeColor = Color.Black
        If TxtBatch.Text = "بچ" Or TxtBatch.Text.Trim = "" Then
            TxtBatch.Text = ""
            TxtIdBatch.Text = ""
        End If
    End Sub
    Private Sub TxtBatch_Leave(sender As Object, e As System.EventArgs) Handles TxtBatch.Leave
        If TxtBatch.Text = "" Or TxtBatch.Text = "بچ" Then
            TxtBatch.Text = "بچ"
            TxtIdBatch.Text = ""
            TxtBatch.ForeColor = Color.Gray
        Else
            TxtBatch.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TxtBatch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtBatch.KeyDown
        If e.KeyCode = Keys.Delete Then
            TxtBatch.Text = ""
            TxtIdBatch.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The batch lookup is tied to the chosen product. If TxtIdKala is empty or the product box
    ''' still shows its placeholder, a message is shown, the batch box is cleared and focus moves to
    ''' TxtKala instead of opening the list.
    ''' </summary>
    Private Sub TxtBatch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBatch.KeyPress
        ' Any exception inside is caught and discarded, so a failure partway through leaves the
        ' boxes as they were at that point.
        Try
            If (e.KeyChar = ChrW(Keys.Enter)) Then Exit Sub
            If String.IsNullOrEmpty(TxtIdKala.Text) Or TxtKala.Text.Trim = "کالا" Then
                MessageBox.Show("هیچ کالایی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtBatch.Clear()
                TxtKala.Focus()
                Exit Sub
            End If
            ' TxtIdKalaBatch receives TxtIdKala as it stands. After a multi-select product lookup,
            ' that is a comma-separated Id list such as "5,7".
            Using LstB As New FrmBatchList
                If Not String.IsNullOrEmpty(TxtKala.Text) Or TxtKala.Text.Trim = "کالا" Then
                    LstB.TxtIdKalaBatch.Text = TxtIdKala.Text
                Else
                    LstB.TxtIdKalaBatch.Text = ""
                End If
                LstB.ShowDialog()
            End Using
            e.Handled = True
            TxtBatch.Focus()
            ' The batch result comes from NamBatchForKala and IdBatchForKala, not Tmp_Namkala; an
            ' empty name counts as no selection.
            If NamBatchForKala <> "" Then
                TxtBatch.Text = NamBatchForKala
                TxtIdBatch.Text = IdBatchForKala
                TxtBatch.ForeColor = Color.Black
            Else
                TxtBatch.Text = ""
                TxtIdBatch.Text = ""
                TxtBatch.ForeColor = Color.Gray
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the form. This handler sees keys typed inside the text boxes only when the
    ''' form's KeyPreview is enabled.
    ''' </summary>
    Private Sub AllKalaSod_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Same select-all-or-clear entry behaviour as TxtExitFactor, with no paired Id box.
    ''' </summary>
    Private Sub TxtIdFac_Enter(sender As Object, e As System.EventArgs) Handles TxtIdFac.Enter
        TxtIdFac.ForeColor = Color.Black
        If TxtIdFac.Text = "شماره فاکتور" Then
            TxtIdFac.Text = ""
        Else
            TxtIdFac.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Only an empty box gets the placeholder back, in gray.
    ''' </summary>
    Private Sub TxtIdFac_Leave(sender As Object, e As System.EventArgs) Handles TxtIdFac.Leave
        If TxtIdFac.Text = "" Then
            TxtIdFac.Text = "شماره فاکتور"
            TxtIdFac.ForeColor = Color.Gray
        Else
            TxtIdFac.ForeColor = Color.Black
        End If
    End Sub

End Class
