Imports CYVOVO

' Calendar and numbers: the Persian date rules of PublicFunction at their edges, the amount box
' rule that rests on CheckDigit, and NaturalStringComparer's order.
Public Class CalendarTests
    ' 1403 is a leap year (Esfand has 30 days), 1402 is not; Nowruz 1404 is 2025-03-21.
    <Fact>
    Public Sub PersianDates_ConvertAcrossLeapEsfandAndYearEnds()
        Assert.Equal(New Date(2025, 3, 20), ShamsiToMiladi("1403/12/30"))
        Assert.Equal(New Date(2025, 3, 21), ShamsiToMiladi("1404/1/1"))
        Assert.Equal("1403/12/30", MiladiToShamsi(New Date(2025, 3, 20)))
        Assert.Equal("1403/01/01", MiladiToShamsi("2024-03-20"))
        Assert.Equal("1403/12/30", ADDDAY("1403/12/29"))
        Assert.Equal("1403/01/01", ADDDAY("1402/12/29"))
        Assert.Equal("1403/12/30", DECDAY("1404/01/01"))
        Assert.Equal(366L, SUBDAY("1404/01/01", "1403/01/01"))
        Assert.Equal(0L, SUBDAY("1402/12/30", "1402/01/01"))
        Assert.True(CheckDate("1403/12/30"))
        Assert.False(CheckDate("1402/12/30"))
        Assert.False(CheckDate("1403/13/01"))
        Assert.Equal("1403/12/30", CurrectDateFormat("03/12/30"))
        Assert.Equal("1399/01/05", CurrectDateFormat("99/1/5"))
    End Sub

    ' FrmPilotTaraz's amount box: CheckDigit refuses text that is not a number (the box falls back
    ' to 0), short amounts lose their leading zeros and long ones get thousands separators.
    <Fact>
    Public Sub PilotTaraz_AmountBox_KeepsOnlyNumbers()
        Using F As New FrmPilotTaraz
            F.TxtMon1.Text = "12a"
            Assert.Equal("0", F.TxtMon1.Text)
            F.TxtMon1.Text = "007"
            Assert.Equal("7", F.TxtMon1.Text)
            F.TxtMon1.Text = "1250000"
            Assert.Equal("1,250,000", F.TxtMon1.Text)
        End Using
        Assert.True(CheckDigit("1,250.5"))
        Assert.False(CheckDigit(DBNull.Value))
        Assert.False(CheckDigit(" "))
    End Sub

    <Fact>
    Public Sub NaturalStringComparer_OrdersNumbersByValue()
        Dim Names As New List(Of String) From {"کالا10", "کالا2", "a10b", "A2b", Nothing, "a2b1"}
        Names.Sort(New NaturalStringComparer())
        Assert.Equal({Nothing, "A2b", "a2b1", "a10b", "کالا2", "کالا10"}, Names)
        Names.Sort(New NaturalStringComparer(SortOrder.Descending))
        Assert.Equal({"کالا10", "کالا2", "a10b", "a2b1", "A2b", Nothing}, Names)
        Assert.Equal(0, New NaturalStringComparer().Compare(Nothing, ""))
    End Sub
End Class
