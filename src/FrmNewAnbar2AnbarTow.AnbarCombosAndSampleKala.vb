Imports System.Data.SqlClient

Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while FrmEndCostKala is shown for a line (F9), with the line's source warehouse
    ''' in FifoCostKalaArray(0).IdAnbar.
    ''' </summary>
    Dim AnbarEffect As Boolean

    ''' <summary>
    ''' Kardex_Kala_Exp and FrmShowNegativeStock open a transfer document for viewing as they did
    ''' with FrmAnbar2AnbarTwo: fromConvert set, RdBtnTranslateSanad checked and the document's
    ''' TransId in TxtTranslateSanad, which is this form's TxtSanad (Load opens it).
    ''' </summary>
    Public fromConvert As Boolean
    ''' <summary>
    ''' Created with the form, so a caller can set Checked before Load runs.
    ''' </summary>
    Public RdBtnTranslateSanad As New RadioButton
    Public ReadOnly Property TxtTranslateSanad As TextBox
        Get
            ' There is no separate text box: writing TxtTranslateSanad.Text writes TxtSanad.Text
            ' directly.
            Return TxtSanad
        End Get
    End Property

    ''' <summary>
    ''' Fills the source list as FrmNewTranslateProduction.SetCmbFromAnbar does: active
    ''' non-production warehouses, limited to the user's Define_UserRPAnbar rows when the user
    ''' has any in Define_UserRAnbar.
    ''' </summary>
    Public Sub SetCmbFromAnbar()
        Try
            ' The table is cleared first, so calling this again replaces the list instead of
            ' adding to it.
            dt_FromAnbar.Clear()
            ' The OR admits every active non-production warehouse when the user has no
            ' Define_UserRAnbar rows. Otherwise only the IDs listed for the user in
            ' Define_UserRPAnbar are shown. For example, a user with rows for warehouses 3 and 5
            ' sees only 3 and 5.
            Dim Str1 As String = "SELECT ID ,nam FROM Define_Anbar WHERE SetDeActiv = 'False' and Production = 0 AND (Id IN ( SELECT IDA FROM Define_UserRPAnbar WHERE IdUser = @IdUser ) or ( SELECT COUNT(IdUser) FROM Define_UserRAnbar WHERE IdUser = @IdUser ) = 0)"
            ' The connection is opened only when it is closed. It is closed again on success and
            ' in the Catch, so each call leaves it closed.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(Str1, ConectionBank)
                cmd1.Parameters.AddWithValue("@IdUser", Id_User)
                dt_FromAnbar.Load(cmd1.ExecuteReader)
                ' The value and display members are set before DataSource, so the binding picks
                ' them up as soon as the table is attached.
                cmbFromAnbar.ValueMember = "Id"
                cmbFromAnbar.DisplayMember = "nam"
                cmbFromAnbar.DataSource = dt_FromAnbar
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Rows loaded before the failure stay in dt_FromAnbar.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "SetCmbFromAnbar")
        End Try
    End Sub

    ''' <summary>Every active non-production warehouse may receive the goods.</summary>
    Public Sub SetCmbToAnbar()
        Try
            dt_ToAnbar.Clear()
            ' There is no per-user filter here, so the destination list can include warehouses the
            ' source list hides, as well as the chosen source itself.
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
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "SetCmbToAnbar")
        End Try
    End Sub

    ''' <summary>
    ''' The next manual code of Translate_Anbar_Sanad: the largest all-digit ManualCode plus 1, or
    ''' 1 on an empty table; "" when the query fails.
    ''' </summary>
    Private Function getlatestManualCode() As String
        Try
            ' Codes that are not all digits count as 0. For example, "12", "A7" and "9" give 13.
            ' On an empty table MAX is NULL, so ISNULL returns 1. A table holding only non-digit
            ' codes also gives 1.
            Dim str As String = "select isnull((max(CASE WHEN ISNUMERIC(ManualCode) <> 0 AND ManualCode NOT LIKE '%[^0-9]%' THEN cast(ManualCode AS BIGINT) ELSE 0 END) +1),1) AS ManualCode from Translate_Anbar_Sanad"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd1 As New SqlCommand(str, ConectionBank)
                ' The query text variable is reused to hold the result.
                str = cmd1.ExecuteScalar.ToString
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return str
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "getlatestManualCode")
            ' The empty string marks a failed lookup, as distinct from a real code.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Fills the grid with the lines of the sample transfer IdSample (kalaSampleTranslateAnbar),
    ''' the quantities split back into count and part as GetInfoSanad does.
    ''' </summary>
    Private Sub GetSampleKala()
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' Lines come back in s.Id order. The inner joins drop a sample line whose item, unit
            ' or group pair has no match, and the second group must belong to the first through
            ' IdOne.
            Using cmd1 As New SqlCommand("SELECT s.IdKala ,s.Kol ,s.Joz ,s.Disc ,s.Fe ,Define_Kala.Nam AS NamKala ,isnull(Define_Kala.Ex_Date,'') As KalaManualCode ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_Vahed.Nam as Vahed FROM kalaSampleTranslateAnbar AS s INNER JOIN Define_Kala ON s.IdKala = Define_Kala.Id INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed WHERE s.Idsanad = @Idsanad ORDER BY s.Id", ConectionBank)
                ' A non-numeric IdSample makes CLng throw, which the Catch reports.
                cmd1.Parameters.AddWithValue("@Idsanad", CLng(IdSample))
                Dim rd As SqlDataReader = cmd1.ExecuteReader
                ' With adding switched off there is no blank entry row, so RowCount - 1 is always
                ' the row just added. It is not switched back on here.
                DGV1.AllowUserToAddRows = False
                While rd.Read
                    DGV1.Rows.Add()
                    Dim r As Integer = DGV1.RowCount - 1
                    DGV1.Item("Cln_ManualCode", r).Value = rd.Item("KalaManualCode")
                    DGV1.Item("cln_name", r).Value = rd.Item("NamKala")
                    ' For DK items the count is the whole part of Joz × DK_KOL ÷ DK_JOZ and b is
                    ' the remainder. For example, Joz 25, KOL 1 and JOZ 12 give count 2 and b 1.
                    ' Other items take Kol as the count with b set to 0.
                    DGV1.Item("cln_count", r).Value = If(rd.Item("DK") = True, (rd.Item("Joz") * rd.Item("DK_KOL")) \ rd.Item("DK_JOZ"), rd.Item("Kol"))
                    DGV1.Item("cln_b", r).Value = If(rd.Item("DK") = True, (rd.Item("Joz") * rd.Item("DK_KOL")) Mod rd.Item("DK_JOZ"), 0)
                    ' AllJoz holds Joz for DK items and Kol otherwise. It is the quantity that the
                    ' amount multiplies.
                    DGV1.Item("Cln_AllJoz", r).Value = If(rd.Item("DK") = True, rd.Item("Joz"), rd.Item("Kol"))
                    DGV1.Item("Cln_Disc", r).Value = rd.Item("Disc")
                    DGV1.Item("cln_type", r).Value = rd.Item("GroupKala")
                    DGV1.Item("Cln_Code", r).Value = rd.Item("IdKala")
                    DGV1.Item("Cln_DK", r).Value = rd.Item("DK")
                    DGV1.Item("Cln_KOL", r).Value = rd.Item("DK_KOL")
                    DGV1.Item("Cln_JOZ", r).Value = rd.Item("DK_JOZ")
                    DGV1.Item("Cln_Vahed", r).Value = rd.Item("Vahed")
                    ' Fe is shown rounded to whole units, while FeOLD keeps the unrounded value.
                    DGV1.Item("Cln_Fe", r).Value = FormatNumber(rd.Item("Fe"), 0)
                    DGV1.Item("Cln_FeOLD", r).Value = rd.Item("Fe")
                    ' For example, AllJoz 25 and Fe 1,200 give 30,000.
                    DGV1.Item("Cln_Mon", r).Value = FormatNumber(CDbl(DGV1.Item("Cln_AllJoz", r).Value) * CDbl(rd.Item("Fe")), 0)
                End While
                rd.Close()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            ' Rows added before an error remain in the grid.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "GetSampleKala")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub

End Class
