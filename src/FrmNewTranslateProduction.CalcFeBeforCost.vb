' Takes a previously applied cost back out of the first row of DGV2, and handles the keys pressed
' in the cost total box.
Option Strict Off
Imports FarsiLibrary.Win
Imports CyvovoTakavol.Application
Imports ClosedXML.Excel
Imports Newtonsoft.Json
Imports System.Threading.Thread
Imports System.Net.Mail
Imports DevComponents.DotNetBar

Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads mon over the row's quantity and lowers the unit price by that share. For example, a
    ''' unit price of 1,000, a mon of 500 and a Cln_AllJoz2 of 10 give a price of 950 and an amount
    ''' of 9,500.
    ''' </summary>
    Private Sub CalcFeBeforCost(mon As Decimal)
        Try
            Me.DGV2.Item("Cln_Fe2", 0).Value = Format(Val(CDec((Me.DGV2.Item("Cln_Fe2", 0).Value)) - (mon / Me.DGV2.Item("Cln_AllJoz2", 0).Value)), "###,###,###")
            ' The amount is rebuilt from the new unit price, with "/" read as a decimal point.
            Me.DGV2.Item("Cln_Mon2", 0).Value = Format(Val(CDbl(Me.DGV2.Item("Cln_Fe2", 0).Value.ToString.Replace("/", ".")) * CDec(Me.DGV2.Item("Cln_AllJoz2", 0).Value.ToString.Replace("/", "."))), "###,###,###")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "CalcFeAfterCost")
        End Try
    End Sub
    Private Sub txtSumCost_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSumCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            Btnsave.Focus()
        End If


        ' Delete takes out the current cost only when it is a positive number, then zeroes the box
        ' so the same cost cannot be subtracted a second time.
        If e.KeyCode = Keys.Delete Then
            txtIdCost.Text = ""
            If IsNumeric(txtSumCost.Text) AndAlso CDec(txtSumCost.Text) > 0 Then
                CalcFeBeforCost(CDec(txtSumCost.Text))
            End If

            txtSumCost.Text = 0
        End If
        GetKey(e)
    End Sub
End Class
