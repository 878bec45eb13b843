Imports System.Data.SqlClient
Partial Public Class frmNewReviewAccount
    Inherits System.Windows.Forms.Form

#Region "_Load"
    Private Sub frmReviewAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden while access is checked, so a refused user never sees it before it
        ' closes.
        Me.Hide()
        ' An access value of "-1" skips every check, including the print restriction below.
        ' Otherwise the first character gates entry and the second gates printing.
        Access_Form = PublicFunction.Get_Access_Form("F177")
        If Access_Form <> "-1" Then
            ' An empty access string means no rights were assigned, so the form closes before
            ' anything is loaded.
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            If CType(Access_Form.Substring(0, 1), Double) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                ' The entry is logged only when the user gets in, either with unrestricted access
                ' or a non-zero first flag.
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مرور حساب", "ورود", "", "")
            End If
        Else
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مرور حساب", "ورود", "", "")
        End If
        Me.Show()

        idgroup = ""
        idkol = ""
        idmoein = ""
        idtafsil = ""
        review = ""
        ' The centre selector starts disabled, whatever group is loaded into it.
        CmbCenter.Enabled = False


        GetGroup()

        ' Both ends of the date range start at today's date.
        FarsiDateaz.ThisText = GetDate(0)
        FarsiDateta.ThisText = GetDate(0)

        SetFilter()
        ' The first load counts the "TabpKol" page, which matches the name-based call made on
        ' later tab changes.
        count("TabpKol")
        LoadedKol = True

        If Access_Form <> "-1" Then
            ' A zero in the second access character disables printing only. The form still opens.
            If CType(Access_Form.Substring(1, 1), Double) = 0 Then btnPrint.Enabled = False
        End If

    End Sub
#End Region

#Region "____معین/کل"
    Private Sub GetGroup()
        Try
            ' The dataset is cleared and the old adapter disposed, so calling this again replaces
            ' the groups instead of appending duplicates.
            DsG.Clear()
            If DtaG IsNot Nothing Then DtaG.Dispose()
            DtaG = New SqlDataAdapter("select code,Name from Define_FloatingGroupName", PublicFunction.DataSource)
            ' The combo binds by the dataset table name "Define_Group_P", so the fill name and the
            ' lookup name must stay identical.
            DtaG.Fill(DsG, "Define_Group_P")
            CmbCenter.DataSource = DsG.Tables("Define_Group_P")
            CmbCenter.DisplayMember = "Name"
            CmbCenter.ValueMember = "code"

        Catch ex As Exception
            PublicFunction.GetError("" & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "People_List", "GetGroup")
            ' If the groups cannot load, the error is logged and the form closes.
            Me.Close()
        End Try
    End Sub
#End Region

    Private Sub TabcLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabcLevel.SelectedIndexChanged
        Try
            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabpReView").TabIndex Then
                GBDateReView.Visible = True
                GBIdReView.Visible = True
            Else
                GBDateReView.Visible = False
                GBIdReView.Visible = False
            End If

            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("Tabptafsil").TabIndex Then
                GBoxSearchTafsil.Visible = True
                ' With the tafsil filter turned off, any earlier search text is dropped on
                ' entering the tab.
                If ChkWithoutTafsilfilter.Checked Then txtSearchTafsil.Text = ""
                txtSearchTafsil.Focus()
            Else
                GBoxSearchTafsil.Visible = False
                ' Leaving the tafsil tab removes its row filter, so other views see every tafsil
                ' row.
                If Ds_tafsil.Tables.Count > 0 Then Ds_tafsil.Tables(0).DefaultView.RowFilter = ""
            End If
            ' The balance box shows on the turnover tabs, and on the tafsil tab only while a
            ' search filter is actually in effect.
            If TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabGardeshTafsil").TabIndex Or TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("TabGardeshmoein").TabIndex _
                Or (TabcLevel.SelectedTab.TabIndex = TabcLevel.Controls("Tabptafsil").TabIndex And Not ChkWithoutTafsilfilter.Checked And Not String.IsNullOrEmpty(txtSearchTafsil.Text)) Then
                txtMandeh.Visible = True
            Else
                txtMandeh.Visible = False

            End If
            ' Filter and counts are refreshed after visibility is set, using the selected tab's
            ' name.
            SetFilter()
            count(TabcLevel.SelectedTab.Name)

        Catch ex As Exception
        End Try
    End Sub

End Class
