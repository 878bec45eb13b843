Imports System.Data.SqlClient

Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the floating groups (Define_FloatingGroupName) into the group lists of the auto,
    ''' manual and relation tabs, showing Name and using Code as the value.
    ''' </summary>
    Private Sub GetGroup()
        Try
            DsG.Clear()
            If Not DtaG Is Nothing Then
                DtaG.Dispose()
            End If
            DtaG = New SqlDataAdapter("select Code,Name from Define_FloatingGroupName order by Code", DataSource)
            DtaG.Fill(DsG, "Define_FloatingGroupName")
            ' Each list gets its own view, so choosing in one does not move the others.
            CmbOne.DataSource = New DataView(DsG.Tables("Define_FloatingGroupName"))
            CmbOne.DisplayMember = "Name"
            CmbOne.ValueMember = "Code"
            CmbGroup.DataSource = New DataView(DsG.Tables("Define_FloatingGroupName"))
            CmbGroup.DisplayMember = "Name"
            CmbGroup.ValueMember = "Code"
            ChkComGroup.DropDownDataSource = New DataView(DsG.Tables("Define_FloatingGroupName"))
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "GetGroup")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Passing True enables the group entry controls of the first tab and False disables them.
    ''' </summary>
    Private Sub DisableOne(ByVal Flag As Boolean)
        LblTafsilNameOne.Enabled = Flag
        TxtName.Enabled = Flag
        TxtCode.Enabled = Flag
        Lbllength.Enabled = Flag
        TimeValue.Enabled = Flag
    End Sub

    ''' <summary>
    ''' DGV refills the group list and the two code grids built on the groups; DGVDetailRelation
    ''' refills the centres with related moeins (DGVRelation) and their moeins.
    ''' </summary>
    Private Sub FillAllDGVInThisForm(ByVal Grid As DataGridView)
        Try
            Dim Dt As New DataTable
            If Grid Is DGV Then
                Using Da As New SqlDataAdapter("select Id,Code,Name,[Length] from Define_FloatingGroupName order by Code", DataSource)
                    Da.Fill(Dt)
                End Using
                DGV.AutoGenerateColumns = False
                DGV.DataSource = Dt
                FillDGVAutoAndFloating()
                FillDGVTafsil()
            ElseIf Grid Is DGVDetailRelation Then
                Using Da As New SqlDataAdapter("select Define_FloatingMoeinRelation.CenterCode,Define_FloatingGroupName.Name as CenterName,RelatedMoeinRefrence,RelatedMoeinName from Define_FloatingMoeinRelation inner join Define_FloatingGroupName on Define_FloatingGroupName.Code=Define_FloatingMoeinRelation.CenterCode order by Define_FloatingMoeinRelation.CenterCode", DataSource)
                    Da.Fill(Dt)
                End Using
                DGVRelation.AutoGenerateColumns = False
                DGVRelation.DataSource = Dt.DefaultView.ToTable(True, "CenterName", "CenterCode")
                DGVDetailRelation.AutoGenerateColumns = False
                DGVDetailRelation.DataSource = Dt
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "FillAllDGVInThisForm")
        End Try
    End Sub

    ''' <summary>
    ''' F187 holds view, add, edit and delete; add, edit and delete turn off the matching buttons of
    ''' every tab.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = PublicFunction.Get_Access_Form("F187")
            If Access_Form <> "-1" AndAlso Not String.IsNullOrEmpty(Access_Form) Then
                If CDbl(Access_Form.Substring(1, 1)) = 0 Then
                    BtnNew.Enabled = False
                    BtnSelectedNew.Enabled = False
                    BtnNewManual.Enabled = False
                End If
                If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                    BtnEdit.Enabled = False
                    BtnSelectedEdit.Enabled = False
                    BtnEditAuto.Enabled = False
                    BtnEditManual.Enabled = False
                End If
                If CDbl(Access_Form.Substring(3, 1)) = 0 Then
                    BtnDelete.Enabled = False
                    BtnSelectedDel.Enabled = False
                    BtnDeleteManual.Enabled = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "SetButton")
        End Try
    End Sub

    Private Sub getInfoGroup(ByVal RowIndex As Integer)
        StrIdGroup = DGV.Item("Cln_Id1", RowIndex).Value.ToString
        StrGroupName = DGV.Item("Cln_Name1", RowIndex).Value.ToString
        TxtCode.Text = DGV.Item("Cln_Code1", RowIndex).Value.ToString
        TxtName.Text = StrGroupName
        TimeValue.Value = CDec(DGV.Item("Cln_Length", RowIndex).Value)
    End Sub

    Private Sub getInfoAuto(ByVal RowIndex As Integer)
        StAuto = CInt(DGVAutoAndFloating.Item("Cln_Type", RowIndex).Value)
        TxtFloatingTafsilName.Text = DGVAutoAndFloating.Item("Cln_Name", RowIndex).Value.ToString
        TxtFloatingTafsilCode.Text = DGVAutoAndFloating.Item("Cln_FloatingCode", RowIndex).Value.ToString
    End Sub

    Private Sub getInfoManual(ByVal RowIndex As Integer)
        TxtTafsil.Text = DGVTafsil.Item("Cln_ManualNameTafsil", RowIndex).Value.ToString
        TxtCodefloat.Text = DGVTafsil.Item("Cln_ManualCodeTafsil", RowIndex).Value.ToString
        CmbGroup.SelectedValue = DGVTafsil.Item("Cln_ManualGroupCode", RowIndex).Value
    End Sub
End Class
