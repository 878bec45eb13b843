' Lists service lines from invoices, with their customer, service, count, amount and service date,
' in a grid that can be filtered, marked and printed. Load reads every row once into a DataView.
' After that, each filter change rebuilds the view's RowFilter in BtnShow_Click and does not query
' the database again. The criteria check boxes, the lookup text boxes and the Enter key all funnel
' into BtnShow_Click. The print buttons read the current or ticked grid rows and pass them to
' FrmPrint.
Imports System.Data.SqlClient
Public Class FrmServiceDateReport
    ''' <summary>
    ''' Shared between Getkala, which replaces it with the loaded table's default view, and
    ''' BtnShow_Click, which sets its RowFilter. The grid is bound to it, so filtering it changes
    ''' which rows DGV shows.
    ''' </summary>
    Dim Dtv As New DataView
    ''' <summary>
    ''' Filled once at load from GetDate(0). RowPostPaint compares each row's ServiceDate against
    ''' this value, so the comparison point does not move while the form stays open.
    ''' </summary>
    Dim StrDataNow As String = ""
    Private Sub FrmServiceDateReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The form stays disabled while data loads, and is enabled again on both the success
            ' path and the error path.
            Enabled = False
            StrDataNow = GetDate(0)
            Getkala()
            ' Setting this after Getkala matters. If it changes the checked state,
            ' ChkDate_CheckedChanged fills both date boxes and calls BtnShow_Click, and that needs
            ' Dtv to be bound already.
            ChkDate.Checked = True
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "FrmServiceDateReport_Load")
        End Try

    End Sub
    Private Sub Getkala()
        Try
            ' Joins invoice headers to customers, invoice service lines and services, with no
            ' WHERE clause, so every row is loaded and filtering happens only in the DataView.
            ' ServiceDate is wrapped in isnull so the column is never null in the grid. The
            ' constant [Select] column gives each row a tick value for ClnSelect.
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter _
                ("SELECT ListFactorService.IdFactor ,Define_People.Nam AS PeopleName ,Define_Service.nam AS KalaName ,KalaFactorService.KolCount AS [Count] ,KalaFactorService.Mon ,isnull(KalaFactorService.ServiceDate, '') AS ServiceDate ,Define_People.Tell2 ,Define_People.[Address] ,Define_People.ID AS IdPeople ,Define_Service.ID AS IdKala ,ListFactorService.IdUser ,ListFactorService.IdVisitor ,[Select] = 0 FROM ListFactorService INNER JOIN Define_People ON Define_People.ID = ListFactorService.IdName INNER JOIN KalaFactorService ON ListFactorService.IdFactor = KalaFactorService.IdFactor INNER JOIN Define_Service ON Define_Service.ID = KalaFactorService.IdService", DataSource)
                Da.Fill(Dt)
            End Using
            Dtv = Dt.DefaultView
            DGV.DataSource = Dtv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "Getkala")
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            ' Starting from "1=1" lets each optional clause be appended with a leading "And",
            ' whether or not earlier clauses were added. For example, with only ChkFactor ticked
            ' and TxtFactor holding "12,15", the filter becomes "1=1 And IdFactor in (12,15)".
            Dim StrFilter As String = "1=1"
            ' A clause is added only when its box is ticked and its ID text is not empty, so a
            ' ticked box with nothing chosen does not narrow the rows.
            If ChkFactor.Checked And Not String.IsNullOrEmpty(TxtFactor.Text) Then
                StrFilter += " And IdFactor in (" & TxtFactor.Text & ")"
            End If
            If ChkPeople.Checked And Not String.IsNullOrEmpty(TxtIdPeople.Text) Then
                StrFilter += " And IdPeople in (" & TxtIdPeople.Text & ")"
            End If
            If ChkVisitor.Checked And Not String.IsNullOrEmpty(TxtIdVisitor.Text) Then
                StrFilter += " And IdVisitor in (" & TxtIdVisitor.Text & ")"
            End If
            If ChkUser.Checked And Not String.IsNullOrEmpty(TxtIdUser.Text) Then
                StrFilter += " And IdUser in (" & TxtIdUser.Text & ")"
            End If
            If ChkKala.Checked And Not String.IsNullOrEmpty(TxtIdKala.Text) Then
                StrFilter += " And IdKala in (" & TxtIdKala.Text & ")"
            End If
            ' The date range applies only when both bounds are filled in, and it compares
            ' ServiceDate against the ThisText values quoted as literals.
            If ChkDate.Checked And Not String.IsNullOrEmpty(FarsiDate1.ThisText) And Not String.IsNullOrEmpty(FarsiDate2.ThisText) Then
                StrFilter += " And ServiceDate >= '" & FarsiDate1.ThisText & "' And ServiceDate <= '" & FarsiDate2.ThisText & "'"
            End If

            Dtv.RowFilter = StrFilter
            DGV.Refresh()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "BtnShow_Click")
        End Try

    End Sub
    Private Sub ChkFactor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFactor.CheckedChanged
        ' The text is cleared whenever the box is toggled. On unticking, the filter is re-run so
        ' the factor clause drops out. Ticking does not re-run it, because the empty text would
        ' add no clause anyway.
        TxtFactor.Text = ""
        If ChkFactor.Checked Then
            TxtFactor.Enabled = True
            TxtFactor.Focus()
        Else
            TxtFactor.Enabled = False
            BtnShow_Click(Nothing, Nothing)
        End If

    End Sub
    Private Sub ChkPeople_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPeople.CheckedChanged
        ' Same pattern as ChkFactor, except that both the visible name and the hidden ID box are
        ' cleared. The filter reads only the ID box.
        TxtPeople.Text = ""
        TxtIdPeople.Text = ""
        If ChkPeople.Checked Then
            TxtPeople.Enabled = True
            TxtPeople.Focus()
        Else
            TxtPeople.Enabled = False
            BtnShow_Click(Nothing, Nothing)
        End If

    End Sub
    Private Sub ChkVisitor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVisitor.CheckedChanged
        TxtVisitor.Text = ""
        TxtIdVisitor.Text = ""
        If ChkVisitor.Checked Then
            TxtVisitor.Enabled = True
            TxtVisitor.Focus()
        Else
            TxtVisitor.Enabled = False
            BtnShow_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub ChkUser_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUser.CheckedChanged
        TxtUser.Text = ""
        TxtIdUser.Text = ""
        If ChkUser.Checked Then
            TxtUser.Enabled = True
            TxtUser.Focus()
        Else
            TxtUser.Enabled = False
            BtnShow_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub ChkKala_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKala.CheckedChanged
        TxtKala.Text = ""
        TxtIdKala.Text = ""
        If ChkKala.Checked Then
            TxtKala.Enabled = True
            TxtKala.Focus()
        Else
            TxtKala.Enabled = False
            BtnShow_Click(Nothing, Nothing)
        End If

    End Sub
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        ' Ticking fills both bounds with the GetDate(0) value. Unticking clears them. Both paths
        ' then re-run the filter, so the grid always matches the new state.
        If ChkDate.Checked Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate2.Enabled = True
        Else
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
            FarsiDate1.ThisText = ""
            FarsiDate2.ThisText = ""
        End If
        BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Draws the heading text at a fixed point and the 1-based row number 40 pixels in from the
        ' grid's right edge, at each painted row's vertical position.
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, _
            e.RowBounds.Location.Y)
        End Using
        ' The date highlight is wrapped in an empty Catch, so a value that cannot be compared
        ' leaves the cell uncoloured instead of interrupting painting.
        Try
            If Not String.IsNullOrEmpty(DGV.Rows(e.RowIndex).Cells("ClnServiceDate").Value) Then
                ' A ServiceDate at or before the load-time value is drawn in IndianRed. Empty
                ' dates are skipped by the check above.
                If DGV.Rows(e.RowIndex).Cells("ClnServiceDate").Value <= StrDataNow Then
                    DGV.Rows(e.RowIndex).Cells("ClnServiceDate").Style.ForeColor = Color.IndianRed
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter in any criteria box re-runs the filter. The KeyPress handlers of the lookup boxes
    ''' return early on Enter, so this KeyDown path is the one that handles it.
    ''' </summary>
    Private Sub TxtFactor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFactor.KeyDown
        If e.KeyCode = Keys.Enter Then BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub TxtPeople_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPeople.KeyDown
        If e.KeyCode = Keys.Enter Then BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub TxtVisitor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Enter Then BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub TxtUser_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUser.KeyDown
        If e.KeyCode = Keys.Enter Then BtnShow_Click(Nothing, Nothing)
    End Sub
    Private Sub TxtKala_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtKala.KeyDown
        If e.KeyCode = Keys.Enter Then BtnShow_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Any other key opens the People_List lookup, seeded with the typed character. Setting Handled
    ''' keeps that character out of TxtPeople itself.
    ''' </summary>
    Private Sub TxtPeople_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeople.KeyPress
        Try
            If e.KeyChar = vbCr Then Exit Sub
            Using AForm As New People_List
                AForm.TxtSearch.Text = e.KeyChar
                AForm.BtnNewP.Enabled = True
                AForm.ShowDialog()
                AForm.Dispose()
            End Using
            e.Handled = True
            TxtPeople.Focus()
            ' After the dialog closes, a non-empty Tmp_Namkala is treated as a choice. Its text
            ' goes to the visible box, IdKala goes to the hidden ID box, and the filter is re-run.
            ' Otherwise both boxes are cleared.
            If Tmp_Namkala <> "" Then
                TxtPeople.Text = Tmp_Namkala
                TxtIdPeople.Text = IdKala
                BtnShow_Click(Nothing, Nothing)
            Else
                TxtPeople.Text = ""
                TxtIdPeople.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "TxtPeople_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as TxtPeople_KeyPress, using Visitor_List and feeding the IdVisitor clause.
    ''' </summary>
    Private Sub TxtVisitor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitor.KeyPress
        Try
            If e.KeyChar = vbCr Then Exit Sub
            Using AForm As New Visitor_List
                AForm.TxtSearch.Text = e.KeyChar
                AForm.BtnNewP.Enabled = True
                AForm.ShowDialog()
                AForm.Dispose()
            End Using
            e.Handled = True
            TxtVisitor.Focus()
            If Tmp_Namkala <> "" Then
                TxtVisitor.Text = Tmp_Namkala
                TxtIdVisitor.Text = IdKala
                BtnShow_Click(Nothing, Nothing)
            Else
                TxtVisitor.Text = ""
                TxtIdVisitor.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "TxtVisitor_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as TxtPeople_KeyPress, using User_List and feeding the IdUser clause.
    ''' </summary>
    Private Sub TxtUser_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUser.KeyPress
        Try
            If e.KeyChar = vbCr Then Exit Sub
            Using AForm As New User_List
                AForm.TxtSearch.Text = e.KeyChar
                AForm.BtnNewP.Enabled = True
                AForm.ShowDialog()
                AForm.Dispose()
            End Using
            e.Handled = True
            TxtUser.Focus()
            If Tmp_Namkala <> "" Then
                TxtUser.Text = Tmp_Namkala
                TxtIdUser.Text = IdKala
                BtnShow_Click(Nothing, Nothing)
            Else
                TxtUser.Text = ""
                TxtIdUser.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "TxtUser_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as TxtPeople_KeyPress, using Service_List and feeding the IdKala clause, except
    ''' that BtnNewP is not enabled on this dialog.
    ''' </summary>
    Private Sub TxtKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKala.KeyPress
        Try
            If e.KeyChar = vbCr Then Exit Sub
            Using AForm As New Service_List
                AForm.TxtSearch.Text = e.KeyChar
                AForm.ShowDialog()
                AForm.Dispose()
            End Using
            e.Handled = True
            TxtKala.Focus()
            If Tmp_Namkala <> "" Then
                TxtKala.Text = Tmp_Namkala
                TxtIdKala.Text = IdKala
                BtnShow_Click(Nothing, Nothing)
            Else
                TxtKala.Text = ""
                TxtIdKala.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "TxtKala_KeyPress")
        End Try
    End Sub

    Private Sub BtnShowOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShowFactor.Click
        Try
            ' With no current row, for example when the filter leaves the grid empty, nothing
            ' opens.
            If DGV.CurrentRow Is Nothing Then Exit Sub
            Using AForm As New ShowFactor
                AForm.LFactor.Text = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                ' The current row's factor ID and the state value 8 are passed to ShowFactor
                ' through its label texts.
                AForm.LState.Text = 8
                AForm.ShowDialog()
                AForm.Dispose()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "BtnShowOrder_Click")
        End Try
    End Sub

    Private Sub BtnPrintFactor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrintFactor.Click
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            ' The form is disabled while the print dialog is open and is enabled again on both the
            ' normal path and the error path.
            Enabled = False
            Using AForm As New FrmPrint
                AForm.CHoose = "FACTOR"
                AForm.IdFactor = DGV("ClnIdFactor", DGV.CurrentRow.Index).Value
                ' Besides the factor ID, FrmPrint receives the row's people ID in str9 and state
                ' 8.
                AForm.str9 = DGV("ClnIdPeople", DGV.CurrentRow.Index).Value
                AForm.State = 8
                AForm.ShowDialog()
            End Using
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "BtnPrintFactor_Click")
        End Try
    End Sub


    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        ' Only the rows the current filter shows are ticked or unticked, because DGV is bound to
        ' the filtered view.
        For Each Rwdgv As DataGridViewRow In DGV.Rows
            Rwdgv.Cells("ClnSelect").Value = ChkAll.Checked
        Next
    End Sub
    Private Sub BtnPrintList_Click(sender As Object, e As EventArgs) Handles BtnPrintList.Click
        Try
            Enabled = False
            Dim DtsFactor As New DataSetFactor
            ' Each ticked grid row becomes one DataTable2 row. The arguments are positional: grid
            ' values go in at fixed positions, and the other columns are filled with zeros or
            ' empty strings.
            DtsFactor.DataTable2.Clear()
            For Each Rwdgv As DataGridViewRow In DGV.Rows
                If CType(Rwdgv.Cells("ClnSelect").Value, Boolean) Then
                    DtsFactor.DataTable2.AddDataTable2Row(Rwdgv.Cells("ClnCount").Value, 0, 0, Rwdgv.Cells("ClnMon").Value, Rwdgv.Cells("ClnKalaName").Value, Rwdgv.Cells("ClnPeopleName").Value, "", Rwdgv.Cells("ClnIdFactor").Value, "", Rwdgv.Cells("ClnTell").Value, 0, 0, Rwdgv.Cells("ClnAddress").Value, "", "", "", 0, 0, 0, 0, Rwdgv.Cells("ClnServiceDate").Value, "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' If no row is ticked, the form is enabled again and nothing is printed.
            If DtsFactor.DataTable2.Rows.Count = 0 Then
                Enabled = True
                Exit Sub
            End If

            Dim PeopleStr As String = ""
            If ChkPeople.Checked And Not String.IsNullOrEmpty(TxtPeople.Text) Then
                PeopleStr = " طرف حساب: " & TxtPeople.Text
            End If
            Dim VisitorStr As String = ""
            If ChkVisitor.Checked And Not String.IsNullOrEmpty(TxtVisitor.Text) Then
                VisitorStr = " ویزیتور: " & TxtVisitor.Text
            End If
            Dim UserStr As String = ""
            If ChkUser.Checked And Not String.IsNullOrEmpty(TxtUser.Text) Then
                UserStr = " کاربر: " & TxtUser.Text
            End If
            Dim DateStr As String = ""
            ' Only FarsiDate1 is checked here. The date text still includes FarsiDate2 as it
            ' stands.
            If ChkDate.Checked And Not String.IsNullOrEmpty(FarsiDate1.ThisText) Then
                DateStr = " از تاریخ: " & FarsiDate1.ThisText & " تا تاریخ: " & FarsiDate2.ThisText
            End If

            Using AForm As New FrmPrint
                AForm.CHoose = "REPORTSERVICEDATE"
                ' The four parts are always joined with "/", even when they are empty. With only
                ' the date range set, the header becomes three slashes followed by the date text.
                AForm.Str1 = PeopleStr & "/" & VisitorStr & "/" & UserStr & "/" & DateStr
                AForm.DtsSetFactor = DtsFactor
                AForm.ShowDialog()
            End Using
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmServiceDateReport", "BtnPrintList_Click")
        End Try
    End Sub
End Class
