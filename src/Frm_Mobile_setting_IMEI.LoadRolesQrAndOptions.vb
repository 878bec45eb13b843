' Links one device identifier (IMEI) to up to four roles (visitor, Reciver, user and driver) and
' edits the mobile options shown on the form. On load, the form reads Define_MobileUser for the
' IMEI already in TxtImei and fills each role's name and id boxes. It then ticks each role
' checkbox whose id is neither empty nor "0". Typing in a role's name box opens a modal picker
' list and copies Tmp_Namkala and IdKala back into the boxes and the matching module-level id.
' Each QR button passes a role code, name, id and IMEI to FrmGenerateQrBarCode_visitor. The
' remaining handlers keep option checkboxes consistent and restrict numeric boxes to digits with
' thousands grouping.
Imports System.Data.SqlClient

Partial Public Class Frm_Mobile_setting_IMEI
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Also reached from getKey on F7, so F7 and Escape both end up closing the form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

 
    ''' <summary>
    ''' Fills the four role name/id box pairs from the database for the IMEI in TxtImei. TxtImei
    ''' must therefore hold the identifier before the form's Load event runs.
    ''' </summary>
    Private Sub LoadDataFromImeiRelation()
        ' Any exception here, including a scalar subquery that finds two rows of one Type for the
        ' IMEI, is dropped by the empty Catch. The boxes then keep whatever they held before.
        Try
            Dim dt As New DataTable
            ' Opens the shared ConectionBank only when needed and leaves it open afterwards;
            ' nothing here closes it.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' The inner query reduces the IMEI to at most one row. Each role id comes from
            ' Define_MobileUser.IdUser by Type: 0 is IDvisitor, 1 is IdReciver, 2 is IdUser and 3
            ' is IdDriver. The outer query adds each name from its define table. A Type with no
            ' row yields NULL for both id and name.
            Using cmdSelect_ImeiRelation As New SqlClient.SqlCommand("Select * ,(SELECT nam FROM Define_Reciver WHERE Define_Reciver.id=d.IdReciver) AS ReciverName ,( SELECT nam FROM define_User WHERE define_User.id = d.IdUser ) AS UserName ,( SELECT nam FROM define_visitor WHERE define_visitor.id = d.IDvisitor ) AS VisitorName ,( SELECT nam FROM define_Driver WHERE define_Driver.id = d.IdDriver ) AS DriverName FROM ( SELECT IMEI ,IDvisitor = ( SELECT IdUser FROM Define_MobileUser WHERE IMEI = ListOnekala.IMEI And Type = 0 ) ,IdUser = ( SELECT IdUser FROM Define_MobileUser WHERE IMEI = ListOnekala.IMEI And Type = 2 ) ,IdReciver = ( SELECT IdUser FROM Define_MobileUser WHERE IMEI = ListOnekala.IMEI And Type = 1 ) ,IdDriver = ( SELECT IdUser FROM Define_MobileUser WHERE IMEI = ListOnekala.IMEI And Type = 3 ) FROM ( SELECT DISTINCT IMEI FROM Define_MobileUser WHERE IMEI = @IMEI ) AS ListOnekala ) AS d", ConectionBank)
                ' A CommandTimeout of 0 lets the command run without a time limit.
                cmdSelect_ImeiRelation.CommandTimeout = 0
                cmdSelect_ImeiRelation.Parameters.AddWithValue("@IMEI", Me.TxtImei.Text)
                dt.Load(cmdSelect_ImeiRelation.ExecuteReader)
            End Using

            ' Zero rows means the IMEI has no relations yet; all boxes stay unchanged and the Load
            ' handler then unticks the roles.
            If dt.Rows.Count > 0 Then
                ' Setting this raises Chk_Moaze_CheckedChanged, which enables and focuses
                ' Txt_NamMoaze. The Load handler recomputes this checkbox from Txt_IdMoaze
                ' afterwards.
                Me.Chk_Moaze.Checked = True

                ' A NULL column is DBNull, and its ToString gives an empty string, which the Load
                ' handler reads as "role not set".
                Txt_NamMoaze.Text = dt.Rows(0).Item("ReciverName").ToString
                Txt_IdMoaze.Text = dt.Rows(0).Item("IdReciver").ToString

                Txt_IdVizitor.Text = dt.Rows(0).Item("IDvisitor").ToString
                Txt_NameVizitor.Text = dt.Rows(0).Item("VisitorName").ToString

                Txt_NamUser.Text = dt.Rows(0).Item("UserName").ToString
                Txt_IdUser.Text = dt.Rows(0).Item("IdUser").ToString

                TxtDriver.Text = dt.Rows(0).Item("DriverName").ToString
                TxtIdDriver.Text = dt.Rows(0).Item("IdDriver").ToString

            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs the relation query first, then copies the ids into the module-level role ids. Only
    ''' after that does it sync each role checkbox with its id box.
    ''' </summary>
    Private Sub Frm_Mobile_setting_IMEI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDataFromImeiRelation()
        Try
            ' These assignments come before the checkbox sync. Unticking a checkbox clears its id
            ' box, so reading the ids later could lose them.
            IdMoaze = Txt_IdMoaze.Text
            IdVisitor = Txt_IdVizitor.Text
            IdUser = Txt_IdUser.Text
            IdDriver = TxtIdDriver.Text
        Catch ex As Exception

        End Try
        ' The same rule applies to each role: an id of "" or "0" unticks the checkbox and any
        ' other value ticks it. For example, IDvisitor "15" ticks Chk_SelectVisitorNam, which
        ' enables the visitor name box and its QR button. CheckedChanged fires only when the state
        ' actually changes.
        If String.IsNullOrEmpty(Txt_IdVizitor.Text) Or Txt_IdVizitor.Text = "0" Then
            Chk_SelectVisitorNam.Checked = False
        Else
            Chk_SelectVisitorNam.Checked = True
        End If

        ' For Chk_Moaze this can undo the tick forced during loading; unticking clears
        ' Txt_NamMoaze and Txt_IdMoaze.
        If String.IsNullOrEmpty(Txt_IdMoaze.Text) Or Txt_IdMoaze.Text = "0" Then
            Chk_Moaze.Checked = False
        Else
            Chk_Moaze.Checked = True
        End If

        If String.IsNullOrEmpty(Txt_IdUser.Text) Or Txt_IdUser.Text = "0" Then
            Chk_User.Checked = False
        Else
            Chk_User.Checked = True
        End If
        If String.IsNullOrEmpty(TxtIdDriver.Text) Or TxtIdDriver.Text = "0" Then
            Chk_Driver.Checked = False
        Else
            Chk_Driver.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' Ticked enables name entry and the QR button. Unticked clears both name and id, so a hidden
    ''' stale id is not kept for the visitor role.
    ''' </summary>
    Private Sub Chk_SelectVisitorNam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_SelectVisitorNam.CheckedChanged
        If Chk_SelectVisitorNam.Checked = True Then
            Txt_NameVizitor.Enabled = True
            Txt_NameVizitor.Focus()
            BtnQR_Visitor.Enabled = True
        Else
            Txt_NameVizitor.Enabled = False
            Txt_NameVizitor.Clear()
            Txt_IdVizitor.Clear()
            BtnQR_Visitor.Enabled = False
        End If
    End Sub

    Private Sub Chk_Moaze_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Moaze.CheckedChanged
        If Chk_Moaze.Checked = True Then
            Txt_NamMoaze.Enabled = True
            Txt_NamMoaze.Focus()
            BtnQR_Distributer.Enabled = True
        Else
            Txt_NamMoaze.Enabled = False
            Txt_NamMoaze.Clear()
            Txt_IdMoaze.Clear()
            BtnQR_Distributer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Every key except Enter opens Visitor_List modally, seeded with the typed character as search
    ''' text. After the dialog closes, Tmp_Namkala and IdKala are read as the chosen name and id.
    ''' </summary>
    Private Sub Txt_NameVizitor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_NameVizitor.KeyPress
        Try
            ' Enter is let through unhandled and opens no list.
            If e.KeyChar = Chr(13) Then Exit Sub
            Using f_List As New Visitor_List
                f_List.TxtSearch.Text = e.KeyChar
                f_List.BtnNewP.Enabled = True
                f_List.ShowDialog()
            End Using
            ' Marking the key handled keeps the typed character out of the name box; the box text
            ' comes only from the picker result.
            e.Handled = True
            Txt_NameVizitor.Focus()
            ' An empty Tmp_Namkala blanks both boxes but leaves IdVisitor at its previous value.
            If Tmp_Namkala <> "" Then
                Txt_NameVizitor.Text = Tmp_Namkala
                Txt_IdVizitor.Text = IdKala
                IdVisitor = IdKala
            Else
                Txt_NameVizitor.Text = ""
                Txt_IdVizitor.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "Txt_NameVizitor_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same picker pattern as the visitor box, using Reciver_List and updating IdMoaze.
    ''' </summary>
    Private Sub Txt_Moaze_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_NamMoaze.KeyPress
        Try
            If e.KeyChar = Chr(13) Then Exit Sub
            Using f_List As New Reciver_List
                f_List.TxtSearch.Text = e.KeyChar
                f_List.BtnNewP.Enabled = True
                f_List.ShowDialog()
            End Using
            e.Handled = True
            Txt_NamMoaze.Focus()
            If Tmp_Namkala <> "" Then
                Txt_NamMoaze.Text = Tmp_Namkala
                Txt_IdMoaze.Text = IdKala
                IdMoaze = IdKala
            Else
                Txt_NamMoaze.Text = ""
                Txt_IdMoaze.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "Txt_Moaze_KeyPress")
        End Try
    End Sub


    ''' <summary>
    ''' Same picker pattern, using User_List and updating IdUser.
    ''' </summary>
    Private Sub Txt_NamUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_NamUser.KeyPress
        Try
            If e.KeyChar = Chr(13) Then Exit Sub
            Using f_List As New User_List

                f_List.TxtSearch.Text = e.KeyChar
                f_List.BtnNewP.Enabled = True
                f_List.ShowDialog()
            End Using
            e.Handled = True
            Txt_NamUser.Focus()
            If Tmp_Namkala <> "" Then
                Txt_NamUser.Text = Tmp_Namkala
                Txt_IdUser.Text = IdKala
                IdUser = IdKala
            Else
                Txt_NamUser.Text = ""
                Txt_IdUser.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "Txt_NamUser_KeyPress")

        End Try
    End Sub


    ''' <summary>
    ''' Same enable/clear pattern as the other role checkboxes, for the user role and BtnQR_User.
    ''' </summary>
    Private Sub Ck_User_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_User.CheckedChanged
        If Chk_User.Checked = True Then
            Txt_NamUser.Enabled = True
            Txt_NamUser.Focus()
            BtnQR_User.Enabled = True
        Else
            Txt_NamUser.Enabled = False
            Txt_NamUser.Clear()
            Txt_IdUser.Clear()
            BtnQR_User.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Accepts digit characters and Backspace only. Char.IsNumber also admits numeric characters
    ''' from other scripts.
    ''' </summary>
    Private Sub TxtCustomerGeo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustomerGeo.KeyPress
        If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Ticking shows the box and label and resets the text to 50 each time, replacing any earlier
    ''' value. Unticking only hides them and leaves the text as it is.
    ''' </summary>
    Private Sub ChkCustomerGeo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCustomerGeo.CheckedChanged
        If ChkCustomerGeo.Checked = True Then
            TxtCustomerGeo.Visible = True
            LblCustomerGeo.Visible = True
            TxtCustomerGeo.Text = 50
            TxtCustomerGeo.Focus()
        Else
            TxtCustomerGeo.Visible = False
            LblCustomerGeo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same enable/clear pattern, for the driver role and BtnQR_Driver.
    ''' </summary>
    Private Sub Chk_Driver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Driver.CheckedChanged
        If Chk_Driver.Checked = True Then
            TxtDriver.Enabled = True
            TxtDriver.Focus()
            BtnQR_Driver.Enabled = True
        Else
            TxtDriver.Enabled = False
            TxtDriver.Clear()
            TxtIdDriver.Clear()
            BtnQR_Driver.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same picker pattern, using Driver_List and updating IdDriver.
    ''' </summary>
    Private Sub TxtDriver_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDriver.KeyPress
        Try
            If e.KeyChar = Chr(13) Then Exit Sub
            Using F_List As New Driver_List
                F_List.TxtSearch.Text = e.KeyChar
                F_List.BtnNewP.Enabled = True
                F_List.ShowDialog()
            End Using
            e.Handled = True
            TxtDriver.Focus()
            If Tmp_Namkala <> "" Then
                TxtDriver.Text = Tmp_Namkala
                TxtIdDriver.Text = IdKala
                IdDriver = IdKala
            Else

                TxtDriver.Text = ""
                TxtIdDriver.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "TxtDriver_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' The IMEI box accepts letters, digits and Backspace; the concatenation around Chr(8) is just
    ''' the Backspace character as a string.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtImei.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) = False And e.KeyChar <> "" & Chr(8) & "" Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' ChkCreditVisitor and ChkCreditVisitorBased_Delay are mutually exclusive. Ticking one unticks
    ''' the other, whose Else branch then hides and unticks its own sub-option. The chain stops
    ''' there because unticking never touches the partner.
    ''' </summary>
    Private Sub ChkCreditVisitor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCreditVisitor.CheckedChanged
        If ChkCreditVisitor.Checked Then
            ChkCrediteVisitor_PerExitfactor.Visible = True
            ChkCreditVisitorBased_Delay.Checked = False

        Else
            ChkCrediteVisitor_PerExitfactor.Visible = False
            ChkCrediteVisitor_PerExitfactor.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Mirror of ChkCreditVisitor_CheckedChanged, revealing ChkCreditVisitor_Wanted_Frosh instead.
    ''' </summary>
    Private Sub ChkCreditVisitorBased_Delay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCreditVisitorBased_Delay.CheckedChanged
        If ChkCreditVisitorBased_Delay.Checked Then
            ChkCreditVisitor.Checked = False
            ChkCreditVisitor_Wanted_Frosh.Visible = True

        Else
            ChkCreditVisitor_Wanted_Frosh.Visible = False
            ChkCreditVisitor_Wanted_Frosh.Checked = False

        End If
    End Sub
    ''' <summary>
    ''' Shared key handler: Escape closes, F2 runs Button3_Click, and F7 runs btnCancel_Click. The
    ''' click handlers are called with Nothing arguments, so they must not use sender or e.
    ''' </summary>
    Private Sub getKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            Button3_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F7 Then
            btnCancel_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Ticking shows and enables both scope radios. Unticking hides them and forces
    ''' RdoPerAllVisitor, so a hidden choice always falls back to that radio.
    ''' </summary>
    Private Sub ChkCreditPeopleOpenFactorLimit_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCreditPeopleOpenFactorLimit.CheckedChanged
        If ChkCreditPeopleOpenFactorLimit.Checked Then
            RdoPerVisitor.Visible = True
            RdoPerVisitor.Enabled = True
            RdoPerAllVisitor.Visible = True
            RdoPerAllVisitor.Enabled = True

        Else
            RdoPerVisitor.Visible = False
            RdoPerAllVisitor.Visible = False
            RdoPerAllVisitor.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' getKey is wired only to Chk_User, Button3 and btnCancel, so the shortcuts work only while
    ''' one of these has focus.
    ''' </summary>
    Private Sub Chk_User_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Chk_User.KeyDown
        getKey(e)
    End Sub

    Private Sub Button3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown
        getKey(e)
    End Sub

    Private Sub btnCancel_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles btnCancel.KeyDown

        getKey(e)

    End Sub


    ''' <summary>
    ''' Requires an IMEI, and a visitor name while the visitor role is ticked. It then opens the QR
    ''' dialog modally with type_user 0, the same Type code the relation query uses for visitors.
    ''' </summary>
    Private Sub BtnQR_Visitor_Click(sender As Object, e As EventArgs) Handles BtnQR_Visitor.Click
        If String.IsNullOrEmpty(Me.TxtImei.Text) Then
            MessageBox.Show("شناسه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TxtImei.Focus()
            Exit Sub
        End If


        ' The button is enabled only while the checkbox is ticked, so in practice this catches a
        ' ticked role with no chosen visitor.
        If Me.Chk_SelectVisitorNam.Checked = True And String.IsNullOrEmpty(Me.Txt_NameVizitor.Text) Then
            MessageBox.Show("ویزیتور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Txt_NameVizitor.Focus()
            Exit Sub
        End If


        Try
            Using Frm_GenerateQrBarCode_visitor As New FrmGenerateQrBarCode_visitor
                Frm_GenerateQrBarCode_visitor.Label_User.Text = "ویزیتور"
                Frm_GenerateQrBarCode_visitor.type_user = 0
                Frm_GenerateQrBarCode_visitor.Txtname.Text = Me.Txt_NameVizitor.Text
                Frm_GenerateQrBarCode_visitor.TxtId.Text = Me.Txt_IdVizitor.Text
                Frm_GenerateQrBarCode_visitor.TxtIMEI.Text = Me.TxtImei.Text
                Frm_GenerateQrBarCode_visitor.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "BtnQR_Visitor_Click")
        End Try

    End Sub
    ''' <summary>
    ''' Same flow for the user role with type_user 2, matching Type 2 in the relation query.
    ''' </summary>
    Private Sub BtnQR_User_Click(sender As Object, e As EventArgs) Handles BtnQR_User.Click
        If String.IsNullOrEmpty(Me.TxtImei.Text) Then
            MessageBox.Show("شناسه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TxtImei.Focus()
            Exit Sub
        End If


        If Me.Chk_User.Checked = True And String.IsNullOrEmpty(Me.Txt_NamUser.Text) Then
            MessageBox.Show("کاربر راانتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Txt_NamUser.Focus()
            Exit Sub
        End If


        Try
            Using Frm_GenerateQrBarCode_visitor As New FrmGenerateQrBarCode_visitor
                Frm_GenerateQrBarCode_visitor.Label_User.Text = "کاربر"
                Frm_GenerateQrBarCode_visitor.type_user = 2
                Frm_GenerateQrBarCode_visitor.Txtname.Text = Me.Txt_NamUser.Text
                Frm_GenerateQrBarCode_visitor.TxtId.Text = Me.Txt_IdUser.Text
                Frm_GenerateQrBarCode_visitor.TxtIMEI.Text = Me.TxtImei.Text
                Frm_GenerateQrBarCode_visitor.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "BtnQR_User_Click")
        End Try
    End Sub



    ''' <summary>
    ''' Same flow for the Reciver role with type_user 1, matching Type 1 in the relation query.
    ''' </summary>
    Private Sub BtnQR_Distributer_Click(sender As Object, e As EventArgs) Handles BtnQR_Distributer.Click
        If String.IsNullOrEmpty(Me.TxtImei.Text) Then
            MessageBox.Show("شناسه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TxtImei.Focus()
            Exit Sub
        End If


        If Me.Chk_Moaze.Checked = True And String.IsNullOrEmpty(Me.Txt_NamMoaze.Text) Then
            MessageBox.Show("موزع راانتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Txt_NamMoaze.Focus()
            Exit Sub
        End If


        Try
            Using Frm_GenerateQrBarCode_visitor As New FrmGenerateQrBarCode_visitor
                Frm_GenerateQrBarCode_visitor.Label_User.Text = "موزع"
                Frm_GenerateQrBarCode_visitor.type_user = 1
                Frm_GenerateQrBarCode_visitor.Txtname.Text = Me.Txt_NamMoaze.Text
                Frm_GenerateQrBarCode_visitor.TxtId.Text = Me.Txt_IdMoaze.Text
                Frm_GenerateQrBarCode_visitor.TxtIMEI.Text = Me.TxtImei.Text
                Frm_GenerateQrBarCode_visitor.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "BtnQR_Distributer_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the driver role with type_user 3, matching Type 3 in the relation query.
    ''' </summary>
    Private Sub BtnQR_Driver_Click(sender As Object, e As EventArgs) Handles BtnQR_Driver.Click
        If String.IsNullOrEmpty(Me.TxtImei.Text) Then
            MessageBox.Show("شناسه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TxtImei.Focus()
            Exit Sub
        End If


        If Me.Chk_Driver.Checked = True And String.IsNullOrEmpty(Me.TxtDriver.Text) Then
            MessageBox.Show("راننده راانتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TxtDriver.Focus()
            Exit Sub
        End If

        Try
            Using Frm_GenerateQrBarCode_visitor As New FrmGenerateQrBarCode_visitor
                Frm_GenerateQrBarCode_visitor.Label_User.Text = "راننده"
                Frm_GenerateQrBarCode_visitor.type_user = 3
                Frm_GenerateQrBarCode_visitor.Txtname.Text = Me.TxtDriver.Text
                Frm_GenerateQrBarCode_visitor.TxtId.Text = Me.TxtIdDriver.Text
                Frm_GenerateQrBarCode_visitor.TxtIMEI.Text = Me.TxtImei.Text
                Frm_GenerateQrBarCode_visitor.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message, "Frm_Mobile_setting_IMEI", "BtnQR_Driver_Click")
        End Try
    End Sub

    ''' <summary>
    ''' ChkAlwaysShowMoein is offered only while ChBoxAllowToAccessMoein is unticked; ticking the
    ''' latter hides and unticks it.
    ''' </summary>
    Private Sub ChBoxAllowToAccessMoein_CheckedChanged(sender As Object, e As EventArgs) Handles ChBoxAllowToAccessMoein.CheckedChanged

        If ChBoxAllowToAccessMoein.Checked Then
            ChkAlwaysShowMoein.Visible = False
            ChkAlwaysShowMoein.Checked = False
        Else
            ChkAlwaysShowMoein.Visible = True
        End If

    End Sub

    Private Sub CmbFrosh_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Re-formats the box after each change. Text that fails CheckDigit once commas are removed
    ''' becomes "0". Text up to three characters is normalised through CDbl. Longer text is stripped
    ''' of commas, parsed with Val and regrouped in thousands.
    ''' </summary>
    Private Sub TxtMinOrderAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtMinOrderAmount.TextChanged
        If Not CheckDigit(Format(TxtMinOrderAmount.Text.Replace(",", ""), "")) Then
            TxtMinOrderAmount.Text = "0"
            Exit Sub
        End If
        If TxtMinOrderAmount.Text.Length > 3 Then
            ' Assigning Text moves the caret to the start, so an End key is queued to put it back
            ' at the end for further typing.
            SendKeys.Send("{end}")
            Dim st As String
            st = Format(TxtMinOrderAmount.Text.Replace(",", ""), "")
            Dim dblNumber As Double = Val(st)
            ' For example, typing a fifth digit gives "1234" plus "5", that is "12345"; the commas
            ' are stripped, Val gives 12345, and the text becomes "12,345".
            TxtMinOrderAmount.Text = Format(dblNumber, "###,###,###")
        Else
            ' The Double is converted back to a string, so leading zeros drop: "007" becomes "7".
            TxtMinOrderAmount.Text = CDbl(TxtMinOrderAmount.Text)

        End If
    End Sub

    ''' <summary>
    ''' Blocks every non-numeric key, then lets Backspace (8) and Tab (9) through again. The later
    ''' checks override the first because they run afterwards.
    ''' </summary>
    Private Sub TxtMinOrderAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMinOrderAmount.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(9) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Assigning 1 becomes the text "1" and raises TextChanged, which keeps it as "1". Unticking
    ''' only hides the box and keeps its value.
    ''' </summary>
    Private Sub ChkMinOrderAmount_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMinOrderAmount.CheckedChanged
        If ChkMinOrderAmount.Checked = True Then
            TxtMinOrderAmount.Visible = True
            TxtMinOrderAmount.Text = 1
            TxtMinOrderAmount.Focus()
        Else
            TxtMinOrderAmount.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same show-and-reset-to-1 behaviour as ChkMinOrderAmount, for the maximum amount box.
    ''' </summary>
    Private Sub ChkMaxOrderAmount_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMaxOrderAmount.CheckedChanged
        If ChkMaxOrderAmount.Checked = True Then
            TxtMaxOrderAmount.Visible = True
            TxtMaxOrderAmount.Text = 1
            TxtMaxOrderAmount.Focus()
        Else
            TxtMaxOrderAmount.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same digit, Backspace and Tab filter as TxtMinOrderAmount_KeyPress.
    ''' </summary>
    Private Sub TxtMaxOrderAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMaxOrderAmount.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(9) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same validate, normalise and thousands-grouping steps as TxtMinOrderAmount_TextChanged.
    ''' </summary>
    Private Sub TxtMaxOrderAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtMaxOrderAmount.TextChanged
        If Not CheckDigit(Format(TxtMaxOrderAmount.Text.Replace(",", ""), "")) Then
            TxtMaxOrderAmount.Text = "0"
            Exit Sub
        End If
        If TxtMaxOrderAmount.Text.Length > 3 Then
            SendKeys.Send("{end}")
            Dim st As String
            st = Format(TxtMaxOrderAmount.Text.Replace(",", ""), "")
            Dim dblNumber As Double = Val(st)
            TxtMaxOrderAmount.Text = Format(dblNumber, "###,###,###")
        Else
            TxtMaxOrderAmount.Text = CDbl(TxtMaxOrderAmount.Text)

        End If
    End Sub

    ''' <summary>
    ''' Same show-and-reset-to-1 behaviour as the order amount checkboxes.
    ''' </summary>
    Private Sub chkCheckEXPDateInBacksell_CheckedChanged(sender As Object, e As EventArgs) Handles chkCheckEXPDateInBacksell.CheckedChanged
        If chkCheckEXPDateInBacksell.Checked = True Then
            TxtCheckEXPDateInBacksell.Visible = True
            TxtCheckEXPDateInBacksell.Text = 1
            TxtCheckEXPDateInBacksell.Focus()
        Else
            TxtCheckEXPDateInBacksell.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same validate, normalise and grouping steps as TxtMinOrderAmount_TextChanged.
    ''' </summary>
    Private Sub TxtCheckEXPDateInBacksell_TextChanged(sender As Object, e As EventArgs) Handles TxtCheckEXPDateInBacksell.TextChanged
        If Not CheckDigit(Format(TxtCheckEXPDateInBacksell.Text.Replace(",", ""), "")) Then
            TxtCheckEXPDateInBacksell.Text = "0"
            Exit Sub
        End If
        If TxtCheckEXPDateInBacksell.Text.Length > 3 Then
            SendKeys.Send("{end}")
            Dim st As String
            st = Format(TxtCheckEXPDateInBacksell.Text.Replace(",", ""), "")
            Dim dblNumber As Double = Val(st)
            TxtCheckEXPDateInBacksell.Text = Format(dblNumber, "###,###,###")
        Else
            TxtCheckEXPDateInBacksell.Text = CDbl(TxtCheckEXPDateInBacksell.Text)

        End If
    End Sub

    ''' <summary>
    ''' Same digit, Backspace and Tab filter as the amount boxes.
    ''' </summary>
    Private Sub TxtCheckEXPDateInBacksell_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCheckEXPDateInBacksell.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(9) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' ChkPeopleDiscount and ChkKalaGroupDiscount exclude each other: ticking one unticks the
    ''' other. Both may be unticked at the same time.
    ''' </summary>
    Private Sub ChkPeopleDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPeopleDiscount.CheckedChanged
        If ChkPeopleDiscount.Checked Then
            ChkKalaGroupDiscount.Checked = False
        End If
    End Sub

    Private Sub ChkKalaGroupDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKalaGroupDiscount.CheckedChanged
        If ChkKalaGroupDiscount.Checked Then
            ChkPeopleDiscount.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same show-and-reset-to-1 behaviour as the order amount checkboxes.
    ''' </summary>
    Private Sub chkMaxdeliveryday_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaxdeliveryday.CheckedChanged
        If chkMaxdeliveryday.Checked = True Then
            TxtMaxdeliveryday.Visible = True
            TxtMaxdeliveryday.Text = 1
            TxtMaxdeliveryday.Focus()
        Else
            TxtMaxdeliveryday.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same validate, normalise and grouping steps as TxtMinOrderAmount_TextChanged.
    ''' </summary>
    Private Sub TxtMaxdeliveryday_TextChanged(sender As Object, e As EventArgs) Handles TxtMaxdeliveryday.TextChanged
        If Not CheckDigit(Format(TxtMaxdeliveryday.Text.Replace(",", ""), "")) Then
            TxtMaxdeliveryday.Text = "0"
            Exit Sub
        End If
        If TxtMaxdeliveryday.Text.Length > 3 Then
            SendKeys.Send("{end}")
            Dim st As String
            st = Format(TxtMaxdeliveryday.Text.Replace(",", ""), "")
            Dim dblNumber As Double = Val(st)
            TxtMaxdeliveryday.Text = Format(dblNumber, "###,###,###")
        Else
            TxtMaxdeliveryday.Text = CDbl(TxtMaxdeliveryday.Text)

        End If
    End Sub

    ''' <summary>
    ''' Same digit, Backspace and Tab filter as the amount boxes.
    ''' </summary>
    Private Sub TxtMaxdeliveryday_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMaxdeliveryday.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(8) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(9) Then
            e.Handled = False
        End If

    End Sub
End Class
