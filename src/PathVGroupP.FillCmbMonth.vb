Partial Class PathVGroupP

    ''' <summary>
    ''' Fills a combo with the twelve Shamsi month names, so index 0 is Farvardin.
    ''' </summary>
    Private Sub Fill_CmbMonth(ByVal Cmb As ComboBox)
        Cmb.Items.Clear()
        Cmb.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"})
    End Sub
End Class
