' Lists records from twelve definition tables whose refrence is NULL and lets the user open the
' matching definition form for a row to assign one. On load the form runs one UNION query and
' binds the result to the grid through a DataView. A click on the row's button cell, or Enter,
' stores the row id in the shared IdShowWithoutRefrence and IdTwoShowWithoutRefrence values. It
' then picks a form by the row's Ord value, shows that form modally, clears both ids and reloads
' the list. Rows that gained a reference in the dialog therefore drop out after it closes.
Imports System.Data.SqlClient

Public Class FrmShowItemWithoutRefrence
    ''' <summary>
    ''' ds lives as long as the form and is cleared before every reload. dv is the default view of
    ''' its "All_Sanad" table, and the grid is bound to dv.
    ''' </summary>
    Private ds As New DataSet, dv As DataView
    Private strQuery As String = ""
    ''' <summary>
    ''' Each reload assigns a new adapter built from the query, so the instance created here is
    ''' replaced before it is used.
    ''' </summary>
    Dim dta As New SqlDataAdapter


#Region "Load"
    ''' <summary>
    ''' Fills the list once when the form opens; later refreshes come from the click handler.
    ''' </summary>
    Private Sub FrmShowItemWithoutRefrence_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        GetPrimDefineWithoutRefrence()

    End Sub

#End Region

#Region "Methode"
    ''' <summary>
    ''' Builds and binds the list. Errors go to GetError with the form and method names and are not
    ''' rethrown, so a failed query leaves the form open.
    ''' </summary>
    Private Sub GetPrimDefineWithoutRefrence()

        Try
            ' Each UNION branch tags its rows with a fixed Ord from 0 to 11 and a place label, and
            ' the outer query adds the same button text to every row. The result columns take
            ' their names from the first branch (id, Placename, nam, Ord), so the aliases in later
            ' branches have no effect. The click handler relies on Ord to tell which table a row
            ' came from. Rows are sorted by Ord only, so their order within one table is not
            ' fixed.
            Dim Sql As String = "
SELECT
    *,
    BtnText=N'اختصاص کدینگ'
FROM
    (
SELECT
    id ,
    Placename = N'تعاریف / طرف حساب' ,
    nam ,
    Ord = 0
FROM
    define_people
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / صندوق' ,
    nam ,
    Ord = 1
FROM
    define_box
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / بانک' ,
    n_bank ,
    Ord = 2
FROM
    Define_Bank
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / گروه اصلی سرمایه' ,
    NamOne AS Nam ,
    Ord = 3
FROM
    Define_oneSarmayeh
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / سرمایه' ,
    nam ,
    Ord = 4
FROM
    Define_Sarmayeh
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / گروه اصلی اموال' ,
    NamOne ,
    Ord = 5
FROM
    Define_OneAmval
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / اموال' ,
    nam ,
    Ord = 6
FROM
    define_amval
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / گروه اصلی هزینه' ,
    NamOne AS Nam ,
    Ord = 7
FROM
    Define_OneCharge
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / هزینه' ,
    nam ,
    Ord = 8
FROM
    Define_Charge
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / گروه اصلی درآمد' ,
    NamOne AS Nam ,
    Ord = 9
FROM
    Define_OneDaramad
WHERE
    refrence IS NULL

UNION ALL

SELECT
    id ,
    Placename = N'تعاریف / درآمد' ,
    nam ,
    Ord = 10
FROM
    Define_Daramad
WHERE
    refrence IS NULL

union all

SELECT
    id ,
    Placename = N'تعاریف / خدمات' ,
    nam ,
    Ord = 11
FROM
    Define_service
WHERE
    refrence IS NULL
    ) AS d
ORDER BY
    ord"
            ' The grid shows only the columns defined on it, not one column per result field.
            DGVList.AutoGenerateColumns = False
            ' Clearing first keeps a reload from appending the new rows after the old ones in the
            ' same table.
            ds.Clear()
            dta = New SqlDataAdapter(Sql, DataSource)
            dta.Fill(ds, "All_Sanad")
            dv = ds.Tables("All_Sanad").DefaultView

            DGVList.DataSource = dv
            ' Lets the name column take up the remaining width of the grid.
            DGVList.Columns("Cln_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowItemWithoutRefrence", "GetPrimDefineWithoutRefrence")
        End Try

    End Sub
#End Region

#Region "DGV"

    ''' <summary>
    ''' Holds the text editing control of the cell being edited; the handler below replaces it each
    ''' time editing starts.
    ''' </summary>
    Friend WithEvents txt_dgv As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl
    Private Sub DGVList_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGVList.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>
    ''' Serves both mouse clicks and, with e set to Nothing, the Enter key.
    ''' </summary>
    Private Sub DGVList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVList.CellClick

        Try

            ' Both ids start at 0, so a value left over from an earlier row cannot reach the form
            ' opened below.
            IdShowWithoutRefrence = 0
            IdTwoShowWithoutRefrence = 0
            ' With an empty grid, the id stays 0.
            If DGVList.Rows.Count > 0 Then IdShowWithoutRefrence = CType(DGVList.Item("Cln_Id", DGVList.CurrentRow.Index).Value, Long)

            ' Clicks outside the button column, and header clicks, only record the row id. No form
            ' is opened and the list is not refreshed.
            If (e Is Nothing OrElse e.RowIndex >= 0) AndAlso DGVList.CurrentCell.ColumnIndex = DGVList.Columns("Cln_BtnSaverefrence").Index Then

                ' These Ord values match the constants in the query. Ord 0, 1, 2 and 11
                ' (define_people, define_box, Define_Bank, Define_service) open their forms with
                ' no further setup. Ord 3, 5, 7 and 9 come from the group tables, and Ord 4, 6, 8
                ' and 10 come from the item tables.
                If DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 0 Then


                    Using FrmDefinePeople As New DefinePeople
                        FrmDefinePeople.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 1 Then

                    Using Frmdefinebox As New DefineBox

                        Frmdefinebox.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 2 Then

                    Using Frmdefinebank As New DefineBank
                        Frmdefinebank.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 3 Then
                    ' Group rows open the form on its first tab with TabPage3 disabled; Ord 5, 7
                    ' and 9 follow the same pattern.
                    Using FrmDefineSarmayehOne As New DefineSarmayeh

                        FrmDefineSarmayehOne.TabControl1.SelectedIndex = 0
                        FrmDefineSarmayehOne.TabPage3.Enabled = False
                        FrmDefineSarmayehOne.ShowDialog()
                    End Using


                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 4 Then

                    ' Item rows also fill IdTwoShowWithoutRefrence from ReturnIdOne, passing the
                    ' row id and table name, before the form is created.
                    IdTwoShowWithoutRefrence = CLng(ReturnIdOne(IdShowWithoutRefrence, "Define_Sarmayeh"))

                    Using FrmDefineSarmayehOne As New DefineSarmayeh

                        ' Load and the tab change handler are called directly, so that code runs
                        ' with the ids already set before the form is shown; TabPage2 is then
                        ' disabled.
                        FrmDefineSarmayehOne.Factory_Load(Nothing, Nothing)

                        FrmDefineSarmayehOne.TabControl1.SelectedIndex = 1
                        FrmDefineSarmayehOne.TabControl1_SelectedIndexChanged(Nothing, Nothing)
                        FrmDefineSarmayehOne.TabPage2.Enabled = False
                        FrmDefineSarmayehOne.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 5 Then
                    Using FrmDefineAmvalOne As New DefineAmval

                        FrmDefineAmvalOne.TabControl1.SelectedIndex = 0
                        FrmDefineAmvalOne.TabPage3.Enabled = False
                        FrmDefineAmvalOne.ShowDialog()
                    End Using

                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 6 Then

                    IdTwoShowWithoutRefrence = CLng(ReturnIdOne(IdShowWithoutRefrence, "Define_Amval"))
                    ' The row id is moved into IdTwoShowWithoutRefrence and IdShowWithoutRefrence
                    ' is set to 0. For a row with id 42, the form opens with the values 0 and 42.
                    ' Ord 8 and 10 do the same.
                    Dim xid As Long = IdShowWithoutRefrence


                    IdShowWithoutRefrence = 0
                    IdTwoShowWithoutRefrence = xid
                    Using FrmDefineAmvalOne As New DefineAmval

                        FrmDefineAmvalOne.TabControl1.SelectedIndex = 1
                        FrmDefineAmvalOne.TabControl1_SelectedIndexChanged(Nothing, Nothing)
                        FrmDefineAmvalOne.TabPage2.Enabled = False
                        FrmDefineAmvalOne.ShowDialog()
                    End Using

                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 7 Then
                    Using FrmDefineChargeOne As New DefineCharge
                        FrmDefineChargeOne.TabControl1.SelectedIndex = 0
                        FrmDefineChargeOne.TabPage3.Enabled = False
                        FrmDefineChargeOne.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 8 Then

                    IdTwoShowWithoutRefrence = CLng(ReturnIdOne(IdShowWithoutRefrence, "Define_Charge"))
                    Dim xid As Long = IdShowWithoutRefrence


                    IdShowWithoutRefrence = 0
                    IdTwoShowWithoutRefrence = xid
                    Using FrmDefineChargeOne As New DefineCharge
                        FrmDefineChargeOne.TabControl1.SelectedIndex = 1
                        FrmDefineChargeOne.TabControl1_SelectedIndexChanged(Nothing, Nothing)
                        FrmDefineChargeOne.TabPage2.Enabled = False
                        FrmDefineChargeOne.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 9 Then
                    Using FrmDefineDaramad As New DefineDaramad
                        FrmDefineDaramad.TabControl1.SelectedIndex = 0
                        FrmDefineDaramad.TabPage3.Enabled = False
                        FrmDefineDaramad.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 10 Then

                    ' Uses the same id handling as Ord 6 and 8, but here the tab index is only
                    ' set; the tab change handler is not called before the form is shown.
                    IdTwoShowWithoutRefrence = CLng(ReturnIdOne(IdShowWithoutRefrence, "Define_Daramad"))
                    Dim xid As Long = IdShowWithoutRefrence


                    IdShowWithoutRefrence = 0
                    IdTwoShowWithoutRefrence = xid
                    Using FrmDefineDaramad As New DefineDaramad
                        FrmDefineDaramad.TabControl1.SelectedIndex = 1
                        FrmDefineDaramad.TabPage2.Enabled = False
                        FrmDefineDaramad.ShowDialog()
                    End Using
                ElseIf DGVList.Item("Cln_Ord", DGVList.CurrentRow.Index).Value = 11 Then
                    Using FrmDefineService As New DefineService
                        FrmDefineService.ShowDialog()
                    End Using
                End If
                ' Reached for every Ord, including a value outside 0 to 11, where no form opens
                ' but both ids are still cleared and the list still reloads.
                IdShowWithoutRefrence = 0
                IdTwoShowWithoutRefrence = 0


                GetPrimDefineWithoutRefrence()

            End If
        Catch ex As Exception
            ' Clearing here stops ids from a failed open from reaching the next form. The error is
            ' reported, not rethrown.
            IdShowWithoutRefrence = 0
            IdTwoShowWithoutRefrence = 0
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowItemWithoutRefrence", "DGVList_CellClick")
        End Try

    End Sub

    Private Sub DGVList_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVList.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Nothing is passed for both arguments. The click handler treats a missing e as a
            ' click on the current cell, so Enter behaves like a click on it.
            DGVList_CellClick(Nothing, Nothing)
        End If

    End Sub
#End Region

    Private Sub FrmShowItemWithoutRefrence_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

    Private Sub FrmShowItemWithoutRefrence_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Sets the shared flag to 1 on every close, whatever the reason for closing.
        valueToExitConversanad = 1
    End Sub

    Private Sub DGVList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVList.CellContentClick

    End Sub
End Class
