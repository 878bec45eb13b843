' Shows a profile for one item: the user picks it from the Kala_List dialog or by barcode in TxtS,
' and the form then fills the item's details, stock balance, image and a grid of invoice data.
' Item data reaches the form through shared variables such as Tmp_Namkala, IdKala, DK, DK_KOL and
' DK_JOZ, set either by the dialog or by CalculateKalaBarcode, and an empty Tmp_Namkala means
' nothing was chosen. Rb1 and Rb2 choose between two grid modes: DGV2 is loaded by
' FileAllCustomer_GetFactor and DGV3 by GetEndCust_GetFactor, with TxtCount as the row count. The
' LoadForm flag keeps event handlers from reloading while Load is still setting controls. Each
' query method opens ConectionBank when it is not open and closes it afterwards, including on
' error.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FrmProfileKala
    Inherits System.Windows.Forms.Form

#Region "Var"

#End Region

#Region "Methodes/Functions"

    ''' <summary>
    ''' Works out the remaining stock of one item and shows it in TxtMandeKol and TxtMandeJoz,
    ''' colouring both boxes by sign. Exceptions are swallowed after closing the connection, so a
    ''' failure leaves the boxes as they were.
    ''' </summary>
    Private Sub GetCountKala(ByVal IdKala As Int64)
        Try

            Dim Reader As SqlDataReader = Nothing
            ' VB evaluates the comparisons left to right, (State = Open) = False, so this reads
            ' "if the connection is not open".
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' Each source row is tagged with a Pre code. Codes 0, 1, 1.5 and 4 count as incoming:
            ' opening stock, buy invoices with Stat 0, transfers into a non-production store, and
            ' returned sales. Codes 2, 3, 5 and 6 count as outgoing: returned buys, sell invoices
            ' with Stat 3, damage, and transfers out of a non-production store. Each column is
            ' Round(incoming - outgoing, 2), and isnull turns "no rows" into 0. For example, buy
            ' 10, sell 3 and damage 1 give Kol = 6.
            Using Command As New SqlCommand("SELECT isnull(Round(Sum(InKol) - Sum(OutKol), 2),0) AS Kol ,isnull(Round(Sum(InJoz) - Sum(OutJoz), 2),0) AS Joz ,isnull(Round(Sum(InVahed3) - Sum(OutVahed3), 2),0) AS Vahed3 FROM ( SELECT InKol = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 1.5 THEN Round(Kol, 2) ELSE 0 END ,InJoz = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 1.5 THEN Joz ELSE 0 END ,OutKol = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 6 THEN Round(Kol, 2) ELSE 0 END ,OutJoz = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 6 THEN Joz ELSE 0 END ,InVahed3 = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 1.5 THEN Round(Vahed3, 2) ELSE 0 END ,OutVahed3 = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 6 THEN Round(Vahed3, 2) ELSE 0 END FROM ( SELECT Pre = 1 ,KalaFactorBuy.KolCount AS Kol ,KalaFactorBuy.JozCount AS Joz ,KalaFactorBuy.Vahed3 FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 ) AND (ListFactorBuy.Stat = 0) AND (KalaFactorBuy.IdKala = " & IdKala & ") UNION ALL SELECT Pre = 2 ,KalaFactorBackBuy.KolCount AS Kol ,KalaFactorBackBuy.JozCount AS Joz ,KalaFactorBackBuy.Vahed3 FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName WHERE ( KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1 ) AND (KalaFactorBackBuy.IdKala = " & IdKala & ") UNION ALL SELECT Pre = 3 ,KalaFactorSell.KolCount AS Kol ,KalaFactorSell.JozCount AS Joz ,KalaFactorSell.Vahed3 FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 ) AND (ListFactorSell.Stat = 3) AND (KalaFactorSell.IdKala = " & IdKala & ") UNION ALL SELECT Pre = 4 ,KalaFactorBackSell.KolCount AS Kol ,KalaFactorBackSell.JozCount AS Joz ,KalaFactorBackSell.Vahed3 FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND (KalaFactorBackSell.IdKala = " & IdKala & ") UNION ALL SELECT Pre = 5 ,KalaFactorDamage.KolCount AS Kol ,KalaFactorDamage.JozCount AS Joz ,KalaFactorDamage.Vahed3 FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND (KalaFactorDamage.IdKala = " & IdKala & ") UNION ALL SELECT Pre = 0 ,Count_Kol AS Kol ,Count_Joz AS Joz ,vahed3 FROM Define_PrimaryKala WHERE IdKala = " & IdKala & " UNION ALL SELECT Pre = 1.5 ,Tranlate_Anbar.Kol AS Kol ,Tranlate_Anbar.joz AS Joz ,0 AS vahed3 FROM Tranlate_Anbar LEFT JOIN Define_Anbar ON Define_Anbar.ID = IdTwoAnbar WHERE IdKala = " & IdKala & " AND IdTwoAnbar NOT IN ( SELECT id FROM Define_Anbar WHERE production = 'True' ) AND IdTwoAnbar > 0 UNION ALL SELECT Pre = 6 ,Tranlate_Anbar.Kol AS Kol ,Tranlate_Anbar.joz AS Joz ,0 AS vahed3 FROM Tranlate_Anbar LEFT JOIN Define_Anbar ON Define_Anbar.ID = IdoneAnbar WHERE IdKala = " & IdKala & " AND IdoneAnbar NOT IN ( SELECT id FROM Define_Anbar WHERE production = 'True' ) AND IdoneAnbar > 0 ) AS AllKala ) AS AllData", ConectionBank)
                Reader = Command.ExecuteReader
                ' An aggregate query without GROUP BY always yields one row, so the HasRows branch
                ' runs even for an item with no movements, showing 0.
                Reader.Read()
                If Reader.HasRows Then

                    TxtMandeKol.Text = Reader.Item("Kol")
                    TxtMandeJoz.Text = Reader.Item("Joz")


                End If
                If ConectionBank.State = ConnectionState.Closed = False Then
                    ConectionBank.Close()
                End If
                ' CLng rounds the balance before the sign test, so a balance of 0.4 becomes 0 and
                ' is shown as Gainsboro rather than green.
                If CLng(TxtMandeKol.Text) = 0 Then
                    TxtMandeKol.BackColor = Color.Gainsboro
                    TxtMandeJoz.BackColor = Color.Gainsboro
                ElseIf CLng(TxtMandeKol.Text) > 0 Then
                    TxtMandeKol.BackColor = Color.Green
                    TxtMandeJoz.BackColor = Color.Green

                Else
                    TxtMandeKol.BackColor = Color.Pink
                    TxtMandeJoz.BackColor = Color.Pink
                End If
            End Using

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Restricts TxtCount to digit keys. Every other key is first marked handled, then Backspace
    ''' and Tab are released again, so the order of these checks matters.
    ''' </summary>
    Private Sub TxtCount_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCount.KeyPress


        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If
        'AllowBackSpace==============================================================================
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        'AllowTab KeyPres============================================================================
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

#End Region

#Region "Event"

    ''' <summary>
    ''' Each stock-method radio button reloads through GetEndCust_GetFactor only on the button that
    ''' becomes checked. CheckedChanged also fires on the button that is cleared, and this test
    ''' keeps that event from causing a second load.
    ''' </summary>
    Private Sub RdoVizheh_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoVizheh.CheckedChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If RdoVizheh.Checked Then
            GetEndCust_GetFactor()
        End If
    End Sub

    Private Sub RdoFifo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoFifo.CheckedChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If RdoFifo.Checked Then
            GetEndCust_GetFactor()
        End If

    End Sub

    Private Sub RdoMozon_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoMozon.CheckedChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If RdoMozon.Checked Then
            GetEndCust_GetFactor()
        End If
    End Sub

    ''' <summary>
    ''' Switches between the two grid modes. When checked, it shows DGV2 with a default count of 10
    ''' and loads through FileAllCustomer_GetFactor, which also needs LState. Otherwise it shows
    ''' DGV3 and Tallmonk with a default of 3 and loads through GetEndCust_GetFactor.
    ''' </summary>
    Private Sub Rb1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Rb1.CheckedChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If Rb1.Checked Then
            ' Assigning TxtCount raises TxtCount_TextChanged when the text actually changes, and
            ' that handler loads the grid as well.
            TxtCount.Text = 10
            DGV2.Visible = True
            DGV3.Visible = False
            Tallmonk.Visible = False
            Label13.Visible = False
            CmbFac.Enabled = True
            If TxtCount.Text = "" Or LState.Text = "" Or Lidkala.Text = "" Then Exit Sub
            FileAllCustomer_GetFactor()
        Else
            TxtCount.Text = 3
            DGV2.Visible = False
            DGV3.Visible = True
            CmbFac.Enabled = False
            Tallmonk.Visible = True
            Label13.Visible = True
            If TxtCount.Text = "" Or Lidkala.Text = "" Then Exit Sub
            GetEndCust_GetFactor()
        End If
    End Sub

    ''' <summary>
    ''' Keeps TxtCount valid for the current mode and reloads the grid. Any value that fails
    ''' CheckDigitWithOutpoint or is zero or less is replaced by the mode default (10 or 3).
    ''' </summary>
    Private Sub TxtCount_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCount.TextChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If Rb1.Checked = True Then
            If CheckDigitWithOutpoint(Format(TxtCount.Text.Replace(",", ""), "")) = False Then
                ' Resetting the text re-enters this handler with the default value, and that
                ' nested call loads the grid. The outer call then continues and loads again. For
                ' example, typing 0 in Rb1 mode produces "10" and two loads.
                TxtCount.Text = 10
            Else
                If CLng(TxtCount.Text) <= 0 Then
                    TxtCount.Text = 10

                End If
            End If
            If TxtCount.Text = "" Or LState.Text = "" Or Lidkala.Text = "" Then Exit Sub
            FileAllCustomer_GetFactor()
        Else
            If CheckDigitWithOutpoint(Format(TxtCount.Text.Replace(",", ""), "")) = False Then
                TxtCount.Text = 3
            Else
                If CLng(TxtCount.Text) <= 0 Then
                    TxtCount.Text = 3
                End If
            End If
            GetEndCust_GetFactor()
        End If
    End Sub

    ''' <summary>
    ''' Numbers the rows of DGV2 from 1. Each row's index + 1 is drawn 40 pixels in from the grid's
    ''' right edge, level with the row. The header caption is redrawn at y = 6 on every row paint.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Only matters in Rb1 mode, where the selected invoice type sets LState through
    ''' GetStateFactor. If count, state or item id is missing, the total label Tallmonw is set to
    ''' "0" instead of loading.
    ''' </summary>
    Private Sub CmbFac_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbFac.SelectedIndexChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If Rb1.Checked Then
            LState.Text = GetStateFactor(CmbFac.Text)
            If TxtCount.Text = "" Or LState.Text = "" Or Lidkala.Text = "" Then
                Tallmonw.Text = "0"
                Exit Sub
            End If
            FileAllCustomer_GetFactor()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the item's cost data. Any exception from GetKalaCostRelation is ignored here.
    ''' </summary>
    Private Sub CbCity_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If Not LoadForm Then
            Exit Sub
        End If
        Try
            GetKalaCostRelation()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV3_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV3.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DGV3.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV3.DefaultCellStyle.Font, b, DGV3.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV3.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV3.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Checks the user's access code for "F195" before anything else. "-1" passes with no further
    ''' test, an empty code closes the form, and otherwise a first character of 0 closes the form.
    ''' For example, "0..." is refused and "1..." continues.
    ''' </summary>
    Private Sub FrmProfileKala_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F195")

        If Access_Form = "-1" Then

        ElseIf String.IsNullOrEmpty(Access_Form) Then
            MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        Else
            Dim k As Double = Access_Form.Substring(0, 1)
            If k = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If

        ' LoadForm stays False while the combo index and the stock-method radios are set, so their
        ' change handlers return without querying. It becomes True just before Rb1 is checked.
        LoadForm = False

        TxtS.Focus()
        Application.DoEvents()

        CmbFac.SelectedIndex = 2
        Get_SodType(RdoMozon, RdoFifo, RdoVizheh, RdoFifoWMA)
        LoadForm = True
        Rb1.Checked = True
        ' Tmp_Namkala is cleared before the picker opens, so it is still empty afterwards when no
        ' item was chosen, and the group boxes are then disabled.
        Tmp_Namkala = ""
        Dim L3 As New Kala_List
        L3.ShowDialog()
        If Tmp_Namkala <> "" Then
            EnableOrDisable(True)
            Application.DoEvents()
            TxtKalaId.Text = IdKala
            TxtIdManual.Text = Manualid
            TxtKalaName.Text = Tmp_Namkala
            TxtKalaOneGroup.Text = Tmp_OneGroup
            TxtKalaTwoGroup.Text = Tmp_TwoGroup
            TxtKalaKol.Text = DK_KOL
            TxtKalaJoz.Text = DK_JOZ
            Dk_Kala = DK
            Lidkala.Text = TxtKalaId.Text
            LState.Text = GetStateFactor(CmbFac.Text)
            ' The RdoVizheh method is hidden when the item has neither ExpState nor PartNumber set
            ' to 1.
            If ExpState = 0 And PartNumber = 0 Then
                RdoVizheh.Visible = False
            End If

            If (ExpState = 1 Or PartNumber = 1) And batchnumber <> "" Then
                TxtBatch.Text = batchnumber
            End If
            GetKalaCostRelation()
            ' The mode handler is called directly because Rb1's checked state may not change here,
            ' and the grid still needs a load for the new item. The same sequence runs in
            ' TxtS_KeyDown.
            Rb1_CheckedChanged(Nothing, e)

            ' The trimmed id text is converted implicitly to the Int64 parameter.
            GetCountKala(TxtKalaId.Text.Trim)
            GetKalaIamge()
            GetKalaSabad(TxtKalaId.Text.Trim)
        Else
            EnableOrDisable(False)
            Application.DoEvents()
        End If

    End Sub
    ''' <summary>
    ''' Shows the first catalogue image stored for the item in Lidkala. A NULL image or any error
    ''' clears the picture. When there is no image row, the current picture is left as it is.
    ''' SqlDataAdapter.Fill opens and closes a closed connection by itself.
    ''' </summary>
    Private Sub GetKalaIamge()
        Try
            If Lidkala.Text <> "" Then
                Dim DTImgKlMax As New DataTable
                Dim SdaImgKlMax As New SqlClient.SqlDataAdapter("SELECT TOP 1 CatalogKalaImage.IMAGE as ImageKala FROM CatalogKalaImage WHERE CatalogKalaImage.IdKala =" & CLng(Lidkala.Text) & "", ConectionBank)
                SdaImgKlMax.Fill(DTImgKlMax)
                If DTImgKlMax.Rows.Count > 0 Then
                    If Not DTImgKlMax.Rows(0).Item("ImageKala") Is DBNull.Value Then
                        If DTImgKlMax.Rows(0).Item("ImageKala") IsNot Nothing Then
                            PCImage.Image = ByteToImageCategory(DTImgKlMax.Rows(0).Item("ImageKala"))
                            PCImage.SizeMode = PictureBoxSizeMode.StretchImage
                        Else
                            PCImage.Image = Nothing
                        End If
                    Else
                        PCImage.Image = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            PCImage.Image = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Decodes image bytes into a new Bitmap that does not depend on the stream. This lets the
    ''' stream and the source image be disposed here, since an Image from Image.FromStream needs its
    ''' stream kept open. The result is also stored in ImgKala, and Nothing is returned if decoding
    ''' fails.
    ''' </summary>
    Private Function ByteToImageCategory(ByVal b As Byte()) As Image
        Try
            Using ms As New MemoryStream(b)
                Using Src As Image = Image.FromStream(ms)
                    ImgKala = New Bitmap(Src)
                End Using
                Return ImgKala
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Decodes a Base64 image string. Spaces are turned back into '+', because '+' in Base64 text
    ''' can arrive as a space after form-style URL decoding. The stream is left open, as
    ''' Image.FromStream needs it for the life of the image.
    ''' </summary>
    Public Function StringToImage(ByVal base64string As String) As Image

        Dim ms As New IO.MemoryStream()
        Dim base64 As String = base64string.Replace(" ", "+")
        Dim imagebytes As Byte() = Convert.FromBase64String(base64)
        ms = New IO.MemoryStream(imagebytes)
        Return Image.FromStream(ms)
    End Function
    ''' <summary>
    ''' Enables or disables the four group boxes together, so the item panels are usable only while
    ''' an item is loaded.
    ''' </summary>
    Private Sub EnableOrDisable(ByVal State As Boolean)
        GroupBox1.Enabled = State
        GroupBox2.Enabled = State
        GroupBox6.Enabled = State
        GropBoxMojodi.Enabled = State

    End Sub
    ''' <summary>
    ''' Looks an item up by barcode and fills the same shared variables that the Kala_List dialog
    ''' sets. An empty or whitespace barcode, an unknown barcode or an error leaves Tmp_Namkala
    ''' empty, which callers treat as "no item".
    ''' </summary>
    Private Sub CalculateKalaBarcode(ByVal Barcode As String)
        Try
            If String.IsNullOrEmpty(Barcode.TrimStart) Then
                Tmp_Namkala = ""
            Else

                ' State 1 is ConnectionState.Open, and 0 further down is Closed; the same
                ' left-to-right comparison gives "not open" and "not closed".
                If ConectionBank.State = 1 = False Then
                    ConectionBank.Open()
                End If

                Dim Red As SqlDataReader = Nothing
                ' The barcode is matched through Define_MultyBarcod and TOP 1 keeps one item. The
                ' store is the user's SettingProgram.IdAnbar, or the first Define_Anbar row when
                ' the user has none. When DK is 1, the query returns DK_KOL as 1/DK_JOZ and DK_JOZ
                ' as 1.
                Using Cmd As New SqlCommand("SELECT Idkala,namKala,DK,DK_KOL=case when dk=1 then 1/DK_JOZ else DK_KOL end,DK_JOZ=case when dk=1 then 1 else 0 end,Vahed,IdAnbar,Define_Anbar.nam As NamAnbar,NamOne,NamTwo FROM (SELECT TOP 1 Define_Kala.Id As Idkala,Define_Kala.Nam As namKala,Define_Kala.DK,Define_Kala.DK_KOL,Define_Kala.DK_JOZ,Define_OneGroup.NamOne,Define_TwoGroup.NamTwo,Define_Vahed.Nam AS Vahed ,IdAnbar= CASE WHEN (SELECT IdAnbar FROM SettingProgram WHERE IdUser =" & Id_User & ") IS NULL THEN (SELECT Top 1 Id  FROM Define_Anbar) ELSE (SELECT IdAnbar FROM SettingProgram  WHERE IdUser =" & Id_User & ") END FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id inner join Define_MultyBarcod on Define_MultyBarcod.idkala=Define_Kala.Id WHERE Define_MultyBarcod.BarCode  =@BarCode) As ListKala INNER JOIN Define_Anbar On Define_Anbar.ID =Listkala.IdAnbar ", ConectionBank)
                    Cmd.Parameters.Add("@BarCode", SqlDbType.NVarChar).Value = Barcode
                    Red = Cmd.ExecuteReader
                End Using
                If Red.HasRows Then
                    Red.Read()
                    Tmp_OneGroup = Red.Item("NamOne")
                    Tmp_TwoGroup = Red.Item("NamTwo")
                    Tmp_Namkala = Red.Item("namKala")
                    IdKala = Red.Item("Idkala")
                    namAnbar = Red.Item("NamAnbar")
                    Idanbar = Red.Item("IdAnbar")
                    DK = Red.Item("DK")
                    ' Unit values are taken from the row only when DK is set; otherwise both are
                    ' zeroed, so the form shows 0 for them.
                    If DK = True Then
                        DK_JOZ = Red.Item("DK_JOZ")
                        DK_KOL = Red.Item("DK_KOL")
                    Else
                        DK_JOZ = 0
                        DK_KOL = 0
                    End If
                    Red.Close()
                Else
                    Tmp_OneGroup = ""
                    Tmp_TwoGroup = ""
                    Tmp_Namkala = ""
                    namAnbar = ""
                End If
                If ConectionBank.State = 0 = False Then
                    ConectionBank.Close()
                End If
            End If
        Catch ex As Exception
            If ConectionBank.State = 0 = False Then
                ConectionBank.Close()
            End If
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            Tmp_Namkala = ""
            namAnbar = ""
            ' Logs the message and stack trace under this form and method name after clearing the
            ' shared fields.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmProfileKala", "CalculateKalaBarcode")
        End Try
    End Sub
    ''' <summary>
    ''' Space opens the item picker, and Enter looks up the typed barcode. Both then fall through to
    ''' the same fill sequence as FrmProfileKala_Load. For any other key Tmp_Namkala is not cleared,
    ''' so the block below acts on whatever value it already holds.
    ''' </summary>
    Private Sub TxtS_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtS.KeyDown
        If e.KeyCode = Keys.Space Then

            Tmp_Namkala = ""
            Dim L3 As New Kala_List
            L3.ShowDialog()
        ElseIf e.KeyCode = Keys.Enter Then
            Tmp_Namkala = ""
            If TxtS.Text <> "" Then
                CalculateKalaBarcode(TxtS.Text)
            End If
        End If
        If Tmp_Namkala <> "" Then
            EnableOrDisable(True)
            Application.DoEvents()
            TxtKalaId.Text = IdKala
            TxtIdManual.Text = Manualid
            TxtKalaName.Text = Tmp_Namkala
            TxtKalaOneGroup.Text = Tmp_OneGroup
            TxtKalaTwoGroup.Text = Tmp_TwoGroup
            TxtKalaKol.Text = DK_KOL
            TxtKalaJoz.Text = DK_JOZ
            Dk_Kala = DK
            Lidkala.Text = TxtKalaId.Text
            LState.Text = GetStateFactor(CmbFac.Text)
            If ExpState = 0 And PartNumber = 0 Then
                RdoVizheh.Visible = False
            End If

            If (ExpState = 1 Or PartNumber = 1) And batchnumber <> "" Then
                TxtBatch.Text = batchnumber
            End If
            GetKalaCostRelation()
            Rb1_CheckedChanged(Nothing, e)

            GetCountKala(TxtKalaId.Text.Trim)
            GetKalaIamge()
            GetKalaSabad(TxtKalaId.Text.Trim)
        Else
            EnableOrDisable(False)
            Application.DoEvents()
        End If

    End Sub


    ''' <summary>
    ''' Opens a web page through the operating system's default handler.
    ''' </summary>
    Private Sub TSBtnVideo_Click(sender As System.Object, e As System.EventArgs) Handles TSBtnVideo.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/inquiry-of-goods/")
    End Sub

    Private Sub RdoFifoWMA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoFifoWMA.CheckedChanged
        If Not LoadForm Then
            Exit Sub
        End If
        If RdoFifoWMA.Checked Then
            GetEndCust_GetFactor()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Rb1_CheckedChanged with the branches swapped: checked means DGV3 mode with a
    ''' default count of 3, unchecked means DGV2 mode with 10.
    ''' </summary>
    Private Sub Rb2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Rb2.CheckedChanged

        If Not LoadForm Then
            Exit Sub
        End If
        If Rb2.Checked Then
            TxtCount.Text = 3
            DGV2.Visible = False
            DGV3.Visible = True
            CmbFac.Enabled = False
            Tallmonk.Visible = True
            Label13.Visible = True
            If TxtCount.Text = "" Or Lidkala.Text = "" Then Exit Sub
            GetEndCust_GetFactor()
        Else
            TxtCount.Text = 10
            DGV2.Visible = True
            DGV3.Visible = False
            Tallmonk.Visible = False
            Label13.Visible = False
            CmbFac.Enabled = True
            If TxtCount.Text = "" Or LState.Text = "" Or Lidkala.Text = "" Then Exit Sub
            FileAllCustomer_GetFactor()
        End If
    End Sub

#End Region

End Class
