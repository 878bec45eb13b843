' Lets the user pick an account through a modal Moein_List dialog, loads two grids from SQL Server
' and filters one of them. When the form loads it checks access and logs the entry before it fills
' anything. The key handlers read the temp* values after the dialog closes, so those values act as
' the return channel from the dialog. FillDGVAutoAndFloating sets dv, and FilterAuto then narrows
' dv, so it only has an effect after a fill.
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any key opens Moein_List with the typed character as its starting search text. Setting
    ''' Handled swallows the key, so the box changes only through a selection. The temp fields are
    ''' cleared first, so a cancelled dialog leaves tempNameMoein empty and both boxes unchanged.
    ''' </summary>
    Private Sub TxtMoeinName_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMoeinName.KeyPress
        tempidTafsil = ""
        tempNameTafsil = ""
        tempidMoein = ""
        tempNameMoein = ""
        Dim frm As New Moein_List
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        e.Handled = True
        TxtMoeinName.Focus()
        If tempNameMoein <> "" Then
            TxtMoeinName.Clear()
            TxtMoeinRefrence.Clear()
            TxtMoeinName.Text = tempNameMoein
            TxtMoeinRefrence.Text = temprefrence
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the name box handler, but overwrites the two boxes without clearing
    ''' them first and does not move focus back.
    ''' </summary>
    Private Sub TxtMoeinRefrence_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMoeinRefrence.KeyPress
        tempidTafsil = ""
        tempNameTafsil = ""
        tempidMoein = ""
        tempNameMoein = ""
        Dim Frm As New Moein_List
        Frm.TxtSearch.Text = e.KeyChar
        Frm.ShowDialog()
        e.Handled = True
        If tempNameMoein <> "" Then
            TxtMoeinName.Text = tempNameMoein
            TxtMoeinRefrence.Text = temprefrence
        End If

    End Sub
    ''' <summary>
    ''' A single flag turns the whole selected-account section on or off. ChkComGroup is cast to
    ''' Control so that Enabled is set through the base Control property.
    ''' </summary>
    Private Sub DisableSelectedFloating(Flag As Boolean)
        LblSelectedOneFloating.Enabled = Flag
        LblMoeinCode.Enabled = Flag
        LblMoeinName.Enabled = Flag
        TxtMoeinName.Enabled = Flag
        TxtMoeinRefrence.Enabled = Flag
        CType(ChkComGroup, System.Windows.Forms.Control).Enabled = Flag
    End Sub
    ''' <summary>
    ''' Clears Ds1 and disposes the previous adapter before refilling, so repeated calls replace the
    ''' rows instead of adding to them. On any error it logs the message and stack trace and closes
    ''' the form.
    ''' </summary>
    Private Sub FillDGVTafsil()
        Try
            Ds1.Clear()
            If Not Dta1 Is Nothing Then
                Dta1.Dispose()
            End If
            ' The inner join drops coding rows whose FloatGroupCode has no matching group name. A
            ' null AutoId is returned as 0.
            Dta1 = New SqlDataAdapter("select Define_FloatingCoding.Id,floatingcoding,TafsilName,Name,FloatGroupCode,TafsilCode,isnull(AutoId,0) as AutoId,StAuto from Define_FloatingCoding inner join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code order by FloatGroupCode,floatingcoding", DataSource)
            Dta1.Fill(Ds1, "Define_People")
            DGVTafsil.AutoGenerateColumns = False
            ' The table name used here must match the name passed to Fill on the line above.
            dv1 = Ds1.Tables("Define_People").DefaultView
            DGVTafsil.DataSource = dv1


        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetFloatingList", "FrmFloatingCodingList")
            Close()
        End Try
    End Sub
    Private Sub FillDGVAutoAndFloating()
        Try
            Ds.Clear()
            If Not Dta Is Nothing Then
                Dta.Dispose()
            End If
            ' Seven source tables are combined, and each row is tagged with an st value: 0, 1, 2,
            ' 4, 6, 8 or 10. Each source is left-joined to Define_FloatingCoding on AutoId plus
            ' the same StAuto value. The outer filter on a null FloatingCoding keeps only records
            ' that have no coding yet. The result is ordered by st, then ID.
            Dta = New SqlDataAdapter("Select * from(select nam, Define_People.ID, st = 0, stname = N'طرف حساب',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_People 
left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_People.ID and Define_FloatingCoding.StAuto =0
left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  nam,Define_Box.id,st=1,stname=N'صندوق',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Box 
			left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.ID and Define_FloatingCoding.StAuto =1
			left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  n_bank,Define_Bank.id,st=2,stname=N'بانک',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Bank 
						left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and Define_FloatingCoding.StAuto =2
						left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  Nam,Define_Sarmayeh.id,st=4,stname=N'سرمایه',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Sarmayeh 
			left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Sarmayeh.ID and Define_FloatingCoding.StAuto =4
			left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  Nam,Define_Amval.id,st=6,stname=N'اموال',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Amval
				left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Amval.ID and Define_FloatingCoding.StAuto =6
				left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  Nam,Define_Charge.id,st=8,stname=N'هزینه',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Charge 
				left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Charge.ID and Define_FloatingCoding.StAuto =8
				left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code
            union all
            Select  Nam,Define_Daramad.id,st=10,stname=N'درآمد',FloatingCoding,Define_FloatingGroupName.Name as gname,Define_FloatingCoding.id as TblId from Define_Daramad 
				left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Daramad.ID and Define_FloatingCoding.StAuto =10
				left join Define_FloatingGroupName on Define_FloatingCoding.FloatGroupCode =Define_FloatingGroupName.Code) as d 	where FloatingCoding  is  null
            order by st, ID", DataSource)
            Dta.Fill(Ds, "Define_People")
            DGVAutoAndFloating.AutoGenerateColumns = False
            dv = Ds.Tables("Define_People").DefaultView
            DGVAutoAndFloating.DataSource = dv


        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetFloatingList", "FrmFloatingCodingList")
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a DataView RowFilter from the id box and the combo box. For example, id text "15"
    ''' with SelectedIndex 1 gives " id=15  and st =1". Note that the combo index is compared
    ''' directly to st.
    ''' </summary>
    Private Sub FilterAuto()
        Try
            Dim StrFilter As String = ""
            ' The id condition is added only when both the name box and the id box have text.
            If TxtNameSection.Text.ToString <> "" And TxtIdSection.Text.Trim() <> "" Then
                StrFilter = " id=" & TxtIdSection.Text.Trim() & " "
            End If
            Dim StrFilterGroup As String = ""
            If CmbDefine.Text <> "" Then
                If StrFilter = "" Then
                    StrFilter = " st =" & CmbDefine.SelectedIndex

                Else
                    StrFilter = StrFilter & " and st =" & CmbDefine.SelectedIndex
                End If

            Else
                If StrFilter = "" Then
                    ' With no conditions the filter is a single space, which shows all rows.
                    StrFilter = " "
                End If

            End If
            dv.RowFilter = StrFilter

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The form stays hidden while access for "F187" is checked. A result of "-1" skips the checks.
    ''' An empty result, or a first character of 0, shows a message and closes the form. In every
    ''' other case the entry is logged through TraceUser.
    ''' </summary>
    Private Sub FrmFloatingCoding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        Access_Form = PublicFunction.Get_Access_Form("F187")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            If Access_Form.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), DateTime.Now.ToLongTimeString, "گروه های شناور", "ورود", "", "")
        Else
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), DateTime.Now.ToLongTimeString, "گروه های شناور", "ورود", "", "")
        End If

        ' After the checks pass, the form is shown again. All save buttons and input sections
        ' start disabled, then the group list and the two main grids are loaded, and the button
        ' state is set last.
        MyBase.Show()
        BtnSave.Enabled = False
        BtnSelectedSave.Enabled = False
        BtnSaveAuto.Enabled = False
        BtnSaveManual.Enabled = False
        GetGroup()
        DisableOne(False)
        DisableAuto(False)
        DisableSelectedFloating(False)
        DisableManual(False)
        FillAllDGVInThisForm(DGV)
        FillAllDGVInThisForm(DGVDetailRelation)
        DGV.Focus()
        SetButton()


    End Sub
End Class
