' Fills the form's grid with the detail rows of a tbl_SanadTawlid document and sets up the grid
' when the form opens. On Load, shared flags are reset first. Then the grid is filled by
' GetInfoSanad when a document number is typed in and fromTawlid is False, or by
' GetInfoSanadFromTawlid when fromTawlid and ExitSanad are both True. The shared ExpState and
' PartNumber flags pick both the extra columns the query returns and the grid columns that are
' filled and shown, so those tests must stay in step. The loader opens and closes the shared
' ConectionBank itself.
Imports System.Data.SqlClient
Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtKalaDate As FarsiDate.FarsiDate

    Dim BarcodeStat As Boolean
    ''' <summary>
    ''' Public so the caller can set them before showing the form; GetInfoSanadFromTawlid runs only
    ''' when both are True.
    ''' </summary>
    Public fromTawlid, ExitSanad As Boolean
    ''' <summary>
    ''' Matched against tbl_RizSanadTawlid.IdSanad, so it picks which document's detail rows are
    ''' loaded.
    ''' </summary>
    Public IdSanadTawlid As Long

    ''' <summary>
    ''' Reads every detail row of document id, in Id order, into DGV1. The current and the "Old"
    ''' columns start with the same values. On no rows or any error, it closes the connection and
    ''' the form.
    ''' </summary>
    Private Sub GetInfoSanadFromTawlid(ByVal id As Long)
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Dim str As String = ""
            ' The suffix is added to both the inner and the outer SELECT. ExpState=1 and
            ' PartNumber=0 adds batch and both expiry dates; ExpState=0 and PartNumber=1 adds
            ' batch only; any other mix adds nothing. The reads at the loop below use the same
            ' tests, because reading a column that was not selected would throw.
            If ExpState = 1 And PartNumber = 0 Then
                str = ",batch,ShamsiEXP,miladiEXP"
            ElseIf ExpState = 0 And PartNumber = 1 Then
                str = ",batch"
            Else
                str = ""
            End If
            ' Mon is worked out in SQL from the unit mode DK. For example, with Fe=500,
            ' JozCount=4, KolCount=2: DK=1 gives 2000, and any other DK gives 1000. The TwoAnbar
            ' name comes from the header's IdAnbarUnderCon.
            Using CmdGetInfoFromTawlid As New SqlCommand(("SELECT Alldata.Id ,KolCount as Kol ,JozCount as Joz ,Disc ,D_date ,NamKala ,NamOne + '-' + NamTwo AS GroupKala ,Define_Anbar.nam AS TwoAnbar ,IdoneAnbar ,IdTwoAnbar ,IdKala ,DK ,DK_KOL ,DK_JOZ ,Fe ,Mon ,IdSanad" & str & " FROM ( SELECT trst.Id ,trst.IdKala ,trst.IdAnbar as IdOneAnbar ,trst.KolCount ,trst.JozCount ,trst.Disc ,tbl_SanadTawlid.D_date ,Define_Kala.Nam AS NamKala ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Kala.DK ,Define_Kala.DK_KOL ,Define_Kala.DK_JOZ ,tbl_SanadTawlid.IdAnbarUnderCon  as IdTwoAnbar ,Fe ,case DK when 1 then Fe*JozCount else Fe*KolCount end as Mon ,trst.IdSanad" & str & " FROM tbl_RizSanadTawlid as trst	INNER JOIN tbl_SanadTawlid ON trst.IdSanad = tbl_SanadTawlid.Id INNER JOIN Define_Kala ON trst.IdKala = Define_Kala.Id INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne ) AS AllData INNER JOIN Define_Anbar ON Define_Anbar.ID = AllData.IdTwoAnbar WHERE Alldata.IdSanad = @id ORDER BY AllData.Id "), ConectionBank)
                CmdGetInfoFromTawlid.Parameters.AddWithValue("@id", id)
                Dim ReadData As SqlDataReader = CmdGetInfoFromTawlid.ExecuteReader
                If ReadData.HasRows = False Then
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                    Me.Close()

                Else

                    ' With the new-row placeholder off, RowCount-1 after Rows.Add is the row just
                    ' added and not the placeholder; it is turned back on after loading.
                    Me.DGV1.AllowUserToAddRows = False

                    Do While ReadData.Read
                        DGV1.Rows.Add()
                        ' D_date comes from the header, so every row writes the same date.
                        TxtKalaDate.ThisText = ReadData("D_Date")
                        DGV1.Item("Cln_Id", DGV1.RowCount - 1).Value = ReadData("Id")
                        DGV1.Item("cln_name", DGV1.RowCount - 1).Value = ReadData("NamKala")
                        DGV1.Item("cln_count", DGV1.RowCount - 1).Value = ReadData("Kol")
                        DGV1.Item("Cln_Disc", DGV1.RowCount - 1).Value = ReadData("Disc")
                        DGV1.Item("cln_b", DGV1.RowCount - 1).Value = ReadData("Joz")
                        DGV1.Item("cln_type", DGV1.RowCount - 1).Value = ReadData("GroupKala")
                        DGV1.Item("Cln_Code", DGV1.RowCount - 1).Value = ReadData("IdKala")
                        DGV1.Item("Cln_TwoAnbar", DGV1.RowCount - 1).Value = ReadData("TwoAnbar")
                        DGV1.Item("Cln_CodeTwoAnbar", DGV1.RowCount - 1).Value = ReadData("IdTwoAnbar")
                        DGV1.Item("Cln_DK", DGV1.RowCount - 1).Value = ReadData("DK")
                        DGV1.Item("Cln_KOL", DGV1.RowCount - 1).Value = ReadData("DK_KOL")
                        DGV1.Item("Cln_JOZ", DGV1.RowCount - 1).Value = ReadData("DK_JOZ")
                        ' The Old columns keep the loaded quantities and store ids, so later edits
                        ' can be compared with what was saved.
                        DGV1.Item("Cln_OldKol", DGV1.RowCount - 1).Value = ReadData("Kol")
                        DGV1.Item("Cln_OldJoz", DGV1.RowCount - 1).Value = ReadData("Joz")
                        DGV1.Item("Cln_OldOneAnbar", DGV1.RowCount - 1).Value = ReadData("IdOneAnbar")
                        DGV1.Item("Cln_OldTwoAnbar", DGV1.RowCount - 1).Value = ReadData("IdTwoAnbar")
                        If ExpState = 1 And PartNumber = 0 Then
                            DGV1.Item("Cln_Batch", DGV1.RowCount - 1).Value = ReadData("batch")
                            DGV1.Item("Cln_ShamsiExp", DGV1.RowCount - 1).Value = ReadData("ShamsiExp")
                            DGV1.Item("Cln_miladiExp", DGV1.RowCount - 1).Value = ReadData("miladiExp")
                        ElseIf ExpState = 0 And PartNumber = 1 Then
                            DGV1.Item("Cln_Batch", DGV1.RowCount - 1).Value = ReadData("batch")
                        End If
                        Try
                            ' Fe is shown without decimals when it is non-negative. If the
                            ' comparison or formatting throws (for example on a null value), the
                            ' raw value is stored instead. Cln_FeOLD always keeps the raw value.
                            If ReadData("Fe") >= 0 Then DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = FormatNumber(ReadData("Fe"), 0)
                        Catch ex As Exception
                            DGV1.Item("Cln_Fe", DGV1.RowCount - 1).Value = ReadData("Fe")
                        End Try
                        DGV1.Item("Cln_FeOLD", DGV1.RowCount - 1).Value = ReadData("Fe")
                        ' Made writable while loading; Load sets it read-only again right after
                        ' this method returns.
                        DGV1.Columns("Cln_Mon").ReadOnly = False
                        Try
                            If ReadData("Mon") >= 0 Then DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = FormatNumber(ReadData("Mon"), 0)
                        Catch ex As Exception
                            DGV1.Item("Cln_Mon", DGV1.RowCount - 1).Value = ReadData("Mon")
                        End Try

                    Loop

                End If
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Me.DGV1.AllowUserToAddRows = True
            DGV1.AllowUserToDeleteRows = True
        Catch ex As Exception
            ' The message and stack trace are logged with the form and routine names before the
            ' connection and the form are closed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "GetInfoSanad")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Me.Close()
        End Try
    End Sub

    Private Sub FrmNewAnbarToAnbarShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared selection and factor flags are reset each time the form opens, before any
        ' loading.
        SelectAnbarId = 0
        DGV1.Columns("Cln_Fe").Visible = ShowFeInTranslateAnbar
        DGV1.Columns("Cln_Mon").Visible = ShowFeInTranslateAnbar
        SellFactor = True
        BuyFactor = False
        AreKalaDup()

        BarcodeStat = GetSetBarcode()

        ' A typed document number is loaded only when the form was not opened for a
        ' tbl_SanadTawlid document.
        If Not String.IsNullOrEmpty(TxtSanad.Text.Trim) And fromTawlid = False Then
            GetInfoSanad(TxtSanad.Text)
            DGV1.Columns("Cln_Mon").ReadOnly = True
        End If

        If fromTawlid = True And ExitSanad = True Then
            GetInfoSanadFromTawlid(IdSanadTawlid)
            DGV1.Columns("Cln_Mon").ReadOnly = True
        End If

        ' Hides the batch and expiry columns that the loaders leave empty under these flag mixes.
        If ExpState = 0 And PartNumber = 0 Then
            DGV1.Columns("Cln_Batch").Visible = False
            DGV1.Columns("Cln_ShamsiExp").Visible = False
            DGV1.Columns("Cln_miladiExp").Visible = False
        ElseIf ExpState = 0 And PartNumber = 1 Then
            DGV1.Columns("Cln_ShamsiExp").Visible = False
            DGV1.Columns("Cln_miladiExp").Visible = False
        End If

        ' When extra columns are present, the name column is frozen so it stays in view during
        ' horizontal scrolling; otherwise it fills the width.
        If ExpState = 1 Or PartNumber = 1 Or SecondaryBatchState = 1 Then
            DGV1.Columns("cln_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            DGV1.Columns("cln_name").Frozen = True
            DGV1.Item("cln_name", 0).Selected = True
        Else
            DGV1.Columns("cln_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGV1.Item("cln_name", 0).Selected = True
        End If

        ' The whole grid ends read-only, whichever loader ran.
        DGV1.ReadOnly = True
    End Sub

End Class
