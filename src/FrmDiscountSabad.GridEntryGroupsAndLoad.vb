' Runs the grid and group picker of a basket discount form and loads the baskets and groups it
' needs from SQL Server. Load fills CbSabad first. It then shows the batch and expiry columns
' according to PartNumber and ExpState, loads the groups, and empties alternativeKalaArray before
' an existing rule is read back through InfoDiscount. Editing in the grid depends on CbSabad
' having text: while it is empty, keys in the count and quantity cells are swallowed and the row
' is blanked. Deleting a row keeps alternativeKalaArray entries matched to row indexes. The
' checked groups end up in strgroup, strArr and CountSelectPeopleGroup.
Imports Janus.Windows
Imports System.Data.SqlClient

Partial Public Class FrmDiscountSabad
    Inherits System.Windows.Forms.Form

#Region "⁄„Ê„Ì "
    ''' <summary>
    ''' Holds the checked group ids from strgroup, split on commas, one id per element.
    ''' </summary>
    Dim strArr() As String
    ''' <summary>
    ''' Holds the checked group ids as one comma-separated string, rebuilt by
    ''' ChkComGroup_CheckedValuesChanged.
    ''' </summary>
    Dim strgroup As String
    ''' <summary>
    ''' Holds the number of ids in strgroup: the comma count plus one.
    ''' </summary>
    Dim CountSelectPeopleGroup As Integer
    ''' <summary>
    ''' Holds the group ids already stored for the rule being edited, comma-separated, or empty for
    ''' a new rule.
    ''' </summary>
    Dim StrEditGroup As String
    ''' <summary>
    ''' Enter is turned into Tab so the cursor moves across cells instead of down. Delete either
    ''' blanks or removes the current row.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{Tab}")

            Case Keys.Delete

                ''‘—ÿ Õ–› 
                e.Handled = True
                ' The last row is cleared cell by cell rather than removed, so it stays available
                ' for input and needs no alternativeKalaArray update.
                If DGV.CurrentRow.Index = DGV.RowCount - 1 Then
                    DGV("Cln_Count1", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Count2", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_KolCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_JozCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Code", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdService", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""
                Else
                    Try
                        ' An alternative-item entry belongs to this row when its idKala matches
                        ' the row's item code and its IdSabadDiscount equals the row index.
                        ' Setting idKala to 0 marks the entry as dropped without shrinking the
                        ' array.
                        If IsNumeric(DGV.CurrentRow.Cells("Cln_Code").Value) AndAlso DGV.CurrentRow.Cells("Cln_Code").Value > 0 Then
                            For k As Integer = 0 To alternativeKalaArray.Length - 1
                                If alternativeKalaArray(k).idKala = DGV.CurrentRow.Cells("Cln_Code").Value And alternativeKalaArray(k).IdSabadDiscount = DGV.CurrentRow.Index Then
                                    alternativeKalaArray(k).idKala = 0
                                End If
                            Next
                        End If
                        ' Entries of the rows below move up one index along with their rows.
                        For k As Integer = 0 To alternativeKalaArray.Length - 1
                            ' Example: when row 2 of five is deleted, an entry with
                            ' IdSabadDiscount 4 becomes 3 and again points at the same grid row.
                            If alternativeKalaArray(k).IdSabadDiscount > DGV.CurrentRow.Index Then
                                alternativeKalaArray(k).IdSabadDiscount -= 1
                            End If
                        Next
                    Catch ex As Exception
                        GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "DGV_UserDeletingRow")
                        ' If the array update fails, Exit Select skips RemoveAt, so the row stays
                        ' and the array is not left shifted for a row that still exists.
                        Exit Select
                    End Try
                    DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                End If
            Case Else
        End Select
    End Sub

    Private Sub DGV_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.RowLeave
        If DGV.CurrentCell.ColumnIndex > 0 Then

        End If
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using brush As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' The header label is drawn at a fixed point 40 pixels in from the grid's right edge,
            ' and each row number is drawn at the same x within its row.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brush, DGV.Size.Width - 40, 6)
            ' RowIndex is zero-based, so the first row shows 1.
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub txt_dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            ' Keys in the two discount-quantity cells are refused and the row is wiped when no
            ' basket is chosen or the row has no item name yet. This stops a quantity from
            ' standing without an item.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DKol").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DJoz").Index Then
                If String.IsNullOrEmpty(CbSabad.Text) Or Trim(DGV("Cln_Namkala", DGV.CurrentRow.Index).Value) = "" Then
                    e.Handled = True
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Code", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdService", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""
                End If
            End If
            ' In either count cell with no basket chosen, the whole row, counts included, is
            ' cleared and the key is dropped.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Count1").Index Then
                If String.IsNullOrEmpty(CbSabad.Text) Then
                    e.Handled = True
                    DGV("Cln_Count1", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Count2", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_KolCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_JozCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Code", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdService", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""

                End If
            End If
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Count2").Index Then
                If String.IsNullOrEmpty(CbSabad.Text) Then
                    e.Handled = True
                    DGV("Cln_Count1", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Count2", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_KolCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_JozCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Code", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdService", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Filters typed characters by the column of the cell being edited. The name column never takes
    ''' typed text and opens an item picker instead. The count and quantity columns accept digits
    ''' only, plus one separator.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dgv.KeyPress
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Namkala").Index Then
            ' Every key in the name column is swallowed; the key is only used as the picker's
            ' starting search text.
            e.Handled = True
            If Not String.IsNullOrEmpty(CbSabad.Text) Then
                ' The stock-level picker is used when expiry or part-number tracking is on, so a
                ' batch can come back with the item. Otherwise the plain item list is shown.
                If ExpState = 1 Or PartNumber = 1 Then
                    Dim Frm1 As Kala_Anbar_List_M = New Kala_Anbar_List_M
                    Frm1.TxtSearch.Text = e.KeyChar
                    Frm1.TxtStateShowKala.Text = 0 '‰„«Ì‘ Â„Â ﬂ«·«Â«
                    Frm1.ShowDialog()
                    Frm1.Dispose()
                Else
                    Dim Frm1 As Kala_List = New Kala_List()
                    Frm1.TxtSearch.Text = e.KeyChar
                    Frm1.ShowDialog()
                    Frm1.Dispose()
                End If
                DGV.Focus()
                ' The row is filled from Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ and the batch
                ' values once the dialog has closed. An empty Tmp_Namkala leaves the row's values
                ' untouched and only moves the selection to Cln_DKol.
                If Tmp_Namkala <> "" Then
                    DGV("Cln_KolCount", DGV.CurrentRow.Index).Value = True
                    DGV("Cln_JozCount", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = Tmp_Namkala
                    DGV("Cln_Code", DGV.CurrentRow.Index).Value = IdKala
                    DGV("Cln_IdService", DGV.CurrentRow.Index).Value = 0
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = 0
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = 0
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = DK
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = DK_KOL
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = DK_JOZ
                    DGV("Cln_Replace", DGV.CurrentRow.Index).Value = "جایگزین"
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Selected = False
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Selected = True

                    ' ExpState is checked before PartNumber, so with both on, the batch and both
                    ' expiry dates are written.
                    If ExpState = 1 Then
                        DGV("Cln_Batch", DGV.CurrentRow.Index).Value = batchnumber
                        DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = TmpShamsiEXP
                        DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = TmpMiladiEXP

                    ElseIf PartNumber = 1 Then
                        DGV("Cln_Batch", DGV.CurrentRow.Index).Value = batchnumber

                    ElseIf PartNumber = 0 And ExpState = 0 Then
                        DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                        DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                        DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""
                    End If

                Else
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Selected = False
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Selected = True
                End If
                ' Returns so the numeric checks below are not applied to the name column. With no
                ' basket chosen it falls through instead, but none of those checks match this
                ' column, so the key stays swallowed.
                Exit Sub
            End If
        End If
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Count1").Index Then
            If String.IsNullOrEmpty(CbSabad.Text) Then

                e.Handled = True
            Else
                ' Anything that is not a digit is rejected first, and then backspace and tab are
                ' let through again.
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                '''''''‘—ÿ «‰Ã«„ Ãœ Ê «Ã“«∆ ›Ê—Ê«—œ
                If e.KeyChar = vbBack Then
                    e.Handled = False
                End If
                If e.KeyChar = vbTab Then
                    e.Handled = False
                End If
                ' A typed '.' is turned into '/' only while the text holds no '/', so the value
                ' gets at most one separator. For example, typing 1.5 gives 1/5, and a second '.'
                ' is refused.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        Else
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_Count2").Index Then
                If String.IsNullOrEmpty(CbSabad.Text) Then

                    e.Handled = True
                Else
                    If Not Char.IsNumber(e.KeyChar) Then
                        e.Handled = True
                    End If
                    '''''''‘—ÿ «‰Ã«„ Ãœ Ê «Ã“«∆ ›Ê—Ê«—œ
                    If e.KeyChar = vbBack Then
                        e.Handled = False
                    End If
                    If e.KeyChar = vbTab Then
                        e.Handled = False
                    End If
                    If e.KeyChar = "." Then
                        If InStr(txt_dgv.Text, "/") = 0 Then
                            e.Handled = False
                            e.KeyChar = "/"
                        End If
                    End If
                End If
            Else
                ' Same filter as the count cells, but it also needs an item name in the row,
                ' matching the check in txt_dgv_KeyDown.
                If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DKol").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DJoz").Index Then
                    If String.IsNullOrEmpty(CbSabad.Text) Or Trim(DGV("Cln_Namkala", DGV.CurrentRow.Index).Value) = "" Then
                        e.Handled = True
                    Else

                        If Not Char.IsNumber(e.KeyChar) Then
                            e.Handled = True
                        End If
                        '''''''‘—ÿ «‰Ã«„ Ãœ Ê «Ã“«∆ ›Ê—Ê«—œ
                        If e.KeyChar = vbBack Then
                            e.Handled = False
                        End If
                        If e.KeyChar = vbTab Then
                            e.Handled = False
                        End If
                        If e.KeyChar = "." Then
                            If InStr(txt_dgv.Text, "/") = 0 Then
                                e.Handled = False
                                e.KeyChar = "/"
                            End If
                        End If

                    End If
                Else

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Puts focus back on the basket selector whenever the form becomes active.
    ''' </summary>
    Private Sub FrmDiscountSabad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        CbSabad.Focus()

    End Sub

    Private Sub FrmDiscountSabad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Fills the group drop-down. In edit mode (EDIT.Text not "0"), it also pre-checks the groups
    ''' already stored for the rule. CDbl on the threshold text boxes throws on non-numeric text;
    ''' the Catch then reports the error and closes the form.
    ''' </summary>
    Private Sub GetGroup()
        Try
            StrEditGroup = ""
            StrEditGroup = If(EDIT.Text <> "0", ChkGroupForEdit(TxtIdkala.Text, TxtIdkalaAward.Text, CDbl(TxtKol.Text), CDbl(TxtJoz.Text), CDbl(TxtCount1.Text), CDbl(TxtCount2.Text)), "")
            ''''''''''''''‰„«Ì‘ Â„Â ê—Ê„Âﬂ«
            Dim dt As DataTable = New DataTable
            ' In edit mode the rule's own groups come first with T=1, and the other groups follow
            ' with T=0. For a new rule there is no Where clause and every row gets T=1. In edit
            ' mode an empty StrEditGroup gives no T=1 rows, and every group follows with T=0.
            Using SqlDataAdapter1 As SqlDataAdapter = New SqlDataAdapter("SELECT nam,Id,T=1 FROM Define_Group_P " & If(EDIT.Text <> "0", If(StrEditGroup = "", "Where 1=0", "Where Id in (" & StrEditGroup & ")"), "") & If(EDIT.Text <> "0", " union All SELECT nam,Id,T=0 FROM Define_Group_P" & If(StrEditGroup = "", "", " Where Id not in (" & StrEditGroup & ")"), ""), DataSource)
                ' Example: with StrEditGroup "9,4", groups 9 and 4 come first with T=1 and all
                ' others follow with T=0.
                SqlDataAdapter1.Fill(dt)
            End Using
            ChkComGroup.DropDownDataSource = dt
            If EDIT.Text <> "0" Then
                ChkComGroup.Text = StrEditGroup
                ' Called directly so strgroup, strArr and CountSelectPeopleGroup are filled from
                ' the preset selection before the user changes anything.
                ChkComGroup_CheckedValuesChanged(Nothing, Nothing)

            End If
        Catch ex As Exception

            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountKala", "GetGroup")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Finds the groups stored for the discount rule that matches the basket, award item, kol, joz
    ''' and both counts, and returns their IdGroup values comma-separated. The doubles use the
    ''' invariant culture so the SQL always gets '.' as the decimal point whatever the machine's
    ''' locale. Each id is put in front of the string, so rows with IdGroup 4 then 9 give "9,4".
    ''' With no rows, Mid gets a length of -1 and throws, and the Catch returns the empty string.
    ''' </summary>
    Private Function ChkGroupForEdit(IdSabad As Long, Idkala As Long, kol As Double, joz As Double, count1 As Double, count2 As Double) As String
        Dim DtChkGroup As DataTable, I As Integer, str As String
        str = ""
        Try
            DtChkGroup = New DataTable
            Using DA As SqlDataAdapter = New SqlDataAdapter("Select IdDiscount,Idkala,IdService,sabad_Discount.Active,ActiveDate,IdGroup From sabad_Discount INNER JOIN ListSabad_Discount on ListSabad_Discount.ID=sabad_Discount.IdDiscount INNER JOIN Define_Sabad ON ListSabad_Discount.IdSabad = Define_Sabad.IdSabad WHERE ListSabad_Discount.IdSabad=" & IdSabad & "   And Idkala=" & Idkala & " And kol=" & kol.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And joz =" & joz.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And Count1=" & count1.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And Count2=" & count2.ToString(System.Globalization.CultureInfo.InvariantCulture), DataSource)
                DA.Fill(DtChkGroup)
            End Using
            For I = 0 To DtChkGroup.Rows.Count - 1
                str = DtChkGroup.Rows(I).Item("IdGroup") & "," & str
            Next
            ' Drops the trailing comma left by the last id added.
            str = Mid(str, 1, Len(str) - 1)
            Return str
        Catch ex As Exception

            Return str
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the group selection from the checked values. An empty combo text leaves the
    ''' previous strgroup, strArr and count unchanged.
    ''' </summary>
    Private Sub ChkComGroup_CheckedValuesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkComGroup.CheckedValuesChanged
        Try
            If ChkComGroup.TextLength = 0 Then
                Exit Sub
            End If
            strgroup = ""
            For I As Integer = 0 To ChkComGroup.CheckedValues.Count - 1
                ' Example: checked values 3, 5, 7 build "7,5,3,", which becomes "7,5,3" after
                ' trimming. That has two commas, so CountSelectPeopleGroup is 3 and strArr is
                ' {"7","5","3"}.
                strgroup = ChkComGroup.CheckedValues(I).ToString & "," & strgroup
            Next
            strgroup = Mid(strgroup, 1, Len(strgroup) - 1)
            CountSelectPeopleGroup = 0
            CountSelectPeopleGroup = CountCharacter(strgroup, ",")
            CountSelectPeopleGroup += 1
            strArr = strgroup.Split(",")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ChkComGroup_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComGroup.DropDownHide
        Try
            ' Setting TopMost on and then off brings the main form forward without leaving it
            ' pinned on top. If no form named FrmMain is open, the lookup gives Nothing and the
            ' resulting exception is swallowed.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Counts exact matches of ch in value, so an empty string gives 0.
    ''' </summary>
    Public Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer

        Dim cnt As Integer = 0
        ' Loop through the string
        For Each c As Char In value
            ' If the character is the one, increment counter
            If c = ch Then
                cnt += 1
            End If

        Next
        Return cnt
    End Function
#End Region
    ''' <summary>
    ''' The order matters: baskets are loaded first so CbSabad.SelectedValue can be set later, and
    ''' alternativeKalaArray is emptied before InfoDiscount reads an existing rule. Any failure
    ''' reports the error and closes the form.
    ''' </summary>
    Private Sub FrmDiscountSabad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FillCbSabad()
            ' PartNumber is checked first, so with both flags on, only the batch column is shown
            ' and the Shamsi expiry column stays hidden.
            If PartNumber = 1 Then
                DGV.Columns("Cln_Batch").Visible = True
                DGV.Columns("Cln_Batch").HeaderText = StrLabelBatchNam
            ElseIf ExpState = 1 Then ''ò« „Â ≈»—œ«— 
                DGV.Columns("Cln_ShamsiExp").Visible = True
                DGV.Columns("Cln_Batch").Visible = True
                DGV.Columns("Cln_Batch").HeaderText = StrLabelBatchNam
            End If
            GetGroup()
            Array.Resize(alternativeKalaArray, 0)
            ' A non-zero TxtIdkala means an existing rule for that basket is being opened. The
            ' basket is then locked, and the group controls keep whatever state they were given
            ' elsewhere.
            If TxtIdkala.Text <> "0" Then
                InfoDiscount(EDIT.Text, TxtIdkalaAward.Text, TxtKol.Text, TxtJoz.Text, TxtCount1.Text, TxtCount2.Text, TxtIdServiceAward.Text)
                CbSabad.Enabled = False
                CbSabad.SelectedValue = TxtIdkala.Text
            Else
                GrBoxGroup.Enabled = True
                ChkComGroup.Enabled = True
            End If
            ' The name column takes up the width left over by the other visible columns.
            DGV.Columns("Cln_Namkala").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "Load")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Binds CbSabad to Define_Sabad, showing SabadName and returning IdSabad as the selected
    ''' value.
    ''' </summary>
    Private Sub FillCbSabad()
        Try
            Dim dt As DataTable
            dt = New DataTable
            Using SqlDataAdapter1 As SqlDataAdapter = New SqlDataAdapter("select IdSabad,SabadName from Define_Sabad", DataSource)
                SqlDataAdapter1.Fill(dt)
            End Using
            CbSabad.DataSource = dt
            CbSabad.ValueMember = "IdSabad"
            CbSabad.DisplayMember = "SabadName"
            ' With no baskets defined, the user is told to define one first and the form is
            ' closed, since no discount can be entered without a basket.
            If CbSabad.Items.Count = 0 Then
                MessageBox.Show("ابتدا در بخش تعاریف یک سبد کالایی تعریف کنید", "کاربرگرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "FillCbSabad")
            Me.Close()
            Exit Sub
        End Try
    End Sub
End Class
