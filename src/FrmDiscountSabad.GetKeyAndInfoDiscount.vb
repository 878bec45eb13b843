Imports System.Data.SqlClient

Partial Public Class FrmDiscountSabad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape closes the form, F1 opens the help topic, and F2 and F3 run save and cancel only
    ''' while their buttons are enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "KalaVaJayeze.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnSave.Enabled = True Then BtnSave.PerformClick()
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then BtnCancel_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Puts the rule being edited into the grid as one row: the award item (or service) with its
    ''' Kol/Joz discounts between Count1 and Count2. The item's name and units come from
    ''' Define_Kala (Define_Service for a service), and Active from the rule's sabad_Discount row.
    ''' </summary>
    Private Sub InfoDiscount(ByVal IdDiscount As Long, ByVal IdKala As Long, ByVal Kol As Double, ByVal Joz As Double, ByVal Count1 As Double, ByVal Count2 As Double, ByVal IdService As Long)
        ' On any failure the error is logged and the grid keeps whatever was filled before it.
        Try
            Dim Dt As New DataTable
            ' The service query returns constant DK False and zero units, so both branches give
            ' the same columns and the row is built the same way.
            Using Da As New SqlDataAdapter(If(IdService > 0, "SELECT Nam, DK = CAST(0 AS BIT), DK_KOL = 0, DK_JOZ = 0 FROM Define_Service WHERE ID = @Id", "SELECT Nam, DK, DK_KOL, DK_JOZ FROM Define_Kala WHERE Id = @Id"), DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Id", If(IdService > 0, IdService, IdKala))
                Da.Fill(Dt)
            End Using
            Dim DtActive As New DataTable
            ' The rule is matched on every stored value, and TOP 1 is used because the rule has
            ' one such row per customer group, each with the same Active flag.
            Using Da As New SqlDataAdapter("SELECT TOP 1 sabad_Discount.Active FROM sabad_Discount INNER JOIN ListSabad_Discount ON ListSabad_Discount.ID = sabad_Discount.IdDiscount WHERE IdDiscount = @IdDiscount AND Idkala = @Idkala AND IdService = @IdService AND Kol = @Kol AND Joz = @Joz AND Count1 = @Count1 AND Count2 = @Count2", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdDiscount", IdDiscount)
                Da.SelectCommand.Parameters.AddWithValue("@Idkala", IdKala)
                Da.SelectCommand.Parameters.AddWithValue("@IdService", IdService)
                Da.SelectCommand.Parameters.AddWithValue("@Kol", Kol)
                Da.SelectCommand.Parameters.AddWithValue("@Joz", Joz)
                Da.SelectCommand.Parameters.AddWithValue("@Count1", Count1)
                Da.SelectCommand.Parameters.AddWithValue("@Count2", Count2)
                Da.Fill(DtActive)
            End Using
            ' When no row matches, ChkActive keeps its current state.
            If DtActive.Rows.Count > 0 Then ChkActive.Checked = DtActive.Rows(0)("Active")

            ' The grid is cleared so the edited rule is its only row, which BtnSave_Click and
            ' SaveDiscount then write back.
            DGV.Rows.Clear()
            Dim R As Integer = DGV.Rows.Add()
            DGV("Cln_Count1", R).Value = Count1
            DGV("Cln_Count2", R).Value = Count2
            DGV("Cln_KolCount", R).Value = True
            DGV("Cln_JozCount", R).Value = False
            ' If the item or service no longer exists, the name is blank, so BtnSave_Click refuses
            ' the row until a new award is picked.
            DGV("Cln_Namkala", R).Value = If(Dt.Rows.Count > 0, Dt.Rows(0)("Nam"), "")
            DGV("Cln_DKol", R).Value = Kol
            DGV("Cln_DJoz", R).Value = Joz
            DGV("Cln_Code", R).Value = IdKala
            DGV("Cln_IdService", R).Value = IdService
            DGV("Cln_Dk", R).Value = If(Dt.Rows.Count > 0, Dt.Rows(0)("DK"), False)
            DGV("Cln_Kol", R).Value = If(Dt.Rows.Count > 0, Dt.Rows(0)("DK_KOL"), 0)
            DGV("Cln_JOZ", R).Value = If(Dt.Rows.Count > 0, Dt.Rows(0)("DK_JOZ"), 0)
            ' Cln_IdSabadDiscount keeps the parent id on the row.
            DGV("Cln_IdSabadDiscount", R).Value = IdDiscount
            ' Only item rows offer a replacement item, matching the pickers.
            If IdService <= 0 Then DGV("Cln_Replace", R).Value = "جایگزین"
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "InfoDiscount")
        End Try
    End Sub
End Class
