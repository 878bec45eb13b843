Imports System.Data.SqlClient
Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the current row from the goods of Barcode (Define_MultyBarcod, as
    ''' FrmNewAnbarToAnbarShow.CalculateKalaBarcode finds it) with its stock in the warehouse
    ''' txtAnbarId as the system count: Cln_Count whole units and Cln_b the parts left, as the
    ''' transfer forms split a part count. A barcode that finds nothing clears the name cell.
    ''' </summary>
    Private Sub CalculateKalaBarcode(ByVal Barcode As String)
        Try
            Dim r As Integer = DGV.CurrentRow.Index
            If String.IsNullOrEmpty(Barcode) Then Exit Sub
            Dim dt As New DataTable
            Using cmd As New SqlCommand("SELECT TOP 1 Define_Kala.Id ,Define_Kala.Nam ,isnull(Define_Kala.Ex_Date,'') AS ManCode ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed" &
                                        " ,(SELECT ROUND(ISNULL(SUM(KolCount), 0), 2) FROM (" & StockMovesSql("Define_Kala.Id", "= @IdAnbar", False) & ") AS k) AS KolCount" &
                                        " ,(SELECT ROUND(ISNULL(SUM(JozCount), 0), 2) FROM (" & StockMovesSql("Define_Kala.Id", "= @IdAnbar", False) & ") AS j) AS JozCount" &
                                        " FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id INNER JOIN Define_MultyBarcod ON Define_MultyBarcod.IdKala = Define_Kala.Id WHERE Define_MultyBarcod.BarCode = @Barcode", ConectionBank)
                cmd.Parameters.AddWithValue("@Barcode", Barcode)
                cmd.Parameters.AddWithValue("@IdAnbar", CLng(txtAnbarId.Text))
                If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
                dt.Load(cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If dt.Rows.Count = 0 Then
                DGV.Item("cln_name", r).Value = ""
                Exit Sub
            End If
            Dim k As DataRow = dt.Rows(0)
            DGV.Item("cln_name", r).Value = k("Nam")
            DGV.Item("cln_type", r).Value = k("GroupKala")
            DGV.Item("Cln_Code", r).Value = k("Id")
            DGV.Item("Cln_ManCode", r).Value = k("ManCode")
            DGV.Item("Cln_Vahed", r).Value = k("Vahed")
            DGV.Item("Cln_DK", r).Value = k("DK")
            DGV.Item("Cln_KOL", r).Value = k("DK_KOL")
            DGV.Item("Cln_JOZ", r).Value = k("DK_JOZ")
            SetSystemCount(r, CBool(k("DK")), CDbl(k("DK_KOL")), CDbl(k("DK_JOZ")), k("KolCount"), CDbl(k("JozCount")))
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarHandling", "CalculateKalaBarcode")
        End Try
    End Sub

    ''' <summary>
    ''' Row r's system count from a stock of KolCount units or JozCount parts: goods of two units
    ''' show whole units in cln_count and the parts left in cln_b (30 parts of 12 are 2 and 6),
    ''' others their KolCount.
    ''' </summary>
    Private Sub SetSystemCount(ByVal r As Integer, ByVal DK As Boolean, ByVal DK_KOL As Double, ByVal DK_JOZ As Double, ByVal KolCount As Object, ByVal JozCount As Double)
        If DK AndAlso DK_JOZ > 0 Then
            Dim Parts As Double = JozCount * DK_KOL
            Dim Whole As Double = Math.Floor(Parts / DK_JOZ)
            DGV.Item("cln_count", r).Value = Whole
            DGV.Item("cln_b", r).Value = Math.Round(Parts - Whole * DK_JOZ, 2)
        Else
            DGV.Item("cln_count", r).Value = KolCount
            DGV.Item("cln_b", r).Value = 0
        End If
    End Sub

End Class
