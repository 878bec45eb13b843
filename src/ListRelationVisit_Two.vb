' A selection dialog that lists visitors and lets the user pick one visitor's Listkala_G rows,
' together with their ListDarsad_G and ListOrderDarsad_G rows. Load fills DGV3 with visitors.
' Entering a DGV3 row fills DGV1 and DGV4 for that visitor, and entering a DGV1 row fills DGV2 for
' that row's Cln_Code. BtnSelect copies DGV1 into ListKala, re-queries ListDarsad_G for every DGV1
' row into ListDarsad, and copies DGV4 into ListODarsad before closing. BtnCancel and Load empty
' those three arrays, and every data path shares ConectionBank, which is closed on errors and on
' close.
Imports System.Data.SqlClient
Public Class ListRelationVisit_Two
#Region " Decleare "
    ''' <summary>
    ''' Four groups of DataSet, query text, adapter and BindingSource follow: the unsuffixed group
    ''' feeds DGV3, K feeds DGV1, D feeds DGV2 and O feeds DGV4.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Only the visitor query is fixed; the K, D and O query strings are rebuilt with the selected
    ''' id on every fill.
    ''' </summary>
    Dim str As String = "SELECT  ListVisitor_G.IdVisitor, Define_Visitor.Nam FROM ListVisitor_G INNER JOIN Define_Visitor ON ListVisitor_G.IdVisitor = Define_Visitor.Id"
    Dim dta As New SqlDataAdapter
    Dim bs As New BindingSource
    Dim dsK As New DataSet
    Dim strK As String = ""
    Dim dtaK As New SqlDataAdapter
    Dim bsK As New BindingSource
    Dim dsD As New DataSet
    Dim strD As String = ""
    Dim dtaD As New SqlDataAdapter
    Dim bsD As New BindingSource
    Dim dsO As New DataSet
    Dim strO As String = ""
    Dim dtaO As New SqlDataAdapter
    Dim bsO As New BindingSource
#End Region
    Private Sub DGV1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        Try
            ' DGV2 is emptied first so it never shows rows belonging to the previously entered
            ' DGV1 row.
            DGV2.DataSource = Nothing
            Call Fill_DDgv(DGV1("Cln_Code", e.RowIndex).Value)
        Catch ex As Exception
            ' Reaching here means reading Cln_Code or converting it to Int64 failed (for example
            ' an empty cell), so DGV2 is left empty.
            DGV2.DataSource = Nothing
        End Try
    End Sub
    Private Sub DGV1_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            ' The fixed header text is drawn 40 pixels in from the right edge at y = 6, and the
            ' 1-based row number is drawn at the same x on each row's top; row index 0 shows 1.
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV2_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV3_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV3.RowEnter
        Try
            ' All three dependent grids are cleared so nothing from the previous visitor stays
            ' visible, including DGV2, which hangs off DGV1.
            DGV1.DataSource = Nothing
            DGV2.DataSource = Nothing
            DGV4.DataSource = Nothing
            ' The same visitor id drives both DGV1 (Listkala_G by IdLinkVisitor) and DGV4
            ' (ListOrderDarsad_G by IdLinkVisitor).
            Call Fill_KDgv(DGV3("Cln_IdVisit", e.RowIndex).Value)
            Call Fill_ODgv(DGV3("Cln_IdVisit", e.RowIndex).Value)
        Catch ex As Exception
            DGV1.DataSource = Nothing
            DGV2.DataSource = Nothing
            DGV4.DataSource = Nothing
        End Try
    End Sub
    Private Sub Fill_KDgv(ByVal Idvisit As Int64)
        Try
            DGV1.DataSource = Nothing
            ' Clearing before Fill matters because filling an existing table appends rows, and
            ' results from earlier visitors would otherwise pile up.
            dsK.Clear()
            ' REPLACE turns every dot in Kala into a slash, so a stored 2.5 is displayed as 2/5.
            strK = "SELECT REPLACE(Listkala_G.Kala,'.','/') As Kala , Listkala_G.Mon,Listkala_G.IdKala,Listkala_G.Id,Define_TwoGroup .NamTwo As nam,Define_OneGroup.NamOne As GroupKala FROM Listkala_G INNER JOIN Define_TwoGroup  ON Listkala_G.Idkala = Define_TwoGroup.Id INNER JOIN Define_OneGroup ON Define_OneGroup.Id =Define_TwoGroup .IdOne WHERE IdLinkVisitor =" & Idvisit
            ' The adapter is rebuilt on each call because its command text embeds the id.
            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlDataAdapter(strK, DataSource)
            dtaK.Fill(dsK, "Listkala_G")
            ' With AutoGenerateColumns off, DGV1 keeps its predefined columns instead of gaining
            ' one per query column.
            DGV1.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "Listkala_G"
            DGV1.DataSource = bsK
        Catch ex As Exception
            ' Every fill method handles failure the same way: it closes the shared connection if
            ' open, reports through GetError, and closes the form.
            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListRelationVisit_Two", "fill_Kdgv")
            Me.Close()
        End Try
    End Sub
    Private Sub Fill_DDgv(ByVal Idvisit As Int64)
        Try
            DGV2.DataSource = Nothing
            dsD.Clear()
            ' Filtered by IdlinkKala using the id passed in, which DGV1_RowEnter takes from DGV1's
            ' Cln_Code; BtnSelect_Click repeats this query per row.
            strD = "SELECT REPLACE(ListDarsad_G.Frosh,'.','/') As Frosh, REPLACE(ListDarsad_G.Darsad,'.','/') AS Darsad, Define_Group_P.nam,ListDarsad_G.IdGroup FROM ListDarsad_G INNER JOIN Define_Group_P ON ListDarsad_G.IdGroup = Define_Group_P.Id WHERE IdlinkKala =" & Idvisit
            If dtaD IsNot Nothing Then dtaD.Dispose()
            dtaD = New SqlDataAdapter(strD, DataSource)
            dtaD.Fill(dsD, "ListDarsad_G")
            DGV2.AutoGenerateColumns = False
            bsD.DataSource = dsD
            bsD.DataMember = "ListDarsad_G"
            DGV2.DataSource = bsD
        Catch ex As Exception
            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListRelationVisit_Two", "fill_Ddgv")
            Me.Close()
        End Try
    End Sub
    Private Sub Fill_ODgv(ByVal Idvisit As Int64)
        Try
            DGV4.DataSource = Nothing
            dsO.Clear()
            ' Darsad gets the same dot-to-slash replacement as the other queries.
            strO = "SELECT  REPLACE(ListOrderDarsad_G.Darsad,'.','/') As Darsad, Define_Group_P.nam,IdGroup FROM ListOrderDarsad_G INNER JOIN Define_Group_P ON ListOrderDarsad_G.IdGroup = Define_Group_P.Id WHERE IdLinkVisitor =" & Idvisit
            If dtaO IsNot Nothing Then dtaO.Dispose()
            dtaO = New SqlDataAdapter(strO, DataSource)
            dtaO.Fill(dsO, "ListOrderDarsad_G")
            DGV4.AutoGenerateColumns = False
            bsO.DataSource = dsO
            bsO.DataMember = "ListOrderDarsad_G"
            DGV4.DataSource = bsO
        Catch ex As Exception
            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListRelationVisit_Two", "Fill_ODgv")
            Me.Close()
        End Try
    End Sub
    Private Sub DGV3_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV3.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV3.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV3.DefaultCellStyle.Font, b, DGV3.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV3.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV3.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub ListRelationVisit_Two_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing the form always releases the shared connection, whichever path opened it.
        If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
    End Sub
    Private Sub ListRelationVisit_Two_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call GetKey(e)
    End Sub
    Private Sub ListRelationVisit_Two_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The three shared result arrays are emptied on open so a previous selection never
        ' survives into this one.
        Array.Resize(ListKala, 0)
        Array.Resize(ListDarsad, 0)
        Array.Resize(ListODarsad, 0)
        Call Fill_Dgv()
        ' Column sizing runs after Fill_Dgv because it needs the grids' columns to exist.
        Me.DGV1.Columns("cln_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.DGV2.Columns("Column1").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.DGV3.Columns("Cln_NameV").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.DGV4.Columns("Cln_Group2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub
    Private Sub Fill_Dgv()
        Try
            ds.Clear()
            If dta IsNot Nothing Then dta.Dispose()
            dta = New SqlDataAdapter(str, DataSource)
            dta.Fill(ds, "ListVisitor_G")
            DGV3.AutoGenerateColumns = False
            bs.DataSource = ds
            bs.DataMember = "ListVisitor_G"
            DGV3.DataSource = bs
        Catch ex As Exception
            If (ConectionBank.State = ConnectionState.Open) Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListRelationVisit_Two", "fill_dgv")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refills the visitor DataSet with the existing dta adapter, so it depends on Fill_Dgv having
    ''' already given dta its visitor query.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DGV2.DataSource = Nothing
            DGV1.DataSource = Nothing
            ds.Clear()
            dta.Fill(ds, "ListVisitor_G")
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ListRelationVisit_Two", "RefreshBank")
            Me.Close()
        End Try
    End Sub
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Escape closes the form, F1 opens a topic in Help.chm from the startup folder, and F2 and
        ' F3 run Select and Cancel, but only while those buttons are enabled.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "ByFariKala.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnSelect.Enabled = True Then
                Call BtnSelect_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then
                Call BtnCancel_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Private Sub DGV4_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV4.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV4.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV4.DefaultCellStyle.Font, b, DGV4.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV4.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV4.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub BtnSelect_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect.Click
        Array.Resize(ListKala, 0)
        Array.Resize(ListDarsad, 0)
        Array.Resize(ListODarsad, 0)
        ' ListKala grows by one for each DGV1 row, so ListKala(i) corresponds to DGV1 row i;
        ' ListDarsad relies on this index.
        For i As Integer = 0 To DGV1.RowCount - 1
            Array.Resize(ListKala, ListKala.Length + 1)
            ListKala(ListKala.Length - 1).GroupKala = CStr(DGV1("cln_type", i).Value)
            ListKala(ListKala.Length - 1).NamKala = CStr(DGV1("cln_name", i).Value)
            ' Mon passes through CDbl before CStr, so a cell that is not numeric raises here,
            ' since this method has no Try.
            ListKala(ListKala.Length - 1).Mon = CStr(CDbl(DGV1("Cln_HightMon", i).Value))
            ListKala(ListKala.Length - 1).Hajm = CStr(DGV1("Cln_HightKala", i).Value)
            ListKala(ListKala.Length - 1).Idkala = CLng(DGV1("Cln_Idkala", i).Value)
        Next

        ' The connection is opened once for the whole loop below and closed again right after it.
        If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
        Dim dt As New DataTable
        For i2 As Integer = 0 To DGV1.RowCount - 1
            ' The same DataTable is reused for every row; Load merges into existing rows, so
            ' clearing keeps only the current row's results.
            dt.Clear()
            ' The same query as Fill_DDgv, run against each DGV1 row's Cln_Code rather than only
            ' the row currently shown in DGV2.
            Using cmdT As New SqlClient.SqlCommand("SELECT REPLACE(ListDarsad_G.Frosh,'.','/') As Frosh, REPLACE(ListDarsad_G.Darsad,'.','/') AS Darsad, Define_Group_P.nam,ListDarsad_G.IdGroup FROM ListDarsad_G INNER JOIN Define_Group_P ON ListDarsad_G.IdGroup = Define_Group_P.Id WHERE IdlinkKala =" & CLng(DGV1("Cln_Code", i2).Value), ConectionBank)
                dt.Load(cmdT.ExecuteReader)
            End Using
            For j As Integer = 0 To dt.Rows.Count - 1
                Array.Resize(ListDarsad, ListDarsad.Length + 1)
                ListDarsad(ListDarsad.Length - 1).Frosh = CStr(dt.Rows(j)("Frosh"))
                ListDarsad(ListDarsad.Length - 1).Darsad = CStr(dt.Rows(j)("Darsad"))
                ' The query returns nam while this reads Nam; DataTable column lookup ignores
                ' case, so both refer to the same column.
                ListDarsad(ListDarsad.Length - 1).Group = CStr(dt.Rows(j)("Nam"))
                ListDarsad(ListDarsad.Length - 1).IdGroup = CLng(dt.Rows(j)("IdGroup"))
                ' row records the DGV1 index, linking each entry to ListKala(row); for example,
                ' two results for row 0 and one for row 1 give row values 0, 0 and 1.
                ListDarsad(ListDarsad.Length - 1).row = i2
            Next
        Next
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        ' ListODarsad is copied straight from DGV4 as displayed, with no further query.
        For i3 As Integer = 0 To DGV4.RowCount - 1
            Array.Resize(ListODarsad, ListODarsad.Length + 1)
            ListODarsad(ListODarsad.Length - 1).Darsad = CStr(DGV4("Cln_Darsad2", i3).Value)
            ListODarsad(ListODarsad.Length - 1).Group = CStr(DGV4("Cln_Group2", i3).Value)
            ListODarsad(ListODarsad.Length - 1).IdGroup = CLng(DGV4("Cln_IdG2", i3).Value)
        Next
        Me.Close()
    End Sub
    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        ' Emptying the arrays leaves no selection behind for whatever reads them after the form
        ' closes.
        Array.Resize(ListKala, 0)
        Array.Resize(ListDarsad, 0)
        Array.Resize(ListODarsad, 0)
        Me.Close()
    End Sub
End Class
