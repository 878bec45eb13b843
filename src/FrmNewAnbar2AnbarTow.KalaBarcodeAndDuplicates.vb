' Supports the transfer form's item grid DGV1. It moves the current cell after an edit, looks up a
' Define_Kala record by barcode or manual code, reads the user's KalaDup setting and removes or
' blanks a grid row. Work passes through fields shared with the rest of the class:
' flag_cell_edited, nextRow and nextColumn steer the selection handler, and the lookup leaves its
' results in Tmp_Namkala, IdKala, Idanbar, DK and related fields. Each database method opens
' ConectionBank if it is not open and closes it before returning, even after an error.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Runtime.InteropServices.ComTypes

Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged

        Try
            ' flag_cell_edited and the target cell are set elsewhere in the class. The flag is
            ' cleared before CurrentCell is assigned because that assignment raises
            ' SelectionChanged again, and the second pass must not redirect a second time.
            If flag_cell_edited Then
                flag_cell_edited = False

                If (PublicFunction.ShowFeInTranslateAnbar = True) Then
                    DGV1.CurrentCell = DGV1(nextColumn, nextRow)
                Else
                    ' When ShowFeInTranslateAnbar is off, a target in column 5 or 6 is moved to
                    ' column 7 of the same row. For example, target (6, 3) becomes (7, 3).
                    If nextColumn = 5 Or nextColumn = 6 Then
                        DGV1.CurrentCell = DGV1(7, nextRow)
                    Else
                        DGV1.CurrentCell = DGV1(nextColumn, nextRow)
                    End If
                End If


            End If
            ' When InComFromKalaselect is 1, landing on Cln_Disc sends the cursor back to column 2
            ' of the same row.
            If (InComFromKalaselect = 1) Then
                If (DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Disc").Index) Then
                    DGV1.CurrentCell = DGV1(2, DGV1.CurrentRow.Index)
                    Dim selectedRowIndex As Integer = DGV1.CurrentCell.ColumnIndex

                End If

            End If
            ' After the first load, this stops the cursor on Cln_Disc of a row whose cln_name is
            ' empty when that row is at or above nextRow. It returns the cursor to column 1 of
            ' nextRow.
            If (FirstLoad > 0 And Not flag_cell_edited) Then
                If (nextRow >= DGV1.CurrentRow.Index And (DGV1("cln_name", DGV1.CurrentRow.Index).Value Is Nothing Or
                                                          DGV1("cln_name", DGV1.CurrentRow.Index).Value = "") And
                                                          DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Disc").Index) Then
                    DGV1.CurrentCell = DGV1(1, nextRow)

                End If
            End If

        Catch ex As Exception
        End Try


    End Sub


    ''' <summary>
    ''' When both codes are blank, only Tmp_Namkala is cleared. The other result fields keep their
    ''' earlier values.
    ''' </summary>
    Private Sub CalculateKalaBarcodeOrManualCode(ByVal Barcode As String, ByVal ManualCode As String)
        Try
            If (String.IsNullOrWhiteSpace(Barcode) And String.IsNullOrWhiteSpace(ManualCode)) Then
                PublicFunction.Tmp_Namkala = ""
                Return
            End If

            If (PublicFunction.ConectionBank.State = ConnectionState.Open) = False Then
                PublicFunction.ConectionBank.Open()
            End If

            Dim reader1 As SqlDataReader = Nothing
            Dim sqlcmd As String = ""
            ' A non-empty Barcode takes priority and is matched through Define_MultyBarcod.
            ' Otherwise ManualCode is compared with Define_Kala.Ex_Date. In both queries, TOP 1
            ' keeps a single match. IdAnbar is the user's SettingProgram.IdAnbar, or the first
            ' Define_Anbar Id when that is NULL. The outer join to Define_Anbar yields a row only
            ' if that store exists.
            If (Barcode <> "") Then
                sqlcmd =
                    "SELECT Idkala,namKala,DK,DK_KOL,DK_JOZ,Vahed,IdAnbar,Define_Anbar.nam As NamAnbar,NamOne,NamTwo " &
                  "FROM (SELECT TOP 1 Define_Kala.Id As Idkala,Define_Kala.Nam As namKala,Define_Kala.DK,Define_Kala.DK_KOL,Define_Kala.DK_JOZ,Define_OneGroup.NamOne,Define_TwoGroup.NamTwo,Define_Vahed.Nam AS Vahed ,IdAnbar= CASE WHEN (SELECT IdAnbar FROM SettingProgram WHERE IdUser =@IdUser" &
                  ") IS NULL " &
                  "THEN (SELECT Top 1 Id  FROM Define_Anbar) ELSE (SELECT IdAnbar FROM SettingProgram  WHERE IdUser =@IdUser" &
                  ") END " &
                  "FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN " &
                  "Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN " &
                  "Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id " &
                  "inner join Define_MultyBarcod on Define_MultyBarcod.idkala=Define_Kala.Id " &
                  "WHERE Define_MultyBarcod.BarCode  =@BarCode) As ListKala " &
                  "INNER JOIN Define_Anbar On Define_Anbar.ID =Listkala.IdAnbar"
            Else
                sqlcmd =
                    "SELECT Idkala ,namKala ,DK ,DK_KOL,DK_JOZ,Vahed ,IdAnbar ,Define_Anbar.nam AS NamAnbar ,NamOne ,NamTwo " &
                  "FROM " &
                  "( SELECT TOP 1 Define_Kala.Id AS Idkala ,Define_Kala.Nam AS namKala ,Define_Kala.DK ,Define_Kala.DK_KOL ," &
                  "Define_Kala.DK_JOZ ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed ," &
                  "IdAnbar = CASE WHEN ( SELECT IdAnbar FROM SettingProgram WHERE IdUser = @IdUser ) IS NULL " &
                  "THEN ( SELECT TOP 1 Id FROM Define_Anbar ) ELSE ( SELECT IdAnbar FROM SettingProgram WHERE IdUser = " &
                  "@IdUser ) END " &
                  "FROM Define_Kala INNER JOIN Define_OneGroup ON " &
                  "Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id " &
                  "AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id " &
                  "WHERE Define_Kala.Ex_Date = @ManualCode ) AS ListKala INNER JOIN Define_Anbar ON " &
                  "Define_Anbar.ID = Listkala.IdAnbar"
            End If

            Using cmd = New SqlCommand(sqlcmd, ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", Id_User)
                If (Barcode <> "") Then
                    cmd.Parameters.AddWithValue("@BarCode", Barcode)
                Else
                    cmd.Parameters.AddWithValue("@ManualCode", ManualCode)
                End If
                reader1 = cmd.ExecuteReader()
            End Using

            ' Only the first row is read. DK_JOZ and DK_KOL are loaded as Double and Long only
            ' when DK is True, and are zero otherwise.
            If (reader1.HasRows) Then
                reader1.Read()
                Tmp_OneGroup = reader1("NamOne")
                Tmp_TwoGroup = reader1("NamTwo")
                Tmp_Namkala = reader1("namKala")
                IdKala = reader1("Idkala")
                namAnbar = reader1("NamAnbar")
                Idanbar = reader1("IdAnbar")
                DK = reader1("DK")
                TmpVahed = reader1("Vahed")

                If (DK = True) Then
                    DK_JOZ = CDbl(reader1("DK_JOZ"))
                    DK_KOL = CLng(reader1("DK_KOL"))
                Else
                    DK_JOZ = 0
                    DK_KOL = 0
                End If

            Else
                Tmp_OneGroup = ""
                Tmp_TwoGroup = ""
                Tmp_Namkala = ""
                namAnbar = ""
            End If
            reader1.Close()
            If (PublicFunction.ConectionBank.State <> ConnectionState.Closed) Then
                PublicFunction.ConectionBank.Close()
            End If

            ' RefreshEdit makes the grid show the current cell's value again after the lookup.
            DGV1.RefreshEdit()

        Catch ex As Exception
            If (PublicFunction.ConectionBank.State <> ConnectionState.Closed) Then
                PublicFunction.ConectionBank.Close()
            End If
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            Tmp_Namkala = ""
            namAnbar = ""
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace,
                     "FrmNewAnbar2AnbarTow", "CalculateKalaBarcodeOrManualCode")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current user's KalaDup flag into KalDup. If the user has no SettingProgram row,
    ''' KalDup stays unchanged.
    ''' </summary>
    Private Sub AreKalaDup()
        Try

            If (ConectionBank.State = ConnectionState.Open) = False Then
                ConectionBank.Open()
            End If
            Dim reader1 As SqlDataReader = Nothing
            Using cmd = New SqlCommand("SELECT KalaDup FROM SettingProgram " &
                        "WHERE IdUser =@IdUser", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", Id_User)
                reader1 = cmd.ExecuteReader()
            End Using
            If (reader1.HasRows) Then
                reader1.Read()
                KalDup = reader1("KalaDup")
            End If
            If (ConectionBank.State <> ConnectionState.Closed) Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If (ConectionBank.State <> ConnectionState.Closed) Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace,
                     "FrmNewAnbar2AnbarTow", "AreKalaDup")
        End Try
    End Sub

    Private Sub RemoveDataGridviewRow(RowIndex As Integer)
        Try
            ' The last grid row is never removed. Its cells are blanked instead, with Cln_DK set
            ' to False. For example, with RowCount 5, index 4 is cleared and index 2 is removed.
            ' Errors are ignored.
            If (RowIndex <> DGV1.RowCount - 1) Then
                DGV1.Rows.RemoveAt(RowIndex)
            Else
                DGV1("cln_name", RowIndex).Value = ""
                DGV1("Cln_ManualCode", RowIndex).Value = ""
                DGV1("cln_count", RowIndex).Value = ""
                DGV1("Cln_Disc", RowIndex).Value = ""
                DGV1("cln_b", RowIndex).Value = ""
                DGV1("cln_type", RowIndex).Value = ""
                DGV1("Cln_Code", RowIndex).Value = ""
                DGV1("Cln_AllJoz", RowIndex).Value = ""

                DGV1("Cln_DK", RowIndex).Value = False
                DGV1("Cln_KOL", RowIndex).Value = ""
                DGV1("Cln_JOZ", RowIndex).Value = ""
                DGV1("Cln_Vahed", RowIndex).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
