' Computes production quantities and amounts in the two grids DGV1 and DGV2 from a formula. It
' checks whether a manual document code is already used by another production document and
' proposes the next numeric code. It also fills four warehouse combo boxes from Define_Anbar. Each
' database method opens the shared ConectionBank only if it is closed, closes it again on both
' success and error, and sends failures to PublicFunction.GetError. The fromFormul field decides
' whether the formula calculation asks first, runs, or is skipped.
Imports System.Data.SqlClient

Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Production-warehouse source list, bound by SetCmbFromProAnbar to the rows in
    ''' dt_FromProAnbar.
    ''' </summary>
    Public WithEvents CmbFromProAnbar As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Runs only when txtIdFormul holds a positive number. Any exception, including a non-numeric
    ''' text or empty cell, ends the calculation silently with no message.
    ''' </summary>
    Private Sub calcProductionCount_FromFormul()
        Try
            If Not (txtIdFormul.Text.Length > 0) Then Exit Sub

            If Not (CDbl(txtIdFormul.Text) > 0) Then Exit Sub

            ' fromFormul state: 1 asks once, and Yes sets 0 and continues while No sets 2 and
            ' stops; 2 always stops; any other value calculates without asking.
            If (fromFormul = 1) Then
                Dim msg As String = "آیا محاسبه از فرمول را اعمال می کنید؟"
                Dim caption As String = "پرسش"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
                Dim icon As MessageBoxIcon = MessageBoxIcon.Question
                If (MessageBox.Show(msg, caption, buttons, icon) = Windows.Forms.DialogResult.Yes) Then
                    fromFormul = 0
                Else
                    fromFormul = 2
                    Exit Sub
                End If
            ElseIf fromFormul = 2 Then
                Exit Sub
            End If

            ' When DGV2 has exactly one row before its final row, DGV1 lines are scaled from that
            ' row's Cln_AllJoz2. Otherwise DGV2 lines are scaled as percentages of DGV1's first
            ' Cln_AllJoz. The loops stop before each grid's final row.
            If (DGV2.RowCount - 1 = 1) Then
                For i As Integer = 0 To DGV1.Rows.Count - 2
                    If (DGV1.Item("Cln_RateCount", i).Value > 0) Then
                        ' Total is RateCount times AllJoz2, with slash decimal separators turned
                        ' into dots first. When Cln_DK is set, the total is divided by Cln_JOZ.
                        ' Example: 2 × 10 = 20, and with DK and JOZ 12 the count is 20 / 12 ≈
                        ' 1.67.
                        Dim Production_MenuCount_Qty As Decimal = PublicFunction.Valid2CurrencyNumber((CDec(DGV1.Item("Cln_RateCount", i).Value) * CDec(DGV2.Item("Cln_AllJoz2", 0).Value.ToString().Replace("/", "."))) / If(DGV1.Item("Cln_DK", i).Value, DGV1.Item("Cln_JOZ", i).Value, 1), 7)
                        DGV1.Item("cln_count", i).Value = Math.Round(Production_MenuCount_Qty, 2)

                        ' Remainder only when DK is set and JOZ exceeds KOL, otherwise 0. For the
                        ' example above, 20 Mod 12 = 8.
                        Dim Production_MenuMod_Qty As Decimal = PublicFunction.Valid2CurrencyNumber(If(DGV1.Item("Cln_DK", i).Value And DGV1.Item("Cln_JOZ", i).Value > DGV1.Item("Cln_KOL", i).Value, (CDec(DGV1.Item("Cln_RateCount", i).Value) * CDec(DGV2.Item("Cln_AllJoz2", 0).Value.ToString().Replace("/", "."))) Mod DGV1.Item("Cln_JOZ", i).Value, 0), 7)
                        DGV1.Item("cln_b", i).Value = Math.Round(Production_MenuMod_Qty, 2)

                        Dim Production_AllJozMenu_Qty As Decimal = PublicFunction.Valid2CurrencyNumber((CDec(DGV1.Item("Cln_RateCount", i).Value) * CDec(DGV2.Item("Cln_AllJoz2", 0).Value.ToString().Replace("/", "."))), 7)
                        DGV1.Item("Cln_AllJoz", i).Value = Math.Round(Production_AllJozMenu_Qty, 2)


                        ' Amount is unit price Cln_Fe times the rounded AllJoz, shown with
                        ' thousands grouping and no decimals by the "###,###" format.
                        DGV1.Item("Cln_Mon", i).Value = Format(CDbl(DGV1.Item("Cln_Fe", i).Value.ToString().Replace("/", ".")) * CDec(DGV1.Item("Cln_AllJoz", i).Value.ToString().Replace("/", ".")), "###,###")
                    End If
                Next

            Else
                For i As Integer = 0 To DGV2.Rows.Count - 2
                    If (DGV2.Item("Cln_Darsad", i).Value > 0) Then
                        ' Percentage share is Darsad × AllJoz / 100, then whole-number division
                        ' (\) by JOZ2 when DK2 is set. Example: 25% of 40 = 10, and 10 \ 3 = 3.
                        Dim Production_MenuInvoiceCount_Qty As Decimal = PublicFunction.Valid2CurrencyNumber((CDec(DGV2.Item("Cln_Darsad", i).Value) * CDec(DGV1.Item("Cln_AllJoz", 0).Value.ToString().Replace("/", "."))) / 100 \ If(DGV2.Item("Cln_DK2", i).Value, DGV2.Item("Cln_JOZ2", i).Value, 1), 7)
                        DGV2.Item("cln_count2", i).Value = Math.Round(Production_MenuInvoiceCount_Qty, 3)

                        ' Remainder of the same share by JOZ2 when DK2 is set and JOZ2 exceeds
                        ' KOL2. Mod is applied after the /100, so the example gives 10 Mod 3 = 1.
                        DGV2.Item("cln_b2", i).Value = PublicFunction.Valid2CurrencyNumber(If(DGV2.Item("Cln_DK2", i).Value And DGV2.Item("Cln_JOZ2", i).Value > DGV2.Item("Cln_KOL2", i).Value, (CDec(DGV2.Item("Cln_Darsad", i).Value) * CDec(DGV1.Item("Cln_AllJoz", 0).Value.ToString().Replace("/", "."))) / 100 Mod DGV2.Item("Cln_JOZ2", i).Value, 0), 7)

                        DGV2.Item("Cln_AllJoz2", i).Value = PublicFunction.Valid2CurrencyNumber((CDec(DGV2.Item("Cln_Darsad", i).Value) * CDec(DGV1.Item("Cln_AllJoz", 0).Value.ToString().Replace("/", "."))) / 100, 7)

                        DGV2.Item("Cln_Mon2", i).Value = Format(CDbl(DGV2.Item("Cln_Fe2", i).Value.ToString().Replace("/", ".")) * CDec(DGV2.Item("Cln_AllJoz2", i).Value.ToString().Replace("/", ".")), "###,###")
                    End If
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any Translate_Anbar_Sanad row has the same ManualCode under a different
    ''' SanadProductionId. Pass the current document id when editing so that the document's own row
    ''' is ignored. With the default 0, every row with a nonzero id counts. Errors return False.
    ''' </summary>
    Private Function HasManualCode(ByVal manualCode As String, Optional ByVal IdSanad As Int32 = 0) As Boolean
        Dim cmb As String
        Dim da As SqlDataReader
        Try
            cmb = "select ManualCode from Translate_Anbar_Sanad where ManualCode=@ManualCode And SanadProductionId <> @IdSanad"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(cmb, ConectionBank)
                ' A Nothing code is sent as an empty string, so it matches only rows whose
                ' ManualCode is empty.
                cmd1.Parameters.Add("@ManualCode", SqlDbType.NVarChar).Value = If(manualCode, "")
                cmd1.Parameters.AddWithValue("@IdSanad", IdSanad)
                da = cmd1.ExecuteReader
                If (da.HasRows) Then
                    ' The connection is closed before the early return because the reader is still
                    ' open at that point.
                    If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                    Return True
                End If
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            Return False
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "HasManualCode")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the next manual code as text: the largest ManualCode made only of digits, plus one.
    ''' Codes containing any non-digit count as 0. Example: "5", "12", "A7" gives "13". An empty
    ''' table gives "1" through ISNULL, and an error gives "".
    ''' </summary>
    Private Function getlatestManualCode() As String
        Dim cmb As String
        Dim dr As SqlDataReader
        Try
            cmb = "select isnull((max(CASE WHEN ISNUMERIC(ManualCode) <> 0 AND ManualCode NOT LIKE '%[^0-9]%' THEN cast(ManualCode AS BIGINT) ELSE 0 END) +1),1) AS ManualCode from Translate_Anbar_Sanad"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(cmb, ConectionBank)
                dr = cmd1.ExecuteReader
                ' The string variable is reused as the result, so it is reset to "" in case no row
                ' is read.
                cmb = ""
                If (dr.HasRows) Then
                    dr.Read()
                    cmb = dr("ManualCode").ToString
                End If
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return cmb
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "getlatestManualCode")
            Return ""
        End Try
    End Function

    Public Sub SetCmbFromAnbar()
        Try
            ' The table is cleared before loading so that repeated calls replace the list instead
            ' of appending to it.
            dt_FromAnbar.Clear()
            ' Active non-production warehouses. A user with no rows in Define_UserRAnbar sees all
            ' of them. Otherwise the user sees only the warehouses listed for them in
            ' Define_UserRPAnbar.
            Dim Str1 As String = "SELECT ID ,nam FROM Define_Anbar WHERE SetDeActiv = 'False' and Production = 0 AND (Id IN ( SELECT IDA FROM Define_UserRPAnbar WHERE IdUser = @IdUser ) or ( SELECT COUNT(IdUser) FROM Define_UserRAnbar WHERE IdUser = @IdUser ) = 0)"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(Str1, ConectionBank)
                cmd1.Parameters.AddWithValue("@IdUser", Id_User)
                dt_FromAnbar.Load(cmd1.ExecuteReader)
                ' ValueMember and DisplayMember are set before DataSource, so binding uses the Id
                ' and nam columns straight away.
                cmbFromAnbar.ValueMember = "Id"
                cmbFromAnbar.DisplayMember = "nam"
                cmbFromAnbar.DataSource = dt_FromAnbar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "SetCmbFromAnbar")
        End Try
    End Sub

    Public Sub SetCmbFromProAnbar()
        Try
            dt_FromProAnbar.Clear()
            ' The same user restriction as SetCmbFromAnbar, applied to active production
            ' warehouses, with a T-SQL IF choosing between the filtered and the full query.
            Dim Str1 As String = "If (SELECT COUNT(IdUser) FROM Define_UserRAnbar  WHERE IdUser =@IdUser)>0 SELECT ID, nam FROM Define_Anbar WHERE SetDeActiv='False' And Production='True' AND Id in (SELECT IDA   FROM Define_UserRPAnbar   WHERE IdUser =@IdUser ) else SELECT ID,nam FROM Define_Anbar WHERE SetDeActiv='False' And Production='True'"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(Str1, ConectionBank)
                cmd1.Parameters.AddWithValue("@IdUser", Id_User)
                dt_FromProAnbar.Load(cmd1.ExecuteReader)
                CmbFromProAnbar.ValueMember = "Id"
                CmbFromProAnbar.DisplayMember = "nam"
                CmbFromProAnbar.DataSource = dt_FromProAnbar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "SetCmbFromProAnbar")
        End Try
    End Sub

    Public Sub SetCmbToProAnbar()
        Try
            dt_ToProAnbar.Clear()
            ' Lists every active production warehouse with no per-user filter.
            Dim Str1 As String = "SELECT ID,nam FROM Define_Anbar WHERE SetDeActiv = 'False' And Production='True'"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(Str1, ConectionBank)
                dt_ToProAnbar.Load(cmd1.ExecuteReader)
                CmbToProAnbar.ValueMember = "Id"
                CmbToProAnbar.DisplayMember = "nam"
                CmbToProAnbar.DataSource = dt_ToProAnbar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "SetCmbToProAnbar")
        End Try
    End Sub

    Public Sub SetCmbToAnbar()
        Try
            dt_ToAnbar.Clear()
            ' Lists every active non-production warehouse with no per-user filter.
            Dim Str1 As String = "SELECT ID,nam FROM Define_Anbar WHERE SetDeActiv = 'False' and Production = 0"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(Str1, ConectionBank)
                dt_ToAnbar.Load(cmd1.ExecuteReader)
                cmbToAnbar.ValueMember = "Id"
                cmbToAnbar.DisplayMember = "nam"
                cmbToAnbar.DataSource = dt_ToAnbar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewTranslateProduction", "SetCmbToAnbar")
        End Try
    End Sub

End Class
