' Controls: FrmAddVisitCycle reads the days checked in its Janus CheckedComboBox and the two dates
' of its FarsiDate boxes, and lists the visit dates of the chosen weeks.
Public Class ControlTests
    ' Thursdays in weeks 1 and 5 ("سه در میان") from 1403/12/01 to 1404/01/14: Esfand 1403 is a
    ' leap month, so its fifth Thursday is Esfand 30, and Farvardin starts the week count again.
    <Fact>
    Public Sub AddVisitCycle_CheckedDaysAndDates_ListTheVisitDates()
        Using F As New CYVOVO.FrmAddVisitCycle
            F.Show()
            F.CmbSequence.SelectedIndex = 3
            F.ChkComDay.Text = "پنج شنبه"
            Assert.Equal({5}, F.ChkComDay.CheckedValues)
            ' Weeks 1 and 5 of Thursday (row 5) are ticked, and no other day.
            Dim Ticked = F.DGV.Rows.Cast(Of DataGridViewRow).SelectMany(Function(R) Enumerable.Range(1, 5).Where(Function(C) CBool(R.Cells(C).Value)).Select(Function(C) R.Index & "." & C)).ToArray()
            Assert.Equal({"5.1", "5.5"}, Ticked)
            F.FarsiDate1.ThisText = "1403/12/01"
            F.FarsiDate2.ThisText = "1404/01/14"
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnShow_Click", F.BtnShow, EventArgs.Empty))
            Assert.Empty(Seen)
            Dim Got = F.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("ClnDate").Value & " " & R.Cells("ClnDayOfYear").Value & " " & R.Cells("ClnYear").Value).ToArray()
            Assert.Equal({"1403/12/02 338 1403", "1403/12/30 366 1403", "1404/01/07 7 1404"}, Got)
            F.Close()
        End Using
    End Sub
End Class
