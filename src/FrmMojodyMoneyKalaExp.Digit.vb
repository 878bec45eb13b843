Partial Class FrmMojodyMoneyKalaExp
    ''' <summary>Decimal places of the counts and of Fe/EndFe (0 to 3; Button1/Button2 change it).</summary>
    Dim Digit As Integer = 2
End Class
