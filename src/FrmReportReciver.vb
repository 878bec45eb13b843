''' <summary>
''' Builds a SQL report of ListFactorSell activity grouped by Define_Reciver, Define_Driver or
''' Define_Car, reached through ExitFactor and ListExitFactor, and hands the finished text to
''' FrmPrint. Loading checks access, fills the Define_Kala grid and resets the four date pickers.
''' After that, each check box switches one filter group on, and the Ostan, City and Part combos
''' load in cascade. The carrier and exit text boxes open modal list dialogs and read the result
''' back from the shared AllSelectKala array or Tmp_Namkala, keeping names for display and
''' comma-separated ids for the query. BtnReport_Click validates every enabled filter, turns each
''' into a WHERE fragment and splices them into one of four query shapes chosen by the radio
''' buttons, whose handlers also lock the carrier check boxes to the chosen layout.
''' </summary>
Public Class FrmReportReciver

#Region "مدیریت فرم"
    ''' <summary>
    ''' Gates the form on its access string, loads the Define_Kala grid, sets all four date pickers
    ''' to PublicFunction.GetDate(0) and ticks every row for the report.
    ''' </summary>
    Private Sub FrmReportReciver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Access_Form = PublicFunction.Get_Access_Form("F208")
        ' A value of "-1" bypasses both checks below and lets the form open.
        If Access_Form <> "-1" Then
            ' Empty or Nothing blocks the form; Exit Sub stops the rest of the load after Close.
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf CDbl(Access_Form.Substring(0, 1)) = False Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If
        ' Must run before ChkAll is set below, since that handler ticks Cln_Select only on rows
        ' already in the grid.
        Call GetKala()
        ' Both the exit-date (E) and ListFactorSell-date (F) ranges start at GetDate(0); the
        ' pickers stay disabled until ChkTimeE or ChkTimeF is ticked.
        FarsiDate1E.ThisText = PublicFunction.GetDate(0)
        FarsiDate2E.ThisText = PublicFunction.GetDate(0)
        FarsiDate1F.ThisText = PublicFunction.GetDate(0)
        FarsiDate2F.ThisText = PublicFunction.GetDate(0)
        ' Raises ChkAll_CheckedChanged, which ticks Cln_Select on every row, so by default
        ' BtnReport_Click sees all rows ticked and leaves KalaSelect empty.
        ChkAll.Checked = True
    End Sub

    ''' <summary>
    ''' Loads every Define_Kala row with a GroupKala label of the form "NamOne-NamTwo" and binds it
    ''' to DGV, ordered by NamOne, NamTwo, then Nam. The second join also requires
    ''' Define_TwoGroup.IdOne to equal the row's first group, so a row whose two group ids do not
    ''' belong together is left out. On any failure the error goes to GetError and the form closes.
    ''' </summary>
    Private Sub GetKala()
        Try
            Dim TBL As New DataTable
            Dim DtpCom As New SqlClient.SqlDataAdapter("SELECT Define_OneGroup.NamOne +'-'+ Define_TwoGroup.NamTwo As GroupKala,Define_Kala.Nam,Define_Kala.Activ,Define_Kala.Id FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne  Order by NamOne ,NamTwo ,Nam", PublicFunction.DataSource)
            DtpCom.Fill(TBL)
            ' Binding replaces the grid contents; Cln_Id, Cln_Nam, Cln_Active and Cln_Select are
            ' read by name elsewhere in this form, so those column names must keep existing in
            ' DGV.
            DGV.DataSource = TBL
            DtpCom.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmReportReciver", "GetKala")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Paints the row number beside each row near the right edge, plus the header caption at a
    ''' fixed y of 6, and greys rows whose Cln_Active cell is set.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' With fewer than 1000 rows the number starts 40 pixels left of the grid's right edge;
        ' from 1000 rows on it starts 55 pixels left so four-digit numbers fit. Row index 0 is
        ' drawn as 1.
        If DGV.RowCount < 1000 Then
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
        ' Cln_Active is read as a Boolean; a True value paints the whole row Gray.
        If DGV.Item("Cln_Active", e.RowIndex).Value Then
            DGV.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Gray
        End If
    End Sub
#End Region

#Region "کشوری"
    ''' <summary>
    ''' Turns the Ostan/City/Part location filter on or off. Ticking it loads Define_Ostan into
    ''' CmbOstan and lets the user go on to ChkCity. Unticking it disables and unbinds all three
    ''' combos and clears ChkCity and ChkP, so no stale City or Part filter reaches BtnReport_Click.
    ''' </summary>
    Private Sub ChkPart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPart.CheckedChanged
        If ChkPart.Checked Then
            CmbOstan.Enabled = True
            Call Get_Ostan()
            CmbOstan.Focus()
            ChkCity.Enabled = True
        Else
            CmbOstan.Enabled = False
            CmbCity.Enabled = False
            CmbPart.Enabled = False
            CmbOstan.DataSource = Nothing
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
            ' Unticking these raises their own CheckedChanged handlers, which also unbind the
            ' lower combos. The Enabled lines after them keep both boxes off until ChkPart is
            ' ticked again.
            ChkCity.Checked = False
            ChkP.Checked = False
            ChkCity.Enabled = False
            ChkP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Binds Define_Ostan with NamO shown and Code as the value; that Code is what BtnReport_Click
    ''' compares with Define_People.IdOstan.
    ''' </summary>
    Private Sub Get_Ostan()
        Try
            Dim TBL As New DataTable
            Dim DtpCom As New SqlClient.SqlDataAdapter("SELECT Code,NamO FROM Define_Ostan", PublicFunction.DataSource)
            DtpCom.Fill(TBL)
            ' Binding a new DataSource normally selects the first row and raises
            ' CmbOstan_SelectedIndexChanged, which may in turn reload CmbCity.
            CmbOstan.DataSource = TBL
            CmbOstan.DisplayMember = "NamO"
            CmbOstan.ValueMember = "Code"
            DtpCom.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmReportReciver", "Get_Ostan")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the Define_City rows whose IdOstan equals Id, showing NamCi and using Code as the
    ''' value that BtnReport_Click compares with Define_People.IdCity. An Id of 0, passed when no
    ''' Ostan is selected, only matches rows whose IdOstan is 0.
    ''' </summary>
    Private Sub Get_City(ByVal Id As Long)
        Try
            Dim TBL As New DataTable
            ' Id is a Long, so only a number can be concatenated into the WHERE text.
            Dim DtpCom As New SqlClient.SqlDataAdapter("SELECT Code,NamCi FROM Define_City WHERE IdOstan=" & Id, PublicFunction.DataSource)
            DtpCom.Fill(TBL)
            CmbCity.DataSource = TBL
            CmbCity.DisplayMember = "NamCi"
            CmbCity.ValueMember = "Code"
            DtpCom.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmReportReciver", "Get_City")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds Define_Part rows matching both IdOstan and IdCity, showing NamP and using Code as the
    ''' value for the Define_People.IdPart filter. As with Get_City, 0 is passed for a missing
    ''' selection.
    ''' </summary>
    Private Sub Get_Part(ByVal IdOstan As Long, ByVal IdCity As Long)
        Try
            Dim TBL As New DataTable
            Dim DtpCom As New SqlClient.SqlDataAdapter("SELECT Code,NamP FROM Define_Part WHERE IdOstan=" & IdOstan & " AND IdCity=" & IdCity, PublicFunction.DataSource)
            DtpCom.Fill(TBL)
            CmbPart.DataSource = TBL
            CmbPart.DisplayMember = "NamP"
            CmbPart.ValueMember = "Code"
            DtpCom.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmReportReciver", "Get_Part")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A new Ostan invalidates both lower levels, so City and Part are unbound first. City is
    ''' reloaded only while ChkCity is ticked, and Part waits for CmbCity to change or ChkP to be
    ''' ticked. Exceptions here are caught and dropped without a message.
    ''' </summary>
    Private Sub CmbOstan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOstan.SelectedIndexChanged
        Try
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
            ' Nothing is replaced by 0 so the conversion to the Long parameter has a number to
            ' work with when no Ostan is selected.
            If ChkCity.Checked Then Call Get_City(If(CmbOstan.SelectedValue Is Nothing, 0, CmbOstan.SelectedValue))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same cascade one level down: a new City unbinds Part and, while ChkP is ticked, reloads it
    ''' for the current Ostan and City pair.
    ''' </summary>
    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCity.SelectedIndexChanged
        Try
            CmbPart.DataSource = Nothing
            If ChkP.Checked Then Call Get_Part(If(CmbOstan.SelectedValue Is Nothing, 0, CmbOstan.SelectedValue), If(CmbCity.SelectedValue Is Nothing, 0, CmbCity.SelectedValue))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any key opens the drop-down list so typing browses it. Enter moves on to CmbCity, and the
    ''' next two handlers continue the chain through CmbPart to BtnReport.
    ''' </summary>
    Private Sub CmbOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOstan.KeyDown
        If Not CmbOstan.DroppedDown Then CmbOstan.DroppedDown = True
        If e.KeyCode = Keys.Enter Then CmbCity.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves on to CmbPart.
    ''' </summary>
    Private Sub CmbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCity.KeyDown
        If Not CmbCity.DroppedDown Then CmbCity.DroppedDown = True
        If e.KeyCode = Keys.Enter Then CmbPart.Focus()
    End Sub

    ''' <summary>
    ''' Enter jumps to BtnReport, ending the keyboard chain.
    ''' </summary>
    Private Sub CmbPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPart.KeyDown
        If Not CmbPart.DroppedDown Then CmbPart.DroppedDown = True
        If e.KeyCode = Keys.Enter Then BtnReport.Focus()
    End Sub
#End Region

#Region "زمان"

    ''' <summary>
    ''' Master switch for the ExitFactor.D_date range. Ticking it enables both bound boxes, resets
    ''' both pickers to GetDate(0) and ticks ChkAzDateE and ChkTaDateE. Each of those raises its own
    ''' handler, which resets and focuses its picker, so FarsiDate2E is focused last before the
    ''' final Focus call moves focus back to FarsiDate1E.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTimeE.CheckedChanged
        If ChkTimeE.Checked Then
            ChkAzDateE.Enabled = True
            ChkTaDateE.Enabled = True
            FarsiDate1E.Enabled = True
            FarsiDate1E.ThisText = PublicFunction.GetDate(0)
            FarsiDate2E.Enabled = True
            FarsiDate2E.ThisText = PublicFunction.GetDate(0)
            ChkAzDateE.Checked = True
            ChkTaDateE.Checked = True
            FarsiDate1E.Focus()
        Else
            ' Unticking disables and resets everything. BtnReport_Click builds SqlDate only while
            ' ChkTimeE is ticked, so no leftover bound is used.
            ChkAzDateE.Enabled = False
            ChkTaDateE.Enabled = False
            FarsiDate1E.Enabled = False
            FarsiDate1E.ThisText = PublicFunction.GetDate(0)
            FarsiDate2E.Enabled = False
            FarsiDate2E.ThisText = PublicFunction.GetDate(0)
            ChkAzDateE.Checked = False
            ChkTaDateE.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Lower bound (&gt;=) of the ExitFactor.D_date range. The picker is reset to GetDate(0) on
    ''' both ticking and unticking, so a re-enabled bound starts from that value.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDateE.CheckedChanged
        If ChkAzDateE.Checked Then
            FarsiDate1E.ThisText = PublicFunction.GetDate(0)
            FarsiDate1E.Enabled = True
            FarsiDate1E.Focus()
        Else
            FarsiDate1E.Enabled = False
            FarsiDate1E.ThisText = PublicFunction.GetDate(0)
        End If
    End Sub

    ''' <summary>
    ''' Upper bound (&lt;=) of the same range, handled the same way as the lower bound.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDateE.CheckedChanged
        If ChkTaDateE.Checked Then
            FarsiDate2E.ThisText = PublicFunction.GetDate(0)
            FarsiDate2E.Enabled = True
            FarsiDate2E.Focus()
        Else
            FarsiDate2E.Enabled = False
            FarsiDate2E.ThisText = PublicFunction.GetDate(0)
        End If
    End Sub
#End Region

#Region "زمان فاکتور"

    ''' <summary>
    ''' Same pattern as ChkTimeE_CheckedChanged, but for the ListFactorSell.D_date range that
    ''' BtnReport_Click turns into SqlDate2. Only the E bounds are passed on to FrmPrint, not these.
    ''' </summary>
    Private Sub ChkTimeF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTimeF.CheckedChanged
        If ChkTimeF.Checked Then
            ChkAzDateF.Enabled = True
            ChkTaDateF.Enabled = True
            FarsiDate1F.Enabled = True
            FarsiDate1F.ThisText = PublicFunction.GetDate(0)
            FarsiDate2F.Enabled = True
            FarsiDate2F.ThisText = PublicFunction.GetDate(0)
            ChkAzDateF.Checked = True
            ChkTaDateF.Checked = True
            FarsiDate1F.Focus()
        Else
            ChkAzDateF.Enabled = False
            ChkTaDateF.Enabled = False
            FarsiDate1F.Enabled = False
            FarsiDate1F.ThisText = PublicFunction.GetDate(0)
            FarsiDate2F.Enabled = False
            FarsiDate2F.ThisText = PublicFunction.GetDate(0)
            ChkAzDateF.Checked = False
            ChkTaDateF.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Lower bound (&gt;=) of the ListFactorSell.D_date range.
    ''' </summary>
    Private Sub ChkAzDateF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDateF.CheckedChanged
        If ChkAzDateF.Checked Then
            FarsiDate1F.ThisText = PublicFunction.GetDate(0)
            FarsiDate1F.Enabled = True
            FarsiDate1F.Focus()
        Else
            FarsiDate1F.Enabled = False
            FarsiDate1F.ThisText = PublicFunction.GetDate(0)
        End If
    End Sub

    ''' <summary>
    ''' Upper bound (&lt;=) of the ListFactorSell.D_date range.
    ''' </summary>
    Private Sub ChkTaDateF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDateF.CheckedChanged
        If ChkTaDateF.Checked Then
            FarsiDate2F.ThisText = PublicFunction.GetDate(0)
            FarsiDate2F.Enabled = True
            FarsiDate2F.Focus()
        Else
            FarsiDate2F.Enabled = False
            FarsiDate2F.ThisText = PublicFunction.GetDate(0)
        End If
    End Sub

#End Region

#Region "Reciver"

    ''' <summary>
    ''' ChkReciver, ChkDriver and ChkCar are kept mutually exclusive: ticking one unticks the other
    ''' two, whose handlers clear their name and id boxes. BtnReport_Click relies on this, because
    ''' its grouped query takes the first ticked box in the order Reciver, Driver, Car.
    ''' </summary>
    Private Sub ChkReciver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkReciver.CheckedChanged
        If ChkReciver.Checked Then
            ChkCar.Checked = False
            ChkDriver.Checked = False
            TxtReciver.Enabled = True
            TxtReciver.Focus()
        Else
            ' TxtIdRecevier holds the comma-separated id list that BtnReport_Click places inside
            ' IN (...), so it is cleared together with the visible names.
            TxtReciver.Enabled = False
            TxtReciver.Text = ""
            TxtIdRecevier.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter goes straight to BtnReport; KeyPress below exits early on the same key so it does not
    ''' open the picker.
    ''' </summary>
    Private Sub TxtReciver_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtReciver.KeyDown
        If e.KeyCode = Keys.Enter Then BtnReport.Focus()
    End Sub

    ''' <summary>
    ''' Any key but Enter opens Reciver_List seeded with the typed character as search text, and the
    ''' key itself is swallowed. After the dialog closes, both boxes are rebuilt from the shared
    ''' AllSelectKala array. For two picks with IdKala 4 and 9 and names A and B, the loop yields
    ''' "4,9," and "A,B,", and the trailing comma is removed to give "4,9" and "A,B".
    ''' </summary>
    Private Sub TxtReciver_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReciver.KeyPress
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Frm_Reciver_List As New Reciver_List
        Frm_Reciver_List.ChkAll.Visible = True
        ' Makes the dialog's ChkAll box and Cln_Select column visible, as the other multi-pick
        ' callers in this form also do.
        Frm_Reciver_List.DGV.Columns("Cln_Select").Visible = True
        Frm_Reciver_List.TxtSearch.Text = e.KeyChar
        Frm_Reciver_List.ShowDialog()
        Frm_Reciver_List.Dispose()
        ' Handled keeps the typed character out of TxtReciver, whose text is set only from the
        ' selection below.
        e.Handled = True
        TxtIdRecevier.Text = ""
        TxtReciver.Text = ""
        TxtReciver.Focus()
        ' AllSelectKala must be an array, possibly empty, at this point, since Length is read
        ' without a Nothing check. An empty array leaves both boxes blank, which BtnReport_Click
        ' rejects while ChkReciver is ticked.
        If AllSelectKala.Length > 0 Then
            For C = 0 To AllSelectKala.Length - 1
                TxtIdRecevier.Text &= AllSelectKala(C).IdKala & ","
                TxtReciver.Text &= AllSelectKala(C).Namekala & ","
            Next
            ' This branch runs only with at least one pick, so each string ends in one trailing
            ' comma to drop.
            TxtIdRecevier.Text = TxtIdRecevier.Text.Remove(TxtIdRecevier.TextLength - 1, 1)
            TxtReciver.Text = TxtReciver.Text.Remove(TxtReciver.TextLength - 1, 1)
        Else
            TxtIdRecevier.Text = ""
            TxtReciver.Text = ""
        End If
    End Sub
#End Region

#Region "Driver"
    ''' <summary>
    ''' Driver counterpart of ChkReciver_CheckedChanged: ticking unticks ChkCar and ChkReciver and
    ''' enables TxtDriver. Unticking clears both the names and the TxtIdDriver id list.
    ''' </summary>
    Private Sub ChkDriver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDriver.CheckedChanged
        If ChkDriver.Checked Then
            ChkCar.Checked = False
            ChkReciver.Checked = False
            TxtDriver.Enabled = True
            TxtDriver.Focus()
        Else
            TxtDriver.Enabled = False
            TxtDriver.Text = ""
            TxtIdDriver.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to BtnReport without opening the picker.
    ''' </summary>
    Private Sub TxtDriver_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDriver.KeyDown
        If e.KeyCode = Keys.Enter Then BtnReport.Focus()
    End Sub

    ''' <summary>
    ''' Opens Driver_List the same way TxtReciver_KeyPress opens its list, then rebuilds TxtIdDriver
    ''' and TxtDriver from AllSelectKala and trims the trailing comma. The ids end up inside
    ''' Define_Driver.Id IN (...) in the report query.
    ''' </summary>
    Private Sub TxtDriver_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDriver.KeyPress
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Driver As New Driver_List
        Driver.TxtSearch.Text = e.KeyChar
        Driver.ChkAll.Visible = True
        Driver.DGV.Columns("Cln_Select").Visible = True
        Driver.ShowDialog()
        Driver.Dispose()
        e.Handled = True
        TxtDriver.Text = ""
        TxtIdDriver.Text = ""
        TxtDriver.Focus()
        ' An empty selection leaves both boxes blank, which fails the ChkDriver check in
        ' BtnReport_Click.
        If AllSelectKala.Length > 0 Then
            For C = 0 To AllSelectKala.Length - 1
                TxtIdDriver.Text &= AllSelectKala(C).IdKala & ","
                TxtDriver.Text &= AllSelectKala(C).Namekala & ","
            Next
            TxtIdDriver.Text = TxtIdDriver.Text.Remove(TxtIdDriver.TextLength - 1, 1)
            TxtDriver.Text = TxtDriver.Text.Remove(TxtDriver.TextLength - 1, 1)
        Else
            TxtIdDriver.Text = ""
            TxtDriver.Text = ""
        End If
    End Sub
#End Region

#Region "Car"

    ''' <summary>
    ''' Car counterpart of the two handlers above. Its ids feed Define_Car.Id IN (...), and in the
    ''' grouped report Define_Car.Plak fills the Tell column.
    ''' </summary>
    Private Sub ChkCar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCar.CheckedChanged
        If ChkCar.Checked Then
            TxtCar.Enabled = True
            ChkReciver.Checked = False
            ChkDriver.Checked = False
            TxtCar.Focus()
        Else
            TxtCar.Enabled = False
            TxtCar.Text = ""
            TxtIdCar.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to BtnReport without opening the picker.
    ''' </summary>
    Private Sub TxtCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCar.KeyDown
        If e.KeyCode = Keys.Enter Then BtnReport.Focus()
    End Sub

    ''' <summary>
    ''' Same dialog and rebuild sequence as TxtReciver_KeyPress, using Car_List and the TxtIdCar and
    ''' TxtCar boxes.
    ''' </summary>
    Private Sub TxtCar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCar.KeyPress
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Car As New Car_List
        Car.TxtSearch.Text = e.KeyChar
        Car.ChkAll.Visible = True
        Car.DGV.Columns("Cln_Select").Visible = True
        Car.ShowDialog()
        Car.Dispose()
        e.Handled = True
        TxtIdCar.Text = ""
        TxtCar.Text = ""
        TxtCar.Focus()
        If AllSelectKala.Length > 0 Then
            For C = 0 To AllSelectKala.Length - 1
                TxtIdCar.Text &= AllSelectKala(C).IdKala & ","
                TxtCar.Text &= AllSelectKala(C).Namekala & ","
            Next
            TxtIdCar.Text = TxtIdCar.Text.Remove(TxtIdCar.TextLength - 1, 1)
            TxtCar.Text = TxtCar.Text.Remove(TxtCar.TextLength - 1, 1)
        Else
            TxtIdCar.Text = ""
            TxtCar.Text = ""
        End If
    End Sub

#End Region

#Region "Exit"

    ''' <summary>
    ''' Enables TxtExit for a single ExitFactor.Id filter; unticking clears it so SqlExit stays
    ''' empty.
    ''' </summary>
    Private Sub ChkExit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExit.CheckedChanged
        If ChkExit.Checked Then
            TxtExit.Enabled = True
            TxtExit.Focus()
        Else
            TxtExit.Text = ""
            TxtExit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to BtnReport.
    ''' </summary>
    Private Sub TxtExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtExit.KeyDown
        If e.KeyCode = Keys.Enter Then BtnReport.Focus()
    End Sub

    ''' <summary>
    ''' Picks one ExitFactor through Exit_List. Every key except Enter opens the dialog with that
    ''' character as search text, and afterwards TxtExit takes Tmp_Namkala when it is non-empty. The
    ''' value becomes the right-hand side of "ExitFactor.Id=" in BtnReport_Click, so it has to be a
    ''' bare number.
    ''' </summary>
    Private Sub TxtExit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtExit.KeyPress
        ' Characters that are not digits are marked handled here; the two checks that follow hand
        ' Backspace and Tab back to the box.
        If (Not Char.IsNumber(e.KeyChar)) Then e.Handled = True
        'چون بک اسپیس ای اس سی در استرینگ ما هم هست و به طور پیش فرض در این شرایط هندل میشود پس حتما این شرط را اضافه کنید
        If (e.KeyChar.ToString() = ChrW(Keys.Back).ToString()) Then e.Handled = False
        'اگزاین کد نباشد ما عدد نوشته شده در تکست باکس را پاک میکنیم و یا حذف هندل نمیشود
        If (e.KeyChar.ToString() = ChrW(Keys.Tab).ToString()) Then e.Handled = False
        ' Enter stops here so it does not reopen the dialog.
        If e.KeyChar = ChrW(13) Then Exit Sub
        Dim Drp As New Exit_List
        Drp.TxtSearch.Text = e.KeyChar
        Drp.ShowDialog()
        Drp.Dispose()
        ' Handled is set after the dialog, so the box is filled only from Tmp_Namkala.
        e.Handled = True
        TxtExit.Focus()
        ' An empty Tmp_Namkala keeps whatever TxtExit already held.
        If Tmp_Namkala <> "" Then TxtExit.Text = Tmp_Namkala
    End Sub

    ''' <summary>
    ''' Wipes TxtExit whenever CheckDigit rejects its text, so whatever reaches SqlExit has passed
    ''' that check.
    ''' </summary>
    Private Sub TxtExit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExit.TextChanged
        If Not CheckDigit(TxtExit.Text) Then
            TxtExit.Text = ""
        Else
        End If
    End Sub

#End Region

#Region "انتخاب همه"

    ''' <summary>
    ''' Ticks or unticks Cln_Select on every grid row to match ChkAll. With all rows ticked,
    ''' BtnReport_Click drops the IdKala filter completely instead of listing every id.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked Then
            For Each Rw As DataGridViewRow In DGV.Rows
                Rw.Cells("Cln_Select").Value = True
            Next
        Else
            For Each Rw As DataGridViewRow In DGV.Rows
                Rw.Cells("Cln_Select").Value = False
            Next
        End If
    End Sub

#End Region

#Region "استان"

    ''' <summary>
    ''' Second level of the location filter. Ticking it enables CmbCity and ChkP and loads
    ''' Define_City for the current Ostan only while CmbCity is unbound, so an existing binding
    ''' stays. Unticking it also unticks ChkP and unbinds both lower combos.
    ''' </summary>
    Private Sub ChkCity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCity.CheckedChanged
        If ChkCity.Checked Then
            CmbCity.Enabled = True
            ChkP.Enabled = True
            If CmbCity.DataSource Is Nothing Then Call Get_City(If(CmbOstan.SelectedValue Is Nothing, 0, CmbOstan.SelectedValue))
        Else
            CmbCity.Enabled = False
            ChkP.Checked = False
            ChkP.Enabled = False
            CmbCity.DataSource = Nothing
            CmbPart.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Third level: enables CmbPart and loads Define_Part for the current Ostan and City pair if it
    ''' is not bound yet; unticking disables and unbinds it.
    ''' </summary>
    Private Sub ChkP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkP.CheckedChanged
        If ChkP.Checked Then
            CmbPart.Enabled = True
            If CmbPart.DataSource Is Nothing Then Call Get_Part(If(CmbOstan.SelectedValue Is Nothing, 0, CmbOstan.SelectedValue), If(CmbCity.SelectedValue Is Nothing, 0, CmbCity.SelectedValue))
        Else
            CmbPart.Enabled = False
            CmbPart.DataSource = Nothing
        End If
    End Sub

#End Region

#Region "انتخاب کالا"
    ''' <summary>
    ''' Locates one row. It opens Kala_List with BtnNewKala disabled, and if Tmp_Namkala comes back
    ''' non-empty it selects the Cln_Nam cell of the first row whose Cln_Id equals the shared
    ''' IdKala. Nothing happens on an empty grid.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        If DGV.RowCount <= 0 Then Exit Sub
        Dim KalaFrm As New Kala_List
        KalaFrm.BtnNewKala.Enabled = False
        KalaFrm.ShowDialog()
        KalaFrm.Dispose()
        ' With an empty Tmp_Namkala the grid is left as it was.
        If Tmp_Namkala <> "" Then
            If DGV.RowCount > 0 Then
                ' Linear scan; Exit Sub stops at the first match, so duplicated ids select only
                ' the first such row.
                For C = 0 To DGV.RowCount - 1
                    If DGV.Item("Cln_Id", C).Value = IdKala Then
                        DGV.Item("Cln_Nam", C).Selected = True
                        Exit Sub
                    End If
                Next
                ' Reached only when no row matches: the first Cln_Nam cell is selected and then
                ' deselected again.
                DGV.Item("Cln_Nam", 0).Selected = True
                DGV.Item("Cln_Nam", 0).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds ticks from a multi-pick Kala_List: every grid row whose Cln_Id matches an IdKala in
    ''' AllSelectKala gets Cln_Select set, while rows already ticked stay ticked. For a grid of 50
    ''' rows and 3 picks, the nested loop makes 150 comparisons.
    ''' </summary>
    Private Sub BtnSerchSelectKala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSerchSelectKala.Click
        Using KalaFrm As New Kala_List
            KalaFrm.ChkAll.Visible = True
            KalaFrm.DGV.Columns("Cln_select").Visible = True
            KalaFrm.ShowDialog()
            KalaFrm.Dispose()
            KalaFrm.Dispose()
            Try
                If AllSelectKala.Length > 0 Then
                    For C = 0 To DGV.RowCount - 1
                        For C1 = 0 To AllSelectKala.Length - 1
                            If AllSelectKala(C1).IdKala = DGV.Item("Cln_Id", C).Value Then
                                DGV.Item("Cln_Select", C).Value = True
                            End If
                        Next
                    Next
                    ' AllSelectKala is emptied after use, and also in the Catch, so later readers
                    ' of it in this form see no picks left over from this dialog.
                    Array.Resize(AllSelectKala, 0)
                End If
                ' DGV.Focus runs only when no exception occurs.
                DGV.Focus()
            Catch ex As Exception
                Array.Resize(AllSelectKala, 0)
            End Try
        End Using
    End Sub
#End Region

#Region "گزارش"
    ''' <summary>
    ''' Validates the filters, turns each into a SQL fragment, assembles the query for the chosen
    ''' layout and opens FrmPrint with it. Every failed check shows a message and exits before any
    ''' SQL is built. Any exception re-enables the form and is passed to GetError.
    ''' </summary>
    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        Try
            If Not (DGV.RowCount > 0) Then
                MessageBox.Show("کالایی وجود ندارد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            '-----------------------------
            If ChkTimeE.Checked Then
                ' With the range switched on, at least one bound must be ticked, otherwise there
                ' is nothing to filter by.
                If Not ChkAzDateE.Checked And Not ChkTaDateE.Checked Then
                    MessageBox.Show("محدوده تاریخ خروجی مشخص نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If ChkAzDateE.Checked Then If String.IsNullOrEmpty(FarsiDate1E.ThisText) Then MessageBox.Show("تاریخ خروجی را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                If ChkTaDateE.Checked Then If String.IsNullOrEmpty(FarsiDate2E.ThisText) Then MessageBox.Show("تاریخ خرجی را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                ' Bounds are compared as strings, so the order is only right when both pickers
                ' produce text of the same fixed-width layout with the largest unit first. A lower
                ' bound after the upper bound is rejected.
                If ChkAzDateE.Checked And ChkTaDateE.Checked Then If FarsiDate1E.ThisText > FarsiDate2E.ThisText Then MessageBox.Show("محدوده زمانی خروجی اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            End If
            '-----------------------------
            If ChkTimeF.Checked Then
                If Not ChkAzDateF.Checked And Not ChkTaDateF.Checked Then
                    MessageBox.Show("محدوده تاریخ فاکتور مشخص نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If ChkAzDateF.Checked Then If String.IsNullOrEmpty(FarsiDate1F.ThisText) Then MessageBox.Show("تاریخ فاکتور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                If ChkTaDateF.Checked Then If String.IsNullOrEmpty(FarsiDate2F.ThisText) Then MessageBox.Show("تاریخ فاکتور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                ' Same three checks for the ListFactorSell.D_date range.
                If ChkAzDateF.Checked And ChkTaDateF.Checked Then If FarsiDate1F.ThisText > FarsiDate2F.ThisText Then MessageBox.Show("محدوده زمانی فاکتور اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            End If
            '-----------------------------

            If ChkPart.Checked Then
                ' Each ticked location level must show a choice; focus returns to the combo that
                ' failed.
                If String.IsNullOrEmpty(CmbOstan.Text) Then MessageBox.Show("هیچ استانی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : CmbOstan.Focus() : Exit Sub
                If ChkCity.Checked Then If String.IsNullOrEmpty(CmbCity.Text) Then MessageBox.Show("هیچ شهری انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : CmbCity.Focus() : Exit Sub
                If ChkP.Checked Then If String.IsNullOrEmpty(CmbPart.Text) Then MessageBox.Show("هیچ مسیری انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : CmbPart.Focus() : Exit Sub
            End If
            ' The ticked carrier needs both the visible names and the id list, because only the
            ' ids go into the SQL.
            If ChkCar.Checked Then If String.IsNullOrEmpty(TxtCar.Text) Or String.IsNullOrEmpty(TxtIdCar.Text) Then MessageBox.Show("وسیله حمل را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : TxtCar.Focus() : Exit Sub
            If ChkReciver.Checked Then If String.IsNullOrEmpty(TxtReciver.Text) Or String.IsNullOrEmpty(TxtIdRecevier.Text) Then MessageBox.Show("مامور توزیع را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : TxtReciver.Focus() : Exit Sub
            If ChkDriver.Checked Then If String.IsNullOrEmpty(TxtDriver.Text) Or String.IsNullOrEmpty(TxtIdDriver.Text) Then MessageBox.Show("راننده را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : TxtDriver.Focus() : Exit Sub
            ' TxtExit must hold a value, since it is appended unquoted after "ExitFactor.Id=".
            If ChkExit.Checked Then If String.IsNullOrEmpty(TxtExit.Text) Then MessageBox.Show("هیچ خروجی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : TxtExit.Focus() : Exit Sub

            ' At least one carrier must be ticked; the CheckedChanged handlers already keep no
            ' more than one ticked.
            If Not ChkReciver.Checked And Not ChkCar.Checked And Not ChkDriver.Checked Then MessageBox.Show("مامور توزیع یا راننده و یا وسیله حمل را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
            'Kala
            Dim KalaSelect As String = ""
            ' TedadSelect counts the ticked rows while KalaSelect collects their Cln_Id values,
            ' each followed by a comma.
            Dim TedadSelect As Integer = 0
            For Each RwK As DataGridViewRow In DGV.Rows
                ' A Nothing cell value does not equal True, so such a row counts as unticked.
                If RwK.Cells("Cln_Select").Value = True Then
                    KalaSelect &= RwK.Cells("Cln_Id").Value & ","
                    TedadSelect += 1
                End If
            Next
            If TedadSelect = 0 Then
                MessageBox.Show("کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' When every row is ticked the IdKala filter is dropped entirely; otherwise the
                ' trailing comma is removed. Example: 5 rows with Cln_Id 3 and 7 ticked gives "
                ' And IdKala in (3,7)".
                If DGV.RowCount = TedadSelect Then
                    KalaSelect = ""
                Else
                    KalaSelect = " And IdKala in (" & KalaSelect.Remove(KalaSelect.Length - 1, 1) & ")"
                End If
            End If
            '----------------------------
            Dim AllCity As String = " "
            ' AllCity filters on the Define_People row joined through ListFactorSell.IdName and
            ' grows one level at a time: the Ostan clause replaces the initial space, then City
            ' and Part are appended. With ChkPart off it stays " ", which adds nothing to the
            ' WHERE clause.
            If ChkPart.Checked Then
                If CmbOstan.Text <> "" Then AllCity = " And Define_People.IdOstan = " & CmbOstan.SelectedValue
                If ChkCity.Checked And CmbCity.Text <> "" Then AllCity = AllCity + " And Define_People.IdCity = " & CmbCity.SelectedValue
                If ChkP.Checked And CmbPart.Text <> "" Then AllCity = AllCity + " And Define_People.IdPart = " & CmbPart.SelectedValue
            End If
            '----------------------------
            Dim SqlDate As String = ""
            ' SqlDate limits ExitFactor.D_date and SqlDate2 limits ListFactorSell.D_date. Each
            ' bound is inclusive, an absent bound leaves that side open, and SqlText doubles
            ' single quotes so the text stays inside its N'...' literal.
            If ChkTimeE.Checked Then
                If ChkAzDateE.Checked And ChkTaDateE.Checked Then
                    SqlDate = " AND ( ExitFactor.D_date >=N'" & SqlText(FarsiDate1E.ThisText) & "' AND ExitFactor.D_date <=N'" & SqlText(FarsiDate2E.ThisText) & "')"
                ElseIf ChkAzDateE.Checked And Not ChkTaDateE.Checked Then
                    SqlDate = " AND ( ExitFactor.D_date >=N'" & SqlText(FarsiDate1E.ThisText) & "')"
                ElseIf Not ChkAzDateE.Checked And ChkTaDateE.Checked Then
                    SqlDate = " AND ( ExitFactor.D_date <=N'" & SqlText(FarsiDate2E.ThisText) & "')"
                End If
            End If
            Dim SqlDate2 As String = ""
            If ChkTimeF.Checked Then
                If ChkAzDateF.Checked And ChkTaDateF.Checked Then
                    SqlDate2 = " AND ( ListFactorSell.D_date >=N'" & SqlText(FarsiDate1F.ThisText) & "' AND ListFactorSell.D_date <=N'" & SqlText(FarsiDate2F.ThisText) & "')"
                ElseIf ChkAzDateF.Checked And Not ChkTaDateF.Checked Then
                    SqlDate2 = " AND ( ListFactorSell.D_date >=N'" & SqlText(FarsiDate1F.ThisText) & "')"
                ElseIf Not ChkAzDateF.Checked And ChkTaDateF.Checked Then
                    SqlDate2 = " AND ( ListFactorSell.D_date <=N'" & SqlText(FarsiDate2F.ThisText) & "')"
                End If
            End If
            '----------------------------
            Dim SqlExit As String = ""
            ' TxtExit was checked to be non-empty above, and its TextChanged handler keeps only
            ' text that CheckDigit accepts.
            If ChkExit.Checked Then SqlExit = " AND ExitFactor.Id=" & TxtExit.Text
            '----------------------------

            '----------------------------
            Dim Rpt As String = ""
            Dim StrDrpdwn As String = ""
            ' The three per-carrier layouts (RdoReciver, RdoDriver, RdoCar) share one query shape
            ' and differ only in the carrier table and ExitFactor column. The last branch groups
            ' by location, by Define_People or by exit date instead.
            If RdoReciver.Checked Then
                ' Innermost AllData yields one row per ExitFactor, ListExitFactor and
                ' ListFactorSell match, with a LEFT JOIN to ListFactorBackSell. Correlated
                ' subqueries give per-factor counts, Kol and Joz sums, WK_JOZ times JozCount (or
                ' KolCount when JozCount is 0), Mon plus Darsad_AddedValue percent, and the Cash,
                ' Chk and Havaleh amounts. AllData2 sums these per carrier Id. The outer SELECT
                ' adds CountFactor and LendMon = Round(SellMon - (CashMon + ChkMon + HavalehMon),
                ' 3), so SellMon 1000 with 300, 200 and 0 gives 500.
                Rpt = "SELECT * ,(CountFactorSell + CountFactorBackSell) AS CountFactor ,Round(SellMon - (CashMon + ChkMon + HavalehMon), 3) AS LendMon " & _
                    "FROM ( SELECT Max(Nam) AS Nam ,Max(Id) AS Id ,Max(Tell) AS Tell," & _
                   "( SELECT Count(DISTINCT ExitFactor.Id) " & _
                   "FROM ExitFactor WHERE ExitFactor.IdRecive = AllData.Id ) AS CountExit ,Sum(IdFactorSell) AS CountFactorSell ,Sum(IdFactorBackSell) AS CountFactorBackSell ,Sum(KolCountSell) AS KolCountSell ,Sum(JozCountSell) AS JozCountSell ,Sum(KolCountBackSell) AS KolCountBackSell ,Sum(JozCountBackSell) AS JozCountBackSell ,Sum(WKSell) AS WKSell ,Sum(WKBackSell) AS WKBackSell ,Sum(SellMon) AS SellMon ,Sum(BackSallMon) AS BackSallMon ,Sum(CashMon) AS CashMon ,Sum(ChkMon) AS ChkMon ,Sum(HavalehMon) AS HavalehMon FROM " & _
                   "( SELECT (ExitFactor.Id) AS IdExit ,Define_Reciver.Id ,Define_Reciver.Nam ,Isnull(Define_Reciver.Tell, ' _ ') AS Tell " & _
                   ",( SELECT Count(DISTINCT KalaFactorSell.IdFactor) " & _
                   "FROM ListFactorSell AS LFS INNER JOIN KalaFactorSell ON LFS.IdFactor = KalaFactorSell.IdFactor WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor ) AS IdFactorSell" & _
                   ",( SELECT Count(DISTINCT KalaFactorBackSell.IdFactor) " & _
                   "FROM ListFactorBackSell AS LFBS INNER JOIN KalaFactorBackSell ON LFBS.IdFactor = KalaFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor ) AS IdFactorBackSell" & _
                   ", ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS KolCountSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS JozCountSell, ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS KolCountBackSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS JozCountBackSell" & _
                   " ,( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS WKSell, ( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor  ) AS WKBackSell, ( SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) + ISNULL(SUM((KalaFactorSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS SellMon, ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon - KalaFactorBackSell.darsadmon), 0) + ISNULL(SUM((KalaFactorBackSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorBackSell WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor   ) AS BackSallMon, " & _
                   "( SELECT CASE WHEN sum(Cash) > 0 THEN (ISNULL(ListFactorSell.Cash, 0)) + CASE WHEN SUM(Cash) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) WHEN SUM(Cash) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(Cash) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) ELSE 0 END ELSE (ISNULL(ListFactorSell.Cash, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS CashMon, " & _
                   "( SELECT CASE WHEN SUM(MonPayChk) > 0 THEN (ISNULL(ListFactorSell.MonPayChk, 0)) + CASE WHEN SUM(MonPayChk) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) WHEN SUM(MonPayChk) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonPayChk) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonPayChk, 0)) END FROM ( SELECT Id ,MonPayChk FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND MonPayChk > 0 ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad " & _
                   "    WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) = 1 ) ) AS ChkMon, " & _
                   "( SELECT CASE WHEN SUM(MonHavaleh) > 0 THEN (ISNULL(ListFactorSell.MonHavaleh, 0)) + CASE WHEN SUM(MonHavaleh) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) WHEN SUM(MonHavaleh) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonHavaleh) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonHavaleh, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS HavalehMon" & _
                    ",isnull(ExitFactor.D_date, '') AS ExitDate " & _
                    "FROM ExitFactor INNER JOIN ListExitFactor ON ExitFactor.Id = ListExitFactor.IdList INNER JOIN ListFactorSell ON (ListFactorSell.IdFactor = ListExitFactor.IdFactor And ListFactorSell.IdFactor in (Select idfactor From KalaFactorSell Where 1 = 1 " & KalaSelect & " )) LEFT JOIN ListFactorBackSell ON ListFactorBackSell.IdFacSell = ListFactorSell.IdFactor INNER JOIN Define_Reciver ON Define_Reciver.Id = ExitFactor.IdRecive INNER JOIN Define_People ON Define_People.Id = ListFactorSell.IdName  WHERE ListFactorSell.Activ = 1 AND Define_Reciver.Id IN (" & TxtIdRecevier.Text & ") " & SqlExit & AllCity & SqlDate & SqlDate2 & " ) AS AllData GROUP BY AllData.Id) AS AllData2 WHERE Nam IS NOT NULL ORDER BY Nam"
                ' CountExit in this layout counts every ExitFactor of the carrier, independent of
                ' the date, exit, location and KalaSelect filters. KalaSelect here only keeps
                ' factors containing a ticked IdKala, while their amounts cover all of their
                ' lines. StrDrpdwn is passed to FrmPrint as Str3.
                StrDrpdwn = "نام مامور توزیع"

            ElseIf RdoDriver.Checked Then
                ' CashMon takes the factor's own Cash. When qualifying Get_Pay_Sanad rows (State
                ' 0, Active 1, same IdName, listed in PayLimitFrosh for this factor) hold Cash, it
                ' adds the smaller of their summed Cash and the PayLimitFrosh Pay recorded for the
                ' highest of those Id values. Example: factor Cash 100 and one row with Cash 300
                ' and Pay 200 gives 100 + 200 = 300. HavalehMon and ChkMon apply the same rule to
                ' MonHavaleh and MonPayChk.
                Rpt = "SELECT * ,(CountFactorSell + CountFactorBackSell) AS CountFactor ,Round(SellMon - (CashMon + ChkMon + HavalehMon), 3) AS LendMon " &
                    "FROM ( SELECT Max(Nam) AS Nam ,Max(Id) AS Id ,Max(Tell) AS Tell," &
                   "( SELECT Count(DISTINCT ExitFactor.Id) " &
                   "FROM ExitFactor WHERE ExitFactor.IdDriver = AllData.Id ) AS CountExit ,Sum(IdFactorSell) AS CountFactorSell ,Sum(IdFactorBackSell) AS CountFactorBackSell ,Sum(KolCountSell) AS KolCountSell ,Sum(JozCountSell) AS JozCountSell ,Sum(KolCountBackSell) AS KolCountBackSell ,Sum(JozCountBackSell) AS JozCountBackSell ,Sum(WKSell) AS WKSell ,Sum(WKBackSell) AS WKBackSell ,Sum(SellMon) AS SellMon ,Sum(BackSallMon) AS BackSallMon ,Sum(CashMon) AS CashMon ,Sum(ChkMon) AS ChkMon ,Sum(HavalehMon) AS HavalehMon FROM " &
                   "( SELECT (ExitFactor.Id) AS IdExit ,Define_Driver.Id ,Define_Driver.Nam ,Isnull(Define_Driver.Tell, ' _ ') AS Tell " &
                   ",( SELECT Count(DISTINCT KalaFactorSell.IdFactor) " &
                   "FROM ListFactorSell AS LFS INNER JOIN KalaFactorSell ON LFS.IdFactor = KalaFactorSell.IdFactor WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor ) AS IdFactorSell" &
                   ",( SELECT Count(DISTINCT KalaFactorBackSell.IdFactor) " &
                   "FROM ListFactorBackSell AS LFBS INNER JOIN KalaFactorBackSell ON LFBS.IdFactor = KalaFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor ) AS IdFactorBackSell" &
                   ", ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS KolCountSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS JozCountSell, ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS KolCountBackSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS JozCountBackSell" &
                   " ,( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS WKSell, ( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor  ) AS WKBackSell, ( SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) + ISNULL(SUM((KalaFactorSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS SellMon, ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon - KalaFactorBackSell.darsadmon), 0) + ISNULL(SUM((KalaFactorBackSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorBackSell WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor   ) AS BackSallMon, " &
                   "( SELECT CASE WHEN sum(Cash) > 0 THEN (ISNULL(ListFactorSell.Cash, 0)) + CASE WHEN SUM(Cash) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) WHEN SUM(Cash) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(Cash) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) ELSE 0 END ELSE (ISNULL(ListFactorSell.Cash, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS CashMon, " &
                   "( SELECT CASE WHEN SUM(MonPayChk) > 0 THEN (ISNULL(ListFactorSell.MonPayChk, 0)) + CASE WHEN SUM(MonPayChk) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) WHEN SUM(MonPayChk) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonPayChk) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonPayChk, 0)) END FROM ( SELECT Id ,MonPayChk FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND MonPayChk > 0 ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad " &
                   "    WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) = 1 ) ) AS ChkMon, " &
                   "( SELECT CASE WHEN SUM(MonHavaleh) > 0 THEN (ISNULL(ListFactorSell.MonHavaleh, 0)) + CASE WHEN SUM(MonHavaleh) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) WHEN SUM(MonHavaleh) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonHavaleh) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonHavaleh, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS HavalehMon" &
                    ",isnull(ExitFactor.D_date, '') AS ExitDate " &
                    "FROM ExitFactor INNER JOIN ListExitFactor ON ExitFactor.Id = ListExitFactor.IdList INNER JOIN ListFactorSell ON (ListFactorSell.IdFactor = ListExitFactor.IdFactor And ListFactorSell.IdFactor in (Select idfactor From KalaFactorSell Where 1 = 1 " & KalaSelect & " )) LEFT JOIN ListFactorBackSell ON ListFactorBackSell.IdFacSell = ListFactorSell.IdFactor INNER JOIN Define_Driver ON Define_Driver.Id = ExitFactor.IdDriver INNER JOIN Define_People ON Define_People.Id = ListFactorSell.IdName  WHERE ListFactorSell.Activ = 1 AND Define_Driver.Id IN (" & TxtIdDriver.Text & ") " & SqlExit & AllCity & SqlDate & SqlDate2 & " ) AS AllData GROUP BY AllData.Id) AS AllData2 WHERE Nam IS NOT NULL ORDER BY Nam"
                ' A Get_Pay_Sanad row qualifies when it appears once in PayLimitFrosh, or when its
                ' count of positive fields among Discount, Cash, MonHavaleh, MonPayChk and
                ' MonSellChk is above 0. ChkMon instead requires that count to be exactly 1, so a
                ' row with MonPayChk plus another positive field counts toward ChkMon only through
                ' C_Count = 1.
                StrDrpdwn = "نام راننده"

            ElseIf RdoCar.Checked Then
                ' The RdoCar layout has no phone-style value: Tell is fixed to an empty string,
                ' whereas the grouped layout below puts Define_Car.Plak in that column.
                Rpt = "SELECT * ,(CountFactorSell + CountFactorBackSell) AS CountFactor ,Round(SellMon - (CashMon + ChkMon + HavalehMon), 3) AS LendMon " &
               "FROM ( SELECT Max(Nam) AS Nam ,Max(Id) AS Id ,Max(Tell) AS Tell," &
              "( SELECT Count(DISTINCT ExitFactor.Id) " &
              "FROM ExitFactor WHERE ExitFactor.IdCar = AllData.Id ) AS CountExit ,Sum(IdFactorSell) AS CountFactorSell ,Sum(IdFactorBackSell) AS CountFactorBackSell ,Sum(KolCountSell) AS KolCountSell ,Sum(JozCountSell) AS JozCountSell ,Sum(KolCountBackSell) AS KolCountBackSell ,Sum(JozCountBackSell) AS JozCountBackSell ,Sum(WKSell) AS WKSell ,Sum(WKBackSell) AS WKBackSell ,Sum(SellMon) AS SellMon ,Sum(BackSallMon) AS BackSallMon ,Sum(CashMon) AS CashMon ,Sum(ChkMon) AS ChkMon ,Sum(HavalehMon) AS HavalehMon FROM " &
              "( SELECT (ExitFactor.Id) AS IdExit ,Define_Car.Id ,Define_Car.Nam ,Tell='' " &
              ",( SELECT Count(DISTINCT KalaFactorSell.IdFactor) " &
              "FROM ListFactorSell AS LFS INNER JOIN KalaFactorSell ON LFS.IdFactor = KalaFactorSell.IdFactor WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor ) AS IdFactorSell" &
              ",( SELECT Count(DISTINCT KalaFactorBackSell.IdFactor) " &
              "FROM ListFactorBackSell AS LFBS INNER JOIN KalaFactorBackSell ON LFBS.IdFactor = KalaFactorBackSell.IdFactor WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor ) AS IdFactorBackSell" &
              ", ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS KolCountSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor   ) AS JozCountSell, ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS KolCountBackSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor   ) AS JozCountBackSell" &
              " ,( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS WKSell, ( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor  ) AS WKBackSell, ( SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) + ISNULL(SUM((KalaFactorSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor   ) AS SellMon, ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon - KalaFactorBackSell.darsadmon), 0) + ISNULL(SUM((KalaFactorBackSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorBackSell WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor   ) AS BackSallMon, " &
              "( SELECT CASE WHEN sum(Cash) > 0 THEN (ISNULL(ListFactorSell.Cash, 0)) + CASE WHEN SUM(Cash) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) WHEN SUM(Cash) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(Cash) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) ELSE 0 END ELSE (ISNULL(ListFactorSell.Cash, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS CashMon, " &
              "( SELECT CASE WHEN SUM(MonPayChk) > 0 THEN (ISNULL(ListFactorSell.MonPayChk, 0)) + CASE WHEN SUM(MonPayChk) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) WHEN SUM(MonPayChk) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonPayChk) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonPayChk, 0)) END FROM ( SELECT Id ,MonPayChk FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND MonPayChk > 0 ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad " &
              "    WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) = 1 ) ) AS ChkMon, " &
              "( SELECT CASE WHEN SUM(MonHavaleh) > 0 THEN (ISNULL(ListFactorSell.MonHavaleh, 0)) + CASE WHEN SUM(MonHavaleh) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) WHEN SUM(MonHavaleh) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonHavaleh) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonHavaleh, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS HavalehMon" &
               ",isnull(ExitFactor.D_date, '') AS ExitDate " &
               "FROM ExitFactor INNER JOIN ListExitFactor ON ExitFactor.Id = ListExitFactor.IdList INNER JOIN ListFactorSell ON (ListFactorSell.IdFactor = ListExitFactor.IdFactor And ListFactorSell.IdFactor in (Select idfactor From KalaFactorSell Where 1 = 1 " & KalaSelect & " )) LEFT JOIN ListFactorBackSell ON ListFactorBackSell.IdFacSell = ListFactorSell.IdFactor INNER JOIN Define_Car ON Define_Car.Id = ExitFactor.IdCar INNER JOIN Define_People ON Define_People.Id = ListFactorSell.IdName  WHERE ListFactorSell.Activ = 1 AND Define_Car.Id IN (" & TxtIdCar.Text & ") " & SqlExit & AllCity & SqlDate & SqlDate2 & " ) AS AllData GROUP BY AllData.Id) AS AllData2 WHERE Nam IS NOT NULL ORDER BY Nam"
                StrDrpdwn = "وسیله حمل"

            Else
                ' Grouped layout for RdoPart, RdoPeople and the exit-date grouping. The NamPart
                ' expression, the carrier join, the carrier IN list and the GROUP BY are each
                ' picked inline, with the carrier chosen in the order ChkReciver, ChkDriver, else
                ' ChkCar. Unlike the per-carrier layouts, KalaSelect is also added to the count,
                ' Kol, Joz, WK_JOZ and both Mon subqueries, so those totals cover only the ticked
                ' IdKala lines. RdoPart joins the three name tables and shows NamO/NamCI/NamP.
                Rpt = "Select *,(CountFactorSell + CountFactorBackSell) As CountFactor,Round(SellMon - (CashMon + ChkMon + HavalehMon), 3) As LendMon FROM " &
                      "(Select  " & If(RdoPart.Checked = True, " (Max(Define_Ostan.NamO) + '/' + Max(Define_City.NamCI) + '/' + Max(Define_Part.NamP)) AS NamPart ", If(RdoPeople.Checked = True, " Max(PeopleName) AS NamPart ", " Max(ExitDate) AS NamPart ")) &
                      " ,Max(Tell) AS Tell ,( SELECT Count(DISTINCT ExitFactor.Id) FROM ListExitFactor INNER JOIN ExitFactor ON ListExitFactor.IdList = ExitFactor.Id inner join ListFactorSell on ListFactorSell.IdFactor=ListExitFactor.IdFactor where  ExitFactor.Id>0 and  " & If(ChkReciver.Checked, " ExitFactor.IdRecive in (" & TxtIdRecevier.Text & ")", If(ChkDriver.Checked, " ExitFactor.IdDriver in (" & TxtIdDriver.Text & ")", " ExitFactor.IdCar in (" & TxtIdCar.Text & ")")) & SqlExit & SqlDate & SqlDate2 & ") AS CountExit ,Sum(IdFactorSell) AS CountFactorSell ,Sum(IdFactorBackSell) AS CountFactorBackSell ,Sum(KolCountSell) AS KolCountSell ,Sum(JozCountSell) AS JozCountSell ,Sum(KolCountBackSell) AS KolCountBackSell ,Sum(JozCountBackSell) AS JozCountBackSell ,Sum(WKSell) AS WKSell ,Sum(WKBackSell) AS WKBackSell ,Sum(SellMon) AS SellMon ,Sum(BackSallMon) AS BackSallMon ,Sum(CashMon) AS CashMon ,Sum(ChkMon) AS ChkMon ,Sum(HavalehMon) AS HavalehMon,Max(Nam) As Nam,Max(Id) AS Id " & _
                      "FROM ( SELECT ListFactorSell.IdName,Define_People.Nam As PeopleName,Define_People.IdOstan,Define_People.IdCity,Define_People.IdPart,(ExitFactor.Id) AS IdExit," & _
                      If(ChkReciver.Checked, " Define_Reciver.Id,Define_Reciver.Nam ,Isnull(Define_Reciver.Tell, ' _ ') AS Tell ", If(ChkDriver.Checked, " Define_Driver.Id ,Define_Driver.Nam ,Isnull(Define_Driver.Tell,' _ ') AS Tell ", " Define_Car.Id ,Define_Car.Nam ,Isnull(Define_Car.Plak, ' _ ') AS Tell ")) & _
                      " ,(Select Count(Distinct KalaFactorSell.IdFactor) From ListFactorSell As LFS Inner Join KalaFactorSell On LFS.IdFactor=KalaFactorSell.IdFactor Where KalaFactorSell.IdFactor=ListFactorSell.IdFactor " & KalaSelect & " ) As IdFactorSell" & _
                      ",(Select Count(distinct KalaFactorBackSell.IdFactor) From ListFactorBackSell As LFBS Inner Join KalaFactorBackSell On LFBS.IdFactor=KalaFactorBackSell.IdFactor Where KalaFactorBackSell.IdFactor=ListFactorBackSell.IdFactor " & KalaSelect & " ) As IdFactorBackSell" & _
                      ",( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & KalaSelect & " ) AS KolCountSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorSell WHERE IdFactor = ListFactorSell.IdFactor " & KalaSelect & " ) AS JozCountSell, ( SELECT Isnull(Sum(KolCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & KalaSelect & " ) AS KolCountBackSell, ( SELECT Isnull(Sum(JozCount), 0) FROM KalaFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor " & KalaSelect & " ) AS JozCountBackSell" & _
                      " ,( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & KalaSelect & " ) AS WKSell, ( SELECT ISNULL(Sum(WK_JOZ * ( CASE WHEN JozCount > 0 THEN JozCount ELSE KolCount END )), 0) FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & KalaSelect & " ) AS WKBackSell, ( SELECT ISNULL(SUM(KalaFactorSell.Mon), 0) + ISNULL(SUM((KalaFactorSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorSell WHERE KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & KalaSelect & ") AS SellMon, ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon - KalaFactorBackSell.darsadmon), 0) + ISNULL(SUM((KalaFactorBackSell.mon * Darsad_AddedValue) / 100), 0) FROM KalaFactorBackSell WHERE KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & KalaSelect & " ) AS BackSallMon" & _
                      ", ( SELECT CASE WHEN sum(Cash) > 0 THEN (ISNULL(ListFactorSell.Cash, 0)) + CASE WHEN SUM(Cash) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) WHEN SUM(Cash) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(Cash) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(Cash) ELSE 0 END ELSE (ISNULL(ListFactorSell.Cash, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 " & _
                      "THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS CashMon, ( SELECT CASE WHEN SUM(MonPayChk) > 0 THEN (ISNULL(ListFactorSell.MonPayChk, 0)) + CASE WHEN SUM(MonPayChk) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) WHEN SUM(MonPayChk) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonPayChk) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonPayChk) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonPayChk, 0)) END FROM ( SELECT Id ,MonPayChk FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND MonPayChk > 0 ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) = 1 ) ) AS ChkMon, ( SELECT CASE WHEN SUM(MonHavaleh) > 0 THEN (ISNULL(ListFactorSell.MonHavaleh, 0)) + CASE WHEN SUM(MonHavaleh) = ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) WHEN SUM(MonHavaleh) > ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) WHEN SUM(MonHavaleh) < ( SELECT ISNULL(SUM(Pay), 0) FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor AND IdSanad = MAX(ListGet.Id) ) THEN SUM(MonHavaleh) ELSE 0 END ELSE (ISNULL(ListFactorSell.MonHavaleh, 0)) END FROM ( SELECT Id ,Cash ,MonHavaleh FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Get_Pay_Sanad.Idname = ListFactorSell.IdName AND ( Cash > 0 OR MonHavaleh > 0 ) ) AS ListGet WHERE Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactorSell.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE (C_Count = 1) OR ( SELECT (Discount + Cash + MonHavaleh + MonPayChk + MonSellChk) AS Kind FROM ( SELECT Discount = CASE WHEN Discount > 0 THEN 1 ELSE 0 END ,Cash = CASE WHEN Cash > 0 THEN 1 ELSE 0 END ,MonHavaleh = CASE WHEN MonHavaleh > 0 THEN 1 ELSE 0 END ,MonPayChk = CASE WHEN MonPayChk > 0 THEN 1 ELSE 0 END ,MonSellChk = CASE WHEN MonSellChk > 0 THEN 1 ELSE 0 END FROM Get_Pay_Sanad WHERE Id = ListGet.Id ) AS ChkList ) > 0 ) ) AS HavalehMon" & _
                    ",isnull(ExitFactor.D_date, '') AS ExitDate " & _
                    "FROM ExitFactor INNER JOIN ListExitFactor ON ExitFactor.Id = ListExitFactor.IdList INNER JOIN ListFactorSell ON (ListFactorSell.IdFactor = ListExitFactor.IdFactor " & _
                    " And ListFactorSell.IdFactor in (Select idfactor From KalaFactorSell Where 1 = 1 " & KalaSelect & " )) LEFT JOIN ListFactorBackSell ON ListFactorBackSell.IdFacSell = ListFactorSell.IdFactor " & _
                    "INNER JOIN " & If(ChkReciver.Checked, " Define_Reciver ON Define_Reciver.Id = ExitFactor.IdRecive ", If(ChkDriver.Checked, " Define_Driver ON Define_Driver.Id = ExitFactor.IdDriver ", " Define_Car ON Define_Car.Id = ExitFactor.IdCar ")) & " " & _
                    " INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName WHERE ListFactorSell.Activ = 1 AND " & If(ChkReciver.Checked, " Define_Reciver.Id in (" & TxtIdRecevier.Text & ")", If(ChkDriver.Checked, " Define_Driver.Id in (" & TxtIdDriver.Text & ")", " Define_Car.Id in (" & TxtIdCar.Text & ")")) & SqlExit & AllCity & SqlDate & SqlDate2 & " ) AS AllData  " & If(RdoPart.Checked = True, " INNER JOIN Define_Ostan ON Define_Ostan.Code = AllData.IdOstan INNER JOIN Define_City ON Define_City.Code = AllData.IdCity INNER JOIN Define_Part ON Define_Part.Code = AllData.IdPart GROUP BY AllData.IdOstan ,AllData.IdCity ,AllData.IdPart ", If(RdoPeople.Checked = True, " GROUP BY AllData.IdName ", " GROUP BY AllData.ExitDate ")) & ") AS AllData2 WHERE Nam IS NOT NULL Order by Nam"
                ' In the grouped query, CountExit is one uncorrelated total over the ticked
                ' carriers, filtered by SqlExit and both date ranges but not by AllCity or
                ' KalaSelect, so every output row carries the same value. StrDrpdwn follows the
                ' same Reciver, Driver, Car order as the query.
                StrDrpdwn = If(ChkReciver.Checked, "نام مامور توزیع", If(ChkDriver.Checked, "نام راننده", "نام وسیله حمل"))
            End If

            '----------------------------
            Me.Enabled = False
            ' The form was disabled just above while the print dialog is open. It is re-enabled
            ' after the Using block and also in the Catch, so an exception does not leave it
            ' disabled.
            Using Frm As New FrmPrint
                Frm.PrintSQl = Rpt
                ' Str1 and Str2 carry the ExitFactor.D_date bounds, or " _ " for an unticked
                ' bound; the ListFactorSell range is not passed.
                Frm.Str1 = If(ChkAzDateE.Checked, FarsiDate1E.ThisText.ToString, " _ ")
                Frm.Str2 = If(ChkTaDateE.Checked, FarsiDate2E.ThisText.ToString, " _ ")
                Frm.Str3 = StrDrpdwn
                ' Str4 picks one of two captions depending on ChkCar, matching the grouped query's
                ' use of Define_Car.Plak as the Tell column.
                Frm.Str4 = If(ChkCar.Checked, " پلاک " & "", " تلفن " & "")
                Frm.Str5 = If(ChkReciver.Checked, " گزارش عملکرد مامور توزیع ", If(ChkDriver.Checked, " گزارش عملکرد راننده ", " گزارش عملکرد وسیله حمل "))
                Frm.Str6 = If(RdoPart.Checked = True, " استان / شهرستان / مسیر " & "", If(RdoPeople.Checked = True, " نام طرف حساب " & "", " تاريخ خروجي " & ""))
                Frm.Str7 = If(ChkReciver.Checked, TxtReciver.Text, If(ChkDriver.Checked, TxtDriver.Text, TxtCar.Text))
                ' REPORTRECIVER2 goes with the three per-carrier layouts and REPORTRECIVER with
                ' the grouped layout, so these values must stay in step with the Rpt branches
                ' above.
                Frm.CHoose = If(RdoReciver.Checked Or RdoDriver.Checked Or RdoCar.Checked, "REPORTRECIVER2", "REPORTRECIVER")
                Frm.ShowDialog()
            End Using
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmReportReciver", "BtnReport")
        End Try
    End Sub
    ''' <summary>
    ''' Returns Value with each single quote doubled, and an empty string for Nothing. For example
    ''' ab'c becomes ab''c and stays within its N'...' literal.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return If(Value, "").Replace("'", "''")
    End Function
#End Region
#Region "Radio Button"
    ''' <summary>
    ''' Driver layout: only ChkDriver stays usable, and ticking it makes its own handler untick the
    ''' others and focus TxtDriver. When RdoDriver is cleared, ChkReciver and ChkCar are enabled
    ''' again.
    ''' </summary>
    Private Sub RdoDriver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoDriver.CheckedChanged
        If RdoDriver.Checked Then
            ChkReciver.Enabled = False
            ChkReciver.Checked = False
            TxtReciver.Text = ""
            ChkCar.Enabled = False
            ChkCar.Checked = False
            TxtCar.Text = ""
            ChkDriver.Enabled = True
            ChkDriver.Checked = True
        Else
            ChkReciver.Enabled = True
            ChkCar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Receiver layout, mirroring RdoDriver_CheckedChanged: ChkReciver is kept and ticked while
    ''' ChkDriver and ChkCar are disabled and unticked; clearing RdoReciver enables those two again.
    ''' </summary>
    Private Sub RdoReciver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoReciver.CheckedChanged
        If RdoReciver.Checked Then
            ChkDriver.Enabled = False
            ChkDriver.Checked = False
            TxtDriver.Text = ""
            ChkCar.Enabled = False
            ChkCar.Checked = False
            TxtCar.Text = ""
            ChkReciver.Enabled = True
            ChkReciver.Checked = True

        Else
            ChkDriver.Enabled = True
            ChkCar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Car layout: only ChkCar stays usable and ticked; clearing RdoCar re-enables ChkDriver and
    ''' ChkReciver.
    ''' </summary>
    Private Sub RdoCar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoCar.CheckedChanged
        If RdoCar.Checked Then
            ChkDriver.Enabled = False
            ChkDriver.Checked = False
            TxtDriver.Text = ""
            ChkReciver.Enabled = False
            ChkReciver.Checked = False
            TxtReciver.Text = ""
            ChkCar.Enabled = True
            ChkCar.Checked = True
        Else
            ChkDriver.Enabled = True
            ChkReciver.Enabled = True
        End If
    End Sub
#End Region

End Class
