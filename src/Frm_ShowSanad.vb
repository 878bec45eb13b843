' Shows one saved document, chosen by the number in TxtIdSanadEdit, with its header fields, its
' state and its article rows in Dgv1. FillDgv1 queries the joined item and list tables over the
' shared ConectionBank, fills the header controls from the first row, binds the grid and then
' calls CalculateBedBes, which totals the Bed and Bes grid columns and shows their difference.
' Load runs this once. BtnEditSanad opens one of two editing forms preset to this document and
' reruns the same load after that dialog closes. RowPostPaint draws a row number onto every grid
' row.
Imports System.Data.SqlClient

Public Class Frm_ShowSanad
    Private Sub txt_SubHeading_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
    End Sub
    ''' <summary>
    ''' Loads every active article row whose IdManualSanad equals IdSanadEdit, copies the shared
    ''' header values from the first row into the form, then binds the rows to Dgv1 and recomputes
    ''' the totals.
    ''' </summary>
    Private Sub FillDgv1(IdSanadEdit As Long)
        Try

            ' VB evaluates this as (State = Open) = False, so the connection is opened only when
            ' it is not already open. It is closed again at the end of the Try and in the Catch.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If

            Dim whereiDSanadeDIT1 As String = ""

            ' Appended after the Active=1 clause, so the query returns only active rows of this
            ' one document.
            whereiDSanadeDIT1 = " and IdManualSanad=" & IdSanadEdit


            ' Idmoein drops the last two characters of a Refrence longer than 7. SQL Server's
            ' SUBSTRING from position 0 with length len-1 yields len-2 characters, so 123456789
            ' becomes 1234567. Shorter values pass through unchanged.
            Dim CmdStr As String = "select ListsanadDouble.id,IdTafsil,TafsilName," & "(case when len(Refrence)>7 then SUBSTRING(cast(Refrence as nvarchar(max)),0,len(Refrence)-1) else Refrence end) as Idmoein" &
                ",MoeinName,Refrence,IdCenter1,CenterName1,IdCenter2,CenterName2,Bed,Bes,FollowUpDate,FollowUpId,ArticleDesc,SanadState,D_Date,SanadType,IdRelation,IdManualSanad,SubHeading,DayCounterSanad" _
              & ",Insert_type,StatusOnBalanceSheet,SanadDesc" _
               & " from ItemsanadDouble inner join ListsanadDouble on ItemsanadDouble.idlistsanad=ListsanadDouble.IdManualSanad where Active=1 " & whereiDSanadeDIT1
            Dim cmd As New SqlDataAdapter(CmdStr, ConectionBank)
            Dim dsLists As New DataSet
            cmd.Fill(dsLists, "list")
            Dim StateSanad As Integer = 0
            Dim StateTypeSanad As Integer = 0
            ' Every row carries the same header columns, so the first row is enough. With no rows
            ' the header controls keep their earlier text and StateSanad stays 0.
            If dsLists.Tables("list").Rows.Count > 0 Then
                StateSanad = dsLists.Tables("list").Rows(0).Item("SanadState")
                StateTypeSanad = dsLists.Tables("list").Rows(0).Item("SanadType")
                TxtDate.ThisText = dsLists.Tables("list").Rows(0).Item("D_Date")
                txt_SubHeading.Text = If(dsLists.Tables("list").Rows(0).Item("SubHeading") Is DBNull.Value, "", dsLists.Tables("list").Rows(0).Item("SubHeading"))
                Id.Text = dsLists.Tables("list").Rows(0).Item("IdManualSanad")
                TxtDayCounter.Text = dsLists.Tables("list").Rows(0).Item("DayCounterSanad")
                Txt_Desc.Text = If(dsLists.Tables("list").Rows(0).Item("SanadDesc") Is DBNull.Value, "", dsLists.Tables("list").Rows(0).Item("SanadDesc"))


            End If
            ' Checks the radio button for states 0, 1 and 2 and disables the other two, so the
            ' state is shown but cannot be changed here. Any other value leaves the buttons
            ' untouched.
            If StateSanad = 0 Then
                RdBtnPishNevis.Checked = True
                RdBtnMoaghat.Enabled = False
                RdBtnDaem.Enabled = False
                RdBtnPishNevis.Enabled = True
            ElseIf StateSanad = 1 Then
                RdBtnMoaghat.Checked = True
                RdBtnPishNevis.Enabled = False
                RdBtnDaem.Enabled = False
                RdBtnMoaghat.Enabled = True
            ElseIf StateSanad = 2 Then
                RdBtnDaem.Checked = True
                RdBtnPishNevis.Enabled = False
                RdBtnMoaghat.Enabled = False
                RdBtnDaem.Enabled = True
            End If
            Dim DV1 As New DataView
            DV1 = dsLists.Tables("list").DefaultView
            Dgv1.DataSource = DV1
            ' Must run after the grid is bound, because CalculateBedBes reads its values from the
            ' grid cells, not from the DataSet.
            CalculateBedBes()
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            ' On failure the grid keeps whatever it showed before, and the error is shown to the user.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "Frm_ShowSanad", "FillDgv1")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the Bed and Bes totals from the grid rows and shows Bes minus Bed as a positive
    ''' number. Its colour and the visible label tell which side is larger. Null cells count as 0.
    ''' </summary>
    Private Sub CalculateBedBes()
        Try
            TxtBed.Text = "0"
            TxtBes.Text = "0"
            For x As Integer = 0 To Dgv1.Rows.Count - 1
                ' With a String on the left, VB converts the text to a number and adds
                ' numerically, so the text box holds a running sum. This works only while the text
                ' has no thousands separators.
                TxtBed.Text += CDbl(If(Dgv1.Item("Cln_Bed", x).Value Is DBNull.Value, 0, Dgv1.Item("Cln_Bed", x).Value))
                TxtBes.Text += CDbl(If(Dgv1.Item("Cln_Bes", x).Value Is DBNull.Value, 0, Dgv1.Item("Cln_Bes", x).Value))
            Next
            ' Computed before either total is formatted with commas, so both texts are still plain
            ' numbers. For example, Bed 1500 and Bes 1000 give -500.
            TxtDifBedBes.Text = TxtBes.Text - TxtBed.Text
            If TxtBed.Text.Length > 3 Then
                Dim strReplace As String = ""
                strReplace = TxtBed.Text.Replace(",", "")
                TxtBed.Text = Format(Val(strReplace), "###,###,###")
            End If
            If TxtBes.Text.Length > 3 Then
                Dim strReplace As String = ""
                strReplace = TxtBes.Text.Replace(",", "")
                TxtBes.Text = Format(Val(strReplace), "###,###,###")
            End If

            ' A positive difference (Bes larger) is blue and shows LblDifBes. Zero is black with
            ' both labels hidden. A negative difference is red, shows LblDifBed and is negated, so
            ' -500 is shown as 500.
            If TxtDifBedBes.Text > 0 Then
                TxtDifBedBes.ForeColor = Color.Blue
                LblDifBes.Visible = True
                LblDifBed.Visible = False
            ElseIf TxtDifBedBes.Text = 0 Then
                TxtDifBedBes.ForeColor = Color.Black
                LblDifBes.Visible = False
                LblDifBed.Visible = False
            Else
                TxtDifBedBes.ForeColor = Color.Red
                TxtDifBedBes.Text = TxtDifBedBes.Text * -1
                LblDifBes.Visible = False
                LblDifBed.Visible = True
            End If
            ' Formatting runs after the negation, so the length check sees the positive value.
            ' 1234567 becomes 1,234,567. Values of three characters or fewer, including 0, stay as
            ' they are.
            If TxtDifBedBes.Text.Length > 3 Then
                Dim strReplace As String = ""
                strReplace = TxtDifBedBes.Text.Replace(",", "")
                TxtDifBedBes.Text = Format(Val(strReplace), "###,###,###")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txt_SubHeading_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub BtnCancle_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub TxtDate_TextChanging(sender As System.Object, e As String)
    End Sub

    Private Sub TxtDate_KeyDowned_1(sender As Object, e As KeyEventArgs)
    End Sub


    Private Sub TxtDate_KeyPress(sender As Object, e As KeyPressEventArgs)


    End Sub
    Private Sub Txt_Desc_KeyDown_1(sender As Object, e As KeyEventArgs)
    End Sub

    Private Sub Txt_Desc_KeyPress(sender As Object, e As KeyPressEventArgs)


    End Sub
    Private Sub BtnAutomaticSanad_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub RdBtnAutomatic_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RdBtnManual_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub IdSanad_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    Private Sub Frm_ShowSanad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TxtIdSanadEdit must already hold a whole number when the form loads. CLng here is
        ' outside any Try, so non-numeric text raises an error from Load.
        FillDgv1(CLng(TxtIdSanadEdit.Text))
        Dgv1.Columns("Cln_ArticleDesc").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dgv1.Columns("Cln_MoeinName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dgv1.Columns("Cln_TafsilName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub Dgv1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles Dgv1.RowPostPaint
        ' The header label is drawn at a fixed spot near the grid's right edge. Each row's number
        ' is placed from the grid width, 40 pixels in for fewer than 1000 rows and 55 pixels
        ' otherwise, leaving room for wider numbers.
        If Dgv1.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(Me.Dgv1.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", Me.Dgv1.DefaultCellStyle.Font, b, Me.Dgv1.Size.Width - 35, 6)
                e.Graphics.DrawString((e.RowIndex + 1).ToString(), Me.Dgv1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + Me.Dgv1.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As SolidBrush = New SolidBrush(Me.Dgv1.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", Me.Dgv1.DefaultCellStyle.Font, b, Me.Dgv1.Size.Width - 35, 6)
                e.Graphics.DrawString((e.RowIndex + 1).ToString(), Me.Dgv1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + Me.Dgv1.Size.Width - 55, e.RowBounds.Location.Y)
            End Using

        End If
    End Sub

    Private Sub BtnEditSanad_Click(sender As Object, e As EventArgs) Handles BtnEditSanad.Click
        Try
            ' hasNewFloatingCoding chooses which editing form is used. Both branches set the same
            ' options so the form opens on tab 1, filtered by document number alone.
            If hasNewFloatingCoding Then
                Using FrmNewAddSanad As New Frm_New_add_sanad
                    FrmNewAddSanad.TabControl1.SelectedIndex = 1
                    FrmNewAddSanad.IncomeFromShowSanad = True
                    FrmNewAddSanad.ChkNumbersanad.Checked = True
                    FrmNewAddSanad.ChkAzSanad.Enabled = True
                    FrmNewAddSanad.ChkTaSanad.Enabled = True
                    FrmNewAddSanad.ChkAzSanad.Checked = True
                    FrmNewAddSanad.ChkTaSanad.Checked = True
                    FrmNewAddSanad.TxtAzSanad.Enabled = True
                    FrmNewAddSanad.TxtTaSanad.Enabled = True
                    ' The From and To numbers are both set to this document's Id, so the range
                    ' holds exactly this one document.
                    FrmNewAddSanad.TxtAzSanad.Text = Id.Text
                    FrmNewAddSanad.TxtTaSanad.Text = Id.Text
                    FrmNewAddSanad.ChkTime.Checked = False

                    ' Calls the other form's show handler directly so that it has loaded the
                    ' document before it is displayed modally.
                    FrmNewAddSanad.BtnShow_Click(Nothing, Nothing)
                    FrmNewAddSanad.ShowDialog()

                End Using
            Else

                Using FrmAddSanad As New Frm_add_sanad
                    FrmAddSanad.IncomeFromShowSanad = True
                    FrmAddSanad.TabControl1.SelectedIndex = 1
                    FrmAddSanad.ChkNumbersanad.Checked = True
                    FrmAddSanad.ChkAzSanad.Enabled = True
                    FrmAddSanad.ChkTaSanad.Enabled = True
                    FrmAddSanad.ChkAzSanad.Checked = True
                    FrmAddSanad.ChkTaSanad.Checked = True
                    FrmAddSanad.TxtAzSanad.Enabled = True
                    FrmAddSanad.TxtTaSanad.Enabled = True
                    FrmAddSanad.TxtAzSanad.Text = Id.Text
                    FrmAddSanad.TxtTaSanad.Text = Id.Text
                    FrmAddSanad.ChkTime.Checked = False

                    FrmAddSanad.BtnShow_Click(Nothing, Nothing)
                    FrmAddSanad.ShowDialog()

                End Using
            End If


            ' Runs only after the modal dialog has closed, so any edits are reloaded from the
            ' database. It uses TxtIdSanadEdit, the same key as Load, and repeats Load's column
            ' sizing.
            FillDgv1(CLng(TxtIdSanadEdit.Text))
            Dgv1.Columns("Cln_ArticleDesc").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dgv1.Columns("Cln_MoeinName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dgv1.Columns("Cln_TafsilName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmMain", "BtnNewSanad_Activate")
        End Try
    End Sub

End Class
