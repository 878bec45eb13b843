Imports System.Data.SqlClient

''' <summary>
''' The invoice form for shops with a barcode reader: the same invoice as FrmFactor, and a
''' reading in TxtBarcode (Enter) adds one of the item it names (Define_MultyBarcod) or one more
''' of it. The user's FrmFactorBarcodeSetting choices (default customer, shown columns) apply.
''' </summary>
Public Class FrmFactor_Barcode

    ''' <summary>
    ''' Settings are applied before TxtBarcode takes focus, so the default customer and the column
    ''' visibility are in place before the first scan.
    ''' </summary>
    Private Sub FrmFactor_Barcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplySetting()
        TxtBarcode.Focus()
    End Sub

    ''' <summary>Reads the user's FactorBarcodeSetting rows into the form.</summary>
    Private Sub ApplySetting()
        Try
            Dim Dt As New DataTable
            ' The query filters by the current user and by this form's name, so each user gets
            ' only their own rows for this form.
            Using Da As New SqlDataAdapter("SELECT FrmName ,ObjType ,ObjName ,ObjValue FROM FactorBarcodeSetting WHERE IdUser = @IdUser AND FrmName = N'FrmFactor_Barcode'", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(Dt)
            End Using
            For Each R As DataRow In Dt.Rows
                If CStr(R("ObjType")) = "DefaultPeopleId" Then
                    ' The default customer is filled only when LEdit holds no positive value and
                    ' no customer is chosen yet, and only for a positive stored Id, so reapplying
                    ' settings never replaces a customer already on the invoice.
                    If Val(LEdit.Text) <= 0 AndAlso TxtIdPeople.Text = "" AndAlso Val(R("ObjValue")) > 0 Then
                        TxtIdPeople.Text = CStr(R("ObjValue"))
                        TxtPeople.Text = CStr(R("ObjName"))
                    End If
                ElseIf CStr(R("ObjType")) = "DataGridColumn" Then
                    ' ObjName is the setting box (ChK + column); the grid column is Cln_ + the same.
                    Dim Cln As String = "Cln_" & CStr(R("ObjName")).Substring(3)
                    ' These two setting boxes do not follow the ChK-to-Cln_ naming rule, so their
                    ' columns are set by hand; for example, ChKDisc maps to Cln_KalaDisc, not
                    ' Cln_Disc.
                    If CStr(R("ObjName")) = "ChKDarsad" Then Cln = "Cln_DarsadDiscount"
                    If CStr(R("ObjName")) = "ChKDisc" Then Cln = "Cln_KalaDisc"
                    ' A name with no matching grid column is skipped instead of raising an error.
                    If DGV.Columns.Contains(Cln) Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
                End If
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "ApplySetting")
        End Try
    End Sub

    Private Sub TxtBarcode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtBarcode.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Suppressing the key press keeps the Enter from the barcode reader from reaching the text
        ' box as a character.
        e.SuppressKeyPress = True
        If TxtBarcode.Text.Trim = "" Then Exit Sub
        Try
            Dim Dt As New DataTable
            ' TOP 1 takes a single item when the same barcode is stored for several items; with no
            ' ORDER BY, which item is returned is not fixed.
            Using Da As New SqlDataAdapter("SELECT TOP 1 Define_Kala.Id ,Define_Kala.Nam ,Define_Kala.DK FROM Define_Kala INNER JOIN Define_MultyBarcod ON Define_MultyBarcod.idkala = Define_Kala.Id WHERE Define_MultyBarcod.BarCode = @BarCode", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@BarCode", TxtBarcode.Text.Trim)
                Da.Fill(Dt)
            End Using
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("کالایی با این بارکد تعریف نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
            Else
                ' A null DK is passed as False, and the item is added with a count of 1.
                AddRow(Dt.Rows(0)("Id"), Dt.Rows(0)("Nam"), CBool(If(Dt.Rows(0)("DK") Is DBNull.Value, False, Dt.Rows(0)("DK"))), 1, 0)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "TxtBarcode_KeyDown")
        End Try
        ' The box is cleared and refocused even after an unknown barcode or an error, so the next
        ' scan starts on an empty box.
        TxtBarcode.Clear()
        TxtBarcode.Focus()
    End Sub

    Private Sub BtnSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSetting.Click
        Try
            Using F As New FrmFactorBarcodeSetting
                F.ShowDialog()
            End Using
            ' Settings are reread however the dialog was closed, so the saved choices show at
            ' once.
            ApplySetting()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSetting_Click")
        End Try
    End Sub

End Class
