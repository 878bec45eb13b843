Imports System.Data.SqlClient

''' <summary>
''' ManageFactor's convert and delete actions. BtnConvert, shown for the pre-purchase kind (10),
''' opens ConvertStatePreFactorBuy for the picked invoice: state_convert 1 writes it as a purchase
''' (FrmFactor kind 0), 2 as a supply receipt (kind 9), and marks the pre-invoice with ConfirmState
''' 1 or 2 and IdFactorBuy, the link Del_Factor clears when that invoice is deleted. BtnDelete asks,
''' then deletes through DeleteSanadEndAccounting.DeleteFactor, with its codes (29 the supply
''' receipt, 27 the pre-purchase; the other kinds their index).
''' </summary>
Partial Public Class ManageFactor

    Private Sub CmbFac_ConvertVisible(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFac.SelectedIndexChanged
        BtnConvert.Visible = (CmbFac.SelectedIndex = 10)
    End Sub

    ''' <summary>
    ''' The command that, in one transaction, copies pre-purchase IdPre (still ConfirmState 0) and
    ''' its rows into the tables of the kind State names (1 purchase, 2 supply receipt) and marks it
    ''' converted with the dialog's description Disc. It returns the new IdFactor, or NULL when the
    ''' pre-invoice was already converted.
    ''' </summary>
    Public Shared Function ConvertCommand(ByVal IdPre As Long, ByVal State As Integer, ByVal Disc As String) As SqlCommand
        Dim P As FrmFactor.FactorTables = FrmFactor.TablesOf(10)
        Dim T As FrmFactor.FactorTables = FrmFactor.TablesOf(If(State = 1, 0, 9))
        Dim Cmd As New SqlCommand("SET XACT_ABORT ON; BEGIN TRAN; DECLARE @IdFactor BIGINT = NULL;" &
            " INSERT INTO " & T.List & " (D_date ,IdUser ,Disc ,Activ ,IdName ,Discount ,MonAdd ,MonDec ,Stat ,TypeFactor)" &
            " SELECT D_date ,@IdUser ,Disc ,1 ,IdName ,0 ,0 ,0 ,@Stat ,@TypeFactor FROM " & P.List & " WHERE IdFactor = @IdPre AND ISNULL(ConfirmState, 0) = 0;" &
            " IF @@ROWCOUNT = 1 BEGIN SET @IdFactor = SCOPE_IDENTITY();" &
            " INSERT INTO " & T.Rows & " (IdFactor ,IdKala ,KolCount ,Fe ,Mon ,KalaDisc ,JozCount ,IdAnbar ,DarsadDiscount ,DarsadMon ,Activ)" &
            " SELECT @IdFactor ,IdKala ,KolCount ,Fe ,Mon ,KalaDisc ,JozCount ,IdAnbar ,DarsadDiscount ,DarsadMon ,1 FROM " & P.Rows & " WHERE IdFactor = @IdPre;" &
            " UPDATE " & P.List & " SET ConfirmState = @ConfirmState ,IdFactorBuy = @IdFactor ,Disc = @Disc WHERE IdFactor = @IdPre; END;" &
            " COMMIT; SELECT @IdFactor")
        Cmd.Parameters.AddWithValue("@IdPre", IdPre)
        Cmd.Parameters.AddWithValue("@IdUser", Id_User)
        Cmd.Parameters.AddWithValue("@Stat", T.Stat)
        Cmd.Parameters.AddWithValue("@TypeFactor", T.TypeFactor)
        Cmd.Parameters.AddWithValue("@ConfirmState", State)
        Cmd.Parameters.AddWithValue("@Disc", Disc)
        Return Cmd
    End Function

    Private Sub BtnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConvert.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            Dim State As Integer, Disc As String
            Using F As New ConvertStatePreFactorBuy
                F.ShowDialog()
                State = F.state_convert : Disc = F.TxtDisc.Text
            End Using
            If State = 0 Then Exit Sub
            Dim Id As Object
            Using Cmd As SqlCommand = ConvertCommand(CurrentId(), State, Disc), Cn As New SqlConnection(DataSource)
                Cmd.Connection = Cn
                Cn.Open()
                Id = Cmd.ExecuteScalar()
            End Using
            If Id Is Nothing OrElse Id Is DBNull.Value Then
                MessageBox.Show("این پیش فاکتور قبلا تبدیل شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim Kind As Integer = If(State = 1, 0, 9)
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "فاکتور " & FrmFactor.KindNames(Kind), "ثبت", "تبدیل پیش فاکتور خرید " & CurrentId() & " به شماره فاکتور: " & CStr(Id), "")
                MessageBox.Show("پیش فاکتور به " & FrmFactor.KindNames(Kind) & " با شماره " & CStr(Id) & " تبدیل شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            FillDGV()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnConvert_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelete.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            If MessageBox.Show("آيا براي حذف فاکتور شماره " & CurrentId() & " مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim R As DataGridViewRow = DGV.CurrentRow
            Dim Result As TransferResult = New DeleteSanadEndAccounting().DeleteFactor(CurrentId(), If(CmbFac.SelectedIndex = 9, 29, If(CmbFac.SelectedIndex = 10, 27, CmbFac.SelectedIndex)), "", Convert.ToString(R.Cells("Cln_PeopleName").Value), Convert.ToString(R.Cells("Cln_D_date").Value))
            If Not String.IsNullOrEmpty(Result.ErrorMessage) Then MessageBox.Show(Result.ErrorMessage, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillDGV()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnDelete_Click")
        End Try
    End Sub

End Class
