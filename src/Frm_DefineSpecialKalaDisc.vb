' Manages the Define_KalaSpecialDisc table, which holds products with their discount percent,
' price and count. Get_Kala fills grid DGV1 when the form loads and again after each save or
' delete. Btn_New sets State to 0 (insert) and Button1 sets it to 1 (update), and Btn_Save reads
' State to pick INSERT or UPDATE. A product is picked in the modal Kala_List dialog, and its
' result is read from the shared values Tmp_Namkala, IdKala, IdcodeOne_Kala and Idcodetwo_Kala
' once the dialog closes. The shared ConectionBank is opened before each command and closed after
' it, including on error paths.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.ComponentModel
Public Class Frm_DefineSpecialKalaDisc
    ''' <summary>
    ''' Btn_Save inserts when State is 0 and updates otherwise. Integer defaults to 0, so a save
    ''' before New or Edit is pressed runs the insert path.
    ''' </summary>
    Dim State As Integer
#Region "ذخیره کالا جدید"
    ''' <summary>
    ''' Sets up an insert. The numeric boxes are reset to "0" rather than emptied, and the ID boxes
    ''' are cleared so the next product pick fills them.
    ''' </summary>
    Private Sub Btn_New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_New.Click
        Try
            State = 0
            Txt_NamKala.Enabled = True
            Txt_Darsad.Enabled = True
            Txt_Count.Enabled = True
            Txt_Mon.Enabled = True

            Txt_NamKala.Clear()
            Txt_Darsad.Text = "0"
            Txt_Count.Text = "0"
            Txt_Mon.Text = "0"

            Txt_IdKala.Clear()
            Txt_IdCodeOne.Clear()
            Txt_IdCodeTwo.Clear()
            Txt_NamKala.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds a fresh DataSet table to the grid on every call, so rows deleted or changed in the
    ''' database disappear from view. Because AutoGenerateColumns is off, only the grid's predefined
    ''' Cln_* columns show. Errors are swallowed after the connection is closed.
    ''' </summary>
    Private Sub Get_Kala()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            DGV1.ReadOnly = False

            Dim Ds_Kala As New DataSet
            Dim QueryKala As String = "select IdKala,NameKala,IdCodeOne,IdCodeTwo,DarsadDisc,FeKolKala,KolCountKala from Define_KalaSpecialDisc"
            Dim Da_Kala As New SqlDataAdapter(QueryKala, DataSource)
            Da_Kala.Fill(Ds_Kala, "GetKalaSpecialDisc")
            DGV1.AutoGenerateColumns = False
            DGV1.DataSource = Ds_Kala.Tables("GetKalaSpecialDisc")

            ' The grid ends read-only, so values are changed only through the text boxes and
            ' Btn_Save.
            DGV1.ReadOnly = True
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
#End Region

#Region "ویرایش کالا"
    ''' <summary>
    ''' Sets State to 1, resets the inputs and then copies the current grid row into them. The name
    ''' box is disabled afterwards because the update changes only discount, price and count. If
    ''' reading a cell throws, the catch skips that disabling step, and the name box stays enabled
    ''' with the reset values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        State = 1
        Txt_NamKala.Enabled = True
        Txt_Darsad.Enabled = True
        Txt_Count.Enabled = True
        Txt_Mon.Enabled = True
        Txt_NamKala.Clear()
        Txt_IdKala.Clear()
        Txt_Darsad.Text = "0"
        Txt_Count.Text = "0"
        Txt_Mon.Text = "0"
        Txt_IdCodeOne.Clear()
        Txt_IdCodeTwo.Clear()
        Txt_Mon.Focus()

        Try
            ' With no rows there is nothing to edit, and the inputs keep their reset values.
            If DGV1.Rows.Count > 0 Then
                Txt_NamKala.Text = DGV1.Item("Cln_NamKala", DGV1.CurrentRow.Index).Value.ToString

                Txt_IdKala.Text = DGV1.Item("Cln_IdKala", DGV1.CurrentRow.Index).Value.ToString
                Txt_IdCodeOne.Text = DGV1.Item("Cln_IdcodeOne", DGV1.CurrentRow.Index).Value.ToString
                Txt_IdCodeTwo.Text = DGV1.Item("Cln_IdCodeTwo", DGV1.CurrentRow.Index).Value.ToString
                Txt_Darsad.Text = DGV1.Item("Cln_DarsadVizhe", DGV1.CurrentRow.Index).Value
                Txt_Count.Text = DGV1.Item("Cln_CountKala", DGV1.CurrentRow.Index).Value
                Txt_Mon.Text = DGV1.Item("Cln_Mon", DGV1.CurrentRow.Index).Value

            End If
            Txt_NamKala.Enabled = False
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "انتخاب کالا"
    ''' <summary>
    ''' Any key pressed in the name box opens the Kala_List picker instead of typing a character. A
    ''' non-empty Tmp_Namkala after the dialog closes means a product was chosen. The grid scan
    ''' rejects a product that is already listed, warns, and keeps the earlier text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_NamKala.KeyPress
        Using frm As New Kala_List
            frm.ShowDialog()
            If Tmp_Namkala <> "" Then
                Try
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    For i As Integer = 0 To DGV1.Rows.Count - 1 Step 1
                        ' Compares each grid row's Cln_IdKala with the IdKala returned by the
                        ' picker. Any match blocks the selection.
                        If IIf(DGV1.Item("Cln_IdKala", i).Value Is DBNull.Value, 0, CLng(DGV1.Item("Cln_IdKala", i).Value)) = IdKala Then
                            MessageBox.Show("  کالای {" & Tmp_Namkala & "} قبلا وارد شده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                            Exit Sub
                        End If
                    Next
                    Txt_IdKala.Text = IdKala
                    Txt_NamKala.Text = Tmp_Namkala
                    Txt_IdCodeOne.Text = IdcodeOne_Kala
                    Txt_IdCodeTwo.Text = Idcodetwo_Kala
                    Txt_Mon.Focus()
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

                Catch ex As Exception
                    ' On failure, resets the shared AllSelectKala array to a single element at
                    ' index 0.
                    ReDim AllSelectKala(0)
                End Try

            Else
                ' The dialog closed without a choice, so the product fields are blanked.
                Txt_IdKala.Text = ""
                Txt_NamKala.Text = ""
                Txt_IdCodeOne.Text = ""
                Txt_IdCodeTwo.Text = ""

            End If
        End Using
    End Sub
#End Region 

#Region "ذخیره و ویرایش کالا"
    ''' <summary>
    ''' Locks the inputs, then inserts or updates according to State, reloads the grid, and sends
    ''' any exception to GetError with the form and method names.
    ''' </summary>
    Private Sub Btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Save.Click
        Txt_NamKala.Enabled = False
        Txt_Darsad.Enabled = False
        Txt_Count.Enabled = False
        Txt_Mon.Enabled = False

        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            If State = 0 Then
                Try
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    Dim Count As Integer = 0
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    ' A database-side duplicate check that complements the grid scan in the pick
                    ' handlers. It keys on the product ID text.
                    Using cm As New SqlCommand("select count(idkala) from Define_KalaSpecialDisc where idkala=@IdKala", ConectionBank)
                        cm.Parameters.AddWithValue("@IdKala", Txt_IdKala.Text)
                        ' COUNT always returns a number, so a product not yet stored gives 0 and
                        ' the insert goes ahead.
                        Count = cm.ExecuteScalar
                    End Using
                    If Count > 0 Then
                        MessageBox.Show("کالای مورد نظر قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                        Exit Sub
                    End If
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                Catch ex As Exception
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                End Try
                ' If the duplicate check itself throws, its catch only closes the connection, and
                ' execution still reaches this insert.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                ' The insert takes the name, IdKala and IdCodeOne from the text boxes, so it
                ' stores the product shown in the inputs.
                Using cm As New SqlCommand("INSERT INTO Define_KalaSpecialDisc(NameKala,IdKala,IdCodeOne,IdCodeTwo,DarsadDisc,FeKolKala,KolCountKala) Values(@NameKala,@IdKala,@IdCodeOne,@IdCodeTwo,@DarsadDisc,@FeKolKala,@KolCountKala);SELECT @@IDENTITY", ConectionBank)
                    cm.Parameters.AddWithValue("@NameKala", SqlDbType.NVarChar).Value = Txt_NamKala.Text
                    cm.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = Txt_IdKala.Text
                    cm.Parameters.AddWithValue("@IdCodeOne", SqlDbType.BigInt).Value = Txt_IdCodeOne.Text
                    cm.Parameters.AddWithValue("@IdCodeTwo", SqlDbType.BigInt).Value = Txt_IdCodeTwo.Text
                    cm.Parameters.AddWithValue("@DarsadDisc", SqlDbType.Float).Value = Txt_Darsad.Text
                    ' CDbl converts the grouped price text back to a number. For example,
                    ' "1,250,000" becomes 1250000 under a culture whose group separator is a
                    ' comma.
                    cm.Parameters.AddWithValue("@FeKolKala", SqlDbType.Float).Value = CDbl(Txt_Mon.Text.ToString)
                    cm.Parameters.AddWithValue("@KolCountKala", SqlDbType.Float).Value = Txt_Count.Text
                    cm.ExecuteNonQuery()
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            Else
                ' The update path changes only DarsadDisc, FeKolKala and KolCountKala. The name
                ' and codes stay as stored, and every row with that idkala is updated.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Using cm As New SqlCommand("update Define_KalaSpecialDisc set  DarsadDisc=@DarsadDisc,FeKolKala=@FeKolKala,KolCountKala=@KolCountKala where idkala = @IdKala", ConectionBank)
                    cm.Parameters.AddWithValue("@DarsadDisc", SqlDbType.Float).Value = Txt_Darsad.Text
                    cm.Parameters.AddWithValue("@FeKolKala", SqlDbType.Float).Value = CDbl(Txt_Mon.Text.ToString)
                    cm.Parameters.AddWithValue("@KolCountKala", SqlDbType.Float).Value = Txt_Count.Text
                    cm.Parameters.AddWithValue("@IdKala", Txt_IdKala.Text)
                    cm.ExecuteNonQuery()
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            End If
            ' Get_Kala closes the connection itself, so the following close only guards the case
            ' where it is still open.
            Get_Kala()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineSpecialKalaDisc", "Btn_Save_Click")
        End Try
    End Sub
#End Region

#Region "Delete Kala From Define_SpecialDisc    "
    ''' <summary>
    ''' Deletes by the ID in Txt_IdKala without asking first. An ID with no stored row deletes
    ''' nothing. Get_Kala sits outside the Try, so the grid reloads even when the delete fails.
    ''' </summary>
    Private Sub Btn_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Delete.Click
        Txt_NamKala.Enabled = False
        Txt_Darsad.Enabled = False
        Txt_Count.Enabled = False
        Txt_Mon.Enabled = False
        Try

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            Using cm2 As New SqlCommand("delete Define_KalaSpecialDisc  where idkala = @IdKala", ConectionBank)
                cm2.Parameters.AddWithValue("@IdKala", Txt_IdKala.Text)
                cm2.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
        Get_Kala()
    End Sub
#End Region

    ''' <summary>
    ''' Locks the four inputs without touching State or their contents, which ends editing without
    ''' saving.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Txt_NamKala.Enabled = False
        Txt_Darsad.Enabled = False
        Txt_Count.Enabled = False
        Txt_Mon.Enabled = False
    End Sub

    ''' <summary>
    ''' Populates the grid once the form opens.
    ''' </summary>
    Private Sub Frm_DefineSpecialKalaDisc_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Get_Kala()
    End Sub

    ''' <summary>
    ''' Lets through digits, backspace and tab, plus a dot only while the text has none. For
    ''' example, typing "." into "12.5" is rejected. Char.IsNumber also accepts non-Latin digit
    ''' characters.
    ''' </summary>
    Private Sub Txt_Darsad_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_Darsad.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
        If e.KeyChar = "." Then
            If InStr(Txt_Darsad.Text, ".") = 0 Then e.Handled = False
        End If


    End Sub

    ''' <summary>
    ''' Caps the percent at 100, so "150" becomes "100". That assignment raises TextChanged again,
    ''' and the new text passes. Text rejected by CheckDigit is reset to 0. Dot-free text is
    ''' round-tripped through CDbl, so "007" becomes "7". Text with a dot is left as typed, so "12."
    ''' can still be completed. An empty box makes CDbl throw, and the catch leaves it empty.
    ''' </summary>
    Private Sub Txt_Darsad_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_Darsad.TextChanged
        Try
            If CDbl(Txt_Darsad.Text) > 100 Then Txt_Darsad.Text = 100
            If CheckDigit(Txt_Darsad.Text) = False Then
                Txt_Darsad.Text = 0
                Txt_Darsad.Text = 0
                Txt_Darsad.SelectAll()
            Else
                If Txt_Darsad.Text.Trim.Contains(".") = False Then
                    Txt_Darsad.Text = CDbl(Txt_Darsad.Text)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the entered row into the inputs without changing State. After New, moving to a row
    ''' therefore leaves a save on the insert path, where the duplicate check stops it.
    ''' </summary>
    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.RowEnter
        Try
            Txt_IdCodeOne.Text = DGV1("Cln_IdcodeOne", e.RowIndex).Value.ToString
            Txt_IdCodeTwo.Text = DGV1("Cln_IdCodeTwo", e.RowIndex).Value.ToString

            Txt_NamKala.Text = DGV1("Cln_NamKala", e.RowIndex).Value.ToString
            Txt_IdKala.Text = DGV1("Cln_IdKala", e.RowIndex).Value.ToString
            Txt_Darsad.Text = DGV1("Cln_DarsadVizhe", e.RowIndex).Value
            Txt_Mon.Text = DGV1("Cln_Mon", e.RowIndex).Value
            Txt_Count.Text = DGV1("Cln_CountKala", e.RowIndex).Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A column-header click gives RowIndex -1, and the resulting indexer exception is swallowed,
    ''' so the inputs stay unchanged.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            Txt_IdCodeOne.Text = DGV1("Cln_IdcodeOne", e.RowIndex).Value.ToString
            Txt_IdCodeTwo.Text = DGV1("Cln_IdCodeTwo", e.RowIndex).Value.ToString

            Txt_NamKala.Text = DGV1("Cln_NamKala", e.RowIndex).Value.ToString
            Txt_IdKala.Text = DGV1("Cln_IdKala", e.RowIndex).Value.ToString
            Txt_Darsad.Text = DGV1("Cln_DarsadVizhe", e.RowIndex).Value
            Txt_Mon.Text = DGV1("Cln_Mon", e.RowIndex).Value
            Txt_Count.Text = DGV1("Cln_CountKala", e.RowIndex).Value

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A mouse click on the name box opens the same picker as a key press. This version clears the
    ''' product fields before filling them and opens no connection.
    ''' </summary>
    Private Sub Txt_NamKala_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Txt_NamKala.MouseClick
        Using frm As New Kala_List
            frm.ShowDialog()
            If Tmp_Namkala <> "" Then

                Try
                    For i As Integer = 0 To DGV1.Rows.Count - 1 Step 1
                        If IIf(DGV1.Item("Cln_IdKala", i).Value Is DBNull.Value, 0, CLng(DGV1.Item("Cln_IdKala", i).Value)) = IdKala Then
                            MessageBox.Show("  کالای {" & Tmp_Namkala & "} قبلا وارد شده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        End If
                    Next

                    Txt_IdKala.Clear()
                    Txt_NamKala.Clear()
                    Txt_IdCodeOne.Clear()
                    Txt_IdCodeTwo.Clear()

                    Txt_IdKala.Text = IdKala
                    Txt_NamKala.Text = Tmp_Namkala
                    Txt_IdCodeOne.Text = IdcodeOne_Kala
                    Txt_IdCodeTwo.Text = Idcodetwo_Kala
                    Txt_Mon.Focus()
                Catch ex As Exception
                    ReDim AllSelectKala(0)
                End Try
            Else
                Txt_IdKala.Text = ""
                Txt_NamKala.Text = ""
                Txt_IdCodeOne.Text = ""
                Txt_IdCodeTwo.Text = ""
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same filter as Txt_Darsad, with the single-dot test reading Txt_Count's text.
    ''' </summary>
    Private Sub Txt_Count_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_Count.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
        If e.KeyChar = "." Then
            If InStr(Txt_Count.Text, ".") = 0 Then e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same cleanup as the percent box, without the cap at 100.
    ''' </summary>
    Private Sub Txt_Count_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_Count.TextChanged
        Try
            If CheckDigit(Txt_Count.Text) = False Then
                Txt_Count.Text = 0
                Txt_Count.Text = 0
                Txt_Count.SelectAll()
            Else
                If Txt_Count.Text.Trim.Contains(".") = False Then
                    Txt_Count.Text = CDbl(Txt_Count.Text)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Strips commas before validating, then regroups any text longer than three characters with
    ''' thousands separators. For example, "12500" becomes "12,500". The reassignment re-raises
    ''' TextChanged, which formats the same value again and then stops changing. SendKeys queues an
    ''' End key so the caret returns to the end after the text is replaced. Shorter text goes
    ''' through CDbl, so "05" becomes "5".
    ''' </summary>
    Private Sub Txt_Mon_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_Mon.TextChanged
        Try
            If CheckDigit(Format(Txt_Mon.Text.Replace(",", ""), "")) = False Then
                Txt_Mon.Text = "0"
                Txt_Mon.SelectAll()
            Else
                If Txt_Mon.Text.Length > 3 Then
                    SendKeys.Send("{end}")
                    Dim Var As String = Format(Txt_Mon.Text.Replace(",", ""), "")
                    Txt_Mon.Text = Format(Val(Var), "###,###,###")
                Else
                    Txt_Mon.Text = CDbl(Txt_Mon.Text)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves from price to percent.
    ''' </summary>
    Private Sub Txt_Mon_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txt_Mon.KeyDown
        If e.KeyCode = Keys.Enter Then
            Txt_Darsad.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from count to percent.
    ''' </summary>
    Private Sub Txt_Count_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txt_Count.KeyDown
        If e.KeyCode = Keys.Enter Then
            Txt_Darsad.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from percent to the save button, so the entry order ends at Btn_Save.
    ''' </summary>
    Private Sub Txt_Darsad_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txt_Darsad.KeyDown
        If e.KeyCode = Keys.Enter Then
            Btn_Save.Focus()
        End If
    End Sub

End Class
