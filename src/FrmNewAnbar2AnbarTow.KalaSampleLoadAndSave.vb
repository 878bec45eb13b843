' Holds the form's load, keyboard and save logic, storing either a reusable sample (a header row
' in ListSampleTranslateAnbar plus one detail row per grid line in kalaSampleTranslateAnbar) or a
' document through SaveKala/EditKala. Load fills the combos and then either rebuilds the grid from
' a saved document (TxtSanad set) or prepares sample editing (IdSample set). Btnsave_Click reads
' TxtSanad, TxtIdSample and the sample checkbox to choose which save path runs. Both sample paths
' share ConectionBank, open it if closed, enlist it in a CommittableTransaction and close it
' afterwards, so every write in one save commits or rolls back together.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Transactions
Imports ClosedXML.Excel
Imports ConvertWindowsPersianToDos.Pcinsys
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar.Controls

Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces an existing sample in one transaction: it deletes the old detail rows, rewrites the
    ''' header row keyed by TxtIdSample and reinserts one detail row per grid line. It returns True
    ''' and shows a message on success; otherwise it returns False after rolling back, so the caller
    ''' keeps the form open.
    ''' </summary>
    Private Function EditKalaSample() As Boolean
        Dim ts As New CommittableTransaction
        Try
            ' EnlistTransaction needs an open connection, so the connection is opened first when
            ' it is closed.
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(ts)

            Dim retValue As Long = 0
            'حذف سانس قبلی
            Using cmd As New SqlCommand("DELETE FROM  kalaSampleTranslateAnbar WHERE IdSanad=@IdSanad", ConectionBank)
                ' TxtIdSample must hold a number, because CLng throws otherwise and the catch
                ' block rolls everything back.
                cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = CLng(TxtIdSample.Text)
                cmd.ExecuteNonQuery()
            End Using

            ' The delete runs before this update and before the reinserts, so the sample never
            ' keeps lines the user removed from the grid.
            Using cmd As New SqlCommand("Update ListSampleTranslateAnbar set Nam=@Nam,IdOneAnbar=@IdOneAnbar,IdTwoAnbar=@IdTwoAnbar,D_date=@D_date,IdUser=@IdUser,Activ=@Activ where Id=@Id", ConectionBank)
                ' The SqlDbType passed to AddWithValue is overwritten by the Value assignment, so
                ' the parameter type is inferred from the assigned value, here a trimmed string.
                cmd.Parameters.AddWithValue("@Nam", SqlDbType.BigInt).Value = Trim(TxtSampleTranslate.Text)
                cmd.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                cmd.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                ' A user id of zero is stored as NULL rather than 0.
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                cmd.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(TxtIdSample.Text)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End Using
            Using cmd As New SqlCommand("INSERT INTO kalaSampleTranslateAnbar (IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Idsanad) VALUES(@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Idsanad);SELECT @@IDENTITY ", ConectionBank)
                ' Rows.Count - 2 skips the trailing new-entry row, which is present because Load
                ' turns AllowUserToAddRows on.
                For i As Integer = 0 To DGV1.Rows.Count - 2
                    cmd.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", i).Value
                    ' For a row whose Cln_DK is true, Kol is Cln_AllJoz scaled by Cln_KOL /
                    ' Cln_JOZ; for example AllJoz 30, KOL 1 and JOZ 12 store 2.5. Otherwise Kol is
                    ' AllJoz itself. A slash in AllJoz is replaced by a dot before CDbl parses it.
                    cmd.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", i).Value = True, ((CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", "."))) * CDbl(DGV1.Item("Cln_KOL", i).Value)) / CDbl(DGV1.Item("Cln_JOZ", i).Value), CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".")))
                    ' Joz keeps the raw Cln_AllJoz only for Cln_DK rows; other rows store 0, so
                    ' Kol alone carries their quantity.
                    cmd.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", i).Value = True, CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".")), 0)
                    ' A DBNull or empty description becomes an empty string, so Disc is never
                    ' written as NULL.
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", i).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Item("Cln_Disc", i).Value), "", DGV1.Item("Cln_Disc", i).Value)
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    cmd.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", i).Value)
                    cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.BigInt).Value = CLng(TxtIdSample.Text)
                    ' The identity that SELECT @@IDENTITY returns for each detail row is not
                    ' needed and is discarded.
                    cmd.ExecuteScalar()
                    ' The same command is reused for every row, so its parameters are cleared to
                    ' stop AddWithValue from adding duplicate names on the next pass.
                    cmd.Parameters.Clear()
                Next

            End Using

            ' The transaction is committed only after every row is written, so a failure on any
            ' row leaves both tables unchanged.
            ts.Commit()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            MessageBox.Show("نمونه انتقال مورد نظر با موفقیت ویرایش شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True


        Catch ex As Exception
            ' The rollback undoes the delete, the header update and any detail rows already
            ' inserted.
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            ' The failure is passed to GetError with the form and method names, and False tells
            ' Btnsave_Click to keep the form open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "EditKalaSample")
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Creates a new sample: it inserts the header, reads the new identity and inserts each grid
    ''' line under it, all in one transaction. Unlike EditKalaSample, it shows no success message.
    ''' </summary>
    Private Function SaveKalaSample() As Boolean
        Dim ts As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(ts)

            Dim retValue As Long = 0
            Using cmd As New SqlCommand("INSERT INTO ListSampleTranslateAnbar (Nam,IdOneAnbar,IdTwoAnbar,D_date,Iduser,Activ) VALUES(@Nam,@IdOneAnbar,@IdTwoAnbar,@D_date,@Iduser,@Activ);SELECT @@IDENTITY ", ConectionBank)
                cmd.Parameters.AddWithValue("@Nam", SqlDbType.BigInt).Value = Trim(TxtSampleTranslate.Text)
                cmd.Parameters.AddWithValue("@IdOneAnbar", SqlDbType.BigInt).Value = cmbFromAnbar.SelectedValue
                cmd.Parameters.AddWithValue("@IdTwoAnbar", SqlDbType.BigInt).Value = cmbToAnbar.SelectedValue
                cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                cmd.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                ' The header's identity from SELECT @@IDENTITY becomes retValue, the Idsanad that
                ' links every detail row below to this header.
                retValue = CLng(cmd.ExecuteScalar)
                cmd.Parameters.Clear()
            End Using
            Using cmd As New SqlCommand("INSERT INTO kalaSampleTranslateAnbar (IdKala,Kol,Joz,Disc,D_date,IdUser,Fe,Idsanad) VALUES(@IdKala,@Kol,@Joz,@Disc,@D_date,@IdUser,@Fe,@Idsanad);SELECT @@IDENTITY ", ConectionBank)
                ' The loop and the Kol/Joz rules match EditKalaSample, so a sample saved here
                ' reloads and edits with the same numbers.
                For i As Integer = 0 To DGV1.Rows.Count - 2
                    cmd.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = DGV1.Item("Cln_Code", i).Value
                    cmd.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", i).Value = True, ((CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", "."))) * CDbl(DGV1.Item("Cln_KOL", i).Value)) / CDbl(DGV1.Item("Cln_JOZ", i).Value), CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".")))
                    cmd.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = If(DGV1.Item("Cln_DK", i).Value = True, CDbl(DGV1.Item("Cln_AllJoz", i).Value.ToString.Replace("/", ".")), 0)
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(DGV1.Item("Cln_Disc", i).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Item("Cln_Disc", i).Value), "", DGV1.Item("Cln_Disc", i).Value)
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = TxtKalaDate.ThisText
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    cmd.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = CDbl(DGV1.Item("Cln_Fe", i).Value)
                    cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.BigInt).Value = CLng(retValue)
                    cmd.ExecuteScalar()
                    cmd.Parameters.Clear()
                Next
            End Using

            ts.Commit()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True


        Catch ex As Exception
            ts.Rollback()
            ts.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "SaveKalaSample")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Maps form keys to actions. Escape closes the form and F1 opens the AnbarToAnbar topic in
    ''' Help.chm beside the executable. F2 and F3 act only when their buttons are enabled, so a
    ''' disabled Save cannot be triggered from the keyboard.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "AnbarToAnbar.htm")


        ElseIf e.KeyCode = Keys.F2 Then
            If Btnsave.Enabled = True Then
                Btnsave_Click(Nothing, Nothing)
            End If


        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then
                BtnCancel_Click(Nothing, Nothing)
            End If

        ElseIf e.KeyCode = Keys.Next Then
            ' PageDown on the last row does nothing. Otherwise it jumps to the name column of the
            ' next row and records that position for Enter. Without a current row it does nothing.
            If DGV1.CurrentRow Is Nothing OrElse DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
            Else
                ' nextColumn and nextRow are fields kept after this handler returns, so a later
                ' Enter can move relative to this position.
                nextColumn = DGV1.Columns("cln_name").Index
                nextRow = DGV1.CurrentRow.Index + 1
                DGV1.CurrentCell = DGV1(nextColumn, nextRow)

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter advances one column to the right of the position PageDown recorded, and only
            ' when no cell edit is pending and InComFromKalaselect is 1. Load sets that flag to 0,
            ' so this step stays inactive until other code sets it.
            If flag_cell_edited = False And InComFromKalaselect = 1 Then
                DGV1.CurrentCell = DGV1(nextColumn + 1, nextRow)
            End If


        End If
    End Sub


    ''' <summary>
    ''' The grid gets focus each time the form is activated, not only on first load.
    ''' </summary>
    Private Sub FrmNewAnbar2AnbarTow_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        DGV1.Focus()
    End Sub

    Private Sub FrmNewAnbar2AnbarTow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Fills the grid and header controls from a saved document whose TransId equals id. When the
    ''' document has no rows or the read fails, the form closes.
    ''' </summary>
    Private Sub GetInfoSanad(id As Long)
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()


            Dim dt As New DataTable
            ' This result is only loaded into dv for use elsewhere; the grid itself is filled from
            ' the second, matching query below.
            Using cmd = New SqlCommand("SELECT Alldata.Id ,Kol ,Joz ,Disc ,D_date ,NamKala,KalaManualCode ,NamOne + '-' + NamTwo AS GroupKala ,OneAnbar ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,TransId ,ManualCode ,SanadDesc ,Vahed FROM ( SELECT Tranlate_Anbar.Id ,Tranlate_Anbar.IdKala ,Tranlate_Anbar.IdOneAnbar ,Tranlate_Anbar.Kol ,Tranlate_Anbar.Joz ,Tranlate_Anbar.Disc ,Tranlate_Anbar.D_date ,Define_Kala.Nam AS NamKala,isnull(Define_Kala.Ex_Date,'') As KalaManualCode ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Anbar.nam AS OneAnbar ,Tranlate_Anbar.IdTwoAnbar ,Fe ,Mon ,Define_Vahed.Nam as Vahed ,Tranlate_Anbar.TransId ,ManualCode ,Translate_Anbar_Sanad.Disc AS SanadDesc FROM Translate_Anbar_Sanad INNER JOIN Tranlate_Anbar ON Tranlate_Anbar.TransId = Translate_Anbar_Sanad.Id INNER JOIN Define_Kala ON Tranlate_Anbar.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON Define_Anbar.ID = Tranlate_Anbar.IdOneAnbar INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.TransId = " & id & " order by AllData.Id ", ConectionBank)
                dt.Load(cmd.ExecuteReader)
                dv = dt.DefaultView
            End Using
            Using cmd1 = New SqlCommand("SELECT Alldata.Id ,Kol ,Joz ,Disc ,D_date ,NamKala,KalaManualCode ,NamOne + '-' + NamTwo AS GroupKala ,OneAnbar ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,Vahed ,TransId ,ManualCode ,SanadDesc FROM ( SELECT Tranlate_Anbar.Id ,Tranlate_Anbar.IdKala ,Tranlate_Anbar.IdOneAnbar ,Tranlate_Anbar.Kol ,Tranlate_Anbar.Joz ,Tranlate_Anbar.Disc ,Tranlate_Anbar.D_date ,Define_Kala.Nam AS NamKala,isnull(Define_Kala.Ex_Date,'') As KalaManualCode ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Anbar.nam AS OneAnbar ,Tranlate_Anbar.IdTwoAnbar ,Fe ,Mon ,Define_Vahed.Nam as Vahed ,Tranlate_Anbar.TransId ,ManualCode ,Translate_Anbar_Sanad.Disc AS SanadDesc FROM Translate_Anbar_Sanad INNER JOIN Tranlate_Anbar ON Tranlate_Anbar.TransId = Translate_Anbar_Sanad.Id INNER JOIN Define_Kala ON Tranlate_Anbar.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON Define_Anbar.ID = Tranlate_Anbar.IdOneAnbar INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.TransId = " & id & " order by AllData.Id ", ConectionBank)
                Dim rd As SqlDataReader = cmd1.ExecuteReader
                ' An id with no matching rows closes the connection and the form instead of
                ' showing an empty document.
                If Not rd.HasRows Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Close()
                Else
                    ' The new-entry row is switched off while rows are added, so RowCount - 1
                    ' always points at the row just added. Load switches it back on afterwards.
                    DGV1.AllowUserToAddRows = False
                    While rd.Read
                        DGV1.Rows.Add()
                        ' The date, both warehouse combos, the manual code and the description are
                        ' set again for each row, so the values from the last row read remain.
                        TxtKalaDate.ThisText = rd.Item("D_Date")
                        DGV1.Item("Cln_Id", DGV1.RowCount - 1).Value = rd.Item("Id")
                        DGV1.Item("Cln_ManualCode", DGV1.RowCount - 1).Value = rd.Item("KalaManualCode")
                        DGV1.Item("cln_name", DGV1.RowCount - 1).Value = rd.Item("NamKala")
                        ' For Cln_DK items, whole units come from Joz times DK_KOL integer-divided
                        ' by DK_JOZ; for example Joz 30, DK_KOL 1 and DK_JOZ 12 give 2, and the
                        ' line below gives the remainder, 6.
                        DGV1.Item("cln_count", DGV1.RowCount - 1).Value = If(rd.Item("DK") = True, (rd.Item("Joz") * rd.Item("DK_KOL")) \ rd.Item("DK_JOZ"), rd.Item("Kol"))
                        DGV1.Item("Cln_Disc", DGV1.RowCount - 1).Value = rd.Item("Disc")
                        DGV1.Item("cln_b", DGV1.RowCount - 1).Value = If(rd.Item("DK") = True, (rd.Item("Joz") * rd.Item("DK_KOL")) Mod rd.Item("DK_JOZ"), 0)
                        ' Cln_AllJoz receives Joz for DK items and Kol for the others, which
                        ' matches how the save code reads that column back.
                        DGV1.Item("Cln_AllJoz", DGV1.RowCount - 1).Value = If(rd.Item("DK") = True, rd.Item("Joz"), rd.Item("Kol"))
                        DGV1.Item("cln_type", DGV1.RowCount - 1).Value = rd.Item("GroupKala")
                        DGV1.Item("Cln_Code", DGV1.RowCount - 1).Value = rd.Item("IdKala")
                        DGV1.Item("Cln_DK", DGV1.RowCount - 1).Value = rd.Item("DK")
                        DGV1.Item("Cln_KOL", DGV1.RowCount - 1).Value = rd.Item("DK_KOL")
                        DGV1.Item("Cln_JOZ", DGV1.RowCount - 1).Value = rd.Item("DK_JOZ")
                        ' The Old* columns keep the stored quantities and warehouses as they were
                        ' loaded, separate from values the user may later change in the grid.
                        DGV1.Item("Cln_OldKol", DGV1.RowCount - 1).Value = rd.Item("Kol")
                        DGV1.Item("Cln_OldJoz", DGV1.RowCount - 1).Value = rd.Item("Joz")
                        DGV1.Item("Cln_OldOneAnbar", DGV1.RowCount - 1).Value = rd.Item("IdOneAnbar")
                        DGV1.Item("Cln_OldTwoAnbar", DGV1.RowCount - 1).Value = rd.Item("IdTwoAnbar")
                        DGV1.Item("Cln_Vahed", DGV1.RowCount - 1).Value = rd.Item("Vahed")

                        Try

                            ' A non-negative Fe is shown with no decimals. If the comparison or
                            ' formatting throws, the raw value is shown instead, and Cln_FeOLD
                            ' always receives the raw value.
                            If rd.Item("Fe") >= 0 Then DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = FormatNumber(rd.Item("Fe"), 0)

                        Catch ex As Exception
                            DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = rd.Item("Fe")

                        End Try
                        DGV1.Item("Cln_FeOLD", DGV1.RowCount - 1).Value = rd.Item("Fe")
                        ' When prices are shown, Cln_Mon is unlocked while its value is written
                        ' and locked again right after, so it stays read-only for the user.
                        If ShowFeInTranslateAnbar Then
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                        End If
                        Try

                            If rd.Item("Mon") >= 0 Then DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = FormatNumber(rd.Item("Mon"), 0)

                        Catch ex As Exception
                            DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = rd.Item("Mon")
                        End Try
                        If ShowFeInTranslateAnbar Then
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        End If
                        cmbFromAnbar.SelectedValue = rd.Item("IdOneAnbar")
                        cmbToAnbar.SelectedValue = rd.Item("IdTwoAnbar")
                        txtManualCode.Text = rd.Item("ManualCode")
                        txtDisc.Text = rd.Item("SanadDesc")

                    End While


                End If

            End Using
            ' On success the connection is closed here, so later calls must open it again
            ' themselves.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "GetInfoSanad")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the price-column settings, fills the combos and loads the latest manual code before
    ''' either loading a document or preparing a sample edit, so those loads can overwrite the
    ''' defaults.
    ''' </summary>
    Private Sub FrmNewAnbar2AnbarTow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGV1.Columns("Cln_Fe").Visible = ShowFeInTranslateAnbar
        DGV1.Columns("Cln_Mon").Visible = ShowFeInTranslateAnbar
        DGV1.Columns("Cln_Fe").ReadOnly = Not AllowEditFeInTransferAnbar
        InComFromKalaselect = 0
        SetCmbFromAnbar()
        SetCmbToAnbar()
        AreKalaDup()
        BarcodeStat = GetSetBarcode()
        txtManualCode.Text = getlatestManualCode()
        If Not String.IsNullOrEmpty(TxtSanad.Text.Trim) Then
            ' TxtSanad's text is passed as the Long id, so it must hold a number. An existing
            ' document also locks Cln_AllJoz.
            GetInfoSanad(TxtSanad.Text)
            If ShowFeInTranslateAnbar Then DGV1.Columns("Cln_Mon").ReadOnly = True
            DGV1.Columns("Cln_AllJoz").ReadOnly = True
        ElseIf Not String.IsNullOrEmpty(IdSample) Then
            GetSampleKala()
            txtDisc.Text = NamSample
            cmbFromAnbar.SelectedValue = IdOneAnbar
            cmbToAnbar.SelectedValue = IdTwoAnbar
            TxtIdSample.Text = IdSample
            TxtSampleTranslate.Text = NamSample
            ChkSampleTranslate.Text = "ویرایش نمونه انتقال انبار"


        End If
        ' New and deleted rows are allowed again after either load, which also ensures that row 0
        ' exists for the selection below.
        DGV1.AllowUserToAddRows = True
        DGV1.AllowUserToDeleteRows = True

        DGV1.Columns("cln_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGV1.Item("cln_name", 0).Selected = True
        FirstLoad = 1
        ' SelectAnbarId takes the source warehouse after any load has set the combo, so it
        ' reflects the loaded document or sample.
        SelectAnbarId = cmbFromAnbar.SelectedValue
        ' In this single-line If, both assignments run only when SampleTranslateState is true.
        If SampleTranslateState Then ChkSampleTranslate.Visible = True : ChkSampleTranslate.Enabled = True

        DGV1.Focus()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shaped like FrmNewAnbarToAnbarShow.Btnsave_Click: the cell being edited is committed
    ''' first, then a sample is saved or edited when the sample box is ticked, otherwise the
    ''' document (new when TxtSanad is blank). The form closes only when the save succeeds.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Try
            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If
            ' Committing the pending edit before the checks below makes a value still being typed
            ' count toward the save.
            DGV1.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV1.EndEdit()
            DGV1.RefreshEdit()
            ' A count of one or less means only the empty new-entry row exists, so there is
            ' nothing to save.
            If DGV1.Rows.Count <= 1 Then
                MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The sample checkbox takes priority over TxtSanad, so a document form with the box
            ' ticked saves a sample instead of the document.
            If ChkSampleTranslate.Checked Then
                If String.IsNullOrEmpty(TxtIdSample.Text) Then
                    If SaveKalaSample() Then Me.Close()
                Else
                    If EditKalaSample() Then Me.Close()
                End If
            ElseIf String.IsNullOrEmpty(TxtSanad.Text) Then
                If SaveKala() Then Me.Close()
            Else
                If EditKala() Then Me.Close()
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "Btnsave_Click")
        End Try
    End Sub

End Class
