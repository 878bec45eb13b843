Imports System.Data.SqlClient

''' <summary>
''' Stock card of one goods item in one warehouse (TxtIdAnbar): the Kardex_Kala movements of that
''' warehouse plus its transfers in and out (Tranlate_Anbar).
''' </summary>
Public Class Kardex_Anbar

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>FrmShowNegativeStock names the pack-size box TxtDK_Joz here.</summary>
    Public ReadOnly Property TxtDK_Joz As TextBox
        Get
            Return TxtDkJoz
        End Get
    End Property

    ''' <summary>
    ''' Keeps the base movements and adds the item's transfers. An incoming transfer gets Pre 7 and
    ''' the destination IdTwoAnbar as IdAnbar. An outgoing one gets Pre -1 and the source
    ''' IdOneAnbar, with no price. The outer WHERE then keeps one warehouse's rows. Under
    ''' ShowKardex's ORDER BY D_date,Pre,AutoId, a same-day outgoing transfer sorts first and an
    ''' incoming one last.
    ''' </summary>
    Protected Overrides Function KardexSql() As String
        Return "SELECT * FROM (" & MyBase.KardexSql() &
            " UNION ALL SELECT Tranlate_Anbar.idsanad,7,Tranlate_Anbar.D_date,N'انتقال از انبار دیگر',Tranlate_Anbar.Kol,Tranlate_Anbar.Joz,0,0,NULL,Tranlate_Anbar.IdTwoAnbar FROM Tranlate_Anbar WHERE Tranlate_Anbar.IdKala = @IdKala" &
            " UNION ALL SELECT Tranlate_Anbar.idsanad,-1,Tranlate_Anbar.D_date,N'انتقال به انبار دیگر',0,0,Tranlate_Anbar.Kol,Tranlate_Anbar.Joz,NULL,Tranlate_Anbar.IdOneAnbar FROM Tranlate_Anbar WHERE Tranlate_Anbar.IdKala = @IdKala" &
            ") AS a WHERE IdAnbar = @IdAnbar"
    End Function

    ''' <summary>
    ''' Val yields 0 for empty or non-numeric text, so an empty warehouse box filters on IdAnbar =
    ''' 0.
    ''' </summary>
    Protected Overrides Sub AddParameters(ByVal Cmd As SqlCommand)
        Cmd.Parameters.AddWithValue("@IdAnbar", CLng(Val(TxtIdAnbar.Text)))
    End Sub

    Private Sub TxtAnbarNam_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAnbarNam.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Using Frm As New Anbar_List
            Frm.TxtSearch.Text = e.KeyChar
            Frm.ShowDialog()
        End Using
        ' The warehouse list returns its pick through the shared Tmp_Namkala and IdKala. The card
        ' reloads only once a goods item is set, since ShowKardex converts TxtIdName with CLng.
        If Tmp_Namkala <> "" Then
            TxtIdAnbar.Text = IdKala
            TxtAnbarNam.Text = Tmp_Namkala
            If TxtIdName.Text <> "" Then ShowKardex()
        End If
    End Sub
End Class
