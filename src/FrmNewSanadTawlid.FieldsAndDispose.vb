' Holds the form's public id strings and private running totals, builds its controls in the
' constructor, and releases the designer component container before the base form's own disposal.
Partial Public Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

    Public typeFactor As String = "0"

    Public IdBalanceMasraf As String = ""
    Public IdBalanceTahvil As String = ""

    Public IdTahvilTemp As String = ""
    Public IdTahvilPerm As String = ""

    Public IdTaminTemp As String = ""
    Public IdTaminPerm As String = ""

    Private oldCount As Double = 0
    Private Sum_MonAddedValue As Double = 0
    Private SumMonSpecialDarsadDisc As Double = 0

    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is freed only when disposing is True, and the Finally block
            ' still calls the base Dispose if that step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
