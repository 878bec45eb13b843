' Sets up the multi-payment form and the empty table used for its list of transfers. On load it
' resets shared state, freezes four grid columns and sets today's date. In edit mode (LEdit is
' "1") it calls GetInfo, reloads the transfer list when MultiHavaleh is set, and refreshes the
' labels through GetLabelMon. If the reload fails, the user chooses whether to continue.
Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    Public WithEvents TxtExitFactor As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds an empty table that holds only the column schema. ID is the only column with a
    ''' default (0), so every other column stays DBNull until it is set. No return type is declared,
    ''' so the function returns Object.
    ''' </summary>
    Private Function CreatTableList_Havale()
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Long))
        Dt.Columns("ID").DefaultValue = 0
        Dt.Columns.Add("Idbank", GetType(Long))
        Dt.Columns.Add("IdMoeinBank", GetType(Long))
        Dt.Columns.Add("IdMoeinPeople", GetType(Long))
        Dt.Columns.Add("FollowUpId", GetType(String))

        Dt.Columns.Add("MonHavaleh", GetType(Double))
        Dt.Columns.Add("Nam", GetType(String))
        Dt.Columns.Add("IdSanad", GetType(Long))
        Dt.Columns.Add("Type_R", GetType(Long))
        Dt.Columns.Add("HavalehDesc", GetType(String))
        Dt.Columns.Add("Type_number", GetType(Long))
        Dt.Columns.Add("Namepos", GetType(String))
        Dt.Columns.Add("Idpos", GetType(Long))
        Return Dt
    End Function
    Private Sub FrmMultiGetMoney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PublicFunction.TempReturnChkDesc = ""
        LOk.Text = "0"
        ' The four columns are given NotSet sizing and frozen, so they stay visible while the grid
        ' scrolls horizontally.
        DGV.Columns("Cln_IdFactor").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        DGV.Columns("Cln_IdFactor").Frozen = True
        DGV.Columns("Cln_SellKhales").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        DGV.Columns("Cln_SellKhales").Frozen = True
        DGV.Columns("Cln_PeopleName").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        DGV.Columns("Cln_PeopleName").Frozen = True
        DGV.Columns("Cln_Mandeh").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        DGV.Columns("Cln_Mandeh").Frozen = True
        show_taraf_hesab_in_daryaft_pardakht = ""
        FarsiDate1.ThisText = GetDate(0)
        ' The edit steps run only when LEdit holds "1". Otherwise loading ends after the setup
        ' above.
        If LEdit.Text = "1" Then
            If Double_State = 1 Then
                ToolStripStatusLabel2.Visible = True
            End If
            GetInfo()
            If MultiHavaleh = True Then
                ' CType converts TxtExitFactor's trimmed text to Long, so blank or non-numeric
                ' text throws before the reload runs.
                If FillDt_List_Havale(CType(TxtExitFactor.Text.Trim, Long), 12) = False Then
                    ' The default button is No, so pressing Enter declines. Answering No closes
                    ' the form.
                    ' Answering Yes continues, and the transfers must be entered again.
                    If MessageBox.Show("بازخوانی اطلاعات  چند حواله ای این سند دچار مشکل شده است برای ویرایش سند باید دوباره اطلاعات حواله ها را وارد کنید  برای ادامه کار مطمئن هستید  ", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' Also runs after a failed reload if the user answered Yes.
            GetLabelMon()
        End If

    End Sub

End Class
