Imports System.Data.SqlClient

Partial Public Class FrmPrimaryKala_TTAC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Access F274 (Role_Access: PrimaryKala_TTAC, Send, Response, Retry): an unset or blocked
    ''' access closes the form; otherwise characters 2 to 4 gate ارسال اطلاعات, به روز رسانی and
    ''' ارسال مجدد. Then the opening stock is shown.
    ''' </summary>
    Private Sub FrmPrimaryKala_TTAC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Access_Form = Get_Access_Form("F274")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
                If Access_Form.Substring(0, 1) = "0" Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
                Btnsave.Enabled = Access_Form.Length > 1 AndAlso Access_Form.Substring(1, 1) = "1"
                BtnResponse.Enabled = Access_Form.Length > 2 AndAlso Access_Form.Substring(2, 1) = "1"
                BtnRetry.Enabled = Access_Form.Length > 3 AndAlso Access_Form.Substring(3, 1) = "1"
            End If
            ShowKala()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FrmPrimaryKala_TTAC_Load")
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ShowKala()
    End Sub

    ''' <summary>
    ''' Loads the opening stock (Define_PrimaryKala with its goods and warehouse) into ds under the
    ''' grid's column names, only the goods in TxtIdKala when one is picked, and shows it through dv.
    ''' The TTAC columns (GTIN, IRC, event id, send state) stay empty: the layout of the TTAC
    ''' tables is not in the program.
    ''' </summary>
    Private Sub ShowKala()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Define_PrimaryKala.Id AS ID ,Define_PrimaryKala.IdKala ,Define_Kala.Nam AS Namekala ,Define_PrimaryKala.Count_Kol AS KolCount ,Define_PrimaryKala.Count_Joz AS JozCount " &
                    ",Define_Anbar.Nam AS Anbar ,Define_PrimaryKala.IdAnbar AS Idanbar ,Define_PrimaryKala.Batch AS LotNumber ,Define_PrimaryKala.ShamsiExp ,Define_PrimaryKala.MiladiExp AS XD " &
                    ",Define_Kala.DK ,Define_Kala.DK_Kol ,Define_Kala.DK_JOZ ,Define_PrimaryKala.D_date " &
                    "FROM Define_PrimaryKala INNER JOIN Define_Kala ON Define_Kala.Id = Define_PrimaryKala.IdKala INNER JOIN Define_Anbar ON Define_Anbar.ID = Define_PrimaryKala.IdAnbar " &
                    "WHERE (@IdKala = 0 OR Define_PrimaryKala.IdKala = @IdKala) ORDER BY Define_Kala.Nam", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", CLng(Val(TxtIdKala.Text)))
                Da.Fill(Dt)
            End Using
            ds = Dt
            dv = New DataView(ds)
            DGV.AutoGenerateColumns = False
            DGV.DataSource = dv
            FilterSendState()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "ShowKala")
        End Try
    End Sub

    ''' <summary>
    ''' The send-state options all start disabled; they are chosen only while the limit is ticked.
    ''' </summary>
    Private Sub ChkLimitSend_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLimitSend.CheckedChanged
        RdoNotSent.Enabled = ChkLimitSend.Checked
        RdoInprocess.Enabled = ChkLimitSend.Checked
        RdoOk.Enabled = ChkLimitSend.Checked
        RdoRad.Enabled = ChkLimitSend.Checked
        RdoFailed.Enabled = ChkLimitSend.Checked
        Rdocancellation.Enabled = ChkLimitSend.Checked
        FilterSendState()
    End Sub

    Private Sub RdoSendState_CheckedChanged(sender As Object, e As EventArgs) Handles RdoNotSent.CheckedChanged, RdoInprocess.CheckedChanged, RdoOk.CheckedChanged, RdoRad.CheckedChanged, RdoFailed.CheckedChanged, Rdocancellation.CheckedChanged
        FilterSendState()
    End Sub

    ''' <summary>
    ''' While the limit is ticked the grid shows only the rows whose send state (SuccessedM, the
    ''' column وضعیت ارسال) is the checked option's caption; otherwise every loaded row. A loaded
    ''' table without that column is left unfiltered.
    ''' </summary>
    Private Sub FilterSendState()
        Try
            If Not ds.Columns.Contains("SuccessedM") Then Exit Sub
            Dim Filter As String = ""
            If ChkLimitSend.Checked Then
                For Each Rdo As RadioButton In {RdoNotSent, RdoInprocess, RdoOk, RdoRad, RdoFailed, Rdocancellation}
                    If Rdo.Checked Then Filter = "SuccessedM = '" & Rdo.Text.Trim.Replace("'", "''") & "'"
                Next
            End If
            dv.RowFilter = Filter
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FilterSendState")
        End Try
    End Sub
End Class
