' Loads an existing production formula into this form and handles its keyboard shortcuts.
' GetInfoSanad reads one formula header into the text boxes and then splits its lines between DGV1
' (rows where isPrimKala is true) and DGV2 (all other rows), then calls CalculateMon. GetKey is
' the single key dispatcher: it closes the form, opens help, triggers save or cancel, and moves
' the grid cursor through the shared nextColumn/nextRow fields. getlatestManualCode suggests the
' next numeric manual code. Both database methods open ConectionBank themselves and close it
' before returning.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each key is tested with a separate If, so only the key matching e.KeyCode acts. F2 and F3
    ''' call the button handlers directly, and only while the button is enabled, so a shortcut can
    ''' never do more than a click could.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F1 Then Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "AnbarToAnbar.htm")
        If e.KeyCode = Keys.F2 Then If Btnsave.Enabled Then Btnsave_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F3 Then If BtnCancel.Enabled Then BtnCancel_Click(Nothing, Nothing)
        ' Keys.Next is Page Down. Unless the cursor is already on the last row, it jumps to the
        ' cln_name cell of the next row. It also records that position in nextColumn and nextRow,
        ' which the Enter branch below reads.
        If e.KeyCode = Keys.Next Then
            If DGV1.CurrentRow.Index <> DGV1.Rows.Count - 1 Then
                nextColumn = DGV1.Columns("cln_name").Index
                nextRow = DGV1.CurrentRow.Index + 1
                DGV1.CurrentCell = DGV1(nextColumn, nextRow)
            End If
        End If
        ' Enter moves one column to the right of the stored nextColumn, in the stored nextRow, but
        ' only when no cell edit is flagged and InComFromKalaselect is 1. It depends on
        ' nextColumn/nextRow having been set earlier, for example by Page Down.
        If e.KeyCode = Keys.Enter Then
            If flag_cell_edited = False And InComFromKalaselect = 1 Then
                DGV1.CurrentCell = DGV1(nextColumn + 1, nextRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts keyboard focus on the first grid whenever the form becomes active, so shortcuts and
    ''' navigation start there.
    ''' </summary>
    Private Sub FrmNewFormulProduction_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Forwards the key event to GetKey, so all shortcut logic lives in one place.
    ''' </summary>
    Private Sub FrmNewAnbarToAnbar_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub

    Private Sub GetInfoSanad(id As Long)
        Try
            ' The connection is closed if it is open and then reopened, so every load starts on a
            ' freshly opened shared connection.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("select Id,Name,MCode,Dastmozd,Sarbar,IdPeopleDastmozd,IdPeopleSarbar,D_Date,Active,Disc," &
                                                  "NamePeopleDastmozd=(select nam from Define_People where Id=IdPeopleDastmozd)," &
                                                  "NamePeopleSarbar=(select nam from Define_People where Id=IdPeopleSarbar) " &
                                                  "from tbl_FormulSakhtNew where Id = @Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", id)
                Dim res = cmd.ExecuteReader
                ' An unknown id closes the connection and the form, and returns before any field
                ' or grid is touched.
                If Not res.HasRows Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Close()
                    Return
                Else
                    While res.Read
                        txtNameFormul.Text = res("Name")
                        txtIdFormul.Text = res("Id")
                        TxtKalaDate.ThisText = res("D_Date")
                        txtManualCode.Text = res("MCode")
                        txtDisc.Text = res("Disc")
                        txtDastmozd.Text = res("Dastmozd")
                        txtIdPeopleDastmozd.Text = If(res("IdPeopleDastmozd") Is DBNull.Value, "", res("IdPeopleDastmozd"))
                        txtNamePeopleDastmozd.Text = If(res("NamePeopleDastmozd") Is DBNull.Value, "", res("NamePeopleDastmozd"))
                        txtSarbar.Text = res("Sarbar")
                        txtIdPeopleSarbar.Text = If(res("IdPeopleSarbar") Is DBNull.Value, "", res("IdPeopleSarbar"))
                        txtNamePeopleSarbar.Text = If(res("NamePeopleSarbar") Is DBNull.Value, "", res("NamePeopleSarbar"))
                        ChkActive.Checked = res("Active")
                    End While
                    res.Close()
                End If
            End Using

            ' Keeps the loaded manual code, trimmed, in the class-level str_Mcode.
            str_Mcode = txtManualCode.Text.Trim()
            Using cmd As New SqlClient.SqlCommand("SELECT tbl_FormulSakhtPrimKalaNew.Id ,IdKala ,CountKol ,CountJoz ,tbl_FormulSakhtPrimKalaNew.Disc " &
                                                  ",Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL " &
                                                    ",Define_Kala.DK_JOZ ,Fe ,isPrimKala ,Darsad ,Define_Vahed.Nam as Vahed " &
                                                    "FROM tbl_FormulSakhtPrimKalaNew INNER JOIN Define_Kala ON tbl_FormulSakhtPrimKalaNew.IdKala = Define_Kala.Id " &
                                                    "INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id " &
                                                    "INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = " &
                                                    "Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Vahed.id = Define_Kala.IdVahed " &
                                                    "WHERE IdFormul = @Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", id)
                Dim res = cmd.ExecuteReader
                ' A formula with no line items also closes the connection and the form.
                If Not res.HasRows Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Close()
                Else
                    ' With the new-row placeholder turned off, RowCount - 1 always points at the
                    ' row that Rows.Add just appended.
                    DGV1.AllowUserToAddRows = False
                    DGV2.AllowUserToAddRows = False
                    While res.Read
                        If res("isPrimKala") Then
                            DGV1.Rows.Add()
                            DGV1("Cln_Id", DGV1.RowCount - 1).Value = res("Id")
                            DGV1("cln_name", DGV1.RowCount - 1).Value = res("NamKala")
                            ' When DK is true, the stored quantity is in small units and is split
                            ' into whole units with integer division. For example, CountJoz 7,
                            ' DK_KOL 12 and DK_JOZ 10 give 84 \ 10 = 8 in cln_count. When DK is
                            ' false, CountKol is shown unchanged.
                            DGV1("cln_count", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"),
                                                                                                 res("CountJoz") * res("DK_KOL") \ res("DK_JOZ"),
                                                                                                 res("CountKol")), 7)
                            DGV1("Cln_Disc", DGV1.RowCount - 1).Value = res("Disc")
                            ' This holds the remainder of the same split: 84 Mod 10 = 4 in the
                            ' example. It is 0 when DK is false.
                            DGV1("cln_b", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"),
                                                                                               res("CountJoz") * res("DK_KOL") Mod res("DK_JOZ"), 0), 7)
                            ' Cln_AllJoz holds the total quantity in whichever unit DK selects.
                            ' The Old columns below keep the raw stored counts beside the
                            ' displayed ones.
                            DGV1("Cln_AllJoz", DGV1.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"), res("CountJoz"), res("CountKol")), 7)
                            DGV1("Cln_Code", DGV1.RowCount - 1).Value = res("IdKala")
                            DGV1("Cln_DK", DGV1.RowCount - 1).Value = res("DK")
                            DGV1("Cln_KOL", DGV1.RowCount - 1).Value = res("DK_KOL")
                            DGV1("Cln_JOZ", DGV1.RowCount - 1).Value = res("DK_JOZ")
                            DGV1("Cln_OldKol", DGV1.RowCount - 1).Value = res("CountKol")
                            DGV1("Cln_OldJoz", DGV1.RowCount - 1).Value = res("CountJoz")
                            DGV1("Cln_Darsad1", DGV1.RowCount - 1).Value = res("Darsad")
                            DGV1("Cln_Darsad1", DGV1.RowCount - 1).Value = res("Darsad")
                            DGV1("Cln_Vahed1", DGV1.RowCount - 1).Value = res("Vahed")
                            ' The formatted price is only shown when Fe is zero or more. Cln_FeOLD
                            ' always receives the raw Fe value.
                            If res("Fe") >= 0 Then
                                DGV1("Cln_Fe", DGV1.RowCount - 1).Value = FormatNumber(res("Fe"), 0)
                            End If
                            DGV1("Cln_FeOLD", DGV1.RowCount - 1).Value = res("Fe")
                            ' The amount column is unlocked just for this write and locked again
                            ' right after. The amount is Fe times the total quantity chosen by DK,
                            ' for example 1500 × 7 = 10500.
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                            DGV1("Cln_Mon", DGV1.RowCount - 1).Value = FormatNumber(res("Fe") * If(res("DK"), res("CountJoz"), res("CountKol")), 0)
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        Else
                            DGV2.Rows.Add()
                            DGV2("Cln_Id2", DGV2.RowCount - 1).Value = res("Id")
                            DGV2("cln_name2", DGV2.RowCount - 1).Value = res("NamKala")
                            DGV2("cln_count2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"),
                                                                                                 res("CountJoz") * res("DK_KOL") \ res("DK_JOZ"),
                                                                                                 res("CountKol")), 7)
                            DGV2("Cln_Disc2", DGV2.RowCount - 1).Value = res("Disc")
                            DGV2("cln_b2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"),
                                                                                               res("CountJoz") * res("DK_KOL") Mod res("DK_JOZ"), 0), 7)
                            DGV2("Cln_AllJoz2", DGV2.RowCount - 1).Value = Valid2CurrencyNumber(If(res("DK"), res("CountJoz"), res("CountKol")), 7)
                            DGV2("Cln_Code2", DGV2.RowCount - 1).Value = res("IdKala")
                            DGV2("Cln_DK2", DGV2.RowCount - 1).Value = res("DK")
                            DGV2("Cln_KOL2", DGV2.RowCount - 1).Value = res("DK_KOL")
                            DGV2("Cln_JOZ2", DGV2.RowCount - 1).Value = res("DK_JOZ")
                            DGV2("Cln_OldKol2", DGV2.RowCount - 1).Value = res("CountKol")
                            DGV2("Cln_OldJoz2", DGV2.RowCount - 1).Value = res("CountJoz")
                            DGV2("Cln_Darsad", DGV2.RowCount - 1).Value = res("Darsad")
                            DGV2("Cln_Vahed2", DGV2.RowCount - 1).Value = res("Vahed")
                            If res("Fe") >= 0 Then
                                ' Unlike DGV1, these columns use the "###,###" pattern, which
                                ' renders a zero value as an empty string instead of "0".
                                DGV2("Cln_Fe2", DGV2.RowCount - 1).Value = Format(res("Fe"), "###,###")
                            End If
                            DGV2("Cln_FeOLD2", DGV2.RowCount - 1).Value = res("Fe")
                            DGV2.Columns("Cln_Mon2").ReadOnly = False
                            DGV2("Cln_Mon2", DGV2.RowCount - 1).Value = Format(res("Fe") * If(res("DK"), res("CountJoz"), res("CountKol")), "###,###")
                            DGV2.Columns("Cln_Mon2").ReadOnly = True
                        End If
                    End While
                    res.Close()
                End If
            End Using

            ' The connection is closed before CalculateMon runs, so that step does not work on
            ' this open connection.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            CalculateMon()
        Catch ex As Exception
            ' Any failure is logged with its stack trace. The connection is then closed and so is
            ' the form, so a partly loaded formula is never left open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "GetInfoSanad")
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns one more than the largest manual code made only of digits. Codes containing any
    ''' other character count as 0. For example, codes "5", "12" and "A3" give "13".
    ''' </summary>
    Private Function getlatestManualCode() As String
        Try
            ' ISNUMERIC alone would accept strings such as "1e5" or "$". The NOT LIKE '%[^0-9]%'
            ' test keeps only pure digit strings, so the cast to BIGINT cannot fail on those.
            Dim str = "SELECT ( max(CASE WHEN ISNUMERIC(MCode) <> 0 AND MCode NOT LIKE '%[^0-9]%' THEN cast(MCode AS BIGINT) ELSE 0 END) + 1 ) AS ManualCode FROM tbl_FormulSakhtNew"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand(str, ConectionBank)
                Dim res = cmd.ExecuteReader
                str = ""
                ' An aggregate query returns one row even on an empty table. MAX over no rows is
                ' NULL, so the value is DBNull, and its ToString gives an empty string.
                If res.HasRows Then
                    res.Read()
                    str = res("ManualCode").ToString
                End If
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return str
        Catch ex As Exception
            ' On error the connection is closed and the message is logged, and the caller receives
            ' an empty string.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message, "FrmNewFormulProduction", "getlatestManualCode()")
            Return ""
        End Try
    End Function

End Class
