Imports Newtonsoft.Json

''' <summary>
''' Edits the price variants of one product (DefineKalaPrice.value): per line a price, the customer
''' levels 0 to 4 it is for, and an optional batch and expiry date. The caller passes the stored JSON
''' in Value and reads the result from KalaValuePanel._KalaValueList; an empty list means nothing
''' changes.
''' </summary>
Public Class FrmKalaValues
    ''' <summary>The key the user typed in the grid cell; a digit starts the first new price.</summary>
    Public Temp As String = ""
    Public Namekala As String = ""
    Public IdKala As Long = 0
    ''' <summary>The variants' JSON as stored, or an empty string.</summary>
    Public Value As String = ""

    Private Sub FrmKalaValues_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            KalaValuePanel._KalaValueList = New List(Of KalaValuePanel.KalaValue)
            TxtNameKala.Text = Namekala
            If Not String.IsNullOrEmpty(Value) Then
                Dim List = JsonConvert.DeserializeObject(Of List(Of KalaValuePanel.KalaValue))(Value)
                If List IsNot Nothing Then
                    For Each item As KalaValuePanel.KalaValue In List
                        Dim i As Integer = DGV.Rows.Add()
                        DGV("ClnPrice", i).Value = item.price
                        For l As Integer = 0 To 4
                            DGV("ClnLevel" & l, i).Value = item.level IsNot Nothing AndAlso item.level.Contains(l)
                        Next
                        If item.exp IsNot Nothing AndAlso item.exp.Count > 0 Then
                            DGV("ClnBatch", i).Value = item.exp(0).batch
                            DGV("ClnExp", i).Value = item.exp(0).shamsiExp
                        End If
                    Next
                End If
            End If
            If Not String.IsNullOrEmpty(Temp) AndAlso Char.IsDigit(Temp(0)) Then
                Dim i As Integer = DGV.Rows.Add()
                DGV("ClnPrice", i).Value = Temp
                DGV.CurrentCell = DGV("ClnPrice", i)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "FrmKalaValues_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the variant list from the grid lines with a price. A price that is not a number greater
    ''' than zero, or a line with no level, stops the save.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            DGV.EndEdit()
            Dim List As New List(Of KalaValuePanel.KalaValue)
            For Each R As DataGridViewRow In DGV.Rows
                If R.IsNewRow Then Continue For
                Dim Price As String = If(R.Cells("ClnPrice").Value Is Nothing, "", CStr(R.Cells("ClnPrice").Value).Replace(",", "").Trim)
                If Price = "" Then Continue For
                If Not IsNumeric(Price) OrElse CDec(Price) <= 0 Then
                    MessageBox.Show("قیمت وارد شده معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    DGV.CurrentCell = R.Cells("ClnPrice")
                    Exit Sub
                End If
                Dim Item As New KalaValuePanel.KalaValue With {.price = Price, .level = New List(Of Integer)}
                For l As Integer = 0 To 4
                    If CBool(If(R.Cells("ClnLevel" & l).Value, False)) Then Item.level.Add(l)
                Next
                If Item.level.Count = 0 Then
                    MessageBox.Show("سطح قیمت را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    DGV.CurrentCell = R.Cells("ClnLevel0")
                    Exit Sub
                End If
                Dim Batch As String = If(R.Cells("ClnBatch").Value Is Nothing, "", CStr(R.Cells("ClnBatch").Value).Trim)
                Dim ShamsiExp As String = If(R.Cells("ClnExp").Value Is Nothing, "", CStr(R.Cells("ClnExp").Value).Trim)
                If Batch <> "" Or ShamsiExp <> "" Then
                    Item.exp = New List(Of KalaValuePanel.Exp) From {New KalaValuePanel.Exp With {.batch = If(Batch = "", Nothing, Batch), .shamsiExp = If(ShamsiExp = "", Nothing, ShamsiExp)}}
                End If
                List.Add(Item)
            Next
            KalaValuePanel._KalaValueList = List
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        KalaValuePanel._KalaValueList = New List(Of KalaValuePanel.KalaValue)
        Me.Close()
    End Sub
End Class
