' Shows a report of visit records from tbl_CustomerComment in a grid and lets the user filter it
' by date range, visitor, customer group and a single person. Load checks the user's access code,
' fills the visitor and group pick lists, and GetKala pulls every allowed record once into the
' DataView Dv. Setfilter then narrows Dv in memory through RowFilter, without going back to the
' database. StrVisitor and StrGroup are rebuilt by the pick-list handlers, and Setfilter reads
' them later. Printing copies the filtered grid rows into a table for FrmPrint, and the image
' column opens the stored picture of a visit.
Imports System.Data.SqlClient
Public Class FrmReportVisitPeople
    ''' <summary>
    ''' Default view of the table GetKala fills. GetKala replaces it on each reload, which drops any
    ''' RowFilter set before.
    ''' </summary>
    Dim Dv As DataView
    Dim ds_User As New DataTable
    Dim dta_User As New SqlDataAdapter
    ''' <summary>
    ''' Comma-separated ids of the checked visitors, built in ChkcomVisitor_CheckedValuesChanged,
    ''' e.g. "5,3". It is empty when nothing is checked.
    ''' </summary>
    Private StrVisitor As String
    ''' <summary>
    ''' Comma-separated ids of the checked customer groups, built the same way as StrVisitor from
    ''' ChkCGroup.
    ''' </summary>
    Private StrGroup As String
    Private Sub FrmReportVisitPeople_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' "-1" skips both checks. An empty code means no access was set. A code whose first
        ' character converts to 0 means the form is blocked.
        Access_Form = Get_Access_Form("F246")
        If Not Access_Form = "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Close()
                End If
            End If
        End If

        ' Date filtering starts on, with both bounds enabled and set to the value GetDate(0)
        ' returns. Visitor, person and group filtering start off.
        DGV.Focus()
        ChkDate.Checked = True
        ChkAzDate.Enabled = True
        ChkTaDate.Enabled = True
        FarsiDate1.Enabled = True
        FarsiDate2.Enabled = True
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)
        ChkV.Checked = False
        ChkPeople.Checked = False
        Txtname.Enabled = False
        ChkcomVisitor.Enabled = False
        ChkGroup.Checked = False
        ChkCGroup.Enabled = False
        ' The pick lists and the data must be loaded before the first filter runs, because
        ' Setfilter works on Dv.
        GetVisitor()
        Get_DefineGroup()
        GetKala()
        ' Applies the starting date filter at once, so the first view shows only records within
        ' the initial range.
        If BtnShow.Enabled Then BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub Get_DefineGroup()

        Try
            Dim dta As New SqlDataAdapter
            Dim dt As New DataTable
            If dta IsNot Nothing Then dta.Dispose()
            ' Every defined customer group goes into the group pick list as Id/Nam pairs.
            dta = New SqlDataAdapter("SELECT Id,Nam FROM Define_Group_P", DataSource)
            dta.Fill(dt)
            ChkCGroup.DropDownDataSource = dt
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmReportVisitPeople", "Get_DefineGroup")
            Me.Close()
        End Try
    End Sub
    Private Sub GetVisitor()
        Try
            Dim dta As New SqlDataAdapter
            Dim dt As New DataTable
            If dta IsNot Nothing Then dta.Dispose()
            Dim Tmpstr As String = ""

            ' A user with assigned visitors sees only those visitors. Otherwise every visitor with
            ' Activ=0 is listed.
            If HascountUserRVisitor(Id_User) > 0 Then
                Tmpstr = " and Id in ( select IdVisitor from Define_UserRVisitor where Define_UserRVisitor.iduser=" & Id_User & ")"
            Else
                Tmpstr = ""
            End If

            dta = New SqlDataAdapter("select Id,Nam From Define_Visitor where Activ=0 " & Tmpstr, DataSource)
            dta.Fill(dt)
            ChkcomVisitor.DropDownDataSource = dt
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmReportVisitPeople", "GetVisitor")
            Me.Close()
        End Try
    End Sub
    Private Sub GetKala()
        Try
            Dim dta As SqlDataAdapter
            Dim dt As New DataTable
            Dim Tmpstrp As String = ""
            Dim Tmpstr As String = ""
            Dim Tmpstrgp As String = ""

            ' Tmpstrp always begins with WHERE and always excludes the people listed for this user
            ' in Define_UserNotRp. When the user also has an allow list in define_userRp, only
            ' those people are kept, so the other clauses can start with "and".
            If HascountUserRP(Id_User) > 0 Then
                Tmpstrp = " Where Define_People.Id not in (SELECT IDP FROM Define_UserNotRp WHERE IdUser =" & Id_User & ") and Define_People.Id  in (SELECT IDP FROM define_userRp WHERE IdUser = " & Id_User & ")"
            Else
                Tmpstrp = " Where Define_People.Id not in (SELECT IDP FROM Define_UserNotRp WHERE IdUser = " & Id_User & ")"
            End If

            If HascountUserRVisitor(Id_User) > 0 Then
                Tmpstr = " and Define_Visitor.Id in ( select IdVisitor from Define_UserRVisitor where Define_UserRVisitor.iduser=" & Id_User & ")"
            Else
                Tmpstr = ""
            End If

            ' Drops people whose group is blocked for this user in Define_UserRNotGroupP.
            If HascountUserRNotGroupP(Id_User) > 0 Then
                Tmpstrgp = " and Define_People.Id not  in (select Id from   Define_People   where IdGroup in  (SELECT IDG FROM Define_UserRNotGroupP WHERE IdUser = " & Id_User & ") ) "
            Else
                Tmpstrgp = ""
            End If

            ' Joins two row sources with UNION ALL. The first takes registered people from
            ' Define_People with all three permission clauses. The second takes new people from
            ' Mobile_NewPeople, whose comments hold the negated id: CustomerId -7 matches
            ' Mobile_NewPeople.Id 7. That branch has no WHERE, so Tmpstr attaches to the last ON
            ' condition and still limits its rows to the allowed visitors. imageVisit1 holds the
            ' label text only when an image is stored, and the grid click handlers compare against
            ' that label.
            dta = New SqlDataAdapter _
                ("SELECT tbl_CustomerComment.id AS Id ,Define_People.IdPart ,Define_People.IdGroup ,Define_People.Nam AS NamPeople ,tbl_CustomerComment.CustomerId AS Idpeople ,Define_Group_P.Nam AS NamGroup ,Define_Visitor.Id AS Idvisitor ,Define_Visitor.Nam AS Namvisitor ,tbl_CustomerComment.[Date] AS D_date ,tbl_CustomerComment.[Description] AS DescriptionVisit ,imageVisit1 = ( CASE WHEN tbl_CustomerComment.[image] IS  NULL THEN N'' ELSE N'نمایش' END ) ,Define_Ostan.NamO ,Define_City.NamCI ,Define_Part.NamP ,tbl_CustomerComment.score,Address " _
                   & "FROM tbl_CustomerComment " _
                   & "INNER JOIN Define_People ON tbl_CustomerComment.customerid = Define_People.id " _
                   & "INNER JOIN Define_Visitor ON Define_Visitor.Id = tbl_CustomerComment.VisitorId " _
                   & "INNER JOIN Define_Group_P ON Define_People.IdGroup = Define_Group_P.id " _
                   & "INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " _
                   & "INNER JOIN Define_City ON Define_City.Code = Define_People.IdCity " _
                   & "INNER JOIN Define_Part ON Define_Part.Code = Define_People.IdPart " _
                                  & " " & Tmpstrp & Tmpstrgp & Tmpstr _
                                  & " Union All " _
                                  & "SELECT tbl_CustomerComment.id AS Id ,Mobile_NewPeople.IdPart ,Mobile_NewPeople.IdGroup ,Mobile_NewPeople.Nam AS NamPeople ,tbl_CustomerComment.CustomerId AS Idpeople ,Define_Group_P.Nam AS NamGroup ,Define_Visitor.Id AS Idvisitor ,Define_Visitor.Nam AS Namvisitor ,tbl_CustomerComment.[Date] AS D_date ,tbl_CustomerComment.[Description] AS DescriptionVisit ,imageVisit1 = ( CASE WHEN tbl_CustomerComment.[image] IS  NULL  THEN N'' ELSE N'نمایش' END ) ,Define_Ostan.NamO ,Define_City.NamCI ,Define_Part.NamP ,tbl_CustomerComment.score ,Mobile_NewPeople.Adres as Address " _
                                  & "FROM tbl_CustomerComment " _
                                  & "INNER JOIN Mobile_NewPeople ON  (Mobile_NewPeople.id=tbl_CustomerComment.customerid *(-1)) " _
                                  & "INNER JOIN Define_Visitor ON Define_Visitor.Id = tbl_CustomerComment.VisitorId " _
                                  & "INNER JOIN Define_Group_P ON Mobile_NewPeople.IdGroup = Define_Group_P.id " _
                                  & "INNER JOIN Define_Ostan ON Define_Ostan.Code = Mobile_NewPeople.IdOstan " _
                                  & "INNER JOIN Define_City ON Define_City.Code = Mobile_NewPeople.IdCity " _
                                  & "INNER JOIN Define_Part ON Define_Part.Code = Mobile_NewPeople.IdPart " & Tmpstr _
                , DataSource)


            dta.Fill(dt)
            dta.Dispose()
            ' Column aliases such as Id, IdGroup, Idpeople, D_date and Idvisitor are the names
            ' Setfilter uses in its RowFilter.
            Dv = dt.DefaultView
            ' Only the grid columns defined in the designer are shown, not one per query field.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dv
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmReportVisitPeople", "GetKala")
            Me.Close()
        End Try
    End Sub
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Draws the row number near the right edge of the grid. From 1000 rows on, the number is
        ' moved 15 pixels further left to leave room for a fourth digit.
        If DGV.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If

        ' A negative person id marks a record from Mobile_NewPeople, and its row gets a light red
        ' background.
        If DGV("Cln_Idpeople", e.RowIndex).Value < 0 Then
            DGV.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromArgb(251, 216, 214)
        End If
    End Sub
    ''' <summary>
    ''' Builds a RowFilter from the checked options. It starts with "Id&gt;0" so that each optional
    ''' clause can begin with " and".
    ''' </summary>
    Private Sub Setfilter()
        Try
            Dim Tmpdate As String = ""
            Dim TmpLKala As String = ""
            Dim TmpGroup As String = ""
            Dim Tmpname As String = ""
            If ChkDate.Checked Then
                If ChkAzDate.Checked And ChkTaDate.Checked Then
                    ' Dates are compared as text, so the range holds only while D_Date and the
                    ' picker text share the same fixed-width layout.
                    Tmpdate = " And (D_Date >= '" & FarsiDate1.ThisText & "' And D_Date <= '" & FarsiDate2.ThisText & "') "
                ElseIf ChkAzDate.Checked And Not ChkTaDate.Checked Then
                    Tmpdate = " And (D_Date >= '" & FarsiDate1.ThisText & "')"
                ElseIf Not ChkAzDate.Checked And ChkTaDate.Checked Then
                    Tmpdate = " And (D_Date <= '" & FarsiDate2.ThisText & "')"
                End If
            End If

            If ChkV.Checked Then
                ' When the visitor box is checked but nothing is picked, no visitor clause is
                ' added, so every visitor passes.
                If Not StrVisitor = "" Then
                    TmpLKala = " and IdVisitor in (" & StrVisitor & ")"
                Else
                    TmpLKala = ""
                End If
            End If

            If ChkGroup.Checked Then
                If Not StrGroup = "" Then
                    TmpGroup = " and  IdGroup in ( " & StrGroup & ")"
                Else
                    TmpGroup = ""
                End If
            End If

            If ChkPeople.Checked Then
                ' The test is on the name box, but the id comes from TxtIdname. Both are filled or
                ' cleared together in Txtname_KeyPress and Txtname_KeyDown.
                If Not Txtname.Text = "" Then
                    Tmpname = " and  Idpeople =" & TxtIdname.Text & ""
                Else
                    Tmpname = ""
                End If
            End If
            Dv.RowFilter = "Id>0 " & TmpLKala & TmpGroup & Tmpdate & Tmpname
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmReportVisitPeople", "Setfilter")
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ApplyShowFilter()
    End Sub
    ''' <summary>Checks the date range and applies the filter. Returns False when a check stops it.</summary>
    Private Function ApplyShowFilter() As Boolean
        ' When date filtering is on, at least one bound must be checked. If neither is, the "to"
        ' bound is turned back on and nothing is filtered.
        If ChkDate.Checked Then
            If ChkAzDate.Checked = False And ChkTaDate.Checked = False Then
                MessageBox.Show("محدوده زمانی انتخاب نشده است", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ChkTaDate.Checked = True
                Return False
            Else
                If ChkAzDate.Checked And ChkTaDate.Checked Then
                    ' Text comparison of the two dates: a "from" date later than the "to" date
                    ' stops the filter.
                    If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                        MessageBox.Show("محدوده زمانی اشتباه است", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                End If
            End If
        End If
        Setfilter()
        Return True
    End Function
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnShow.Enabled = False Then Exit Sub
            BtnShow_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnPrint.Enabled = False Then Exit Sub
            BtnPrint_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            Exit Sub
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 reloads from the database and then filters again, because GetKala replaces Dv and
            ' its filter.
            GetKala()
            Setfilter()
        End If
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Try
            ' The current filter is applied before printing, so the printout matches the rows
            ' shown. A failed date check cancels the print.
            If Not ApplyShowFilter() Then Exit Sub
            If Not DGV.RowCount > 0 Then
                Txtname.Focus()
                Exit Sub
            End If
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            FrmPrint.Str2 = ""
            Dim dts As New DataTable
            dts.Clear()
            ' The table reuses a people-list layout: NamCo holds the visitor, Tell2 the visit
            ' date, Tell1 the score and DiscPeople the description.
            If dts.Columns.Contains("Id") = False Then dts.Columns.Add("Id", System.Type.GetType("System.Double"))
            If dts.Columns.Contains("Nam") = False Then dts.Columns.Add("Nam", System.Type.GetType("System.String"))
            If dts.Columns.Contains("Tell1") = False Then dts.Columns.Add("Tell1", System.Type.GetType("System.String"))
            If dts.Columns.Contains("Tell2") = False Then dts.Columns.Add("Tell2", System.Type.GetType("System.String"))
            If dts.Columns.Contains("Address") = False Then dts.Columns.Add("Address", System.Type.GetType("System.String"))
            If dts.Columns.Contains("City") = False Then dts.Columns.Add("City", System.Type.GetType("System.String"))
            If dts.Columns.Contains("SGroup") = False Then dts.Columns.Add("SGroup", System.Type.GetType("System.String"))
            If dts.Columns.Contains("NamCo") = False Then dts.Columns.Add("NamCo", System.Type.GetType("System.String"))
            If dts.Columns.Contains("DiscPeople") = False Then dts.Columns.Add("DiscPeople", System.Type.GetType("System.String"))
            ' DGV holds only the rows that pass Dv's RowFilter, so only filtered records are
            ' copied.
            For i As Integer = 0 To DGV.RowCount - 1
                Dim dtr As DataRow = dts.NewRow
                dtr("NamCo") = DGV("Cln_Namvisitor", i).Value
                dtr("Nam") = DGV("Cln_NamPeople", i).Value
                dtr("SGroup") = DGV("Cln_NamGroup", i).Value
                dtr("City") = DGV("Cln_NamCI", i).Value & "-" & DGV("Cln_NamP", i).Value
                dtr("Address") = If(DGV("Cln_Address", i).Value Is DBNull.Value, "", DGV("Cln_Address", i).Value)
                ' Line feeds in the description become spaces so each record prints on one line.
                dtr("DiscPeople") = If(DGV("Cln_DescriptionVisit", i).Value Is DBNull.Value, "", DGV("Cln_DescriptionVisit", i).Value.ToString().Trim.Replace(vbLf, " "))
                dtr("Tell2") = If(DGV("Cln_D_Date", i).Value Is DBNull.Value, "", DGV("Cln_D_Date", i).Value)
                dtr("Tell1") = DGV("Cln_Score", i).Value
                dts.Rows.Add(dtr)
            Next
            FrmPrint.CHoose = "REPORTVISITPEOPLE"
            FrmPrint.DtPeopleList = dts
            FrmPrint.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Setting ChkAzDate and ChkTaDate here also runs their own handlers, which reset each picker
    ''' and move the focus to it.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = True
            ChkTaDate.Checked = True

        Else
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = False
            ChkTaDate.Checked = False
        End If
    End Sub
    Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub
    Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.Focus()

        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub
    Private Sub ChkGroup_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGroup.CheckedChanged
        If ChkGroup.Checked Then
            ChkCGroup.Enabled = True
            ChkCGroup.Focus()
        Else
            ChkCGroup.Enabled = False
        End If
    End Sub
    Private Sub ChkCGroup_CheckedValuesChanged(sender As Object, e As EventArgs) Handles ChkCGroup.CheckedValuesChanged
        Try
            If ChkCGroup.TextLength = 0 Then
                StrGroup = ""
                Exit Sub
            Else
                StrGroup = ""
                For a As Integer = 0 To ChkCGroup.CheckedValues.Count - 1
                    ' Each checked id is put in front of the list, e.g. ids 3 then 5 give "3," and
                    ' then "5,3,".
                    StrGroup = ChkCGroup.CheckedValues(a).ToString() + "," + StrGroup
                Next
                ' Cuts the trailing comma, so "5,3," becomes "5,3" for the IN clause in Setfilter.
                StrGroup = Mid(StrGroup, 1, Len(StrGroup) - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ChkV_CheckedChanged(sender As Object, e As EventArgs) Handles ChkV.CheckedChanged
        If ChkV.Checked Then
            ChkcomVisitor.Enabled = True
            ChkcomVisitor.Focus()
        Else
            ChkcomVisitor.Enabled = False
        End If
    End Sub
    Private Sub ChkcomVisitor_CheckedValuesChanged(sender As Object, e As EventArgs) Handles ChkcomVisitor.CheckedValuesChanged
        Try
            If ChkcomVisitor.TextLength = 0 Then
                StrVisitor = ""
                Exit Sub
            Else
                StrVisitor = ""
                For a As Integer = 0 To ChkcomVisitor.CheckedValues.Count - 1
                    ' Builds the visitor list the same way as the group list, newest id first.
                    StrVisitor = ChkcomVisitor.CheckedValues(a).ToString() + "," + StrVisitor
                Next
                ' Removes the trailing comma before Setfilter puts the list into its IN clause.
                StrVisitor = Mid(StrVisitor, 1, Len(StrVisitor) - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Txtname_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtname.KeyPress
        Try
            ' Any key other than Enter opens the people search, with the typed character as the
            ' starting search text.
            If e.KeyChar = Chr(13) Then Exit Sub
            Dim dlg As New People_List
            dlg.TxtSearch.Text = e.KeyChar
            dlg.BtnNewP.Enabled = True
            dlg.Condition2 = "1"
            dlg.ShowDialog()
            dlg.Dispose()
            ' Marks the key as handled so the character does not go into the name box. The box is
            ' filled only from the search result.
            e.Handled = True
            Txtname.Focus()
            ' After the dialog closes, Tmp_Namkala and IdKala give the picked name and id. An
            ' empty name clears both boxes.
            If Not Tmp_Namkala = "" Then
                Txtname.Text = Tmp_Namkala
                TxtIdname.Text = IdKala
            Else
                Txtname.Text = ""
                TxtIdname.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "frmkalaComment", "Txtname_KeyPress")
        End Try
    End Sub
    Private Sub ChkPeople_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPeople.CheckedChanged
        If ChkPeople.Checked Then
            TxtIdname.Enabled = True
            Txtname.Enabled = True
            Txtname.Focus()
        Else
            ' Turning the person filter off also clears the chosen person, so it is not reused
            ' when the box is checked again.
            TxtIdname.Enabled = False
            Txtname.Enabled = False
            TxtIdname.Clear()
            Txtname.Clear()
        End If
    End Sub
    Private Sub Txtname_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtname.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnShow_Click(Nothing, Nothing)
        End If
        ' Delete clears the chosen person. The filter is not reapplied until Show is pressed
        ' again.
        If e.KeyCode = Keys.Delete Then
            Txtname.Text = ""
            TxtIdname.Text = ""
        End If
    End Sub
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If DGV.CurrentRow Is Nothing OrElse e.RowIndex < 0 Then Exit Sub
        ' A double-click on any cell of a row with a stored image opens it. The viewer loads the
        ' image by the record's Id through the query passed in StrShowImage.
        If DGV("Cln_imageVisit1", DGV.CurrentRow.Index).Value = "نمایش" Then
            Dim FrmShowPicture As New FrmShowPicture
            FrmShowPicture.StrShowImage = "SELECT tbl_CustomerComment.id AS Id ,tbl_CustomerComment.[image] AS imageVisit,State_byteImage=0 FROM tbl_CustomerComment where id=" & DGV.CurrentRow.Cells("Cln_Id").Value
            FrmShowPicture.TempId = DGV.CurrentRow.Cells("Cln_Id").Value
            FrmShowPicture.TxtNameImage.Text = DGV.CurrentRow.Cells("Cln_NamPeople").Value + "-" + DGV.CurrentRow.Cells("Cln_DescriptionVisit").Value
            FrmShowPicture.ShowDialog()
            FrmShowPicture.Dispose()
        Else
            MessageBox.Show("تصویری برای نمایش وجود ندارد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    Private Sub FrmReportVisitPeople_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        If Not DGV.RowCount > 0 OrElse e.RowIndex < 0 Then
        Else
            ' Unlike the double-click handler, a single click opens the picture only when the
            ' image column is the clicked cell.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns.Item("Cln_imageVisit1").Index Then
                If DGV("Cln_imageVisit1", DGV.CurrentRow.Index).Value = "نمایش" Then
                    Dim FrmShowPicture As New FrmShowPicture
                    FrmShowPicture.StrShowImage = "SELECT tbl_CustomerComment.id AS Id ,tbl_CustomerComment.[image] AS imageVisit,State_byteImage=0 FROM tbl_CustomerComment where id=" & DGV.CurrentRow.Cells("Cln_Id").Value
                    FrmShowPicture.TempId = DGV.CurrentRow.Cells("Cln_Id").Value
                    FrmShowPicture.TxtNameImage.Text = DGV.CurrentRow.Cells("Cln_NamPeople").Value + "-" + DGV.CurrentRow.Cells("Cln_DescriptionVisit").Value
                    FrmShowPicture.ShowDialog()
                    FrmShowPicture.Dispose()
                Else
                    MessageBox.Show("تصویری برای نمایش وجود ندارد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
            End If
        End If
    End Sub

    Private Sub ChkcomVisitor_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkcomVisitor.DropDownHide
        Try
            ' Turns TopMost on and then off on the open form named FrmMain when the visitor list
            ' closes. If no such form is open, the exception is ignored.
            System.Windows.Forms.Application.OpenForms("FrmMain").TopMost = True
            System.Windows.Forms.Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChkCGroup_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkCGroup.DropDownHide
        Try
            ' Same TopMost toggle on FrmMain as the visitor list, done when the group list closes.
            System.Windows.Forms.Application.OpenForms("FrmMain").TopMost = True
            System.Windows.Forms.Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub
End Class
