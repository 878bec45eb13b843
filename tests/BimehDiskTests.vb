' Insurance disk: "تهیه دیسکت" copies the empty templates that ship beside the program into the
' chosen folder and fills them by column position, in the order ExportDtToDBF selects the columns,
' so each template's fields stand in that order.
Public Class BimehDiskTests
    Private Shared Function Fields(ByVal File As String) As String()
        Dim B As Byte() = IO.File.ReadAllBytes(File)
        Dim Names As New List(Of String)
        Dim At As Integer = 32
        While B(At) <> &HD
            Names.Add(Text.Encoding.ASCII.GetString(B, At, 11).TrimEnd(ChrW(0)).ToLower())
            At += 32
        End While
        Return Names.ToArray()
    End Function

    <Fact>
    Public Sub BackupBimeh_TemplatesHoldTheSelectedFieldsInOrder()
        Dim Dir As String = IO.Path.GetDirectoryName(GetType(CYVOVO.FrmBackupBimeh).Assembly.Location)
        Assert.Equal(("dsk_id dsk_name dsk_farm dsk_adrs dsk_kind dsk_yy dsk_mm dsk_listno dsk_disc dsk_num dsk_tdd dsk_trooz dsk_tmah " &
                      "dsk_tmaz dsk_tmash dsk_ttotl dsk_tbime dsk_tkoso dsk_bic dsk_rate dsk_prate dsk_bimh mon_pym").Split(" "c), Fields(IO.Path.Combine(Dir, "DSKKAR00.DBF")))
        Assert.Equal(("dsw_id dsw_yy dsw_mm dsw_listno dsw_id1 dsw_fname dsw_lname dsw_dname dsw_idno dsw_idplc dsw_idate dsw_bdate dsw_sex " &
                      "dsw_nat dsw_ocp dsw_sdate dsw_edate dsw_dd dsw_rooz dsw_mah dsw_maz dsw_mash dsw_totl dsw_bime dsw_prate dsw_job per_natcod").Split(" "c), Fields(IO.Path.Combine(Dir, "DSKWOR00.DBF")))
    End Sub

    ' Insurance list: a saved line whose days came back empty (NULL, as ShowItemTamin copies it)
    ' stops the recalculation after a cell edit; the failure is reported, not left to stale totals.
    <Fact>
    Public Sub BimehList_FailedRecalculationIsReported()
        Using B As New CYVOVO.FrmAdd_EditeBimehManagement
            B.DGV.Rows.Add(1)
            B.DGV("Cln_PersonnelName", 0).Value = "حسن" : B.DGV("Cln_Total_Day", 0).Value = DBNull.Value
            Dim Seen = Modal.Run(Sub() Modal.Invoke(B, "DGV_CellEndEdit", B.DGV, New DataGridViewCellEventArgs(B.DGV.Columns("Cln_salaryDay").Index, 0)))
            Assert.Equal({"CalculateMoney"}, Modal.ErrorMethods(Seen))
        End Using
    End Sub
End Class
